' Parses one analog channel record of 192 bytes into fields, lets callers edit its number, name,
' favourites and skip/lock flags, and rebuilds the record for saving. The constructor reads the
' bytes in a fixed order and keeps the unparsed runs in the tmp arrays, so getDataToSave can write
' them back unchanged around the edited values. The record holds the number, favourites and name
' twice, and the setters keep both copies in step. getListViewItem and reloadListViewItem show the
' channel as a list row, using the same column order.
Imports System.Text
Imports System.IO

Namespace bribelix.LGTV.Channels
    Public Class Analog_Channel

        ''' <summary>
        ''' Favourite list bits as stored in FavByte; strFavoriten turns each set bit into its
        ''' letter.
        ''' </summary>
        Public Enum ChannelFavoriten As Byte
            A = 1
            B = 2
            C = 4
            D = 8
        End Enum

        ''' <summary>
        ''' The same four favourite letters as stored in FavByte2, two bit positions higher; the
        ''' FavByte setter maps 1→4, 2→8, 4→16 and 8→32.
        ''' </summary>
        Public Enum ChannelFavoriten2 As Byte
            A = 4
            B = 8
            C = 16
            D = 32
        End Enum

        ''' <summary>
        ''' Flags in SkeepLockByte, tested by strLock, strSkip and strNotView.
        ''' </summary>
        Public Enum ChannelSkipLockMode As Byte
            Lock = 1
            Skip = 2
            NotView = 4
        End Enum

        ''' <summary>
        ''' The block exactly as passed in; getBlockData dumps it, but getDataToSave never reads it.
        ''' </summary>
        Private _DataBlock() As Byte
        ''' <summary>
        ''' The tmp arrays hold byte runs that are not interpreted. They are written back at the
        ''' same positions on save, and their lengths fix every later offset.
        ''' </summary>
        Private tmp1() As Byte
        Private _TransponderChannel As Byte
        Private tmp2() As Byte
        Private _Number As UInt16
        Private tmp3() As Byte
        Private _FavByte As Byte
        Private tmp4() As Byte
        Private _Frequency As UInt16
        Private tmp5() As Byte
        Private _Kanal As Byte
        Private _KanalSE As Byte
        Private tmp6() As Byte
        Private _NonASCII() As Byte
        Private _NameInFile As String
        Private _NameLenght As Byte
        Private tmp7() As Byte
        Private tmp8() As Byte
        Private tmp9() As Byte
        Private _TransponderChannel2 As Byte
        Private tmp10() As Byte
        Private _TransponderChannel3 As Byte
        Private tmp11() As Byte
        Private _Number2 As UInt16
        Private tmp12() As Byte
        Private _TransponderChannel4 As Byte
        Private tmp13() As Byte
        Private _FavByte2 As Byte
        Private _SkeepLockByte As Byte
        Private tmp14() As Byte
        Private _NameLenght2 As Byte
        Private _NonASCII2() As Byte
        Private _NameInFile2 As String
        Private _DisplayName As String
        Private _DisplayName2 As String
        Private tmp15() As Byte

        Private _isRadio As Boolean
        Private _FrequencyAnzeige As Single
        Private _KanalSTR As String

        ''' <summary>
        ''' Names are stored as single-byte ISO-8859-5 and pass through UTF-16 when read and
        ''' written.
        ''' </summary>
        Private iso As Encoding = Encoding.GetEncoding("iso-8859-5")
        Private uni As Encoding = Encoding.Unicode

        ''' <summary>
        ''' The order of the reads defines the layout: the number sits at bytes 12-13, the first
        ''' name slot at 30-69 and the second at 140-179. The Number and NameInFile setters also
        ''' fill the second copies. The later reads of _Number2, _NameLenght and _NameInFile2 then
        ''' overwrite those copies with the stored values.
        ''' </summary>
        Public Sub New(ByVal Data() As Byte)
            Me._DataBlock = Data

            Dim MS As MemoryStream = New MemoryStream(_DataBlock)
            Dim br As BinaryReader = New BinaryReader(MS)

            br.BaseStream.Seek(0, SeekOrigin.Begin)
            tmp1 = br.ReadBytes(10)
            _TransponderChannel = br.ReadByte
            tmp2 = br.ReadBytes(1)
            ' Goes through the setter, which sets _isRadio when bit 0x4000 is present and keeps
            ' that bit in _Number.
            Number = br.ReadUInt16()
            tmp3 = br.ReadBytes(6)
            _FavByte = br.ReadByte
            tmp4 = br.ReadBytes(1)
            _Frequency = br.ReadUInt16
            tmp5 = br.ReadBytes(2)
            _Kanal = br.ReadByte
            _KanalSE = br.ReadByte
            tmp6 = br.ReadBytes(2)
            ' First byte of the name slot. A value above 31 is the name's first character and is
            ' prepended below. A lower value, such as the 1 that getDataToSave writes for names
            ' with bytes above 127, is a marker and is dropped.
            _NonASCII = br.ReadBytes(1)
            NameInFile = Encoding.Unicode.GetString(Encoding.Convert(iso, uni, br.ReadBytes(39)))
            If _NonASCII(0) > 31 Then
                NameInFile = Encoding.Unicode.GetString(Encoding.Convert(iso, uni, _NonASCII)) & NameInFile
            End If
            ' Replaces the length the NameInFile setter just computed with the stored one.
            _NameLenght = br.ReadByte
            tmp7 = br.ReadBytes(1)
            tmp8 = br.ReadBytes(2)
            tmp9 = br.ReadBytes(20)
            _TransponderChannel2 = br.ReadByte
            tmp10 = br.ReadBytes(31)
            _TransponderChannel3 = br.ReadByte
            tmp11 = br.ReadBytes(1)
            _Number2 = br.ReadUInt16
            tmp12 = br.ReadBytes(2)
            _TransponderChannel4 = br.ReadByte
            tmp13 = br.ReadBytes(1)
            _FavByte2 = br.ReadByte
            _SkeepLockByte = br.ReadByte
            tmp14 = br.ReadBytes(3)
            _NameLenght2 = br.ReadByte()

            _NonASCII2 = br.ReadBytes(1)
            ' Assigned to the field directly, so null padding is kept here, and both display names
            ' stay derived from the first name.
            _NameInFile2 = Encoding.Unicode.GetString(Encoding.Convert(iso, uni, br.ReadBytes(39)))
            If _NonASCII2(0) > 31 Then
                _NameInFile2 = Encoding.Unicode.GetString(Encoding.Convert(iso, uni, _NonASCII2)) & _NameInFile2
            End If

            tmp15 = br.ReadBytes(12)
            br.Close()
            MS.Close()
            MS.Dispose()
        End Sub

        Public ReadOnly Property DataBlock() As Byte()
            Get
                Return _DataBlock
            End Get
        End Property

        ''' <summary>
        ''' The getter hides the radio flag, so a stored 0x4005 (16389) reads as 5. The flag is
        ''' never cleared here: setting 7 on a radio channel stores 0x4007 in both copies.
        ''' </summary>
        Public Property Number() As UInt16
            Get
                If isRadio = True Then
                    Return _Number - 16384
                End If
                Return _Number
            End Get
            Set(ByVal value As UInt16)
                If value And &H4000 Then
                    _isRadio = True
                End If
                If isRadio = True Then
                    _Number = value Or &H4000
                    _Number2 = value Or &H4000
                Else
                    _Number = value
                    _Number2 = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns the raw value, including the 0x4000 radio bit.
        ''' </summary>
        Public ReadOnly Property Number2() As UInt16
            Get
                Return _Number2
            End Get
        End Property

        ''' <summary>
        ''' Strips null padding, copies the name to the second name, builds both display names
        ''' without characters 134, 135, 5 and 11, and records the length. That length goes into a
        ''' Byte, so a name of more than 255 characters throws OverflowException.
        ''' </summary>
        Public Property NameInFile() As String
            Get
                Return _NameInFile
            End Get
            Set(ByVal value As String)
                value = value.Replace(Chr(0), "")
                _NameInFile = value
                _NameInFile2 = value
                _DisplayName = value.Replace(Chr(134), "").Replace(Chr(135), "").Replace(Chr(5), "").Replace(Chr(11), "")
                _DisplayName2 = value.Replace(Chr(134), "").Replace(Chr(135), "").Replace(Chr(5), "").Replace(Chr(11), "")
                _NameLenght = value.Length
            End Set
        End Property

        Public ReadOnly Property NameInFile2() As String
            Get
                Return _NameInFile2
            End Get
        End Property

        Public ReadOnly Property DisplayName() As String
            Get
                Return _DisplayName
            End Get
        End Property

        Public ReadOnly Property DisplayName2() As String
            Get
                Return _DisplayName2
            End Get
        End Property

        Public ReadOnly Property NameLenght() As Byte
            Get
                Return _NameLenght
            End Get
        End Property

        Public ReadOnly Property isRadio() As Boolean
            Get
                Return _isRadio
            End Get
        End Property

        ''' <summary>
        ''' First clears bits 4, 8, 16 and 32 of FavByte2 (each Xor runs only when its bit is set),
        ''' then copies the new letters in shifted form. For example, value 5 (A and C) sets bits 4
        ''' and 16 and leaves the other FavByte2 bits as they were.
        ''' </summary>
        Public Property FavByte() As Byte
            Get
                Return _FavByte
            End Get
            Set(ByVal value As Byte)
                _FavByte = value
                If (_FavByte2 And 4) Then
                    _FavByte2 = _FavByte2 Xor 4
                End If
                If (_FavByte2 And 8) Then
                    _FavByte2 = _FavByte2 Xor 8
                End If
                If (_FavByte2 And 16) Then
                    _FavByte2 = _FavByte2 Xor 16
                End If
                If (_FavByte2 And 32) Then
                    _FavByte2 = _FavByte2 Xor 32
                End If
                If (value And 1) Then
                    _FavByte2 = _FavByte2 Or 4
                End If
                If (value And 2) Then
                    _FavByte2 = _FavByte2 Or 8
                End If
                If (value And 4) Then
                    _FavByte2 = _FavByte2 Or 16
                End If
                If (value And 8) Then
                    _FavByte2 = _FavByte2 Or 32
                End If
            End Set
        End Property

        Public ReadOnly Property Frequency() As UInt16
            Get
                Return _Frequency
            End Get
        End Property

        Public ReadOnly Property Kanal() As Byte
            Get
                Return _Kanal
            End Get
        End Property

        Public ReadOnly Property KanalSE() As Byte
            Get
                Return _KanalSE
            End Get
        End Property

        Public ReadOnly Property TransponderChannel() As Byte
            Get
                Return _TransponderChannel
            End Get
        End Property

        Public ReadOnly Property TransponderChannel2() As Byte
            Get
                Return _TransponderChannel2
            End Get
        End Property

        Public ReadOnly Property TransponderChannel3() As Byte
            Get
                Return _TransponderChannel3
            End Get
        End Property

        Public ReadOnly Property TransponderChannel4() As Byte
            Get
                Return _TransponderChannel4
            End Get
        End Property

        Public ReadOnly Property FavByte2() As Byte
            Get
                Return _FavByte2
            End Get
        End Property

        ''' <summary>
        ''' Stored as given, with no second copy; getDataToSave writes it at offset 135.
        ''' </summary>
        Public Property SkeepLockByte() As Byte
            Get
                Return _SkeepLockByte
            End Get
            Set(ByVal value As Byte)
                _SkeepLockByte = value
            End Set
        End Property

        ''' <summary>
        ''' Space-separated hex of the loaded block, so {&amp;H0A, &amp;HFF} gives "0A FF"; edits do
        ''' not show here.
        ''' </summary>
        Public Function getBlockData() As String
            Dim res As String = ""
            For i = 0 To DataBlock.Length - 1
                res &= DataBlock(i).ToString("X2") & Chr(32)
            Next
            Return res.TrimEnd()
        End Function

        ''' <summary>
        ''' Same format for the rebuilt bytes, so the result can be compared with getBlockData.
        ''' </summary>
        Public Function getBlockDatatoSave() As String
            Dim res As String = ""
            Dim data() As Byte = getDataToSave()
            For i = 0 To data.Length - 1
                res &= data(i).ToString("X2") & Chr(32)
            Next
            Return res.TrimEnd()
        End Function

        ''' <summary>
        ''' Writes the fields back in the constructor's order, putting the current number,
        ''' favourites, skip/lock byte and name in place of the stored ones. The name region and its
        ''' length byte appear twice and are both built from NameInFile.
        ''' </summary>
        Public Function getDataToSave() As Byte()
            Dim MS As MemoryStream = New MemoryStream

            Dim bw As BinaryWriter = New BinaryWriter(MS)
            bw.Write(tmp1)
            bw.Write(TransponderChannel)
            bw.Write(tmp2)
            ' Number comes back without the radio bit, so radio channels have it put back. Int16
            ' and UInt16 both write two little-endian bytes.
            Dim writeNumber16 As Int16 = Number Or &H4000
            If isRadio = True Then
                bw.Write(writeNumber16)
            Else
                bw.Write(Number)
            End If
            bw.Write(tmp3)
            bw.Write(FavByte)
            bw.Write(tmp4)

            bw.Write(Frequency)
            bw.Write(tmp5)

            bw.Write(Kanal)
            bw.Write(KanalSE)
            bw.Write(tmp6)

            Dim nonAsciiByte As Byte = 0

            Dim bytesNameInFile(-1) As Byte
            Dim bytesAreAscii() As Byte
            Dim nonAsciiByteCount As Byte

            ' The OR of all encoded bytes shows whether any byte is above 127.
            bytesNameInFile = Encoding.Unicode.GetBytes(NameInFile)
            bytesAreAscii = Encoding.Convert(uni, iso, bytesNameInFile)

            nonAsciiByteCount = bytesAreAscii.Length
            Dim diff As Integer = 39 - nonAsciiByteCount

            For i2 = 0 To nonAsciiByteCount - 1
                nonAsciiByte = nonAsciiByte Or bytesAreAscii(i2)
            Next

            ' For "ABC": 3 bytes, no marker, 3 bytes plus 37 zeros makes 40, and the length is 3.
            ' For a four-byte name with a byte above 127: marker, 4 bytes and 35 zeros makes 40,
            ' and the length is 5. The zero loop runs diff+1 times, so while the encoded name
            ' fits, the region matches the constructor's 1+39 bytes.
            If nonAsciiByte > 127 Then
                diff -= 1
                bw.Write(CByte(1))
                nonAsciiByteCount += 1
            End If

            For i = 0 To bytesAreAscii.Length - 1
                bw.Write(bytesAreAscii(i))
            Next

            For i = 0 To diff
                bw.Write(CByte(0))
            Next

            ' Goes into the slot the constructor reads as _NameLenght; the count includes the
            ' marker.
            bw.Write(nonAsciiByteCount)

            bw.Write(tmp7)
            bw.Write(tmp8)
            bw.Write(tmp9)
            bw.Write(TransponderChannel2)
            bw.Write(tmp10)
            bw.Write(TransponderChannel3)
            bw.Write(tmp11)

            ' Number2 is the raw value, which already carries the bit on radio channels, so the OR
            ' leaves it unchanged.
            writeNumber16 = Number2 Or &H4000
            If isRadio = True Then
                bw.Write(writeNumber16)
            Else
                bw.Write(Number2)
            End If

            bw.Write(tmp12)
            bw.Write(TransponderChannel4)
            bw.Write(tmp13)
            bw.Write(FavByte2)
            bw.Write(SkeepLockByte)
            bw.Write(tmp14)
            ' The second name region repeats the first, so _NameInFile2 is never saved separately.
            bw.Write(nonAsciiByteCount)

            If nonAsciiByte > 127 Then
                bw.Write(CByte(1))
            End If

            For i = 0 To bytesAreAscii.Length - 1
                bw.Write(bytesAreAscii(i))
            Next

            For i = 0 To diff
                bw.Write(CByte(0))
            Next
            ' Closes the record at the constructor's 192 bytes.
            bw.Write(tmp15)

            Return MS.ToArray

        End Function

        ''' <summary>
        ''' Leaves the item text empty and fills sub-items 1-14. reloadListViewItem addresses them
        ''' by those indices, so the two orders must match. Tag holds this object so handlers can
        ''' get back from the row.
        ''' </summary>
        Public Function getListViewItem() As ListViewItem
            Dim lvwitm As ListViewItem
            lvwitm = New ListViewItem
            lvwitm.SubItems.Add(Number.ToString)
            lvwitm.SubItems.Add(DisplayName)
            lvwitm.SubItems.Add(getShortName)
            lvwitm.SubItems.Add(strFavoriten)
            lvwitm.SubItems.Add(strSkip)
            lvwitm.SubItems.Add(strLock)
            lvwitm.SubItems.Add(" ")
            lvwitm.SubItems.Add(" ")
            lvwitm.SubItems.Add(" ")
            lvwitm.SubItems.Add(" ")
            ' The label is "C" when KanalSE is 0, otherwise "S", followed by Kanal; for example
            ' Kanal 5 with KanalSE 1 gives "S5".
            If KanalSE = 0 Then
                _KanalSTR = "C"
            Else
                _KanalSTR = "S"
            End If
            _KanalSTR = _KanalSTR & _Kanal
            lvwitm.SubItems.Add(_KanalSTR)

            ' Shown as Frequency / 20 MHz: 4815 gives 240.75, shown as "240.75 MHz".
            _FrequencyAnzeige = Frequency / 20
            lvwitm.SubItems.Add(_FrequencyAnzeige.ToString("0.00 MHz"))
            lvwitm.SubItems.Add(" ")
            lvwitm.SubItems.Add(strNotView)
            lvwitm.Tag = Me

            ' Picks the icon from the list view's image list by key.
            If isRadio = True Then
                lvwitm.ImageKey = "Radio"
            Else
                lvwitm.ImageKey = "TV"
            End If

            Return lvwitm
        End Function

        ''' <summary>
        ''' Needs an item built by getListViewItem, because fewer sub-items makes the indexing
        ''' throw. Blank columns become "" here rather than " ".
        ''' </summary>
        Public Sub reloadListViewItem(ByVal lvw As ListViewItem)

            lvw.SubItems(1).Text = Number.ToString
            lvw.SubItems(2).Text = DisplayName
            lvw.SubItems(3).Text = getShortName()
            lvw.SubItems(4).Text = strFavoriten
            lvw.SubItems(5).Text = strSkip
            lvw.SubItems(6).Text = strLock
            lvw.SubItems(7).Text = ""
            lvw.SubItems(8).Text = ""
            lvw.SubItems(9).Text = ""
            lvw.SubItems(10).Text = ""
            If KanalSE = 0 Then
                _KanalSTR = "C"
            Else
                _KanalSTR = "S"
            End If
            _KanalSTR = _KanalSTR & _Kanal
            lvw.SubItems(11).Text = _KanalSTR
            _FrequencyAnzeige = Frequency / 20
            lvw.SubItems(12).Text = _FrequencyAnzeige.ToString("0.00 MHz")
            lvw.SubItems(13).Text = ""
            lvw.SubItems(14).Text = strNotView
            Return

        End Sub

        ''' <summary>
        ''' Concatenates the letters of the set bits, so FavByte 10 gives "BD".
        ''' </summary>
        Public ReadOnly Property strFavoriten() As String
            Get
                Return If((FavByte And ChannelFavoriten.A) = ChannelFavoriten.A, "A", "") & If((FavByte And ChannelFavoriten.B) = ChannelFavoriten.B, "B", "") & If((FavByte And ChannelFavoriten.C) = ChannelFavoriten.C, "C", "") & If((FavByte And ChannelFavoriten.D) = ChannelFavoriten.D, "D", "")
            End Get
        End Property

        Public ReadOnly Property strSkip() As String
            Get
                ' Shows the strYes resource when the flag is set, otherwise an empty string.
                Return If((SkeepLockByte And ChannelSkipLockMode.Skip) = ChannelSkipLockMode.Skip, My.Resources.strYes, "")
            End Get
        End Property

        Public ReadOnly Property strLock() As String
            Get
                Return If((SkeepLockByte And ChannelSkipLockMode.Lock) = ChannelSkipLockMode.Lock, My.Resources.strYes, "")
            End Get
        End Property

        Public ReadOnly Property strNotView() As String
            Get
                Return If((SkeepLockByte And ChannelSkipLockMode.NotView) = ChannelSkipLockMode.NotView, My.Resources.strYes, "")
            End Get
        End Property

        ''' <summary>
        ''' Returns the stored name, still containing the characters that DisplayName removes.
        ''' </summary>
        Public Function getShortName() As String
            Return _NameInFile
        End Function

        Public Function getShortName2() As String
            Return _NameInFile2
        End Function
    End Class
End Namespace
