' Keeps a lock-settings block and parses only its first byte, as SystemLock. Setting SystemLock or
' DataBlock changes only that member: the value is not written into the block, and a new block is
' not reparsed.
Namespace bribelix.LGTV.Menu
    Public Class Lock
        Public Const SystemLockOffset As Integer = &HB0
        Public Const OldReleaseOffset As Integer = &HB1
        Public Const SystemPinCodeOffset As Integer = &HB2
        Public Const SystemLockInputSourceOffset As Integer = &HC8
        Private _DataBlock As Byte()
        Public Sub New(Data As Byte())
            _DataBlock = Data
            Dim stream As New System.IO.MemoryStream(_DataBlock)
            Dim readerBin As New System.IO.BinaryReader(stream)
            readerBin.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            ' An empty block makes ReadByte throw EndOfStreamException.
            _SystemLock = readerBin.ReadByte()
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

        Private _SystemLock As Byte
        Public Property SystemLock As Byte
            Get
                Return _SystemLock
            End Get
            Set(ByVal Value As Byte)
                _SystemLock = Value
            End Set
        End Property

    End Class
End Namespace
