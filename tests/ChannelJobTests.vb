Imports System.Drawing
Imports System.IO
Imports welraDex.bribelix.LGTV

Public Class ChannelJobTests

    ''' <summary>
    ''' Joins columns 1 and 2 of each row, the number and the name, so "1 ZDF HD" means channel 1
    ''' named ZDF HD.
    ''' </summary>
    Private Shared Function Rows(main As frmMain) As String()
        Return Ui.Rows(main, 1, 2)
    End Function

    ''' <summary>
    ''' Moving swaps the numbers of two neighbours, Das Erste going from 1 to 2 and ZDF HD from 2 to
    ''' 1, and the rows are then shown sorted by number.
    ''' </summary>
    <Fact>
    Public Sub MovingChannelsSwapsRowsAndNumbers()
        Using main = Ui.Start(TestTll.Write())
            main.optDVBS.Checked = True
            main.lvwChannels.Items(0).Selected = True
            main.tsmiMoveChannelDown.PerformClick()
            Assert.Equal({"1 ZDF HD", "2 Das Erste", "3 ORF1", "4 RAI 1"}, Rows(main))

            main.optAnalog.Checked = True
            main.lvwChannels.Items(2).Selected = True
            main.tsmiMoveChannelUp.PerformClick()
            Assert.Equal({"1 ARD", "2 WDR", "3 ZDF"}, Rows(main))
            ' The move reaches the model too: index 1 of the analog list, ZDF before, now holds
            ' WDR.
            Assert.Equal("WDR", main.mytll_ReadSave.Analog(1).DisplayName)
        End Using
    End Sub

    <Fact>
    Public Sub DeletedSatelliteChannelsCanBeRestored()
        Using main = Ui.Start(TestTll.Write())
            main.optDVBS.Checked = True
            main.lvwChannels.Items(2).Selected = True
            main.tsmiDeleteChannel.PerformClick()
            ' ORF1 leaves the view and the other channels keep their numbers; the DVB-S count
            ' falls from 6 to 5, and the count of deleted satellite channels becomes 1.
            Assert.Equal({"1 Das Erste", "2 ZDF HD", "4 RAI 1"}, Rows(main))
            Assert.Equal("DVB-S (5)", main.optDVBS.Text)
            Assert.Equal(1, main.mytll_ReadSave.getChannelCount(tll_ReadSave.ChannelType.DVBS, False, True))

            ' With the deleted filter on, only deleted channels are listed, so restoring ORF1
            ' empties this view; turning the filter off shows it again as the fourth TV row, with
            ' the count back at 6.
            main.chkDVBS_Deleted.Checked = True
            Assert.Equal({"3 ORF1"}, Rows(main))
            main.lvwChannels.Items(0).Selected = True
            main.tsmiRestoreChannel.PerformClick()
            Assert.Empty(main.lvwChannels.Items)

            main.chkDVBS_Deleted.Checked = False
            Assert.Equal(4, main.lvwChannels.Items.Count)
            Assert.Equal("DVB-S (6)", main.optDVBS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeletedAnalogChannelsLeaveTheList()
        Using main = Ui.Start(TestTll.Write())
            ' The start view is analog TV, so item 0 is ARD.
            main.lvwChannels.Items(0).Selected = True
            main.tsmiDeleteChannel.PerformClick()
            Assert.Equal({"2 ZDF", "3 WDR"}, Rows(main))
            ' After the delete, the selection moves to the row that is now first, and the model
            ' keeps 3 entries: ZDF, WDR and the radio channel Radio Eins.
            Assert.True(main.lvwChannels.Items(0).Selected)
            Assert.Equal(3, main.mytll_ReadSave.Analog.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SavingWritesTheChangesWithANewChecksum()
        ' The path is kept so that the list can be read again from disk after the window is
        ' disposed.
        Dim file = TestTll.Write()
        Using main = Ui.Start(file)
            main.optDVBCT.Checked = True
            main.lvwChannels.Items(0).Selected = True
            main.tsmiDeleteChannel.PerformClick()
            main.tsmiSave.PerformClick()
            Assert.Equal(Color.Green, main.tslblChecksum.BackColor)
        End Using
        ' Reading the saved file again shows that the stored checksum matches the new contents and
        ' that Das Erste HD is gone from the cable list.
        Dim saved As New tll_ReadSave(file)
        Assert.True(saved.isChecksumCalculated)
        Assert.Equal({"arte", "KiKA", "Bayern 3"}, saved.DVBCT.Select(Function(c) c.DisplayName))
    End Sub

    <Fact>
    Public Sub DuplicateNumbersRefuseTheSaveWithAReport()
        ' With duplicate, the second satellite TV channel also has number 1, which the save must
        ' refuse.
        Dim file = TestTll.Write(duplicate:=True)
        Dim before = IO.File.ReadAllBytes(file)
        Using main = Ui.Start(file)
            Dim messages = Ui.Answer(Sub() main.tsmiSave.PerformClick())
            Assert.Single(messages)
            ' Two resource texts frame the report, and it names each clashing pair under its
            ' number padded to four digits.
            Assert.StartsWith(Global.welraDex.My.Resources.Resources.str1, messages(0))
            Assert.Contains("0001: ""Das Erste"" und ""ZDF HD""", messages(0))
            Assert.EndsWith(Global.welraDex.My.Resources.Resources.str4, messages(0))
        End Using
        ' The file on disk is unchanged byte for byte, so nothing was written.
        Assert.Equal(before, IO.File.ReadAllBytes(file))
    End Sub

    <Fact>
    Public Sub RenumberingNumbersTheShownTypeFromTheStartNumber()
        Using main = Ui.Start(TestTll.Write())
            main.optDVBS.Checked = True
            ' Both options are chosen first so that only the two DVB-S radio channels are
            ' renumbered, from 10 upward in their shown order.
            main.optRadio.Checked = True
            Ui.Answer(Sub() main.tsmiReNumberChannels.PerformClick(),
                      Sub(f)
                          Dim renumber = DirectCast(f, frmRenumber)
                          renumber.nudStartnumber.Value = 10
                          renumber.butRenumber.PerformClick()
                      End Sub)
            Assert.Equal({"10 Bayern 3", "11 NDR 2"}, Rows(main))
            main.optTV.Checked = True
            ' The DVB-S TV numbers stay as they were written.
            Assert.Equal({"1 Das Erste", "2 ZDF HD", "3 ORF1", "4 RAI 1"}, Rows(main))
        End Using
        ' Renumbering a list that has no satellite channels must not throw, and it leaves the
        ' count at 0.
        Dim noSatellites As New tll_ReadSave(TestTll.Write(satellites:=False))
        noSatellites.reNumberChannels(False, tll_ReadSave.ChannelType.DVBS)
        Assert.Equal(0, noSatellites.getDVBSChannelCount())
    End Sub

End Class
