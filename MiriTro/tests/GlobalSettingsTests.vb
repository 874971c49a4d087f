Imports System.Net.NetworkInformation

Public Class GlobalSettingsTests

    ''' <summary>
    ''' Flattens Return_Settings into the RegSet values in list order, so two settings objects can
    ''' be compared as plain number sequences.
    ''' </summary>
    Private Shared Function Values(ByVal g As GlobalSettings) As Double()
        Return g.Return_Settings().Cast(Of RegSet)().Select(Function(r) r.GetValue()).ToArray()
    End Function

    <Fact>
    Public Sub SaveSettingsWritesAll31AndReadingGetsThemBack()
        TestRegistry.Clear()
        ' Numbered(1000) gives 1000 to 1030, all distinct, so any value written to the wrong place
        ' or read back from the wrong place breaks the equality.
        Dim saved As GlobalSettings = TestRegistry.Numbered(1000)
        Assert.True(saved.Save_Settings())
        Assert.Equal(Values(saved), Values(TestRegistry.ReadCurrent()))
    End Sub

    <Fact>
    Public Sub SaveSettingsDemoWritesOnlyTheFirstSeven()
        TestRegistry.Clear()
        Dim saved As GlobalSettings = TestRegistry.Numbered(1000)
        Assert.True(saved.Save_Settings_Demo())
        Dim read As Double() = Values(TestRegistry.ReadCurrent())
        Assert.Equal(Values(saved).Take(7), read.Take(7))
        ' Entries past the seventh are not written by the demo save, so on the cleared registry
        ' each one reads back as -1.
        Assert.All(read.Skip(7), Sub(v) Assert.Equal(-1.0, v))
    End Sub

    <Fact>
    Public Sub CloneSharesNoObjects()
        Dim original As GlobalSettings = TestRegistry.Numbered(1)
        Dim copy As GlobalSettings = CType(original.Clone(), GlobalSettings)
        ' Each entry in the two full lists is paired by position and must be a different object,
        ' which means Clone copies every entry rather than sharing it.
        Dim a As ArrayList = original.Return_Settings_All(), b As ArrayList = copy.Return_Settings_All()
        Assert.Equal(a.Count, b.Count)
        For i As Integer = 0 To a.Count - 1
            Assert.NotSame(a(i), b(i))
        Next
        For i As Integer = 0 To original.AdaptersNumber - 1
            Assert.NotSame(original.NetworkAdapters(i), copy.NetworkAdapters(i))
            Assert.NotSame(original.NetworkAdapters(i).AdapterSettings, copy.NetworkAdapters(i).AdapterSettings)
        Next
        ' Numbered(1) makes TcpWindowSize 1, so the original still holding 1 after the copy is set
        ' to 99 shows the two are independent; "-" then reports them as unequal.
        copy.TcpWindowSize.SetValue(99)
        Assert.Equal(1.0, original.TcpWindowSize.GetValue())
        Assert.False(copy - original)
    End Sub

    <Fact>
    Public Sub CompareSettingsChecksOnlyTheFirstNr()
        Dim g1 As GlobalSettings = TestRegistry.Numbered(1)
        Dim g2 As GlobalSettings = TestRegistry.Numbered(1)
        ' With only SackOpts changed, the default comparison still passes but a count of 8 fails,
        ' so SackOpts lies past the default count and within the first eight entries. A count of 0
        ' yields False even when an object is compared with itself.
        g2.SackOpts.SetValue(500)
        Assert.True(g1.CompareSettings(g2))
        Assert.False(g1.CompareSettings(g2, 8))
        Assert.False(g1.CompareSettings(g1, 0))
    End Sub

    <Fact>
    Public Sub EqualityPairsEntriesByPositionAndMinusAlsoComparesAdapters()
        Dim g1 As GlobalSettings = TestRegistry.Numbered(1)
        Dim g2 As GlobalSettings = TestRegistry.Numbered(1)
        Assert.True(g1 = g2)
        Assert.True(g1 - g2)
        ' Changing two entries makes = false, because = pairs the entries in order, position by
        ' position.
        g2.TcpWindowSize.SetValue(2)
        g2.GlobalMaxTcpWindowSize.SetValue(1)
        Assert.True(g1 <> g2)

        Dim g3 As GlobalSettings = TestRegistry.Numbered(1)
        Assert.NotEqual(0, g3.AdaptersNumber)
        ' Only the first adapter's address differs, so = still holds, but "-", which also compares
        ' adapters, does not.
        g3.NetworkAdapters(0).IPAddress = "192.0.2.1"
        Assert.True(g1 = g3)
        Assert.False(g1 - g3)

        Dim none1 As GlobalSettings = TestRegistry.Numbered(1), none2 As GlobalSettings = TestRegistry.Numbered(1)
        ' When both adapter lists are Nothing, "-" treats them as equal, while = against an object
        ' that has adapters is false in both directions.
        none1.NetworkAdapters = Nothing
        none2.NetworkAdapters = Nothing
        Assert.True(none1 - none2)
        Assert.False(g1 = none1)
        Assert.False(none1 = g1)
    End Sub

    <Fact>
    Public Sub AdaptersAreThisMachinesInterfaces()
        ' An interface with no address of its own is looked up under Interfaces; a key there
        ' without an IPAddress value must not end the scan.
        TestRegistry.Clear()
        ' Creates an empty Interfaces key for every interface id, so each lookup finds a key with
        ' no IPAddress value in it.
        For Each n As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\Tcpip\Parameters\Interfaces\" & n.Id).Close()
        Next
        ' The expected order is that of GetAllNetworkInterfaces, keeping only the interfaces with
        ' IPv4 properties, and it is compared element by element with the adapters' NetCfgId
        ' values.
        Dim expected = NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.GetIPProperties().GetIPv4Properties() IsNot Nothing).Select(Function(n) n.Id)
        Dim listed = New GlobalSettings().NetworkAdapters.Select(Function(a) a.NetCfgId)
        Assert.Equal(expected, listed)
    End Sub
End Class
