Imports System.Reflection

''' <summary>
''' Drives the program's forms as a user does: handlers are called by name, and modal windows are
''' answered while they are open.
''' </summary>
Friend Module Ui

    Friend Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>Starts the main window and opens the file, as the command line does.</summary>
    Friend Function Start(Optional file As String = Nothing) As frmMain
        Dim main As New frmMain
        main.Show()
        If file IsNot Nothing Then Run(main, "File_Open", file)
        Return main
    End Function

    ''' <summary>The rows of the list, each as the given columns joined by spaces.</summary>
    Friend Function Rows(main As frmMain, ParamArray columns() As Integer) As String()
        Return main.lvwChannels.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join(" ", columns.Select(Function(c) i.SubItems(c).Text))).ToArray()
    End Function

    ''' <summary>
    ''' Runs action and answers the modal windows that it opens: a message box is closed and its text
    ''' returned; any other window is passed to handle, if given, and then closed.
    ''' </summary>
    Friend Function Answer(action As Action, Optional handle As Action(Of Form) = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim failure As Exception = Nothing
        Dim busy As Boolean
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                If busy Then Return
                busy = True
                For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                    Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing Then
                        messages.Add(CStr(text.GetValue(f)))
                    ElseIf handle Is Nothing Then
                        Continue For
                    ElseIf failure Is Nothing Then
                        Try
                            handle(f)
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End If
                    If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                Next
                busy = False
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw failure
        Return messages
    End Function

End Module
