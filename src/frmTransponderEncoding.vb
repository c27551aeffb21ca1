' Lists each non-empty transponder data block in a tree with its channels and satellite, and lets
' the user study a chosen bit range inside three bytes of that block. Load takes the reader from
' the owning frmMain, builds the hex scale and the tree, then runs both value handlers once to set
' the labels and checkboxes. Sort rebuilds the rows with the chosen bits in front and orders the
' tree by them.
Imports welraDex.bribelix.LGTV.Channels

Public Class frmTransponderEncoding

    Dim mytll_ReadSave As bribelix.LGTV.tll_ReadSave
    Dim chkSearchPattern As CheckBox()

    Private Sub frmTransponderEncoding_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'aktivieren den Suchpatterncheck
        nudSearchpatternSize_ValueChanged(nudSearchpatternSize, Nothing)
    End Sub

    Private Sub frmTransponderEncoding_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Uses the owner's reader, so Owner must be a frmMain when this form loads.
        mytll_ReadSave = CType(Owner, frmMain).mytll_ReadSave

        ' Capped at 37 so that offset + 2 stays within the 40 columns (00 to 27 hex) of the scale
        ' built below.
        nudTransponderOffset.Maximum = 37
        chkSearchPattern = New CheckBox() {chk01, chk02, chk03, chk04, chk05, chk06, chk07, chk08, chk09, chk10, chk11, chk12, chk13, chk14, chk15, chk16, _
                                           chk17, chk18, chk19, chk20, chk21, chk22, chk23, chk24}

        'generate Scala
        Dim ChkString As String = Nothing
        ' Each entry is two hex digits and a space, matching the spaced hex text of getBlockData.
        For i = 0 To 39
            ChkString &= i.ToString("X2") & " "
        Next
        ChkString = ChkString.TrimEnd()
        lblScala.Text = ChkString

        'alle Blocks einlesen erstmals
        getTransponders()
        nudTransponderOffset_ValueChanged(nudTransponderOffset, EventArgs.Empty)
        nudSearchpatternSize_ValueChanged(nudSearchpatternSize, EventArgs.Empty)
    End Sub

    Private Sub nudTransponderOffset_ValueChanged(sender As Object, e As EventArgs) Handles nudTransponderOffset.ValueChanged
        lblByte1.Text = String.Format("Byte {0}", Convert.ToByte(nudTransponderOffset.Value).ToString("X2"))
        lblByte2.Text = String.Format("Byte {0}", Convert.ToByte(nudTransponderOffset.Value + 1).ToString("X2"))
        lblByte3.Text = String.Format("Byte {0}", Convert.ToByte(nudTransponderOffset.Value + 2).ToString("X2"))
    End Sub

    Private Sub nudSearchpatternSize_ValueChanged(sender As Object, e As EventArgs) Handles nudSearchpatternSize.ValueChanged, nudSearchpatternOffset.ValueChanged
        ' Both boxes can raise ValueChanged before Load has filled the checkbox array.
        If chkSearchPattern Is Nothing Then Exit Sub
        'die checks zurücksetzen
        nudSearchpatternOffset.Maximum = 23 - nudSearchpatternSize.Value + 1
        For i = 0 To 23
            chkSearchPattern(i).Checked = False
        Next

        'neu checken
        For i = 1 To 24
            If Convert.ToInt32(nudSearchpatternSize.Value) >= i Then
                ' Marks boxes offset to offset + size - 1, so size 4 at offset 2 checks chk03 to
                ' chk06.
                chkSearchPattern(Math.Min(i - 1 + Convert.ToInt32(nudSearchpatternOffset.Value), 23)).Checked = True
            End If
        Next
    End Sub

    Private Sub getTransponders(Optional SearchPattern As Boolean = False)
        If mytll_ReadSave Is Nothing Then Exit Sub
        tvTransponder.Nodes.Clear()
        Dim tNode As TreeNode
        Dim bits As String
        For Each tr In mytll_ReadSave.Transponder
            ' Blocks that start with four FF bytes are left out of the tree.
            If Not tr.getBlockData.StartsWith("FF FF FF FF") Then
                tNode = New TreeNode()
                If SearchPattern Then
                    Dim byte1 = Convert.ToString(tr.DataBlock(Convert.ToInt32(nudTransponderOffset.Value)), 2).PadLeft(8, "0"c)
                    Dim byte2 = Convert.ToString(tr.DataBlock(Convert.ToInt32(nudTransponderOffset.Value + 1)), 2).PadLeft(8, "0"c)
                    Dim byte3 = Convert.ToString(tr.DataBlock(Convert.ToInt32(nudTransponderOffset.Value + 2)), 2).PadLeft(8, "0"c)

                    bits = (byte1 & byte2 & byte3).PadLeft(24, "0"c)
                    bits = bits.Substring(Convert.ToInt32(nudSearchpatternOffset.Value), Convert.ToInt32(nudSearchpatternSize.Value))

                    Dim uVal As UInt16
                    ' Only a 16-bit pattern is read as a number. Its two bytes are swapped, so
                    ' 00110000 10000001 becomes 0x8130. Because that is above 0x8000, bit 15 is
                    ' dropped, giving 0x130 = 304. Other sizes show 0.
                    If bits.Length = 16 Then
                        Dim stUInt16 = bits.Substring(8, 8) + bits.Substring(0, 8)
                        uVal = Convert.ToUInt16(stUInt16, 2)
                        If uVal > CType(&H8000, UInt16) Then uVal -= CType(&H8000, UInt16)
                    End If

                    ' The bits are padded to 26 columns so the block text lines up. They lead the
                    ' text so that sorting orders the nodes by pattern.
                    tNode.Text = bits & Space(26 - (bits.Length)) + tr.getBlockData + String.Format("     Hex:{0} Dec:{1}", uVal.ToString("X2"), uVal)
                Else
                    tNode.Text = Space(26) + tr.getBlockData
                End If
                ' The keys let the loops below find these child nodes by name.
                tNode.Nodes.Add("Channels", "Channels")
                tNode.Nodes.Add("Satellit", "Satellit")
                For Each ch In mytll_ReadSave.getDVBSChannels_TransponderById(tr.ID)
                    tNode.Nodes("Channels").Nodes.Add(String.Format("{0} - {1}", ch.Number.ToString("0000"), ch.DisplayName))
                Next
                If tr.SatelitteID <= mytll_ReadSave.Satelitte.Count Then
                    tNode.Nodes("Satellit").Nodes.Add(mytll_ReadSave.getSatelitteByIndex(tr.SatelitteID).Name + " " + mytll_ReadSave.getSatelitteByIndex(tr.SatelitteID).Position)
                End If
                tvTransponder.Nodes.Add(tNode)
            End If
        Next
    End Sub


    Private Sub butSort_Click(sender As Object, e As EventArgs) Handles butSort.Click
        getTransponders(True)
        tvTransponder.BeginUpdate()
        ' TreeView.Sort compares node text, and 0/1 strings of equal length sort in the numeric
        ' order of the pattern.
        tvTransponder.Sort()
        tvTransponder.EndUpdate()
    End Sub
End Class
