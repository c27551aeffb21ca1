''' <summary>
''' Edits one DVB-C/T channel record that the caller assigns to Channel before showing the form.
''' Load copies the channel's values into the controls and shows the frequency in MHz. Save checks
''' that the name's markers (character codes 134 and 135) form ordered, non-nested pairs, then
''' writes the number, name, favourite bits and skip/lock bits back and closes. The frequency and
''' the IDs are only displayed and are never written back.
''' </summary>
Public Class frmDVBCTEdit

#Region "Declarations"

    Dim _FrequencyAnzeige As Single

#Region "Read-Only"

    ''' <summary>
    ''' Must be set before the form loads, because Load reads it directly.
    ''' </summary>
    Friend Channel As bribelix.LGTV.Channels.DVBCT_Channel

#End Region

#End Region

#Region "Form"

#Region "Form-Elements"

#End Region

#Region "Load"

    Private Sub frmDVBCTEdit_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        nudNr.Value = Channel.Number

        txtName.Text = Channel.NameInFile

        ' Dividing the stored frequency by 1000 gives MHz, so 474000 is shown as "474.000 MHz".
        _FrequencyAnzeige = Channel.Frequency / 1000

        txtFrequency.Text = _FrequencyAnzeige.ToString("0.000 MHz")

        txtServiceID.Text = Channel.ServiceID_SID.ToString
        txtTransportStreamID.Text = Channel.TransportStreamID_TSID.ToString
        txtOriginalNetworkID.Text = Channel.OriginalNetworkID_ONID.ToString
        txtAudioPid.Text = Channel.AudioPid.ToString

        ' Bits 0 to 3 of FavByte map to favourite lists A to D.
        chkFavA.Checked = (Channel.FavByte And 1) = 1
        chkFavB.Checked = (Channel.FavByte And 2) = 2
        chkFavC.Checked = (Channel.FavByte And 4) = 4
        chkFavD.Checked = (Channel.FavByte And 8) = 8

        ' In SkeepLockByte, bit 1 is skip and bit 0 is lock.
        chkSkip.Checked = (Channel.SkeepLockByte And 2) = 2
        chkLock.Checked = (Channel.SkeepLockByte And 1) = 1

    End Sub

#End Region

#Region "Save"

    Private Sub butSave_Click(sender As System.Object, e As System.EventArgs) Handles butSave.Click

        Dim intSpeicher As Integer
        Dim intSpeicher2 As Integer

        intSpeicher2 = txtName.Text.IndexOf(Chr(134), 0)

        intSpeicher = txtName.Text.IndexOf(Chr(135), 0)

        ' This pairs the nth code-134 marker with the nth code-135 marker. Each opener must come
        ' before its closer, and no marker may appear between them. For example, 134,x,135 passes,
        ' but 135 before 134 fails.
        While (intSpeicher2 > -1 And intSpeicher > -1)

            If (intSpeicher2 > intSpeicher) Then

                MessageBox.Show(My.Resources.str100, My.Resources.strInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub

            End If

            If txtName.Text.Substring(intSpeicher2 + 1, intSpeicher - intSpeicher2 - 1).Contains(Chr(134)) Then

                MessageBox.Show(My.Resources.str100, My.Resources.strInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub

            End If

            If txtName.Text.Substring(intSpeicher2 + 1, intSpeicher - intSpeicher2 - 1).Contains(Chr(135)) Then

                MessageBox.Show(My.Resources.str100, My.Resources.strInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub

            End If

            intSpeicher2 = txtName.Text.IndexOf(Chr(134), intSpeicher2 + 1)
            intSpeicher = txtName.Text.IndexOf(Chr(135), intSpeicher + 1)

        End While

        ' If either index is still not -1, one marker type outnumbers the other, so the name is
        ' rejected.
        If intSpeicher <> -1 Or intSpeicher2 <> -1 Then

            MessageBox.Show(My.Resources.str100, My.Resources.strInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            Channel.Number = nudNr.Value

            Channel.NameInFile = txtName.Text

            ' Only bits 0 to 3 are cleared before the checkboxes are re-applied, so the other
            ' FavByte bits are kept.
            If (Channel.FavByte And 1) = 1 Then

                Channel.FavByte = Channel.FavByte Xor 1

            End If

            If (Channel.FavByte And 2) = 2 Then

                Channel.FavByte = Channel.FavByte Xor 2

            End If

            If (Channel.FavByte And 4) = 4 Then

                Channel.FavByte = Channel.FavByte Xor 4

            End If

            If (Channel.FavByte And 8) = 8 Then

                Channel.FavByte = Channel.FavByte Xor 8

            End If

            If chkFavA.Checked Then

                Channel.FavByte = Channel.FavByte Or 1

            End If

            If chkFavB.Checked Then

                Channel.FavByte = Channel.FavByte Or 2

            End If

            If chkFavC.Checked Then

                Channel.FavByte = Channel.FavByte Or 4

            End If

            If chkFavD.Checked Then

                Channel.FavByte = Channel.FavByte Or 8

            End If

            ' Clears only bits 1 and 0, so the other bits survive the save.
            If (Channel.SkeepLockByte And 2) = 2 Then

                Channel.SkeepLockByte = Channel.SkeepLockByte Xor 2

            End If

            If (Channel.SkeepLockByte And 1) = 1 Then

                Channel.SkeepLockByte = Channel.SkeepLockByte Xor 1

            End If


            If chkSkip.Checked Then

                Channel.SkeepLockByte = Channel.SkeepLockByte Or 2

            End If

            If chkLock.Checked Then

                Channel.SkeepLockByte = Channel.SkeepLockByte Or 1

            End If

            Close()

        End If

    End Sub

#End Region

#End Region

End Class
