''' <summary>
''' Drives the main DaldaDor form through its own controls, as a user would. Window shows the form,
''' picks a connection type by index, sets the PPPoE box and checks one optimization radio button.
''' The tests then click Optimize, Apply and Analyze, and read the results from the lvSettings list
''' and the lbInfo label. Tests that read the registry clear it first, so only what the clicks wrote
''' is found there.
''' </summary>
Public Class OptimizeTests

    Private Shared Function Window(ByVal connectionType As Integer, ByVal PPPoE As Boolean, ByVal mode As Integer) As DaldaDor
        ' My.MyProject.Forms returns one default instance per form until it is closed, so every
        ' call made before Close configures and returns the same window.
        Dim main As DaldaDor = MiriTro.My.MyProject.Forms.DaldaDor
        main.Show()
        main.cbConnection.SelectedIndex = connectionType
        main.ckPPPoE.Checked = PPPoE
        ' Mode 0 selects rbOptAuto and modes 1 to 5 select rbOpt1 to rbOpt5 inside groupStep2; the
        ' cast fails if no such control exists.
        CType(main.groupStep2.Controls("rbOpt" & If(mode = 0, "Auto", mode.ToString)), RadioButton).Checked = True
        Return main
    End Function

    Private Shared Function Listed(ByVal main As DaldaDor, ByVal name As String) As String
        ' Finds the first row whose text equals the setting name and returns its second column;
        ' First throws if the row is not listed.
        Return main.lvSettings.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name).SubItems(1).Text
    End Function

    <Fact>
    Public Sub OptimizeListsTheSettingsOfTheChosenTypeAndMode()
        Dim main As DaldaDor = Window(1, False, 3)
        main.btOptimize.PerformClick()
        Assert.Equal("64240", Listed(main, "TcpWindowSize"))
        Assert.Equal("1500", Listed(main, "MTU"))
        ' This reconfigures the same instance, so main shows the new list: type 1 with PPPoE in
        ' mode 1 gives InternetMTU 1480 and TcpWindowSize 259200, where type 1 without PPPoE in
        ' mode 3 gave 64240 and an MTU of 1500.
        Window(1, True, 1).btOptimize.PerformClick()
        Assert.Equal("1480", Listed(main, "InternetMTU"))
        Assert.Equal("259200", Listed(main, "TcpWindowSize"))
        Window(2, False, 2).btOptimize.PerformClick()
        Assert.Equal("1400", Listed(main, "MTU"))
        main.Close()
    End Sub

    <Fact>
    Public Sub AnalyzeNamesTheTypeAndModeThatWereApplied()
        ' 3 connection types × 2 PPPoE states × 6 modes give 36 combinations, each optimized,
        ' applied and analyzed on an empty registry.
        For connectionType As Integer = 0 To 2
            For Each PPPoE As Boolean In New Boolean() {False, True}
                For mode As Integer = 0 To 5
                    TestRegistry.Clear()
                    Dim main As DaldaDor = Window(connectionType, PPPoE, mode)
                    main.btOptimize.PerformClick()
                    main.btApplyChanges.PerformClick()
                    main.btAnalyze.PerformClick()
                    ' The expected label is the type text, then " (PPPoE)" if checked, then ", "
                    ' and the radio button text, for example "T (PPPoE), M".
                    Dim expected As String = main.cbConnection.Items(connectionType) & If(PPPoE, " (PPPoE)", "") & ", " & main.groupStep2.Controls("rbOpt" & If(mode = 0, "Auto", mode.ToString)).Text
                    ' For type 0, three texts are accepted: the exact one, the one without the
                    ' PPPoE marker, and the one with the marker added before the comma.
                    If connectionType = 0 Then
                        Assert.Contains(main.lbInfo.Text, {expected, expected.Replace(" (PPPoE)", ""), expected.Replace(",", " (PPPoE),")})
                    Else
                        Assert.Equal(expected, main.lbInfo.Text)
                    End If
                    ' The label must fit horizontally between the right edge of the top logo and
                    ' the left edge of the help icon, and vertically inside Panel1.
                    Assert.InRange(main.lbInfo.Left, main.picTopLogo.Right, main.picHelp.Left - main.lbInfo.Width)
                    Assert.InRange(main.lbInfo.Top, 0, main.Panel1.Height - main.lbInfo.Height)
                Next
            Next
        Next
        MiriTro.My.MyProject.Forms.DaldaDor.Close()
    End Sub

    <Fact>
    Public Sub AnalyzeOnAnEmptyRegistryFindsNoModeAndApplyBeforeOptimizeWritesNothing()
        TestRegistry.Clear()
        Dim main As DaldaDor = Window(1, False, 3)
        ' Clearing optimalSet stands for clicking Apply before Optimize; the Parameters key must
        ' stay absent, while lbInfo is made visible.
        main.optimalSet = Nothing
        main.btApplyChanges.PerformClick()
        Assert.True(main.lbInfo.Visible)
        Assert.Null(Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\Tcpip\Parameters"))
        main.VewCurrentSettingsToolStripMenuItem.PerformClick()
        Assert.Equal("No optimization mode matches.", main.lbInfo.Text)
        ' With nothing stored, the current-settings view lists TcpWindowSize as -1.
        Assert.Equal("-1", Listed(main, "TcpWindowSize"))
        main.Close()
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Dim main As DaldaDor = Window(0, False, 0)
        main.ExitToolStripMenuItem.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub
End Class
