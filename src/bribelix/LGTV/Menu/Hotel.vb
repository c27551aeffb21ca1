' Parses the hotel-mode settings block into properties and can serialize them back. The
' constructor fills the auto-properties' backing fields in record order, and getDataToSave writes
' the same fields in the same order, reusing the unknown bytes as read. A block read and saved
' unchanged therefore comes back as its first 29 bytes. The four-digit hotel code is held both as
' four digit bytes and as an Integer, and each setter derives the other. DataBlock is never
' rebuilt from the properties, so getBlockData shows the input bytes or whatever was later
' assigned to DataBlock.
Namespace bribelix.LGTV.Menu
    Public Class Hotel
        Private _DataBlock As Byte()
        Public Sub New(Data As Byte())
            _DataBlock = Data

            Dim stream As New System.IO.MemoryStream(_DataBlock)
            Dim readerBin As New System.IO.BinaryReader(stream)
            readerBin.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            ' Layout: 13 single-byte settings at offsets 0 to 12, Programme as a little-endian
            ' UInt16 at 13, single bytes at 15 to 24 with unknown ones at 18, 20, 23 and 24, and
            ' the code digits at 25 to 28. A byte that matches no enum member is still stored as
            ' is in the enum-typed property.
            _HotelModeOperation = readerBin.ReadByte
            _PowerOnStatus = readerBin.ReadByte
            _SetupMenuDisplay = readerBin.ReadByte
            _ProgramChange = readerBin.ReadByte
            _InputSourceChange = readerBin.ReadByte
            _MenuDisplay = readerBin.ReadByte
            _OSDDisplay = readerBin.ReadByte
            _LGIROperation = readerBin.ReadByte
            _LocalKeyOperation = readerBin.ReadByte
            _MaxVolume = readerBin.ReadByte
            _DTVChannelUpdate = readerBin.ReadByte
            _PowerOnDefault = readerBin.ReadByte
            _InputSource = readerBin.ReadByte
            _Programme = readerBin.ReadUInt16
            _Volume = readerBin.ReadByte
            _AVSetting = readerBin.ReadByte
            _RadioVideoBlank = readerBin.ReadByte
            tmp1 = readerBin.ReadBytes(1)
            _StartPrNo = readerBin.ReadByte
            tmp2 = readerBin.ReadBytes(1)
            _NoOfPr = readerBin.ReadByte
            _RadioNameDisplay = readerBin.ReadByte
            tmp3 = readerBin.ReadBytes(2)
            ' This goes through the private setter so HotelModeCode is derived as well. A block
            ' shorter than 29 bytes leaves fewer than four bytes here, and the setter's indexing
            ' then fails.
            HotelModeCodeInFile = readerBin.ReadBytes(4)

            readerBin.Close()
            stream.Close()
            stream.Dispose()
        End Sub
        Public Property DataBlock As Byte()
            Get
                Return _DataBlock
            End Get
            Set(value As Byte())
                _DataBlock = value
            End Set
        End Property

        Public Property HotelModeOperation As Byte

        ''' <summary>
        ''' Each member's value equals the stored byte, so the Byte casts in getDataToSave write the
        ''' original value back.
        ''' </summary>
        Public Enum ePowerOnStatus As Byte
            LSD = &H0
            STD = &H1
            PWR = &H2
        End Enum
        Public Property PowerOnStatus As Hotel.ePowerOnStatus
        Public Property SetupMenuDisplay As Byte
        Public Property ProgramChange As Byte
        Public Property InputSourceChange As Byte
        Public Property MenuDisplay As Byte
        Public Property OSDDisplay As Byte
        Public Property LGIROperation As Byte
        Public Property LocalKeyOperation As Byte
        Public Property MaxVolume As Byte


        Public Enum eDTVChannelUpdate As Byte
            Manual = &H0
            Auto = &H1
        End Enum
        Public Property DTVChannelUpdate As Hotel.eDTVChannelUpdate
        Public Property PowerOnDefault As Byte
        Public Enum eInputSource As Byte
            Off = &H0
            DTV = &H2
            Radio = &H3
            SDTV = &H7
            S_Radio = &H8
            AV1 = &H9
            HDMI1 = &H10
            HDMI2 = &H11
            HDMI3 = &H12
            HDMI4 = &H13
            AV2 = &HA
            AV3 = &HB
            Component = &HC
            RGB = &HF
        End Enum
        Public Property InputSource As Hotel.eInputSource
        Public Property Programme As UInt16
        Public Property Volume As Byte
        Public Property AVSetting As Byte
        Public Property RadioVideoBlank As Byte
        Private tmp1 As Byte()
        Public Property StartPrNo As Byte

        Private tmp2 As Byte()
        Public Property NoOfPr As Byte
        Public Property RadioNameDisplay As Byte
        Private tmp3 As Byte()
        Private _HotelModeCodeInFile As Byte()
        Private Property HotelModeCodeInFile As Byte()
            Get
                Return _HotelModeCodeInFile
            End Get
            Set(value As Byte())
                _HotelModeCodeInFile = value
                ' Each byte becomes its decimal text, and the four texts are joined and parsed.
                ' For example, bytes 0, 0, 1, 2 give "0012", which is 12.
                _HotelModeCode = CType(value(0).ToString & value(1).ToString & _
                                       value(2).ToString & value(3).ToString, _
                                       Integer)
            End Set
        End Property
        Private _HotelModeCode As Integer
        Public Property HotelModeCode As Integer
            Get
                Return _HotelModeCode
            End Get
            Set(value As Integer)
                _HotelModeCode = value
                Dim i As Integer = 0
                Do
                    ' ToString("0000") pads to four digits, and each digit overwrites one byte of
                    ' the existing array in place. For example, 12 gives "0012" and bytes 0, 0, 1,
                    ' 2. Values from 0 to 9999 round-trip; for 12345 only the first four digits,
                    ' 1, 2, 3, 4, are stored.
                    _HotelModeCodeInFile(i) = CType(value.ToString("0000").Substring(i, 1), Byte)
                    i += 1
                Loop Until i > 3
            End Set
        End Property

        ''' <summary>
        ''' Single-byte properties go through Write(Byte) and Programme through Write(UInt16), so
        ''' each field takes the width it was read with. The result is a new array, and DataBlock is
        ''' left as it was.
        ''' </summary>
        Public Function getDataToSave() As Byte()
            Dim stream As New System.IO.MemoryStream
            Dim writerBin As New System.IO.BinaryWriter(stream)
            writerBin.Write(HotelModeOperation)
            writerBin.Write(CType(PowerOnStatus, Byte))
            writerBin.Write(SetupMenuDisplay)
            writerBin.Write(ProgramChange)
            writerBin.Write(InputSourceChange)
            writerBin.Write(MenuDisplay)
            writerBin.Write(OSDDisplay)
            writerBin.Write(LGIROperation)
            writerBin.Write(LocalKeyOperation)
            writerBin.Write(MaxVolume)
            writerBin.Write(CType(DTVChannelUpdate, Byte))
            writerBin.Write(PowerOnDefault)
            writerBin.Write(CType(InputSource, Byte))
            writerBin.Write(Programme)
            writerBin.Write(Volume)
            writerBin.Write(AVSetting)
            writerBin.Write(RadioVideoBlank)
            writerBin.Write(tmp1)
            writerBin.Write(StartPrNo)
            writerBin.Write(tmp2)
            writerBin.Write(NoOfPr)
            writerBin.Write(RadioNameDisplay)
            writerBin.Write(tmp3)
            writerBin.Write(HotelModeCodeInFile)

            Return stream.ToArray()
        End Function

        Public Function getBlockData() As String
            Dim res As String = ""
            ' This builds the same hex dump as the channel record classes, over whatever DataBlock
            ' currently holds.
            For i = 0 To DataBlock.Length - 1
                res &= DataBlock(i).ToString("X2") & " "
            Next
            Return res.TrimEnd
        End Function
    End Class
End Namespace
