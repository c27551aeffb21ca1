' Edits one DVBS_Channel in a dialog. Load copies its number, name, IDs and flag bits into the
' controls. The save button checks the name's short-name markers, writes number, name and flag
' bits back, and closes. The two insert buttons put start or end marker characters at the caret,
' and every edit of the name rebuilds the short-name preview. Channel must be set by the caller
' before the form loads.
Option Explicit On

Public Class frmDVBSEdit

  ''' <summary>
  ''' Assigned by the caller before showing the form; Load reads it and save writes into it
  ''' directly, with no copy.
  ''' </summary>
  Friend Channel As bribelix.LGTV.Channels.DVBS_Channel

#Region "Events"

  Private Sub frmDVBSEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    Me.nudNr.Value = Me.Channel.Number
    Me.txtName.Text = Me.Channel.NameInFile
    ' Setting txtName above fires TextChanged, which fills txtShortName from the markers; this
    ' later line replaces that with the channel's own short name.
    Me.txtShortName.Text = Me.Channel.getShortName

    Me.txtServiceID.Text = Me.Channel.ServiceID.ToString
    Me.txtVideoPid.Text = Me.Channel.VideoPid.ToString
    Me.txtAudioPid.Text = Me.Channel.AudioPid.ToString

    ' Favourite lists A to D map to bits &H4, &H8, &H10 and &H20 of FavByte.
    Me.chkFavA.Checked = ((Me.Channel.FavByte And &H4) = &H4)
    Me.chkFavB.Checked = ((Me.Channel.FavByte And &H8) = &H8)
    Me.chkFavC.Checked = ((Me.Channel.FavByte And &H10) = &H10)
    Me.chkFavD.Checked = ((Me.Channel.FavByte And &H20) = &H20)

    ' Skip is bit &H2 and lock is bit &H1 of the same byte.
    Me.chkSkip.Checked = ((Me.Channel.SkeepLockByte And &H2) = &H2)
    Me.chkLock.Checked = ((Me.Channel.SkeepLockByte And &H1) = &H1)

  End Sub

  Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click

    ' überprüfen
    Dim startMarker As Integer
    Dim endMarker As Integer

    startMarker = Me.txtName.Text.IndexOf(Chr(134), 0)
    endMarker = Me.txtName.Text.IndexOf(Chr(135), 0)

    ' Pairs the n-th start marker with the n-th end marker. Each start must come before its end,
    ' and no other marker may lie between them.
    While startMarker > -1 AndAlso endMarker > -1

      If (startMarker > endMarker) Then
        MessageBox.Show(My.Resources.str100, My.Resources.strInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return
      End If

      ' With start at index 2 and end at 6, this checks the three characters at indexes 3 to 5.
      If (Me.txtName.Text.Substring(startMarker + 1, endMarker - startMarker - 1).Contains(Chr(134))) Then
        MessageBox.Show(My.Resources.str100, My.Resources.strInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return
      End If

      If (Me.txtName.Text.Substring(startMarker + 1, endMarker - startMarker - 1).Contains(Chr(135))) Then
        MessageBox.Show(My.Resources.str100, My.Resources.strInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return
      End If

      startMarker = Me.txtName.Text.IndexOf(Chr(134), startMarker + 1)
      endMarker = Me.txtName.Text.IndexOf(Chr(135), endMarker + 1)

    End While

    ' Unequal marker counts leave one index non-negative here, so the name is rejected.
    If (startMarker <> -1 OrElse endMarker <> -1) Then
      MessageBox.Show(My.Resources.str100, My.Resources.strInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)
      Return
    End If

    ' Speichert alle Daten

    Me.Channel.Number = Me.nudNr.Value
    Me.Channel.NameInFile = Me.txtName.Text

    '##########################################
    ' Favoriten speichern

    If (Me.Channel.FavByte And &H4) = &H4 Then
      Me.Channel.FavByte = Me.Channel.FavByte Xor &H4
    End If

    If (Me.Channel.FavByte And &H8) = &H8 Then
      Me.Channel.FavByte = Me.Channel.FavByte Xor &H8
    End If

    If (Me.Channel.FavByte And &H10) = &H10 Then
      Me.Channel.FavByte = Me.Channel.FavByte Xor &H10
    End If

    If (Me.Channel.FavByte And &H20) = &H20 Then
      Me.Channel.FavByte = Me.Channel.FavByte Xor &H20
    End If

    If Me.chkFavA.Checked Then
      Me.Channel.FavByte = Me.Channel.FavByte Or &H4
    End If

    If Me.chkFavB.Checked Then
      Me.Channel.FavByte = Me.Channel.FavByte Or &H8
    End If

    If Me.chkFavC.Checked Then
      Me.Channel.FavByte = Me.Channel.FavByte Or &H10
    End If

    If Me.chkFavD.Checked Then
      Me.Channel.FavByte = Me.Channel.FavByte Or &H20
    End If

    ' Skip Lock speichern
    If (Me.Channel.SkeepLockByte And &H2) = &H2 Then
      Me.Channel.SkeepLockByte = Me.Channel.SkeepLockByte Xor &H2
    End If

    If (Me.Channel.SkeepLockByte And &H1) = &H1 Then
      Me.Channel.SkeepLockByte = Me.Channel.SkeepLockByte Xor &H1
    End If

    If Me.chkSkip.Checked Then
      Me.Channel.SkeepLockByte = Me.Channel.SkeepLockByte Or &H2
    End If

    If Me.chkLock.Checked Then
      Me.Channel.SkeepLockByte = Me.Channel.SkeepLockByte Or &H1
    End If

    Me.Close()

  End Sub

  Private Sub butInsertShortNameStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butInsertShortNameStart.Click

    ' Replaces any selected text, or inserts at the caret when nothing is selected.
    Me.txtName.SelectedText = Chr(134)
    Me.txtName.Focus()

  End Sub

  Private Sub butInsertShortNameEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butInsertShortNameEnd.Click

    Me.txtName.SelectedText = Chr(135)
    Me.txtName.Focus()

  End Sub

  Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    Dim shortName As String = String.Empty
    ' Kurzname erfassen

    Dim start As Integer = Me.txtName.Text.IndexOf(Chr(134), 0)
    Dim [end] As Integer = Me.txtName.Text.IndexOf(Chr(135), 0)

    ' Stops at the first pair whose start does not precede its end, so the preview may show only
    ' part of the short name; save rejects such names.
    While start > -1 AndAlso [end] > -1 AndAlso start < [end]

      ' Text between each matched pair is appended, so start A end, then start B end, gives "AB".
      shortName &= Me.txtName.Text.Substring(start + 1, [end] - start - 1)

      start = Me.txtName.Text.IndexOf(Chr(134), start + 1)
      [end] = Me.txtName.Text.IndexOf(Chr(135), [end] + 1)

    End While

    Me.txtShortName.Text = shortName

  End Sub

#End Region

End Class
