' Parses a 40-byte transponder record. IDs and frequency are copied as read, while two private
' setters derive public values from packed fields: the symbol rate from a word whose top bit is
' set aside, and the satellite ID from a doubled byte. SatelitteID's setter keeps that doubled
' form in step, but nothing writes the fields back into DataBlock.
Namespace bribelix.LGTV.Channels
    Public Class Transponder

        Private _DataBlock As Byte()
        Public Sub New(Data As Byte())
            _DataBlock = Data

            ' Layout: 10 unknown bytes, ID at offset 10, Frequence at 12, 4 unknown, NID at 18,
            ' TID at 20, 3 unknown, the packed symbol-rate word at 25, 9 unknown, the doubled
            ' satellite ID at 36 and 3 unknown. UInt16 values are read little-endian.
            Dim stream As New System.IO.MemoryStream(_DataBlock)
            Dim readerBin As New System.IO.BinaryReader(stream)
            readerBin.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            tmp1 = readerBin.ReadBytes(10)
            Me._ID = readerBin.ReadUInt16
            Me._Frequence = readerBin.ReadUInt16
            Me.tmp2 = readerBin.ReadBytes(4)
            Me._NID = readerBin.ReadUInt16
            Me._TID = readerBin.ReadUInt16
            Me.tmp3 = readerBin.ReadBytes(3)
            Me.Symbolrate_Polarisation = readerBin.ReadUInt16
            Me.tmp4 = readerBin.ReadBytes(9)
            Me.SatelitteIDInFile = readerBin.ReadByte
            Me.tmp5 = readerBin.ReadBytes(3)

            readerBin.Close()
            stream.Close()
            stream.Dispose()


        End Sub
        Public ReadOnly Property DataBlock As Byte()
            Get
                Return _DataBlock
            End Get
        End Property
        Private tmp1 As Byte()
        Private _ID As UInt16
        Public Property ID As UInt16
            Get
                Return _ID
            End Get
            Set(ByVal Value As UInt16)
                _ID = Value
            End Set
        End Property

        Private _Frequence As UInt16
        Public Property Frequence As UInt16
            Get
                Return _Frequence
            End Get
            Set(ByVal Value As UInt16)
                _Frequence = Value
            End Set
        End Property
        Private tmp2 As Byte()

        Private _NID As UInt16
        Public Property NID As UInt16
            Get
                Return _NID
            End Get
            Set(ByVal Value As UInt16)
                _NID = Value
            End Set
        End Property

        Private _TID As UInt16
        Public Property TID As UInt16
            Get
                Return _TID
            End Get
            Set(ByVal Value As UInt16)
                _TID = Value
            End Set
        End Property
        Private tmp3 As Byte()
        Private _Symbolrate_Polarisation As UInt16
        Private Property Symbolrate_Polarisation As UInt16
            Get
                Return _Symbolrate_Polarisation
            End Get
            Set(ByVal val As UInt16)
                _Symbolrate_Polarisation = val
                'memo: &H8000 is the polarisation value
                If (val And &H8000) = &H8000 Then
                    ' Clearing the top bit leaves at most 32767, so the doubled rate is at most
                    ' 65534 and fits a UInt16 in both branches. For example, raw 0xB5B6 clears to
                    ' 13750 and gives 27500.
                    _Symbolrate = CType(val Xor &H8000, UInt16) * 2
                Else
                    _Symbolrate = val * 2
                End If

            End Set
        End Property
        Private tmp4 As Byte()
        Private _Symbolrate As UInt16
        Public Property Symbolrate As UInt16
            Get
                Return _Symbolrate
            End Get
            Set(ByVal Value As UInt16)
                ' Setting Symbolrate changes only this value; the packed word and its top bit stay
                ' as read.
                _Symbolrate = Value
            End Set
        End Property
        Private _SatelitteIDInFile As Byte

        Private Property SatelitteIDInFile As Byte
            Get
                Return _SatelitteIDInFile
            End Get
            Set(ByVal val As Byte)
                _SatelitteIDInFile = val
                ' "/" divides as floating point and CType rounds half to even, so 6 gives 3, 5
                ' (2.5) gives 2 and 7 (3.5) gives 4.
                _SatelitteID = CType(val / 2, Byte)
            End Set
        End Property
        Private tmp5 As Byte()


        Private _SatelitteID As Byte
        Public Property SatelitteID As Byte
            Get
                Return _SatelitteID
            End Get
            Set(ByVal Value As Byte)
                _SatelitteID = Value
                ' This keeps the file form at twice the ID. For an ID above 127, the doubled value
                ' does not fit a Byte.
                _SatelitteIDInFile = CType(Value * 2, Byte)
            End Set
        End Property


        Public Function getBlockData() As String
            Dim res As String = ""
            ' This builds the same hex dump as the other record classes, over the bytes given to
            ' the constructor.
            For i = 0 To DataBlock.Length - 1
                res &= DataBlock(i).ToString("X2") & " "
            Next
            Return res.TrimEnd
        End Function

    End Class
End Namespace
