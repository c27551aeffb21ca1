' Shows the raw bytes of the channel selected in the owning main form, decoded as signed and
' unsigned integers of 1, 2, 4 and 8 bytes, as a character and as four grouped bit patterns. One
' handler serves all four offset up-downs, so any change redraws every panel from the owner's
' current channel. Satellite (DVBS) channels also look up their transponder, satellite and LNB
' records through the owner's mytll_ReadSave and decode each one the same way. Cable or
' terrestrial (DVBCT) channels use only the channel panel, and the other three groups are
' disabled. The form expects Owner to be a frmMain; each handler casts it, and the cast throws if
' the owner is another type or is not set.
Imports welraDex.bribelix.LGTV
Imports welraDex.bribelix.LGTV.Channels

Public Class frmEncode
    ''' <summary>
    ''' Clears the owner's extended-help check box when this window closes, so the main form's
    ''' toggle matches the window actually being gone.
    ''' </summary>
    Private Sub frmEncode_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        CType(Owner, frmMain).chkHelpExtendet.Checked = False
    End Sub

    ''' <summary>
    ''' Runs the shared handler once on load so that every field is filled before the user touches
    ''' an offset; sender and e are not read, so passing Nothing is harmless.
    ''' </summary>
    Private Sub frmEncode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        nudByteOffset_ValueChanged(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Rebuilds every readout from scratch on each call, whichever up-down changed. Each decode
    ''' clamps its start index with Math.Min so that the bytes it reads end exactly at the last byte
    ''' of the block. The offset labels then show the start index actually used, which can be lower
    ''' than the up-down value near the end of a block.
    ''' </summary>
    Friend Sub nudByteOffset_ValueChanged(sender As Object, e As EventArgs) Handles nudByteChannelOffset.ValueChanged, nudByteTransponderOffset.ValueChanged, nudByteSatOffset.ValueChanged, nudByteLNBOffset.ValueChanged
        ' Read once per call; all panels below describe this channel and the records reached from
        ' it.
        Dim currentChannel = CType(Owner, frmMain).currentChannel

        ' Select Case True picks the first Case whose TypeOf test holds. A channel of any other
        ' type matches no branch, so nothing is updated and the fields keep their last values.
        Select Case True
            Case TypeOf currentChannel Is DVBCT_Channel
                ' A cable or terrestrial channel has no transponder, satellite or LNB record to
                ' show here, so those groups are greyed out.
                gpTransponder.Enabled = False
                gbSat.Enabled = False
                gbLNB.Enabled = False
                Dim offset As Integer

                ' The channel block is read up to index 191, so it must hold at least 192 bytes.
                ' Setting the maximum here limits later input for this record type, and the
                ' Math.Min calls still guard a value that was higher before.
                nudByteChannelOffset.Maximum = 191
                Dim channel = CType(currentChannel, DVBCT_Channel)
                ' Builds the signed byte by hand: values up to 127 stay as they are, and higher
                ' ones have 256 subtracted, so 200 shows as -56 while the unsigned field below
                ' shows 200.
                txt1ByteDec.Text = If(channel.DataBlock(CInt(Math.Min(191, nudByteChannelOffset.Value))) <= 127,
                                channel.DataBlock(CInt(Math.Min(191, nudByteChannelOffset.Value))).ToString, CInt((channel.DataBlock(CInt(Math.Min(191, nudByteChannelOffset.Value))) - 256)).ToString)
                txt1ByteDecUS.Text = channel.DataBlock(CInt(Math.Min(191, nudByteChannelOffset.Value))).ToString
                ' BitConverter reads in the host's byte order. The clamp to 190 keeps both bytes
                ' inside the block: at offset 191 the Int16 is read from 190 and 191.
                txt2ByteDec.Text = BitConverter.ToInt16(channel.DataBlock, CInt(Math.Min(190, nudByteChannelOffset.Value))).ToString
                txt2ByteDecUS.Text = BitConverter.ToUInt16(channel.DataBlock, CInt(Math.Min(190, nudByteChannelOffset.Value))).ToString
                ' The clamps are 188 for Int32 and 184 for Int64 so that 4 or 8 bytes end at index
                ' 191. With offset 189, for example, the Int32 reads 188 to 191 and the Int64
                ' reads 184 to 191.
                txt4ByteDec.Text = BitConverter.ToInt32(channel.DataBlock, CInt(Math.Min(188, nudByteChannelOffset.Value))).ToString
                txt4ByteDecUS.Text = BitConverter.ToUInt32(channel.DataBlock, CInt(Math.Min(188, nudByteChannelOffset.Value))).ToString
                txt8ByteDec.Text = BitConverter.ToInt64(channel.DataBlock, CInt(Math.Min(184, nudByteChannelOffset.Value))).ToString
                txt8ByteDecUS.Text = BitConverter.ToUInt64(channel.DataBlock, CInt(Math.Min(184, nudByteChannelOffset.Value))).ToString
                ' Chr maps the byte to a character; values of 128 and above depend on the system's
                ' ANSI code page.
                txt1ByteChar.Text = Chr(channel.DataBlock(CInt(Math.Min(191, nudByteChannelOffset.Value))))

                ' Shows four consecutive bytes in base 2, each padded to 8 digits and split after
                ' the fourth bit, so 5 becomes "0000 0101". The first index is clamped to 188 and
                ' each following index to one more, so at offset 190 the window slides back to 188
                ' to 191 instead of running past the end.
                txt1ByteBinary.Text = Convert.ToString(channel.DataBlock(CInt(Math.Min(188, nudByteChannelOffset.Value))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(channel.DataBlock(CInt(Math.Min(189, nudByteChannelOffset.Value + 1))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(channel.DataBlock(CInt(Math.Min(190, nudByteChannelOffset.Value + 2))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(channel.DataBlock(CInt(Math.Min(191, nudByteChannelOffset.Value + 3))), 2).PadLeft(8, "0"c).Insert(4, " ")

                ' Each label repeats the clamp of its decode and prints the start index as two hex
                ' digits. At offset 189, for example, the Byte label shows BD, Int32 shows BC and
                ' Int64 shows B8.
                offset = CInt(Math.Min(191, nudByteChannelOffset.Value))
                lblToByte.Text = "To Byte  Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(190, nudByteChannelOffset.Value))
                lblToInt16.Text = "To Int16 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(188, nudByteChannelOffset.Value))
                lblToInt32.Text = "To Int32 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(184, nudByteChannelOffset.Value))
                lblToInt64.Text = "To Int64 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(191, nudByteChannelOffset.Value))
                lblToChar.Text = "To Char  Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(188, nudByteChannelOffset.Value))
                lblToBinary.Text = "To Bin   Offset: " & offset.ToString("X2")

            ' Satellite channels fill all four panels in order: channel, then transponder, then
            ' satellite, then LNB. Each lookup after the first depends on the record found before
            ' it.
            Case TypeOf currentChannel Is DVBS_Channel
                gpTransponder.Enabled = True
                gbSat.Enabled = True
                gbLNB.Enabled = True
                Dim offset As Integer

                ' The satellite channel block is read only up to index 71, which is 72 bytes, so
                ' the clamps drop to 70, 68 and 64 for the 2, 4 and 8 byte reads.
                nudByteChannelOffset.Maximum = 71
                Dim channel = CType(currentChannel, DVBS_Channel)
                ' Same signed-byte rule as in the cable branch: a value above 127 is shown minus
                ' 256.
                txt1ByteDec.Text = If(channel.DataBlock(CInt(Math.Min(71, nudByteChannelOffset.Value))) <= 127,
                                channel.DataBlock(CInt(Math.Min(71, nudByteChannelOffset.Value))).ToString, CInt((channel.DataBlock(CInt(Math.Min(71, nudByteChannelOffset.Value))) - 256)).ToString)
                txt1ByteDecUS.Text = channel.DataBlock(CInt(Math.Min(71, nudByteChannelOffset.Value))).ToString
                ' With offset 71, the Int16 reads 70 to 71, the Int32 reads 68 to 71 and the Int64
                ' reads 64 to 71.
                txt2ByteDec.Text = BitConverter.ToInt16(channel.DataBlock, CInt(Math.Min(70, nudByteChannelOffset.Value))).ToString
                txt2ByteDecUS.Text = BitConverter.ToUInt16(channel.DataBlock, CInt(Math.Min(70, nudByteChannelOffset.Value))).ToString
                txt4ByteDec.Text = BitConverter.ToInt32(channel.DataBlock, CInt(Math.Min(68, nudByteChannelOffset.Value))).ToString
                txt4ByteDecUS.Text = BitConverter.ToUInt32(channel.DataBlock, CInt(Math.Min(68, nudByteChannelOffset.Value))).ToString
                txt8ByteDec.Text = BitConverter.ToInt64(channel.DataBlock, CInt(Math.Min(64, nudByteChannelOffset.Value))).ToString
                txt8ByteDecUS.Text = BitConverter.ToUInt64(channel.DataBlock, CInt(Math.Min(64, nudByteChannelOffset.Value))).ToString
                txt1ByteChar.Text = Chr(channel.DataBlock(CInt(Math.Min(71, nudByteChannelOffset.Value))))

                ' Four-byte bit view clamped so that its last byte is index 71; at offset 0 it
                ' shows bytes 0 to 3.
                txt1ByteBinary.Text = Convert.ToString(channel.DataBlock(CInt(Math.Min(68, nudByteChannelOffset.Value))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(channel.DataBlock(CInt(Math.Min(69, nudByteChannelOffset.Value + 1))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(channel.DataBlock(CInt(Math.Min(70, nudByteChannelOffset.Value + 2))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(channel.DataBlock(CInt(Math.Min(71, nudByteChannelOffset.Value + 3))), 2).PadLeft(8, "0"c).Insert(4, " ")

                ' Offset labels for the satellite channel block, using the same clamps as its
                ' decodes; at offset 70 the Int32 label shows 44.
                offset = CInt(Math.Min(71, nudByteChannelOffset.Value))
                lblToByte.Text = "To Byte  Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(70, nudByteChannelOffset.Value))
                lblToInt16.Text = "To Int16 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(68, nudByteChannelOffset.Value))
                lblToInt32.Text = "To Int32 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(64, nudByteChannelOffset.Value))
                lblToInt64.Text = "To Int64 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(71, nudByteChannelOffset.Value))
                lblToChar.Text = "To Char  Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(68, nudByteChannelOffset.Value))
                lblToBinary.Text = "To Bin   Offset: " & offset.ToString("X2")

                ' The transponder block is read up to index 39, so it needs 40 bytes; its clamps
                ' are 38, 36 and 32.
                nudByteTransponderOffset.Maximum = 39
                ' Resolves the transponder through the owner's loaded data using the channel's
                ' TransponderID. The satellite and LNB lookups below rely on the transponder
                ' returned here.
                Dim transponder = CType(Owner, frmMain).mytll_ReadSave.getTransponderById(channel.TransponderID)
                ' Signed byte of the transponder block, built the same way as for the channel: up
                ' to 127 as is, above that minus 256.
                txt1ByteDec_Transp.Text = If(transponder.DataBlock(CInt(Math.Min(39, nudByteTransponderOffset.Value))) <= 127,
                                transponder.DataBlock(CInt(Math.Min(39, nudByteTransponderOffset.Value))).ToString, CInt((transponder.DataBlock(CInt(Math.Min(39, nudByteTransponderOffset.Value))) - 256)).ToString)
                txt1ByteDecUS_Transp.Text = transponder.DataBlock(CInt(Math.Min(39, nudByteTransponderOffset.Value))).ToString
                ' Integer reads clamped so that they end at transponder index 39; at offset 37,
                ' for example, the Int32 starts at 36 and the Int64 at 32.
                txt2ByteDec_Transp.Text = BitConverter.ToInt16(transponder.DataBlock, CInt(Math.Min(38, nudByteTransponderOffset.Value))).ToString
                txt2ByteDecUS_Transp.Text = BitConverter.ToUInt16(transponder.DataBlock, CInt(Math.Min(38, nudByteTransponderOffset.Value))).ToString
                txt4ByteDec_Transp.Text = BitConverter.ToInt32(transponder.DataBlock, CInt(Math.Min(36, nudByteTransponderOffset.Value))).ToString
                txt4ByteDecUS_Transp.Text = BitConverter.ToUInt32(transponder.DataBlock, CInt(Math.Min(36, nudByteTransponderOffset.Value))).ToString
                txt8ByteDec_Transp.Text = BitConverter.ToInt64(transponder.DataBlock, CInt(Math.Min(32, nudByteTransponderOffset.Value))).ToString
                txt8ByteDecUS_Transp.Text = BitConverter.ToUInt64(transponder.DataBlock, CInt(Math.Min(32, nudByteTransponderOffset.Value))).ToString
                txt1ByteChar_Transp.Text = Chr(transponder.DataBlock(CInt(Math.Min(39, nudByteTransponderOffset.Value))))
                ' Bit view of four transponder bytes, with the window ending at index 39 at most.
                txt1ByteBinary_Transp.Text = Convert.ToString(transponder.DataBlock(CInt(Math.Min(36, nudByteTransponderOffset.Value))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(transponder.DataBlock(CInt(Math.Min(37, nudByteTransponderOffset.Value + 1))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(transponder.DataBlock(CInt(Math.Min(38, nudByteTransponderOffset.Value + 2))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(transponder.DataBlock(CInt(Math.Min(39, nudByteTransponderOffset.Value + 3))), 2).PadLeft(8, "0"c).Insert(4, " ")

                ' Labels report the clamped transponder start indexes in hex, so 36 shows as 24
                ' and 32 as 20.
                offset = CInt(Math.Min(39, nudByteTransponderOffset.Value))
                lblToByte_Transp.Text = "To Byte  Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(38, nudByteTransponderOffset.Value))
                lblToInt16_Transp.Text = "To Int16 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(36, nudByteTransponderOffset.Value))
                lblToInt32_Transp.Text = "To Int32 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(32, nudByteTransponderOffset.Value))
                lblToInt64_Transp.Text = "To Int64 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(39, nudByteTransponderOffset.Value))
                lblToChar_Transp.Text = "To Char  Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(36, nudByteTransponderOffset.Value))
                lblToBinary_Transp.Text = "To Bin   Offset: " & offset.ToString("X2")

                ' The satellite block is read up to index 43, which is 44 bytes; its clamps are
                ' 42, 40 and 36.
                nudByteSatOffset.Maximum = 43
                ' The satellite is found by index using the transponder's SatelitteID, not through
                ' the channel directly.
                Dim sat = CType(Owner, frmMain).mytll_ReadSave.getSatelitteByIndex(transponder.SatelitteID)
                txt1ByteDec_Sat.Text = If(sat.DataBlock(CInt(Math.Min(43, nudByteSatOffset.Value))) <= 127,
                                sat.DataBlock(CInt(Math.Min(43, nudByteSatOffset.Value))).ToString, CInt((sat.DataBlock(CInt(Math.Min(43, nudByteSatOffset.Value))) - 256)).ToString)
                txt1ByteDecUS_Sat.Text = sat.DataBlock(CInt(Math.Min(43, nudByteSatOffset.Value))).ToString
                ' With offset 43, the Int16 reads 42 to 43, the Int32 reads 40 to 43 and the Int64
                ' reads 36 to 43.
                txt2ByteDec_Sat.Text = BitConverter.ToInt16(sat.DataBlock, CInt(Math.Min(42, nudByteSatOffset.Value))).ToString
                txt2ByteDecUS_Sat.Text = BitConverter.ToUInt16(sat.DataBlock, CInt(Math.Min(42, nudByteSatOffset.Value))).ToString
                txt4ByteDec_Sat.Text = BitConverter.ToInt32(sat.DataBlock, CInt(Math.Min(40, nudByteSatOffset.Value))).ToString
                txt4ByteDecUS_Sat.Text = BitConverter.ToUInt32(sat.DataBlock, CInt(Math.Min(40, nudByteSatOffset.Value))).ToString
                txt8ByteDec_Sat.Text = BitConverter.ToInt64(sat.DataBlock, CInt(Math.Min(36, nudByteSatOffset.Value))).ToString
                txt8ByteDecUS_Sat.Text = BitConverter.ToUInt64(sat.DataBlock, CInt(Math.Min(36, nudByteSatOffset.Value))).ToString
                txt1ByteChar_Sat.Text = Chr(sat.DataBlock(CInt(Math.Min(43, nudByteSatOffset.Value))))
                ' Four satellite bytes in binary, clamped so that the last one is index 43.
                txt1ByteBinary_Sat.Text = Convert.ToString(sat.DataBlock(CInt(Math.Min(40, nudByteSatOffset.Value))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(sat.DataBlock(CInt(Math.Min(41, nudByteSatOffset.Value + 1))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(sat.DataBlock(CInt(Math.Min(42, nudByteSatOffset.Value + 2))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(sat.DataBlock(CInt(Math.Min(43, nudByteSatOffset.Value + 3))), 2).PadLeft(8, "0"c).Insert(4, " ")

                ' Satellite offset labels, using the same clamps as the decodes above; 40 shows as
                ' 28 and 36 as 24.
                offset = CInt(Math.Min(43, nudByteSatOffset.Value))
                lblToByte_Sat.Text = "To Byte  Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(42, nudByteSatOffset.Value))
                lblToInt16_Sat.Text = "To Int16 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(40, nudByteSatOffset.Value))
                lblToInt32_Sat.Text = "To Int32 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(36, nudByteSatOffset.Value))
                lblToInt64_Sat.Text = "To Int64 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(43, nudByteSatOffset.Value))
                lblToChar_Sat.Text = "To Char  Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(40, nudByteSatOffset.Value))
                lblToBinary_Sat.Text = "To Bin   Offset: " & offset.ToString("X2")

                ' The LNB block uses the same 44-byte limits as the satellite block.
                nudByteLNBOffset.Maximum = 43
                ' The LNB is looked up by index with the transponder's SatelitteID, the same value
                ' used for the satellite lookup.
                Dim lnb = CType(Owner, frmMain).mytll_ReadSave.getLNB_ByIndex(transponder.SatelitteID)
                ' Signed LNB byte: values up to 127 unchanged, higher ones shown as value minus
                ' 256, so 255 shows as -1.
                txt1ByteDec_LNB.Text = If(lnb.DataBlock(CInt(Math.Min(43, nudByteLNBOffset.Value))) <= 127,
                                lnb.DataBlock(CInt(Math.Min(43, nudByteLNBOffset.Value))).ToString, CInt((lnb.DataBlock(CInt(Math.Min(43, nudByteLNBOffset.Value))) - 256)).ToString)
                txt1ByteDecUS_LNB.Text = lnb.DataBlock(CInt(Math.Min(43, nudByteLNBOffset.Value))).ToString
                ' LNB integer reads, clamped to 42, 40 and 36 so that each one ends at index 43.
                txt2ByteDec_LNB.Text = BitConverter.ToInt16(lnb.DataBlock, CInt(Math.Min(42, nudByteLNBOffset.Value))).ToString
                txt2ByteDecUS_LNB.Text = BitConverter.ToUInt16(lnb.DataBlock, CInt(Math.Min(42, nudByteLNBOffset.Value))).ToString
                txt4ByteDec_LNB.Text = BitConverter.ToInt32(lnb.DataBlock, CInt(Math.Min(40, nudByteLNBOffset.Value))).ToString
                txt4ByteDecUS_LNB.Text = BitConverter.ToUInt32(lnb.DataBlock, CInt(Math.Min(40, nudByteLNBOffset.Value))).ToString
                txt8ByteDec_LNB.Text = BitConverter.ToInt64(lnb.DataBlock, CInt(Math.Min(36, nudByteLNBOffset.Value))).ToString
                txt8ByteDecUS_LNB.Text = BitConverter.ToUInt64(lnb.DataBlock, CInt(Math.Min(36, nudByteLNBOffset.Value))).ToString
                txt1ByteChar_LNB.Text = Chr(lnb.DataBlock(CInt(Math.Min(43, nudByteLNBOffset.Value))))
                ' Binary view of four LNB bytes; at offset 43 the window is 40 to 43.
                txt1ByteBinary_LNB.Text = Convert.ToString(lnb.DataBlock(CInt(Math.Min(40, nudByteLNBOffset.Value))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(lnb.DataBlock(CInt(Math.Min(41, nudByteLNBOffset.Value + 1))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(lnb.DataBlock(CInt(Math.Min(42, nudByteLNBOffset.Value + 2))), 2).PadLeft(8, "0"c).Insert(4, " ") _
                                & "    " _
                                & Convert.ToString(lnb.DataBlock(CInt(Math.Min(43, nudByteLNBOffset.Value + 3))), 2).PadLeft(8, "0"c).Insert(4, " ")

                ' LNB offset labels, repeating the decode clamps as two hex digits; 43 shows as
                ' 2B.
                offset = CInt(Math.Min(43, nudByteLNBOffset.Value))
                lblToByte_LNB.Text = "To Byte  Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(42, nudByteLNBOffset.Value))
                lblToInt16_LNB.Text = "To Int16 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(40, nudByteLNBOffset.Value))
                lblToInt32_LNB.Text = "To Int32 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(36, nudByteLNBOffset.Value))
                lblToInt64_LNB.Text = "To Int64 Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(43, nudByteLNBOffset.Value))
                lblToChar_LNB.Text = "To Char  Offset: " & offset.ToString("X2")
                offset = CInt(Math.Min(40, nudByteLNBOffset.Value))
                lblToBinary_LNB.Text = "To Bin   Offset: " & offset.ToString("X2")

        End Select

    End Sub

End Class
