' Turns one fixed-size channel record into typed fields, lets the number, name, favourite and
' skip/lock values be edited, and rebuilds the record as bytes. The constructor reads the block
' with a BinaryReader in a fixed order. Byte runs it does not interpret go into the tmp arrays,
' and getDataToSave writes them back in the same order, so the two methods must always list the
' fields identically. Several values occur twice in the record, and the Number, NameInFile and
' FavByte setters update both copies. getListViewItem builds a row with sub-items 1 to 14, and
' reloadListViewItem rewrites those same indexes, so the column order is shared between them.
Imports System.IO
Imports System.Text

Namespace bribelix.LGTV.Channels
    Public Class DVBCT_Channel
        ''' <summary>
        ''' Keeps the block handed to the constructor; getBlockData shows these bytes, while
        ''' getDataToSave rebuilds its output from the fields instead of from this array.
        ''' </summary>
        Private _DataBlock() As Byte
        ''' <summary>
        ''' Each tmpN array holds a run of bytes the class does not interpret; it is read and later
        ''' written back unchanged so the record keeps its length and content.
        ''' </summary>
        Private tmp1() As Byte
        Private _TransponderChannel As Byte
        Private tmp2() As Byte
        Private _Number As UInt16

        Private tmp3() As Byte
        Private _FavByte As Byte
        Private tmp4() As Byte
        Private _AudioPid As UInt16
        Private _VideoPid As UInt16
        Private tmp5() As Byte
        ''' <summary>
        ''' First byte of the 40-byte name field. A value above &amp;H1F is the first name
        ''' character; otherwise it is a flag, which getDataToSave writes as 1 when the name has
        ''' bytes above &amp;H7F.
        ''' </summary>
        Private _NonASCII() As Byte
        Private _NameInFile As String
        Private _NameLenght As Byte
        Private tmp6() As Byte
        Private _ServiceID_SID As UInt16

        Private tmp7() As Byte

        Private _TransponderChannel2 As Byte
        Private tmp8() As Byte
        Private _Frequency As UInt32

        Private tmp9() As Byte
        Private _OriginalNetworkID_ONID As UInt16

        Private _TransportStreamID_TSID As UInt16


        Private tmp10() As Byte
        Private _TransponderChannel3 As Byte 'Transonderkanal
        Private tmp11() As Byte
        Private _Number2 As UInt16
        Private tmp12() As Byte
        Private _TransponderChannel4 As Byte
        Private tmp13() As Byte
        Private _FavByte2 As Byte 'Favoriten-Byte
        ''' <summary>
        ''' Bit flags that match ChannelSkipLockMode; strLock, strSkip and strNotView each test one
        ''' of these bits.
        ''' </summary>
        Private _SkeepLockByte As Byte       '			Nein = 0
        '					1) Lock Ja = 1
        '					3) Lock Skip = 2
        '					4) Lock NotView = 4

        Private _ServiceID_SID2 As UInt16 'Service-ID
        Private _SenderTyp As Byte
        '					- TV = 1      ' HD-TV = 25
        '					- Radio = 2
        '					- Daten / Test = 12
        '					- Option = 211

        Private _NameLenght2 As Byte

        Private _NonASCII2() As Byte
        Private _NameInFile2 As String

        Private tmp15() As Byte
        Private _AudioPid2 As UInt16
        Private tmp16() As Byte

        ''' <summary>
        ''' Reads a 192-byte layout in order, with little-endian 16- and 32-bit values (bytes 05 00
        ''' give 5). If the block ends early, the trailing ReadBytes calls return short arrays,
        ''' while the typed reads throw EndOfStreamException.
        ''' </summary>
        Public Sub New(Data() As Byte)
            'Die original Datenblock
            _DataBlock = Data


            Dim br As System.IO.BinaryReader
            Dim ms As New System.IO.MemoryStream(Me._DataBlock)
            br = New BinaryReader(ms)
            br.BaseStream.Seek(0, SeekOrigin.Begin)
            Me.tmp1 = br.ReadBytes(10)
            Me._TransponderChannel = br.ReadByte
            tmp2 = br.ReadBytes(1)
            Me.Number = br.ReadUInt16
            tmp3 = br.ReadBytes(6)
            Me._FavByte = br.ReadByte
            tmp4 = br.ReadBytes(3)
            Me._AudioPid = br.ReadUInt16
            Me._VideoPid = br.ReadUInt16
            tmp5 = br.ReadBytes(2)

            _NonASCII = br.ReadBytes(1)
            Me.NameInFile = Encoding.Unicode.GetString(Encoding.Convert(iso, uni, br.ReadBytes(39)))
            ' A printable first byte belongs to the name and is prepended, so a field starting
            ' with &H41 gives "A" plus the rest. A flag byte such as 1 is not added to the name.
            If _NonASCII(0) > &H1F Then Me.NameInFile = Encoding.Unicode.GetString(Encoding.Convert(iso, uni, _NonASCII)) & Me.NameInFile


            ' The length stored in the file replaces the character count that the NameInFile
            ' setter computed a few lines earlier.
            Me._NameLenght = br.ReadByte
            tmp6 = br.ReadBytes(1)
            Me._ServiceID_SID = br.ReadUInt16

            tmp7 = br.ReadBytes(20)

            Me._TransponderChannel2 = br.ReadByte
            tmp8 = br.ReadBytes(1)
            Me._Frequency = br.ReadUInt32
            tmp9 = br.ReadBytes(2)
            Me._OriginalNetworkID_ONID = br.ReadUInt16
            Me._TransportStreamID_TSID = br.ReadUInt16

            tmp10 = br.ReadBytes(20)
            Me._TransponderChannel3 = br.ReadByte
            tmp11 = br.ReadBytes(1)
            Me._Number2 = br.ReadUInt16
            tmp12 = br.ReadBytes(2)
            Me._TransponderChannel4 = br.ReadByte
            tmp13 = br.ReadBytes(1)
            Me._FavByte2 = br.ReadByte
            Me._SkeepLockByte = br.ReadByte
            Me._ServiceID_SID2 = br.ReadUInt16
            Me._SenderTyp = br.ReadByte

            Me._NameLenght2 = br.ReadByte

            _NonASCII2 = br.ReadBytes(1)
            ' Assigned directly to the field rather than through the setter, so the first name and
            ' DisplayName are left as decoded above.
            Me._NameInFile2 = Encoding.Unicode.GetString(Encoding.Convert(iso, uni, br.ReadBytes(39)))
            If _NonASCII2(0) > &H1F Then Me._NameInFile2 = Encoding.Unicode.GetString(Encoding.Convert(iso, uni, _NonASCII2)) & Me._NameInFile2

            tmp15 = br.ReadBytes(2)
            Me._AudioPid2 = br.ReadUInt16

            tmp16 = br.ReadBytes(8)

            br.Close()
            ms.Close()
            ms.Dispose()
        End Sub

        Public ReadOnly Property DataBlock() As Byte()
            Get
                Return _DataBlock
            End Get
        End Property

        ''' <summary>
        ''' The getter hides the radio flag: a stored &amp;H4005 on a radio channel reads as 5.
        ''' </summary>
        Public Property Number() As UInt16
            Get
                If Me.isRadio = True Then
                    Return _Number - &H4000
                End If
                Return _Number
            End Get
            Set(value As UInt16)
                ' Tests bit &H4000. _isRadio is only ever assigned here and only to True, so once
                ' a radio number has been seen the flag stays set.
                If value And &H4000 Then
                    Me._isRadio = True
                End If

                ' Both stored copies get the flag back for radio: setting 7 stores &H4007 in
                ' _Number and _Number2.
                If Me.isRadio = True Then
                    _Number = value Or &H4000
                    Me._Number2 = value Or &H4000
                Else
                    _Number = value
                    Me._Number2 = value
                End If
            End Set
        End Property

        Public ReadOnly Property Number2() As UInt16
            Get
                Return _Number2
            End Get
        End Property

        Public Property NameInFile() As String
            Get
                Return _NameInFile
            End Get
            Set(value As String)
                value = value.Replace(vbNullChar, "")


                Me._NameInFile = value
                Me._NameInFile2 = value
                ' DisplayName drops Chr(134) and Chr(135), the same codes &H86/&H87 that
                ' getShortName treats as brackets, plus Chr(5) and Chr(11).
                Me._DisplayName = value.Replace(Chr(134), "").Replace(Chr(135), "").Replace(Chr(5), "").Replace(Chr(11), "")
                Me._DisplayName2 = value.Replace(Chr(134), "").Replace(Chr(135), "").Replace(Chr(5), "").Replace(Chr(11), "")
                ' These are Unicode character counts. getDataToSave does not write them; it writes
                ' a length recomputed from the encoded ISO bytes.
                Me._NameLenght = value.Length
                Me._NameLenght2 = value.Length
            End Set
        End Property

        Public ReadOnly Property NameInFile2() As String
            Get
                Return _NameInFile2
            End Get
        End Property

        Dim _DisplayName As String
        Public ReadOnly Property DisplayName() As String
            Get
                Return _DisplayName
            End Get
        End Property

        Dim _DisplayName2 As String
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


        Public ReadOnly Property NameLenght2() As Byte
            Get
                Return _NameLenght2
            End Get
        End Property

        Dim _isRadio As Boolean
        Public ReadOnly Property isRadio As Boolean
            Get
                Return _isRadio
            End Get
        End Property

        ''' <summary>
        ''' Keeps the favourite bits in two layouts. FavByte uses bits 1, 2, 4 and 8
        ''' (ChannelFavoriten), and FavByte2 gets the same flags shifted up two places
        ''' (ChannelFavoriten2).
        ''' </summary>
        Public Property FavByte() As Byte
            Get
                Return _FavByte
            End Get
            Set(value As Byte)
                Me._FavByte = value

                ' Xor on a bit already known to be set clears it, so these four checks empty bits
                ' &H4 to &H20 of FavByte2 and leave its other bits alone.
                If (Me._FavByte2 And &H4) Then
                    Me._FavByte2 = Me._FavByte2 Xor &H4
                End If

                If (Me._FavByte2 And &H8) Then
                    Me._FavByte2 = Me._FavByte2 Xor &H8
                End If

                If (Me._FavByte2 And &H10) Then
                    Me._FavByte2 = Me._FavByte2 Xor &H10
                End If

                If (Me._FavByte2 And &H20) Then
                    Me._FavByte2 = Me._FavByte2 Xor &H20
                End If


                ' Copies each favourite bit two places higher: value 5 (A and C) sets &H4 and
                ' &H10, so FavByte2 gets &H14 plus whatever other bits it already had.
                If value And &H1 Then
                    Me._FavByte2 = Me._FavByte2 Or &H4
                End If

                If value And &H2 Then
                    Me._FavByte2 = Me._FavByte2 Or &H8
                End If

                If value And &H4 Then
                    Me._FavByte2 = Me._FavByte2 Or &H10
                End If

                If value And &H8 Then
                    Me._FavByte2 = Me._FavByte2 Or &H20
                End If
            End Set
        End Property


        Public ReadOnly Property FavByte2() As Byte
            Get
                Return _FavByte2
            End Get
        End Property

        Public Property SkeepLockByte() As Byte
            Get
                Return _SkeepLockByte
            End Get
            Set(value As Byte)
                Me._SkeepLockByte = value
            End Set
        End Property

        ''' <summary>
        ''' Bit values of SkeepLockByte; a channel may combine them, as in 3 for locked and skipped.
        ''' </summary>
        Public Enum ChannelSkipLockMode As Byte
            Lock = &H1
            Skip = &H2
            NotView = &H4
        End Enum


        Public ReadOnly Property Frequency() As UInt32
            Get
                Return _Frequency
            End Get
        End Property

        Public ReadOnly Property TransponderChannel As Byte
            Get
                Return _TransponderChannel
            End Get
        End Property

        Public ReadOnly Property TransponderChannel2 As Byte
            Get
                Return _TransponderChannel2
            End Get
        End Property

        Public ReadOnly Property TransponderChannel3 As Byte
            Get
                Return _TransponderChannel3
            End Get
        End Property

        Public ReadOnly Property TransponderChannel4 As Byte
            Get
                Return _TransponderChannel4
            End Get
        End Property


        Public ReadOnly Property ServiceID_SID() As UInt16
            Get
                Return _ServiceID_SID
            End Get
        End Property

        Public ReadOnly Property ServiceID_SID2() As UInt16
            Get
                Return _ServiceID_SID2
            End Get
        End Property


        Public ReadOnly Property OriginalNetworkID_ONID() As UInt16
            Get
                Return _OriginalNetworkID_ONID
            End Get
        End Property

        Public ReadOnly Property TransportStreamID_TSID() As UInt16
            Get
                Return _TransportStreamID_TSID
            End Get
        End Property

        Public ReadOnly Property SenderTyp() As Byte
            Get
                Return _SenderTyp
            End Get
        End Property

        Public ReadOnly Property AudioPid() As UInt16
            Get
                Return _AudioPid
            End Get
        End Property

        Public ReadOnly Property VideoPid() As UInt16
            Get
                Return _VideoPid
            End Get
        End Property

        Public ReadOnly Property AudioPid2() As UInt16
            Get
                Return _AudioPid2
            End Get
        End Property


        ''' <summary>
        ''' A Single copy of Frequency that exists only to format the frequency for the list view.
        ''' </summary>
        Private _FrequencyAnzeige As Single


        ''' <summary>
        ''' Hex dump of the original block, two upper-case digits per byte separated by spaces, such
        ''' as "0A FF 00".
        ''' </summary>
        Public Function getBlockData() As String
            Dim strData As String = ""
            For i As Integer = 0 To DataBlock.Length - 1
                strData &= DataBlock(i).ToString("X2") & " "
            Next
            Return strData.TrimEnd()
        End Function

        ''' <summary>
        ''' Same format applied to the rebuilt bytes, so it can be compared with getBlockData to see
        ''' what an edit changed.
        ''' </summary>
        Public Function getBlockDatatoSave() As String
            Dim strData As String = ""

            Dim bytes() As Byte = getDataToSave()

            For i As Integer = 0 To bytes.Length - 1
                strData &= bytes(i).ToString("X2") & " "
            Next
            Return strData.TrimEnd()
        End Function


        ''' <summary>
        ''' Field initializers run before the constructor body, so iso and uni already exist when
        ''' the constructor decodes the names.
        ''' </summary>
        Private iso As Encoding = Encoding.GetEncoding("iso-8859-5")
        Private uni As Encoding = Encoding.Unicode

        ''' <summary>
        ''' Writes the fields in exactly the order the constructor read them; the output is 192
        ''' bytes when the encoded name fits in the 39 bytes after the flag byte.
        ''' </summary>
        Public Function getDataToSave() As Byte()
            Dim bw As BinaryWriter
            Dim msNameString As New MemoryStream
            bw = New BinaryWriter(msNameString)
            bw.Write(Me.tmp1)
            bw.Write(Me.TransponderChannel)
            bw.Write(Me.tmp2)
            ' Number has the radio flag stripped, so it is added back here for radio channels: 7
            ' becomes &H4007.
            Dim shhh As Int16 = Me.Number Or &H4000
            If Me.isRadio Then bw.Write(shhh) Else bw.Write(Me.Number) ' Radio 
            bw.Write(Me.tmp3)
            bw.Write(Me.FavByte)
            bw.Write(Me.tmp4)
            bw.Write(Me.AudioPid)
            bw.Write(Me.VideoPid)
            bw.Write(Me.tmp5)

            ' ORs every encoded byte together; the result exceeds &H7F exactly when at least one
            ' byte has its high bit set.
            Dim UniOrAscii As Byte = 0
            Dim sUni() As Byte = Encoding.Unicode.GetBytes(Me.NameInFile)
            Dim sISO() As Byte = Encoding.Convert(uni, iso, sUni)

            Dim Len As Byte = sISO.Length

            Dim fillen As Integer = 39 - Len

            For i As Integer = 0 To Len - 1
                UniOrAscii = UniOrAscii Or sISO(i)
            Next

            ' Puts flag byte 1 in the first slot of the name field and counts it in the stored
            ' length, at the cost of one padding byte.
            If UniOrAscii > &H7F Then
                fillen -= 1
                bw.Write(CByte(1))
                Len += 1
            End If

            For i As Integer = 0 To sISO.Length - 1
                bw.Write(sISO(i))
            Next

            ' The loop from 0 to fillen writes fillen+1 zeros, which keeps the field at 40 bytes.
            ' Five plain bytes give 5 + 35 = 40; with the flag it is 1 + 5 + 34 = 40.
            For i As Integer = 0 To fillen
                bw.Write(CByte(0))
            Next

            ' Written into the slot that the constructor reads back as _NameLenght.
            bw.Write(Len)

            bw.Write(Me.tmp6)
            bw.Write(Me.ServiceID_SID)
            bw.Write(Me.tmp7)

            bw.Write(Me.TransponderChannel2)
            bw.Write(Me.tmp8)
            bw.Write(Me.Frequency)
            bw.Write(Me.tmp9)
            bw.Write(Me.OriginalNetworkID_ONID)
            bw.Write(Me.TransportStreamID_TSID)

            bw.Write(Me.tmp10)
            bw.Write(Me.TransponderChannel3)
            bw.Write(Me.tmp11)
            ' Number2 returns the raw stored value, which already carries the flag for radio;
            ' ORing it in again changes nothing.
            shhh = Me.Number2 Or &H4000
            If Me.isRadio Then bw.Write(shhh) Else bw.Write(Me.Number2) ' Radio
            bw.Write(Me.tmp12)
            bw.Write(Me.TransponderChannel4)
            bw.Write(Me.tmp13)
            bw.Write(Me.FavByte2)
            bw.Write(Me.SkeepLockByte)

            bw.Write(Me.ServiceID_SID2)
            bw.Write(Me.SenderTyp)

            ' The second name copy repeats the length, flag byte and padding of the first, so both
            ' name fields stay identical.
            bw.Write(Len)

            If UniOrAscii > &H7F Then bw.Write(CByte(1))

            For i As Integer = 0 To sISO.Length - 1
                bw.Write(sISO(i))
            Next

            For i As Integer = 0 To fillen
                bw.Write(CByte(0))
            Next


            bw.Write(Me.tmp15)
            bw.Write(Me.AudioPid2)
            bw.Write(Me.tmp16)

            Return msNameString.ToArray
        End Function

        ''' <summary>
        ''' The item's own text stays empty, so the added sub-items fall at indexes 1 to 14, the
        ''' indexes reloadListViewItem writes. Tag points back to this channel.
        ''' </summary>
        Public Function getListViewItem() As System.Windows.Forms.ListViewItem
            Dim lvi As New ListViewItem
            With lvi
                .SubItems.Add(Me.Number.ToString)
                .SubItems.Add(Me.DisplayName)
                .SubItems.Add(Me.getShortName)

                .SubItems.Add(Me.strFavoriten)
                .SubItems.Add(Me.strSkip)
                .SubItems.Add(Me.strLock)

                .SubItems.Add(Me.ServiceID_SID.ToString("x4"))

                .SubItems.Add(Me.VideoPid.ToString("x4"))
                .SubItems.Add(Me.AudioPid.ToString("x4"))

                .SubItems.Add(Me.TransportStreamID_TSID.ToString("x4"))
                ' Three network IDs get a fixed label; any other is shown as four lower-case hex
                ' digits.
                Select Case Me.OriginalNetworkID_ONID
                    Case 1
                        .SubItems.Add("Société Européenne des Satellites")
                    Case 133
                        .SubItems.Add("BetaTechnik")
                    Case 61441
                        .SubItems.Add("Deutsche Telekom")
                    Case Else
                        .SubItems.Add(Me.OriginalNetworkID_ONID.ToString("x4"))
                End Select

                _FrequencyAnzeige = Me.Frequency
                ' The "0 kHz" format rounds to a whole number and appends the unit, so 474000 is
                ' shown as "474000 kHz".
                .SubItems.Add(Me._FrequencyAnzeige.ToString("0 kHz"))

                Select Case Me.SenderTyp
                    Case 1
                        .SubItems.Add("TV")
                    Case 2
                        .SubItems.Add("Radio")
                    Case 12
                        .SubItems.Add("Daten/Test")
                    Case 25
                        .SubItems.Add("TV-HD")
                    Case 211
                        .SubItems.Add("Option")
                    Case Else
                        .SubItems.Add(Me.SenderTyp.ToString)
                End Select

                .SubItems.Add(Me.strNotView)


                .Tag = Me
                .ImageKey = If(Me.isRadio, "Radio", "TV")

            End With
            Return lvi
        End Function

        ''' <summary>
        ''' Expects an item built by getListViewItem, because it addresses sub-items 1 to 14 by
        ''' index.
        ''' </summary>
        Public Sub reloadListViewItem(lvw As ListViewItem)
            With lvw
                .SubItems(1).Text = Me.Number.ToString
                .SubItems(2).Text = Me.DisplayName
                .SubItems(3).Text = Me.getShortName


                .SubItems(4).Text = Me.strFavoriten
                .SubItems(5).Text = Me.strSkip
                .SubItems(6).Text = Me.strLock

                .SubItems(7).Text = Me.ServiceID_SID.ToString("x4")

                .SubItems(8).Text = Me.VideoPid.ToString("x4")
                .SubItems(9).Text = Me.AudioPid.ToString("x4")

                .SubItems(10).Text = Me.TransportStreamID_TSID.ToString("x4")
                Select Case Me.OriginalNetworkID_ONID
                    Case 1
                        .SubItems(11).Text = "Société Européenne des Satellites"
                    Case 133
                        .SubItems(11).Text = "BetaTechnik"
                    Case 61441
                        .SubItems(11).Text = "Deutsche Telekom"
                    Case Else
                        .SubItems(11).Text = Me.OriginalNetworkID_ONID.ToString("x4")
                End Select

                _FrequencyAnzeige = Me.Frequency
                .SubItems(12).Text = Me._FrequencyAnzeige.ToString("0 kHz")

                Select Case Me.SenderTyp
                    Case 1
                        .SubItems(13).Text = "TV"
                    Case 2
                        .SubItems(13).Text = "Radio"
                    Case 12
                        .SubItems(13).Text = "Daten/Test"
                    Case 25
                        .SubItems(13).Text = "TV-HD"
                    Case 211
                        .SubItems(13).Text = "Option"
                    Case Else
                        .SubItems(13).Text = Me.SenderTyp.ToString

                End Select
                .SubItems(14).Text = Me.strNotView
            End With
        End Sub

        Public Enum ChannelFavoriten As Byte
            A = &H1
            B = &H2
            C = &H4
            D = &H8
        End Enum

        Public Enum ChannelFavoriten2 As Byte
            A = &H4
            B = &H8
            C = &H10
            D = &H20
        End Enum

        ''' <summary>
        ''' Lists the set favourite groups in order A to D; FavByte 5 gives "AC", and 0 gives an
        ''' empty string.
        ''' </summary>
        Public ReadOnly Property strFavoriten() As String
            Get
                Return If(((Me.FavByte And 1) = 1), "A", "") & If(((Me.FavByte And 2) = 2), "B", "") & If(((Me.FavByte And 4) = 4), "C", "") & If(((Me.FavByte And 8) = 8), "D", "")
            End Get
        End Property

        ''' <summary>
        ''' Returns the resource string strYes when bit 2 of SkeepLockByte is set, and an empty
        ''' string otherwise; strLock and strNotView do the same for bits 1 and 4.
        ''' </summary>
        Public ReadOnly Property strSkip() As String
            Get
                If (Me.SkeepLockByte And 2) <> 2 Then Return ""
                Return My.Resources.strYes
            End Get
        End Property

        Public ReadOnly Property strLock() As String
            Get
                If (Me.SkeepLockByte And 1) <> 1 Then Return ""
                Return My.Resources.strYes
            End Get
        End Property

        Public ReadOnly Property strNotView() As String
            Get
                If (Me.SkeepLockByte And 4) <> 4 Then Return ""
                Return My.Resources.strYes
            End Get
        End Property

        ''' <summary>
        ''' Collects the characters between a &amp;H86 and a &amp;H87 marker, leaving out the
        ''' markers and null characters. For a name made of &amp;H86, "ARD", &amp;H87 and " Das
        ''' Erste", it returns "ARD". The flag changes after the test, so the opening marker itself
        ''' is never added.
        ''' </summary>
        Public Function getShortName() As String
            Dim shortname As String = String.Empty
            Dim inKlammer As Boolean = False
            For i As Integer = 0 To Me.NameInFile.Length - 1
                If inKlammer Then
                    If Asc(Me.NameInFile.Substring(i, 1)) <> &H86 AndAlso Asc(Me.NameInFile.Substring(i, 1)) <> &H87 AndAlso Asc(Me.NameInFile.Substring(i, 1)) <> 0 Then
                        shortname &= Me.NameInFile.Substring(i, 1)
                    End If
                End If

                If Asc(Me.NameInFile.Substring(i, 1)) = &H86 Then inKlammer = True
                If Asc(Me.NameInFile.Substring(i, 1)) = &H87 Then inKlammer = False

            Next
            Return shortname
        End Function

        ''' <summary>
        ''' Same bracket scan, applied to the second name copy.
        ''' </summary>
        Public Function getShortName2() As String
            Dim shortname As String = String.Empty
            Dim inKlammer As Boolean = False
            For i As Integer = 0 To Me.NameInFile2.Length - 1
                If inKlammer Then
                    If Asc(Me.NameInFile2.Substring(i, 1)) <> &H86 AndAlso Asc(Me.NameInFile2.Substring(i, 1)) <> &H87 AndAlso Asc(Me.NameInFile2.Substring(i, 1)) <> 0 Then
                        shortname &= Me.NameInFile2.Substring(i, 1)
                    End If
                End If

                If Asc(Me.NameInFile2.Substring(i, 1)) = &H86 Then inKlammer = True
                If Asc(Me.NameInFile2.Substring(i, 1)) = &H87 Then inKlammer = False

            Next
            Return shortname
        End Function

    End Class
End Namespace
