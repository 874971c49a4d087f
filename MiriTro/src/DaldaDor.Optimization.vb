' Computes recommended TCP/IP and name-resolution values from the form's connection choice, PPPoE
' checkbox and mode radio buttons, lists them, and can write a demo subset or compare the
' machine's current values against each possible recommendation. btOptimize_Click calls
' S_Optimize_Orig and stores the result in optimalSet, which btApplyChanges_Click reads, so
' Optimize has to run before Apply does anything beyond a message. btAnalyze_Click stores a
' freshly read set in currentSet and searches connection types, PPPoE choices and modes for the
' first match. Both paths fill the same list view through ListSettings and report outcomes through
' ShowInfo.
#Region "Imports"
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports DaldaDor.sclib
Imports System.Security.AccessControl
Imports System.Net.NetworkInformation
Imports System.IO
#End Region

Partial Public Class DaldaDor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its SelectedIndex picks the outer branch of S_Optimize_Orig: 0 is dial-up, 1 is broadband or
    ''' ethernet, 2 is high speed. btAnalyze_Click also loops over its items by index, so the item
    ''' order must stay in step with those branches.
    ''' </summary>
    Friend WithEvents cbConnection As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Ignored for dial-up. For connection types 1 and 2, checking it lowers the starting MTU from
    ''' 1500 to 1492. In modes 1 and 2 it also selects the larger window multiplier.
    ''' </summary>
    Friend WithEvents ckPPPoE As System.Windows.Forms.CheckBox

    '##################################################################################################
    '#########################  OPTIMIZATION ENGINE ALGORITHMS ########################################
    '##################################################################################################

#Region "Optimization Settings"
    ''' <summary>
    ''' Step 2's checked radio in its order on the form: Automatic is mode 0, Optimization Mode 1 to 5
    ''' are modes 1 to 5.
    ''' </summary>
    Private Function ModeButtons() As RadioButton()
        ' A new array is built on each call. The array index is the mode number, and both
        ' FindIndex in btOptimize_Click and the indexer in btAnalyze_Click rely on that, so
        ' reordering these entries changes which mode each radio button means.
        Return New RadioButton() {rbOptAuto, rbOpt1, rbOpt2, rbOpt3, rbOpt4, rbOpt5}
    End Function

    ''' <summary>
    ''' Replaces the whole list view with one row per setting, holding its name and its value as
    ''' text. The typed For Each converts each element to RegSet, so any element of another type
    ''' throws InvalidCastException partway through, leaving only the rows added before it.
    ''' </summary>
    Private Sub ListSettings(ByVal settings As ArrayList)
        lvSettings.Items.Clear()
        For Each setting As RegSet In settings
            lvSettings.Items.Add(New ListViewItem(New String() {setting.GetName, setting.GetValue.ToString}))
        Next
    End Sub

    ''' <summary>
    ''' Shows the text at the bottom of the top panel, between the top logo and the help picture,
    ''' wrapped to fit there.
    ''' </summary>
    Private Sub ShowInfo(ByVal text As String)
        ' Without this, an auto-sizing label would resize itself to a single line and the measured
        ' wrapped size set below would not be kept.
        lbInfo.AutoSize = False
        lbInfo.Text = text
        ' The width bound is the gap between the logo and the help picture minus 6 pixels. A
        ' height of 0 lets the measured height grow with the number of wrapped lines. For example,
        ' picHelp.Left 500 and picTopLogo.Right 200 give a 294-pixel wrap width.
        lbInfo.Size = TextRenderer.MeasureText(text, lbInfo.Font, New Size(picHelp.Left - picTopLogo.Right - 6, 0), TextFormatFlags.WordBreak)
        ' Right-aligns the label 3 pixels left of picHelp and sets its bottom edge 2 pixels above
        ' Panel1's bottom. This placement uses the size computed on the previous line, so the two
        ' steps cannot be swapped.
        lbInfo.Location = New Point(picHelp.Left - lbInfo.Width - 3, Panel1.Height - lbInfo.Height - 2)
        lbInfo.Visible = True
    End Sub

    ''' <summary>
    ''' Using disposes the progress dialog when the block ends, including when S_Optimize_Orig
    ''' throws. The dialog is shown modeless, so the computation runs on the UI thread while the
    ''' dialog stays visible.
    ''' </summary>
    Private Sub btOptimize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btOptimize.Click
        Using dialog As New MsgOptimizing
            dialog.Show()
            dialog.MoveIn()
            ' FindIndex returns the index of the checked radio button, which is the mode number.
            ' With none checked it returns -1, no inner case in S_Optimize_Orig matches, and every
            ' computed value stays at 0. The result is kept in optimalSet for
            ' btApplyChanges_Click.
            optimalSet = S_Optimize_Orig(Array.FindIndex(ModeButtons(), Function(rb) rb.Checked))
            ' The status line reports the MTU as stored in the returned set, which can differ from
            ' the 1492 or 1500 chosen first, because modes 1 and 2 override it.
            dialog.SetStatus("Maximum Transmission Unit: " & optimalSet.InternetMTU.GetValue)
            ' Lists Return_Settings_All here, while btAnalyze_Click lists Return_Settings, so the
            ' two views can show different sets of rows.
            ListSettings(optimalSet.Return_Settings_All())
            dialog.FadeOut()
        End Using
    End Sub

    ''' <summary>
    ''' The program is not activated, so only the demo save (the first seven settings) is written.
    ''' </summary>
    Private Sub btApplyChanges_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btApplyChanges.Click
        ' optimalSet stays Nothing until Optimize has run at least once, so this guard is the only
        ' thing stopping a save of nothing.
        If optimalSet Is Nothing Then
            ShowInfo("Optimize first: nothing to apply.")
        ElseIf optimalSet.Save_Settings_Demo() Then
            ' The confirmation appears only when the save returns True. On False no message is
            ' shown, and the info label keeps its previous text.
            ShowInfo("Optimized settings applied.")
        End If
    End Sub

    ''' <summary>
    ''' Reads the current settings and names the first connection type, PPPoE choice and mode whose
    ''' optimization they match.
    ''' </summary>
    Private Sub btAnalyze_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btAnalyze.Click, btWizAnalyze.Click, VewCurrentSettingsToolStripMenuItem.Click
        ' The new set replaces currentSet on every click, and descriptions are loaded before the
        ' rows are listed.
        currentSet = New GlobalSettings(True)
        currentSet.Load_Descriptions()
        ListSettings(currentSet.Return_Settings())
        ' The search order is connection type first, then PPPoE off before on, then mode 0 to 5,
        ' and the first match wins. A set that matches several combinations is therefore reported
        ' as the earliest one in this order. With three connection items, at most 3 × 2 × 6 = 36
        ' comparisons run.
        For connectionType As Integer = 0 To cbConnection.Items.Count - 1
            For Each PPPoE As Boolean In New Boolean() {False, True}
                ' 0 To 5 covers the six entries of ModeButtons, so this bound and that array must
                ' change together.
                For mode As Integer = 0 To 5
                    If currentSet.CompareSettings(Verify_Optimization(mode, connectionType, PPPoE)) Then
                        ' The message joins the combo item's text, an optional " (PPPoE)" suffix
                        ' and the radio button's caption at the same index as the mode. It relies
                        ' on the ModeButtons order matching the mode numbers.
                        ShowInfo(cbConnection.Items(connectionType) & If(PPPoE, " (PPPoE)", "") & ", " & ModeButtons()(mode).Text)
                        ' Returning here skips the no-match message below, so that message appears
                        ' only after every combination has failed.
                        Return
                    End If
                Next
            Next
        Next
        ' Reached only when all combinations fail, including when cbConnection has no items and
        ' the outer loop never runs.
        ShowInfo("No optimization mode matches.")
    End Sub

    ''' <summary>
    ''' Both the button and the Exit menu item close the form through this one handler.
    ''' </summary>
    Private Sub btExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btExit.Click, ExitToolStripMenuItem.Click
        Close()
    End Sub
#End Region

#Region "Original algorithm"
    ''' <summary>
    ''' Besides the mode parameter, it reads cbConnection.SelectedIndex and ckPPPoE.Checked
    ''' directly, so the result depends on the form's state at call time. The outer branch sets the
    ''' MTU. Each inner mode sets the packet value to MTU − 40 and the window to a multiplier times
    ''' that value, then assigns the remaining constants.
    ''' </summary>
    Private Function S_Optimize_Orig(ByVal OptimizationMode As Integer) As GlobalSettings 'returns the best settings for the detected type of connection
        ' targetPktValue is MTU minus the 20-byte IPv4 header and the 20-byte option-less TCP
        ' header, which is the largest TCP payload per packet. Every TcpWindowSize is a whole
        ' multiple of it. NonBestEffortLimit is 0 in every branch.
        Dim targetPktValue, TcpWindowSize, NonBestEffortLimit As Double
        ' MTU is passed twice to GlobalSettings and then copied into every adapter. When
        ' SelectedIndex matches no outer case it stays 0, as does every other Double here.
        Dim MTU As Double
        Dim TTL, EnablePMTUBHDetect, PMTUdiscovery, SackOpts, FastRetransmit, Tcp1323, KeepAliveTime, SessionKeepAlive, MaxConnectionsPerServer, MaxConnectionsPer1_0Server As Double
        Dim DisableUserTOSSetting, DefaultTOSValue, LANBrowsing, SizReqBuf, LocalPriority, HostsPriority, DnsPriority, NetbtPriority, BcastNameQueryCount As Double
        Dim CacheTimeout, BcastQueryTimeout, MaxNegativeCacheTtl, NegativeSOACacheTime, NetFailureCacheTime As Double
        ' Declared as Object, so the member accesses on s after construction are resolved at run
        ' time, and the Return converts it back to GlobalSettings.
        Dim s As Object

        ' SelectedIndex is -1 when nothing is selected. Then no case runs and the set is built
        ' entirely from zeros, except for the literal -1.0 argument.
        Select Case cbConnection.SelectedIndex

            Case 0 'Dial-up connection
                ' 576 bytes is the datagram size every IPv4 host must be able to reassemble, so
                ' 576 − 40 = 536 is the packet value in each dial-up mode.
                MTU = 576 'maximized packet size for ip fragmentation avoidance
                Select Case OptimizationMode 'Setup TCP/IP v4
                    Case 0 'Faster page download
                        targetPktValue = MTU - 40

                        ' 31 × 536 = 16616. The dial-up windows grow with the mode: 4288, 8576,
                        ' 17152, 34304 and 47168 for modes 1 to 5. All of them fit under 65535,
                        ' the largest value a 16-bit TCP window field holds, and Tcp1323 stays 0
                        ' in every dial-up mode.
                        TcpWindowSize = 31 * targetPktValue

                        ' Apart from MTU, the packet size, the window, TTL, SackOpts,
                        ' FastRetransmit and Tcp1323, every branch assigns the same constants. A
                        ' change to one of them has to be repeated in all eighteen branches.
                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        ' Mode 0 is the only dial-up mode with SackOpts 0 and FastRetransmit 1.
                        ' Modes 1 to 5 use 1 and 2.
                        SackOpts = 0
                        FastRetransmit = 1
                        Tcp1323 = 0
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 1 'Moderate bandwidth usage
                        targetPktValue = MTU - 40

                        ' 8 × 536 = 4288, the smallest window any branch produces.
                        TcpWindowSize = 8 * targetPktValue

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 0
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 2 'Web and internet apps
                        targetPktValue = MTU - 40

                        TcpWindowSize = 16 * targetPktValue

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 0
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 3 'General file sharing
                        targetPktValue = MTU - 40

                        TcpWindowSize = 32 * targetPktValue

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 0
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 4 'High bandwidth applications
                        targetPktValue = MTU - 40

                        TcpWindowSize = 64 * targetPktValue

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 0
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 5 'Broadband connection (cable, DSL, fiber-optic...)
                        targetPktValue = MTU - 40

                        ' 88 × 536 = 47168. The same multiplier of 88 appears in broadband mode 4,
                        ' where it gives a much larger window because the packet value there is
                        ' 1460 or 1452.
                        TcpWindowSize = 88 * targetPktValue

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 0
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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
            Case 1 'Broadband or ethernet connection
                If ckPPPoE.Checked = True Then
                    ' 1500 − 8 = 1492, leaving room for the 8 bytes that PPPoE adds to each frame.
                    ' The packet value becomes 1452 instead of 1460.
                    MTU = 1492 'PPPoE MTU size to account for PPPoE overhead (to avoid ip fragmentation)
                Else
                    MTU = 1500 'optimum MTU for ethernet (to avoid ip fragmentation)
                End If
                Select Case OptimizationMode 'Optimize TCP/IP v4
                    Case 0 'Faster page download
                        targetPktValue = MTU - 40

                        ' 172 × 1460 = 251120, or 172 × 1452 = 249744 with PPPoE. Both exceed
                        ' 65535, and Tcp1323 is 1 in this branch.
                        TcpWindowSize = 172 * targetPktValue

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 1 'Moderate bandwidth usage
                        ' This override replaces the 1492 or 1500 chosen above, so PPPoE no longer
                        ' affects the MTU and only selects the multiplier. The 1480 is what
                        ' reaches GlobalSettings and every adapter.
                        MTU = 1480
                        targetPktValue = MTU - 40

                        If ckPPPoE.Checked = True Then
                            ' With the packet value fixed at 1440, the result is 180 × 1440 =
                            ' 259200 with PPPoE, or 172 × 1440 = 247680 without.
                            TcpWindowSize = 180 * targetPktValue
                        Else
                            TcpWindowSize = 172 * targetPktValue
                        End If

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 2 'Web and internet apps
                        ' As in mode 1, the MTU is overridden regardless of PPPoE. With 1400 − 40
                        ' = 1360, the window is 180 × 1360 = 244800 with PPPoE or 172 × 1360 =
                        ' 233920 without.
                        MTU = 1400
                        targetPktValue = MTU - 40

                        If ckPPPoE.Checked = True Then
                            TcpWindowSize = 180 * targetPktValue
                        Else
                            TcpWindowSize = 172 * targetPktValue
                        End If

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 3 'General file sharing
                        targetPktValue = MTU - 40

                        ' 44 * 1460 = 64240, or 44 * 1452 = 63888 with PPPoE. Both stay under
                        ' 65535, and this is the one broadband mode with Tcp1323 and SackOpts
                        ' set to 0.
                        TcpWindowSize = 44 * targetPktValue

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 0
                        FastRetransmit = 2
                        Tcp1323 = 0
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 4 'High bandwidth applications
                        targetPktValue = MTU - 40

                        ' 88 × 1460 = 128480, or 88 × 1452 = 127776 with PPPoE. This is half the
                        ' mode 5 multiplier of 176, so both windows exceed 65535 and Tcp1323 is 1.
                        TcpWindowSize = 88 * targetPktValue

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 5 'Broadband connection (cable, DSL, fiber-optic...)
                        targetPktValue = MTU - 40

                        ' 176 × 1460 = 256960, or 176 × 1452 = 255552 with PPPoE.
                        TcpWindowSize = 176 * targetPktValue

                        TTL = 64
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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
            ' Differs from the broadband branch in using TTL 128 instead of 64 in every mode, and
            ' in using larger multipliers. The MTU choice and the overrides in modes 1 and 2 are
            ' the same.
            Case 2 'High speed connection
                If ckPPPoE.Checked = True Then
                    MTU = 1492 'PPPoE MTU size to account for PPPoE overhead (to avoid ip fragmentation)
                Else
                    MTU = 1500 'optimum MTU for ethernet (to avoid ip fragmentation)
                End If
                Select Case OptimizationMode 'Optimize TCP/IP v4
                    Case 0 'Faster page download
                        targetPktValue = MTU - 40

                        ' 220 × 1460 = 321200, or 220 × 1452 = 319440 with PPPoE.
                        TcpWindowSize = 220 * targetPktValue

                        TTL = 128
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 1 'Moderate bandwidth usage
                        MTU = 1480
                        targetPktValue = MTU - 40

                        If ckPPPoE.Checked = True Then
                            ' With the overridden MTU of 1480 the packet value is 1440, giving 224
                            ' × 1440 = 322560 with PPPoE or 220 × 1440 = 316800 without.
                            TcpWindowSize = 224 * targetPktValue
                        Else
                            TcpWindowSize = 220 * targetPktValue
                        End If

                        TTL = 128
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 2 'Web and internet apps
                        MTU = 1400
                        targetPktValue = MTU - 40

                        If ckPPPoE.Checked = True Then
                            ' With MTU 1400 the packet value is 1360, giving 224 × 1360 = 304640
                            ' with PPPoE or 220 × 1360 = 299200 without.
                            TcpWindowSize = 224 * targetPktValue
                        Else
                            TcpWindowSize = 220 * targetPktValue
                        End If

                        TTL = 128
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 3 'General file sharing
                        targetPktValue = MTU - 40

                        ' Modes 3 to 5 here use 44 times 8, 16 and 32. 352 × 1460 = 513920, or 352
                        ' × 1452 = 511104 with PPPoE.
                        TcpWindowSize = 352 * targetPktValue

                        TTL = 128
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 4 'High bandwidth applications
                        targetPktValue = MTU - 40

                        ' 704 × 1460 = 1027840, or 704 × 1452 = 1022208 with PPPoE.
                        TcpWindowSize = 704 * targetPktValue

                        TTL = 128
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

                    Case 5 'Broadband connection (DSL, fiber-optic...)
                        targetPktValue = MTU - 40

                        ' 1408 × 1460 = 2055680, or 1408 × 1452 = 2044416 with PPPoE, the largest
                        ' window any branch produces.
                        TcpWindowSize = 1408 * targetPktValue

                        TTL = 128
                        EnablePMTUBHDetect = 0
                        PMTUdiscovery = 1
                        SackOpts = 1
                        FastRetransmit = 2
                        Tcp1323 = 1
                        KeepAliveTime = 600000
                        SessionKeepAlive = 600000
                        MaxConnectionsPerServer = 10
                        MaxConnectionsPer1_0Server = 10
                        DefaultTOSValue = -1
                        DisableUserTOSSetting = -1
                        NonBestEffortLimit = 0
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

        End Select

        ' 31 positional arguments. TcpWindowSize fills the first two and MTU fills the 15th and
        ' 26th, while -1.0 is the only value not taken from a branch. Every argument here is a
        ' Double, so two swapped arguments still compile, and the order must be kept against the
        ' constructor's parameter list by hand.
        s = New GlobalSettings(TcpWindowSize, TcpWindowSize, PMTUdiscovery, EnablePMTUBHDetect, SackOpts, targetPktValue, KeepAliveTime, TTL, FastRetransmit, Tcp1323, DisableUserTOSSetting, DefaultTOSValue, MaxConnectionsPerServer, MaxConnectionsPer1_0Server, MTU, MaxNegativeCacheTtl, -1.0, NetFailureCacheTime, NegativeSOACacheTime, NonBestEffortLimit, LocalPriority, HostsPriority, DnsPriority, NetbtPriority, SizReqBuf, MTU, SessionKeepAlive, BcastNameQueryCount, BcastQueryTimeout, CacheTimeout, LANBrowsing)

        'Network adapter specific settings
        If s.NetworkAdapters IsNot Nothing Then
            ' Each adapter gets the same MTU, window and NonBestEffortLimit as the global values,
            ' so the adapter-level copies match the global ones. When NetworkAdapters is Nothing,
            ' only the global values are set.
            For i As Integer = 0 To s.NetworkAdapters.Length - 1
                'Update MTU
                s.NetworkAdapters(i).AdapterSettings.MTU.SetValue(MTU)

                'Update receive window size
                s.NetworkAdapters(i).AdapterSettings.TcpWindowSizeAdapter.SetValue(TcpWindowSize)

                'Update non best effort limit
                s.NetworkAdapters(i).AdapterSettings.NonBestEffortLimitAdapter.SetValue(NonBestEffortLimit)
            Next
        End If

        ' The implicit conversion from Object succeeds because s always holds the GlobalSettings
        ' built above.
        Return s
    End Function
#End Region

End Class
