' Turns one 72-byte channel record into fields that can be edited, and rebuilds the record in
' getDataToSave using the same field order. The constructor hands the block to DataReadIN, which
' also decides isInvisibleChannel. getListViewItem then uses that flag and isDeadChannel to decide
' which rows to build, and reloadListViewItem rewrites the sub-items getListViewItem created, by
' index. Radio channels carry bit &H4000 in the stored number; Number hides it on read and
' getDataToSave restores it.
Imports System.IO

Namespace bribelix.LGTV.Channels

    Public Class DVBS_Channel

        Private _DataBlock() As Byte
        Private tmp01() As Byte
        Private _TransponderID As UInt16

        Private _Number As UInt16
        '					Nummer / Radio-Nummer
        Private _LG_ChaosNumber As UInt16
        Private _TransponderID2 As UInt16
        ''' <summary>
        ''' Favourite groups use bits &amp;H4 to &amp;H20, matching ChannelFavoriten and
        ''' strFavoriten.
        ''' </summary>
        Private _FavByte As Byte '					Favoriten-Byte
        '					1) Lock Ja = 1
        '					3) Lock Skip = 2
        Private _SkeepLockByte As Byte
        Private _ServiceID As UInt16 '					Service-ID
        Private tmp04() As Byte
        Private _NameLenght As Byte
        Private _NameInFile As String
        Private _VideoPid As UInt16
        Private _AudioPid As UInt16
        Public tmp05() As Byte
        Private _ShortName As String


        Public Sub New(Data() As Byte)
            'Die original Datenblock
            _DataBlock = Data
            DataReadIN(DataBlock)
        End Sub

        ''' <summary>
        ''' Reads from _DataBlock rather than from its parameter. The layout is 72 bytes with
        ''' little-endian 16-bit values, and getDataToSave writes it in the same order.
        ''' </summary>
        Private Sub DataReadIN(Data() As Byte)
            Dim br As System.IO.BinaryReader
            Dim ms As New System.IO.MemoryStream(Me._DataBlock)
            br = New BinaryReader(ms)
            br.BaseStream.Seek(0, SeekOrigin.Begin)
            Me.tmp01 = br.ReadBytes(6)
            Me._TransponderID = br.ReadUInt16
            ' The setter sets _isRadio from bit &H4000 and records the raw value in NumberInFile.
            Me.Number = br.ReadUInt16
            Me._LG_ChaosNumber = br.ReadUInt16
            Me._TransponderID2 = br.ReadUInt16
            Me._FavByte = br.ReadByte
            Me._SkeepLockByte = br.ReadByte
            Me._ServiceID = br.ReadUInt16

            Me.tmp04 = br.ReadBytes(1)

            Me._NameLenght = br.ReadByte
            ' Decodes 40 bytes with code page 1252. The setter strips nulls and sets NameLenght to
            ' the remaining character count, replacing the length byte read just before.
            Me.NameInFile = System.Text.Encoding.GetEncoding(1252).GetString(br.ReadBytes(40))
            Me._VideoPid = br.ReadUInt16
            Me._AudioPid = br.ReadUInt16
            Me.tmp05 = br.ReadBytes(8)

            br.Close()
            ms.Close()
            ms.Dispose()

            ' A record is treated as invisible when its first two bytes are FF FF or when the
            ' InVisible bit (&H4) of SkeepLockByte is set.
            If Me.getBlockData.StartsWith("FF FF") OrElse (Me.SkeepLockByte And ChannelSkipLockMode.InVisible) = ChannelSkipLockMode.InVisible Then
                Me.isInvisibleChannel = True
            Else
                Me.isInvisibleChannel = False
            End If
        End Sub


        Public ReadOnly Property DataBlock() As Byte()
            Get
                Return _DataBlock
            End Get
        End Property

        Public Property TransponderID() As UInt16
            Get
                Return _TransponderID
            End Get
            Set(value As UInt16)
                Me._TransponderID = value
            End Set
        End Property

        Public Property TransponderID2() As UInt16
            Get
                Return Me._TransponderID2
            End Get
            Set(value As UInt16)
                Me._TransponderID2 = value
            End Set
        End Property


        ''' <summary>
        ''' Same radio handling as the flag logic above: a stored &amp;H4005 reads as 5, and
        ''' _isRadio, once True, is never cleared here.
        ''' </summary>
        Public Property Number() As UInt16
            Get
                If Me.isRadio = True Then
                    Return _Number - &H4000
                End If
                Return _Number
            End Get
            Set(value As UInt16)
                If value And &H4000 Then
                    Me._isRadio = True
                End If

                If Me.isRadio = True Then
                    _Number = value Or &H4000
                Else
                    _Number = value
                End If

                ' Keeps the stored form including the flag, so setting 5 on a radio channel gives
                ' NumberInFile &H4005.
                Me._NumberInFile = Me._Number
            End Set
        End Property

        Dim _NumberInFile As UInt16
        Public ReadOnly Property NumberInFile() As UInt16
            Get
                Return _NumberInFile
            End Get
        End Property


        Public Property LG_ChaosNumber() As UInt16
            Get
                Return Me._LG_ChaosNumber
            End Get
            Set(value As UInt16)
                Me._LG_ChaosNumber = value
            End Set
        End Property

        Public Property FavByte() As Byte
            Get
                Return _FavByte
            End Get
            Set(value As Byte)
                Me._FavByte = value
            End Set
        End Property

        Public Property SkeepLockByte() As Byte
            Get
                Return _SkeepLockByte
            End Get
            Set(value As Byte)
                Me._SkeepLockByte = value
            End Set
        End Property

        Public Property ServiceID() As UInt16
            Get
                Return _ServiceID
            End Get
            Set(value As UInt16)
                Me._ServiceID = value
            End Set
        End Property

        Public Property NameLenght() As Byte
            Get
                Return _NameLenght
            End Get
            Set(value As Byte)
                Me._NameLenght = value
            End Set
        End Property

        Public Property NameInFile() As String
            Get
                Return _NameInFile
            End Get
            Set(value As String)
                value = value.Replace(vbNullChar, "")
                Me._NameInFile = value
                Me._DisplayName = value.Replace(Chr(134), "").Replace(Chr(135), "").Replace(Chr(5), "").Replace(Chr(11), "")
                ' A character count, and getDataToSave writes this same value as the name length.
                Me._NameLenght = value.Length
            End Set
        End Property

        Dim _DisplayName As String
        Public ReadOnly Property DisplayName() As String
            Get
                Return _DisplayName
            End Get
        End Property

        Public Property VideoPid() As UInt16
            Get
                Return _VideoPid
            End Get
            Set(value As UInt16)
                Me._VideoPid = value
            End Set
        End Property

        Public Property AudioPid() As UInt16
            Get
                Return _AudioPid
            End Get
            Set(value As UInt16)
                Me._AudioPid = value
            End Set
        End Property

        Dim _isRadio As Boolean
        Public ReadOnly Property isRadio As Boolean
            Get
                Return _isRadio
            End Get
        End Property

        ''' <summary>
        ''' An auto-property that starts False. When it is True, getDataToSave writes the original
        ''' block unchanged, and getListViewItem skips the channel unless asked to include it.
        ''' </summary>
        Public Property isDeadChannel As Boolean

        Public Property isInvisibleChannel As Boolean

        Public Enum ChannelFavoriten As Byte
            A = &H4
            B = &H8
            C = &H10
            D = &H20
        End Enum

        Public Enum ChannelSkipLockMode As Byte
            Lock = &H1
            Skip = &H2
            InVisible = &H4
        End Enum


        Public Function getBlockData() As String
            Dim strData As String = ""
            For i As Integer = 0 To DataBlock.Length - 1
                strData &= DataBlock(i).ToString("X2") & " "
            Next
            Return strData.TrimEnd()
        End Function

        Public Function getBlockDatatoSave() As String
            Dim strData As String = ""

            Dim bytes() As Byte = getDataToSave()

            For i As Integer = 0 To bytes.Length - 1
                strData &= bytes(i).ToString("X2") & " "
            Next
            Return strData.TrimEnd()
        End Function


        ''' <summary>
        ''' Returns Nothing for filtered-out channels. By default only visible, non-dead channels
        ''' get a row. OnlyInvisibleChannels returns only invisible ones, and dead ones still need
        ''' InkludeDeadChannels.
        ''' </summary>
        Public Function getListViewItem(Optional InkludeInvisibleChannels As Boolean = False,
                                    Optional InkludeDeadChannels As Boolean = False,
                                    Optional OnlyInvisibleChannels As Boolean = False) As System.Windows.Forms.ListViewItem

            ' Asking for only invisible channels implies including them; otherwise the test below
            ' would reject every one of them.
            If OnlyInvisibleChannels Then InkludeInvisibleChannels = True

            If InkludeInvisibleChannels = False AndAlso Me.isInvisibleChannel Then
                Return Nothing
            End If

            If InkludeDeadChannels = False AndAlso Me.isDeadChannel Then Return Nothing

            ' The item's own text stays empty, so sub-items land at indexes 1 to 9, the indexes
            ' reloadListViewItem writes.
            Dim lvi As New ListViewItem
            With lvi
                .SubItems.Add(Me.Number.ToString)
                .SubItems.Add(Me.DisplayName)
                .SubItems.Add(Me.getShortName)

                .SubItems.Add(Me.strFavoriten)
                .SubItems.Add(Me.strSkip)
                .SubItems.Add(Me.strLock)

                .SubItems.Add(Me.ServiceID.ToString)

                .SubItems.Add(Me.VideoPid.ToString)
                .SubItems.Add(Me.AudioPid.ToString)


                .Tag = Me
                .ImageKey = If(Me.isRadio, "Radio", "TV")

            End With
            If OnlyInvisibleChannels Then
                If Me.isInvisibleChannel Then
                    Return lvi
                Else
                    Return Nothing
                End If
            Else
                Return lvi
            End If

        End Function

        Public Sub reloadListViewItem(lvw As ListViewItem)
            With lvw
                .SubItems(1).Text = Me.Number.ToString
                .SubItems(2).Text = Me.DisplayName
                .SubItems(3).Text = Me.getShortName


                .SubItems(4).Text = Me.strFavoriten
                .SubItems(5).Text = Me.strSkip
                .SubItems(6).Text = Me.strLock

                .SubItems(7).Text = Me.ServiceID.ToString

                .SubItems(8).Text = Me.VideoPid.ToString
                .SubItems(9).Text = Me.AudioPid.ToString

            End With
        End Sub

        ''' <summary>
        ''' Reads the same bits as ChannelFavoriten: FavByte &amp;H14 gives "AC".
        ''' </summary>
        Public ReadOnly Property strFavoriten() As String
            Get
                Return If((FavByte And &H4) = &H4, "A", "") & If((FavByte And &H8) = &H8, "B", "") &
                    If((FavByte And &H10) = &H10, "C", "") & If((FavByte And &H20) = &H20, "D", "")
            End Get
        End Property

        Public ReadOnly Property strSkip() As String
            Get
                If (SkeepLockByte And &H2) <> &H2 Then Return ""
                Return My.Resources.strYes
            End Get
        End Property

        Public ReadOnly Property strLock() As String
            Get
                If (SkeepLockByte And &H1) <> &H1 Then Return ""
                Return My.Resources.strYes
            End Get
        End Property

        ''' <summary>
        ''' Not used by either list view method; it returns strYes when bit &amp;H4 is set, the bit
        ''' DataReadIN also uses to mark invisible channels.
        ''' </summary>
        Public ReadOnly Property strInvisible() As String
            Get
                If (SkeepLockByte And &H4) <> &H4 Then Return ""
                Return My.Resources.strYes
            End Get
        End Property

        Public Function getDataToSave() As Byte()
            Dim bw As BinaryWriter
            Dim msNameString As New MemoryStream
            bw = New BinaryWriter(msNameString)

            If Me.isDeadChannel Then
                bw.Write(Me.DataBlock)
            Else
                bw.Write(Me.tmp01)
                bw.Write(Me.TransponderID)
                ' Number has the flag stripped, so it is added back for radio channels: 12 becomes
                ' &H400C.
                Dim RadioNumber As UInt16 = Me.Number Or &H4000
                If Me.isRadio Then bw.Write(RadioNumber) Else bw.Write(Me.Number) ' Radio
                bw.Write(Convert.ToUInt16(0)) ' LG-Chaos
                bw.Write(Me.TransponderID2)
                bw.Write(Me.FavByte)
                bw.Write(Me.SkeepLockByte)
                bw.Write(Me.ServiceID)
                bw.Write(Me.tmp04)

                bw.Write(Me.NameLenght)

                ' Writes each character as the byte Asc gives for it, the reverse of the code-page
                ' decoding in DataReadIN.
                For i As Integer = 0 To Me.NameInFile.Length - 1
                    bw.Write(Convert.ToByte(Asc(Me.NameInFile.Substring(i, 1))))
                Next
                ' Pads with 40 minus the name length zeros, so a 10-character name is followed by
                ' 30 zeros and the field stays 40 bytes.
                For i As Integer = 0 To 39 - Me.NameInFile.Length
                    bw.Write(CByte(0))
                Next

                bw.Write(Me.VideoPid)
                bw.Write(Me.AudioPid)
                bw.Write(Me.tmp05)
            End If
            Return msNameString.ToArray
        End Function

        ''' <summary>
        ''' Returns the characters between a &amp;H86 marker and a &amp;H87 marker, without the
        ''' markers and null characters; a name with no &amp;H86 gives an empty string.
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


    End Class

End Namespace
