Imports welraDex.bribelix.LGTV

Public Class DialogTests

    ''' <summary>
    ''' Joins columns 1, 2, 4 and 5 of each row: number, name, the favourite letters, and a flag
    ''' column that reads Ja.
    ''' </summary>
    Private Shared Function Rows(main As frmMain) As String()
        Return Ui.Rows(main, 1, 2, 4, 5)
    End Function

    ''' <summary>Edits the selected rows of main through the dialog that Edit opens.</summary>
    Private Shared Function Edit(main As frmMain, handle As Action(Of Form)) As List(Of String)
        Return Ui.Answer(Sub() main.tsmiEditChannel.PerformClick(), handle)
    End Function

    <Fact>
    Public Sub EditingAnAnalogChannelUpdatesItsRowAndOrder()
        Using main = Ui.Start(TestTll.Write())
            main.lvwChannels.Items(0).Selected = True
            Edit(main, Sub(f)
                           ' The cast fails for any other form, so it also checks that the analog
                           ' row opened the analog dialog.
                           Dim d = DirectCast(f, frmanalogEdit)
                           Assert.Equal("ARD", d.txtName.Text)
                           Assert.Equal("241.25 MHz", d.txtFrequency.Text)
                           d.nudNr.Value = 5
                           d.txtName.Text = "Das Erste"
                           d.chkFavB.Checked = True
                           d.butSave.PerformClick()
                       End Sub)
            ' ARD becomes number 5, named Das Erste, with favourite B, so it now sorts after ZDF
            ' (2) and WDR (3) instead of staying first.
            Assert.Equal({"2 ZDF A ", "3 WDR  Ja", "5 Das Erste B "}, Rows(main))
        End Using
    End Sub

    <Fact>
    Public Sub EditingACableChannelUpdatesItsRow()
        Using main = Ui.Start(TestTll.Write())
            main.optDVBCT.Checked = True
            main.lvwChannels.Items(1).Selected = True
            Edit(main, Sub(f)
                           Dim d = DirectCast(f, frmDVBCTEdit)
                           Assert.Equal("474.000 MHz", d.txtFrequency.Text)
                           ' arte was written with skipLock 1, which the dialog shows as lock
                           ' checked.
                           Assert.True(d.chkLock.Checked)
                           d.txtName.Text = "ARTE HD"
                           d.chkLock.Checked = False
                           d.chkSkip.Checked = True
                           d.butSave.PerformClick()
                       End Sub)
            ' After the edit, column 5 of the renamed row reads Ja and column 6 is empty.
            Assert.Equal("2 ARTE HD  Ja", Rows(main)(1))
            Assert.Equal("", main.lvwChannels.Items(1).SubItems(6).Text)
        End Using
    End Sub

    <Fact>
    Public Sub SatelliteNamesNeedPairedShortNameMarkers()
        Using main = Ui.Start(TestTll.Write())
            main.optDVBS.Checked = True
            main.lvwChannels.Items(2).Selected = True
            Dim messages As List(Of String) = Nothing
            Edit(main, Sub(f)
                           Dim d = DirectCast(f, frmDVBSEdit)
                           ' The markers are in reverse order here, the closing one first, so the
                           ' save is refused with a message.
                           d.txtName.Text = "ORF1 " & Chr(135) & "eins" & Chr(134)
                           messages = Ui.Answer(Sub() d.butSave.PerformClick())
                       End Sub)
            Assert.Equal({Global.welraDex.My.Resources.Resources.str100}, messages)
            ' The refused save leaves the name in the file as it was.
            Assert.Equal("ORF1", main.mytll_ReadSave.DVBS(2).NameInFile)

            Edit(main, Sub(f)
                           Dim d = DirectCast(f, frmDVBSEdit)
                           d.txtName.Text = "ORF1 "
                           ' The cursor is put after "ORF1 " so the start marker goes there and
                           ' the end marker goes after the appended text; the dialog takes the
                           ' text between them, eins, as the short name.
                           d.txtName.SelectionStart = 5
                           d.butInsertShortNameStart.PerformClick()
                           d.txtName.AppendText("eins")
                           d.butInsertShortNameEnd.PerformClick()
                           Assert.Equal("eins", d.txtShortName.Text)
                           d.nudNr.Value = 9
                           d.butSave.PerformClick()
                       End Sub)
            ' Number 9 moves ORF1 to the end of the number-sorted view, and column 3 shows its
            ' short name.
            Assert.Equal({"1 Das Erste A ", "2 ZDF HD  ", "4 RAI 1  ", "9 ORF1 eins  Ja"}, Rows(main))
            Assert.Equal("eins", main.lvwChannels.Items(3).SubItems(3).Text)
        End Using
    End Sub

    <Fact>
    Public Sub EditingSeveralChannelsKeepsMixedFlags()
        Using main = Ui.Start(TestTll.Write())
            ' Selecting ARD, ZDF and WDR together opens the dialog for several channels at once.
            main.lvwChannels.Items(0).Selected = True
            main.lvwChannels.Items(1).Selected = True
            main.lvwChannels.Items(2).Selected = True
            Edit(main, Sub(f)
                           Dim d = DirectCast(f, frmChannelMultiEdit)
                           ' Indeterminate marks a flag the channels don't share: only ZDF has
                           ' favourite A and only WDR has skip.
                           Assert.Equal(CheckState.Indeterminate, d.chkFavA.CheckState)
                           Assert.Equal(CheckState.Unchecked, d.chkFavC.CheckState)
                           Assert.Equal(CheckState.Indeterminate, d.chkSkip.CheckState)
                           d.chkFavC.CheckState = CheckState.Checked
                           d.chkLock.CheckState = CheckState.Checked
                           d.butSave.PerformClick()
                       End Sub)
            ' Favourite A stays on ZDF alone because an indeterminate box is left untouched, while
            ' C and lock, set to checked, are applied to all three.
            Assert.Equal({"1 ARD C ", "2 ZDF AC ", "3 WDR C Ja"}, Rows(main))
            Assert.True(main.mytll_ReadSave.Analog.Take(3).All(Function(c) c.strLock = "Ja"))
        End Using
    End Sub

    <Fact>
    Public Sub TheHotelMenuIsWrittenIntoTheSavedFile()
        ' The path is kept so that the hotel settings can be read back after the window is closed.
        Dim file = TestTll.Write()
        Using main = Ui.Start(file)
            Ui.Answer(Sub() main.tsmiHotelMenü.PerformClick(),
                      Sub(f)
                          Dim d = DirectCast(f, frmHotelMenu)
                          Assert.True(d.chkHotelModeOperation.Checked)
                          Assert.Equal("STD", d.cmbPowerOnStatus.Text)
                          Assert.Equal(1234, d.nudHotelModePin.Value)
                          d.chkHotelModeOperation.Checked = False
                          d.nudMaxVolume.Value = 60
                          d.nudHotelModePin.Value = 42
                          Assert.Equal("00", d.lblHotelModePin.Text)
                          d.cmbInputSource.SelectedIndex = 2
                          d.nudStartPrNo.Value = 3
                          d.nudNoOfPr.Value = 20
                          d.butSave.PerformClick()
                      End Sub)
            ' 7 is set straight on the model; opening the dialog and saving without edits must
            ' still leave 7 in the saved file.
            main.mytll_ReadSave.HotelMenu.PowerOnStatus = CType(7, Menu.Hotel.ePowerOnStatus)
            Ui.Answer(Sub() main.tsmiHotelMenü.PerformClick(), Sub(f) DirectCast(f, frmHotelMenu).butSave.PerformClick())
            main.tsmiSave.PerformClick()
        End Using
        ' Reading the saved file back shows that each dialog change reached the file and that
        ' input index 2 maps to HDMI2.
        Dim hotel = New tll_ReadSave(file).HotelMenu
        Assert.Equal(0, hotel.HotelModeOperation)
        Assert.Equal(60, hotel.MaxVolume)
        Assert.Equal(42, hotel.HotelModeCode)
        Assert.Equal(Menu.Hotel.eInputSource.HDMI2, hotel.InputSource)
        Assert.Equal(7, CInt(hotel.PowerOnStatus))
        Assert.Equal(3, hotel.StartPrNo)
        Assert.Equal(20, hotel.NoOfPr)
    End Sub

End Class
