Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DaldaDor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each of these controls reachable from any code in the same assembly through a
    ''' DaldaDor instance. WithEvents lets a method in DaldaDor declare Handles on a field. When
    ''' such a field is given a new control, those handlers leave the old control and attach to the
    ''' new one. While the field is Nothing, none of them run.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    ''' <summary>
    ''' TabPage3 is declared after TabPage4, but field order has no effect on the tabs: they appear
    ''' in the order of TabControl.TabPages, and SelectedIndex counts from 0 in that order.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveCurrentSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadCurrentSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each ToolStripSeparator only draws a dividing line in its menu and cannot be selected by the
    ''' user.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RestoreWindowsDefaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RestoreOriginalSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VewCurrentSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckForToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PurchaseActivationKeyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutDaldaDorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents statusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbCopyright As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btExit As sclib.GlassButton
    Friend WithEvents btApplyChanges As sclib.GlassButton
    ''' <summary>
    ''' One ToolTip serves many controls: SetToolTip stores one text per control, and calling it
    ''' again for the same control replaces the earlier text.
    ''' </summary>
    Friend WithEvents Tip As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pBar As scProgressBar
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is selected, so code that reads Items by this index must
    ''' check it first. LastSelectedAdapter further down is an Integer, so it can hold any such
    ''' index, -1 included.
    ''' </summary>
    Friend WithEvents comboAdapters As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A LinkLabel raises LinkClicked when its link area is clicked, and LinkVisited stays False
    ''' until code sets it, so a link never shows as visited on its own.
    ''' </summary>
    Friend WithEvents lnkUnlock As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lbInfo As System.Windows.Forms.Label
    Friend WithEvents groupStep1 As MyGroupBox
    Friend WithEvents groupStep2 As MyGroupBox
    ''' <summary>
    ''' A RadioButton with AutoCheck on unchecks only the other radio buttons in the same parent
    ''' container. A set such as rbOpt1 to rbOpt5 with rbOptAuto stays exclusive only while all of
    ''' them share one parent.
    ''' </summary>
    Friend WithEvents rbOpt1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOptAuto As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Text is always a String, so numeric use needs a conversion. Integer.TryParse returns False
    ''' for "abc" and also for "3000000000", which is above 2,147,483,647, and in both cases it
    ''' leaves its target at 0.
    ''' </summary>
    Friend WithEvents txtMTU As System.Windows.Forms.TextBox
    Friend WithEvents rbMTUCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbMTUAuto As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRWIN As System.Windows.Forms.TextBox
    Friend WithEvents rbRWINCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbRWINDefault As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTTLCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbTTL3 As System.Windows.Forms.RadioButton
    Friend WithEvents txtTTL As System.Windows.Forms.TextBox
    Friend WithEvents rbTTL2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbTTL1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMSS As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Checked reads True both for CheckState.Checked and for CheckState.Indeterminate, so a
    ''' three-state box in the middle state counts as checked unless code looks at CheckState
    ''' itself.
    ''' </summary>
    Friend WithEvents ckBHD As System.Windows.Forms.CheckBox
    Friend WithEvents ckAD As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ckSACK As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents ckTCP1323WS As System.Windows.Forms.CheckBox
    Friend WithEvents ckTCP1323Timestamps As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtKeepAliveTime As System.Windows.Forms.TextBox
    Friend WithEvents rbKATCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbKATDefault As System.Windows.Forms.RadioButton
    Friend WithEvents grupInfo As MyGroupBox
    Friend WithEvents rbOpt5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpt4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpt3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpt2 As System.Windows.Forms.RadioButton
    Friend WithEvents btOptimize As sclib.GlassButton
    Friend WithEvents lnkLock As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkWizard As System.Windows.Forms.LinkLabel
    Friend WithEvents rbRWINVal As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' With DropDownStyle set to DropDown, the user can type a value that is not in Items; Text
    ''' then holds it while SelectedIndex is -1. With DropDownList, only listed items can be chosen.
    ''' </summary>
    Friend WithEvents cbMTUVal As System.Windows.Forms.ComboBox
    Friend WithEvents rbMTUVal As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSessionKeepAlive As System.Windows.Forms.TextBox
    Friend WithEvents rbSKACustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbSKADefault As System.Windows.Forms.RadioButton
    Friend WithEvents cbBandwidth As System.Windows.Forms.ComboBox
    Friend WithEvents ckBandwidth As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the Image it replaces.
    ''' </summary>
    Friend WithEvents groupPicConnection As System.Windows.Forms.GroupBox
    Friend WithEvents picConnection As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSizReqBuf As System.Windows.Forms.TextBox
    Friend WithEvents lbLANBuffer As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMCPS10 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMCPS As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPriorityH As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPriorityL As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ckLANBrowseSpeed As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNetFailureCacheTime As System.Windows.Forms.TextBox
    Friend WithEvents txtNegativeSOACacheTime As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtMaxNegativeCacheTtl As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNonBestEffortLimit As System.Windows.Forms.TextBox
    Friend WithEvents txtDefaultTOSVal As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBcastCT As System.Windows.Forms.TextBox
    Friend WithEvents txtBcastQT As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBcastNQC As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPriorityN As System.Windows.Forms.TextBox
    Friend WithEvents txtPriorityD As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AudioEfectsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The ListView shows col1 and col2 as headers, with each item's subitems under col2, only when
    ''' View is Details; other views draw just the item text.
    ''' </summary>
    Friend WithEvents lvSettings As System.Windows.Forms.ListView
    Friend WithEvents col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents groupStep3 As MyGroupBox
    Friend WithEvents cbRWINVal As System.Windows.Forms.ComboBox
    Friend WithEvents picConnType As System.Windows.Forms.PictureBox
    Friend WithEvents picOptimization As System.Windows.Forms.PictureBox
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is a Decimal, and setting it outside Minimum to Maximum throws
    ''' ArgumentOutOfRangeException. With the default range of 0 to 100, assigning 150 throws, so
    ''' any value from outside must be clamped first.
    ''' </summary>
    Friend WithEvents numMaxDupAck As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ckDisableUserTOSSetting As System.Windows.Forms.CheckBox
    Friend WithEvents ckEdit As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindMTU As System.Windows.Forms.Button
    Friend WithEvents picTopLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btRWINTool As System.Windows.Forms.Button
    Friend WithEvents picCorner As System.Windows.Forms.PictureBox
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents btWizardDaldaDor As System.Windows.Forms.Button
    Friend WithEvents btWizRWIN As System.Windows.Forms.Button
    Friend WithEvents btWizFindMTU As System.Windows.Forms.Button
    Friend WithEvents lbWizRWIN As System.Windows.Forms.Label
    Friend WithEvents lbWizFindMTU As System.Windows.Forms.Label
    Friend WithEvents lbWizardDaldaDor As System.Windows.Forms.Label
    Friend WithEvents btStartWizard As MyButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btWizAnalyze As System.Windows.Forms.Button
    Friend WithEvents FindBestMTUToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaldaDorWizardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' When CheckOnClick is True, choosing this item flips Checked before Click is raised. The
    ''' RunWizardAtStartUp field below is a separate Boolean, so the two agree only where code
    ''' copies one into the other.
    ''' </summary>
    Friend WithEvents RunWizardAtStartupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoxActivation As MyGroupBox
    Friend WithEvents lnkPurchaseKey As System.Windows.Forms.LinkLabel
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents btActivationOK As sclib.GlassButton
    Friend WithEvents picture As System.Windows.Forms.PictureBox
    Friend WithEvents btActivationExit As MyButton
    Friend WithEvents lnkGetDemoKey As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents btAnalyze As sclib.GlassButton
    Friend WithEvents MyPanelInfo As MyPanel
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may update controls
    ''' directly. It raises nothing while Enabled is False.
    ''' </summary>
    Friend WithEvents demoTimer As System.Windows.Forms.Timer
    Friend WithEvents MyGroupBoxDemo As MyGroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ScGraphDemo1 As scGraph
    Friend WithEvents ScGraphDemo2 As scGraph
    ''' <summary>
    ''' Like demoTimer, this ticks on the UI thread and only while Enabled is True.
    ''' </summary>
    Friend WithEvents activTimer As System.Windows.Forms.Timer
    Friend WithEvents ActivateFullVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnkEnterKey As System.Windows.Forms.LinkLabel
End Class

Partial Public Class DaldaDor
    ''' <summary>
    ''' Shared means a single field for the type: every DaldaDor instance, and any code in the
    ''' program since it is Public, reads the same reference, which is Nothing until code assigns
    ''' it.
    ''' </summary>
    Public Shared frmDaldaDor As DaldaDor
    ''' <summary>
    ''' These Public fields can be set from outside the form. When GlobalSettings is a class,
    ''' assigning one of these fields to another makes both refer to one object, so changes through
    ''' either name show in both.
    ''' </summary>
    Public is21 As Boolean
    Public UseActivationOnline As Boolean
    Public currentSet As GlobalSettings
    Public optimalSet As GlobalSettings
    Public viewSet As GlobalSettings
    Public originalSet As GlobalSettings
    ''' <summary>
    ''' Dim at class level declares Private fields, so the fields from here on are reachable only
    ''' inside DaldaDor. Until they are set, the Booleans are False, the numbers are 0 and
    ''' ActOnline is Nothing.
    ''' </summary>
    Dim ActOnline As String
    Dim Activation As Integer
    Dim AudioEnabled As Boolean
    Dim RunWizardAtStartUp As Boolean
    Dim LastSelectedAdapter As Integer
    Dim LastSelectedConnectionType As Integer
    ''' <summary>
    ''' One As clause covers the whole comma list, so all three are Integer.
    ''' </summary>
    Dim LastSelectedBandwidth1, LastSelectedBandwidth2, LastSelectedBandwidth3 As Integer
    Dim RunningPPPoE As Boolean
    Dim BandwidthKnown As Boolean
    ''' <summary>
    ''' Both LastSetT and LastSetI are Long, 64-bit, so they can hold values past the Integer limit
    ''' of 2,147,483,647.
    ''' </summary>
    Dim LastSetT, LastSetI As Long
    Dim daysLeft As Integer
    Dim activ_counter As Integer
    ''' <summary>
    ''' Each As clause applies to the names before it back to the previous As: kSpeed is Double and
    ''' v alone is Integer. On the next line, kb and kb2 each get their own As Integer.
    ''' </summary>
    Dim kSpeed As Double, v As Integer
    Dim kb As Integer, kb2 As Integer
    Dim flagdemo As Boolean


    ''' <summary>
    ''' As String() on the variable's type and () on its name declare the same thing, a
    ''' one-dimensional String array. All three stay Nothing until assigned, so reading Length
    ''' before then throws NullReferenceException.
    ''' </summary>
    Public Bandwidths_DialUp As String()
    Public Bandwidths_LANCable() As String
    Public Bandwidths_HighSpeed As String()
    ''' <summary>
    ''' A Const is fixed at compile time and put in at each use, so no code can change it while the
    ''' program runs.
    ''' </summary>
    Private Const PANEL_HEIGHT As Integer = 440
    ''' <summary>
    ''' comanda and msg are String, while s00x, s01x and s02x are String arrays, because each As
    ''' clause reaches back only to the previous one.
    ''' </summary>
    Dim comanda, msg As String, s00x, s01x, s02x As String()

    ''' <summary>
    ''' Declare Ansi with the A alias binds the ANSI export of kernel32, so every String argument is
    ''' marshalled as single-byte characters in the system code page. The API writes into the name
    ''' buffers up to the sizes passed in nVolumeNameSize and nFileSystemNameSize, so each buffer
    ''' string must already be at least that long before the call. The Integer result follows the
    ''' Win32 BOOL rule: zero means the call failed, and the ByRef outputs are not to be relied on
    ''' then.
    ''' </summary>
    Private Declare Ansi Function GetVolumeInformation Lib "kernel32.dll" Alias "GetVolumeInformationA" (ByRef lpRootPathName As String, ByRef lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Short, ByRef lpVolumeSerialNumber As Integer, ByRef lpMaximumComponentLength As Integer, ByRef lpFileSystemFlags As Integer, ByRef lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer
End Class
