' Parses a binary .tll channel list into in-memory lists of analog, DVBCT and DVBS channels,
' satellites, transponders, LNB entries and a hotel menu record, lets callers edit them, and
' writes them back. The constructor walks the file's fixed layout, reads each record group and
' keeps the block sizes, read-in index values and checksum in fields. SaveToFile depends on those
' fields: it reopens CurrentFile, copies the spans it does not parse, rebuilds the changed blocks
' from the lists, and writes a new chaos table and CRC32. Most DVBS helpers assume the ordering
' that sortChannel(DVBS) sets up in the constructor: live channels first, then dead ones.
#Region "Imports"

Imports System.IO
Imports welraDex.bribelix.LGTV
Imports welraDex.bribelix.LGTV.Channels
Imports welraDex.bribelix.LGTV.Menu

#End Region

Namespace bribelix.LGTV
#Region "Read tll"

''' <summary>
''' Holds every list parsed from one file plus the layout values needed to write it back, so an
''' instance must be built from a readable file before any other member is used.
''' </summary>
Public Class tll_ReadSave

#Region "Varialblen"

    ''' <summary>
    ''' Chooses which list getChannelCount, DeleteChannel, reNumberChannels and sortChannel work on.
    ''' </summary>
    Enum ChannelType As Byte
        Analog
        DVBCT
        DVBS
    End Enum

    'Our Current File
    Private CurrentFile As String

#Region "Const"

    'Calc Analog Total BlockSize
    Private Const AnalogDataBlockOffset As Integer = 4

    ''' <summary>
    ''' Used both as a seek distance before the DVBS read-in index and, in SaveToFile, as the length
    ''' of the leading bytes copied unchanged at the start of the chaos table region.
    ''' </summary>
    Private Const DVB_ReadIN_IndexOffset As Integer = 6

    'Calc HotelMenu
    Private Const HotelMenu_DataBlockOffset As Integer = 35677

    'Calc DVBCT_ChannelDataBlockOffset
    Private DVBCT_ChannelDataBlockOffset As Integer

    'Calc Satelitte
    Private Const Satelitte_DataBlockOffset As Integer = 104

    'Calc Transponder
    Private Const Transponder_DataBlockOffset As Integer = 16212

    'Calc DVBS
    Private Const DVBS_ChaosTabelleOffset As Integer = 940
    ''' <summary>
    ''' Distance from ChaosTableStart to the first DVBS record: 6 leading bytes + 3 UInt16 fields (6
    ''' bytes) + 940 bytes (DVBS_ChaosTabelleOffset) + 60160 bytes of chaos table = 61112.
    ''' </summary>
    Private Const DVBS_ChannelDataBlockOffset As Integer = 61112

#End Region

#Region "Analog"

    'Analog Total BlockSize
    Private AnalogTotalBlockSize As UInt32

    'Analog Channel Count
    Private AnalogChannelCount As UInt32

#End Region

#Region "DVBCT"

    'DVBCT Total BlockSize
    Private DVBCT_TotalBlockSize As UInt32

    'Menü (Unbekannte Data)
    Private UnbekannteTotalBlockSize As UInt32
    ' Unbekannte Data TotalBlockSize = UnbekannteTotalBlockSize - (35677 + 29 = 35706)
    ' Channel Data Offset = DVBCT_ChannelDataBlockOffset

    'DVBCT Channel Count
    Private DVBCT_ChannelCount As UInt32

#End Region

#Region "Konstanten"

    'Analog
    Public Const Analog_ChannelLenght As Integer = 192

    'DVBCT
    Public Const DVBCT_ChannelLenght As Integer = 192

    'DVBS
    Public Const DVBS_ChannelLenght As Integer = 72

    Public Const LNB_Lenght As Integer = 44

    'Hotel
    Public Const Hotel_Lenght As Integer = 29

    'Lock
    Public Const Lock_Lenght As Integer = 75

    'Transponder
    Public Const Transponder_Lenght As Integer = 40

    'ChaosTable
    Public Const ChaosTable_Lenght As Integer = 60160

    'Satelitte
    Public Const Satelitte_Lenght As Integer = 44

#End Region

#Region "Arrays"

    'HotelMenu
    Private _HotelMenu As Hotel

    'Analog
    Private _Analog As New List(Of Analog_Channel)

    'DVBCT
    Private _DVBCT As New List(Of DVBCT_Channel)

    'Array for DVBS
    Private _DVBS As New List(Of DVBS_Channel)

    'Array for Transponder
    Private _Transponder As New List(Of Transponder)

    'Array for Satelitte
    Private _Satelitte As New List(Of Satelitte)

    'Array for LNB
    Private _LNB As New List(Of LNB)


#End Region

#Region "Private Variabeln"
    ''' <summary>
    ''' Checksum stored in the file, read just before the chaos table region.
    ''' </summary>
    Private _Checksum As Integer
    ''' <summary>
    ''' CRC32 computed over the chaos table region plus all DVBS records.
    ''' </summary>
    Private _NewChecksum As Integer
    ''' <summary>
    ''' True only while _Checksum equals _NewChecksum; both checksum property setters recompute it.
    ''' </summary>
    Private _isChecksumCalculated As Boolean
    Private _ChecksumOffset As Integer
    ''' <summary>
    ''' DVBS record slots at positions above this value are flagged dead when read; 65535 marks a
    ''' list with no live channels.
    ''' </summary>
    Private _DVBS_ReadInIndex As UInt16
    Private _DVBS_ReadInIndex2 As UInt16
    ''' <summary>
    ''' Set to read-in index + 1, capped at 65535.
    ''' </summary>
    Private _DVBS_ReadInCount As UInt16
    Private _DVBS_AbsolutEmpty As Boolean
#End Region

#End Region

#Region "Einlesen"

    ''' <summary>
    ''' Opens File, checks the signature and minimum length, then reads the groups in file order:
    ''' analog, the menu block holding the hotel record, DVBCT, satellites, transponders, checksum,
    ''' read-in index and DVBS records, and LNB entries. If a check fails it shows a message box and
    ''' closes the stream, and the lists keep whatever had been read by then. On success it computes
    ''' NewChecksum over the DVBS region and sorts the DVBS list.
    ''' </summary>
    Public Sub New(ByVal File As String)

        ' VB names are case-insensitive, so the I1 and I2 used below are these same i1 and i2
        ' variables.
        Dim I, i1, i2, ChaosTableStart As Integer
        'Save to Class :D
        CurrentFile = File

        'Open .bin File
        Dim FS As New FileStream(File, FileMode.Open)
        'Create BinaryReaderobject
        Dim BinReader As New BinaryReader(FS)

        'Go to Position 0 if not then is not a LG TV Channel List File
        BinReader.BaseStream.Seek(0, SeekOrigin.Begin)
        'Check the first 4 Bytes
        If BinReader.ReadByte = Convert.ToByte(90) And BinReader.ReadByte = Convert.ToByte(90) And BinReader.ReadByte = Convert.ToByte(90) And BinReader.ReadByte = Convert.ToByte(90) And FS.Length >= 723424 Then
            'Position 4 read 4 Bytes (AnalogTotalBlockSize, if itselfe and Analog Channel == 1 then no Analog Channel)
            BinReader.BaseStream.Seek(AnalogDataBlockOffset, SeekOrigin.Begin)
            ' The block size counts the 4-byte channel count plus the records, which the check
            ' below uses to confirm the layout: for example, 3 channels require 3*192+4 = 1924.
            AnalogTotalBlockSize = BinReader.ReadUInt32
            AnalogChannelCount = BinReader.ReadUInt32


            'Check AnalogTotalBlockSize(V1)
            If AnalogTotalBlockSize = AnalogChannelCount * Analog_ChannelLenght + 4 Then

                'Read Analog Channels
                For I = 0 To AnalogChannelCount - 1
                    ' Records are read one after another, 192 bytes each, so the stream ends just
                    ' past the last analog record.
                    _Analog.Add(New Analog_Channel(BinReader.ReadBytes(Analog_ChannelLenght)))
                Next

                'Read Menü Infos
                UnbekannteTotalBlockSize = BinReader.ReadUInt32

                ' The stream is just past the 4-byte size of the menu block, so this skips 35677
                ' bytes of that block to reach the 29-byte hotel record.
                BinReader.BaseStream.Seek(HotelMenu_DataBlockOffset, SeekOrigin.Current)
                _HotelMenu = New Hotel(BinReader.ReadBytes(Hotel_Lenght))

                'Now we need to jump to the Channel block of DVBCT
                DVBCT_ChannelDataBlockOffset = UnbekannteTotalBlockSize - HotelMenu_DataBlockOffset - Hotel_Lenght
                ' Skips what remains of the menu block after the hotel record: for example, a
                ' stored size of 40000 leaves 40000-35677-29 = 4294 bytes. SaveToFile reuses this
                ' value as the length of Data2.
                BinReader.BaseStream.Seek(DVBCT_ChannelDataBlockOffset, SeekOrigin.Current)
                DVBCT_TotalBlockSize = BinReader.ReadUInt32
                DVBCT_ChannelCount = BinReader.ReadUInt32
                'Read the first 4 Bytes from the DVBCT_Channel Block
                If DVBCT_TotalBlockSize = DVBCT_ChannelCount * DVBCT_ChannelLenght + 4 Then

                    'Read DVBCT_Channels
                    For I = 0 To DVBCT_ChannelCount - 1
                        _DVBCT.Add(New DVBCT_Channel(BinReader.ReadBytes(DVBCT_ChannelLenght)))
                    Next

                    'Skeep Unknownetwn 104
                    BinReader.BaseStream.Seek(Satelitte_DataBlockOffset, SeekOrigin.Current)

                    ' Reads 30 satellite records of 44 bytes each, 1320 bytes in all, with no
                    ' empty check.
                    For I1 = 0 To 29
                        _Satelitte.Add(New Satelitte(BinReader.ReadBytes(Satelitte_Lenght)))
                    Next

                    'Skeep Unknownetwn 16212
                    BinReader.BaseStream.Seek(Transponder_DataBlockOffset, SeekOrigin.Current)

                    'Read Transponder
                    For I1 = 0 To 2399
                        'read Transponder
                        _Transponder.Add(New Transponder(BinReader.ReadBytes(Transponder_Lenght)))
                        ' The record is always read first, so the stream advances 40 bytes even
                        ' when the entry is then dropped. Entries whose hex text starts with
                        ' either filler pattern are not kept.
                        Dim Transponder As Transponder = _Transponder(_Transponder.Count - 1)
                        If Transponder.getBlockData.StartsWith("FF FF FF FF 00 00 FF FF FF FF") OrElse _
                            Transponder.getBlockData.StartsWith("FF FF FF FF FF FF FF FF FF FF") Then

                            _Transponder.Remove(Transponder)
                        End If
                    Next

                    'save Postion before Checksum
                    _ChecksumOffset = BinReader.BaseStream.Position
                    'Read Read in Checksum
                    _Checksum = BinReader.ReadInt32

                    'Save Position before we jump to Chaos Table
                    ChaosTableStart = BinReader.BaseStream.Position

                    ' The three UInt16 values after the 6 leading bytes are the read-in index, a
                    ' copy of it and the count. Only the first is read. The other two are derived
                    ' from it here.
                    BinReader.BaseStream.Seek(DVB_ReadIN_IndexOffset, SeekOrigin.Current)
                    'Read the next 2 Bytes
                    _DVBS_ReadInIndex = BinReader.ReadUInt16
                    _DVBS_ReadInIndex2 = _DVBS_ReadInIndex
                    ' Example: an index of 99 gives a count of 100. An index of 65535 gives 65536,
                    ' which Math.Min caps at 65535.
                    _DVBS_ReadInCount = Math.Min(_DVBS_ReadInIndex + 1, 65535)

                    If _DVBS_ReadInIndex = 65535 Then
                        _DVBS_AbsolutEmpty = True
                    Else
                        _DVBS_AbsolutEmpty = False
                    End If

                    ' back to the saved Position
                    BinReader.BaseStream.Seek(ChaosTableStart, SeekOrigin.Begin)

                    'Now Skeep the Chaos Table
                    'jump from the Begin of Chaos Table to DVBS_ChannelDataBlockOffset
                    BinReader.BaseStream.Seek(DVBS_ChannelDataBlockOffset, SeekOrigin.Current)

                    'DVBS Channel Count
                    For I1 = 0 To 7519
                        'read DVBS
                        _DVBS.Add(New DVBS_Channel(BinReader.ReadBytes(DVBS_ChannelLenght)))
                        ' I1 counts raw file slots, including those dropped below, so the dead
                        ' flag depends on a record's slot in the file and not on its place in the
                        ' list.
                        Dim DVBS As DVBS_Channel = _DVBS(_DVBS.Count - 1)
                        If DVBS.getBlockData.StartsWith("FF FF FF FF") Then
                            _DVBS.Remove(DVBS)
                        Else
                            If I1 > DVBS_ReadInIndex Then
                                DVBS.isDeadChannel = True
                            Else : DVBS.isDeadChannel = False
                            End If
                        End If
                    Next

                    'Add Dummy
                    For I1 = _DVBS.Count To 7519
                        ' Pads the list back to 7520 entries with all-0xFF records, so SaveToFile
                        ' always has a full set of slots to write.
                        Dim Dummy(DVBS_ChannelLenght - 1) As Byte
                        For I2 = 0 To Dummy.Length - 1
                            Dummy(I2) = 255
                        Next
                        _DVBS.Add(New DVBS_Channel(Dummy))
                        _DVBS(_DVBS.Count - 1).isDeadChannel = True

                    Next

                    ' The stream is now just past all 7520 DVBS records (7520*72 bytes). Up to 40
                    ' LNB entries are read, and reading stops at the first entry whose data begins
                    ' with 13 zero bytes; that entry is not kept.
                    For i2 = 0 To 39
                        _LNB.Add(New LNB(BinReader.ReadBytes(LNB_Lenght)))
                        If _LNB(_LNB.Count - 1).getBlockData.StartsWith("00 00 00 00 00 00 00 00 00 00 00 00 00") Then
                            _LNB.Remove(_LNB(_LNB.Count - 1))
                            Exit For
                        End If

                    Next

                    ' Rereads 61112 + 72*7520 = 602552 bytes from ChaosTableStart. This is the
                    ' same region SaveToFile rebuilds as DVBS_Size, so setting NewChecksum here
                    ' compares the file's stored checksum with the computed one.
                    BinReader.BaseStream.Seek(ChaosTableStart, SeekOrigin.Begin)
                    Dim Data() As Byte = BinReader.ReadBytes(DVBS_ChannelDataBlockOffset + DVBS_ChannelLenght * 7520)
                    BinReader.Close()
                    FS.Close()
                    FS.Dispose()

                    calculateNewChecksum(Data)

                    'Sort Channel
                    sortChannel(ChannelType.DVBS)

                Else
                    ' The DVBCT block size does not match its channel count, so the message shows
                    ' both values and the expected size, and no later group is read.
                    MsgBox("DVBCT_TotalBlockSize " & DVBCT_TotalBlockSize.ToString & _
                                "DVBCT_ChannelCount " & DVBCT_ChannelCount.ToString & _
                                "DVBCTTotalBlockSizeCalculated " & DVBCT_ChannelCount * DVBCT_ChannelLenght + 4)
                    'Close Files
                    BinReader.Close()
                    FS.Close()
                    FS.Dispose()
                End If
            Else
                ' The analog block size does not match count*192+4.
                MsgBox("This filetype is currently not supported, only Series LV LW or campatible tll are supported (Analog-channels are not compatible)")
                'Close Files
                BinReader.Close()
                FS.Close()
                FS.Dispose()
            End If
        Else
            ' VB's And is not short-circuit, so all four signature bytes are read before the
            ' length test is applied.
            MsgBox("This filetype is currently not supported, only Series LV LW or campatible tll are supported")
            'Close Files
            BinReader.Close()
            FS.Close()
            FS.Dispose()
        End If
    End Sub
