' Main window of a channel-list editor. It opens a .tll channel file into a tll_ReadSave reader
' and shows one tuner group in a list view: Analog, DVBCT or DVBS, filtered by TV or radio and by
' a name prefix. From there the user can edit, reorder, delete, restore, renumber, print and save
' the channels. Nearly every action ends in ReadChannels, which rebuilds the list from the reader
' held in mytll_ReadSave, and then in setControlsEnabled, which sets menu and toolbar state from
' three things: whether a reader exists, whether the list has rows, and what is selected. Each
' list row carries its channel object in Tag, so edits change the reader's model directly and the
' row is then redrawn from it. An optional help panel dumps the raw bytes of the selected channel
' with colored ranges, and a DVBS byte or bit filter narrows the list by one byte of each
' channel's data block.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports welraDex.bribelix.LGTV

''' <summary>
''' Haupt Laden und Anzeige Formular
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Reader and in-memory model of the loaded file; Nothing means no file is open. Callers set it
    ''' to Nothing before ReadChannels to force a fresh load from CurrentFile. Filter and view
    ''' changes keep it, so unsaved edits survive them. setControlsEnabled bases every enable state
    ''' on it.
    ''' </summary>
    Friend mytll_ReadSave As tll_ReadSave
    ''' <summary>
    ''' Path of the loaded file. ReadChannels only creates a reader when this is non-empty, and the
    ''' status bar shows its file name without the directory.
    ''' </summary>
    Private CurrentFile As String = String.Empty
    ''' <summary>
    ''' Print-run flag shared by the print click and prtDoc_PrintPage. False tells the page handler
    ''' to reset its static counters and draw the report header. True means a run is under way, and
    ''' the value is also handed to the report row helper.
    ''' </summary>
    Private prtStarted As Boolean = False
    ''' <summary>
    ''' Tag of the first selected list row, which is a channel object, or Nothing when nothing is
    ''' selected. It is refreshed on every selection change and declared Friend, so other code in
    ''' the assembly can reach it.
    ''' </summary>
    Friend currentChannel As Object
    ''' <summary>
    ''' Extended help window. chkHelpExtendet creates it on demand and sets it back to Nothing when
    ''' it closes; while it exists, every selection change prompts it to refresh.
    ''' </summary>
    Private frmEncode As frmEncode = Nothing
    ''' <summary>
    ''' Transponder view window. Each press of its button disposes any earlier instance and shows a
    ''' new one.
    ''' </summary>
    Private frmTransponderEncoding As frmTransponderEncoding = Nothing

    ''' <summary>
    ''' Reads the form's designer resources, so option captions can be rebuilt from their original
    ''' text each time a count is appended, instead of appending to text that already ends in a
    ''' count.
    ''' </summary>
    Private gres As New System.ComponentModel.ComponentResourceManager(GetType(frmMain))

#Region "Menü Events"
    ''' <summary>
    ''' Laden des Formulars
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' überschrift ersetzen
        Me.Text &= "  Version: " & My.Application.Info.Version.ToString & "r"

        ' Bilder für die Sender Anzeige hinzufügen
        Me.ilDVB.Images.Add("TV", My.Resources.imgTV16)
        ' Keyed images for the channel rows, one for TV and one for radio, added at start-up
        ' before any rows exist.
        Me.ilDVB.Images.Add("Radio", My.Resources.imgRadio16)

        '' Menü Buttons entsprechend per Event einstellen
        Me.lvwChannels_SelectedIndexChanged(Nothing, Nothing)

        ' Menü Punkte Sperren
        Me.setControlsEnabled()

        ' File in der Kommandozeile übergeben?
        If My.Application.CommandLineArgs.Count > 0 Then
            ' Only the first command-line argument is used. File_Open checks that this path exists
            ' and ends in .tll before loading it; a missing file is ignored without a message.
            Me.File_Open(My.Application.CommandLineArgs(0))
        End If

        ' Applies the help checkbox's initial state, so the split panel, the extended-help box and
        ' the DVBS filter group match it from the start; passing chkHelp as sender mimics a real
        ' event.
        Me.chkHelp_CheckedChanged(chkHelp, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Datei laden
    ''' </summary>
    Private Sub tsmiOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiOpen.Click, tsbOpen.Click
        ' Calling File_Open without a path makes it show the open dialog instead of using a given
        ' file.
        Me.File_Open()
    End Sub

    ''' <summary>
    ''' Datei laden
    ''' </summary>
    ''' <exception cref="System.NotSupportedException"></exception>
    ''' <exception cref="System.UriFormatException"></exception>
    ''' <exception cref="System.ArgumentException"></exception>
    ''' <exception cref="System.ArgumentNullException"></exception>
    Private Sub File_Open(Optional ByVal File As String = "")
        ' Two entry paths with different checks. A given path, from the command line or drag and
        ' drop, must exist and end in .tll. A file picked in the dialog must have a name starting
        ' with xxLM. On success the old reader is dropped, so ReadChannels builds a new one from
        ' CurrentFile, and setControlsEnabled then switches on the file actions.
        If File <> "" Then
            If System.IO.File.Exists(File) Then
                ' EndsWith with ignoreCase True accepts CHANNELS.TLL as well as channels.tll;
                ' other extensions get an information box and leave the current file loaded.
                If File.EndsWith(".tll", True, CultureInfo.CurrentCulture) Then
                    CurrentFile = File
                    ' Clearing the reader is what makes ReadChannels reload; otherwise the list
                    ' would keep showing the model of the previous file.
                    mytll_ReadSave = Nothing
                    Me.ReadChannels()
                    ' Menü Punkte Sperren
                    Me.setControlsEnabled()
                Else
                    MessageBox.Show(My.Resources.strCantOpenFileType, My.Resources.strInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            ' The dialog branch looks only at the first four characters of the file name, not at
            ' the extension that the filter suggests. Any other pick gets a not-supported message,
            ' and the currently loaded file stays as it is.
            Dim openFileDialog1 = New OpenFileDialog()
            ' xxLMxx.tll  xxLMxxm.tll
            openFileDialog1.Filter = My.Resources.strFileFilter
            If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim fi As String = openFileDialog1.FileName
                Dim fn As String = Path.GetFileName(fi)
                ' Strings.Left returns the whole name when it is shorter than four characters, so
                ' short names simply fail the comparison and reach the message below.
                If Strings.Left(fn, 4) = "xxLM" Then
                    CurrentFile = openFileDialog1.FileName
                    openFileDialog1.Dispose()
                    mytll_ReadSave = Nothing
                    Me.ReadChannels()

                    ' Menü Punkte Sperren
                    Me.setControlsEnabled()
                Else
                    MsgBox("Dieser Typ wird (noch) nicht unterstützt!")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Speichert die Datei
    ''' </summary>
    Private Sub SaveFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSave.Click, tsbSave.Click
        ' Plain save writes back through the reader without asking for a path.
        Me.Save(False)
    End Sub

    ''' <summary>
    ''' Speichert die Datei unter einem Alternativ namen
    ''' </summary>
    Private Sub SaveAsFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSaveAs.Click
        Me.Save(True)
    End Sub

    ''' <summary>
    ''' Speichern
    ''' </summary>
    ''' <exception cref="System.NotSupportedException"></exception>
    ''' <exception cref="System.UriFormatException"></exception>
    ''' <exception cref="System.ArgumentException"></exception>
    ''' <exception cref="System.ArgumentNullException"></exception>
    Private Sub Save(Optional ByVal SaveAs As Boolean = False)
        ' Nothing to save without a loaded reader; the save menu items are also disabled in that
        ' state by setControlsEnabled.
        If mytll_ReadSave Is Nothing Then Exit Sub

        ' checkNumberDuppletten returns an empty string when it finds no duplicate program
        ' numbers. Any other text is shown as is and the save is abandoned, so a list with
        ' duplicate numbers never reaches the disk from here.
        Dim DuppletError As String = mytll_ReadSave.checkNumberDuppletten
        If DuppletError <> String.Empty Then
            MessageBox.Show(DuppletError, My.Resources.strInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Save As writes to the chosen path, makes it the current file and reloads from it, so the
        ' list, the file name label and the checksum all come from the file just written.
        If SaveAs Then
            Dim openFileDialog1 = New SaveFileDialog()
            ' xxLMxx.tll  xxLMxxm.tll
            openFileDialog1.Filter = My.Resources.strFileFilter
            If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim fi As String = openFileDialog1.FileName
                openFileDialog1.Dispose()
                mytll_ReadSave.SaveToFile(fi)
                CurrentFile = fi
                ' Dropping the reader before ReadChannels forces a fresh read of the new file
                ' rather than reusing the in-memory model.
                mytll_ReadSave = Nothing
                Me.ReadChannels()
                ' Menü Punkte Sperren
                Me.setControlsEnabled()
            End If
        Else
            ' A plain save passes an empty path and leaves the choice of target to SaveToFile. The
            ' list is not rebuilt; only the checksum label is updated from the values the reader
            ' holds after writing.
            mytll_ReadSave.SaveToFile(String.Empty)
            ' X2 formats at least two uppercase hex digits, for example 171 gives AB and 4096
            ' gives 1000, for both the checksum and its offset in the resource template.
            Me.tslblChecksum.Text = String.Format(My.Resources.strDVBSCheckSum, mytll_ReadSave.Checksum.ToString("X2"), mytll_ReadSave.ChecksumOffset.ToString("X2"))
            ' Green marks a checksum the reader reports as calculated, and red one it does not;
            ' ReadChannels uses the same rule after loading.
            If mytll_ReadSave.isChecksumCalculated Then
                Me.tslblChecksum.BackColor = Color.Green
            Else
                Me.tslblChecksum.BackColor = Color.Red
            End If

        End If
    End Sub

    ''' <summary>
    ''' Kanalliste schließen
    ''' </summary>
    Private Sub tsmiClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiClose.Click
        ' An empty path plus no reader makes ReadChannels clear the list and restore the plain
        ' designer captions, and setControlsEnabled then disables every file and channel action.
        CurrentFile = String.Empty
        mytll_ReadSave = Nothing
        Me.ReadChannels()

        ' Menü Punkte Sperren
        Me.setControlsEnabled()
    End Sub

    ''' <summary>
    ''' Formular schließen
    ''' </summary>
    Private Sub tsmiExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Drucken
    ''' </summary>
    ''' <exception cref="System.ComponentModel.Win32Exception"></exception>
    Private Sub tsmiPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPrint.Click, tsbPrint.Click
        ' Druckdialog anzeigen
        Dim prtDlg As New PrintDialog
        ' The dialog edits the printer settings of prtDoc itself. Print to file, selection and
        ' page ranges are switched off, so only the whole list can be printed.
        prtDlg.Document = Me.prtDoc
        prtDlg.AllowPrintToFile = False
        prtDlg.AllowSelection = False
        prtDlg.AllowSomePages = False
        prtDlg.PrintToFile = False

        ' A preview is shown only after OK. The preview renders the pages through prtDoc_PrintPage
        ' and can send them to the printer from there.
        If prtDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            prtDlg.Dispose()
            ' Mono's print dialog leaves a printing controller on the document, which would send the
            ' preview to the printer. Cleared, the preview draws the pages itself.
            Me.prtDoc.PrintController = Nothing

            ' Resetting the flag makes the first PrintPage call of this preview reinitialise its
            ' static counters and draw the report header.
            Me.prtStarted = False

            ' Margins are in hundredths of an inch: 0.75 inch at top and bottom, 0.5 inch left and
            ' right, set each time before the preview.
            Me.prtDoc.DefaultPageSettings.Margins.Bottom = 75
            Me.prtDoc.DefaultPageSettings.Margins.Top = 75
            Me.prtDoc.DefaultPageSettings.Margins.Left = 50
            Me.prtDoc.DefaultPageSettings.Margins.Right = 50

            ' The preview is modal, maximised and disposed as soon as it closes, so each print
            ' click builds a new one.
            Dim prevDlg As New PrintPreviewDialog
            prevDlg.Document = Me.prtDoc
            prevDlg.UseAntiAlias = True
            prevDlg.Icon = My.Resources.AppIco
            prevDlg.WindowState = FormWindowState.Maximized
            prevDlg.ShowDialog()
            prevDlg.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Drucken
    ''' </summary>
    Private Sub prtDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtDoc.PrintPage

        ' Static locals keep the column layout, row position, page number and header between
        ' PrintPage calls, one call per page. They are reset only while prtStarted is False.
        Static ColLeft(5) As Integer
        Static ColHeadTxt(5) As String
        Static ColData(5) As String
        Static colAlginHead(5) As bribelix.Print.DataAlgin
        Static colAlginData(5) As bribelix.Print.DataAlgin
        ' Index of the next list row to print. It is also the loop variable below, so each page
        ' continues where the previous page stopped.
        Static intCount As Integer
        Static intPage As Integer
        Static Header As String
        Dim prtData As Object
        Dim chnl As bribelix.LGTV.Channels.DVBCT_Channel, anlo As bribelix.LGTV.Channels.Analog_Channel, dvbs As bribelix.LGTV.Channels.DVBS_Channel

        ' First page of a run: set the column positions, head texts and alignments, build the
        ' title from the tuner and TV/radio options, and draw the report header once.
        If Not prtStarted Then
            intCount = 0

            ' Left positions of the six columns, passed unchanged to the print helper for both
            ' head and data rows.
            ColLeft(0) = 0
            ColLeft(1) = 15
            ColLeft(2) = 100
            ColLeft(3) = 150
            ColLeft(4) = 200
            ColLeft(5) = 250

            ColHeadTxt(0) = My.Resources.strReportNumber
            ColHeadTxt(1) = My.Resources.strReportChannel
            ColHeadTxt(2) = My.Resources.strReportChannelShort
            ColHeadTxt(3) = My.Resources.strReportFavorites
            ColHeadTxt(4) = My.Resources.strReportSkip
            ColHeadTxt(5) = My.Resources.strReportLock

            ' Select Case True takes the first checked tuner option; the title is the group's
            ' report title with " (TV)" appended when TV is chosen and " (Radio)" otherwise.
            Select Case True
                Case optAnalog.Checked
                    Header = My.Resources.strReportTitelAnalog & If(optTV.Checked, " (TV)", " (Radio)")
                Case optDVBCT.Checked
                    Header = My.Resources.strReportTitelDVBCT & If(optTV.Checked, " (TV)", " (Radio)")
                Case optDVBS.Checked
                    Header = My.Resources.strReportTitelDVBS & If(optTV.Checked, " (TV)", " (Radio)")
            End Select

            colAlginHead(0) = bribelix.Print.DataAlgin.Right
            colAlginHead(1) = bribelix.Print.DataAlgin.Left
            colAlginHead(2) = bribelix.Print.DataAlgin.Left
            colAlginHead(3) = bribelix.Print.DataAlgin.Center
            colAlginHead(4) = bribelix.Print.DataAlgin.Center
            colAlginHead(5) = bribelix.Print.DataAlgin.Center

            ' The report header is drawn only on the first page; later pages get just the column
            ' heads.
            bribelix.Print.ReportHeader(e, Header, "", "")

            ' The page number starts at 0 and is increased before each page, so the first page
            ' prints as 1.
            intPage = 0

        End If

        ' Each call draws one page: the page number goes up and the column heads are repeated at
        ' the top of the page.
        intPage += 1
        bribelix.Print.PageHeader(e, ColLeft, ColHeadTxt, intPage, colAlginHead, 12)

        ' Rows are printed in list order, so the printout follows the current tuner group,
        ' TV/radio choice, search text and order of the view.
        For intCount = intCount To Me.lvwChannels.Items.Count - 1
            ' Tag holds the channel. The three channel types expose the same six fields, which are
            ' copied into ColData in column order.
            prtData = Me.lvwChannels.Items(intCount).Tag

            Select Case True
                Case TypeOf prtData Is bribelix.LGTV.Channels.DVBCT_Channel
                    chnl = DirectCast(prtData, bribelix.LGTV.Channels.DVBCT_Channel)

                    ' Datenzeile
                    With chnl
                        ' Number, display name, short name, and the favorite, skip and lock texts
                        ' fill columns 0 to 5 as strings; the other two channel types do the same.
                        ColData(0) = .Number.ToString
                        ColData(1) = .DisplayName
                        ColData(2) = .getShortName
                        ColData(3) = .strFavoriten
                        ColData(4) = .strSkip
                        ColData(5) = .strLock
                    End With

                Case TypeOf prtData Is bribelix.LGTV.Channels.Analog_Channel
                    anlo = DirectCast(prtData, bribelix.LGTV.Channels.Analog_Channel)

                    With anlo
                        ColData(0) = .Number.ToString
                        ColData(1) = .DisplayName
                        ColData(2) = .getShortName
                        ColData(3) = .strFavoriten
                        ColData(4) = .strSkip
                        ColData(5) = .strLock
                    End With

                Case TypeOf prtData Is bribelix.LGTV.Channels.DVBS_Channel
                    dvbs = DirectCast(prtData, bribelix.LGTV.Channels.DVBS_Channel)

                    ' Datenzeile
                    With dvbs
                        ColData(0) = .Number.ToString
                        ColData(1) = .DisplayName
                        ColData(2) = .getShortName
                        ColData(3) = .strFavoriten
                        ColData(4) = .strSkip
                        ColData(5) = .strLock
                    End With

            End Select

            ' Data alignment mirrors the head alignment: the number is right-aligned, the names
            ' left-aligned and the three flags centred.
            colAlginData(0) = bribelix.Print.DataAlgin.Right
            colAlginData(1) = bribelix.Print.DataAlgin.Left
            colAlginData(2) = bribelix.Print.DataAlgin.Left
            colAlginData(3) = bribelix.Print.DataAlgin.Center
            colAlginData(4) = bribelix.Print.DataAlgin.Center
            colAlginData(5) = bribelix.Print.DataAlgin.Center

            ' ReportData returns True when the page is full. The handler then asks for another
            ' page and leaves without advancing intCount, so the next call begins again at this
            ' same row. False lets the loop go on to the next row.
            If bribelix.Print.ReportData(e, ColLeft, ColHeadTxt, ColData, colAlginData, Me.prtStarted) Then
                e.HasMorePages = True
                Exit Sub
            Else
                e.HasMorePages = False
            End If

            ' Set after the first row, so later rows and pages are handed to the helper as part of
            ' a run already started.
            Me.prtStarted = True

        Next

        ' When every row has been handled, intCount equals the row count. Clearing the flag then
        ' lets a later print from the preview start over at row 0. With an empty list the loop
        ' never runs, intCount stays 0 and the flag is cleared the same way.
        If intCount = Me.lvwChannels.Items.Count Then Me.prtStarted = False

    End Sub

#End Region
#Region "Funktionen"
    ''' <summary>
    ''' Menüpunkte aktivieren bzw. deaktifieren
    ''' </summary>
    Private Sub setControlsEnabled()

        ' Datei Speichern, Alternativ Speichern und schliessen 
        Dim intMenuSelector As Boolean = (mytll_ReadSave IsNot Nothing)
        ' Group one: saving, Save As, closing, the TV menus and the hotel menu need only a loaded
        ' reader.
        Me.tsmiSave.Enabled = intMenuSelector
        Me.tsbSave.Enabled = intMenuSelector
        Me.tsmiSaveAs.Enabled = intMenuSelector
        Me.tsmiClose.Enabled = intMenuSelector
        Me.tsmiTV_Menus.Enabled = intMenuSelector
        Me.tsmiHotelMenü.Enabled = intMenuSelector

        ' ReNummerieren und Drucken
        intMenuSelector = (Me.mytll_ReadSave IsNot Nothing AndAlso (Me.lvwChannels.Items.Count <> 0) AndAlso Me.chkDVBS_Deleted.Checked = False)
        ' Group two: renumbering and printing also need at least one row in the list and the
        ' normal view, not the deleted DVBS view.
        Me.tsmiReNumberChannels.Enabled = intMenuSelector
        Me.tsbReNumberChannels.Enabled = intMenuSelector
        Me.tsmiPrint.Enabled = intMenuSelector
        Me.tsbPrint.Enabled = intMenuSelector

        ' Kanal Bearbeitung 
        intMenuSelector = (Me.mytll_ReadSave IsNot Nothing AndAlso Me.lvwChannels.SelectedItems.Count <> 0 AndAlso Me.chkDVBS_Deleted.Checked = False)
        ' Group three: edit, move and delete need a selection in the normal view. Main menu,
        ' context menu and toolbar copies of each action are kept in step.
        Me.tsmiEditChannel.Enabled = intMenuSelector
        Me.tsmicEditChannel.Enabled = intMenuSelector
        Me.tsbEditChannel.Enabled = intMenuSelector
        Me.tsmiMoveChannelUp.Enabled = intMenuSelector
        Me.tsmicMoveChannelUp.Enabled = intMenuSelector
        Me.tsbMoveChannelUp.Enabled = intMenuSelector
        Me.tsmiMoveChannelDown.Enabled = intMenuSelector
        Me.tsmicMoveChannelDown.Enabled = intMenuSelector
        Me.tsbMoveChannelDown.Enabled = intMenuSelector
        Me.tsmiDeleteChannel.Enabled = intMenuSelector
        Me.tsmicDeleteChannel.Enabled = intMenuSelector
        Me.tsbDeleteChannel.Enabled = intMenuSelector

        ' Kanal  Wiederhestellen
        intMenuSelector = (Me.mytll_ReadSave IsNot Nothing AndAlso Me.lvwChannels.SelectedItems.Count <> 0 AndAlso Me.chkDVBS_Deleted.Checked)
        ' Group four: restore is the opposite case, a selection inside the deleted-channel view,
        ' so edit and restore are never enabled at the same time.
        Me.tsmiRestoreChannel.Enabled = intMenuSelector
        Me.tsmicRestoreChannel.Enabled = intMenuSelector
        Me.tsbResoreChannel.Enabled = intMenuSelector

    End Sub

    ''' <summary>
    ''' Kanäle in die ListView laden
    ''' </summary>
    ''' <exception cref="System.FormatException"></exception>
    ''' <exception cref="System.OverflowException"></exception>
    ''' <exception cref="System.ArgumentException"></exception>
    ''' <exception cref="System.ObjectDisposedException"></exception>
    ''' <exception cref="System.IO.FileNotFoundException"></exception>
    ''' <exception cref="System.DirectoryNotFoundException"></exception>
    ''' <exception cref="System.NotSupportedException"></exception>
    ''' <exception cref="System.UriFormatException"></exception>
    ''' <exception cref="System.ArgumentNullException"></exception>
    Private Sub ReadChannels()
        Dim lstItem As ListViewItem = Nothing
        Dim intCount As Integer
        Dim chnl_DVBS As bribelix.LGTV.Channels.DVBS_Channel

        ' Lazy load: a reader is created from CurrentFile only when none exists. Callers that
        ' clear mytll_ReadSave therefore force a re-read, while filter, search and option changes
        ' reuse the in-memory model with its unsaved edits.
        If Me.mytll_ReadSave Is Nothing AndAlso Me.CurrentFile <> String.Empty Then
            Me.mytll_ReadSave = New bribelix.LGTV.tll_ReadSave(Me.CurrentFile)
        End If

        ' Suchergebnis grob bereinigen
        Me.lvwChannels.BeginUpdate()
        ' The list is rebuilt from scratch on every call. BeginUpdate and EndUpdate around the
        ' rebuild suppress redrawing until all rows are in.
        Me.lvwChannels.Items.Clear()


        ' With a reader, exactly one tuner group is listed, chosen by the checked option. Without
        ' one the list stays empty and the captions go back to their designer text.
        If Me.mytll_ReadSave IsNot Nothing Then

            ' Liste füllen
            Select Case True

                Case Me.optAnalog.Checked
                    ' Analoge TV Kanäle in die Tabelle eintragen
                    For intCount = 0 To Me.mytll_ReadSave.Analog.Count - 1

                        ' Each channel builds its own row with itself in Tag. A row is built for
                        ' every channel but added only when it passes the filters.
                        lstItem = Me.mytll_ReadSave.Analog(intCount).getListViewItem()

                        ' Name filter: an empty search box lets every channel through. Otherwise
                        ' the display name must start with the search text, compared after
                        ' lowercasing both, so "sp" matches "Sport 1" and "SPORT" but not
                        ' "Eurosport".
                        If Me.txtSearchBox.TextLength = 0 Or Me.mytll_ReadSave.Analog(intCount).DisplayName.ToLower.StartsWith(Me.txtSearchBox.Text.ToLower) = True Then
                            ' Then the TV option keeps channels that are not radio and the Radio
                            ' option keeps radio channels; if neither is checked, nothing is
                            ' added.
                            If Me.optTV.Checked AndAlso DirectCast(lstItem.Tag, bribelix.LGTV.Channels.Analog_Channel).isRadio = False Then
                                Me.lvwChannels.Items.Add(lstItem)
                            ElseIf Me.optRadio.Checked AndAlso DirectCast(lstItem.Tag, bribelix.LGTV.Channels.Analog_Channel).isRadio Then
                                Me.lvwChannels.Items.Add(lstItem)
                            End If
                        End If
                    Next

                    ' Tabellen breiten anpassen
                    Me.lvwChannels.Columns(2).Width = -1
                    ' Width 0 hides columns that have no content for analog channels. Columns 10
                    ' and 11 get their captions per group because they hold different data in
                    ' each.
                    Me.lvwChannels.Columns(3).Width = 0
                    Me.lvwChannels.Columns(7).Width = 0
                    Me.lvwChannels.Columns(8).Width = 0
                    Me.lvwChannels.Columns(9).Width = 0
                    Me.lvwChannels.Columns(10).Text = "ungenutzt"
                    Me.lvwChannels.Columns(10).Width = 0
                    Me.lvwChannels.Columns(11).Text = "Kanal"
                    Me.lvwChannels.Columns(11).Width = 40
                    Me.lvwChannels.Columns(13).Width = 0
                    Me.lvwChannels.Columns(14).Width = 0

                Case Me.optDVBCT.Checked
                    ' Digitale Kanäle in die Tabelle eintragen
                    For intCount = 0 To Me.mytll_ReadSave.DVBCT.Count - 1

                        ' Same name and TV/radio filter as for analog channels, applied to the
                        ' DVBCT list of the reader.
                        lstItem = Me.mytll_ReadSave.DVBCT(intCount).getListViewItem()

                        If Me.txtSearchBox.TextLength = 0 Or Me.mytll_ReadSave.DVBCT(intCount).DisplayName.ToLower.StartsWith(Me.txtSearchBox.Text.ToLower) = True Then
                            If Me.optTV.Checked AndAlso DirectCast(lstItem.Tag, bribelix.LGTV.Channels.DVBCT_Channel).isRadio = False Then
                                Me.lvwChannels.Items.Add(lstItem)
                            ElseIf Me.optRadio.Checked AndAlso DirectCast(lstItem.Tag, bribelix.LGTV.Channels.DVBCT_Channel).isRadio Then
                                Me.lvwChannels.Items.Add(lstItem)
                            End If

                        End If
                    Next

                    ' Tabellen breiten anpassen
                    Me.lvwChannels.Columns(2).Width = -1
                    ' In a list view, a width of -1 sizes a column to its longest entry and -2 to
                    ' its header, so these widths follow the loaded data.
                    Me.lvwChannels.Columns(3).Width = -1
                    Me.lvwChannels.Columns(7).Width = 65
                    Me.lvwChannels.Columns(8).Width = 65
                    Me.lvwChannels.Columns(9).Width = 65
                    Me.lvwChannels.Columns(10).Text = "TSID"
                    Me.lvwChannels.Columns(10).Width = -1
                    Me.lvwChannels.Columns(11).Text = "ONID / Netzwerk"
                    Me.lvwChannels.Columns(11).Width = -1
                    Me.lvwChannels.Columns(13).Width = -1
                    ' On the last column, -2 also stretches it to fill the remaining width of the
                    ' list.
                    Me.lvwChannels.Columns(14).Width = -2

                Case Me.optDVBS.Checked
                    For intCount = 0 To Me.mytll_ReadSave.DVBS.Count - 1

                        ' DVBS rows are built with the deleted-view flag, and the builder may
                        ' return Nothing for a channel. Such channels get no row and are skipped.
                        lstItem = Me.mytll_ReadSave.DVBS(intCount).getListViewItem(False, False, Me.chkDVBS_Deleted.Checked)

                        If lstItem Is Nothing Then Continue For

                        ' The channel is taken from the row's Tag, so the filters below work on
                        ' the same object the row will carry.
                        chnl_DVBS = DirectCast(lstItem.Tag, bribelix.LGTV.Channels.DVBS_Channel)

                        Dim trans As bribelix.LGTV.Channels.Transponder
                        Dim sat As bribelix.LGTV.Channels.Satelitte

                        Select Case True
                            ' No filter: the name filter as for the other groups, plus two extra
                            ' cells. These hold the transponder frequency and the satellite name
                            ' with position, found through the channel's transponder ID and then
                            ' the transponder's satellite ID.
                            Case Me.optNoFilter.Checked

                                If Me.txtSearchBox.TextLength = 0 Or Me.mytll_ReadSave.DVBS(intCount).DisplayName.ToLower.StartsWith(Me.txtSearchBox.Text.ToLower) = True Then
                                    trans = Me.mytll_ReadSave.getTransponderById(chnl_DVBS.TransponderID)
                                    sat = Me.mytll_ReadSave.getSatelitteByIndex(trans.SatelitteID)

                                    ' These cells are appended only in this branch, so rows listed
                                    ' under the byte or bit filter have no transponder or
                                    ' satellite cells.
                                    lstItem.SubItems.Add(trans.Frequence.ToString)
                                    lstItem.SubItems.Add(sat.Name & " " & sat.Position)

                                    If Me.optTV.Checked AndAlso chnl_DVBS.isRadio = False Then
                                        Me.lvwChannels.Items.Add(lstItem)
                                    ElseIf Me.optRadio.Checked AndAlso chnl_DVBS.isRadio Then
                                        Me.lvwChannels.Items.Add(lstItem)
                                    End If

                                End If

                            ' Byte filter: keeps channels whose data block byte at the chosen
                            ' offset equals the chosen value. For example, offset 15 and value 4
                            ' keep channels with 4 at that position. The search box is not applied
                            ' in this branch.
                            Case Me.optByteFilter.Checked

                                If Me.mytll_ReadSave.DVBS.Item(intCount).DataBlock(Convert.ToInt32(Me.nudByteOffset.Value)) = Me.nudByteValue.Value Then
                                    If Me.optTV.Checked AndAlso chnl_DVBS.isRadio = False Then
                                        Me.lvwChannels.Items.Add(lstItem)
                                    ElseIf Me.optRadio.Checked AndAlso chnl_DVBS.isRadio Then
                                        Me.lvwChannels.Items.Add(lstItem)
                                    End If
                                End If

                            Case Me.optBitFilter.Checked
                                ' Bit filter: the text box holds a binary mask, so "00000101"
                                ' parses to 5. A channel passes when every 1 bit of the mask is
                                ' also set in the chosen byte: 0x0D passes because 0x0D And 5 = 5,
                                ' and 0x09 fails because 0x09 And 5 = 1.
                                Dim intBitFilter As Byte = Convert.ToByte(Me.txtBitFilter.Text, 2)
                                If (Me.mytll_ReadSave.DVBS.Item(intCount).DataBlock(Convert.ToInt32(Me.nudByteOffset.Value)) And intBitFilter) = intBitFilter Then
                                    If Me.optTV.Checked AndAlso chnl_DVBS.isRadio = False Then
                                        Me.lvwChannels.Items.Add(lstItem)
                                    ElseIf Me.optRadio.Checked AndAlso chnl_DVBS.isRadio Then
                                        Me.lvwChannels.Items.Add(lstItem)
                                    End If
                                End If

                        End Select

                    Next


                    ' Tabellen breiten anpassen
                    Me.lvwChannels.Columns(2).Width = -1
                    Me.lvwChannels.Columns(3).Width = -1
                    Me.lvwChannels.Columns(7).Width = 65
                    Me.lvwChannels.Columns(8).Width = 65
                    Me.lvwChannels.Columns(9).Width = 65
                    ' Columns 10 and 11 show the transponder frequency and satellite cells added
                    ' in the no-filter branch.
                    Me.lvwChannels.Columns(10).Text = "Transponder"
                    Me.lvwChannels.Columns(10).Width = 75
                    Me.lvwChannels.Columns(11).Text = "Satellit"
                    Me.lvwChannels.Columns(11).Width = -1
                    Me.lvwChannels.Columns(13).Width = -1
                    Me.lvwChannels.Columns(14).Width = -2
            End Select

            ' After the rows are in, the option captions get counts from the reader. The status
            ' bar then shows the file name and the checksum with its offset in hex, colored as in
            ' Save.
            Me.setTunerCounts()

            ' FileInfo.Name yields only the file name, so the status bar leaves out the directory.
            Me.tslblLoadedFile.Text = New FileInfo(Me.CurrentFile).Name
            Me.tslblChecksum.Text = String.Format(My.Resources.strDVBSCheckSum, Me.mytll_ReadSave.Checksum.ToString("X2"), Me.mytll_ReadSave.ChecksumOffset.ToString("X2"))
            If Me.mytll_ReadSave.isChecksumCalculated Then
                Me.tslblChecksum.BackColor = Color.Green
            Else
                Me.tslblChecksum.BackColor = Color.Red
            End If

        Else
            ' No file is loaded: the captions revert to their designer text, so no counts from a
            ' closed file remain.
            Me.optAnalog.Text = gres.GetString("optAnalog.Text")
            Me.optDVBCT.Text = gres.GetString("optDVBCT.Text")
            Me.optDVBS.Text = gres.GetString("optDVBS.Text")
            Me.optTV.Text = gres.GetString("optTV.Text")
            Me.optRadio.Text = gres.GetString("optRadio.Text")
            Me.tslblLoadedFile.Text = gres.GetString("tslblLoadedFile.Text")
            Me.tslblChecksum.Text = gres.GetString("tslblChecksum.Text")

        End If

        Me.lvwChannels.EndUpdate()

        ' Rebuilding the list clears the selection, so the selection handler runs once more to
        ' refresh the help dump, the enable states and currentChannel.
        Me.lvwChannels_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Anzahl der Sender (z.B. (56) ) hinter den Namen hinzufügen (z.B. ATV (56) )
    ''' </summary>
    Private Sub setTunerCounts()
        ' Captions are rebuilt from designer text each time; for example, "Analog" with 56
        ' channels gives "Analog (56)". The DVBS total comes from getDVBSChannelCount(False)
        ' rather than from the plain list count.
        Me.optAnalog.Text = String.Format("{0} ({1})", gres.GetString("optAnalog.Text"), Me.mytll_ReadSave.Analog.Count.ToString)
        Me.optDVBCT.Text = String.Format("{0} ({1})", gres.GetString("optDVBCT.Text"), Me.mytll_ReadSave.DVBCT.Count.ToString)
        Me.optDVBS.Text = String.Format("{0} ({1})", gres.GetString("optDVBS.Text"), Me.mytll_ReadSave.getDVBSChannelCount(False).ToString)
        ' TV and radio counts follow the tuner group currently chosen: getChannelCount is called
        ' with the radio flag False for TV and True for radio.
        Select Case True
            Case Me.optAnalog.Checked
                Me.optTV.Text = String.Format("{0} ({1})", gres.GetString("optTV.Text"), Me.mytll_ReadSave.getChannelCount(tll_ReadSave.ChannelType.Analog, False, False).ToString)
                Me.optRadio.Text = String.Format("{0} ({1})", gres.GetString("optRadio.Text"), Me.mytll_ReadSave.getChannelCount(tll_ReadSave.ChannelType.Analog, True, False).ToString)
            Case Me.optDVBCT.Checked
                Me.optTV.Text = String.Format("{0} ({1})", gres.GetString("optTV.Text"), Me.mytll_ReadSave.getChannelCount(tll_ReadSave.ChannelType.DVBCT, False, False).ToString)
                Me.optRadio.Text = String.Format("{0} ({1})", gres.GetString("optRadio.Text"), Me.mytll_ReadSave.getChannelCount(tll_ReadSave.ChannelType.DVBCT, True, False).ToString)
            Case Me.optDVBS.Checked
                Me.optTV.Text = String.Format("{0} ({1})", gres.GetString("optTV.Text"), Me.mytll_ReadSave.getChannelCount(tll_ReadSave.ChannelType.DVBS, False, False).ToString)
                Me.optRadio.Text = String.Format("{0} ({1})", gres.GetString("optRadio.Text"), Me.mytll_ReadSave.getChannelCount(tll_ReadSave.ChannelType.DVBS, True, False).ToString)
        End Select
    End Sub

    ''' <summary>
    ''' Kanal per Doppelklick bearbeiten
    ''' </summary>
    Private Sub lvwChannels_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwChannels.DoubleClick
        ' Double click reuses the edit handler, which itself checks the selection and refuses the
        ' deleted view.
        Me.EditChannel(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' File über Drag  Drop hinzufügen 
    ''' </summary>
    ''' <exception cref="System.ArgumentException"></exception>
    ''' <exception cref="System.InvalidCastException"></exception>
    ''' <exception cref="System.InvalidOperationException"></exception>
    Private Sub lvwChannels_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwChannels.DragDrop
        ' Only the first of the dropped files is opened, with the same existence and .tll checks
        ' as a file given on the command line.
        Me.File_Open(DirectCast(e.Data.GetData(DataFormats.FileDrop), Array).GetValue(0).ToString)
    End Sub

    ''' <summary>
    ''' Sobald die Maus in der Liste ist, ist eine Datei schon mal dort enthalten
    ''' </summary>
    ''' <exception cref="System.ArgumentException"></exception>
    Private Sub lvwChannels_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwChannels.DragEnter
        ' Setting the effect to Copy is what lets the list accept the drop; data other than files
        ' leaves the effect unchanged, and the drop is refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' neuen Kanal zuweisen und Menü anpassen
    ''' </summary>
    ''' <exception cref="System.ArgumentException"></exception>
    ''' <exception cref="System.ArgumentOutOfRangeException"></exception>
    Private Sub lvwChannels_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwChannels.SelectedIndexChanged
        ' aktive Kanall einlesen
        Me.PrintDebugData()

        ' Menü anpassen
        setControlsEnabled()

        ' This handler also runs with Nothing arguments from the load handler and from
        ' ReadChannels. Only the first selected row defines currentChannel; further selected rows
        ' are ignored here.
        If Me.lvwChannels.SelectedItems.Count <> 0 Then
            Me.currentChannel = Me.lvwChannels.SelectedItems(0).Tag
        Else
            Me.currentChannel = Nothing
        End If

        ' While the extended help window is open, its offset handler is called directly, so it
        ' reruns with the new currentChannel.
        If Me.frmEncode IsNot Nothing Then
            Me.frmEncode.nudByteOffset_ValueChanged(Nothing, Nothing)
        End If
    End Sub

#Region "Kanalliste Event"

    Private Sub optDVBCT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDVBS.CheckedChanged, optDVBCT.CheckedChanged, optAnalog.CheckedChanged, chkDVBS_Deleted.CheckedChanged
        ' Radio buttons raise CheckedChanged both on the button losing the check and on the one
        ' gaining it. Only the gaining button continues, so the list is rebuilt once per switch.
        ' The deleted checkbox is not a RadioButton and passes in both states.
        If TypeOf sender Is RadioButton AndAlso Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        ' The deleted view exists only for DVBS: it is forced off and disabled for the other
        ' groups, and its state is kept when DVBS is chosen.
        chkDVBS_Deleted.Checked = If(optDVBS.Checked, chkDVBS_Deleted.Checked, False)
        chkDVBS_Deleted.Enabled = optDVBS.Checked

        Me.ReadChannels()

        ' Enable states are recomputed after the rebuild, because edit and restore depend on the
        ' deleted view and on the new rows.
        Me.setControlsEnabled()
    End Sub

    Private Sub optTV_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTV.CheckedChanged, optRadio.CheckedChanged
        ' Same single-rebuild rule for the TV/Radio pair; the reader is reused, so only the filter
        ' changes.
        If Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        Me.ReadChannels()
    End Sub

    Private Sub txtSearchBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchBox.TextChanged
        ' Every keystroke rebuilds the list, so the prefix search updates live from the in-memory
        ' model without reloading the file.
        Me.ReadChannels()
    End Sub

#End Region

#Region "Kanalliste Kontext Menü"
    ''' <summary>
    ''' EditChannel öffnen
    ''' </summary>
    ''' <exception cref="System.ArgumentNullException"></exception>
    ''' <exception cref="System.ArgumentException"></exception>
    Private Sub EditChannel(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiEditChannel.Click, tsmicEditChannel.Click, tsbEditChannel.Click
        ' No editing in the deleted view. The first selected row's type picks the editor. With
        ' several rows selected, all are cast to that type, which holds because ReadChannels only
        ' ever lists one tuner group at a time.
        If Me.chkDVBS_Deleted.Checked Then Exit Sub
        ' Sind Kanäle im Focus?
        If Me.lvwChannels.SelectedItems.Count = 0 Then Exit Sub

        Select Case True
            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.Analog_Channel
                If Me.lvwChannels.SelectedItems.Count = 1 Then
                    Dim chnl As bribelix.LGTV.Channels.Analog_Channel = DirectCast(Me.lvwChannels.SelectedItems(0).Tag, bribelix.LGTV.Channels.Analog_Channel)
                    ' The old number is kept to see whether the dialog changed the channel's
                    ' program number.
                    Dim intNumberOld As UInt16 = chnl.Number
                    Dim edtChnl As New frmanalogEdit()
                    edtChnl.Channel = chnl
                    edtChnl.ShowDialog()
                    edtChnl.Dispose()

                    ' A new number means a new place in the order: the reader's list for that type
                    ' is sorted and the view rebuilt. Otherwise only this row is redrawn from the
                    ' channel object.
                    If chnl.Number <> intNumberOld Then
                        Me.mytll_ReadSave.sortChannel(bribelix.LGTV.tll_ReadSave.ChannelType.Analog)
                        Me.ReadChannels()
                    Else
                        chnl.reloadListViewItem(Me.lvwChannels.SelectedItems(0))
                    End If

                Else
                    Dim intLast As Integer = Me.lvwChannels.SelectedItems.Count - 1
                    ' Multi-edit: the selected channels are gathered into an array for the shared
                    ' multi-edit dialog. Afterwards each row is redrawn, matched by position in
                    ' the selection; the list is not re-sorted here.
                    Dim aryChnl(intLast) As bribelix.LGTV.Channels.Analog_Channel
                    For intCount = 0 To intLast
                        aryChnl(intCount) = DirectCast(Me.lvwChannels.SelectedItems(intCount).Tag, bribelix.LGTV.Channels.Analog_Channel)
                    Next

                    Dim edtCHNL As New frmChannelMultiEdit
                    edtCHNL.Channel = aryChnl
                    edtCHNL.ShowDialog()
                    edtCHNL.Dispose()

                    For intCount = 0 To intLast
                        aryChnl(intCount).reloadListViewItem(Me.lvwChannels.SelectedItems(intCount))
                    Next

                End If
            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.DVBCT_Channel
                If Me.lvwChannels.SelectedItems.Count = 1 Then
                    Dim chnl As bribelix.LGTV.Channels.DVBCT_Channel = DirectCast(Me.lvwChannels.SelectedItems(0).Tag, bribelix.LGTV.Channels.DVBCT_Channel)
                    Dim intNumberOld As UInt16 = chnl.Number
                    ' Same single and multi pattern for DVBCT channels, with their own editor and
                    ' sort by the DVBCT type.
                    Dim edtChnl As New frmDVBCTEdit()
                    edtChnl.Channel = chnl
                    edtChnl.ShowDialog()
                    edtChnl.Dispose()
                    If chnl.Number <> intNumberOld Then
                        Me.mytll_ReadSave.sortChannel(bribelix.LGTV.tll_ReadSave.ChannelType.DVBCT)
                        Me.ReadChannels()
                    Else
                        chnl.reloadListViewItem(Me.lvwChannels.SelectedItems(0))
                    End If
                Else
                    Dim intLast As Integer = Me.lvwChannels.SelectedItems.Count - 1
                    Dim aryChnl(intLast) As bribelix.LGTV.Channels.DVBCT_Channel
                    For intCount = 0 To intLast
                        aryChnl(intCount) = DirectCast(Me.lvwChannels.SelectedItems(intCount).Tag, bribelix.LGTV.Channels.DVBCT_Channel)
                    Next

                    Dim edtCHNL As New frmChannelMultiEdit
                    edtCHNL.Channel = aryChnl
                    edtCHNL.ShowDialog()
                    edtCHNL.Dispose()

                    For intCount = 0 To intLast
                        aryChnl(intCount).reloadListViewItem(Me.lvwChannels.SelectedItems(intCount))
                    Next


                End If
            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.DVBS_Channel
                If Me.lvwChannels.SelectedItems.Count = 1 Then
                    Dim chnl As bribelix.LGTV.Channels.DVBS_Channel = DirectCast(Me.lvwChannels.SelectedItems(0).Tag, bribelix.LGTV.Channels.DVBS_Channel)
                    Dim intNumberOld As UInt16 = chnl.Number
                    ' Same pattern for DVBS channels; the DVBS editor works on the channel object,
                    ' and a number change sorts the DVBS list.
                    Dim edtChnl As New frmDVBSEdit()
                    edtChnl.Channel = chnl
                    edtChnl.ShowDialog()
                    edtChnl.Dispose()
                    If chnl.Number <> intNumberOld Then
                        Me.mytll_ReadSave.sortChannel(bribelix.LGTV.tll_ReadSave.ChannelType.DVBS)
                        Me.ReadChannels()
                    Else
                        chnl.reloadListViewItem(Me.lvwChannels.SelectedItems(0))
                    End If
                Else
                    Dim intLast As Integer = Me.lvwChannels.SelectedItems.Count - 1
                    Dim aryChnl(intLast) As bribelix.LGTV.Channels.DVBS_Channel
                    For intCount = 0 To intLast
                        aryChnl(intCount) = DirectCast(Me.lvwChannels.SelectedItems(intCount).Tag, bribelix.LGTV.Channels.DVBS_Channel)
                    Next

                    Dim edtCHNL As New frmChannelMultiEdit
                    edtCHNL.Channel = aryChnl
                    edtCHNL.ShowDialog()
                    edtCHNL.Dispose()

                    For intCount = 0 To intLast
                        aryChnl(intCount).reloadListViewItem(Me.lvwChannels.SelectedItems(intCount))
                    Next

                End If
        End Select

        ' The help dump is refreshed, so the byte view shows the values after editing.
        Me.PrintDebugData()
    End Sub

    ''' <summary>
    ''' Kanal Verschieben
    ''' </summary>
    Private Sub MoveChannelUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMoveChannelUp.Click, tsmicMoveChannelUp.Click, tsbMoveChannelUp.Click
        ' Move up and move down share moveChannel; the flag chooses the direction.
        moveChannel(True)
    End Sub

    ''' <summary>
    ''' Kanal verschieben
    ''' </summary>
    Private Sub MoveChannelDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMoveChannelDown.Click, tsmicMoveChannelDown.Click, tsbMoveChannelDown.Click
        moveChannel(False)
    End Sub

    ''' <summary>
    ''' Kanäle verschieben
    ''' </summary>
    ''' <exception cref="System.ArgumentException"></exception>
    ''' <exception cref="System.InvalidCastException"></exception>
    ''' <exception cref="System.ArgumentOutOfRangeException"></exception>
    Private Sub moveChannel(ByVal boolUp As Boolean)
        ' Nothing to move without a selection, and the block cannot pass either end. Moving down
        ' stops when the last selected row is the bottom row, and moving up stops when the first
        ' selected row is the top row.
        If Me.lvwChannels.SelectedItems.Count = 0 Then Exit Sub

        If Not boolUp AndAlso Me.lvwChannels.SelectedItems(Me.lvwChannels.SelectedItems.Count - 1).Index = Me.lvwChannels.Items.Count - 1 Then Exit Sub
        If boolUp AndAlso Me.lvwChannels.SelectedItems(0).Index = 0 Then Exit Sub

        ' Redrawing is suspended while rows are removed and inserted, and resumed at the end.
        Me.lvwChannels.BeginUpdate()

        Select Case True

            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.Analog_Channel

                For intCount As Integer = 0 To Me.lvwChannels.SelectedItems.Count - 1


                    ' Rows are processed from the end facing the move: up from the first selected
                    ' row, down from the last. Each row then swaps with a neighbour that is
                    ' unselected or has already moved. For example, moving rows A and B at 2 and 3
                    ' down past X at 4: B swaps with X, then A swaps with X, giving X, A, B.
                    Dim lvwItem As ListViewItem = Me.lvwChannels.SelectedItems(If(boolUp, intCount, Me.lvwChannels.SelectedItems.Count - intCount - 1))
                    Dim intSelection1 As Integer = lvwItem.Index
                    Dim chnl1 As bribelix.LGTV.Channels.Analog_Channel = DirectCast(lvwItem.Tag, bribelix.LGTV.Channels.Analog_Channel)
                    Dim intNumber1 As UInt16 = chnl1.Number


                    ' The neighbour is the row directly above or below in the view.
                    Dim intSelection2 As Integer = If(boolUp, intSelection1 - 1, intSelection1 + 1)
                    Dim lvwItem2 As ListViewItem = Me.lvwChannels.Items(intSelection2)
                    Dim chnl2 As bribelix.LGTV.Channels.Analog_Channel = DirectCast(lvwItem2.Tag, bribelix.LGTV.Channels.Analog_Channel)
                    ' The neighbour's model index is read before anything moves, because the
                    ' removal below may shift it.
                    Dim intIndex2 As Integer = Me.mytll_ReadSave.Analog.IndexOf(chnl2)
                    Dim intNumber2 As UInt16 = chnl2.Number

                    ' neu Nummerieren
                    chnl1.Number = intNumber2
                    ' The two channels trade program numbers, so numbering keeps its order while
                    ' the channels swap places.
                    chnl2.Number = intNumber1

                    ' Mhyte / List Liste Verändern
                    Me.mytll_ReadSave.Analog.Remove(chnl1)
                    ' Removing chnl1 and inserting it at chnl2's old index swaps them in the model
                    ' in both directions. Moving up, chnl2 sits before chnl1 and keeps its index.
                    ' Moving down, the removal shifts chnl2 one place left, so the insert lands
                    ' chnl1 just after it: [A, B] becomes [B], then [B, A].
                    Me.mytll_ReadSave.Analog.Insert(intIndex2, chnl1)

                    ' Liste Optisch Ändern
                    Me.lvwChannels.Items.Remove(lvwItem)
                    ' The view row is moved the same way, then selected again explicitly and
                    ' scrolled into view.
                    Me.lvwChannels.Items.Insert(intSelection2, lvwItem)

                    ' Wieder Markieren
                    Me.lvwChannels.Items(intSelection2).Selected = True
                    Me.lvwChannels.EnsureVisible(intSelection2)

                    ' Both rows are redrawn, so their number cells show the swapped values.
                    chnl1.reloadListViewItem(lvwItem)
                    chnl2.reloadListViewItem(lvwItem2)

                Next

            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.DVBCT_Channel

                For intCount As Integer = 0 To Me.lvwChannels.SelectedItems.Count - 1

                    ' Same swap for DVBCT rows, changing the reader's DVBCT list.
                    Dim lvwItem As ListViewItem = Me.lvwChannels.SelectedItems(If(boolUp, intCount, Me.lvwChannels.SelectedItems.Count - intCount - 1))
                    Dim intSelection1 As Integer = lvwItem.Index
                    Dim chnl1 As bribelix.LGTV.Channels.DVBCT_Channel = DirectCast(lvwItem.Tag, bribelix.LGTV.Channels.DVBCT_Channel)
                    Dim intNumber1 As UInt16 = chnl1.Number

                    Dim intSelection2 As Integer = If(boolUp, intSelection1 - 1, intSelection1 + 1)
                    Dim lvwItem2 As ListViewItem = Me.lvwChannels.Items(intSelection2)
                    Dim chnl2 As bribelix.LGTV.Channels.DVBCT_Channel = DirectCast(lvwItem2.Tag, bribelix.LGTV.Channels.DVBCT_Channel)
                    Dim intIndex2 As Integer = Me.mytll_ReadSave.DVBCT.IndexOf(chnl2)
                    Dim intNumber2 As UInt16 = chnl2.Number

                    ' neu Nummerieren
                    chnl1.Number = intNumber2
                    chnl2.Number = intNumber1

                    ' Mhyte / List Liste Verändern
                    Me.mytll_ReadSave.DVBCT.Remove(chnl1)
                    ' The model swap uses the same remove and insert rule as for analog channels.
                    Me.mytll_ReadSave.DVBCT.Insert(intIndex2, chnl1)

                    ' Liste Optisch Ändern
                    Me.lvwChannels.Items.Remove(lvwItem)
                    Me.lvwChannels.Items.Insert(intSelection2, lvwItem)

                    ' Wieder Markieren
                    Me.lvwChannels.Items(intSelection2).Selected = True
                    Me.lvwChannels.EnsureVisible(intSelection2)

                    chnl1.reloadListViewItem(lvwItem)
                    chnl2.reloadListViewItem(lvwItem2)

                Next

            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.DVBS_Channel

                For intCount As Integer = 0 To Me.lvwChannels.SelectedItems.Count - 1

                    ' Same swap for DVBS rows, changing the reader's DVBS list.
                    Dim lvwItem As ListViewItem = Me.lvwChannels.SelectedItems(If(boolUp, intCount, Me.lvwChannels.SelectedItems.Count - intCount - 1))
                    Dim intSelection1 As Integer = lvwItem.Index
                    Dim chnl1 As bribelix.LGTV.Channels.DVBS_Channel = DirectCast(lvwItem.Tag, bribelix.LGTV.Channels.DVBS_Channel)
                    Dim intNumber1 As UInt16 = chnl1.Number

                    Dim intSelection2 As Integer = If(boolUp, intSelection1 - 1, intSelection1 + 1)
                    Dim lvwItem2 As ListViewItem = Me.lvwChannels.Items(intSelection2)
                    Dim chnl2 As bribelix.LGTV.Channels.DVBS_Channel = DirectCast(lvwItem2.Tag, bribelix.LGTV.Channels.DVBS_Channel)
                    Dim intIndex2 As Integer = Me.mytll_ReadSave.DVBS.IndexOf(chnl2)
                    Dim intNumber2 As UInt16 = chnl2.Number

                    ' neu Nummerieren
                    chnl1.Number = intNumber2
                    chnl2.Number = intNumber1

                    ' Mhyte / List Liste Verändern
                    Me.mytll_ReadSave.DVBS.Remove(chnl1)
                    ' The model swap uses the same remove and insert rule as for analog channels.
                    Me.mytll_ReadSave.DVBS.Insert(intIndex2, chnl1)

                    ' Liste Optisch Ändern
                    Me.lvwChannels.Items.Remove(lvwItem)
                    Me.lvwChannels.Items.Insert(intSelection2, lvwItem)

                    ' Wieder Markieren
                    Me.lvwChannels.Items(intSelection2).Selected = True
                    Me.lvwChannels.EnsureVisible(intSelection2)

                    chnl1.reloadListViewItem(lvwItem)
                    chnl2.reloadListViewItem(lvwItem2)

                Next

        End Select
        ' Drawing resumes once all selected rows have moved.
        Me.lvwChannels.EndUpdate()


    End Sub

    ''' <summary>
    ''' kanal Löschen
    ''' </summary>
    Private Sub DeleteChannel(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiDeleteChannel.Click, tsmicDeleteChannel.Click, tsbDeleteChannel.Click
        ' Sind Kanäle im Focus?
        If Me.lvwChannels.SelectedItems.Count = 0 Then Exit Sub

        ' Rows are deleted from the reader and from the view one at a time. The loop count is
        ' fixed at the start, while each pass takes SelectedItems(0): removing a row also drops it
        ' from the selection, so the next selected row moves to the front.
        Dim intCount As Integer

        Select Case True

            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.Analog_Channel
                Dim chnl As bribelix.LGTV.Channels.Analog_Channel
                Dim lvwItem As ListViewItem
                Dim intIndex As Integer
                For intCount = 0 To Me.lvwChannels.SelectedItems.Count - 1
                    chnl = DirectCast(Me.lvwChannels.SelectedItems(0).Tag, bribelix.LGTV.Channels.Analog_Channel)
                    lvwItem = Me.lvwChannels.SelectedItems(0)
                    intIndex = lvwItem.Index
                    ' The reader removes the channel from its model by type, and then the view row
                    ' is removed, so both stay in step.
                    Me.mytll_ReadSave.DeleteChannel(chnl, bribelix.LGTV.tll_ReadSave.ChannelType.Analog)
                    Me.lvwChannels.Items.Remove(lvwItem)
                Next
                ' Afterwards the row at the last deleted position is selected, or the row before
                ' it when that position is now past the end. With 5 rows, deleting index 4 leaves
                ' 4 rows, 3 >= 4 fails, so index 3 is selected. Deleting index 1 selects the
                ' former row 2, now at 1.
                If Me.lvwChannels.Items.Count > 0 Then Me.lvwChannels.Items(If(Me.lvwChannels.Items.Count - 1 >= intIndex, intIndex, intIndex - 1)).Selected = True

            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.DVBCT_Channel
                Dim chnl As bribelix.LGTV.Channels.DVBCT_Channel
                Dim lvwItem As ListViewItem
                Dim intIndex As Integer
                For intCount = 0 To Me.lvwChannels.SelectedItems.Count - 1
                    chnl = DirectCast(Me.lvwChannels.SelectedItems(0).Tag, bribelix.LGTV.Channels.DVBCT_Channel)
                    lvwItem = Me.lvwChannels.SelectedItems(0)
                    intIndex = lvwItem.Index
                    Me.mytll_ReadSave.DeleteChannel(chnl, bribelix.LGTV.tll_ReadSave.ChannelType.DVBCT)
                    Me.lvwChannels.Items.Remove(lvwItem)
                Next
                ' Same reselect rule for DVBCT rows.
                If Me.lvwChannels.Items.Count > 0 Then Me.lvwChannels.Items(If(Me.lvwChannels.Items.Count - 1 >= intIndex, intIndex, intIndex - 1)).Selected = True

            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.DVBS_Channel
                Dim chnl As bribelix.LGTV.Channels.DVBS_Channel
                Dim lvwItem As ListViewItem
                Dim intIndex As Integer
                For intCount = 0 To Me.lvwChannels.SelectedItems.Count - 1

                    chnl = DirectCast(Me.lvwChannels.SelectedItems(0).Tag, bribelix.LGTV.Channels.DVBS_Channel)
                    lvwItem = Me.lvwChannels.SelectedItems(0)
                    intIndex = lvwItem.Index
                    Me.mytll_ReadSave.DeleteChannel(chnl, bribelix.LGTV.tll_ReadSave.ChannelType.DVBS)
                    Me.lvwChannels.Items.Remove(lvwItem)
                Next
                ' Same reselect rule for DVBS rows; with no rows left, nothing is selected.
                If Me.lvwChannels.Items.Count > 0 Then Me.lvwChannels.Items(If(Me.lvwChannels.Items.Count - 1 >= intIndex, intIndex, intIndex - 1)).Selected = True
        End Select

        ' Only the option counts are refreshed; the list itself was changed in place.
        Me.setTunerCounts()

    End Sub

    ''' <summary>
    ''' Restore Channel
    ''' </summary>
    Private Sub tsbResoreChannel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiRestoreChannel.Click, tsmicRestoreChannel.Click, tsbResoreChannel.Click
        ' Sind Kanäle im Focus?
        If Me.lvwChannels.SelectedItems.Count = 0 Then Exit Sub

        ' Restore is enabled only for DVBS rows in the deleted view. Each pass looks at the front
        ' of the selection, because every handled row leaves it.
        For intCount = 0 To Me.lvwChannels.SelectedItems.Count - 1

            Dim chnl As bribelix.LGTV.Channels.DVBS_Channel = DirectCast(Me.lvwChannels.SelectedItems(0).Tag, bribelix.LGTV.Channels.DVBS_Channel)
            Dim lvwItem As ListViewItem = Me.lvwChannels.SelectedItems(0)
            Dim intIndex As Integer = lvwItem.Index

            ' Bit &H4 of the skip/lock byte marks the channel as hidden. XOR clears it because the
            ' test has just shown that it is set, so &H06 becomes &H02. The invisible flag is
            ' cleared too, and the row leaves the deleted view.
            If (chnl.SkeepLockByte And &H4) = &H4 Then
                chnl.SkeepLockByte = chnl.SkeepLockByte Xor &H4
                chnl.isInvisibleChannel = False

                Me.lvwChannels.Items.Remove(lvwItem)
            Else
                ' A row without the bit is only deselected. It drops out of SelectedItems, so the
                ' loop moves on instead of seeing the same row again.
                lvwItem.Selected = False
            End If
        Next

        ' Counts change because restored channels count again in the option captions.
        Me.setTunerCounts()

    End Sub

    ''' <summary>
    ''' Kanalliste neu Nummerieren 
    ''' </summary>
    ''' <exception cref="System.ArgumentException"></exception>
    Private Sub ReNumberChannels(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbReNumberChannels.Click, tsmiReNumberChannels.Click
        Dim frmReNum As New frmRenumber
        ' The dialog gets the reader and this form and works on the reader directly. Once it
        ' closes, the list is rebuilt from the reader.
        frmReNum.mytll_ReadSave = Me.mytll_ReadSave
        frmReNum.o = Me
        frmReNum.ShowDialog()
        frmReNum.Dispose()

        Me.ReadChannels()

    End Sub
#End Region

#End Region

#Region "Untermenüs Events"

    ''' <summary>
    ''' Hotel Menu anzeigen
    ''' </summary>
    Private Sub tsmiHotelMenü_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiHotelMenü.Click
        ' Opened only with a loaded file, modal, with this form as owner, and disposed on close.
        If Me.mytll_ReadSave Is Nothing Then Exit Sub

        Dim frmHotel As New frmHotelMenu
        frmHotel.ShowDialog(Me)
        frmHotel.Dispose()

    End Sub


    ''' <summary>
    ''' Fills the help box with a byte dump of the first selected channel. It shows a blue hex
    ''' ruler, the raw block in red with known ranges recolored green, the block as it would be
    ''' saved in violet, a color legend and notes per byte. Nothing happens while help is off; with
    ''' help on but no selection, the box is only cleared.
    ''' </summary>
    Private Sub PrintDebugData()
        If Not chkHelp.Checked Then Exit Sub
        ' Three fonts: a small one for hex rows, a bold one for notes and a bold underlined one
        ' for section headings.
        Dim fntCutRect As New System.Drawing.Font("Consolas", 7.0!, System.Drawing.FontStyle.Bold)
        Dim fntBlack As New System.Drawing.Font("Consolas", 8.0!, System.Drawing.FontStyle.Bold)
        Dim fntLineBlack As New System.Drawing.Font("Consolas", 8.0!, CType(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle))
        Dim intBlockOffset As Integer

        Me.rtbChannelInfo.Clear()

        If Me.lvwChannels.SelectedItems.Count = 0 Then Exit Sub

        Dim chnl_anlo As bribelix.LGTV.Channels.Analog_Channel
        Dim chnl_dvbct As bribelix.LGTV.Channels.DVBCT_Channel
        Dim chnl_dvbs As bribelix.LGTV.Channels.DVBS_Channel
        Dim orgScala As String
        Dim blockData As String


        Select Case True

            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.Analog_Channel
                chnl_anlo = Me.lvwChannels.SelectedItems(0).Tag
                orgScala = Nothing

                ' Ruler of 192 entries from "00" to "BF", each made of two hex digits and a space;
                ' the trailing space is trimmed.
                For intCount = 0 To 191
                    orgScala &= intCount.ToString("X2") & " "
                Next

                orgScala = orgScala.TrimEnd

                ' [Blue]01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 
                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, System.Drawing.FontStyle.Bold)
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionColor = Color.Blue
                ' Text is appended by assigning SelectedText to an empty selection, which inserts
                ' it with the font and color chosen just before.
                Me.rtbChannelInfo.SelectedText = orgScala.TrimEnd & vbNewLine


                ' [Red]00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 
                blockData = chnl_anlo.getBlockData()
                ' intBlockOffset is the text length before the block, so positions inside the
                ' block become box positions by simple addition.
                intBlockOffset = Me.rtbChannelInfo.Text.Length

                ' Grundblock
                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, FontStyle.Regular)
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionStart = intBlockOffset
                Me.rtbChannelInfo.SelectionLength = 0
                ' The whole block is inserted in red first; the ranges below recolor parts of it
                ' green.
                Me.rtbChannelInfo.SelectedText = blockData

                ' Blöcke Markieren
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (36 * 2) + 0 : Me.rtbChannelInfo.SelectionLength = (3 * 2) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (384 * 2) + 0 : Me.rtbChannelInfo.SelectionLength = (3 * 2) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 60 : Me.rtbChannelInfo.SelectionLength = 3 : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 402 : Me.rtbChannelInfo.SelectionLength = 3 : Me.rtbChannelInfo.SelectionColor = Color.Green

                ' These ranges are multiples of six characters, each 20 units long; they recolor
                ' larger stretches of the block.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (15 * 6) : Me.rtbChannelInfo.SelectionLength = (20 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (70 * 6) : Me.rtbChannelInfo.SelectionLength = (20 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green

                ' Werte Markieren
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (35 * 2) : Me.rtbChannelInfo.SelectionLength = (3 * 2) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (67 * 2) : Me.rtbChannelInfo.SelectionLength = (3 * 2) : Me.rtbChannelInfo.SelectionColor = Color.Green

                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (11 * 6) : Me.rtbChannelInfo.SelectionLength = (20 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (94 * 6) : Me.rtbChannelInfo.SelectionLength = (20 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green

                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (35 * 6) : Me.rtbChannelInfo.SelectionLength = (3 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (90 * 6) : Me.rtbChannelInfo.SelectionLength = (3 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (47 * 6) : Me.rtbChannelInfo.SelectionLength = (3 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green

                ' Position zurücksetzen
                Me.rtbChannelInfo.SelectionLength = 0
                ' Collapsing the selection at the end of the block makes the next SelectedText
                ' append instead of overwriting the colored text.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + blockData.Length

                ' Save Data
                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, FontStyle.Bold)
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionColor = Color.BlueViolet
                ' Violet row: the block as getBlockDatatoSave produces it, to compare with the raw
                ' data above.
                Me.rtbChannelInfo.SelectedText = vbNewLine & chnl_anlo.getBlockDatatoSave() & vbNewLine & vbNewLine


                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Blue
                ' Color legend, written on one line, each entry in its own color.
                Me.rtbChannelInfo.SelectedText = "Blau = Offset in Hex     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectedText = "Rot = noch nicht entschlüsselt     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Orange
                Me.rtbChannelInfo.SelectedText = "Orange = teilweise entschlüsselt     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectedText = "Grün = ist entschlüsselt     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.BlueViolet
                Me.rtbChannelInfo.SelectedText = "Violett = Veränderter Block zum Speichern"

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                ' Fixed notes in black, each starting with a new line so they stack under the
                ' legend.
                Me.rtbChannelInfo.SelectedText = vbNewLine & vbNewLine & "Byte 0C-0D & 80-81         (Warum 2x?)   = Speicherplatznummer wenn > 16384 (h4000 bzw h40 im HighByte) dann minus h4000 und es ist die Radio Kanalnummer"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte A / 5E / 7E / 84                    = TransponderChannel (1/2/3/4) http://de.wikipedia.org/wiki/Kabelfernsehen"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 14 & 86               (Warum 2x?)   = Favoriten (ABCD)"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 1E-45 & 8C-B3         (Warum 2x?)   = Sender Name"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 46                                  = Sender Name Länge"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 16-17 & B4-B5         (Warum 2x?)   = Frequenz (Wert * 50 = KHz)"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 1A                                  = Kanalnummer"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 1B                                  = Kanaltyp E / S"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 87                                  = überspringen und sperren (ÜS)"

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectedText = vbNewLine & vbNewLine & "Byte 00-01 & 04-05                       = Änderung bei Firmwaresprung"

            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.DVBCT_Channel OrElse TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.Analog_Channel
                ' Same layout for DVBCT channels, with its own set of green ranges and notes.
                chnl_dvbct = Me.lvwChannels.SelectedItems(0).Tag
                orgScala = Nothing

                For intCount = 0 To 191
                    orgScala &= intCount.ToString("X2") & " "
                Next

                orgScala = orgScala.TrimEnd

                ' [Blue]01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 
                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, System.Drawing.FontStyle.Bold)
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionColor = Color.Blue
                Me.rtbChannelInfo.SelectedText = orgScala.TrimEnd & vbNewLine

                ' [Red]00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 
                blockData = chnl_dvbct.getBlockData()
                ' Start of the DVBCT block in the box, taken before inserting it.
                intBlockOffset = Me.rtbChannelInfo.Text.Length

                ' Grundblock
                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, FontStyle.Regular)
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionStart = intBlockOffset
                Me.rtbChannelInfo.SelectionLength = 0
                Me.rtbChannelInfo.SelectedText = blockData

                ' Blöcke Markieren
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (36 * 2) + 0 : Me.rtbChannelInfo.SelectionLength = (3 * 2) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (384 * 2) + 0 : Me.rtbChannelInfo.SelectionLength = (3 * 2) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 60 : Me.rtbChannelInfo.SelectionLength = 3 : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 402 : Me.rtbChannelInfo.SelectionLength = 3 : Me.rtbChannelInfo.SelectionColor = Color.Green

                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (15 * 6) : Me.rtbChannelInfo.SelectionLength = (20 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (70 * 6) : Me.rtbChannelInfo.SelectionLength = (20 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green

                ' Werte Markieren
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (35 * 2) : Me.rtbChannelInfo.SelectionLength = (3 * 2) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (69 * 2) : Me.rtbChannelInfo.SelectionLength = (3 * 2) : Me.rtbChannelInfo.SelectionColor = Color.Green
                ' A wider range of twelve characters starting at 288 is marked green as well.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (144 * 2) : Me.rtbChannelInfo.SelectionLength = (6 * 2) : Me.rtbChannelInfo.SelectionColor = Color.Green

                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (11 * 6) : Me.rtbChannelInfo.SelectionLength = (20 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (94 * 6) : Me.rtbChannelInfo.SelectionLength = (20 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green

                ' Werte Markieren
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (24 * 6) : Me.rtbChannelInfo.SelectionLength = (1 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (51 * 6) : Me.rtbChannelInfo.SelectionLength = (1 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green

                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (15 * 6) : Me.rtbChannelInfo.SelectionLength = (1 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (78 * 6) : Me.rtbChannelInfo.SelectionLength = (1 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green

                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (13 * 6) : Me.rtbChannelInfo.SelectionLength = (1 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (85 * 6) : Me.rtbChannelInfo.SelectionLength = (1 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (55 * 6) : Me.rtbChannelInfo.SelectionLength = (1 * 6) : Me.rtbChannelInfo.SelectionColor = Color.Green

                ' Position zurücksetzen
                Me.rtbChannelInfo.SelectionLength = 0
                ' Caret back to the end of the block, so the save-form row is appended after it.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + blockData.Length

                ' Save Data
                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, FontStyle.Bold)
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionColor = Color.BlueViolet
                ' Save-form row of the DVBCT channel in violet.
                Me.rtbChannelInfo.SelectedText = vbNewLine & chnl_dvbct.getBlockDatatoSave() & vbNewLine & vbNewLine


                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Blue
                Me.rtbChannelInfo.SelectedText = "Blau = Offset in Hex     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectedText = "Rot = noch nicht entschlüsselt     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Orange
                Me.rtbChannelInfo.SelectedText = "Orange = teilweise entschlüsselt     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectedText = "Grün = ist entschlüsselt     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.BlueViolet
                Me.rtbChannelInfo.SelectedText = "Violett = Veränderter Block zum Speichern"

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                ' Fixed DVBCT notes in black; the last one is red, like the unknown ranges.
                Me.rtbChannelInfo.SelectedText = vbNewLine & vbNewLine & "Byte 0C-0D & 80-81          (Warum 2x?)  = Speicherplatznummer wenn > 16384 (h4000 bzw h40 im HighByte) dann minus h4000 und es ist die Radio Kanalnummer"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 14 & 86                (Warum 2x?)  = Favoriten (ABCD)"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 1E-45 & 8C-B3          (Warum 2x?)  = Kanal Name"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 46 & 8B                (Warum 2x?)  = Kanal Name Länge"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 60-63                               = Frequenz (Wert = KHz)"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 87                                  = überspringen und sperren (ÜS)"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 0A / 5E / 7E / 84      (Warum 4x?)  = TransponderChannel (1/2/3/4) http://de.wikipedia.org/wiki/Kabelfernsehen"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 48-49 & 88-89          (Warum 2x?)  = Service ID SID"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 66-67                               = Original Network ID ONID"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 68-69                               = Transport Stream ID TSID"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 18-19 & B6-B7          (Warum 2x?)  = Audio Pid"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 1A                                  = Video Pid"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 6E                                  = Symbolrate"
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Byte 8A                                  = Sendertyp (01=TV 02=Radio 19=TV HD 0C = Daten / Test / D3=Sky Select etc."
                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectedText = vbNewLine & vbNewLine & "Byte 00-01 & 04-05                       = Änderung bei Firmwaresprung"


            Case TypeOf Me.lvwChannels.SelectedItems(0).Tag Is bribelix.LGTV.Channels.DVBS_Channel

                ' DVBS dump: labelled rows for the channel, transponder, satellite and LNB, with
                ' save-form rows in violet. The transponder is found by the channel's transponder
                ' ID, the satellite and LNB by the transponder's satellite ID. The LNB may be
                ' Nothing, and its row then stays empty.
                chnl_dvbs = Me.lvwChannels.SelectedItems(0).Tag

                Dim chnl_Transponder As bribelix.LGTV.Channels.Transponder = Me.mytll_ReadSave.getTransponderById(chnl_dvbs.TransponderID)
                Dim chnl_Satelite As bribelix.LGTV.Channels.Satelitte = Me.mytll_ReadSave.getSatelitteByIndex(chnl_Transponder.SatelitteID)
                Dim chnl_LNB As bribelix.LGTV.Channels.LNB = Me.mytll_ReadSave.getLNB_ByIndex(chnl_Transponder.SatelitteID)

                ' Width of the label column. Labels are padded with spaces to it: "Channel" has 7
                ' letters and gets 5 spaces, so every hex row starts in the same column.
                Dim lngLength As Integer = 12
                Dim blockName As String
                Dim blockLabelName As String
                Dim blockDatatoSave As String
                Dim blockTrans As String
                Dim blockSatl As String
                Dim strLNB As String

                orgScala = Nothing

                ' Ruler of 72 entries, from "00" to "47".
                For intCounter As Integer = 0 To 71
                    orgScala &= intCounter.ToString("X2") & " "
                Next

                orgScala = orgScala.TrimEnd

                ' [Blue]Scala   01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 
                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, System.Drawing.FontStyle.Bold)
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionColor = Color.Blue
                Me.rtbChannelInfo.SelectedText = "Scala" & Space(lngLength - "Scala".Length) & orgScala.TrimEnd & vbNewLine


                ' [Red]Channel  00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 
                blockName = "Channel" & Space(lngLength - "Channel".Length) & chnl_dvbs.getBlockData & vbNewLine
                ' The block offset points past the label column, so the recolor offsets below
                ' count from the first hex digit.
                intBlockOffset = Me.rtbChannelInfo.Text.Length + lngLength

                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, FontStyle.Regular)
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                ' This start lies 12 characters beyond the current end of the text. The box places
                ' the caret at the end, so the row is still appended there.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset
                Me.rtbChannelInfo.SelectionLength = 0
                Me.rtbChannelInfo.SelectedText = blockName

                ' Blöcke Markieren

                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 15 : Me.rtbChannelInfo.SelectionLength = (2 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' ID Transponder
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 24 : Me.rtbChannelInfo.SelectionLength = (2 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' Save Data
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 30 : Me.rtbChannelInfo.SelectionLength = (2 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' Channel number
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 36 : Me.rtbChannelInfo.SelectionLength = (2 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' Service ID

                ' Two single bytes are recolored red again, marking them as not understood.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 42 : Me.rtbChannelInfo.SelectionLength = 3 : Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 45 : Me.rtbChannelInfo.SelectionLength = 3 : Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 48 : Me.rtbChannelInfo.SelectionLength = (2 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' Favoriten        
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 57 : Me.rtbChannelInfo.SelectionLength = 3 : Me.rtbChannelInfo.SelectionColor = Color.Green ' überspringen / Sperren
                ' A 120-character range starting at +60 covers the name area of the block.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 60 : Me.rtbChannelInfo.SelectionLength = (2 * 60) : Me.rtbChannelInfo.SelectionColor = Color.Green ' Channel BlockName
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 180 : Me.rtbChannelInfo.SelectionLength = (2 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' Video Pid
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 186 : Me.rtbChannelInfo.SelectionLength = (2 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' Audio Pid

                ' Position zurücksetzen
                Me.rtbChannelInfo.SelectionLength = 0
                ' Caret back to the end of the text before the violet save-form row.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + blockName.Length

                ' Save Data
                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, FontStyle.Bold)
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionColor = Color.BlueViolet
                Me.rtbChannelInfo.SelectedText = "Save Data" & Space(lngLength - "Save Data".Length) & chnl_dvbs.getBlockDatatoSave & vbNewLine

                ' [Red]Transponder 00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 
                blockTrans = "Transponder" & Space(lngLength - "Transponder".Length) & chnl_Transponder.getBlockData & vbNewLine
                ' Same label-column rule for the transponder row: offsets below count from its
                ' first hex digit.
                intBlockOffset = Me.rtbChannelInfo.Text.Length + lngLength

                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, FontStyle.Regular)
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionStart = intBlockOffset
                Me.rtbChannelInfo.SelectionLength = 0
                Me.rtbChannelInfo.SelectedText = blockTrans

                ' Blöcke Markieren

                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (10 * 3) : Me.rtbChannelInfo.SelectionLength = (2 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' ID
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (12 * 3) : Me.rtbChannelInfo.SelectionLength = (2 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' Frequenz
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (18 * 3) : Me.rtbChannelInfo.SelectionLength = (1 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' NID
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (20 * 3) : Me.rtbChannelInfo.SelectionLength = (1 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' ?
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (24 * 3) : Me.rtbChannelInfo.SelectionLength = (1 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green ' SatelitenOffset (Value / 2)

                ' Position zurücksetzen
                Me.rtbChannelInfo.SelectionLength = 0
                ' Caret to the end before the following violet row.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + blockTrans.Length

                ' Save Data
                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, FontStyle.Bold)
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionColor = Color.BlueViolet
                Me.rtbChannelInfo.SelectedText = "Save Data" & Space(lngLength - "Save Data".Length) & chnl_dvbs.getBlockDatatoSave & vbNewLine

                ' [Red]Satelitte 00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F
                blockSatl = "Satelitte" & Space(lngLength - "Satelitte".Length) & chnl_Satelite.getBlockData & vbNewLine
                ' Satellite row, with the label column skipped as before.
                intBlockOffset = Me.rtbChannelInfo.Text.Length + lngLength

                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, FontStyle.Regular)
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionStart = intBlockOffset
                Me.rtbChannelInfo.SelectionLength = 0
                Me.rtbChannelInfo.SelectedText = blockSatl

                ' Blöcke Markieren
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (00 * 1) : Me.rtbChannelInfo.SelectionLength = (24 * 2) : Me.rtbChannelInfo.SelectionColor = Color.Green      ' Satelite Name
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + (24 * 2) : Me.rtbChannelInfo.SelectionLength = (1 * 3) : Me.rtbChannelInfo.SelectionColor = Color.Green                  ' Position

                ' Position zurücksetzen
                Me.rtbChannelInfo.SelectionLength = 0
                ' Caret to the end before the LNB row.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + blockSatl.Length

                ' [Red]LNB 00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F 
                strLNB = "LNB" & Space(lngLength - "LNB".Length) & CType(If(chnl_LNB Is Nothing, "", chnl_LNB.getBlockData), String) & vbNewLine
                intBlockOffset = Me.rtbChannelInfo.Text.Length + lngLength

                fntCutRect = New System.Drawing.Font("Consolas", 7.0!, FontStyle.Regular)
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectionFont = fntCutRect
                Me.rtbChannelInfo.SelectionStart = intBlockOffset
                Me.rtbChannelInfo.SelectionLength = 0
                Me.rtbChannelInfo.SelectedText = strLNB

                ' Blöcke Markieren
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 12 * 3 : Me.rtbChannelInfo.SelectionLength = 1 * 3 : Me.rtbChannelInfo.SelectionColor = Color.Green   'Settings ID
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 16 * 3 : Me.rtbChannelInfo.SelectionLength = 1 * 3 : Me.rtbChannelInfo.SelectionColor = Color.Green   'Staelitte ID
                ' The LNB ranges use the same three-characters-per-byte indexing as the
                ' transponder row.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 20 * 3 : Me.rtbChannelInfo.SelectionLength = 18 * 2 : Me.rtbChannelInfo.SelectionColor = Color.Green   'FrequenceName
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 32 * 3 : Me.rtbChannelInfo.SelectionLength = 2 * 2 : Me.rtbChannelInfo.SelectionColor = Color.Green   'LOF1 (Lokale Oszillatorfrequenz)
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + 36 * 3 : Me.rtbChannelInfo.SelectionLength = 2 * 2 : Me.rtbChannelInfo.SelectionColor = Color.Green   'LOF2

                Me.rtbChannelInfo.SelectionLength = 0
                ' Caret to the end before the legend.
                Me.rtbChannelInfo.SelectionStart = intBlockOffset + strLNB.Length


                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Blue
                Me.rtbChannelInfo.SelectedText = vbNewLine & "Blau = Offset in Hex     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Red
                Me.rtbChannelInfo.SelectedText = "Rot = noch nicht entschlüsselt     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Orange
                Me.rtbChannelInfo.SelectedText = "Orange = teilweise entschlüsselt     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Green
                Me.rtbChannelInfo.SelectedText = "Grün = ist entschlüsselt     "

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.BlueViolet
                Me.rtbChannelInfo.SelectedText = "Violett = Veränderter Block zum Speichern"

                Me.rtbChannelInfo.SelectionFont = fntLineBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                ' Section headings use the underlined font; the notes under them list each known
                ' field with its current parsed value in brackets.
                Me.rtbChannelInfo.SelectedText = vbNewLine & vbNewLine & "Channel Offsets"

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                ' Both transponder IDs read from the channel are shown together, so differences
                ' between the two copies can be seen.
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 05-06 und auf 0C-0D (2x? Warum?) = [1.={0} 2.={1}] ID des Transponders", chnl_dvbs.TransponderID, chnl_dvbs.TransponderID2)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                ' The channel number is shown as the parsed Number property, next to the rule in
                ' the note text.
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 08-09                            = [{0}] Kanalnummer wenn > 16384 (h4000 bzw h40 im HighByte) dann minus h4000 und es ist die Radio Kanalnummer", chnl_dvbs.Number)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 0A-0B                            = [{0}] LG Chaosnummer", chnl_dvbs.LG_ChaosNumber)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 0E                               = [{0}] Favoriten 00DCBA00 Bits mit 0 sind noch nicht entschlüsselt", chnl_dvbs.strFavoriten)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                ' Skip, lock and invisible texts come from the channel; invisible is the state
                ' that restore clears.
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 0F                               = [skip={0} lock={1} invisible={2}] überspringen, sperren und ausblenden 00000AÜS Bits mit 0 sind noch nicht entschlüsselt", chnl_dvbs.strSkip, chnl_dvbs.strLock, chnl_dvbs.strInvisible)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 10-11                            = [{0}] Channel Service ID", chnl_dvbs.ServiceID)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 13                               = [{0}] Kanal Name Länge (Special Thanks to UserAlpha)", chnl_dvbs.NameLenght)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 14-3B                            = [{0}] Kanal Name", chnl_dvbs.NameInFile)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 3C-3D                            = [{0}] Channel Video Pid", chnl_dvbs.VideoPid)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 3E-3F                            = [{0}] Channel Audio Pid", chnl_dvbs.AudioPid)

                Me.rtbChannelInfo.SelectionFont = fntLineBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & vbNewLine & "Transponder Offsets"

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                ' Transponder notes show the values the dump used for the lookups above, such as
                ' the ID matched by the channel's transponder ID.
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 0A-0B = [{0}] Fortlaufende Nummer im TransponderBlock ist verknüpft mit der TransponderID im ChannelBlock", chnl_Transponder.ID.ToString)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 0C-0D = [{0}] Frequenz des Transponders", chnl_Transponder.Frequence.ToString)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 12-13 = [{0}] NID (Special Thanks to UserBeta)", chnl_Transponder.NID.ToString)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 14-15 = [{0}] TID", chnl_Transponder.TID.ToString)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                ' The satellite ID printed here is the value used for both the satellite and the
                ' LNB lookups.
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 24    = [{0}] SatelitenIndex (Value / 2) (Special Thanks to UserGamma)", chnl_Transponder.SatelitteID.ToString)

                Me.rtbChannelInfo.SelectionFont = fntLineBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & vbNewLine & "Satelitten Offsets"

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                ' Satellite notes show the same name and position that the list view appends in
                ' the no-filter DVBS view.
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 00-19 = [{0}] Satelliten Name", chnl_Satelite.Name)

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 20-21 = [{0}] Position des Satelitten (Special Thanks to UserGamma)", chnl_Satelite.Position)

                Me.rtbChannelInfo.SelectionFont = fntLineBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = vbNewLine & vbNewLine & "LNB Offsets"

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                ' Each LNB note prints an empty value when no LNB was found, so a missing LNB does
                ' not stop the dump.
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 0C    = [{0}] SettingID", If(chnl_LNB Is Nothing, "", chnl_LNB.SettingID.ToString))

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 10    = [{0}] SatelittenID (Special Thanks to UserGamma)", If(chnl_LNB Is Nothing, "", chnl_LNB.SatelitteID.ToString))

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 14-20 = [{0}] FrequenceName", If(chnl_LNB Is Nothing, "", chnl_LNB.LNBFrequenceName))

                Me.rtbChannelInfo.SelectionFont = fntBlack
                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 20-21 = [{0}] LOF 1 (Lokale Oszillatorfrequenz)", If(chnl_LNB Is Nothing, "", chnl_LNB.LOF1.ToString))
                Me.rtbChannelInfo.SelectionFont = fntBlack

                Me.rtbChannelInfo.SelectionColor = Color.Black
                Me.rtbChannelInfo.SelectedText = String.Format(vbNewLine & "Byte 24-25 = [{0}] LOF 2", If(chnl_LNB Is Nothing, "", chnl_LNB.LOF2.ToString))
        End Select

        ' The text box keeps drawing its text with these fonts, so they stay undisposed.

    End Sub

    Private Sub butShowSatelitte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShowSatelitte.Click
        ' Lists every satellite of the loaded file in the help box. Each line shows the trimmed
        ' raw block, then the name padded to 20 characters and the position; a 9-character name is
        ' followed by 11 spaces, so the positions line up.
        If Me.mytll_ReadSave Is Nothing Then Exit Sub

        Dim fntCutRect As New System.Drawing.Font("Consolas", 7.0!, FontStyle.Bold)

        Me.rtbChannelInfo.Clear()

        Me.rtbChannelInfo.SelectionFont = fntCutRect
        Me.rtbChannelInfo.SelectionColor = Color.Black

        ' Font and color are set again before each line, so every appended line keeps the small
        ' black style.
        For Each sl As bribelix.LGTV.Channels.Satelitte In Me.mytll_ReadSave.Satelitte
            Me.rtbChannelInfo.SelectionFont = fntCutRect
            Me.rtbChannelInfo.SelectionColor = Color.Black
            Me.rtbChannelInfo.SelectedText = String.Format("{0}    Name={1}{2}Position={3}", sl.getBlockData.TrimEnd, sl.Name, Space(20 - sl.Name.Length), sl.Position) & vbNewLine
        Next
    End Sub

    Private Sub butShowTransponder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShowTransponder.Click
        ' A new window every time: any previous one is disposed first, so only the latest instance
        ' stays open.
        If frmTransponderEncoding Is Nothing Then
            frmTransponderEncoding = New frmTransponderEncoding
            frmTransponderEncoding.Show(Me)
        Else
            frmTransponderEncoding.Dispose()
            frmTransponderEncoding = New frmTransponderEncoding
            frmTransponderEncoding.Show(Me)
        End If
    End Sub

    Private Sub butShowLNB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShowLNB.Click
        ' Lists the raw block of every LNB in the loaded file, one trimmed line each.
        If Me.mytll_ReadSave Is Nothing Then Exit Sub

        Dim fntCutRect As New System.Drawing.Font("Consolas", 7.0!, FontStyle.Bold)

        Me.rtbChannelInfo.Clear()

        Me.rtbChannelInfo.SelectionFont = fntCutRect
        Me.rtbChannelInfo.SelectionColor = Color.Black


        For Each sl As bribelix.LGTV.Channels.LNB In Me.mytll_ReadSave.LNB
            Me.rtbChannelInfo.SelectionFont = fntCutRect
            Me.rtbChannelInfo.SelectionColor = Color.Black
            Me.rtbChannelInfo.SelectedText = sl.getBlockData.TrimEnd & vbNewLine
        Next
    End Sub

    Private Sub chkHelp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHelp.CheckedChanged
        ' Turning help off collapses the second panel. The extended-help box is unchecked each
        ' time, which closes the encode window through its own handler. That box and the DVBS
        ' filter group show only while help is on. Turning help on with a selection fills the dump
        ' at once.
        Me.scMain.Panel2Collapsed = Not Me.chkHelp.Checked
        Me.chkHelpExtendet.Checked = False
        Me.chkHelpExtendet.Visible = Me.chkHelp.Checked
        Me.gbDVBSFilter.Visible = Me.chkHelp.Checked
        If Me.chkHelp.Checked AndAlso Me.lvwChannels.SelectedItems.Count > 0 Then Me.PrintDebugData()
    End Sub

    Private Sub chkHelpExtendet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHelpExtendet.CheckedChanged
        If Me.chkHelpExtendet.Checked Then
            ' Created once and reused while the box stays checked. Unchecking disposes it and
            ' clears the field, so the selection handler stops forwarding to it.
            If Me.frmEncode Is Nothing Then frmEncode = New frmEncode
            Me.frmEncode.Show(Me)
        Else
            If Not Me.frmEncode Is Nothing Then
                Me.frmEncode.Dispose()
                Me.frmEncode = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reacts to every change of the byte value but only to the offset losing focus, so the list is
    ''' rebuilt once the offset has been entered, not on every step. With no filter active there is
    ''' nothing to apply.
    ''' </summary>
    Private Sub nudByteOffset_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudByteValue.ValueChanged, nudByteOffset.LostFocus
        If Me.optNoFilter.Checked Then Exit Sub
        Me.ReadChannels()
    End Sub

    Private Sub ShowDVBSFilter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBitFilter.TextChanged, nudByteOffset.ValueChanged, nudByteValue.ValueChanged
        ' Both filter captions are built from resource templates, with the offset and value as two
        ' hex digits: offset 15 and value 4 give 0F and 04. The bit filter shows the mask text as
        ' typed.
        Me.optByteFilter.Text = String.Format(gres.GetString("optByteFilter.Text"), Convert.ToByte(Me.nudByteOffset.Value).ToString("X2"), Convert.ToByte(Me.nudByteValue.Value).ToString("X2"))
        Me.optBitFilter.Text = String.Format(gres.GetString("optBitFilter.Text"), Convert.ToByte(Me.nudByteOffset.Value).ToString("X2"), Me.txtBitFilter.Text)
    End Sub

    Private Sub txtBitFilter_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBitFilter.LostFocus
        ' Pads the mask to eight binary digits before filtering, so "101" becomes "00000101".
        ' Convert.ToByte with base 2 reads the same value either way, and the caption, updated
        ' through TextChanged, shows the padded form.
        Me.txtBitFilter.Text = Me.txtBitFilter.Text.PadLeft(8, "0"c)
        Me.ReadChannels()
    End Sub

    Private Sub optFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optByteFilter.CheckedChanged, optBitFilter.CheckedChanged, optNoFilter.CheckedChanged
        ' Each switch raises CheckedChanged for the option being cleared and for the one being
        ' set, so the list is rebuilt twice per change.
        Me.ReadChannels()
    End Sub


#End Region

    Private Sub StatusStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked

    End Sub
End Class
