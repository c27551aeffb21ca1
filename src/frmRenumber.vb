' Dialog that renumbers the channel type chosen on the main form from a chosen start number, then
' closes.
Imports welraDex.bribelix.LGTV
Public Class frmRenumber
  Friend mytll_ReadSave As tll_ReadSave
  Friend o As frmMain

  Private Sub butRenumber_Click(sender As System.Object, e As System.EventArgs) Handles butRenumber.Click
    ' The first checked type option wins; if none is checked, nothing is renumbered but the dialog
    ' still closes.
    Select Case True
      Case o.optAnalog.Checked
        mytll_ReadSave.reNumberChannels(o.optRadio.Checked, tll_ReadSave.ChannelType.Analog, CUShort(nudStartnumber.Value))
      Case o.optDVBCT.Checked
        mytll_ReadSave.reNumberChannels(o.optRadio.Checked, tll_ReadSave.ChannelType.DVBCT, CUShort(nudStartnumber.Value))
      Case o.optDVBS.Checked
        mytll_ReadSave.reNumberChannels(o.optRadio.Checked, tll_ReadSave.ChannelType.DVBS, CUShort(nudStartnumber.Value))
        ' Only satellite channels are also sorted after renumbering.
        mytll_ReadSave.sortChannel(tll_ReadSave.ChannelType.DVBS)
    End Select
    Me.Close()
  End Sub
End Class