#End Region

#Region "Save to tll"

    ''' <summary>
    ''' Rebuilds the file from CurrentFile (not from File) and writes the result to File, which
    ''' falls back to CurrentFile when empty. The spans between parsed blocks are copied as raw byte
    ''' arrays. Analog, hotel, DVBCT and DVBS data come from the lists. The checksum is recomputed
    ''' over the new DVBS region before anything is written.
    ''' </summary>
    Public Sub SaveToFile(ByVal File As String)
        'Save to Class :D
        If File = String.Empty Then File = CurrentFile

        'Open .bin File
        Dim FS As New FileStream(CurrentFile, FileMode.Open)
        'Create BinaryReader object
        Dim BinReader As New BinaryReader(FS)

        'Go to Position 0 if not then is not a LG TV Channel List File
        BinReader.BaseStream.Seek(0, SeekOrigin.Begin)
        'Save The First 4 Bytes (eg. 90 90 90 90) F3
        Dim FirstFourBytes() As Byte = BinReader.ReadBytes(4)

        'Go to next Block after Analog (for the 4 Byte from Read)
        BinReader.BaseStream.Seek(AnalogTotalBlockSize + 4, SeekOrigin.Current)

        ' The stream is right after the analog records. 35681 = 4 (menu block size field) + 35677
        ' bytes up to the hotel record.
        Dim Data1() As Byte = BinReader.ReadBytes(35681)
        ' Skips the stored hotel record, which is written again from HotelMenu.
        BinReader.BaseStream.Seek(Hotel_Lenght, SeekOrigin.Current)
        ' The rest of the menu block, the length computed in the constructor.
        Dim Data2() As Byte = BinReader.ReadBytes(DVBCT_ChannelDataBlockOffset)
        ' Skips the DVBCT size field (4 bytes) plus the count field and records, which
        ' DVBCT_TotalBlockSize covers.
        BinReader.BaseStream.Seek(DVBCT_TotalBlockSize + 4, SeekOrigin.Current)
        ' 113636 = 104 + 30*44 satellites + 16212 + 2400*40 transponders, which ends right before
        ' the checksum.
        Dim Data3() As Byte = BinReader.ReadBytes(113636)

        'Checksum
        BinReader.BaseStream.Seek(4, SeekOrigin.Current)
        ' After the 4-byte checksum come 6 leading bytes; the 6-byte seek then skips the three
        ' UInt16 read-in fields, which are written from the properties instead.
        Dim ReadInIndex() As Byte = BinReader.ReadBytes(DVB_ReadIN_IndexOffset)
        BinReader.BaseStream.Seek(6, SeekOrigin.Current)
        ' 940 bytes between the read-in fields and the chaos table.
        Dim Data4() As Byte = BinReader.ReadBytes(DVBS_ChaosTabelleOffset)

        'New DVBS
        BinReader.BaseStream.Seek(601600, SeekOrigin.Current)
        'save Rest of  the File
        Dim DataEnd() As Byte = BinReader.ReadBytes(BinReader.BaseStream.Length - BinReader.BaseStream.Position)

        'clear BinReader & Filestream
        FS.Flush()
        ' The stream now stands past 601600 = 60160 (chaos table) + 7520*72 bytes, so DataEnd
        ' holds the LNB area and everything after it.
        BinReader.Close()
        FS.Close()
        FS.Dispose()

        'Creaty new Chaos Table & DVBSChannel

        'Calc the new Chaos Table & DVBSChannel Size
        Dim DVBS_Size() As Byte
        ' Sizes the buffer to 6+2+2+2+940+60160 bytes plus 72 per DVBS entry, which is 602552
        ' bytes for the 7520 entries the constructor leaves. This matches the region hashed in the
        ' constructor, so the same checksum rules apply.
        ReDim DVBS_Size(ReadInIndex.Length + BitConverter.GetBytes(DVBS_ReadInIndex).Length + BitConverter.GetBytes(DVBS_ReadInIndex2).Length + BitConverter.GetBytes(DVBS_ReadInCount).Length + Data4.Length + getNewChaosTable.Length + DVBS_ChannelLenght * DVBS.Count - 1)
        Dim I As Integer = 0
        System.Array.Copy(ReadInIndex, 0, DVBS_Size, I, ReadInIndex.Length)
        I += ReadInIndex.Length
        System.Array.Copy(BitConverter.GetBytes(DVBS_ReadInIndex), 0, DVBS_Size, I, BitConverter.GetBytes(DVBS_ReadInIndex).Length)
        I += BitConverter.GetBytes(DVBS_ReadInIndex).Length
        System.Array.Copy(BitConverter.GetBytes(DVBS_ReadInIndex2), 0, DVBS_Size, I, BitConverter.GetBytes(DVBS_ReadInIndex2).Length)
        I += BitConverter.GetBytes(DVBS_ReadInIndex2).Length
        System.Array.Copy(BitConverter.GetBytes(DVBS_ReadInCount), 0, DVBS_Size, I, BitConverter.GetBytes(DVBS_ReadInCount).Length)
        I += BitConverter.GetBytes(DVBS_ReadInCount).Length
        System.Array.Copy(Data4, 0, DVBS_Size, I, Data4.Length)
        I += Data4.Length
        System.Array.Copy(getNewChaosTable, 0, DVBS_Size, I, getNewChaosTable.Length)
        I += getNewChaosTable.Length
        ' Each DVBS entry goes at its own 72-byte offset after the chaos table, in list order.
        For i1 As Integer = 0 To DVBS.Count - 1
            Dim Offset As Integer = I + i1 * DVBS_ChannelLenght
            System.Array.Copy(DVBS.Item(i1).getDataToSave, 0, DVBS_Size, Offset, DVBS_ChannelLenght)
        Next
        ' Copying the new value into Checksum sets isChecksumCalculated to True.
        calculateNewChecksum(DVBS_Size)

        Checksum = NewChecksum

        'Open new File (save)
        Dim FS1 As New FileStream(File, FileMode.Create)
        ' FileMode.Create truncates File if it exists, so File may be the same path as
        ' CurrentFile, which is already closed by now.
        Dim BinWriter As New BinaryWriter(FS1)

        'WR Datablock start with 4 Bytes
        BinWriter.Write(FirstFourBytes)

        'WR AnalogChannelData
        'WR amalog_TotalBlockSize
        BinWriter.Write(getAnalog_TotalBlockSize)
        'WR analogChannelCount
        BinWriter.Write(getAnalogChannelCount)

        'WR Analog Channels
        For I = 0 To Analog.Count - 1
            ' Channels are written in list order, so their order in the saved file follows the
            ' list.
            BinWriter.Write(Analog(I).getDataToSave)
        Next

        ' Data1 starts with the old menu block size field, which is written back unchanged.
        BinWriter.Write(Data1)

        'WR HotelMenu
        BinWriter.Write(HotelMenu.getDataToSave)

        'WR Data2
        BinWriter.Write(Data2)

        'WR DVBCT_TotalBlockSize
        BinWriter.Write(getDVBCT_TotalBlockSize)
        ' Size and count come from the current list, so DVBCT channels added or removed are
        ' reflected in the header.
        BinWriter.Write(getDVBCTChannelCount)

        'WR DVBCT Channels
        For I = 0 To DVBCT.Count - 1
            ' Each DVBCT channel writes its own data in list order, right after the count.
            BinWriter.Write(DVBCT(I).getDataToSave)
        Next

        'Write Data3 (until start of Chaos Table checksum)
        BinWriter.Write(Data3)
        ' When the satellite list was fully empty, two UInt16 65535 values (4 bytes) take the
        ' checksum's place, so the layout keeps the same length.
        If Not DVBS_AbsolutEmpty Then
            BinWriter.Write(NewChecksum)
        Else
            BinWriter.Write(Convert.ToUInt16(65535))
            BinWriter.Write(Convert.ToUInt16(65535))
        End If

        'WR Read In Index

        BinWriter.Write(ReadInIndex)
        ' Each property is a UInt16, so BinaryWriter writes 2 bytes apiece, matching the 6 bytes
        ' skipped when reading.
        BinWriter.Write(DVBS_ReadInIndex)
        BinWriter.Write(DVBS_ReadInIndex2)
        BinWriter.Write(DVBS_ReadInCount)

        'WR Data4
        BinWriter.Write(Data4)

        'WR my Chaos Table
        BinWriter.Write(getNewChaosTable)

        'Write new DVBS
        For I = 0 To DVBS.Count - 1
            ' Writes the same 72-byte records that were hashed into DVBS_Size above, so the stored
            ' checksum covers them.
            BinWriter.Write(DVBS(I).getDataToSave)
        Next

        ' Everything from the LNB area onward is copied unchanged.
        BinWriter.Write(DataEnd)

        BinWriter.Flush()
        BinWriter.Close()
        FS1.Close()
        FS1.Dispose()

        ' Stores the sizes and counts just written, so the fields describe the saved file.
        AnalogTotalBlockSize = getAnalog_TotalBlockSize()
        AnalogChannelCount = getAnalogChannelCount()

        DVBCT_TotalBlockSize = getDVBCT_TotalBlockSize()
        DVBCT_ChannelCount = getDVBCTChannelCount()

    End Sub

    ''' <summary>
    ''' Example: 10 channels give 10*192+4 = 1924 bytes, covering the 4-byte count field plus
    ''' records.
    ''' </summary>
    Private Function getAnalog_TotalBlockSize() As UInt32
        getAnalog_TotalBlockSize = _Analog.Count * Analog_ChannelLenght + 4
    End Function

    Private Function getAnalogChannelCount() As UInt32
        getAnalogChannelCount = _Analog.Count
    End Function

    ''' <summary>
    ''' Same formula as the analog block: count*192 + 4.
    ''' </summary>
    Private Function getDVBCT_TotalBlockSize() As UInt32
        getDVBCT_TotalBlockSize = _DVBCT.Count * DVBCT_ChannelLenght + 4
    End Function

    Private Function getDVBCTChannelCount() As UInt32
        getDVBCTChannelCount = _DVBCT.Count
    End Function

#End Region

#Region "Listen"

    ''' <summary>
    ''' Null when the constructor stopped before reaching the hotel record.
    ''' </summary>
    Public ReadOnly Property HotelMenu As Hotel
        Get
            HotelMenu = _HotelMenu
        End Get
    End Property

    ''' <summary>
    ''' The getter returns the internal list itself, so callers' changes are what SaveToFile writes.
    ''' The setter replaces the list.
    ''' </summary>
    Public Property Analog() As List(Of Analog_Channel)
        Set(ByVal value As List(Of Analog_Channel))
            _Analog = value
        End Set
        Get
            Analog = _Analog
        End Get
    End Property

    Public Property DVBCT() As List(Of DVBCT_Channel)
        Set(ByVal value As List(Of DVBCT_Channel))
            _DVBCT = value
        End Set
        Get
            DVBCT = _DVBCT
        End Get
    End Property

    Public Property DVBS() As List(Of DVBS_Channel)
        Set(ByVal value As List(Of DVBS_Channel))
            _DVBS = value
        End Set
        Get
            DVBS = _DVBS
        End Get
    End Property

    Public Property Transponder() As List(Of Transponder)
        Set(ByVal value As List(Of Transponder))
            _Transponder = value
        End Set
        Get
            Transponder = _Transponder
        End Get
    End Property

    Public Property Satelitte() As List(Of Satelitte)
        Set(ByVal value As List(Of Satelitte))
            _Satelitte = value
        End Set
        Get
            Satelitte = _Satelitte
        End Get
    End Property

    Public Property LNB() As List(Of LNB)
        Set(ByVal value As List(Of LNB))
            _LNB = value
        End Set
        Get
            LNB = _LNB
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Select Case True runs the first Case whose condition is True. Analog and DVBCT filter only
    ''' on isRadio and ignore isInvisible. DVBS also requires a matching invisible flag and skips
    ''' dead entries.
    ''' </summary>
    Public Function getChannelCount(ByVal Type As ChannelType, Optional ByVal isRadio As Boolean = False, Optional ByVal isInvisible As Boolean = False) As Integer
        Dim Total As Integer = 0
        Dim i As Integer

        Select Case True
            Case Type = ChannelType.Analog
                For i = 0 To Analog.Count - 1
                    If Analog(i).isRadio = isRadio Then Total += 1
                Next
            Case Type = ChannelType.DVBCT
                For i = 0 To DVBCT.Count - 1
                    If DVBCT(i).isRadio = isRadio Then Total += 1
                Next
            Case Type = ChannelType.DVBS
                For i = 0 To DVBS.Count - 1
                    If DVBS(i).isInvisibleChannel = isInvisible AndAlso DVBS(i).isRadio = isRadio AndAlso Not DVBS(i).isDeadChannel Then Total += 1
                Next
        End Select
        Return Total
    End Function

    ''' <summary>
    ''' Counts live DVBS channels with the given invisible flag, whether radio or not. Adding the
    ''' False and True results gives the number of live entries, which several methods use as a list
    ''' index or range length.
    ''' </summary>
    Public Function getDVBSChannelCount(Optional ByVal isInvisible As Boolean = False) As Integer
        Dim Total As Integer = 0

        For Each Channel As DVBS_Channel In DVBS
            If Not Channel.isDeadChannel AndAlso Channel.isInvisibleChannel = isInvisible Then Total += 1
        Next
        Return Total
    End Function

