' Edit form for one analog channel: Load copies the number, name, frequency and flag bits from
' Channel into the controls, and Save writes back the number, name and flags, then closes. Channel
' must be assigned before the form loads.
Imports welraDex.bribelix.LGTV.Channels

Public Class frmanalogEdit


    Private _FrequencyAnzeige As Single


    Friend Channel As Analog_Channel

    Private Sub frmanalogEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        nudNr.Value = Channel.Number

        txtName.Text = Channel.getShortName

        ' The stored frequency is divided by 20 for display, so 4820 shows as "241.00 MHz". It is
        ' not written back on save.
        _FrequencyAnzeige = Channel.Frequency / 20
        txtFrequency.Text = _FrequencyAnzeige.ToString("0.00 MHz")

        chkFavA.Checked = ((Channel.FavByte And 1) = 1)
        chkFavB.Checked = ((Channel.FavByte And 2) = 2)
        chkFavC.Checked = ((Channel.FavByte And 4) = 4)
        chkFavD.Checked = ((Channel.FavByte And 8) = 8)

        chkSkip.Checked = ((Channel.SkeepLockByte And 2) = 2)
        chkLock.Checked = ((Channel.SkeepLockByte And 1) = 1)


    End Sub


    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged

    End Sub

    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click

        ' Convert.ToUInt16 rounds the decimal and throws OverflowException outside 0 to 65535.
        Channel.Number = Convert.ToUInt16(nudNr.Value)

        Channel.NameInFile = txtName.Text


        ' Each flag bit (Fav A=1, B=2, C=4, D=8; Skip=2, Lock=1) is cleared by XOR only when set,
        ' then set again from its checkbox, so the other bits are kept. For example, 0x13 with
        ' only C checked becomes 0x10, then 0x14.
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

        If chkFavA.Checked Then Channel.FavByte = Channel.FavByte Or 1
        If chkFavB.Checked Then Channel.FavByte = Channel.FavByte Or 2
        If chkFavC.Checked Then Channel.FavByte = Channel.FavByte Or 4
        If chkFavD.Checked Then Channel.FavByte = Channel.FavByte Or 8

        If (Channel.SkeepLockByte And 2) = 2 Then
            Channel.SkeepLockByte = Channel.SkeepLockByte Xor 2
        End If
        If (Channel.SkeepLockByte And 1) = 1 Then
            Channel.SkeepLockByte = Channel.SkeepLockByte Xor 1
        End If


        If chkSkip.Checked Then Channel.SkeepLockByte = Channel.SkeepLockByte Or 2
        If chkLock.Checked Then Channel.SkeepLockByte = Channel.SkeepLockByte Or 1
        Me.Close()
    End Sub
End Class
