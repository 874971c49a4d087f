''' <summary>
''' One network adapter found by GlobalSettings, with the TCP/IP settings of its own key.
''' </summary>
Public Class NetworkAdapter
    Implements ICloneable

    ''' <summary>
    ''' These Public fields can be changed after construction, but AdapterSettings is built once
    ''' from the ipConfig given to New and does not follow later changes to IpConfig.
    ''' </summary>
    Public AdapterName As String
    Public Name As String
    Public NetCfgId As String
    Public IpConfig As String
    Public IPAddress As String
    Public Speed As String
    Public AdapterSettings As AdapterSettings

    Public Sub New(ByVal adapterName As String, ByVal name As String, ByVal netCfgId As String, ByVal ipConfig As String, ByVal ipAddress As String, ByVal speed As String)
        Me.AdapterName = adapterName
        Me.Name = name
        Me.NetCfgId = netCfgId
        Me.IpConfig = ipConfig
        Me.IPAddress = ipAddress
        Me.Speed = speed
        AdapterSettings = New AdapterSettings(ipConfig)
    End Sub

    ''' <summary>
    ''' Shares AdapterSettings with this adapter; GlobalSettings.Clone replaces it with its clone.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function
End Class

''' <summary>
''' The adapter's values under HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\IpConfig.
''' </summary>
Public Class AdapterSettings
    Implements ICloneable

    Public MTU As RegSet
    Public TcpWindowSizeAdapter As RegSet
    Public NonBestEffortLimitAdapter As RegSet

    Public Sub New(ByVal ipConfig As String)
        Dim subKey As String = "SYSTEM\CurrentControlSet\Services\" & ipConfig
        ' Each setting starts at -3, so RegSet.SetDescription reads the registry for it. For an
        ' ipConfig of X, the values live under
        ' HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\X.
        MTU = New RegSet("MTU", "HKEY_LOCAL_MACHINE", subKey, "MTU", -3)
        TcpWindowSizeAdapter = New RegSet("TcpWindowSize", "HKEY_LOCAL_MACHINE", subKey, "TCP Receive Window Size", -3)
        NonBestEffortLimitAdapter = New RegSet("NonBestEffortLimit", "HKEY_LOCAL_MACHINE", subKey, "Non Best Effort Limit", -3)
    End Sub

    Public Function Return_Settings() As ArrayList
        ' Builds a new list on each call, in the order MTU, TcpWindowSize, NonBestEffortLimit, but
        ' holds the same RegSet objects, so SetValue on an item changes this AdapterSettings.
        Return New ArrayList From {MTU, TcpWindowSizeAdapter, NonBestEffortLimitAdapter}
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        ' MemberwiseClone alone would leave both copies sharing the three RegSet objects.
        ' Replacing each with its own clone lets the copy's values change without touching the
        ' original.
        Dim tmp As AdapterSettings = CType(MemberwiseClone(), AdapterSettings)
        tmp.MTU = CType(MTU.Clone, RegSet)
        tmp.TcpWindowSizeAdapter = CType(TcpWindowSizeAdapter.Clone, RegSet)
        tmp.NonBestEffortLimitAdapter = CType(NonBestEffortLimitAdapter.Clone, RegSet)
        Return tmp
    End Function
End Class
