' Parses one LNB record from a byte block into properties and keeps the block for a hex dump. The
' constructor reads every field once, in record order, with a BinaryReader. The setters change
' only the parsed values, so DataBlock and getBlockData keep showing the bytes first passed in.
Namespace bribelix.LGTV.Channels
    Public Class LNB
        Private _DataBlock As Byte()
        Public Sub New(Data As Byte())
            _DataBlock = Data

            ' Layout: 12 unknown bytes, SettingID at offset 12, 3 unknown, SatelitteID at 16, 3
            ' unknown, a 12-byte name at 20, LOF1 at 32, 2 unknown, LOF2 at 36 and 6 unknown, 44
            ' bytes in all. A block shorter than 38 bytes makes a ReadUInt16 throw
            ' EndOfStreamException.
            Dim stream As New System.IO.MemoryStream(_DataBlock)
            Dim readerBin As New System.IO.BinaryReader(stream)
            readerBin.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            _tmp1 = readerBin.ReadBytes(12)
            _SettingID = readerBin.ReadByte
            _tmp2 = readerBin.ReadBytes(3)
            _SatelitteID = readerBin.ReadByte
            _tmp3 = readerBin.ReadBytes(3)
            ' Read in code page 1252, the one that Chr and Asc use.
            _LNBFrequenceName = System.Text.Encoding.GetEncoding(1252).GetString(readerBin.ReadBytes(12))
            ' The field is assigned directly, not through the setter, so the zero padding has to
            ' be stripped here.
            _LNBFrequenceName = LNBFrequenceName.Replace(vbNullChar, "")
            ' BinaryReader reads little-endian, so bytes 10 27 give 0x2710, which is 10000.
            _LOF1 = readerBin.ReadUInt16
            _tmp4 = readerBin.ReadBytes(2)
            _LOF2 = readerBin.ReadUInt16
            tmp5 = readerBin.ReadBytes(6)

            readerBin.Close()
            stream.Close()
            stream.Dispose()
        End Sub

        Public ReadOnly Property DataBlock As Byte()
            Get
                Return _DataBlock
            End Get
        End Property
        Private _tmp1 As Byte()
        Private _SettingID As Byte
        Public Property SettingID() As Byte
            Get
                Return _SettingID
            End Get
            Set(ByVal Value As Byte)
                _SettingID = Value
            End Set
        End Property
        Private _tmp2 As Byte()
        Private _SatelitteID As Byte
        Public Property SatelitteID() As Byte
            Get
                Return _SatelitteID
            End Get
            Set(ByVal Value As Byte)
                _SatelitteID = Value
            End Set
        End Property
        Private _tmp3 As Byte()
        Private _LNBFrequenceName As String
        Public Property LNBFrequenceName() As String
            Get
                Return _LNBFrequenceName
            End Get
            Set(ByVal Value As String)
                _LNBFrequenceName = Value.Replace(vbNullChar, "")
            End Set
        End Property
        Private _LOF1 As UShort
        Public Property LOF1() As UShort
            Get
                Return _LOF1
            End Get
            Set(ByVal Value As UShort)
                _LOF1 = Value
            End Set
        End Property
        Private _tmp4 As Byte()
        Private _LOF2 As UShort
        Public Property LOF2() As UShort
            Get
                Return _LOF2
            End Get
            Set(ByVal Value As UShort)
                _LOF2 = Value
            End Set
        End Property
        Private tmp5 As Byte()

        ''' <summary>
        ''' Each byte becomes two upper-case hex digits followed by a space, and the last space is
        ''' trimmed, e.g. 0A FF 3C. An empty block gives an empty string.
        ''' </summary>
        Public Function getBlockData() As String
            Dim res As String = ""
            For i = 0 To DataBlock.Length - 1
                res &= DataBlock(i).ToString("X2") & " "
            Next
            Return res.TrimEnd
        End Function
    End Class
End Namespace
