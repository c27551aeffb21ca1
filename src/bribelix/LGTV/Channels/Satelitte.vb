' Parses a satellite record and builds a readable orbital position from it. The 32-byte name comes
' first, then two bytes that the private setters turn into the Position string, then ten bytes
' that are kept but not interpreted. Position is derived only while reading; setting it later
' changes the string alone and leaves DataBlock untouched.
Namespace bribelix.LGTV.Channels
    Public Class Satelitte
        Private _DataBlock As Byte()
        Public Sub New(Data As Byte())
            _DataBlock = Data

            Dim stream As New System.IO.MemoryStream(_DataBlock)
            Dim readerBin As New System.IO.BinaryReader(stream)
            ' The two position bytes must be read in this order. PositionInFile's setter starts
            ' _Position afresh and Position2InFile's setter appends to it, so the reverse order
            ' would lose the second part.
            readerBin.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            ' Name's setter strips the zero padding; names are read in code page 1252, like Chr and Asc.
            Me.Name = System.Text.Encoding.GetEncoding(1252).GetString(readerBin.ReadBytes(32))
            Me.PositionInFile = readerBin.ReadByte
            Me.Position2InFile = readerBin.ReadByte
            tmp1 = readerBin.ReadBytes(10) 'I DON'T KNOW ABOUT THE LAST TEN BYTES                

            readerBin.Close()
            stream.Close()
            stream.Dispose()


        End Sub
        Public ReadOnly Property DataBlock As Byte()
            Get
                Return _DataBlock
            End Get
        End Property

        Public Property Name As String
            Get
                Return _Name
            End Get
            Set(ByVal Val As String)
                ' A Nothing value throws NullReferenceException here.
                _Name = Val.Replace(vbNullChar, "")
            End Set
        End Property
        Private _Name As String

        Private _PositionInFile As Byte
        Private Property PositionInFile As Byte
            Get
                Return _PositionInFile
            End Get
            Set(ByVal val As Byte)
                _PositionInFile = val
                ' This pads to at least two digits: 5 gives "05" and 130 gives "130".
                _Position = val.ToString("00")
            End Set
        End Property

        Private _Position2InFile As Byte
        Private Property Position2InFile As Byte
            Get
                Return _Position2InFile
            End Get
            Set(ByVal val As Byte)
                _Position2InFile = val
                ' Bit 0x10 picks the direction and is removed from the number. With a first byte
                ' of 19, 0x15 gives "19,5 " followed by strSatPositionOst, and 3 gives "19,3 "
                ' followed by strSatPositionWest.
                If (val And &H10) <> 0 Then
                    _Position &= "," & (val - &H10) & " " & My.Resources.strSatPositionOst
                Else
                    _Position &= "," & (val) & " " & My.Resources.strSatPositionWest
                End If


            End Set
        End Property
        Private tmp1 As Byte()

        Private _Position As String
        Public Property Position As String
            Get
                Return _Position
            End Get
            Set(ByVal Value As String)
                _Position = Value
            End Set
        End Property

        Public Function getBlockData() As String
            Dim res As String = ""
            ' This builds the same hex dump as LNB.getBlockData, over the bytes given to the
            ' constructor.
            For i = 0 To DataBlock.Length - 1
                res &= DataBlock(i).ToString("X2") & " "
            Next
            Return res.TrimEnd
        End Function
    End Class
End Namespace
