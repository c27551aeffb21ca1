Imports System.IO
Imports welraDex.bribelix.LGTV

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reads the generated list directly through tll_ReadSave, without opening any window.
''' </summary>
Public Class ListFileTests

    <Fact>
    Public Sub OpeningAListGivesItsChannelsCountsAndAMatchingChecksum()
        Dim list As New tll_ReadSave(TestTll.Write())

        Assert.Equal({"ARD", "ZDF", "WDR", "Radio Eins"}, list.Analog.Select(Function(c) c.DisplayName))
        Assert.Equal({"Das Erste HD", "arte", "KiKA", "Bayern 3"}, list.DVBCT.Select(Function(c) c.DisplayName))
        ' The analog count with False is 3, the TV channels without Radio Eins; the cable count
        ' with True is 1, its single radio channel.
        Assert.Equal(3, list.getChannelCount(tll_ReadSave.ChannelType.Analog, False))
        Assert.Equal(1, list.getChannelCount(tll_ReadSave.ChannelType.DVBCT, True))
        ' All six satellite channels are counted here, and four of them are TV.
        Assert.Equal(6, list.getDVBSChannelCount(False))
        Assert.Equal(4, list.getChannelCount(tll_ReadSave.ChannelType.DVBS, False))
        Assert.Equal(3, list.Transponder.Count)
        Assert.Equal(2, list.LNB.Count)
        Assert.True(list.isChecksumCalculated)
    End Sub

    <Fact>
    Public Sub SatelliteNamesKeepTheirShortNameMarkers()
        Dim list As New tll_ReadSave(TestTll.Write())
        ' Index 1 is the channel written with markers around ZDF; the display name drops the
        ' markers, and getShortName returns the text between them.
        Dim zdf = list.DVBS(1)

        Assert.Equal("ZDF HD", zdf.DisplayName)
        Assert.Equal("ZDF", zdf.getShortName())
        Assert.Equal("19,2 Ost", list.Satelitte(0).Position)
    End Sub

    <Fact>
    Public Sub SavingAnUnchangedListWritesTheSameChannelsBack()
        Dim file As String = TestTll.Write()
        Dim copy As String = Path.Combine(Path.GetDirectoryName(file), "xxLM-copy.tll")
        Dim list As New tll_ReadSave(file)

        list.SaveToFile(copy)
        Dim again As New tll_ReadSave(copy)

        Assert.True(again.isChecksumCalculated)
        Assert.Equal(list.DVBS.Select(Function(c) c.DisplayName), again.DVBS.Select(Function(c) c.DisplayName))
        ' The copy must match the source byte for byte, including the checksum.
        Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(copy))

        ' A number with the high bit set must come back unchanged after a save.
        list.DVBS(4).Number = &H8001US
        list.SaveToFile(copy)
        Assert.Equal(&H8001US, New tll_ReadSave(copy).DVBS.Single(Function(c) c.DisplayName = "Bayern 3").Number)
    End Sub

End Class
