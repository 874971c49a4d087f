' Gathers a fixed set of Windows networking registry values as RegSet objects, together with a
' list of the machine's network adapters, and offers cloning, saving and comparing of the whole
' set. Each constructor aims every RegSet at a root key name, a subkey path and a value name, then
' runs the adapter scan. The scan fills NetworkAdapters through AddAdapter from NetworkInterface
' data and, on systems with a major version below 6 where that finds nothing, from the registry.
' Return_Settings fixes the order of the 31 global settings, and Return_Settings_All appends each
' adapter's settings after them. The save and compare methods and the = operator walk that order
' by index, so reordering the list changes what they touch.
Imports System.Collections
Imports Microsoft.Win32

Imports System.Net
Imports System.Net.Sockets
Imports System.Net.NetworkInformation

''' <summary>
''' All registry lookups and the adapter scan run inside the constructors, so creating an instance,
''' including through Clone, reads the registry and enumerates interfaces.
''' </summary>
Public Class GlobalSettings
    Implements ICloneable
    ''' <summary>
    ''' Clone, Return_Settings and operator - each list these 31 RegSet fields by name. A new field
    ''' only takes part in copying, saving and comparing once it is added to all three.
    ''' </summary>
    Public TcpWindowSize As RegSet
    Public GlobalMaxTcpWindowSize As RegSet
    Public EnablePMTUDiscovery As RegSet
    Public EnablePMTUBHDetect As RegSet
    Public SackOpts As RegSet
    Public TcpRecvSegmentSize As RegSet
    Public KeepAliveTime As RegSet
    Public DefaultTTL As RegSet
    Public TcpMaxDupAcks As RegSet
    Public Tcp1323Opts As RegSet
    Public DisableUserTOSSetting As RegSet
    Public DefaultTOSValue As RegSet
    Public MaxConnectionsPerServer As RegSet
    Public MaxConnectionsPer1_0Server As RegSet
    Public InternetMTU As RegSet
    Public MaxNegativeCacheTtl As RegSet
    Public NegativeCacheTime As RegSet
    Public NetFailureCacheTime As RegSet
    Public NegativeSOACacheTime As RegSet
    Public NonBestEffortLimit As RegSet
    Public LocalPriority As RegSet
    Public HostsPriority As RegSet
    Public DnsPriority As RegSet
    Public NetbtPriority As RegSet
    Public SizReqBuf As RegSet
    Public ProtocolMTU As RegSet
    Public SessionKeepAlive As RegSet
    Public BcastNameQueryCount As RegSet
    Public BcastQueryTimeout As RegSet
    Public CacheTimeout As RegSet
    Public LANBrowsing As RegSet
    ''' <summary>
    ''' Stays Nothing until AddAdapter stores the first adapter; code that reads it directly must
    ''' check for Nothing, as AdaptersNumber and Return_Settings_Adapters do.
    ''' </summary>
    Public NetworkAdapters() As NetworkAdapter
    ''' <summary>
    ''' Shared by all instances. Only the registry scan writes it, with the name of the
    ''' Control\Network subkey whose default value is "Network Adapters", so a later instance reuses
    ''' whatever an earlier scan found.
    ''' </summary>
    Public Shared NetworkAdaptersID As String = ""


    ''' <summary>
    ''' Produces a copy by building a fresh instance and replacing its adapters and each of its
    ''' RegSet fields with clones of this instance's.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' This runs the parameterless constructor, which builds its own RegSets and scans adapters
        ' again. When this instance has no adapters, the If below is skipped and the copy keeps
        ' the adapters its own scan found.
        Dim tmp As New GlobalSettings
        If Not Me.NetworkAdapters Is Nothing Then
            ' Array.Clone gives a new array of the same length that still holds this instance's
            ' adapter objects. The loop then replaces each slot with the adapter's own Clone and
            ' gives it a separately cloned AdapterSettings.
            tmp.NetworkAdapters = CType(Me.NetworkAdapters.Clone(), NetworkAdapter())
            For c As Integer = 0 To tmp.NetworkAdapters.Length - 1
                tmp.NetworkAdapters(c) = CType(Me.NetworkAdapters(c).Clone(), NetworkAdapter)
                tmp.NetworkAdapters(c).AdapterSettings = CType(Me.NetworkAdapters(c).AdapterSettings.Clone(), AdapterSettings)
            Next
        End If
        ' Each of the 31 global fields is replaced with a clone of the matching field here. A
        ' field left out of this list would keep the value the constructor built, not this
        ' instance's.
        tmp.TcpWindowSize = CType(Me.TcpWindowSize.Clone, RegSet)
        tmp.GlobalMaxTcpWindowSize = CType(Me.GlobalMaxTcpWindowSize.Clone, RegSet)
        tmp.EnablePMTUDiscovery = CType(Me.EnablePMTUDiscovery.Clone, RegSet)
        tmp.EnablePMTUBHDetect = CType(Me.EnablePMTUBHDetect.Clone, RegSet)
        tmp.SackOpts = CType(Me.SackOpts.Clone, RegSet)
        tmp.DefaultTTL = CType(Me.DefaultTTL.Clone, RegSet)
        tmp.TcpMaxDupAcks = CType(Me.TcpMaxDupAcks.Clone, RegSet)
        tmp.Tcp1323Opts = CType(Me.Tcp1323Opts.Clone, RegSet)
        tmp.InternetMTU = CType(Me.InternetMTU.Clone, RegSet)
        tmp.ProtocolMTU = CType(Me.ProtocolMTU.Clone, RegSet)


        tmp.TcpRecvSegmentSize = CType(Me.TcpRecvSegmentSize.Clone, RegSet)
        tmp.KeepAliveTime = CType(Me.KeepAliveTime.Clone, RegSet)
        tmp.MaxConnectionsPerServer = CType(Me.MaxConnectionsPerServer.Clone, RegSet)
        tmp.MaxConnectionsPer1_0Server = CType(Me.MaxConnectionsPer1_0Server.Clone, RegSet)
        tmp.DefaultTOSValue = CType(Me.DefaultTOSValue.Clone, RegSet)
        tmp.DisableUserTOSSetting = CType(Me.DisableUserTOSSetting.Clone, RegSet)
        tmp.NonBestEffortLimit = CType(Me.NonBestEffortLimit.Clone, RegSet)
        tmp.MaxNegativeCacheTtl = CType(Me.MaxNegativeCacheTtl.Clone, RegSet)
        tmp.NegativeCacheTime = CType(Me.NegativeCacheTime.Clone, RegSet)
        tmp.NetFailureCacheTime = CType(Me.NetFailureCacheTime.Clone, RegSet)
        tmp.NegativeSOACacheTime = CType(Me.NegativeSOACacheTime.Clone, RegSet)
        tmp.LocalPriority = CType(Me.LocalPriority.Clone, RegSet)
        tmp.HostsPriority = CType(Me.HostsPriority.Clone, RegSet)
        tmp.DnsPriority = CType(Me.DnsPriority.Clone, RegSet)
        tmp.NetbtPriority = CType(Me.NetbtPriority.Clone, RegSet)
        tmp.SessionKeepAlive = CType(Me.SessionKeepAlive.Clone, RegSet)
        tmp.BcastNameQueryCount = CType(Me.BcastNameQueryCount.Clone, RegSet)
        tmp.BcastQueryTimeout = CType(Me.BcastQueryTimeout.Clone, RegSet)
        tmp.CacheTimeout = CType(Me.CacheTimeout.Clone, RegSet)
        tmp.LANBrowsing = CType(Me.LANBrowsing.Clone, RegSet)
        tmp.SizReqBuf = CType(Me.SizReqBuf.Clone, RegSet)
        Return tmp
    End Function

    ''' <summary>
    ''' Appends one adapter to NetworkAdapters by growing the array one slot at a time; a Nothing
    ''' argument leaves the array unchanged.
    ''' </summary>
    Private Sub AddAdapter(ByVal Adapter As NetworkAdapter)
        If Not Adapter Is Nothing Then
            If NetworkAdapters Is Nothing Then
                ' The first adapter creates a one-element array (upper bound 0).
                ReDim NetworkAdapters(0)
            Else
                ' ReDim takes the new upper bound, so passing the old Length adds exactly one
                ' slot. For example, a Length of 2 becomes 3, and the new adapter lands at index 2
                ' on the next line.
                ReDim Preserve NetworkAdapters(NetworkAdapters.Length)
            End If
            NetworkAdapters(NetworkAdapters.Length - 1) = Adapter
        End If
    End Sub

    ''' <summary>
    ''' Gives 0 while the array is still Nothing, so callers can test the count without checking for
    ''' Nothing first.
    ''' </summary>
    Public ReadOnly Property AdaptersNumber() As Integer
        Get
            If NetworkAdapters Is Nothing Then Return 0

            Return NetworkAdapters.Length
        End Get
    End Property

    ''' <summary>
    ''' Builds adapters from NetworkInterface data. It joins each interface's short unicast
    ''' addresses with spaces and falls back to the registry when none qualify. Only interfaces that
    ''' report IPv4 properties are added.
    ''' </summary>
    Private Sub Find_Network_Adapters_Second()
        Dim Key, basekey As RegistryKey
        Dim adapterIP As String

        ' Any exception ends the whole scan silently. Adapters added before it stay in
        ' NetworkAdapters, and Find_Network_Adapters then sees only those.
        Try
            basekey = Registry.LocalMachine

            adapterIP = ""

            Dim nics As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
            Dim netInterface As NetworkInterface
            For Each netInterface In nics

                ' Reset for each interface, so one interface's addresses never carry over to the
                ' next.
                adapterIP = ""
                ' A loopback interface jumps past address collection and the registry lookup, so
                ' its address stays empty. It still reaches the IPv4 check at BYPASS and can be
                ' added.
                If netInterface.NetworkInterfaceType = NetworkInterfaceType.Loopback Then GoTo BYPASS
                Dim uniCast As UnicastIPAddressInformationCollection = netInterface.GetIPProperties().UnicastAddresses

                For Each ip As IPAddressInformation In uniCast
                    If Not ip.Address.ToString.Length > 15 Then
                        adapterIP = adapterIP & " " & ip.Address.ToString
                    End If
                Next

                adapterIP = adapterIP.Trim
                If adapterIP = "" Then
                    ' With no usable unicast address, the interface's own registry key, named by
                    ' its Id, is read instead.
                    Key = basekey.OpenSubKey("SYSTEM\CurrentControlSet\Services\Tcpip\Parameters\Interfaces\" & netInterface.Id)

                    If Key IsNot Nothing Then
                        ' IPAddress is a multi-string value and only its first entry is used. An
                        ' absent value reads as one empty entry.
                        adapterIP = Key.GetValue("IPAddress", New String() {""})(0).ToString

                        If adapterIP = "" Then
                            ' An empty or absent IPAddress falls back to the autoconfiguration
                            ' address, which is empty when it is absent too.
                            adapterIP = Key.GetValue("IPAutoconfigurationAddress", "").ToString
                        End If
                        ' Closed only when it was opened; on the path without a registry lookup,
                        ' Key is never set for this interface.
                        Key.Close()
                    End If

                End If

BYPASS:
                ' This is the only filter on adding. Interfaces without IPv4 properties are
                ' skipped whatever addresses they have.
                If Not netInterface.GetIPProperties().GetIPv4Properties() Is Nothing Then
                    ' The fourth argument is a path relative to Services, the same form the
                    ' registry scan passes from an IpConfig value. Speed comes from FormatSpeed in
                    ' bits per second.
                    Dim adapter As New NetworkAdapter(netInterface.Description, netInterface.Name, netInterface.Id, "Tcpip\Parameters\Interfaces\" & netInterface.Id, adapterIP, FormatSpeed(netInterface.Speed, "bps"))
                    AddAdapter(adapter)
                End If

            Next


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Indexed by the power of 1000 that FormatSpeed picks: index 0 is a space for values below
    ''' 1000, then K, M and G.
    ''' </summary>
    Private Shared prefixes As Char() = {" "c, "K"c, "M"c, "G"c}

    ''' <summary>
    ''' val must be below 1e12, so that p/3 stays at most 3, the last index of prefixes. A speed
    ''' below 1, as a disconnected adapter reports, is unknown and gives an empty string, as the
    ''' registry scan's adapters have.
    ''' </summary>
    Private Shared Function FormatSpeed(ByVal val As Double, ByVal unit As String) As String
        If val < 1 Then Return ""
        ' p is the largest multiple of 3 not above the value's decimal exponent. For 100,000,000,
        ' Log10 is 8, 8/3 floors to 2 and p is 6. For 500, p is 0.
        Dim p As Integer = CInt(Math.Floor(Math.Log10(val) / 3) * 3)
        ' p is always a multiple of 3, so p/3 is a whole number and CInt does no rounding. p = 6
        ' selects "M".
        Dim prefix As Char = prefixes(CInt(p / 3))
        Dim v As Double = val / Math.Pow(10, p)
        ' One decimal place is always shown. 100,000,000 gives "100.0Mbps", 1,000 gives "1.0Kbps",
        ' and 500 gives "500.0 bps", with the space prefix.
        Return String.Format("{0:0.0}{1}{2}", v, prefix, unit)
    End Function


    ''' <summary>
    ''' Chooses the scan strategy by operating system major version. Both branches start with the
    ''' NetworkInterface scan.
    ''' </summary>
    Private Sub Find_Network_Adapters()
        If Environment.OSVersion.Version.Major < 6 Then
            Find_Network_Adapters_Second()
            ' The registry scan runs only when the interface scan added nothing, so the two
            ' sources never both add adapters in one instance.
            If AdaptersNumber = 0 Then
                Find_Network_Adapters_First()
            End If
        Else
            Find_Network_Adapters_Second()
        End If
    End Sub

    ''' <summary>
    ''' Builds adapters from the registry alone. It finds the network adapter class key, follows
    ''' each subkey's NetCfgInstanceId to its Tcpip adapter key, and reads the IP address from the
    ''' key that IpConfig names.
    ''' </summary>
    Private Sub Find_Network_Adapters_First()
        Dim Key As RegistryKey
        Dim basekey As RegistryKey
        Dim saveString As String()
        Dim i, j As Integer
        Dim adapterName As String
        Dim adapterKey As String
        Dim Name As String
        Dim IPAddress As String
        Dim adapter As NetworkAdapter

        Try
            basekey = Registry.LocalMachine
            Key = basekey.OpenSubKey("SYSTEM\CurrentControlSet\Control\Network")
            ' Without the Control\Network key, nothing is scanned and NetworkAdaptersID keeps its
            ' earlier value.
            If Key Is Nothing Then Exit Sub
            saveString = Key.GetSubKeyNames()
            For i = 0 To saveString.Length - 1
                Key = basekey.OpenSubKey("SYSTEM\CurrentControlSet\Control\Network\" & saveString(i))
                If Not Key Is Nothing Then
                    ' The subkey's default value is compared. An absent default value never
                    ' matches, so such subkeys are passed over.
                    If CStr(Key.GetValue("")) = "Network Adapters" Then
                        ' Stored in the shared field and the search stops at the first match. When
                        ' no subkey matches, the Class path below is built with the field's
                        ' previous value.
                        NetworkAdaptersID = saveString(i)
                        Exit For
                    End If
                End If
            Next

            Key = basekey.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\" & NetworkAdaptersID)
            If Not Key Is Nothing Then
                saveString = Key.GetSubKeyNames
                For j = 0 To saveString.Length - 1
                    Key = basekey.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\" & NetworkAdaptersID & "\" & saveString(j))
                    If Not Key Is Nothing Then
                        ' Subkeys without a NetCfgInstanceId value are skipped. Its text names
                        ' both the Tcpip adapter key and the Connection key read further down.
                        adapterKey = Key.GetValue("NetCfgInstanceId")
                        If Not adapterKey Is Nothing Then
                            Key = basekey.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\" & NetworkAdaptersID & "\" & saveString(j))
                            If Not Key Is Nothing Then
                                ' The driver description becomes the adapter's first constructor
                                ' argument, as the interface description does in the other scan.
                                adapterName = Key.GetValue("DriverDesc")
                                ' Adapters without a key under Tcpip\Parameters\Adapters are
                                ' skipped entirely.
                                Key = basekey.OpenSubKey("SYSTEM\CurrentControlSet\Services\Tcpip\Parameters\Adapters\" & adapterKey)
                                If Not Key Is Nothing Then
                                    ' IpConfig is a multi-string naming a key under Services. Its
                                    ' first entry is used and stored as the adapter's IpConfig;
                                    ' an absent value reads as Nothing and the adapter is skipped.
                                    Dim IPconf As String = CStr(Key.GetValue("IpConfig", New String() {Nothing})(0))
                                    If Not IPconf Is Nothing Then
                                        ' Registry.GetValue returns the default "" when the Name
                                        ' value is absent, and Nothing when the Connection key is;
                                        ' CStr takes both.
                                        Name = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Network\" & NetworkAdaptersID & "\" & adapterKey & "\Connection", "Name", ""))

                                        Key = basekey.OpenSubKey("SYSTEM\CurrentControlSet\Services\" & IPconf)
                                        ' Reset for each adapter. When the key that IpConfig names
                                        ' is missing, the adapter is still added, with an empty
                                        ' address.
                                        IPAddress = ""
                                        If Not Key Is Nothing Then
                                            IPAddress = Key.GetValue("IPAddress", New String() {""})(0).ToString
                                        End If
                                        ' The registry gives no link speed, so this scan always
                                        ' passes an empty speed string.
                                        adapter = New NetworkAdapter(adapterName, Name, adapterKey, IPconf, IPAddress, "")
                                        AddAdapter(adapter)
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds every RegSet with an empty display name and -3 as its last argument, then scans
    ''' adapters. The other two constructors build the same keys and value names.
    ''' </summary>
    Public Sub New()

        Dim baseKeyName As String = "HKEY_LOCAL_MACHINE"
        Dim subKey As String = "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters"

        ' The first twelve settings share the Tcpip\Parameters key; baseKeyName and subKey are
        ' reassigned before each later group.
        TcpWindowSize = New RegSet("TcpWindowSize", baseKeyName, subKey, "", -3)
        GlobalMaxTcpWindowSize = New RegSet("GlobalMaxTcpWindowSize", baseKeyName, subKey, "", -3)
        EnablePMTUDiscovery = New RegSet("EnablePMTUDiscovery", baseKeyName, subKey, "", -3)
        EnablePMTUBHDetect = New RegSet("EnablePMTUBHDetect", baseKeyName, subKey, "", -3)
        SackOpts = New RegSet("SackOpts", baseKeyName, subKey, "", -3)
        DefaultTTL = New RegSet("DefaultTTL", baseKeyName, subKey, "", -3)
        TcpMaxDupAcks = New RegSet("TcpMaxDupAcks", baseKeyName, subKey, "", -3)
        Tcp1323Opts = New RegSet("Tcp1323Opts", baseKeyName, subKey, "", -3)
        DisableUserTOSSetting = New RegSet("DisableUserTOSSetting", baseKeyName, subKey, "", -3)
        DefaultTOSValue = New RegSet("DefaultTOSValue", baseKeyName, subKey, "", -3)
        TcpRecvSegmentSize = New RegSet("TcpRecvSegmentSize", baseKeyName, subKey, "", -3)
        KeepAliveTime = New RegSet("KeepAliveTime", baseKeyName, subKey, "", -3)

        baseKeyName = "HKEY_CURRENT_USER"
        subKey = "Software\Microsoft\Windows\CurrentVersion\Internet Settings"
        MaxConnectionsPerServer = New RegSet("MaxConnectionsPerServer", baseKeyName, subKey, "", -3)
        MaxConnectionsPer1_0Server = New RegSet("MaxConnectionsPer1_0Server", baseKeyName, subKey, "", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\ICSharing\Settings\General"
        InternetMTU = New RegSet("InternetMTU", baseKeyName, subKey, "", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\Dnscache\Parameters"
        MaxNegativeCacheTtl = New RegSet("MaxNegativeCacheTtl", baseKeyName, subKey, "", -3)
        NegativeCacheTime = New RegSet("NegativeCacheTime", baseKeyName, subKey, "", -3)
        NetFailureCacheTime = New RegSet("NetFailureCacheTime", baseKeyName, subKey, "", -3)
        NegativeSOACacheTime = New RegSet("NegativeSOACacheTime", baseKeyName, subKey, "", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SOFTWARE\Policies\Microsoft\Windows\Psched"
        NonBestEffortLimit = New RegSet("NonBestEffortLimit", baseKeyName, subKey, "", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\Tcpip\ServiceProvider"
        LocalPriority = New RegSet("LocalPriority", baseKeyName, subKey, "", -3)
        HostsPriority = New RegSet("HostsPriority", baseKeyName, subKey, "", -3)
        DnsPriority = New RegSet("DnsPriority", baseKeyName, subKey, "", -3)
        NetbtPriority = New RegSet("NetbtPriority", baseKeyName, subKey, "", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "System\CurrentControlSet\Services\LanmanServer\Parameters"
        SizReqBuf = New RegSet("SizReqBuf", baseKeyName, subKey, "", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\NdisWan\Parameters\Protocols\0"
        ProtocolMTU = New RegSet("ProtocolMTU", baseKeyName, subKey, "", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\Netbt\Parameters"
        SessionKeepAlive = New RegSet("SessionKeepAlive", baseKeyName, subKey, "", -3)
        BcastNameQueryCount = New RegSet("BcastNameQueryCount", baseKeyName, subKey, "", -3)
        BcastQueryTimeout = New RegSet("BcastQueryTimeout", baseKeyName, subKey, "", -3)
        CacheTimeout = New RegSet("CacheTimeout", baseKeyName, subKey, "", -3)

        ' DaldaDor.FindSubKeyName is given the ControlPanel NameSpace path and "Scheduled Tasks";
        ' its result names the key used for LAN browsing.
        Dim [nameSpace] As String = DaldaDor.FindSubKeyName("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace", "Scheduled Tasks")
        ' An empty result is replaced by a fixed key name, so the path below never ends in an
        ' empty component.
        If [nameSpace] = "" Then [nameSpace] = "{D6277990-4C6A-11CF-8D87-00AA0060F5BF}"
        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\RemoteComputer\NameSpace\" & [nameSpace]
        ' The registry value name and the final subkey component are the same string, and the
        ' display name is "LAN Browsing" even in this constructor.
        LANBrowsing = New RegSet([nameSpace], baseKeyName, subKey, "LAN Browsing", -3)

        ' Adapters are scanned after every RegSet exists, so an exception swallowed in the scan
        ' cannot leave a RegSet field unset.
        Find_Network_Adapters()
    End Sub

    ''' <summary>
    ''' Same keys and values as the parameterless constructor, but each RegSet gets a readable
    ''' display name. The Boolean only selects this overload.
    ''' </summary>
    Public Sub New(ByVal WithNickNames As Boolean)
        Dim baseKeyName As String = "HKEY_LOCAL_MACHINE"
        Dim subKey As String = "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters"

        TcpWindowSize = New RegSet("TcpWindowSize", baseKeyName, subKey, "TCP Receive Window Size", -3)
        ' Shares its display name with TcpWindowSize, so the two can't be told apart by display
        ' name alone.
        GlobalMaxTcpWindowSize = New RegSet("GlobalMaxTcpWindowSize", baseKeyName, subKey, "TCP Receive Window Size", -3)
        EnablePMTUDiscovery = New RegSet("EnablePMTUDiscovery", baseKeyName, subKey, "Path MTU AutoDiscovery", -3)
        EnablePMTUBHDetect = New RegSet("EnablePMTUBHDetect", baseKeyName, subKey, "Path MTU Black Hole Detection", -3)
        SackOpts = New RegSet("SackOpts", baseKeyName, subKey, "Sack Options", -3)
        DefaultTTL = New RegSet("DefaultTTL", baseKeyName, subKey, "Time To Live", -3)
        TcpMaxDupAcks = New RegSet("TcpMaxDupAcks", baseKeyName, subKey, "Maximum Duplicates Acknowledgements", -3)
        Tcp1323Opts = New RegSet("Tcp1323Opts", baseKeyName, subKey, "Large Window Scaling Options", -3)
        DisableUserTOSSetting = New RegSet("DisableUserTOSSetting", baseKeyName, subKey, "Disable User Type Of Service Settings", -3)
        DefaultTOSValue = New RegSet("DefaultTOSValue", baseKeyName, subKey, "Default Type Of Service Value", -3)
        TcpRecvSegmentSize = New RegSet("TcpRecvSegmentSize", baseKeyName, subKey, "Maximum Segment Size", -3)
        KeepAliveTime = New RegSet("KeepAliveTime", baseKeyName, subKey, "Keep Alive Time", -3)

        baseKeyName = "HKEY_CURRENT_USER"
        subKey = "Software\Microsoft\Windows\CurrentVersion\Internet Settings"
        MaxConnectionsPerServer = New RegSet("MaxConnectionsPerServer", baseKeyName, subKey, "IExplorer Maximum Connections Per Server", -3)
        MaxConnectionsPer1_0Server = New RegSet("MaxConnectionsPer1_0Server", baseKeyName, subKey, "IExplorer Maximum Connections Per Server1_0", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\ICSharing\Settings\General"
        InternetMTU = New RegSet("InternetMTU", baseKeyName, subKey, "Internet Connection Sharing MTU", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\Dnscache\Parameters"
        MaxNegativeCacheTtl = New RegSet("MaxNegativeCacheTtl", baseKeyName, subKey, "Max Negative Cache TimeToLive ", -3)
        NegativeCacheTime = New RegSet("NegativeCacheTime", baseKeyName, subKey, "Negative Cache Time", -3)
        NetFailureCacheTime = New RegSet("NetFailureCacheTime", baseKeyName, subKey, "Network Failure Cache Time", -3)
        NegativeSOACacheTime = New RegSet("NegativeSOACacheTime", baseKeyName, subKey, "Negative SOA Cache Time", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SOFTWARE\Policies\Microsoft\Windows\Psched"
        NonBestEffortLimit = New RegSet("NonBestEffortLimit", baseKeyName, subKey, "Non Best Effort Limit", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\Tcpip\ServiceProvider"
        LocalPriority = New RegSet("LocalPriority", baseKeyName, subKey, "Local Priority", -3)
        HostsPriority = New RegSet("HostsPriority", baseKeyName, subKey, "Hosts Priority", -3)
        DnsPriority = New RegSet("DnsPriority", baseKeyName, subKey, "Dns Priority", -3)
        NetbtPriority = New RegSet("NetbtPriority", baseKeyName, subKey, "Netbt Priority", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "System\CurrentControlSet\Services\LanmanServer\Parameters"
        SizReqBuf = New RegSet("SizReqBuf", baseKeyName, subKey, "LAN Request Buffer Size", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\NdisWan\Parameters\Protocols\0"
        ProtocolMTU = New RegSet("ProtocolMTU", baseKeyName, subKey, "Protocol MTU", -3)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\Netbt\Parameters"
        SessionKeepAlive = New RegSet("SessionKeepAlive", baseKeyName, subKey, "Session Keep Alive", -3)
        BcastNameQueryCount = New RegSet("BcastNameQueryCount", baseKeyName, subKey, "Broadcast Name Query Count", -3)
        BcastQueryTimeout = New RegSet("BcastQueryTimeout", baseKeyName, subKey, "Broadcast Query Timeout", -3)
        CacheTimeout = New RegSet("CacheTimeout", baseKeyName, subKey, "Cache Timeout", -3)

        Dim [nameSpace] As String = DaldaDor.FindSubKeyName("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace", "Scheduled Tasks")
        If [nameSpace] = "" Then [nameSpace] = "{D6277990-4C6A-11CF-8D87-00AA0060F5BF}"
        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\RemoteComputer\NameSpace\" & [nameSpace]
        LANBrowsing = New RegSet([nameSpace], baseKeyName, subKey, "LAN Browsing", -3)

        Find_Network_Adapters()
    End Sub

    ''' <summary>
    ''' Takes one Double per global setting, in the same order as the fields, and passes it as each
    ''' RegSet's last argument where the other constructors pass -3.
    ''' </summary>
    Public Sub New(ByVal TcpWindowSize As Double, ByVal GlobalMaxTcpWindowSize As Double, ByVal EnablePMTUDiscovery As Double, ByVal EnablePMTUBHDetect As Double, ByVal SackOpts As Double, _
                    ByVal TcpRecvSegmentSize As Double, ByVal KeepAliveTime As Double, ByVal DefaultTTL As Double, ByVal TcpMaxDupAcks As Double, ByVal Tcp1323Opts As Double, ByVal DisableUserTOSSetting As Double, _
                    ByVal DefaultTOSValue As Double, ByVal MaxConnectionsPerServer As Double, ByVal MaxConnectionsPer1_0Server As Double, ByVal InternetMTU As Double, ByVal MaxNegativeCacheTtl As Double, _
                    ByVal NegativeCacheTime As Double, ByVal NetFailureCacheTime As Double, ByVal NegativeSOACacheTime As Double, ByVal NonBestEffortLimit As Double, ByVal LocalPriority As Double, ByVal HostsPriority As Double, _
                    ByVal DnsPriority As Double, ByVal NetbtPriority As Double, ByVal SizReqBuf As Double, ByVal ProtocolMTU As Double, ByVal SessionKeepAlive As Double, ByVal BcastNameQueryCount As Double, ByVal BcastQueryTimeout As Double, ByVal CacheTimeout As Double, ByVal LANBrowsing As Double)
        Dim baseKeyName As String = "HKEY_LOCAL_MACHINE"
        Dim subKey As String = "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters"

        ' Me is required on each line because every parameter has the same name as its field.
        ' Without it, the assignment would target the Double parameter and leave the field
        ' Nothing.
        Me.TcpWindowSize = New RegSet("TcpWindowSize", baseKeyName, subKey, "", TcpWindowSize)
        Me.GlobalMaxTcpWindowSize = New RegSet("GlobalMaxTcpWindowSize", baseKeyName, subKey, "", GlobalMaxTcpWindowSize)
        Me.EnablePMTUDiscovery = New RegSet("EnablePMTUDiscovery", baseKeyName, subKey, "", EnablePMTUDiscovery)
        Me.EnablePMTUBHDetect = New RegSet("EnablePMTUBHDetect", baseKeyName, subKey, "", EnablePMTUBHDetect)
        Me.SackOpts = New RegSet("SackOpts", baseKeyName, subKey, "", SackOpts)
        Me.DefaultTTL = New RegSet("DefaultTTL", baseKeyName, subKey, "", DefaultTTL)
        Me.TcpMaxDupAcks = New RegSet("TcpMaxDupAcks", baseKeyName, subKey, "", TcpMaxDupAcks)
        Me.Tcp1323Opts = New RegSet("Tcp1323Opts", baseKeyName, subKey, "", Tcp1323Opts)
        Me.DisableUserTOSSetting = New RegSet("DisableUserTOSSetting", baseKeyName, subKey, "", DisableUserTOSSetting)
        Me.DefaultTOSValue = New RegSet("DefaultTOSValue", baseKeyName, subKey, "", DefaultTOSValue)
        Me.TcpRecvSegmentSize = New RegSet("TcpRecvSegmentSize", baseKeyName, subKey, "", TcpRecvSegmentSize)
        Me.KeepAliveTime = New RegSet("KeepAliveTime", baseKeyName, subKey, "", KeepAliveTime)

        baseKeyName = "HKEY_CURRENT_USER"
        subKey = "Software\Microsoft\Windows\CurrentVersion\Internet Settings"
        Me.MaxConnectionsPerServer = New RegSet("MaxConnectionsPerServer", baseKeyName, subKey, "", MaxConnectionsPerServer)
        Me.MaxConnectionsPer1_0Server = New RegSet("MaxConnectionsPer1_0Server", baseKeyName, subKey, "", MaxConnectionsPer1_0Server)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\ICSharing\Settings\General"
        Me.InternetMTU = New RegSet("InternetMTU", baseKeyName, subKey, "", InternetMTU)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\Dnscache\Parameters"
        Me.MaxNegativeCacheTtl = New RegSet("MaxNegativeCacheTtl", baseKeyName, subKey, "", MaxNegativeCacheTtl)
        Me.NegativeCacheTime = New RegSet("NegativeCacheTime", baseKeyName, subKey, "", NegativeCacheTime)
        Me.NetFailureCacheTime = New RegSet("NetFailureCacheTime", baseKeyName, subKey, "", NetFailureCacheTime)
        Me.NegativeSOACacheTime = New RegSet("NegativeSOACacheTime", baseKeyName, subKey, "", NegativeSOACacheTime)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SOFTWARE\Policies\Microsoft\Windows\Psched"
        Me.NonBestEffortLimit = New RegSet("NonBestEffortLimit", baseKeyName, subKey, "", NonBestEffortLimit)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\Tcpip\ServiceProvider"
        Me.LocalPriority = New RegSet("LocalPriority", baseKeyName, subKey, "", LocalPriority)
        Me.HostsPriority = New RegSet("HostsPriority", baseKeyName, subKey, "", HostsPriority)
        Me.DnsPriority = New RegSet("DnsPriority", baseKeyName, subKey, "", DnsPriority)
        Me.NetbtPriority = New RegSet("NetbtPriority", baseKeyName, subKey, "", NetbtPriority)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "System\CurrentControlSet\Services\LanmanServer\Parameters"
        Me.SizReqBuf = New RegSet("SizReqBuf", baseKeyName, subKey, "", SizReqBuf)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\NdisWan\Parameters\Protocols\0"
        Me.ProtocolMTU = New RegSet("ProtocolMTU", baseKeyName, subKey, "", ProtocolMTU)

        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SYSTEM\CurrentControlSet\Services\Netbt\Parameters"
        Me.SessionKeepAlive = New RegSet("SessionKeepAlive", baseKeyName, subKey, "", SessionKeepAlive)
        Me.BcastNameQueryCount = New RegSet("BcastNameQueryCount", baseKeyName, subKey, "", BcastNameQueryCount)
        Me.BcastQueryTimeout = New RegSet("BcastQueryTimeout", baseKeyName, subKey, "", BcastQueryTimeout)
        Me.CacheTimeout = New RegSet("CacheTimeout", baseKeyName, subKey, "", CacheTimeout)

        Dim [nameSpace] As String = DaldaDor.FindSubKeyName("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace", "Scheduled Tasks")
        If [nameSpace] = "" Then [nameSpace] = "{D6277990-4C6A-11CF-8D87-00AA0060F5BF}"
        baseKeyName = "HKEY_LOCAL_MACHINE"
        subKey = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\RemoteComputer\NameSpace\" & [nameSpace]
        ' The LANBrowsing parameter feeds the namespace-based RegSet built the same way as in the
        ' other constructors.
        Me.LANBrowsing = New RegSet([nameSpace], baseKeyName, subKey, "LAN Browsing", LANBrowsing)

        Find_Network_Adapters()
    End Sub

    ''' <summary>
    ''' Must run after construction, since it calls methods on every RegSet field. Settings with
    ''' help text get SetDescription with three numbers and the text. The others get SetValue
    ''' applied to the result of their own GetValueFunction.
    ''' </summary>
    Public Sub Load_Descriptions()
        TcpWindowSize.SetDescription(2144, 65535, -1, "This parameter determines the maximum TCP receive window size of the computer. The receive window specifies the number of bytes a sender can transmit without receiving an acknowledgment. Generally, larger receive windows improve performance over high (delay * bandwidth) networks. For highest efficiency, the receive window must be an even multiple of the TCP Maximum Segment Size (MSS).")

        GlobalMaxTcpWindowSize.SetDescription(2144, 65535, -1, "This parameter determines the maximum TCP receive window size of the computer. The receive window specifies the number of bytes a sender can transmit without receiving an acknowledgment. Generally, larger receive windows improve performance over high (delay * bandwidth) networks. For highest efficiency, the receive window must be an even multiple of the TCP Maximum Segment Size (MSS).")

        EnablePMTUDiscovery.SetDescription(0, 1, 0, "If you set this parameter to 1 (True), TCP tries to discover the Maximum Transmission Unit (MTU or largest packet size) over the path to a remote host. By discovering the Path MTU and limiting TCP segments to this size, TCP can eliminate fragmentation at routers along the path that connect networks with different MTUs. Fragmentation adversely affects TCP throughput and causes network congestion. If you set this parameter to 0, an MTU of 576 bytes is used for all connections that are not to computers on the local subnet.")

        EnablePMTUBHDetect.SetDescription(0, 1, 0, "If you set this parameter to 1 (True), TCP tries to detect ""Black Hole"" routers while doing Path MTU Discovery. A ""Black Hole"" router does not return ICMP Destination Unreachable messages when it must fragment an IP datagram with the Don't Fragment bit set. TCP must receive these messages to perform Path MTU Discovery. With this feature enabled, TCP will try to send segments without the Don't Fragment bit set if several retransmissions of a segment are unacknowledged. If the segment is acknowledged, the MSS will be decreased and the Don't Fragment bit will be set in future packets on the connection. Enabling black hole detection increases the maximum number of retransmissions that are performed for a particular segment.")

        ' This pattern repeats for every setting without a description: the value comes from the
        ' RegSet's own GetValueFunction and is passed straight back to SetValue.
        SackOpts.SetValue(SackOpts.GetValueFunction)

        DefaultTTL.SetDescription(1, 255, 128, "This parameter specifies the default Time To Live (TTL) value that is set in the header of outgoing IP packets. The TTL determines the maximum time that an IP packet can live in the network without reaching its destination. It is effectively a limit on the number of routers an IP packet can pass through before it is discarded")

        TcpMaxDupAcks.SetValue(TcpMaxDupAcks.GetValueFunction)

        Tcp1323Opts.SetValue(Tcp1323Opts.GetValueFunction)

        DisableUserTOSSetting.SetValue(DisableUserTOSSetting.GetValueFunction)

        DefaultTOSValue.SetValue(DefaultTOSValue.GetValueFunction)

        TcpRecvSegmentSize.SetValue(TcpRecvSegmentSize.GetValueFunction)

        KeepAliveTime.SetDescription(1, -1, 7200000, "The parameter controls how frequently TCP tries to verify that an idle connection is still intact by sending a keepalive packet. If the remote computer is still reachable and functioning, the remote computer acknowledges the keepalive transmission. By default, keepalive packets are not sent. A program can turn on this feature on a connection.")

        MaxConnectionsPerServer.SetValue(MaxConnectionsPerServer.GetValueFunction)

        MaxConnectionsPer1_0Server.SetValue(MaxConnectionsPer1_0Server.GetValueFunction)

        ' InternetMTU and ProtocolMTU get the same three numbers, 88, 1500 and -1, and no text.
        InternetMTU.SetDescription(88, 1500, -1, "")

        MaxNegativeCacheTtl.SetValue(MaxNegativeCacheTtl.GetValueFunction)

        NegativeCacheTime.SetValue(NegativeCacheTime.GetValueFunction)

        NetFailureCacheTime.SetValue(NetFailureCacheTime.GetValueFunction)

        NegativeSOACacheTime.SetValue(NegativeSOACacheTime.GetValueFunction)

        NonBestEffortLimit.SetValue(NonBestEffortLimit.GetValueFunction)

        LocalPriority.SetValue(LocalPriority.GetValueFunction)

        HostsPriority.SetValue(HostsPriority.GetValueFunction)

        DnsPriority.SetValue(DnsPriority.GetValueFunction)

        NetbtPriority.SetValue(NetbtPriority.GetValueFunction)

        SizReqBuf.SetValue(SizReqBuf.GetValueFunction)

        ProtocolMTU.SetDescription(88, 1500, -1, "")

        ' The four NetBT settings all carry help text, unlike the other groups that use SetValue.
        SessionKeepAlive.SetDescription(60000, -1, 3600000, "This value determines the time interval between keepalive transmissions on a session. Setting the value to 0xFFFFFFF disables keepalives.")

        BcastNameQueryCount.SetDescription(1, 65535, 3, "This value determines the number of times NetBT broadcasts a query for a particular name without receiving a response.")

        BcastQueryTimeout.SetDescription(100, -1, 750, "This value determines the time interval between successive broadcast name queries for the same name.")

        CacheTimeout.SetDescription(60000, -1, 600000, "This value determines the time interval that names are cached for in the remote name table.")

        LANBrowsing.SetValue(LANBrowsing.GetValueFunction)
    End Sub

    ''' <summary>
    ''' Builds a new list on every call in a fixed order of 31 entries. The first seven are
    ''' TcpWindowSize, GlobalMaxTcpWindowSize, EnablePMTUDiscovery, EnablePMTUBHDetect, InternetMTU,
    ''' ProtocolMTU and TcpRecvSegmentSize, which the default counts of Save_Settings_Demo and
    ''' CompareSettings cover.
    ''' </summary>
    Public Function Return_Settings() As ArrayList
        Return New ArrayList From {TcpWindowSize, GlobalMaxTcpWindowSize, _
        EnablePMTUDiscovery, EnablePMTUBHDetect, _
        InternetMTU, ProtocolMTU, _
        TcpRecvSegmentSize, SackOpts, DefaultTTL, TcpMaxDupAcks, _
        Tcp1323Opts, KeepAliveTime, MaxConnectionsPerServer, MaxConnectionsPer1_0Server, _
        DefaultTOSValue, DisableUserTOSSetting, _
        NonBestEffortLimit, _
        MaxNegativeCacheTtl, NegativeCacheTime, NetFailureCacheTime, NegativeSOACacheTime, _
        LocalPriority, HostsPriority, DnsPriority, NetbtPriority, _
        SessionKeepAlive, BcastNameQueryCount, BcastQueryTimeout, CacheTimeout, LANBrowsing, SizReqBuf}

    End Function

    ''' <summary>
    ''' Indexes 0 to 30 always hold the global settings. Adapter settings start at index 31, grouped
    ''' by adapter in NetworkAdapters order.
    ''' </summary>
    Public Function Return_Settings_All() As ArrayList
        Dim res As New ArrayList
        res.AddRange(Me.Return_Settings())
        res.AddRange(Me.Return_Settings_Adapters())
        Return res
    End Function

    ''' <summary>
    ''' Concatenates each adapter's own Return_Settings in array order, and gives an empty list when
    ''' no adapter was found.
    ''' </summary>
    Public Function Return_Settings_Adapters() As ArrayList
        Dim res As New ArrayList
        If Me.NetworkAdapters Is Nothing Then Return res
        For c As Integer = 0 To Me.NetworkAdapters.Length - 1
            res.AddRange(Me.NetworkAdapters(c).AdapterSettings.Return_Settings())
        Next
        Return res
    End Function


    ''' <summary>
    ''' A Nothing adapter gives an empty list. The adapter does not have to be one of this
    ''' instance's NetworkAdapters.
    ''' </summary>
    Public Function Return_Settings_Adapter(ByVal Adapter As NetworkAdapter) As ArrayList
        Dim res As New ArrayList
        If Adapter Is Nothing Then Return res
        res.AddRange(Adapter.AdapterSettings.Return_Settings())
        Return res
    End Function

    ''' <summary>
    ''' Saves only the first howMany global settings in Return_Settings order. A count of 0 or less
    ''' saves nothing and returns True. A count above 31 saves all 31, then fails on index 31, shows
    ''' the error and returns False.
    ''' </summary>
    Public Function Save_Settings_Demo(Optional ByVal howMany As Integer = 7) As Boolean
        Dim Bool As Boolean = False
        Try
            For i As Integer = 0 To howMany - 1
                ' Return_Settings(i) builds a fresh list each time and takes element i. The
                ' element is typed Object, so SaveValue and GetValue are bound at run time.
                Return_Settings(i).SaveValue(Return_Settings(i).GetValue)
            Next
            Bool = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Bool = False
        End Try
        Return Bool
    End Function

    Public Function Save_Settings() As Boolean
        Dim Bool As Boolean = False

        Try
            ' The For bound is read once, so the count of 31 is fixed before the first save.
            For i As Integer = 0 To Return_Settings.Count - 1
                ' Each setting writes back its own current value. An exception stops the loop, so
                ' settings before the failing one stay saved and those after it are not attempted.
                Return_Settings(i).SaveValue(Return_Settings(i).GetValue)
            Next
            Bool = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Bool = False
        End Try
        Return Bool
    End Function

    ''' <summary>
    ''' Compares the first nr entries of both Return_Settings_All lists by name and value, stopping
    ''' at the first mismatch. An nr of 0 or less returns False because the loop never sets Bool. An
    ''' index past either list's end throws out of this method, since nothing here catches it.
    ''' </summary>
    Public Function CompareSettings(ByVal g2 As GlobalSettings, Optional ByVal nr As Integer = 7) As Boolean
        Dim Bool As Boolean = False
        For i As Integer = 0 To nr - 1
            ' Return_Settings_All is rebuilt for each of the four reads, so one pass through the
            ' loop builds eight lists.
            Dim Name1 As String = DirectCast(Return_Settings_All()(i), RegSet).GetName
            Dim Value1 As Double = DirectCast(Return_Settings_All()(i), RegSet).GetValue
            Dim Name2 As String = DirectCast(g2.Return_Settings_All()(i), RegSet).GetName
            Dim Value2 As Double = DirectCast(g2.Return_Settings_All()(i), RegSet).GetValue
            If Name1 = Name2 And Value1 = Value2 Then
                Bool = True
            Else
                Bool = False
                Exit For
            End If
        Next
        Return Bool
    End Function

    ''' <summary>
    ''' Walks Return_Settings_All of g1 by index and requires the same name and value at each
    ''' position in g2. Adapter settings follow the global ones in adapter order, so the same
    ''' adapters found in a different order compare unequal, and so do lists of different lengths,
    ''' as when one side found more adapters.
    ''' </summary>
    Public Overloads Shared Operator =(ByVal g1 As GlobalSettings, ByVal g2 As GlobalSettings) As Boolean
        Dim Bool As Boolean = False

        ' With the counts equal, the loop covers every index of both lists, so no index can run
        ' past g2's end.
        If g1.Return_Settings_All.Count <> g2.Return_Settings_All.Count Then Return False
        For i As Integer = 0 To g1.Return_Settings_All.Count - 1
            Dim Name1 As String = DirectCast(g1.Return_Settings_All()(i), RegSet).GetName
            Dim Value1 As Double = DirectCast(g1.Return_Settings_All()(i), RegSet).GetValue
            Dim Name2 As String = DirectCast(g2.Return_Settings_All()(i), RegSet).GetName
            Dim Value2 As Double = DirectCast(g2.Return_Settings_All()(i), RegSet).GetValue
            If Name1 = Name2 And Value1 = Value2 Then
                Bool = True
            Else
                Bool = False
                Exit For
            End If
        Next

        Return Bool
    End Operator

    ''' <summary>
    ''' Despite its symbol, returns a Boolean equality test. All 31 global values must match, then
    ''' the same adapter count, and for each position the adapters' three setting values and four
    ''' identity strings. Unlike the = operator, it ignores setting names.
    ''' </summary>
    Public Overloads Shared Operator -(ByVal g1 As GlobalSettings, ByVal g2 As GlobalSettings) As Boolean
        Dim Bool As Boolean = False

        ' VB's And does not short-circuit, so every GetValue on both sides runs even after a
        ' mismatch has been found.
        If g1.TcpWindowSize.GetValue = g2.TcpWindowSize.GetValue And g1.GlobalMaxTcpWindowSize.GetValue = g2.GlobalMaxTcpWindowSize.GetValue And _
        g1.EnablePMTUDiscovery.GetValue = g2.EnablePMTUDiscovery.GetValue And g1.EnablePMTUBHDetect.GetValue = g2.EnablePMTUBHDetect.GetValue And _
        g1.SackOpts.GetValue = g2.SackOpts.GetValue And g1.DefaultTTL.GetValue = g2.DefaultTTL.GetValue And _
        g1.TcpMaxDupAcks.GetValue = g2.TcpMaxDupAcks.GetValue And _
         g1.Tcp1323Opts.GetValue = g2.Tcp1323Opts.GetValue And g1.MaxConnectionsPerServer.GetValue = g2.MaxConnectionsPerServer.GetValue And _
        g1.MaxConnectionsPer1_0Server.GetValue = g2.MaxConnectionsPer1_0Server.GetValue And g1.InternetMTU.GetValue = g2.InternetMTU.GetValue And _
        g1.LANBrowsing.GetValue = g2.LANBrowsing.GetValue And g1.MaxNegativeCacheTtl.GetValue = g2.MaxNegativeCacheTtl.GetValue And g1.NegativeCacheTime.GetValue = g2.NegativeCacheTime.GetValue And _
        g1.NetFailureCacheTime.GetValue = g2.NetFailureCacheTime.GetValue And g1.NegativeSOACacheTime.GetValue = g2.NegativeSOACacheTime.GetValue And _
        g1.NonBestEffortLimit.GetValue = g2.NonBestEffortLimit.GetValue And _
        g1.DisableUserTOSSetting.GetValue = g2.DisableUserTOSSetting.GetValue And g1.DefaultTOSValue.GetValue = g2.DefaultTOSValue.GetValue And _
        g1.LocalPriority.GetValue = g2.LocalPriority.GetValue And g1.HostsPriority.GetValue = g2.HostsPriority.GetValue And _
        g1.DnsPriority.GetValue = g2.DnsPriority.GetValue And g1.NetbtPriority.GetValue = g2.NetbtPriority.GetValue And g1.SizReqBuf.GetValue = g2.SizReqBuf.GetValue And _
        g1.ProtocolMTU.GetValue = g2.ProtocolMTU.GetValue And g1.BcastNameQueryCount.GetValue = g2.BcastNameQueryCount.GetValue And g1.BcastQueryTimeout.GetValue = g2.BcastQueryTimeout.GetValue And _
        g1.CacheTimeout.GetValue = g2.CacheTimeout.GetValue And g1.TcpRecvSegmentSize.GetValue = g2.TcpRecvSegmentSize.GetValue And g1.KeepAliveTime.GetValue = g2.KeepAliveTime.GetValue And _
        g1.SessionKeepAlive.GetValue = g2.SessionKeepAlive.GetValue Then

            ' Bool starts True, so two instances that both found no adapters compare equal.
            If g1.AdaptersNumber = g2.AdaptersNumber Then
                ' Equal when neither side found an adapter.
                Bool = True
                For index As Integer = 0 To g1.AdaptersNumber - 1
                    ' Adapters are paired by array index. The same adapters found in a different
                    ' order compare unequal, and one mismatch ends the loop.
                    If g1.NetworkAdapters(index).AdapterSettings.MTU.GetValue = g2.NetworkAdapters(index).AdapterSettings.MTU.GetValue And _
                       g1.NetworkAdapters(index).AdapterSettings.TcpWindowSizeAdapter.GetValue = g2.NetworkAdapters(index).AdapterSettings.TcpWindowSizeAdapter.GetValue And _
                       g1.NetworkAdapters(index).AdapterSettings.NonBestEffortLimitAdapter.GetValue = g2.NetworkAdapters(index).AdapterSettings.NonBestEffortLimitAdapter.GetValue And _
                       g1.NetworkAdapters(index).AdapterName = g2.NetworkAdapters(index).AdapterName And _
                       g1.NetworkAdapters(index).IPAddress = g2.NetworkAdapters(index).IPAddress And _
                       g1.NetworkAdapters(index).IpConfig = g2.NetworkAdapters(index).IpConfig And _
                       g1.NetworkAdapters(index).NetCfgId = g2.NetworkAdapters(index).NetCfgId Then
                        Bool = True
                    Else
                        Bool = False
                        Exit For
                    End If
                Next
            Else
                Bool = False
            End If

        Else
            Bool = False
        End If


        Return Bool
    End Operator

    ''' <summary>
    ''' Negates the = operator, so it uses the name-and-value walk over Return_Settings_All, not the
    ''' field-by-field test in operator -.
    ''' </summary>
    Public Overloads Shared Operator <>(ByVal g1 As GlobalSettings, ByVal g2 As GlobalSettings) As Boolean
        Return Not (g1 = g2)
    End Operator


End Class
