''' <summary>
''' Edits the hotel-menu settings held by the owning frmMain. Load fills the three combo boxes with
''' ComboItem entries, takes the settings object into trs, and copies each field into a control.
''' butSave_Click reads the controls back into trs in the same field order and closes the form, so
''' trs is written only there. Two ValueChanged handlers cap nudVolume at the maximum volume and
''' keep the PIN's leading-zero label in step with the PIN.
''' </summary>
Public Class frmHotelMenu
    ''' <summary>
    ''' Set in Load and read in butSave_Click. The form must be shown with a frmMain as its Owner,
    ''' or the cast in Load fails.
    ''' </summary>
    Friend trs As bribelix.LGTV.Menu.Hotel

    Private Sub frmHotelMenu_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'Power on status
        cmbPowerOnStatus.BeginUpdate()
        ' Each entry is built from an enum member's name and the member itself. Load and
        ' butSave_Click find and read entries only through Data, so the shown text never reaches
        ' the settings.
        cmbPowerOnStatus.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.ePowerOnStatus.LSD.ToString, bribelix.LGTV.Menu.Hotel.ePowerOnStatus.LSD))
        cmbPowerOnStatus.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.ePowerOnStatus.STD.ToString, bribelix.LGTV.Menu.Hotel.ePowerOnStatus.STD))
        cmbPowerOnStatus.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.ePowerOnStatus.PWR.ToString, bribelix.LGTV.Menu.Hotel.ePowerOnStatus.PWR))
        cmbPowerOnStatus.EndUpdate()
        cmbDTVChannelUpdate.BeginUpdate()
        cmbDTVChannelUpdate.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eDTVChannelUpdate.Manual.ToString, bribelix.LGTV.Menu.Hotel.eDTVChannelUpdate.Manual))
        cmbDTVChannelUpdate.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eDTVChannelUpdate.Auto.ToString, bribelix.LGTV.Menu.Hotel.eDTVChannelUpdate.Auto))
        cmbDTVChannelUpdate.EndUpdate()
        cmbInputSource.BeginUpdate()
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.Off.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.Off))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.HDMI1.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.HDMI1))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.HDMI2.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.HDMI2))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.HDMI3.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.HDMI3))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.HDMI4.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.HDMI4))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.DTV.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.DTV))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.Radio.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.Radio))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.SDTV.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.SDTV))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.S_Radio.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.S_Radio))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.AV1.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.AV1))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.AV2.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.AV2))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.AV3.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.AV3))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.Component.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.Component))
        cmbInputSource.Items.Add(New bribelix.ComboItem(bribelix.LGTV.Menu.Hotel.eInputSource.RGB.ToString, bribelix.LGTV.Menu.Hotel.eInputSource.RGB))
        cmbInputSource.EndUpdate()

        ' Must come after the combos are filled, because the selection loops below search their
        ' Items.
        trs = CType(Owner, frmMain).mytll_ReadSave.HotelMenu

        ' Flags are stored as numbers. Any nonzero value checks the box, and butSave_Click writes
        ' back 1 or 0, so a stored 2 is saved as 1.
        chkHotelModeOperation.Checked = (trs.HotelModeOperation <> 0)
        ' Selects the entry whose Data equals the stored value. If none matches, the combo is left
        ' with no selection.
        For Each cbi As bribelix.ComboItem In cmbPowerOnStatus.Items
            If cbi.Data = trs.PowerOnStatus Then
                cmbPowerOnStatus.SelectedItem = cbi
                Exit For
            End If
        Next
        chkSetupMenuDisplay.Checked = (trs.SetupMenuDisplay <> 0)
        chkProgramChange.Checked = (trs.ProgramChange <> 0)
        chkInputSourceChange.Checked = (trs.InputSourceChange <> 0)
        chkMenuDisplay.Checked = (trs.MenuDisplay <> 0)
        chkOSDDisplay.Checked = (trs.OSDDisplay <> 0)
        chkLGIROperation.Checked = (trs.LGIROperation <> 0)
        ' Inverted, unlike the other flags: a stored 0 checks the box, and butSave_Click writes 0
        ' when it is checked.
        chkLocalKeyOperation.Checked = (trs.LocalKeyOperation = 0)
        ' Assigned before nudVolume so that, when the value changes, nudMaxVolume_ValueChanged
        ' sets nudVolume.Maximum first. Assigning a NumericUpDown value above its Maximum throws
        ' ArgumentOutOfRangeException.
        nudMaxVolume.Value = trs.MaxVolume
        For Each cbi As bribelix.ComboItem In cmbDTVChannelUpdate.Items
            If cbi.Data = trs.DTVChannelUpdate Then
                cmbDTVChannelUpdate.SelectedItem = cbi
                Exit For
            End If
        Next
        chkPowerOnDefault.Checked = (trs.PowerOnDefault <> 0)
        For Each cbi As bribelix.ComboItem In cmbInputSource.Items
            If cbi.Data = trs.InputSource Then
                cmbInputSource.SelectedItem = cbi
                Exit For
            End If
        Next
        ' Volume doubles as an on/off switch. Below 101 it is a fixed volume and checks chkVolume;
        ' 101 or more unchecks it and sets nudVolume to 0. For example, stored 35 shows checked at
        ' 35, while stored 101 shows unchecked and is saved as 101 again.
        If trs.Volume < 101 Then
            chkVolume.Checked = True
            nudVolume.Value = trs.Volume
        Else
            chkVolume.Checked = False
            nudVolume.Value = 0
        End If
        chkAVSetting.Checked = (trs.AVSetting <> 0)
        chkRadioVideoBlank.Checked = (trs.RadioVideoBlank <> 0)
        nudStartPrNo.Value = trs.StartPrNo
        nudNoOfPr.Value = trs.NoOfPr
        chkRadioNameDisplay.Checked = (trs.RadioNameDisplay <> 0)
        nudHotelModePin.Value = trs.HotelModeCode
        ' The label holds only the zeros that pad the PIN to four digits: 42 gives "00", 7 gives
        ' "000", and 1234 gives an empty label. PadLeft needs a non-negative width, so the PIN
        ' must have at most four digits.
        lblHotelModePin.Text = "".PadLeft(4 - nudHotelModePin.Value.ToString.Length, "0"c)
    End Sub

    Private Sub butSave_Click(sender As System.Object, e As System.EventArgs) Handles butSave.Click
        ' Checked boxes become 1 and cleared ones 0, matching the nonzero test in Load.
        trs.HotelModeOperation = If(chkHotelModeOperation.Checked, 1, 0)
        ' A combo left without a selection by load keeps the stored value.
        If cmbPowerOnStatus.SelectedItem IsNot Nothing Then trs.PowerOnStatus = CType(DirectCast(cmbPowerOnStatus.SelectedItem, bribelix.ComboItem).Data, bribelix.LGTV.Menu.Hotel.ePowerOnStatus)
        trs.SetupMenuDisplay = If(chkSetupMenuDisplay.Checked, 1, 0)
        trs.ProgramChange = If(chkProgramChange.Checked, 1, 0)
        trs.InputSourceChange = If(chkInputSourceChange.Checked, 1, 0)
        trs.MenuDisplay = If(chkMenuDisplay.Checked, 1, 0)
        trs.OSDDisplay = If(chkOSDDisplay.Checked, 1, 0)
        trs.LGIROperation = If(chkLGIROperation.Checked, 1, 0)
        trs.LocalKeyOperation = If(chkLocalKeyOperation.Checked, 0, 1)
        ' Convert.ToByte rounds the decimal control value and throws OverflowException outside
        ' 0–255, so each byte-backed control's range must stay within a byte.
        trs.MaxVolume = Convert.ToByte(nudMaxVolume.Value)
        If cmbDTVChannelUpdate.SelectedItem IsNot Nothing Then trs.DTVChannelUpdate = CType(DirectCast(cmbDTVChannelUpdate.SelectedItem, bribelix.ComboItem).Data, bribelix.LGTV.Menu.Hotel.eDTVChannelUpdate)
        trs.PowerOnDefault = If(chkPowerOnDefault.Checked, 1, 0)
        If cmbInputSource.SelectedItem IsNot Nothing Then trs.InputSource = CType(DirectCast(cmbInputSource.SelectedItem, bribelix.ComboItem).Data, bribelix.LGTV.Menu.Hotel.eInputSource)
        If chkVolume.Checked Then
            trs.Volume = Convert.ToByte(nudVolume.Value)
        Else
            ' 101 is the value Load reads as "no fixed volume".
            trs.Volume = 101
        End If
        trs.AVSetting = If(chkAVSetting.Checked, 1, 0)
        trs.RadioVideoBlank = If(chkRadioVideoBlank.Checked, 1, 0)
        trs.StartPrNo = Convert.ToByte(nudStartPrNo.Value)
        trs.NoOfPr = Convert.ToByte(nudNoOfPr.Value)
        trs.RadioNameDisplay = If(chkRadioNameDisplay.Checked, 1, 0)
        ' Converted to Int32 rather than a byte, so four-digit PINs fit.
        trs.HotelModeCode = Convert.ToInt32(nudHotelModePin.Value)
        Close()
    End Sub

    Private Sub nudMaxVolume_ValueChanged(sender As Object, e As System.EventArgs) Handles nudMaxVolume.ValueChanged
        ' Keeps the fixed volume from exceeding the maximum. Lowering the maximum below
        ' nudVolume's current value pulls that value down to it.
        nudVolume.Maximum = nudMaxVolume.Value
    End Sub

    Private Sub nudHotelModePin_ValueChanged(sender As Object, e As System.EventArgs) Handles nudHotelModePin.ValueChanged
        ' Same leading-zero computation as the end of Load, so the label follows every PIN change.
        lblHotelModePin.Text = "".PadLeft(4 - nudHotelModePin.Value.ToString.Length, "0"c)
    End Sub
End Class