#Region "Properties"
    ''' <summary>
    ''' Both setters recompute isChecksumCalculated, so the flag holds whichever of the two values
    ''' is set last.
    ''' </summary>
    Public Property Checksum() As Integer
        Set(ByVal value As Integer)
            _Checksum = value
            _isChecksumCalculated = _Checksum = _NewChecksum
        End Set
        Get
            Checksum = _Checksum
        End Get
    End Property

    Public Property NewChecksum() As Integer
        Set(ByVal value As Integer)
            _NewChecksum = value
            _isChecksumCalculated = _Checksum = _NewChecksum
        End Set
        Get
            NewChecksum = _NewChecksum
        End Get
    End Property

    Public ReadOnly Property isChecksumCalculated As Boolean
        Get
            isChecksumCalculated = _isChecksumCalculated
        End Get
    End Property

    ''' <summary>
    ''' Stream position where the stored checksum was read.
    ''' </summary>
    Public Property ChecksumOffset() As Integer
        Set(ByVal value As Integer)
            _ChecksumOffset = value
        End Set
        Get
            ChecksumOffset = _ChecksumOffset
        End Get
    End Property

    Public Property DVBS_ReadInIndex() As UInt16
        Set(ByVal value As UInt16)
            _DVBS_ReadInIndex = value
        End Set
        Get
            DVBS_ReadInIndex = _DVBS_ReadInIndex
        End Get
    End Property

    Public Property DVBS_ReadInIndex2() As UInt16
        Set(ByVal value As UInt16)
            _DVBS_ReadInIndex2 = value
        End Set
        Get
            DVBS_ReadInIndex2 = _DVBS_ReadInIndex2
        End Get
    End Property

    Public Property DVBS_ReadInCount() As UInt16
        Set(ByVal value As UInt16)
            _DVBS_ReadInCount = value
        End Set
        Get
            DVBS_ReadInCount = _DVBS_ReadInCount
        End Get
    End Property

    Public Property DVBS_AbsolutEmpty() As Boolean
        Set(ByVal value As Boolean)
            _DVBS_AbsolutEmpty = value
        End Set
        Get
            DVBS_AbsolutEmpty = _DVBS_AbsolutEmpty
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Analog and DVBCT channels are removed from their list. A DVBS channel stays in the list: bit
    ''' &amp;H4 is set in SkeepLockByte, it is marked invisible and then moved. It is removed first,
    ''' so the insertion index is the number of other live channels. For example, 49 visible and 5
    ''' invisible give index 54, right after the live block when live entries lead the list.
    ''' </summary>
    Public Sub DeleteChannel(ByVal c As Object, ByVal ct As ChannelType)
        Select Case True
            Case ct = ChannelType.Analog
                Analog.Remove(CType(c, Analog_Channel))
            Case ct = ChannelType.DVBCT
                DVBCT.Remove(CType(c, DVBCT_Channel))
            Case ct = ChannelType.DVBS
                Dim Channel As DVBS_Channel = CType(c, DVBS_Channel)

                Channel.SkeepLockByte = Channel.SkeepLockByte Or &H4
                Channel.isInvisibleChannel = True
                DVBS.Remove(Channel)
                'insert Chanel back to List but with the new Position Right behind the last Invisible Channel
                DVBS.Insert(getDVBSChannelCount(False) + getDVBSChannelCount(True), Channel)
        End Select
    End Sub

    ''' <summary>
    ''' Builds a text report of channels sharing a number within each list. Radio numbers are ORed
    ''' with &amp;H4000 so that a TV and a radio channel with the same number do not collide: radio
    ''' 5 becomes 16389, printed as "16389". For each i, only its first partner j&gt;i is reported.
    ''' A report stops growing once it passes 200 characters, and str5 is then appended. The result
    ''' is empty when no duplicates are found.
    ''' </summary>
    Public Function checkNumberDuppletten() As String
        Dim NewNumber As Integer
        Dim OtherNumber As Integer

        Dim AnalogReport As String = String.Empty
        Dim DVBCTReport As String = String.Empty
        Dim DVBSReport As String = String.Empty

        ' Ending at Count-2 with j starting at i+1 compares each pair only once.
        For i As Integer = 0 To DVBCT.Count - 2
            NewNumber = If(DVBCT(i).isRadio, DVBCT(i).Number Or &H4000UI, DVBCT(i).Number)
            For j As Integer = i + 1 To DVBCT.Count - 1
                OtherNumber = If(DVBCT(j).isRadio, DVBCT(j).Number Or &H4000UI, DVBCT(j).Number)
                If OtherNumber = NewNumber Then
                    If DVBCTReport = String.Empty Then DVBCTReport = My.Resources.str3 & vbNewLine & vbNewLine
                    If DVBCTReport.Length > 200 Then
                        Exit For
                    End If
                    DVBCTReport &= String.Format("{0}: ""{1}"" und ""{2}""", NewNumber.ToString("0000"), DVBCT(i).DisplayName, DVBCT(j).DisplayName) & vbNewLine
                    Exit For
                End If
            Next
            If DVBCTReport.Length > 200 Then
                DVBCTReport &= My.Resources.str5 & vbNewLine
                Exit For
            End If
        Next

        For i As Integer = 0 To Analog.Count - 2
            NewNumber = If(Analog(i).isRadio, Analog(i).Number Or &H4000UI, Analog(i).Number)
            For j As Integer = i + 1 To Analog.Count - 1
                OtherNumber = If(Analog(j).isRadio, Analog(j).Number Or &H4000UI, Analog(j).Number)
                If OtherNumber = NewNumber Then
                    If AnalogReport = String.Empty Then AnalogReport = My.Resources.str2 & vbNewLine & vbNewLine
                    If AnalogReport.Length > 200 Then
                        Exit For
                    End If
                    AnalogReport &= String.Format("{0}: ""{1}"" und ""{2}""", NewNumber.ToString("0000"), Analog(i).DisplayName, Analog(j).DisplayName) & vbNewLine
                    Exit For
                End If
            Next
            If AnalogReport.Length > 200 Then
                AnalogReport &= My.Resources.str5 & vbNewLine
                Exit For
            End If
        Next

        ' Only positions 0 to DVBS_ReadInIndex are checked, which assumes the live channels lead
        ' the list. An empty satellite list is not checked.
        For i As Integer = 0 To If(DVBS_AbsolutEmpty, -1, DVBS_ReadInIndex - 1)
            ' The j loop runs up to and including DVBS_ReadInIndex, the same bound
            ' reNumberChannels uses.
            NewNumber = If(DVBS(i).isRadio, DVBS(i).Number Or &H4000UI, DVBS(i).Number)
            For j As Integer = i + 1 To DVBS_ReadInIndex
                OtherNumber = If(DVBS(j).isRadio, DVBS(j).Number Or &H4000UI, DVBS(j).Number)
                If OtherNumber = NewNumber Then
                    If DVBSReport = String.Empty Then DVBSReport = My.Resources.str1 & vbNewLine & vbNewLine
                    If DVBSReport.Length > 200 Then
                        Exit For
                    End If
                    DVBSReport &= String.Format("{0}: ""{1}"" und ""{2}""", NewNumber.ToString("0000"), DVBS(i).DisplayName, DVBS(j).DisplayName) & vbNewLine
                    Exit For
                End If
            Next
            If DVBSReport.Length > 200 Then
                DVBSReport &= My.Resources.str5 & vbNewLine
                Exit For
            End If
        Next

        ' The three reports are joined with blank lines between non-empty parts, and str4 is added
        ' when any part is non-empty.
        checkNumberDuppletten = AnalogReport
        If checkNumberDuppletten <> String.Empty Then checkNumberDuppletten &= vbNewLine & DVBCTReport Else checkNumberDuppletten &= DVBCTReport
        If checkNumberDuppletten <> String.Empty Then checkNumberDuppletten &= vbNewLine & DVBSReport Else checkNumberDuppletten &= DVBSReport
        If checkNumberDuppletten <> String.Empty Then checkNumberDuppletten &= vbNewLine & My.Resources.str4
    End Function

    ''' <summary>
    ''' Gives consecutive numbers, in list order, to channels whose isRadio matches. Example:
    ''' StartNumber 1 and a list TV, radio, TV with isRadio False gives 1 and 2 to the two TV
    ''' channels and leaves the radio one unchanged. DVBS stops at DVBS_ReadInIndex or the list end,
    ''' whichever comes first.
    ''' </summary>
    Public Sub reNumberChannels(ByVal isRadio As Boolean, ByVal ct As ChannelType, Optional ByVal StartNumber As UInt16 = 1)
        Dim Number As UInt16 = StartNumber

        'No Break to for
        Dim i As Integer

        Select Case True
            Case ct = tll_ReadSave.ChannelType.Analog
                For i = 0 To Analog.Count - 1
                    If Analog(i).isRadio = isRadio Then
                        Analog(i).Number = Number
                        Number += 1
                    End If
                Next
            Case ct = ChannelType.DVBCT
                For i = 0 To DVBCT.Count - 1
                    If DVBCT(i).isRadio = isRadio Then
                        DVBCT(i).Number = Number
                        Number += 1
                    End If
                Next
            Case ct = ChannelType.DVBS
                For i = 0 To Math.Min(DVBS_ReadInIndex, DVBS.Count - 1)
                    If DVBS(i).isRadio = isRadio Then
                        DVBS(i).Number = Number
                        Number += 1
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Each call passes a property name to Comparer. For DVBS, each later pass sorts only the first
    ''' N entries, with N taken from getDVBSChannelCount, so it relies on the previous pass having
    ''' gathered those entries at the front of the list.
    ''' </summary>
    Public Sub sortChannel(ByVal ct As ChannelType)
        Select Case True
            Case ct = ChannelType.Analog
                Analog.Sort(New Comparer(Of Analog_Channel)("Number", False))
            Case ct = ChannelType.DVBCT
                DVBCT.Sort(New Comparer(Of DVBCT_Channel)("Number", False))
            Case ct = ChannelType.DVBS
                'Sort AfterAllChannels
                DVBS.Sort(New Comparer(Of DVBS_Channel)("isDeadChannel", False))
                DVBS.Sort(0, getDVBSChannelCount(False) + getDVBSChannelCount(True), New Comparer(Of DVBS_Channel)("isInvisibleChannel", False))
                DVBS.Sort(0, getDVBSChannelCount(False), New Comparer(Of DVBS_Channel)("NumberInFile", False))
        End Select
    End Sub

    ''' <summary>
    ''' Linear search that returns the first transponder with a matching ID, or Nothing.
    ''' </summary>
    Public Function getTransponderById(ByVal i As UInt16) As Transponder
        getTransponderById = Nothing
        For Each Transponder As Transponder In Me.Transponder
            If Transponder.ID = i Then
                getTransponderById = Transponder
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Uses i as a list position, not as an ID. The List indexer throws ArgumentOutOfRangeException
    ''' when i is at or past Count.
    ''' </summary>
    Public Function getSatelitteByIndex(ByVal i As Byte) As Satelitte
        getSatelitteByIndex = Satelitte.Item(i)
    End Function

    ''' <summary>
    ''' Returns the first LNB whose SatelitteID equals i, or Nothing when none matches.
    ''' </summary>
    Public Function getLNB_ByIndex(ByVal i As Byte) As LNB
        getLNB_ByIndex = Nothing
        For Each Entry As LNB In LNB
            If Entry.SatelitteID = i Then
                getLNB_ByIndex = Entry
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Goes through the NewChecksum setter, so isChecksumCalculated is updated against the current
    ''' Checksum.
    ''' </summary>
    Public Sub calculateNewChecksum(ByVal Data() As Byte)
        Dim crc32 As New CRC32
        NewChecksum = crc32.GetCrc32(New MemoryStream(Data))
    End Sub

    ''' <summary>
    ''' Writes 8 bytes per live DVBS entry: previous index, next index, own index and 0. This chains
    ''' entries 0..Maxchannel in list order, with 65535 at both ends. Example for three entries:
    ''' (65535,1,0,0), (0,2,1,0), (1,65535,2,0). The rest is padded to 60160 bytes, which is 7520
    ''' slots of 8 bytes.
    ''' </summary>
    Public Function getNewChaosTable() As Byte()
        Dim MemoryStream As New MemoryStream
        Dim Writer As New BinaryWriter(MemoryStream)

        Dim Maxchannel As Integer = getDVBSChannelCount(False) + getDVBSChannelCount(True) - 1
        Dim OldLenght As Integer = ChaosTable_Lenght
        For i As Integer = 0 To Maxchannel


            If i = 0 Then
                Writer.Write(Convert.ToUInt16(65535))
                ' With a single live channel, the first entry is also the last, so both links are
                ' 65535.
                Writer.Write(Convert.ToUInt16(If(i = Maxchannel, 65535, i + 1)))
            Else
                Writer.Write(Convert.ToUInt16(i - 1))
                If i = Maxchannel Then
                    Writer.Write(Convert.ToUInt16(65535))
                Else
                    Writer.Write(Convert.ToUInt16(i + 1))
                End If
            End If
            Writer.Write(Convert.ToUInt16(i))
            Writer.Write(Convert.ToUInt16(0))
        Next

        'LengthFix
        For i As Integer = MemoryStream.ToArray.Length To OldLenght - 1
            ' Padding is 0xFF when the list was fully empty when read, and 0x00 otherwise. With no
            ' live channels the loop above writes nothing, and the whole table is padding.
            If _DVBS_AbsolutEmpty Then
                Writer.Write(Convert.ToByte(255))
            Else : Writer.Write(Convert.ToByte(0))
            End If

        Next

        Return MemoryStream.ToArray
    End Function

    ''' <summary>
    ''' Collects every DVBS entry whose TransponderID matches, including dead and dummy entries.
    ''' </summary>
    Public Function getDVBSChannels_TransponderById(ByVal i As UInt16) As List(Of DVBS_Channel)
        Dim List As New List(Of DVBS_Channel)
        For Each Channel As DVBS_Channel In DVBS
            If Channel.TransponderID = i Then List.Add(Channel)
        Next
        Return List
    End Function

End Class

#End Region

End Namespace
