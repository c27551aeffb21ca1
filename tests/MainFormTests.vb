Imports System.Drawing
Imports System.IO

Public Class MainFormTests

    ''' <summary>
    ''' Reads only the name column.
    ''' </summary>
    Private Shared Function Names(main As frmMain) As String()
        Return Ui.Rows(main, 2)
    End Function

    <Fact>
    Public Sub StartShowsTheVersionAndNoList()
        Using main = Ui.Start()
            ' The title ends with the assembly version followed by "r".
            Assert.EndsWith("Version: " & GetType(frmMain).Assembly.GetName().Version.ToString & "r", main.Text)
            Assert.Equal("Analog", main.optAnalog.Text)
            Assert.Equal("keine Kanalliste geladen", main.tslblLoadedFile.Text)
            Assert.Empty(main.lvwChannels.Items)
            ' With no list loaded, Save stays disabled; Exit disposes the window.
            Assert.False(main.tsmiSave.Enabled)
            main.tsmiExit.PerformClick()
            Assert.True(main.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub OpeningAListShowsItsChannelsCountsAndChecksum()
        Using main = Ui.Start(TestTll.Write())
            ' The start view is analog TV, so Radio Eins is not listed, yet the Analog count of 4
            ' includes it; the TV count of 3 applies to the shown type.
            Assert.Equal({"ARD", "ZDF", "WDR"}, Names(main))
            Assert.Equal("Analog (4)", main.optAnalog.Text)
            Assert.Equal("DVB-S (6)", main.optDVBS.Text)
            Assert.Equal("TV (3)", main.optTV.Text)
            Assert.Equal("xxLM-test.tll", main.tslblLoadedFile.Text)
            Assert.Equal(Color.Green, main.tslblChecksum.BackColor)
            Assert.True(main.tsmiSave.Enabled)

            ' Close is called through its handler by name; it empties the list and removes the
            ' counts from the labels.
            Run(main, "tsmiClose_Click", main, EventArgs.Empty)
            Assert.Empty(main.lvwChannels.Items)
            Assert.Equal("Analog", main.optAnalog.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AStoredChecksumThatDoesNotMatchShowsRedUntilSaved()
        Dim file = TestTll.Write()
        Dim offset = New welraDex.bribelix.LGTV.tll_ReadSave(file).ChecksumOffset
        Dim bytes = IO.File.ReadAllBytes(file)
        ' XOR with &HFF flips every bit of the stored checksum byte, so the checksum can no longer
        ' match.
        bytes(offset) = CByte(bytes(offset) Xor &HFF)
        IO.File.WriteAllBytes(file, bytes)
        Using main = Ui.Start(file)
            Assert.Equal(Color.Red, main.tslblChecksum.BackColor)
            ' Saving writes a new checksum, which the label and a fresh read both confirm.
            main.tsmiSave.PerformClick()
            Assert.Equal(Color.Green, main.tslblChecksum.BackColor)
        End Using
        Assert.True(New welraDex.bribelix.LGTV.tll_ReadSave(file).isChecksumCalculated)
    End Sub

    <Fact>
    Public Sub FilesThatAreNoListAreRefusedWithAMessage()
        Dim folder = Path.GetDirectoryName(TestTll.Write())
        Dim text = Path.Combine(folder, "list.txt")
        Dim broken = Path.Combine(folder, "xxLM-broken.tll")
        ' The .txt file gets the resource message for a file type that can't be opened, while the
        ' .tll file of 100 zero bytes gets a message about an unsupported file type; each open
        ' gives one message and shows no rows.
        File.WriteAllText(text, "")
        File.WriteAllBytes(broken, New Byte(99) {})
        Using main = Ui.Start()
            Assert.Equal({Global.welraDex.My.Resources.Resources.strCantOpenFileType}, Ui.Answer(Sub() Run(main, "File_Open", text)))
            Dim messages = Ui.Answer(Sub() Run(main, "File_Open", broken))
            Assert.Single(messages)
            Assert.StartsWith("This filetype is currently not supported", messages(0))
            Assert.Empty(main.lvwChannels.Items)
        End Using
    End Sub

    <Fact>
    Public Sub ViewsAndSearchChooseTheRowsShown()
        Using main = Ui.Start(TestTll.Write())
            main.optDVBCT.Checked = True
            Assert.Equal({"Das Erste HD", "arte", "KiKA"}, Names(main))
            main.optDVBS.Checked = True
            Assert.Equal({"Das Erste", "ZDF HD", "ORF1", "RAI 1"}, Names(main))
            ' Column 3 holds the short name, the part of "ZDF HD" between the markers.
            Assert.Equal("ZDF", main.lvwChannels.Items(1).SubItems(3).Text)
            ' RAI 1 is on transponder 3, which belongs to the second satellite.
            Assert.Equal("HOTBIRD 13E 13,0 Ost", main.lvwChannels.Items(3).SubItems(11).Text)
            Assert.Equal("TV (4)", main.optTV.Text)
            main.optRadio.Checked = True
            Assert.Equal({"Bayern 3", "NDR 2"}, Names(main))
            ' "nd" matches "NDR 2" although its letters are upper case, so the search ignores
            ' case; "Bayern 3" has no "nd".
            main.txtSearchBox.Text = "nd"
            Assert.Equal({"NDR 2"}, Names(main))
        End Using
    End Sub

End Class
