' Chooses one set of TCP/IP and name-resolution tuning numbers for the DaldaDor form from three
' inputs: a connection type (0 dial-up, 1 broadband, 2 high-speed broadband), an optimization mode
' from 0 to 5, and whether the link uses PPPoE. Verify_Optimization first fixes an MTU for the
' connection type. Each mode case then derives MSS from that MTU and scales it by a mode-specific
' multiplier to get the TCP window size, while most other values are the same constants in every
' case. The chosen values go into a new GlobalSettings object, and the MTU, window size and
' non-best-effort limit are then pushed onto every network adapter that object exposes.
Imports System.Net.NetworkInformation
Imports Microsoft.Win32
Imports DaldaDorMain
Imports System.Security.Principal

Partial Public Class DaldaDor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level mode value. Verify_Optimization has a parameter with the same name, which shadows
    ''' this field inside that function, so the function works only from the value its caller passes
    ''' in.
    ''' </summary>
    Private OptimizationMode As Integer

    ''' <summary>
    ''' Returns a GlobalSettings built from ConnectionType, OptimizationMode and PPPoE. Only
    ''' ConnectionType 0, 1 and 2 and modes 0 to 5 assign anything. For any other combination every
    ''' local below keeps the Double default of 0, so the object and the adapters receive zeros,
    ''' including an MTU and window size of 0. Callers must therefore pass values inside those
    ''' ranges.
    ''' </summary>
    Private Function Verify_Optimization(ByVal OptimizationMode As Integer, ByVal ConnectionType As Integer, ByVal PPPoE As Boolean) As GlobalSettings
        ' Every setting is held as a Double, so products such as multiplier times MSS are computed
        ' in floating point; with the whole-number inputs used here they stay exact integers.
        Dim TcpWindowSize As Double
        ' MTU is set once at the top of each branch and, in the broadband and high-speed Default
        ' and Extended cases, set again inside the case. The last assignment is the one used for
        ' MSS, the constructor and the adapters.
        Dim MTU As Double
        ' MSS is always MTU minus 40, the 20-byte IPv4 header plus the 20-byte TCP header. It is
        ' computed inside each case, after that case has settled its MTU.
        Dim MSS As Double
        Dim DefaultTTL As Double
        Dim EnablePMTUBHDetect As Double
        Dim EnablePMTUDiscovery As Double
        Dim SackOpts As Double
        Dim TcpMaxDupAcks As Double
        Dim Tcp1323Opts As Double
        Dim KeepAliveTime As Double
        Dim SessionKeepAlive As Double
        Dim MaxConnectionsPerServer As Double
        Dim MaxConnectionsPer1_0Server As Double
        Dim DefaultTOSValue As Double
        Dim DisableUserTOSSetting As Double
        Dim NonBestEffortLimitAdapter As Double
        ' LANBrowsing, SizReqBuf, the four priority values and the name-query and cache values
        ' below carry the same numbers in all eighteen connection and mode combinations. Only MTU,
        ' MSS, TcpWindowSize, DefaultTTL, SackOpts, TcpMaxDupAcks and Tcp1323Opts vary between
        ' cases.
        Dim LANBrowsing As Double
        Dim SizReqBuf As Double
        Dim LocalPriority As Double
        Dim HostsPriority As Double
        Dim DnsPriority As Double
        Dim NetbtPriority As Double
        Dim BcastNameQueryCount As Double
        Dim BcastQueryTimeout As Double
        Dim CacheTimeout As Double
        Dim MaxNegativeCacheTtl As Double
        Dim NegativeSOACacheTime As Double
        Dim NetFailureCacheTime As Double

        ' Dial-up branch: MTU is fixed at 576 for all six modes and PPPoE is ignored, so MSS is
        ' 576 - 40 = 536 in every dial-up case.
        If ConnectionType = 0 Then 'Dial-Up
            MTU = 576

            Select Case OptimizationMode
                Case 0 'Minimum
                    MSS = MTU - 40
                    ' Minimum uses 31 segments: 31 * 536 = 16616 bytes, which is larger than the
                    ' Default mode's 4288 even though Minimum is mode 0.
                    TcpWindowSize = 31 * MSS
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    ' Dial-up Minimum is the only dial-up case with SackOpts 0 and TcpMaxDupAcks 1.
                    ' The other dial-up modes use 1 and 2.
                    SackOpts = 0
                    TcpMaxDupAcks = 1
                    ' Tcp1323Opts is 0 in all six dial-up modes. The high-speed branch sets it to
                    ' 1 in every mode.
                    Tcp1323Opts = 0
                    ' KeepAliveTime, SessionKeepAlive and CacheTimeout hold the same 600000 in every
                    ' case.
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    ' DefaultTOSValue and DisableUserTOSSetting are -1 and LANBrowsing is -2 in
                    ' every case, and all three are passed unchanged to GlobalSettings.
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    ' LocalPriority, HostsPriority, DnsPriority and NetbtPriority keep the
                    ' increasing order 5, 6, 7, 8 in every case. GlobalSettings receives them as
                    ' four consecutive arguments in that same order.
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    ' The three negative and failure cache times are 0 in every case.
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 1 'Default
                    MSS = MTU - 40
                    ' Default: 8 * 536 = 4288 bytes, the smallest dial-up window. Modes 1 to 5
                    ' share identical dial-up values apart from this multiplier.
                    TcpWindowSize = 8 * MSS
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 0
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 2 'Extended
                    MSS = MTU - 40
                    ' Extended: 16 * 536 = 8576 bytes.
                    TcpWindowSize = 16 * MSS
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 0
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 3 'Optimal
                    MSS = MTU - 40
                    ' Optimal: 32 * 536 = 17152 bytes.
                    TcpWindowSize = 32 * MSS
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 0
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 4 'Maximum
                    MSS = MTU - 40
                    ' Maximum: 64 * 536 = 34304 bytes.
                    TcpWindowSize = 64 * MSS
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 0
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 5 'Experimental
                    MSS = MTU - 40
                    ' Experimental: 88 * 536 = 47168 bytes, the largest dial-up window.
                    TcpWindowSize = 88 * MSS
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 0
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
            End Select
        ElseIf ConnectionType = 1 Then 'Broadband
            ' Broadband branch: the starting MTU is 1492 with PPPoE and 1500 without, an 8-byte
            ' difference matching the PPPoE header. Modes 0, 3, 4 and 5 keep this MTU, so their
            ' MSS is 1452 or 1460.
            If PPPoE Then
                MTU = 1492
            Else
                MTU = 1500
            End If

            ' Across broadband modes, only the MTU override, the window multiplier and, for
            ' Optimal, SackOpts and Tcp1323Opts differ; the rest matches the dial-up constants.
            Select Case OptimizationMode
                Case 0 'Minimum
                    MSS = MTU - 40
                    ' Minimum: 172 * 1460 = 251120 bytes without PPPoE, or 172 * 1452 = 249744
                    ' with it.
                    TcpWindowSize = 172 * MSS
                    ' DefaultTTL is 64 in the dial-up and broadband branches and 128 throughout
                    ' the high-speed branch.
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 1 'Default
                    ' Default replaces the PPPoE-based MTU with 1480 whether or not PPPoE is set,
                    ' so the choice at the top of the branch has no effect here. PPPoE instead
                    ' selects the window multiplier.
                    MTU = 1480
                    MSS = MTU - 40
                    ' With MSS 1440, PPPoE gives 180 * 1440 = 259200 bytes, otherwise 172 * 1440 =
                    ' 247680.
                    If PPPoE Then
                        TcpWindowSize = 180 * MSS
                    Else
                        TcpWindowSize = 172 * MSS
                    End If
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 2 'Extended
                    ' Extended likewise overrides the MTU, here with 1400, giving MSS 1360 for
                    ' both PPPoE and non-PPPoE links.
                    MTU = 1400
                    MSS = MTU - 40
                    ' 180 * 1360 = 244800 bytes with PPPoE, 172 * 1360 = 233920 without.
                    If PPPoE Then
                        TcpWindowSize = 180 * MSS
                    Else
                        TcpWindowSize = 172 * MSS
                    End If
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 3 'Optimal
                    MSS = MTU - 40
                    ' Optimal: 44 * 1460 = 64240 bytes without PPPoE, or 44 * 1452 = 63888 with
                    ' it, far below the other broadband modes.
                    TcpWindowSize = 44 * MSS
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    ' Broadband Optimal is the only broadband case with SackOpts 0 and Tcp1323Opts
                    ' 0. The other broadband modes set both to 1.
                    SackOpts = 0
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 0
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 4 'Maximum
                    MSS = MTU - 40
                    ' Maximum: 88 * 1460 = 128480 bytes, or 88 * 1452 = 127776 with PPPoE.
                    TcpWindowSize = 88 * MSS
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 5 'Experimental
                    MSS = MTU - 40
                    ' Experimental: 176 * 1460 = 256960 bytes, or 176 * 1452 = 255552 with PPPoE.
                    TcpWindowSize = 176 * MSS
                    DefaultTTL = 64
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
            End Select
        ElseIf ConnectionType = 2 Then 'Broadband High Speed
            ' High-speed branch: it uses the same PPPoE-based starting MTU as broadband, but every
            ' mode sets DefaultTTL to 128 and uses much larger window multipliers.
            If PPPoE Then
                MTU = 1492
            Else
                MTU = 1500
            End If

            ' All six high-speed modes share every value except MTU, MSS and TcpWindowSize.
            Select Case OptimizationMode
                Case 0 'Minimum
                    MSS = MTU - 40
                    ' Minimum: 220 * 1460 = 321200 bytes, or 220 * 1452 = 319440 with PPPoE.
                    TcpWindowSize = 220 * MSS
                    DefaultTTL = 128
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 1 'Default
                    ' As in broadband Default, MTU becomes 1480 regardless of PPPoE, so MSS is
                    ' 1440.
                    MTU = 1480
                    MSS = MTU - 40
                    ' 224 * 1440 = 322560 bytes with PPPoE, 220 * 1440 = 316800 without.
                    If PPPoE Then
                        TcpWindowSize = 224 * MSS
                    Else
                        TcpWindowSize = 220 * MSS
                    End If
                    DefaultTTL = 128
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 2 'Extended
                    ' MTU is forced to 1400 for both link kinds, so MSS is 1360.
                    MTU = 1400
                    MSS = MTU - 40
                    ' 224 * 1360 = 304640 bytes with PPPoE, 220 * 1360 = 299200 without.
                    If PPPoE Then
                        TcpWindowSize = 224 * MSS
                    Else
                        TcpWindowSize = 220 * MSS
                    End If
                    DefaultTTL = 128
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 3 'Optimal
                    MSS = MTU - 40
                    ' Optimal: 352 * 1460 = 513920 bytes, or 352 * 1452 = 511104 with PPPoE.
                    TcpWindowSize = 352 * MSS
                    DefaultTTL = 128
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 4 'Maximum
                    MSS = MTU - 40
                    ' Maximum doubles the Optimal multiplier: 704 * 1460 = 1027840 bytes, or
                    ' 1022208 with PPPoE.
                    TcpWindowSize = 704 * MSS
                    DefaultTTL = 128
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
                Case 5 'Experimental
                    MSS = MTU - 40
                    ' Experimental doubles it again: 1408 * 1460 = 2055680 bytes, or 2044416 with
                    ' PPPoE. These are the largest windows the function can produce.
                    TcpWindowSize = 1408 * MSS
                    DefaultTTL = 128
                    EnablePMTUBHDetect = 0
                    EnablePMTUDiscovery = 1
                    SackOpts = 1
                    TcpMaxDupAcks = 2
                    Tcp1323Opts = 1
                    KeepAliveTime = 600000
                    SessionKeepAlive = 600000
                    MaxConnectionsPerServer = 10
                    MaxConnectionsPer1_0Server = 10
                    DefaultTOSValue = -1
                    DisableUserTOSSetting = -1
                    NonBestEffortLimitAdapter = 0
                    LANBrowsing = -2
                    SizReqBuf = 16384
                    LocalPriority = 5
                    HostsPriority = 6
                    DnsPriority = 7
                    NetbtPriority = 8
                    BcastNameQueryCount = 3
                    CacheTimeout = 600000
                    BcastQueryTimeout = 750
                    MaxNegativeCacheTtl = 0
                    NegativeSOACacheTime = 0
                    NetFailureCacheTime = 0
            End Select
        End If

        ' The constructor receives the case values by position, so the argument order must match
        ' GlobalSettings exactly. TcpWindowSize fills both of the first two slots and MTU appears
        ' twice, so each pair always carries the same number. One slot gets a fixed -1 that no
        ' case changes. MTU, TcpWindowSize and NonBestEffortLimitAdapter go both here and to the
        ' adapters below, so changing one of these locals changes both.
        Dim GlobalSettings = New GlobalSettings(TcpWindowSize, TcpWindowSize, EnablePMTUDiscovery, EnablePMTUBHDetect, SackOpts, MSS, KeepAliveTime, DefaultTTL, TcpMaxDupAcks, Tcp1323Opts, DisableUserTOSSetting, _
                                              DefaultTOSValue, MaxConnectionsPerServer, MaxConnectionsPer1_0Server, MTU, MaxNegativeCacheTtl, -1, NetFailureCacheTime, NegativeSOACacheTime, NonBestEffortLimitAdapter, _
                                              LocalPriority, HostsPriority, DnsPriority, NetbtPriority, SizReqBuf, MTU, _
                                              SessionKeepAlive, BcastNameQueryCount, BcastQueryTimeout, CacheTimeout, LANBrowsing)
        'update the adapter values
        If GlobalSettings.NetworkAdapters IsNot Nothing Then
            ' The adapter list is read from the new object and may be Nothing, which the check
            ' above guards. An empty array makes the loop run zero times. Every adapter receives
            ' the same three values, because they depend only on the function's inputs.
            For i As Integer = 0 To GlobalSettings.NetworkAdapters.Length - 1
                ' Adapters get the final MTU of the chosen case, for example 1480 for broadband
                ' Default even on a PPPoE link.
                GlobalSettings.NetworkAdapters(i).AdapterSettings.MTU.SetValue(MTU)
                ' This is the same product passed twice to the constructor, for example 247680 for
                ' non-PPPoE broadband Default.
                GlobalSettings.NetworkAdapters(i).AdapterSettings.TcpWindowSizeAdapter.SetValue(TcpWindowSize)
                ' NonBestEffortLimitAdapter is 0 in every case.
                GlobalSettings.NetworkAdapters(i).AdapterSettings.NonBestEffortLimitAdapter.SetValue(NonBestEffortLimitAdapter)
            Next
        End If
        ' The object is returned only after the loop, so callers receive it after every adapter
        ' has been given the values.
        Return GlobalSettings
    End Function

End Class
