Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection

Public Class PrintTests

    ''' <summary>Prints as the user does: the print dialog is confirmed; returns the preview's page count.</summary>
    Private Shared Function Preview(main As frmMain) As Integer
        ' Stays -1 if no preview window appears.
        Dim pages As Integer = -1
        Ui.Answer(Sub() main.tsmiPrint.PerformClick(),
                  Sub(f)
                      If TypeOf f Is PrintPreviewDialog Then
                          Dim control = DirectCast(f, PrintPreviewDialog).PrintPreviewControl
                          Using shot As New Bitmap(400, 300)
                              ' The preview is drawn into a bitmap before its pages are counted
                              ' from the control's non-public page list.
                              control.DrawToBitmap(shot, New Rectangle(0, 0, 400, 300))
                          End Using
                          pages = DirectCast(GetType(PrintPreviewControl).GetField("page_infos", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(control), PreviewPageInfo()).Length
                      Else
                          ' Any other modal window, such as the print dialog, is confirmed with OK
                          ' so that printing goes on to the preview.
                          f.DialogResult = DialogResult.OK
                      End If
                  End Sub)
        Return pages
    End Function

    <Fact>
    Public Sub PrintingPreviewsTheListShownOnAsManyPagesAsItNeeds()
        ' more:=120 gives 123 analog TV rows, which need two pages; printing again gives the same
        ' count, and the single analog radio row fits on one page.
        Using main = Ui.Start(TestTll.Write(more:=120))
            Assert.Equal(2, Preview(main))
            Assert.Equal(2, Preview(main))
            main.optRadio.Checked = True
            Assert.Equal(1, Preview(main))
        End Using
    End Sub

End Class
