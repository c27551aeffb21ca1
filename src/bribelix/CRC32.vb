' Computes a CRC-32 style checksum of a stream: the constructor fills a lookup table from a
' right-shifting (reflected) polynomial, and GetCrc32 reads the stream in chunks from its current
' position and folds each byte through that table. GetCrc32 only reads the table, so one instance
' serves many streams.
Imports System.IO

Namespace bribelix
Public Class CRC32

    Dim crc32Table() As Integer
    Const BUFFER_SIZE As Integer = 1024
    '----------------------------------------------------------------------------
    ' Returns the CRC32 for the specified stream.
    '----------------------------------------------------------------------------
    Public Function GetCrc32(ByVal stream As Stream) As Integer
        ' The register starts with all 32 bits set, which is -1 as a signed Integer.
        Dim crc32Result As Integer = &HFFFFFFFF
        Dim buffer(BUFFER_SIZE) As Byte
        Dim readSize As Integer = BUFFER_SIZE
        Dim count As Integer = stream.Read(buffer, 0, readSize)
        Dim i As Integer
        Dim iLookup As Integer

        Do While (count > 0)
            For i = 0 To count - 1
                iLookup = (crc32Result And &HFF) Xor buffer(i)
                ' Clearing the low byte first makes the signed division exact, and the mask drops
                ' the sign bits: &HFFFFFF00 (-256) \ 256 gives -1, masked to &H00FFFFFF, which is
                ' a logical right shift by 8.
                crc32Result = ((crc32Result And &HFFFFFF00) \ &H100) And _
                              &HFFFFFF    ' nasty shr 8 with vb :/
                crc32Result = crc32Result Xor crc32Table(iLookup)
            Next i
            count = stream.Read(buffer, 0, readSize)
        Loop
        Return crc32Result

    End Function

    '----------------------------------------------------------------------------
    ' Class constructor. Just build the CRC32 table.
    '----------------------------------------------------------------------------
    Public Sub New()
        Dim dwPolynomial As Integer = &HEDB88320
        Dim i, j As Integer

        ReDim crc32Table(256)
        Dim dwCrc As Integer

        For i = 0 To 255
            dwCrc = i
            For j = 8 To 1 Step -1
                If (dwCrc And 1) Then
                    dwCrc = ((dwCrc And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                    dwCrc = dwCrc Xor dwPolynomial
                Else
                    dwCrc = ((dwCrc And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                End If
            Next j
            crc32Table(i) = dwCrc
        Next i

    End Sub
End Class
End Namespace
