Imports System.IO
Imports System.Text

''' <summary>
''' Writes a small channel list in the layout that tll_ReadSave reads: 4 analog, 4 cable/terrestrial
''' and 6 satellite channels (TV and radio of each type), 2 satellites, 3 transponders, 2 LNBs.
''' </summary>
Friend Module TestTll

    ''' <summary>
    ''' Code page 1252 is a single-byte encoding, so a name's length in characters is also its
    ''' length in bytes.
    ''' </summary>
    Private ReadOnly Latin As Encoding = Encoding.GetEncoding(1252)

    ''' <summary>
    ''' Returns a zero-padded field of size bytes; a name longer than the field makes CopyTo throw.
    ''' </summary>
    Private Function NameField(name As String, Optional size As Integer = 40) As Byte()
        Dim b(size - 1) As Byte
        Latin.GetBytes(name).CopyTo(b, 0)
        Return b
    End Function

    ''' <summary>
    ''' CUShort throws for values outside 0 to 65535, and BitConverter writes in the machine's byte
    ''' order.
    ''' </summary>
    Private Sub Put16(r As Byte(), offset As Integer, value As Integer)
        BitConverter.GetBytes(CUShort(value)).CopyTo(r, offset)
    End Sub

    Private Function Analog(num As Integer, name As String, Optional radio As Boolean = False, Optional fav As Byte = 0, Optional skipLock As Byte = 0) As Byte()
        ' Builds a 192-byte record (indices 0 to 191): the number at 12 and 128, the name at 30
        ' with its length at 70 and again at 140 with its length at 139, and fav at 20 and shifted
        ' left by two at 134.
        Dim r(191) As Byte
        ' Radio channels get &H4000 added to the number, so Radio Eins, number 1, is stored as
        ' &H4001.
        Dim n As Integer = num Or If(radio, &H4000, 0)
        Put16(r, 12, n) : r(20) = fav : Put16(r, 22, 4825) : r(26) = 5
        NameField(name).CopyTo(r, 30) : r(70) = CByte(name.Length)
        Put16(r, 128, n) : r(134) = CByte(fav << 2) : r(135) = skipLock
        r(139) = CByte(name.Length) : NameField(name).CopyTo(r, 140)
        Return r
    End Function

    Private Function DVBCT(num As Integer, name As String, Optional radio As Boolean = False, Optional fav As Byte = 0, Optional skipLock As Byte = 0) As Byte()
        ' Uses the same 192-byte size as the analog record, and adds 100 + num at 72 and 136,
        ' 474000 as an Int32 at 96, and at 138 a 2 for radio or a 1 for TV.
        Dim r(191) As Byte
        Dim n As Integer = num Or If(radio, &H4000, 0)
        Put16(r, 12, n) : r(20) = fav : Put16(r, 24, &H101) : Put16(r, 26, &H100)
        NameField(name).CopyTo(r, 30) : r(70) = CByte(name.Length)
        Put16(r, 72, 100 + num) : BitConverter.GetBytes(474000).CopyTo(r, 96) : Put16(r, 102, 8468) : Put16(r, 104, 1)
        Put16(r, 128, n) : r(134) = CByte(fav << 2) : r(135) = skipLock
        Put16(r, 136, 100 + num) : r(138) = If(radio, 2, 1)
        r(139) = CByte(name.Length) : NameField(name).CopyTo(r, 140) : Put16(r, 182, &H101)
        Return r
    End Function

    Private Function DVBS(num As Integer, name As String, transponder As Integer, Optional radio As Boolean = False, Optional fav As Byte = 0, Optional skipLock As Byte = 0) As Byte()
        ' Builds a 72-byte record: transponder at 6 and 12, number with the radio bit at 8, fav at
        ' 14, skipLock at 15, 28000 + num at 16, name length at 19, and the 40-byte name at 20
        ' ending before 60.
        Dim r(71) As Byte
        Put16(r, 6, transponder) : Put16(r, 8, num Or If(radio, &H4000, 0)) : Put16(r, 12, transponder)
        r(14) = fav : r(15) = skipLock : Put16(r, 16, 28000 + num) : r(19) = CByte(name.Length)
        NameField(name).CopyTo(r, 20) : Put16(r, 60, 101) : Put16(r, 62, 102)
        Return r
    End Function

    Private Function Satellite(name As String, pos As Byte, pos2 As Byte) As Byte()
        ' Builds a 44-byte record in which the 32-byte name is followed by pos at 32 and pos2 at
        ' 33.
        Dim r(43) As Byte
        NameField(name, 32).CopyTo(r, 0) : r(32) = pos : r(33) = pos2
        Return r
    End Function

    Private Function Transponder(id As Integer, freq As Integer, satellite As Byte) As Byte()
        Dim r(39) As Byte
        Put16(r, 10, id) : Put16(r, 12, freq) : Put16(r, 18, 1) : Put16(r, 20, 1000 + id)
        ' The value at 25 is 27500 \ 2 = 13750 with bit 15 set, 46518; byte 36 holds twice the
        ' satellite index.
        Put16(r, 25, (27500 \ 2) Or &H8000) : r(36) = CByte(satellite * 2)
        Return r
    End Function

    Private Function LNB(setting As Byte, satellite As Byte, name As String) As Byte()
        ' Builds a 44-byte record whose first two bytes are 1 and 0, with the 12-byte name at 20,
        ' 9750 at 32 and 10600 at 36.
        Dim r(43) As Byte
        r(0) = 1 : r(12) = setting : r(16) = satellite : NameField(name, 12).CopyTo(r, 20)
        Put16(r, 32, 9750) : Put16(r, 36, 10600)
        Return r
    End Function

    ''' <summary>
    ''' Gives count bytes all set to value; Write uses it with 255 to fill the unused slots.
    ''' </summary>
    Private Function Filled(count As Integer, value As Byte) As Byte()
        Dim r(count - 1) As Byte
        For i As Integer = 0 To count - 1 : r(i) = value : Next
        Return r
    End Function

    ''' <summary>
    ''' Writes the list to a new file named xxLM-test.tll in a new folder and returns its path.
    ''' duplicate gives the second satellite TV channel the number of the first; more adds that
    ''' many analog TV channels; satellites False leaves out the satellite channels.
    ''' </summary>
    Friend Function Write(Optional duplicate As Boolean = False, Optional more As Integer = 0, Optional satellites As Boolean = True) As String
        ' A new random folder per call keeps tests apart, because every list gets the same file
        ' name.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "xxLM-test.tll")
        ' more appends analog TV channels numbered from 11 upward; Enumerable.Range(1, 0) adds
        ' none.
        Dim an = {Analog(1, "ARD"), Analog(2, "ZDF", fav:=1), Analog(3, "WDR", skipLock:=2), Analog(1, "Radio Eins", radio:=True)}.Concat(Enumerable.Range(1, more).Select(Function(i) Analog(10 + i, "Sender " & i))).ToArray()
        Dim ct = {DVBCT(1, "Das Erste HD", fav:=3), DVBCT(2, "arte", skipLock:=1), DVBCT(3, "KiKA"), DVBCT(1, "Bayern 3", radio:=True)}
        ' With duplicate, the second record gets number 1 like Das Erste; the markers around ZDF
        ' set its short name.
        Dim ds = {DVBS(1, "Das Erste", 1, fav:=4), DVBS(If(duplicate, 1, 2), Chr(134) & "ZDF" & Chr(135) & " HD", 1), DVBS(3, "ORF1", 2, skipLock:=2),
                  DVBS(4, "RAI 1", 3), DVBS(1, "Bayern 3", 2, radio:=True), DVBS(2, "NDR 2", 2, radio:=True)}.Where(Function(c) satellites).ToArray()
        Dim k As Integer = ds.Length

        Using ms As New MemoryStream, w As New BinaryWriter(ms)
            w.Write(Encoding.ASCII.GetBytes("ZZZZ"))
            ' Each channel block starts with its byte size, 192 per record plus 4 for the count
            ' written next, so 4 records give 772.
            w.Write(an.Length * 192 + 4) : w.Write(an.Length)
            For Each c In an : w.Write(c) : Next
            ' The Int32 is the size of the three parts that follow: 35677 zero bytes, the 29-byte
            ' row and 100 zero bytes, 35806 in all.
            w.Write(35677 + 29 + 100) : w.Write(New Byte(35676) {})
            w.Write(New Byte() {1, 1, 0, 1, 1, 1, 1, 1, 0, 80, 1, 1, 5, 3, 0, 20, 0, 1, 0, 1, 0, 10, 1, 0, 0, 1, 2, 3, 4})
            w.Write(New Byte(99) {})
            w.Write(ct.Length * 192 + 4) : w.Write(ct.Length)
            For Each c In ct : w.Write(c) : Next
            w.Write(New Byte(103) {})
            ' The two satellites and 28 empty 44-byte records make 30 slots.
            w.Write(Satellite("ASTRA 19.2E", 19, &H12)) : w.Write(Satellite("HOTBIRD 13E", 13, &H10))
            w.Write(New Byte(28 * 44 - 1) {})
            w.Write(New Byte(16211) {})
            w.Write(Transponder(1, 11836, 0)) : w.Write(Transponder(2, 12188, 0)) : w.Write(Transponder(3, 11034, 1))
            ' 2397 records of 40 bytes filled with 255 bring the three real transponders up to
            ' 2400 slots.
            w.Write(Filled(2397 * 40, 255))

            Dim block As New MemoryStream
            Using b As New BinaryWriter(block)
                ' (k - 1) And &HFFFF turns -1 into 65535 when k is 0, since CUShort(-1) would
                ' throw.
                b.Write(New Byte(5) {}) : b.Write(CUShort((k - 1) And &HFFFF)) : b.Write(CUShort((k - 1) And &HFFFF)) : b.Write(CUShort(k))
                b.Write(New Byte(939) {})
                For i As Integer = 0 To k - 1
                    ' Each entry links the records as a chain: the previous index or &HFFFF for
                    ' the first, the next index or &HFFFF for the last, then its own index and 0;
                    ' with k = 6, entry 0 is FFFF, 1, 0, 0.
                    b.Write(CUShort(If(i = 0, &HFFFF, i - 1))) : b.Write(CUShort(If(i = k - 1, &HFFFF, i + 1)))
                    b.Write(CUShort(i)) : b.Write(CUShort(0))
                Next
                ' Pads the 8-byte entries to 60160 bytes, which is 7520 entries, the same number
                ' of 72-byte slots that the records are padded to below.
                b.Write(New Byte(60160 - 8 * k - 1) {})
                For Each c In ds : b.Write(c) : Next
                b.Write(Filled(72 * (7520 - k), 255))
            End Using
            Dim data As Byte() = block.ToArray()
            ' The CRC32 of the whole block is written just before the block itself.
            w.Write(New welraDex.bribelix.CRC32().GetCrc32(New MemoryStream(data)))
            w.Write(data)
            ' Writes two LNBs, one per satellite, then 2044 zero bytes to end the file.
            w.Write(LNB(1, 0, "Universal")) : w.Write(LNB(2, 1, "Universal"))
            w.Write(New Byte(44 + 2000 - 1) {})
            IO.File.WriteAllBytes(file, ms.ToArray())
        End Using
        Return file
    End Function

End Module
