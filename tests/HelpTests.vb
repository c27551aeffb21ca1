''' <summary>
''' Checks the main window's help mode, where chkHelp opens a second pane with the selected
''' channel's bytes, buttons for the satellite, LNB and transponder lists, and byte and bit filters
''' for satellite channels. Each test opens the generated list, chooses a view with the option
''' buttons, and reads the results from the pane's text, the channel rows, or the extra windows the
''' help opens (frmTransponderEncoding, frmEncode). The expected values follow from fields that
''' TestTll writes: ZDF HD, channel 2, carries 28002 at offset 16, and ORF1 carries 28003.
''' </summary>
Public Class HelpTests

    <Fact>
    Public Sub TheHelpPaneShowsTheSelectedChannelsBytesAndTheBlockLists()
        Using main = Ui.Start(TestTll.Write())
            main.optDVBS.Checked = True
            main.chkHelp.Checked = True
            Assert.False(main.scMain.Panel2Collapsed)
            main.lvwChannels.Items(1).Selected = True
            ' The pane is drawn into a throwaway bitmap so that its painting code runs as well.
            Using shot As New System.Drawing.Bitmap(400, 300)
                main.rtbChannelInfo.DrawToBitmap(shot, New System.Drawing.Rectangle(0, 0, 400, 300))
            End Using
            Assert.Contains("= [28002] Channel Service ID", main.rtbChannelInfo.Text)
            Assert.Contains("[ASTRA 19.2E] Satelliten Name", main.rtbChannelInfo.Text)
            ' ZDF HD is on transponder 1 of the first satellite, whose LNB record carries 9750.
            Assert.Contains("[9750] LOF 1", main.rtbChannelInfo.Text)

            main.butShowSatelitte.PerformClick()
            Assert.Contains("Name=HOTBIRD 13E", main.rtbChannelInfo.Text)
            main.butShowLNB.PerformClick()
            ' Both LNB records begin with the bytes 1 and 0, so each gives one line starting "01
            ' 00".
            Assert.Equal(2, main.rtbChannelInfo.Lines.Count(Function(l) l.StartsWith("01 00")))

            main.chkHelp.Checked = False
            Assert.True(main.scMain.Panel2Collapsed)
            Assert.False(main.gbDVBSFilter.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ByteAndBitFiltersChooseSatelliteChannelsByTheirBytes()
        Using main = Ui.Start(TestTll.Write())
            main.optDVBS.Checked = True
            main.chkHelp.Checked = True
            ' Offset 15 of a satellite record holds the skipLock byte, and ORF1 is the only TV
            ' channel with 2 there.
            main.nudByteOffset.Value = &HF
            main.nudByteValue.Value = 2
            main.optByteFilter.Checked = True
            Assert.Equal("Byte 0F = 02", main.optByteFilter.Text)
            Assert.Equal({"ORF1"}, Ui.Rows(main, 2))

            main.nudByteOffset.Value = &HE
            main.txtBitFilter.Text = ""
            ' The key handler accepts only 0 and 1, so "01x2001" leaves "01001".
            For Each key In "01x2001"
                Ui.Run(main.txtBitFilter, "OnKeyPress", New KeyPressEventArgs(key))
            Next
            Assert.Equal("01001", main.txtBitFilter.Text)
            Ui.Run(main, "txtBitFilter_LostFocus", main, EventArgs.Empty)
            main.optBitFilter.Checked = True
            ' On losing focus the bits are padded with leading zeros to eight; offset 14 holds
            ' each channel's fav byte, and no TV channel has 9 there.
            Assert.Equal("Bits 00001001 in Byte 0E", main.optBitFilter.Text)
            Assert.Empty(main.lvwChannels.Items)
            main.txtBitFilter.Text = "00000100"
            Ui.Run(main, "txtBitFilter_LostFocus", main, EventArgs.Empty)
            ' Das Erste was written with fav 4, binary 00000100.
            Assert.Equal({"Das Erste"}, Ui.Rows(main, 2))
            ' Once eight bits are entered, a further key is refused.
            Ui.Run(main.txtBitFilter, "OnKeyPress", New KeyPressEventArgs("1"c))
            Assert.Equal("00000100", main.txtBitFilter.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheTransponderWindowListsAndSortsTransponders()
        Using main = Ui.Start(TestTll.Write())
            main.chkHelp.Checked = True
            main.butShowTransponder.PerformClick()
            Dim window = Application.OpenForms.OfType(Of frmTransponderEncoding)().Single()
            Dim first = window.tvTransponder.Nodes(0)
            ' The three transponders are the top nodes, and the first holds the two channels on
            ' transponder 1.
            Assert.Equal(3, window.tvTransponder.Nodes.Count)
            Assert.Equal({"0001 - Das Erste", "0002 - ZDF HD"}, first.Nodes("Channels").Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            Assert.Equal("ASTRA 19.2E 19,2 Ost", first.Nodes("Satellit").Nodes(0).Text)

            ' Offset 12 of a transponder record holds its frequency, read as 16 bits, so sorting
            ' puts the nodes in the order 11034, 11836, 12188.
            window.nudTransponderOffset.Value = 12
            window.nudSearchpatternSize.Value = 16
            window.butSort.PerformClick()
            Assert.Equal({"11034", "11836", "12188"}, window.tvTransponder.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text.Substring(n.Text.IndexOf("Dec:") + 4)))
        End Using
    End Sub

    <Fact>
    Public Sub ExtendedHelpDecodesTheBytesAtAnOffset()
        Using main = Ui.Start(TestTll.Write())
            main.optDVBS.Checked = True
            main.chkHelp.Checked = True
            main.lvwChannels.Items(2).Selected = True
            main.chkHelpExtendet.Checked = True
            Dim window = Application.OpenForms.OfType(Of frmEncode)().Single()
            ' At offset 16, ORF1 holds 28000 + 3; the label shows the offset in hex, where 16 is
            ' 10.
            window.nudByteChannelOffset.Value = 16
            Assert.Equal("28003", window.txt2ByteDecUS.Text)
            Assert.Equal("To Int16 Offset: 10", window.lblToInt16.Text)
            ' ORF1 is on transponder 2, whose value at offset 12 is 12188.
            window.nudByteTransponderOffset.Value = 12
            Assert.Equal("12188", window.txt2ByteDecUS_Transp.Text)

            ' Unchecking the extended help also closes its window.
            main.chkHelpExtendet.Checked = False
            Assert.Empty(Application.OpenForms.OfType(Of frmEncode)())
        End Using
    End Sub

End Class
