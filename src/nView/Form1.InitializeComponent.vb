Imports System.Math
Imports System.Windows.Forms.DataGrid

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuFile = New System.Windows.Forms.MenuItem
        Me.MenuNew = New System.Windows.Forms.MenuItem
        Me.MenuOpen = New System.Windows.Forms.MenuItem
        Me.MenuClose = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuSave = New System.Windows.Forms.MenuItem
        Me.MenuSaveAs = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MRU1 = New System.Windows.Forms.MenuItem
        Me.MRU2 = New System.Windows.Forms.MenuItem
        Me.MRU3 = New System.Windows.Forms.MenuItem
        Me.MRU4 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuExit = New System.Windows.Forms.MenuItem
        Me.MenuEdit = New System.Windows.Forms.MenuItem
        Me.MenuEditFont = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuDefault = New System.Windows.Forms.MenuItem
        Me.MenuBlueBlue = New System.Windows.Forms.MenuItem
        Me.MenuRed = New System.Windows.Forms.MenuItem
        Me.MenuPurple = New System.Windows.Forms.MenuItem
        Me.MenuBlueGrey = New System.Windows.Forms.MenuItem
        Me.MenuGreen = New System.Windows.Forms.MenuItem
        Me.MenuDark = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItemSetAll = New System.Windows.Forms.MenuItem
        Me.MenuFilter = New System.Windows.Forms.MenuItem
        Me.MenuFilterNameLike = New System.Windows.Forms.MenuItem
        Me.MenuFilterAdvanced = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuSmaster = New System.Windows.Forms.MenuItem
        Me.ResetList = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuReconnect = New System.Windows.Forms.MenuItem
        Me.MenusmPause = New System.Windows.Forms.MenuItem
        Me.MenuView = New System.Windows.Forms.MenuItem
        Me.MenuShowAll = New System.Windows.Forms.MenuItem
        Me.MenuShowMin = New System.Windows.Forms.MenuItem
        Me.MenuShowCommon = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuViewResetcw = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuView10Test = New System.Windows.Forms.MenuItem
        Me.MenuItemShowDescr = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItemAutoFormat = New System.Windows.Forms.MenuItem
        Me.MenuConfig = New System.Windows.Forms.MenuItem
        Me.MenuConfigLagTime = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuAbout = New System.Windows.Forms.MenuItem
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.sbpCount = New System.Windows.Forms.StatusBarPanel
        Me.sbpModelTime = New System.Windows.Forms.StatusBarPanel
        Me.sbpMsg = New System.Windows.Forms.StatusBarPanel
        Me.sbpUpdateTime = New System.Windows.Forms.StatusBarPanel
        Me.sbpHeartBeat = New System.Windows.Forms.StatusBarPanel
        Me.MainToolbar = New System.Windows.Forms.ToolBar
        Me.tbNew = New System.Windows.Forms.ToolBarButton
        Me.tbOpen = New System.Windows.Forms.ToolBarButton
        Me.tbSave = New System.Windows.Forms.ToolBarButton
        Me.sep1 = New System.Windows.Forms.ToolBarButton
        Me.tbPause = New System.Windows.Forms.ToolBarButton
        Me.ButtonBar = New System.Windows.Forms.ImageList(Me.components)
        Me.mTabControl = New System.Windows.Forms.ContextMenu
        Me.MenuAddTab = New System.Windows.Forms.MenuItem
        Me.ctmRename = New System.Windows.Forms.MenuItem
        Me.MoveTab2End = New System.Windows.Forms.MenuItem
        Me.MenuItemDeleteTab = New System.Windows.Forms.MenuItem
        Me.DataViewMenu = New System.Windows.Forms.ContextMenu
        Me.MenuShowSet = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuDeleteRow = New System.Windows.Forms.MenuItem
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveFile = New System.Windows.Forms.SaveFileDialog
        Me.dlgFont = New System.Windows.Forms.FontDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.nviewIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.Mainpanel = New System.Windows.Forms.Panel
        Me.Panel10Test = New System.Windows.Forms.Panel
        Me.TenTestMenu = New System.Windows.Forms.ContextMenu
        Me.Clear10Test = New System.Windows.Forms.MenuItem
        Me.m10ShowDetail = New System.Windows.Forms.MenuItem
        Me.ExpCmdFile = New System.Windows.Forms.MenuItem
        Me.n10TestDesc35 = New System.Windows.Forms.Label
        Me.n10TestDesc34 = New System.Windows.Forms.Label
        Me.n10TestDesc33 = New System.Windows.Forms.Label
        Me.n10TestDesc32 = New System.Windows.Forms.Label
        Me.n10TestDesc31 = New System.Windows.Forms.Label
        Me.n10TestDesc30 = New System.Windows.Forms.Label
        Me.n10TestDesc29 = New System.Windows.Forms.Label
        Me.n10TestDesc28 = New System.Windows.Forms.Label
        Me.n10TestDesc27 = New System.Windows.Forms.Label
        Me.n10TestDesc26 = New System.Windows.Forms.Label
        Me.n10TestDesc25 = New System.Windows.Forms.Label
        Me.n10TestDesc24 = New System.Windows.Forms.Label
        Me.n10TestDesc23 = New System.Windows.Forms.Label
        Me.n10TestDesc22 = New System.Windows.Forms.Label
        Me.n10TestDesc21 = New System.Windows.Forms.Label
        Me.n10TestDesc20 = New System.Windows.Forms.Label
        Me.n10TestDesc19 = New System.Windows.Forms.Label
        Me.n10TestDesc18 = New System.Windows.Forms.Label
        Me.n10TestDesc17 = New System.Windows.Forms.Label
        Me.n10TestDesc16 = New System.Windows.Forms.Label
        Me.n10TestDesc15 = New System.Windows.Forms.Label
        Me.n10TestDesc14 = New System.Windows.Forms.Label
        Me.n10TestDesc13 = New System.Windows.Forms.Label
        Me.n10TestDesc12 = New System.Windows.Forms.Label
        Me.n10TestDesc11 = New System.Windows.Forms.Label
        Me.n10TestDesc10 = New System.Windows.Forms.Label
        Me.n10TestDesc9 = New System.Windows.Forms.Label
        Me.n10TestDesc8 = New System.Windows.Forms.Label
        Me.n10TestDesc7 = New System.Windows.Forms.Label
        Me.n10TestDesc6 = New System.Windows.Forms.Label
        Me.n10TestDesc5 = New System.Windows.Forms.Label
        Me.n10TestDesc4 = New System.Windows.Forms.Label
        Me.n10TestDesc3 = New System.Windows.Forms.Label
        Me.n10TestDesc2 = New System.Windows.Forms.Label
        Me.n10TestDesc1 = New System.Windows.Forms.Label
        Me.n10TestDesc0 = New System.Windows.Forms.Label
        Me.n10TestSet13 = New System.Windows.Forms.TextBox
        Me.n10TestSet14 = New System.Windows.Forms.TextBox
        Me.n10TestSet15 = New System.Windows.Forms.TextBox
        Me.n10TestSet16 = New System.Windows.Forms.TextBox
        Me.n10TestSet17 = New System.Windows.Forms.TextBox
        Me.n10TestSet18 = New System.Windows.Forms.TextBox
        Me.n10TestSet19 = New System.Windows.Forms.TextBox
        Me.n10TestSet20 = New System.Windows.Forms.TextBox
        Me.n10TestSet21 = New System.Windows.Forms.TextBox
        Me.n10TestSet22 = New System.Windows.Forms.TextBox
        Me.n10TestSet23 = New System.Windows.Forms.TextBox
        Me.n10TestSet24 = New System.Windows.Forms.TextBox
        Me.n10TestSet25 = New System.Windows.Forms.TextBox
        Me.n10TestSet26 = New System.Windows.Forms.TextBox
        Me.n10TestSet27 = New System.Windows.Forms.TextBox
        Me.n10TestSet28 = New System.Windows.Forms.TextBox
        Me.n10TestSet29 = New System.Windows.Forms.TextBox
        Me.n10TestSet30 = New System.Windows.Forms.TextBox
        Me.n10TestSet31 = New System.Windows.Forms.TextBox
        Me.n10TestSet32 = New System.Windows.Forms.TextBox
        Me.n10TestSet33 = New System.Windows.Forms.TextBox
        Me.n10TestSet34 = New System.Windows.Forms.TextBox
        Me.n10TestSet35 = New System.Windows.Forms.TextBox
        Me.n10TestValue13 = New System.Windows.Forms.Label
        Me.n10TestValue14 = New System.Windows.Forms.Label
        Me.n10TestValue15 = New System.Windows.Forms.Label
        Me.n10TestValue16 = New System.Windows.Forms.Label
        Me.n10TestValue17 = New System.Windows.Forms.Label
        Me.n10TestValue18 = New System.Windows.Forms.Label
        Me.n10TestValue19 = New System.Windows.Forms.Label
        Me.n10TestValue20 = New System.Windows.Forms.Label
        Me.n10TestValue21 = New System.Windows.Forms.Label
        Me.n10TestValue22 = New System.Windows.Forms.Label
        Me.n10TestValue23 = New System.Windows.Forms.Label
        Me.n10TestValue24 = New System.Windows.Forms.Label
        Me.n10TestValue25 = New System.Windows.Forms.Label
        Me.n10TestValue26 = New System.Windows.Forms.Label
        Me.n10TestValue27 = New System.Windows.Forms.Label
        Me.n10TestValue28 = New System.Windows.Forms.Label
        Me.n10TestValue29 = New System.Windows.Forms.Label
        Me.n10TestValue30 = New System.Windows.Forms.Label
        Me.n10TestValue31 = New System.Windows.Forms.Label
        Me.n10TestValue32 = New System.Windows.Forms.Label
        Me.n10TestValue33 = New System.Windows.Forms.Label
        Me.n10TestValue34 = New System.Windows.Forms.Label
        Me.n10TestValue35 = New System.Windows.Forms.Label
        Me.n10TestName13 = New System.Windows.Forms.TextBox
        Me.n10TestName14 = New System.Windows.Forms.TextBox
        Me.n10TestName15 = New System.Windows.Forms.TextBox
        Me.n10TestName16 = New System.Windows.Forms.TextBox
        Me.n10TestName17 = New System.Windows.Forms.TextBox
        Me.n10TestName18 = New System.Windows.Forms.TextBox
        Me.n10TestName19 = New System.Windows.Forms.TextBox
        Me.n10TestName20 = New System.Windows.Forms.TextBox
        Me.n10TestName21 = New System.Windows.Forms.TextBox
        Me.n10TestName22 = New System.Windows.Forms.TextBox
        Me.n10TestName23 = New System.Windows.Forms.TextBox
        Me.n10TestName24 = New System.Windows.Forms.TextBox
        Me.n10TestName25 = New System.Windows.Forms.TextBox
        Me.n10TestName26 = New System.Windows.Forms.TextBox
        Me.n10TestName27 = New System.Windows.Forms.TextBox
        Me.n10TestName28 = New System.Windows.Forms.TextBox
        Me.n10TestName29 = New System.Windows.Forms.TextBox
        Me.n10TestName30 = New System.Windows.Forms.TextBox
        Me.n10TestName31 = New System.Windows.Forms.TextBox
        Me.n10TestName32 = New System.Windows.Forms.TextBox
        Me.n10TestName33 = New System.Windows.Forms.TextBox
        Me.n10TestName34 = New System.Windows.Forms.TextBox
        Me.n10TestName35 = New System.Windows.Forms.TextBox
        Me.n10TestBtn13 = New System.Windows.Forms.Button
        Me.n10TestBtn14 = New System.Windows.Forms.Button
        Me.n10TestBtn15 = New System.Windows.Forms.Button
        Me.n10TestBtn16 = New System.Windows.Forms.Button
        Me.n10TestBtn17 = New System.Windows.Forms.Button
        Me.n10TestBtn18 = New System.Windows.Forms.Button
        Me.n10TestBtn19 = New System.Windows.Forms.Button
        Me.n10TestBtn20 = New System.Windows.Forms.Button
        Me.n10TestBtn21 = New System.Windows.Forms.Button
        Me.n10TestBtn22 = New System.Windows.Forms.Button
        Me.n10TestBtn23 = New System.Windows.Forms.Button
        Me.n10TestBtn24 = New System.Windows.Forms.Button
        Me.n10TestBtn25 = New System.Windows.Forms.Button
        Me.n10TestBtn26 = New System.Windows.Forms.Button
        Me.n10TestBtn27 = New System.Windows.Forms.Button
        Me.n10TestBtn28 = New System.Windows.Forms.Button
        Me.n10TestBtn29 = New System.Windows.Forms.Button
        Me.n10TestBtn30 = New System.Windows.Forms.Button
        Me.n10TestBtn31 = New System.Windows.Forms.Button
        Me.n10TestBtn32 = New System.Windows.Forms.Button
        Me.n10TestBtn33 = New System.Windows.Forms.Button
        Me.n10TestBtn34 = New System.Windows.Forms.Button
        Me.n10TestBtn35 = New System.Windows.Forms.Button
        Me.n10TestSet12 = New System.Windows.Forms.TextBox
        Me.n10TestValue12 = New System.Windows.Forms.Label
        Me.n10TestName12 = New System.Windows.Forms.TextBox
        Me.n10TestBtn12 = New System.Windows.Forms.Button
        Me.n10TestSet11 = New System.Windows.Forms.TextBox
        Me.n10TestValue11 = New System.Windows.Forms.Label
        Me.n10TestName11 = New System.Windows.Forms.TextBox
        Me.n10TestBtn11 = New System.Windows.Forms.Button
        Me.n10TestSet10 = New System.Windows.Forms.TextBox
        Me.n10TestValue10 = New System.Windows.Forms.Label
        Me.n10TestName10 = New System.Windows.Forms.TextBox
        Me.n10TestBtn10 = New System.Windows.Forms.Button
        Me.n10TestSet9 = New System.Windows.Forms.TextBox
        Me.n10TestValue9 = New System.Windows.Forms.Label
        Me.n10TestName9 = New System.Windows.Forms.TextBox
        Me.n10TestBtn9 = New System.Windows.Forms.Button
        Me.n10TestSet8 = New System.Windows.Forms.TextBox
        Me.n10TestValue8 = New System.Windows.Forms.Label
        Me.n10TestName8 = New System.Windows.Forms.TextBox
        Me.n10TestBtn8 = New System.Windows.Forms.Button
        Me.n10TestSet7 = New System.Windows.Forms.TextBox
        Me.n10TestValue7 = New System.Windows.Forms.Label
        Me.n10TestName7 = New System.Windows.Forms.TextBox
        Me.n10TestBtn7 = New System.Windows.Forms.Button
        Me.n10TestSet6 = New System.Windows.Forms.TextBox
        Me.n10TestValue6 = New System.Windows.Forms.Label
        Me.n10TestName6 = New System.Windows.Forms.TextBox
        Me.n10TestBtn6 = New System.Windows.Forms.Button
        Me.n10TestSet5 = New System.Windows.Forms.TextBox
        Me.n10TestValue5 = New System.Windows.Forms.Label
        Me.n10TestName5 = New System.Windows.Forms.TextBox
        Me.n10TestBtn5 = New System.Windows.Forms.Button
        Me.n10TestSet4 = New System.Windows.Forms.TextBox
        Me.n10TestValue4 = New System.Windows.Forms.Label
        Me.n10TestName4 = New System.Windows.Forms.TextBox
        Me.n10TestBtn4 = New System.Windows.Forms.Button
        Me.n10TestSet3 = New System.Windows.Forms.TextBox
        Me.n10TestValue3 = New System.Windows.Forms.Label
        Me.n10TestName3 = New System.Windows.Forms.TextBox
        Me.n10TestBtn3 = New System.Windows.Forms.Button
        Me.n10TestSet2 = New System.Windows.Forms.TextBox
        Me.n10TestValue2 = New System.Windows.Forms.Label
        Me.n10TestName2 = New System.Windows.Forms.TextBox
        Me.n10TestBtn2 = New System.Windows.Forms.Button
        Me.n10TestSet1 = New System.Windows.Forms.TextBox
        Me.n10TestSet0 = New System.Windows.Forms.TextBox
        Me.n10TestValue1 = New System.Windows.Forms.Label
        Me.n10TestName1 = New System.Windows.Forms.TextBox
        Me.n10TestValue0 = New System.Windows.Forms.Label
        Me.n10TestBtn1 = New System.Windows.Forms.Button
        Me.n10TestBtn0 = New System.Windows.Forms.Button
        Me.TenTestTitle = New System.Windows.Forms.Label
        Me.n10TestName0 = New System.Windows.Forms.TextBox
        Me.GridPanel = New System.Windows.Forms.Panel
        Me.dlgExportCmdFile = New System.Windows.Forms.SaveFileDialog
        Me.DataView1 = New System.Data.DataView
        Me.nViewData = New nView.nView_xsd
        Me.TabControl1 = New nView.MyTabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DataGrid1 = New nView.MyDataGrid
        Me.tsDefault = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn17 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn12 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn8 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn9 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn10 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn13 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn14 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridBoolColumn1 = New System.Windows.Forms.DataGridBoolColumn
        Me.DataGridTextBoxColumn11 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn16 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn18 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn15 = New System.Windows.Forms.DataGridTextBoxColumn
        CType(Me.sbpCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpModelTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpUpdateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpHeartBeat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Mainpanel.SuspendLayout()
        Me.Panel10Test.SuspendLayout()
        Me.GridPanel.SuspendLayout()
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nViewData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFile, Me.MenuEdit, Me.MenuFilter, Me.MenuSmaster, Me.MenuView, Me.MenuConfig, Me.MenuItem11})
        '
        'MenuFile
        '
        Me.MenuFile.Index = 0
        Me.MenuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuNew, Me.MenuOpen, Me.MenuClose, Me.MenuItem1, Me.MenuSave, Me.MenuSaveAs, Me.MenuItem14, Me.MRU1, Me.MRU2, Me.MRU3, Me.MRU4, Me.MenuItem2, Me.MenuExit})
        Me.MenuFile.Text = "&File"
        '
        'MenuNew
        '
        Me.MenuNew.Index = 0
        Me.MenuNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.MenuNew.Text = "&New"
        '
        'MenuOpen
        '
        Me.MenuOpen.Index = 1
        Me.MenuOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.MenuOpen.Text = "&Open"
        '
        'MenuClose
        '
        Me.MenuClose.Index = 2
        Me.MenuClose.Text = "&Close"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "-"
        '
        'MenuSave
        '
        Me.MenuSave.Index = 4
        Me.MenuSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuSave.Text = "&Save"
        '
        'MenuSaveAs
        '
        Me.MenuSaveAs.Index = 5
        Me.MenuSaveAs.Text = "Save &As"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 6
        Me.MenuItem14.Text = "-"
        '
        'MRU1
        '
        Me.MRU1.Index = 7
        Me.MRU1.ShowShortcut = False
        Me.MRU1.Text = "&1. "
        Me.MRU1.Visible = False
        '
        'MRU2
        '
        Me.MRU2.Index = 8
        Me.MRU2.Text = "2."
        Me.MRU2.Visible = False
        '
        'MRU3
        '
        Me.MRU3.Index = 9
        Me.MRU3.Text = "3."
        Me.MRU3.Visible = False
        '
        'MRU4
        '
        Me.MRU4.Index = 10
        Me.MRU4.Text = "4."
        Me.MRU4.Visible = False
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 11
        Me.MenuItem2.Text = "-"
        '
        'MenuExit
        '
        Me.MenuExit.Index = 12
        Me.MenuExit.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.MenuExit.Text = "E&xit"
        '
        'MenuEdit
        '
        Me.MenuEdit.Index = 1
        Me.MenuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuEditFont, Me.MenuItem6, Me.MenuItem4, Me.MenuItemSetAll})
        Me.MenuEdit.Text = "&Edit"
        '
        'MenuEditFont
        '
        Me.MenuEditFont.Index = 0
        Me.MenuEditFont.Text = "Font"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDefault, Me.MenuBlueBlue, Me.MenuRed, Me.MenuPurple, Me.MenuBlueGrey, Me.MenuGreen, Me.MenuDark})
        Me.MenuItem6.Text = "ColorTheme"
        '
        'MenuDefault
        '
        Me.MenuDefault.Index = 0
        Me.MenuDefault.Text = "Default"
        '
        'MenuBlueBlue
        '
        Me.MenuBlueBlue.Index = 1
        Me.MenuBlueBlue.Text = "Blue on Blue"
        '
        'MenuRed
        '
        Me.MenuRed.Index = 2
        Me.MenuRed.Text = "Red"
        '
        'MenuPurple
        '
        Me.MenuPurple.Index = 3
        Me.MenuPurple.Text = "Purple"
        '
        'MenuBlueGrey
        '
        Me.MenuBlueGrey.Index = 4
        Me.MenuBlueGrey.Text = "Blue on Grey"
        '
        'MenuGreen
        '
        Me.MenuGreen.Index = 5
        Me.MenuGreen.Text = "Green"
        '
        'MenuDark
        '
        Me.MenuDark.Index = 6
        Me.MenuDark.Text = "Dark"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'MenuItemSetAll
        '
        Me.MenuItemSetAll.Index = 3
        Me.MenuItemSetAll.Text = "Set All"
        '
        'MenuFilter
        '
        Me.MenuFilter.Index = 2
        Me.MenuFilter.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFilterNameLike, Me.MenuFilterAdvanced, Me.MenuItem5})
        Me.MenuFilter.Text = "Filter"
        '
        'MenuFilterNameLike
        '
        Me.MenuFilterNameLike.Index = 0
        Me.MenuFilterNameLike.Text = "Name ""Like"""
        '
        'MenuFilterAdvanced
        '
        Me.MenuFilterAdvanced.Index = 1
        Me.MenuFilterAdvanced.Text = "Advanced"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "Clear"
        '
        'MenuSmaster
        '
        Me.MenuSmaster.Index = 3
        Me.MenuSmaster.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ResetList, Me.MenuItem3, Me.MenuReconnect, Me.MenusmPause})
        Me.MenuSmaster.Text = "S_Master"
        '
        'ResetList
        '
        Me.ResetList.Index = 0
        Me.ResetList.Text = "Reset List"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MenuReconnect
        '
        Me.MenuReconnect.Index = 2
        Me.MenuReconnect.Text = "Reconnect"
        '
        'MenusmPause
        '
        Me.MenusmPause.Index = 3
        Me.MenusmPause.Shortcut = System.Windows.Forms.Shortcut.F9
        Me.MenusmPause.Text = "Pause Updates"
        '
        'MenuView
        '
        Me.MenuView.Index = 4
        Me.MenuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuShowAll, Me.MenuShowMin, Me.MenuShowCommon, Me.MenuItem10, Me.MenuViewResetcw, Me.MenuItem9, Me.MenuView10Test, Me.MenuItemShowDescr, Me.MenuItem8, Me.MenuItemAutoFormat})
        Me.MenuView.Text = "View"
        '
        'MenuShowAll
        '
        Me.MenuShowAll.Index = 0
        Me.MenuShowAll.RadioCheck = True
        Me.MenuShowAll.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.MenuShowAll.Text = "Show All"
        '
        'MenuShowMin
        '
        Me.MenuShowMin.Index = 1
        Me.MenuShowMin.RadioCheck = True
        Me.MenuShowMin.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.MenuShowMin.Text = "Show Minimum"
        '
        'MenuShowCommon
        '
        Me.MenuShowCommon.Checked = True
        Me.MenuShowCommon.Index = 2
        Me.MenuShowCommon.RadioCheck = True
        Me.MenuShowCommon.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.MenuShowCommon.Text = "Show Common"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.Text = "-"
        '
        'MenuViewResetcw
        '
        Me.MenuViewResetcw.Index = 4
        Me.MenuViewResetcw.Text = "Reset Column Widths"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 5
        Me.MenuItem9.Text = "-"
        '
        'MenuView10Test
        '
        Me.MenuView10Test.Index = 6
        Me.MenuView10Test.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.MenuView10Test.Text = "Basic View"
        '
        'MenuItemShowDescr
        '
        Me.MenuItemShowDescr.Index = 7
        Me.MenuItemShowDescr.Text = "Show Description in Basic View"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 8
        Me.MenuItem8.Text = "-"
        '
        'MenuItemAutoFormat
        '
        Me.MenuItemAutoFormat.Index = 9
        Me.MenuItemAutoFormat.Text = "Use Auto-format"
        '
        'MenuConfig
        '
        Me.MenuConfig.Index = 5
        Me.MenuConfig.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuConfigLagTime})
        Me.MenuConfig.Text = "Configure"
        '
        'MenuConfigLagTime
        '
        Me.MenuConfigLagTime.Checked = True
        Me.MenuConfigLagTime.Index = 0
        Me.MenuConfigLagTime.Text = "Adjust for lag time"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 6
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuAbout})
        Me.MenuItem11.Text = "&Help"
        '
        'MenuAbout
        '
        Me.MenuAbout.Index = 0
        Me.MenuAbout.Text = "&About nView"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 402)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpCount, Me.sbpModelTime, Me.sbpMsg, Me.sbpUpdateTime, Me.sbpHeartBeat})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(784, 24)
        Me.StatusBar1.TabIndex = 0
        '
        'sbpCount
        '
        Me.sbpCount.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sbpCount.MinWidth = 100
        Me.sbpCount.Name = "sbpCount"
        Me.sbpCount.Text = szcPaused
        Me.sbpCount.ToolTipText = "Shows Count of Vars being updated"
        '
        'sbpModelTime
        '
        Me.sbpModelTime.MinWidth = 100
        Me.sbpModelTime.Name = "sbpModelTime"
        Me.sbpModelTime.Text = "Not Connected"
        Me.sbpModelTime.ToolTipText = "Current Model Time"
        '
        'sbpMsg
        '
        Me.sbpMsg.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.sbpMsg.Name = "sbpMsg"
        Me.sbpMsg.ToolTipText = "Current Filter & Misc. Info."
        Me.sbpMsg.Width = 453
        '
        'sbpUpdateTime
        '
        Me.sbpUpdateTime.Name = "sbpUpdateTime"
        Me.sbpUpdateTime.Text = "---"
        '
        'sbpHeartBeat
        '
        Me.sbpHeartBeat.MinWidth = 15
        Me.sbpHeartBeat.Name = "sbpHeartBeat"
        Me.sbpHeartBeat.Text = "+"
        Me.sbpHeartBeat.ToolTipText = """Pulses"" on each model time change event...indicates model is running."
        Me.sbpHeartBeat.Width = 15
        '
        'MainToolbar
        '
        Me.MainToolbar.AutoSize = False
        Me.MainToolbar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbNew, Me.tbOpen, Me.tbSave, Me.sep1, Me.tbPause})
        Me.MainToolbar.ButtonSize = New System.Drawing.Size(16, 15)
        Me.MainToolbar.DropDownArrows = True
        Me.MainToolbar.ImageList = Me.ButtonBar
        Me.MainToolbar.Location = New System.Drawing.Point(0, 0)
        Me.MainToolbar.Name = "MainToolbar"
        Me.MainToolbar.ShowToolTips = True
        Me.MainToolbar.Size = New System.Drawing.Size(784, 27)
        Me.MainToolbar.TabIndex = 1
        Me.MainToolbar.Wrappable = False
        '
        'tbNew
        '
        Me.tbNew.ImageIndex = 1
        Me.tbNew.Name = "tbNew"
        Me.tbNew.ToolTipText = "Create a new empty document"
        '
        'tbOpen
        '
        Me.tbOpen.ImageIndex = 0
        Me.tbOpen.Name = "tbOpen"
        Me.tbOpen.ToolTipText = "Open an existing Document"
        '
        'tbSave
        '
        Me.tbSave.ImageIndex = 2
        Me.tbSave.Name = "tbSave"
        Me.tbSave.ToolTipText = "Save the document to the last saved name."
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        Me.sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbPause
        '
        Me.tbPause.ImageIndex = 3
        Me.tbPause.Name = "tbPause"
        Me.tbPause.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbPause.ToolTipText = "Pause Model Updates"
        '
        'ButtonBar
        '
        Me.ButtonBar.ImageStream = CType(resources.GetObject("ButtonBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ButtonBar.TransparentColor = System.Drawing.Color.Silver
        Me.ButtonBar.Images.SetKeyName(0, "")
        Me.ButtonBar.Images.SetKeyName(1, "")
        Me.ButtonBar.Images.SetKeyName(2, "")
        Me.ButtonBar.Images.SetKeyName(3, "")
        Me.ButtonBar.Images.SetKeyName(4, "")
        Me.ButtonBar.Images.SetKeyName(5, "")
        Me.ButtonBar.Images.SetKeyName(6, "")
        '
        'mTabControl
        '
        Me.mTabControl.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuAddTab, Me.ctmRename, Me.MoveTab2End, Me.MenuItemDeleteTab})
        '
        'MenuAddTab
        '
        Me.MenuAddTab.Index = 0
        Me.MenuAddTab.Text = "Add System Tab"
        '
        'ctmRename
        '
        Me.ctmRename.Index = 1
        Me.ctmRename.Text = "Rename Current Tab"
        '
        'MoveTab2End
        '
        Me.MoveTab2End.Index = 2
        Me.MoveTab2End.Text = "Move to End"
        '
        'MenuItemDeleteTab
        '
        Me.MenuItemDeleteTab.Index = 3
        Me.MenuItemDeleteTab.Text = "Delete Tab"
        '
        'DataViewMenu
        '
        Me.DataViewMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuShowSet, Me.MenuItem7, Me.MenuDeleteRow})
        '
        'MenuShowSet
        '
        Me.MenuShowSet.DefaultItem = True
        Me.MenuShowSet.Index = 0
        Me.MenuShowSet.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.MenuShowSet.Text = "Show Detail &Window"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'MenuDeleteRow
        '
        Me.MenuDeleteRow.Index = 2
        Me.MenuDeleteRow.ShowShortcut = False
        Me.MenuDeleteRow.Text = "&Delete Row"
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.DefaultExt = "nvw"
        Me.dlgOpenFile.Filter = "nView Files (*.nvw) |*.nvw|All Files (*.*)|*.*"
        Me.dlgOpenFile.Title = "Open nView data file"
        '
        'dlgSaveFile
        '
        Me.dlgSaveFile.DefaultExt = "nvw"
        Me.dlgSaveFile.Filter = "nView Files (*.nvw) |*.nvw|All Files (*.*)|*.*"
        Me.dlgSaveFile.Title = "Save nView data file as:"
        '
        'dlgFont
        '
        Me.dlgFont.Color = System.Drawing.SystemColors.ControlText
        '
        'nviewIcons
        '
        Me.nviewIcons.ImageStream = CType(resources.GetObject("nviewIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.nviewIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.nviewIcons.Images.SetKeyName(0, "")
        Me.nviewIcons.Images.SetKeyName(1, "")
        Me.nviewIcons.Images.SetKeyName(2, "")
        Me.nviewIcons.Images.SetKeyName(3, "")
        Me.nviewIcons.Images.SetKeyName(4, "")
        '
        'Mainpanel
        '
        Me.Mainpanel.Controls.Add(Me.Panel10Test)
        Me.Mainpanel.Controls.Add(Me.GridPanel)
        Me.Mainpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Mainpanel.Location = New System.Drawing.Point(0, 0)
        Me.Mainpanel.Name = "Mainpanel"
        Me.Mainpanel.Size = New System.Drawing.Size(784, 426)
        Me.Mainpanel.TabIndex = 4
        '
        'Panel10Test
        '
        Me.Panel10Test.AutoScroll = True
        Me.Panel10Test.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel10Test.ContextMenu = Me.TenTestMenu
        Me.Panel10Test.Controls.Add(Me.n10TestDesc35)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc34)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc33)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc32)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc31)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc30)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc29)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc28)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc27)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc26)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc25)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc24)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc23)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc22)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc21)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc20)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc19)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc18)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc17)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc16)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc15)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc14)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc13)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc12)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc11)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc10)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc9)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc8)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc7)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc6)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc5)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc4)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc3)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc2)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc1)
        Me.Panel10Test.Controls.Add(Me.n10TestDesc0)
        Me.Panel10Test.Controls.Add(Me.n10TestSet13)
        Me.Panel10Test.Controls.Add(Me.n10TestSet14)
        Me.Panel10Test.Controls.Add(Me.n10TestSet15)
        Me.Panel10Test.Controls.Add(Me.n10TestSet16)
        Me.Panel10Test.Controls.Add(Me.n10TestSet17)
        Me.Panel10Test.Controls.Add(Me.n10TestSet18)
        Me.Panel10Test.Controls.Add(Me.n10TestSet19)
        Me.Panel10Test.Controls.Add(Me.n10TestSet20)
        Me.Panel10Test.Controls.Add(Me.n10TestSet21)
        Me.Panel10Test.Controls.Add(Me.n10TestSet22)
        Me.Panel10Test.Controls.Add(Me.n10TestSet23)
        Me.Panel10Test.Controls.Add(Me.n10TestSet24)
        Me.Panel10Test.Controls.Add(Me.n10TestSet25)
        Me.Panel10Test.Controls.Add(Me.n10TestSet26)
        Me.Panel10Test.Controls.Add(Me.n10TestSet27)
        Me.Panel10Test.Controls.Add(Me.n10TestSet28)
        Me.Panel10Test.Controls.Add(Me.n10TestSet29)
        Me.Panel10Test.Controls.Add(Me.n10TestSet30)
        Me.Panel10Test.Controls.Add(Me.n10TestSet31)
        Me.Panel10Test.Controls.Add(Me.n10TestSet32)
        Me.Panel10Test.Controls.Add(Me.n10TestSet33)
        Me.Panel10Test.Controls.Add(Me.n10TestSet34)
        Me.Panel10Test.Controls.Add(Me.n10TestSet35)
        Me.Panel10Test.Controls.Add(Me.n10TestValue13)
        Me.Panel10Test.Controls.Add(Me.n10TestValue14)
        Me.Panel10Test.Controls.Add(Me.n10TestValue15)
        Me.Panel10Test.Controls.Add(Me.n10TestValue16)
        Me.Panel10Test.Controls.Add(Me.n10TestValue17)
        Me.Panel10Test.Controls.Add(Me.n10TestValue18)
        Me.Panel10Test.Controls.Add(Me.n10TestValue19)
        Me.Panel10Test.Controls.Add(Me.n10TestValue20)
        Me.Panel10Test.Controls.Add(Me.n10TestValue21)
        Me.Panel10Test.Controls.Add(Me.n10TestValue22)
        Me.Panel10Test.Controls.Add(Me.n10TestValue23)
        Me.Panel10Test.Controls.Add(Me.n10TestValue24)
        Me.Panel10Test.Controls.Add(Me.n10TestValue25)
        Me.Panel10Test.Controls.Add(Me.n10TestValue26)
        Me.Panel10Test.Controls.Add(Me.n10TestValue27)
        Me.Panel10Test.Controls.Add(Me.n10TestValue28)
        Me.Panel10Test.Controls.Add(Me.n10TestValue29)
        Me.Panel10Test.Controls.Add(Me.n10TestValue30)
        Me.Panel10Test.Controls.Add(Me.n10TestValue31)
        Me.Panel10Test.Controls.Add(Me.n10TestValue32)
        Me.Panel10Test.Controls.Add(Me.n10TestValue33)
        Me.Panel10Test.Controls.Add(Me.n10TestValue34)
        Me.Panel10Test.Controls.Add(Me.n10TestValue35)
        Me.Panel10Test.Controls.Add(Me.n10TestName13)
        Me.Panel10Test.Controls.Add(Me.n10TestName14)
        Me.Panel10Test.Controls.Add(Me.n10TestName15)
        Me.Panel10Test.Controls.Add(Me.n10TestName16)
        Me.Panel10Test.Controls.Add(Me.n10TestName17)
        Me.Panel10Test.Controls.Add(Me.n10TestName18)
        Me.Panel10Test.Controls.Add(Me.n10TestName19)
        Me.Panel10Test.Controls.Add(Me.n10TestName20)
        Me.Panel10Test.Controls.Add(Me.n10TestName21)
        Me.Panel10Test.Controls.Add(Me.n10TestName22)
        Me.Panel10Test.Controls.Add(Me.n10TestName23)
        Me.Panel10Test.Controls.Add(Me.n10TestName24)
        Me.Panel10Test.Controls.Add(Me.n10TestName25)
        Me.Panel10Test.Controls.Add(Me.n10TestName26)
        Me.Panel10Test.Controls.Add(Me.n10TestName27)
        Me.Panel10Test.Controls.Add(Me.n10TestName28)
        Me.Panel10Test.Controls.Add(Me.n10TestName29)
        Me.Panel10Test.Controls.Add(Me.n10TestName30)
        Me.Panel10Test.Controls.Add(Me.n10TestName31)
        Me.Panel10Test.Controls.Add(Me.n10TestName32)
        Me.Panel10Test.Controls.Add(Me.n10TestName33)
        Me.Panel10Test.Controls.Add(Me.n10TestName34)
        Me.Panel10Test.Controls.Add(Me.n10TestName35)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn13)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn14)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn15)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn16)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn17)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn18)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn19)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn20)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn21)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn22)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn23)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn24)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn25)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn26)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn27)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn28)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn29)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn30)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn31)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn32)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn33)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn34)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn35)
        Me.Panel10Test.Controls.Add(Me.n10TestSet12)
        Me.Panel10Test.Controls.Add(Me.n10TestValue12)
        Me.Panel10Test.Controls.Add(Me.n10TestName12)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn12)
        Me.Panel10Test.Controls.Add(Me.n10TestSet11)
        Me.Panel10Test.Controls.Add(Me.n10TestValue11)
        Me.Panel10Test.Controls.Add(Me.n10TestName11)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn11)
        Me.Panel10Test.Controls.Add(Me.n10TestSet10)
        Me.Panel10Test.Controls.Add(Me.n10TestValue10)
        Me.Panel10Test.Controls.Add(Me.n10TestName10)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn10)
        Me.Panel10Test.Controls.Add(Me.n10TestSet9)
        Me.Panel10Test.Controls.Add(Me.n10TestValue9)
        Me.Panel10Test.Controls.Add(Me.n10TestName9)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn9)
        Me.Panel10Test.Controls.Add(Me.n10TestSet8)
        Me.Panel10Test.Controls.Add(Me.n10TestValue8)
        Me.Panel10Test.Controls.Add(Me.n10TestName8)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn8)
        Me.Panel10Test.Controls.Add(Me.n10TestSet7)
        Me.Panel10Test.Controls.Add(Me.n10TestValue7)
        Me.Panel10Test.Controls.Add(Me.n10TestName7)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn7)
        Me.Panel10Test.Controls.Add(Me.n10TestSet6)
        Me.Panel10Test.Controls.Add(Me.n10TestValue6)
        Me.Panel10Test.Controls.Add(Me.n10TestName6)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn6)
        Me.Panel10Test.Controls.Add(Me.n10TestSet5)
        Me.Panel10Test.Controls.Add(Me.n10TestValue5)
        Me.Panel10Test.Controls.Add(Me.n10TestName5)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn5)
        Me.Panel10Test.Controls.Add(Me.n10TestSet4)
        Me.Panel10Test.Controls.Add(Me.n10TestValue4)
        Me.Panel10Test.Controls.Add(Me.n10TestName4)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn4)
        Me.Panel10Test.Controls.Add(Me.n10TestSet3)
        Me.Panel10Test.Controls.Add(Me.n10TestValue3)
        Me.Panel10Test.Controls.Add(Me.n10TestName3)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn3)
        Me.Panel10Test.Controls.Add(Me.n10TestSet2)
        Me.Panel10Test.Controls.Add(Me.n10TestValue2)
        Me.Panel10Test.Controls.Add(Me.n10TestName2)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn2)
        Me.Panel10Test.Controls.Add(Me.n10TestSet1)
        Me.Panel10Test.Controls.Add(Me.n10TestSet0)
        Me.Panel10Test.Controls.Add(Me.n10TestValue1)
        Me.Panel10Test.Controls.Add(Me.n10TestName1)
        Me.Panel10Test.Controls.Add(Me.n10TestValue0)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn1)
        Me.Panel10Test.Controls.Add(Me.n10TestBtn0)
        Me.Panel10Test.Controls.Add(Me.TenTestTitle)
        Me.Panel10Test.Controls.Add(Me.n10TestName0)
        Me.Panel10Test.Location = New System.Drawing.Point(8, 64)
        Me.Panel10Test.Name = "Panel10Test"
        Me.Panel10Test.Padding = New System.Windows.Forms.Padding(0, 49, 0, 0)
        Me.Panel10Test.Size = New System.Drawing.Size(432, 446)
        Me.Panel10Test.TabIndex = 6
        Me.Panel10Test.Visible = False
        '
        'TenTestMenu
        '
        Me.TenTestMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Clear10Test, Me.m10ShowDetail, Me.ExpCmdFile})
        '
        'Clear10Test
        '
        Me.Clear10Test.Index = 0
        Me.Clear10Test.Text = "Clear All"
        '
        'm10ShowDetail
        '
        Me.m10ShowDetail.Enabled = False
        Me.m10ShowDetail.Index = 1
        Me.m10ShowDetail.Text = "Show Detail"
        '
        'ExpCmdFile
        '
        Me.ExpCmdFile.Index = 2
        Me.ExpCmdFile.Text = "Export Cmd File"
        '
        'n10TestDesc35
        '
        Me.n10TestDesc35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc35.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc35.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc35.Location = New System.Drawing.Point(175, 457)
        Me.n10TestDesc35.Name = "n10TestDesc35"
        Me.n10TestDesc35.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc35.TabIndex = 83
        Me.n10TestDesc35.Tag = "35"
        Me.n10TestDesc35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc34
        '
        Me.n10TestDesc34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc34.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc34.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc34.Location = New System.Drawing.Point(175, 457)
        Me.n10TestDesc34.Name = "n10TestDesc34"
        Me.n10TestDesc34.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc34.TabIndex = 83
        Me.n10TestDesc34.Tag = "34"
        Me.n10TestDesc34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc33
        '
        Me.n10TestDesc33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc33.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc33.Location = New System.Drawing.Point(175, 457)
        Me.n10TestDesc33.Name = "n10TestDesc33"
        Me.n10TestDesc33.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc33.TabIndex = 83
        Me.n10TestDesc33.Tag = "33"
        Me.n10TestDesc33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc32
        '
        Me.n10TestDesc32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc32.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc32.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc32.Location = New System.Drawing.Point(175, 457)
        Me.n10TestDesc32.Name = "n10TestDesc32"
        Me.n10TestDesc32.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc32.TabIndex = 83
        Me.n10TestDesc32.Tag = "32"
        Me.n10TestDesc32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc31
        '
        Me.n10TestDesc31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc31.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc31.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc31.Location = New System.Drawing.Point(167, 449)
        Me.n10TestDesc31.Name = "n10TestDesc31"
        Me.n10TestDesc31.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc31.TabIndex = 82
        Me.n10TestDesc31.Tag = "31"
        Me.n10TestDesc31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc30
        '
        Me.n10TestDesc30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc30.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc30.Location = New System.Drawing.Point(159, 441)
        Me.n10TestDesc30.Name = "n10TestDesc30"
        Me.n10TestDesc30.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc30.TabIndex = 81
        Me.n10TestDesc30.Tag = "30"
        Me.n10TestDesc30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc29
        '
        Me.n10TestDesc29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc29.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc29.Location = New System.Drawing.Point(151, 433)
        Me.n10TestDesc29.Name = "n10TestDesc29"
        Me.n10TestDesc29.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc29.TabIndex = 80
        Me.n10TestDesc29.Tag = "29"
        Me.n10TestDesc29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc28
        '
        Me.n10TestDesc28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc28.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc28.Location = New System.Drawing.Point(176, 562)
        Me.n10TestDesc28.Name = "n10TestDesc28"
        Me.n10TestDesc28.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc28.TabIndex = 79
        Me.n10TestDesc28.Tag = "28"
        Me.n10TestDesc28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc27
        '
        Me.n10TestDesc27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc27.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc27.Location = New System.Drawing.Point(168, 554)
        Me.n10TestDesc27.Name = "n10TestDesc27"
        Me.n10TestDesc27.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc27.TabIndex = 78
        Me.n10TestDesc27.Tag = "27"
        Me.n10TestDesc27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc26
        '
        Me.n10TestDesc26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc26.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc26.Location = New System.Drawing.Point(160, 546)
        Me.n10TestDesc26.Name = "n10TestDesc26"
        Me.n10TestDesc26.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc26.TabIndex = 77
        Me.n10TestDesc26.Tag = "26"
        Me.n10TestDesc26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc25
        '
        Me.n10TestDesc25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc25.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc25.Location = New System.Drawing.Point(152, 538)
        Me.n10TestDesc25.Name = "n10TestDesc25"
        Me.n10TestDesc25.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc25.TabIndex = 76
        Me.n10TestDesc25.Tag = "25"
        Me.n10TestDesc25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc24
        '
        Me.n10TestDesc24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc24.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc24.Location = New System.Drawing.Point(144, 530)
        Me.n10TestDesc24.Name = "n10TestDesc24"
        Me.n10TestDesc24.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc24.TabIndex = 75
        Me.n10TestDesc24.Tag = "24"
        Me.n10TestDesc24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc23
        '
        Me.n10TestDesc23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc23.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc23.Location = New System.Drawing.Point(136, 522)
        Me.n10TestDesc23.Name = "n10TestDesc23"
        Me.n10TestDesc23.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc23.TabIndex = 74
        Me.n10TestDesc23.Tag = "23"
        Me.n10TestDesc23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc22
        '
        Me.n10TestDesc22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc22.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc22.Location = New System.Drawing.Point(128, 514)
        Me.n10TestDesc22.Name = "n10TestDesc22"
        Me.n10TestDesc22.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc22.TabIndex = 73
        Me.n10TestDesc22.Tag = "22"
        Me.n10TestDesc22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc21
        '
        Me.n10TestDesc21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc21.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc21.Location = New System.Drawing.Point(120, 506)
        Me.n10TestDesc21.Name = "n10TestDesc21"
        Me.n10TestDesc21.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc21.TabIndex = 72
        Me.n10TestDesc21.Tag = "21"
        Me.n10TestDesc21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc20
        '
        Me.n10TestDesc20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc20.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc20.Location = New System.Drawing.Point(112, 498)
        Me.n10TestDesc20.Name = "n10TestDesc20"
        Me.n10TestDesc20.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc20.TabIndex = 71
        Me.n10TestDesc20.Tag = "20"
        Me.n10TestDesc20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc19
        '
        Me.n10TestDesc19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc19.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc19.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc19.Location = New System.Drawing.Point(104, 490)
        Me.n10TestDesc19.Name = "n10TestDesc19"
        Me.n10TestDesc19.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc19.TabIndex = 70
        Me.n10TestDesc19.Tag = "19"
        Me.n10TestDesc19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc18
        '
        Me.n10TestDesc18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc18.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc18.Location = New System.Drawing.Point(96, 482)
        Me.n10TestDesc18.Name = "n10TestDesc18"
        Me.n10TestDesc18.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc18.TabIndex = 69
        Me.n10TestDesc18.Tag = "18"
        Me.n10TestDesc18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc17
        '
        Me.n10TestDesc17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc17.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc17.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc17.Location = New System.Drawing.Point(65, 457)
        Me.n10TestDesc17.Name = "n10TestDesc17"
        Me.n10TestDesc17.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc17.TabIndex = 68
        Me.n10TestDesc17.Tag = "17"
        Me.n10TestDesc17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc16
        '
        Me.n10TestDesc16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc16.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc16.Location = New System.Drawing.Point(65, 435)
        Me.n10TestDesc16.Name = "n10TestDesc16"
        Me.n10TestDesc16.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc16.TabIndex = 67
        Me.n10TestDesc16.Tag = "16"
        Me.n10TestDesc16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc15
        '
        Me.n10TestDesc15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc15.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc15.Location = New System.Drawing.Point(54, 422)
        Me.n10TestDesc15.Name = "n10TestDesc15"
        Me.n10TestDesc15.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc15.TabIndex = 66
        Me.n10TestDesc15.Tag = "15"
        Me.n10TestDesc15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc14
        '
        Me.n10TestDesc14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc14.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc14.Location = New System.Drawing.Point(43, 441)
        Me.n10TestDesc14.Name = "n10TestDesc14"
        Me.n10TestDesc14.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc14.TabIndex = 65
        Me.n10TestDesc14.Tag = "14"
        Me.n10TestDesc14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc13
        '
        Me.n10TestDesc13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc13.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc13.Location = New System.Drawing.Point(54, 441)
        Me.n10TestDesc13.Name = "n10TestDesc13"
        Me.n10TestDesc13.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc13.TabIndex = 64
        Me.n10TestDesc13.Tag = "13"
        Me.n10TestDesc13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc12
        '
        Me.n10TestDesc12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc12.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc12.Location = New System.Drawing.Point(65, 462)
        Me.n10TestDesc12.Name = "n10TestDesc12"
        Me.n10TestDesc12.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc12.TabIndex = 63
        Me.n10TestDesc12.Tag = "12"
        Me.n10TestDesc12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc11
        '
        Me.n10TestDesc11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc11.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc11.Location = New System.Drawing.Point(65, 386)
        Me.n10TestDesc11.Name = "n10TestDesc11"
        Me.n10TestDesc11.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc11.TabIndex = 62
        Me.n10TestDesc11.Tag = "11"
        Me.n10TestDesc11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc10
        '
        Me.n10TestDesc10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc10.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc10.Location = New System.Drawing.Point(65, 357)
        Me.n10TestDesc10.Name = "n10TestDesc10"
        Me.n10TestDesc10.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc10.TabIndex = 61
        Me.n10TestDesc10.Tag = "10"
        Me.n10TestDesc10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc9
        '
        Me.n10TestDesc9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc9.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc9.Location = New System.Drawing.Point(65, 334)
        Me.n10TestDesc9.Name = "n10TestDesc9"
        Me.n10TestDesc9.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc9.TabIndex = 60
        Me.n10TestDesc9.Tag = "9"
        Me.n10TestDesc9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc8
        '
        Me.n10TestDesc8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc8.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc8.Location = New System.Drawing.Point(65, 305)
        Me.n10TestDesc8.Name = "n10TestDesc8"
        Me.n10TestDesc8.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc8.TabIndex = 59
        Me.n10TestDesc8.Tag = "8"
        Me.n10TestDesc8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc7
        '
        Me.n10TestDesc7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc7.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc7.Location = New System.Drawing.Point(65, 278)
        Me.n10TestDesc7.Name = "n10TestDesc7"
        Me.n10TestDesc7.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc7.TabIndex = 58
        Me.n10TestDesc7.Tag = "7"
        Me.n10TestDesc7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc6
        '
        Me.n10TestDesc6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc6.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc6.Location = New System.Drawing.Point(65, 254)
        Me.n10TestDesc6.Name = "n10TestDesc6"
        Me.n10TestDesc6.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc6.TabIndex = 57
        Me.n10TestDesc6.Tag = "6"
        Me.n10TestDesc6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc5
        '
        Me.n10TestDesc5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc5.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc5.Location = New System.Drawing.Point(65, 231)
        Me.n10TestDesc5.Name = "n10TestDesc5"
        Me.n10TestDesc5.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc5.TabIndex = 56
        Me.n10TestDesc5.Tag = "5"
        Me.n10TestDesc5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc4
        '
        Me.n10TestDesc4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc4.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc4.Location = New System.Drawing.Point(65, 205)
        Me.n10TestDesc4.Name = "n10TestDesc4"
        Me.n10TestDesc4.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc4.TabIndex = 55
        Me.n10TestDesc4.Tag = "4"
        Me.n10TestDesc4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc3
        '
        Me.n10TestDesc3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc3.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc3.Location = New System.Drawing.Point(65, 179)
        Me.n10TestDesc3.Name = "n10TestDesc3"
        Me.n10TestDesc3.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc3.TabIndex = 54
        Me.n10TestDesc3.Tag = "3"
        Me.n10TestDesc3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc2
        '
        Me.n10TestDesc2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc2.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc2.Location = New System.Drawing.Point(65, 152)
        Me.n10TestDesc2.Name = "n10TestDesc2"
        Me.n10TestDesc2.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc2.TabIndex = 53
        Me.n10TestDesc2.Tag = "2"
        Me.n10TestDesc2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc1
        '
        Me.n10TestDesc1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc1.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc1.Location = New System.Drawing.Point(65, 101)
        Me.n10TestDesc1.Name = "n10TestDesc1"
        Me.n10TestDesc1.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc1.TabIndex = 51
        Me.n10TestDesc1.Tag = "1"
        Me.n10TestDesc1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestDesc0
        '
        Me.n10TestDesc0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestDesc0.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestDesc0.ContextMenu = Me.TenTestMenu
        Me.n10TestDesc0.Location = New System.Drawing.Point(65, 73)
        Me.n10TestDesc0.Name = "n10TestDesc0"
        Me.n10TestDesc0.Size = New System.Drawing.Size(66, 24)
        Me.n10TestDesc0.TabIndex = 50
        Me.n10TestDesc0.Tag = "0"
        Me.n10TestDesc0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestSet13
        '
        Me.n10TestSet13.AcceptsReturn = True
        Me.n10TestSet13.AllowDrop = True
        Me.n10TestSet13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet13.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet13.Name = "n10TestSet13"
        Me.n10TestSet13.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet13.TabIndex = 46
        Me.n10TestSet13.Tag = "13"
        '
        'n10TestSet14
        '
        Me.n10TestSet14.AcceptsReturn = True
        Me.n10TestSet14.AllowDrop = True
        Me.n10TestSet14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet14.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet14.Name = "n10TestSet14"
        Me.n10TestSet14.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet14.TabIndex = 46
        Me.n10TestSet14.Tag = "14"
        '
        'n10TestSet15
        '
        Me.n10TestSet15.AcceptsReturn = True
        Me.n10TestSet15.AllowDrop = True
        Me.n10TestSet15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet15.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet15.Name = "n10TestSet15"
        Me.n10TestSet15.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet15.TabIndex = 46
        Me.n10TestSet15.Tag = "15"
        '
        'n10TestSet16
        '
        Me.n10TestSet16.AcceptsReturn = True
        Me.n10TestSet16.AllowDrop = True
        Me.n10TestSet16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet16.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet16.Name = "n10TestSet16"
        Me.n10TestSet16.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet16.TabIndex = 46
        Me.n10TestSet16.Tag = "16"
        '
        'n10TestSet17
        '
        Me.n10TestSet17.AcceptsReturn = True
        Me.n10TestSet17.AllowDrop = True
        Me.n10TestSet17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet17.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet17.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet17.Name = "n10TestSet17"
        Me.n10TestSet17.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet17.TabIndex = 46
        Me.n10TestSet17.Tag = "17"
        '
        'n10TestSet18
        '
        Me.n10TestSet18.AcceptsReturn = True
        Me.n10TestSet18.AllowDrop = True
        Me.n10TestSet18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet18.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet18.Name = "n10TestSet18"
        Me.n10TestSet18.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet18.TabIndex = 46
        Me.n10TestSet18.Tag = "18"
        '
        'n10TestSet19
        '
        Me.n10TestSet19.AcceptsReturn = True
        Me.n10TestSet19.AllowDrop = True
        Me.n10TestSet19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet19.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet19.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet19.Name = "n10TestSet19"
        Me.n10TestSet19.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet19.TabIndex = 46
        Me.n10TestSet19.Tag = "19"
        '
        'n10TestSet20
        '
        Me.n10TestSet20.AcceptsReturn = True
        Me.n10TestSet20.AllowDrop = True
        Me.n10TestSet20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet20.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet20.Name = "n10TestSet20"
        Me.n10TestSet20.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet20.TabIndex = 46
        Me.n10TestSet20.Tag = "20"
        '
        'n10TestSet21
        '
        Me.n10TestSet21.AcceptsReturn = True
        Me.n10TestSet21.AllowDrop = True
        Me.n10TestSet21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet21.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet21.Name = "n10TestSet21"
        Me.n10TestSet21.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet21.TabIndex = 46
        Me.n10TestSet21.Tag = "21"
        '
        'n10TestSet22
        '
        Me.n10TestSet22.AcceptsReturn = True
        Me.n10TestSet22.AllowDrop = True
        Me.n10TestSet22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet22.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet22.Name = "n10TestSet22"
        Me.n10TestSet22.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet22.TabIndex = 46
        Me.n10TestSet22.Tag = "22"
        '
        'n10TestSet23
        '
        Me.n10TestSet23.AcceptsReturn = True
        Me.n10TestSet23.AllowDrop = True
        Me.n10TestSet23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet23.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet23.Name = "n10TestSet23"
        Me.n10TestSet23.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet23.TabIndex = 46
        Me.n10TestSet23.Tag = "23"
        '
        'n10TestSet24
        '
        Me.n10TestSet24.AcceptsReturn = True
        Me.n10TestSet24.AllowDrop = True
        Me.n10TestSet24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet24.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet24.Name = "n10TestSet24"
        Me.n10TestSet24.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet24.TabIndex = 46
        Me.n10TestSet24.Tag = "24"
        '
        'n10TestSet25
        '
        Me.n10TestSet25.AcceptsReturn = True
        Me.n10TestSet25.AllowDrop = True
        Me.n10TestSet25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet25.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet25.Name = "n10TestSet25"
        Me.n10TestSet25.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet25.TabIndex = 46
        Me.n10TestSet25.Tag = "25"
        '
        'n10TestSet26
        '
        Me.n10TestSet26.AcceptsReturn = True
        Me.n10TestSet26.AllowDrop = True
        Me.n10TestSet26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet26.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet26.Name = "n10TestSet26"
        Me.n10TestSet26.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet26.TabIndex = 46
        Me.n10TestSet26.Tag = "26"
        '
        'n10TestSet27
        '
        Me.n10TestSet27.AcceptsReturn = True
        Me.n10TestSet27.AllowDrop = True
        Me.n10TestSet27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet27.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet27.Name = "n10TestSet27"
        Me.n10TestSet27.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet27.TabIndex = 46
        Me.n10TestSet27.Tag = "27"
        '
        'n10TestSet28
        '
        Me.n10TestSet28.AcceptsReturn = True
        Me.n10TestSet28.AllowDrop = True
        Me.n10TestSet28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet28.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet28.Name = "n10TestSet28"
        Me.n10TestSet28.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet28.TabIndex = 46
        Me.n10TestSet28.Tag = "28"
        '
        'n10TestSet29
        '
        Me.n10TestSet29.AcceptsReturn = True
        Me.n10TestSet29.AllowDrop = True
        Me.n10TestSet29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet29.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet29.Name = "n10TestSet29"
        Me.n10TestSet29.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet29.TabIndex = 46
        Me.n10TestSet29.Tag = "29"
        '
        'n10TestSet30
        '
        Me.n10TestSet30.AcceptsReturn = True
        Me.n10TestSet30.AllowDrop = True
        Me.n10TestSet30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet30.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet30.Name = "n10TestSet30"
        Me.n10TestSet30.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet30.TabIndex = 46
        Me.n10TestSet30.Tag = "30"
        '
        'n10TestSet31
        '
        Me.n10TestSet31.AcceptsReturn = True
        Me.n10TestSet31.AllowDrop = True
        Me.n10TestSet31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet31.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet31.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet31.Name = "n10TestSet31"
        Me.n10TestSet31.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet31.TabIndex = 46
        Me.n10TestSet31.Tag = "31"
        '
        'n10TestSet32
        '
        Me.n10TestSet32.AcceptsReturn = True
        Me.n10TestSet32.AllowDrop = True
        Me.n10TestSet32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet32.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet32.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet32.Name = "n10TestSet32"
        Me.n10TestSet32.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet32.TabIndex = 46
        Me.n10TestSet32.Tag = "32"
        '
        'n10TestSet33
        '
        Me.n10TestSet33.AcceptsReturn = True
        Me.n10TestSet33.AllowDrop = True
        Me.n10TestSet33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet33.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet33.Name = "n10TestSet33"
        Me.n10TestSet33.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet33.TabIndex = 46
        Me.n10TestSet33.Tag = "33"
        '
        'n10TestSet34
        '
        Me.n10TestSet34.AcceptsReturn = True
        Me.n10TestSet34.AllowDrop = True
        Me.n10TestSet34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet34.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet34.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet34.Name = "n10TestSet34"
        Me.n10TestSet34.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet34.TabIndex = 46
        Me.n10TestSet34.Tag = "34"
        '
        'n10TestSet35
        '
        Me.n10TestSet35.AcceptsReturn = True
        Me.n10TestSet35.AllowDrop = True
        Me.n10TestSet35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet35.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet35.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet35.Name = "n10TestSet35"
        Me.n10TestSet35.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet35.TabIndex = 46
        Me.n10TestSet35.Tag = "35"
        '
        'n10TestValue13
        '
        Me.n10TestValue13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue13.ContextMenu = Me.TenTestMenu
        Me.n10TestValue13.Location = New System.Drawing.Point(130, 422)
        Me.n10TestValue13.Name = "n10TestValue13"
        Me.n10TestValue13.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue13.TabIndex = 45
        Me.n10TestValue13.Tag = "13"
        Me.n10TestValue13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue14
        '
        Me.n10TestValue14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue14.ContextMenu = Me.TenTestMenu
        Me.n10TestValue14.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue14.Name = "n10TestValue14"
        Me.n10TestValue14.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue14.TabIndex = 45
        Me.n10TestValue14.Tag = "14"
        Me.n10TestValue14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue15
        '
        Me.n10TestValue15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue15.ContextMenu = Me.TenTestMenu
        Me.n10TestValue15.Location = New System.Drawing.Point(130, 422)
        Me.n10TestValue15.Name = "n10TestValue15"
        Me.n10TestValue15.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue15.TabIndex = 45
        Me.n10TestValue15.Tag = "15"
        Me.n10TestValue15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue16
        '
        Me.n10TestValue16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue16.ContextMenu = Me.TenTestMenu
        Me.n10TestValue16.Location = New System.Drawing.Point(130, 422)
        Me.n10TestValue16.Name = "n10TestValue16"
        Me.n10TestValue16.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue16.TabIndex = 45
        Me.n10TestValue16.Tag = "16"
        Me.n10TestValue16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue17
        '
        Me.n10TestValue17.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue17.ContextMenu = Me.TenTestMenu
        Me.n10TestValue17.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue17.Name = "n10TestValue17"
        Me.n10TestValue17.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue17.TabIndex = 45
        Me.n10TestValue17.Tag = "17"
        Me.n10TestValue17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue18
        '
        Me.n10TestValue18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue18.ContextMenu = Me.TenTestMenu
        Me.n10TestValue18.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue18.Name = "n10TestValue18"
        Me.n10TestValue18.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue18.TabIndex = 45
        Me.n10TestValue18.Tag = "18"
        Me.n10TestValue18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue19
        '
        Me.n10TestValue19.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue19.ContextMenu = Me.TenTestMenu
        Me.n10TestValue19.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue19.Name = "n10TestValue19"
        Me.n10TestValue19.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue19.TabIndex = 45
        Me.n10TestValue19.Tag = "19"
        Me.n10TestValue19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue20
        '
        Me.n10TestValue20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue20.ContextMenu = Me.TenTestMenu
        Me.n10TestValue20.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue20.Name = "n10TestValue20"
        Me.n10TestValue20.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue20.TabIndex = 45
        Me.n10TestValue20.Tag = "20"
        Me.n10TestValue20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue21
        '
        Me.n10TestValue21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue21.ContextMenu = Me.TenTestMenu
        Me.n10TestValue21.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue21.Name = "n10TestValue21"
        Me.n10TestValue21.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue21.TabIndex = 45
        Me.n10TestValue21.Tag = "21"
        Me.n10TestValue21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue22
        '
        Me.n10TestValue22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue22.ContextMenu = Me.TenTestMenu
        Me.n10TestValue22.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue22.Name = "n10TestValue22"
        Me.n10TestValue22.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue22.TabIndex = 45
        Me.n10TestValue22.Tag = "22"
        Me.n10TestValue22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue23
        '
        Me.n10TestValue23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue23.ContextMenu = Me.TenTestMenu
        Me.n10TestValue23.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue23.Name = "n10TestValue23"
        Me.n10TestValue23.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue23.TabIndex = 45
        Me.n10TestValue23.Tag = "23"
        Me.n10TestValue23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue24
        '
        Me.n10TestValue24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue24.ContextMenu = Me.TenTestMenu
        Me.n10TestValue24.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue24.Name = "n10TestValue24"
        Me.n10TestValue24.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue24.TabIndex = 45
        Me.n10TestValue24.Tag = "24"
        Me.n10TestValue24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue25
        '
        Me.n10TestValue25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue25.ContextMenu = Me.TenTestMenu
        Me.n10TestValue25.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue25.Name = "n10TestValue25"
        Me.n10TestValue25.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue25.TabIndex = 45
        Me.n10TestValue25.Tag = "25"
        Me.n10TestValue25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue26
        '
        Me.n10TestValue26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue26.ContextMenu = Me.TenTestMenu
        Me.n10TestValue26.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue26.Name = "n10TestValue26"
        Me.n10TestValue26.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue26.TabIndex = 45
        Me.n10TestValue26.Tag = "26"
        Me.n10TestValue26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue27
        '
        Me.n10TestValue27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue27.ContextMenu = Me.TenTestMenu
        Me.n10TestValue27.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue27.Name = "n10TestValue27"
        Me.n10TestValue27.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue27.TabIndex = 45
        Me.n10TestValue27.Tag = "27"
        Me.n10TestValue27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue28
        '
        Me.n10TestValue28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue28.ContextMenu = Me.TenTestMenu
        Me.n10TestValue28.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue28.Name = "n10TestValue28"
        Me.n10TestValue28.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue28.TabIndex = 45
        Me.n10TestValue28.Tag = "28"
        Me.n10TestValue28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue29
        '
        Me.n10TestValue29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue29.ContextMenu = Me.TenTestMenu
        Me.n10TestValue29.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue29.Name = "n10TestValue29"
        Me.n10TestValue29.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue29.TabIndex = 45
        Me.n10TestValue29.Tag = "29"
        Me.n10TestValue29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue30
        '
        Me.n10TestValue30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue30.ContextMenu = Me.TenTestMenu
        Me.n10TestValue30.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue30.Name = "n10TestValue30"
        Me.n10TestValue30.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue30.TabIndex = 45
        Me.n10TestValue30.Tag = "30"
        Me.n10TestValue30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue31
        '
        Me.n10TestValue31.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue31.ContextMenu = Me.TenTestMenu
        Me.n10TestValue31.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue31.Name = "n10TestValue31"
        Me.n10TestValue31.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue31.TabIndex = 45
        Me.n10TestValue31.Tag = "31"
        Me.n10TestValue31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue32
        '
        Me.n10TestValue32.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue32.ContextMenu = Me.TenTestMenu
        Me.n10TestValue32.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue32.Name = "n10TestValue32"
        Me.n10TestValue32.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue32.TabIndex = 45
        Me.n10TestValue32.Tag = "32"
        Me.n10TestValue32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue33
        '
        Me.n10TestValue33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue33.ContextMenu = Me.TenTestMenu
        Me.n10TestValue33.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue33.Name = "n10TestValue33"
        Me.n10TestValue33.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue33.TabIndex = 45
        Me.n10TestValue33.Tag = "33"
        Me.n10TestValue33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue34
        '
        Me.n10TestValue34.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue34.ContextMenu = Me.TenTestMenu
        Me.n10TestValue34.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue34.Name = "n10TestValue34"
        Me.n10TestValue34.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue34.TabIndex = 45
        Me.n10TestValue34.Tag = "34"
        Me.n10TestValue34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestValue35
        '
        Me.n10TestValue35.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue35.ContextMenu = Me.TenTestMenu
        Me.n10TestValue35.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue35.Name = "n10TestValue35"
        Me.n10TestValue35.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue35.TabIndex = 45
        Me.n10TestValue35.Tag = "35"
        Me.n10TestValue35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName13
        '
        Me.n10TestName13.AcceptsReturn = True
        Me.n10TestName13.AcceptsTab = True
        Me.n10TestName13.AllowDrop = True
        Me.n10TestName13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName13.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName13.Name = "n10TestName13"
        Me.n10TestName13.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName13.TabIndex = 44
        Me.n10TestName13.Tag = "13"
        '
        'n10TestName14
        '
        Me.n10TestName14.AcceptsReturn = True
        Me.n10TestName14.AcceptsTab = True
        Me.n10TestName14.AllowDrop = True
        Me.n10TestName14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName14.Location = New System.Drawing.Point(2, 388)
        Me.n10TestName14.Name = "n10TestName14"
        Me.n10TestName14.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName14.TabIndex = 44
        Me.n10TestName14.Tag = "14"
        '
        'n10TestName15
        '
        Me.n10TestName15.AcceptsReturn = True
        Me.n10TestName15.AcceptsTab = True
        Me.n10TestName15.AllowDrop = True
        Me.n10TestName15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName15.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName15.Name = "n10TestName15"
        Me.n10TestName15.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName15.TabIndex = 44
        Me.n10TestName15.Tag = "15"
        '
        'n10TestName16
        '
        Me.n10TestName16.AcceptsReturn = True
        Me.n10TestName16.AcceptsTab = True
        Me.n10TestName16.AllowDrop = True
        Me.n10TestName16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName16.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName16.Name = "n10TestName16"
        Me.n10TestName16.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName16.TabIndex = 44
        Me.n10TestName16.Tag = "16"
        '
        'n10TestName17
        '
        Me.n10TestName17.AcceptsReturn = True
        Me.n10TestName17.AcceptsTab = True
        Me.n10TestName17.AllowDrop = True
        Me.n10TestName17.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName17.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName17.Name = "n10TestName17"
        Me.n10TestName17.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName17.TabIndex = 44
        Me.n10TestName17.Tag = "17"
        '
        'n10TestName18
        '
        Me.n10TestName18.AcceptsReturn = True
        Me.n10TestName18.AcceptsTab = True
        Me.n10TestName18.AllowDrop = True
        Me.n10TestName18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName18.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName18.Name = "n10TestName18"
        Me.n10TestName18.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName18.TabIndex = 44
        Me.n10TestName18.Tag = "18"
        '
        'n10TestName19
        '
        Me.n10TestName19.AcceptsReturn = True
        Me.n10TestName19.AcceptsTab = True
        Me.n10TestName19.AllowDrop = True
        Me.n10TestName19.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName19.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName19.Name = "n10TestName19"
        Me.n10TestName19.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName19.TabIndex = 44
        Me.n10TestName19.Tag = "19"
        '
        'n10TestName20
        '
        Me.n10TestName20.AcceptsReturn = True
        Me.n10TestName20.AcceptsTab = True
        Me.n10TestName20.AllowDrop = True
        Me.n10TestName20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName20.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName20.Name = "n10TestName20"
        Me.n10TestName20.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName20.TabIndex = 44
        Me.n10TestName20.Tag = "20"
        '
        'n10TestName21
        '
        Me.n10TestName21.AcceptsReturn = True
        Me.n10TestName21.AcceptsTab = True
        Me.n10TestName21.AllowDrop = True
        Me.n10TestName21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName21.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName21.Name = "n10TestName21"
        Me.n10TestName21.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName21.TabIndex = 44
        Me.n10TestName21.Tag = "21"
        '
        'n10TestName22
        '
        Me.n10TestName22.AcceptsReturn = True
        Me.n10TestName22.AcceptsTab = True
        Me.n10TestName22.AllowDrop = True
        Me.n10TestName22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName22.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName22.Name = "n10TestName22"
        Me.n10TestName22.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName22.TabIndex = 44
        Me.n10TestName22.Tag = "22"
        '
        'n10TestName23
        '
        Me.n10TestName23.AcceptsReturn = True
        Me.n10TestName23.AcceptsTab = True
        Me.n10TestName23.AllowDrop = True
        Me.n10TestName23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName23.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName23.Name = "n10TestName23"
        Me.n10TestName23.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName23.TabIndex = 44
        Me.n10TestName23.Tag = "23"
        '
        'n10TestName24
        '
        Me.n10TestName24.AcceptsReturn = True
        Me.n10TestName24.AcceptsTab = True
        Me.n10TestName24.AllowDrop = True
        Me.n10TestName24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName24.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName24.Name = "n10TestName24"
        Me.n10TestName24.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName24.TabIndex = 44
        Me.n10TestName24.Tag = "24"
        '
        'n10TestName25
        '
        Me.n10TestName25.AcceptsReturn = True
        Me.n10TestName25.AcceptsTab = True
        Me.n10TestName25.AllowDrop = True
        Me.n10TestName25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName25.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName25.Name = "n10TestName25"
        Me.n10TestName25.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName25.TabIndex = 44
        Me.n10TestName25.Tag = "25"
        '
        'n10TestName26
        '
        Me.n10TestName26.AcceptsReturn = True
        Me.n10TestName26.AcceptsTab = True
        Me.n10TestName26.AllowDrop = True
        Me.n10TestName26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName26.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName26.Name = "n10TestName26"
        Me.n10TestName26.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName26.TabIndex = 44
        Me.n10TestName26.Tag = "26"
        '
        'n10TestName27
        '
        Me.n10TestName27.AcceptsReturn = True
        Me.n10TestName27.AcceptsTab = True
        Me.n10TestName27.AllowDrop = True
        Me.n10TestName27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName27.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName27.Name = "n10TestName27"
        Me.n10TestName27.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName27.TabIndex = 44
        Me.n10TestName27.Tag = "27"
        '
        'n10TestName28
        '
        Me.n10TestName28.AcceptsReturn = True
        Me.n10TestName28.AcceptsTab = True
        Me.n10TestName28.AllowDrop = True
        Me.n10TestName28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName28.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName28.Name = "n10TestName28"
        Me.n10TestName28.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName28.TabIndex = 44
        Me.n10TestName28.Tag = "28"
        '
        'n10TestName29
        '
        Me.n10TestName29.AcceptsReturn = True
        Me.n10TestName29.AcceptsTab = True
        Me.n10TestName29.AllowDrop = True
        Me.n10TestName29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName29.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName29.Name = "n10TestName29"
        Me.n10TestName29.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName29.TabIndex = 44
        Me.n10TestName29.Tag = "29"
        '
        'n10TestName30
        '
        Me.n10TestName30.AcceptsReturn = True
        Me.n10TestName30.AcceptsTab = True
        Me.n10TestName30.AllowDrop = True
        Me.n10TestName30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName30.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName30.Name = "n10TestName30"
        Me.n10TestName30.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName30.TabIndex = 44
        Me.n10TestName30.Tag = "30"
        '
        'n10TestName31
        '
        Me.n10TestName31.AcceptsReturn = True
        Me.n10TestName31.AcceptsTab = True
        Me.n10TestName31.AllowDrop = True
        Me.n10TestName31.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName31.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName31.Name = "n10TestName31"
        Me.n10TestName31.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName31.TabIndex = 44
        Me.n10TestName31.Tag = "31"
        '
        'n10TestName32
        '
        Me.n10TestName32.AcceptsReturn = True
        Me.n10TestName32.AcceptsTab = True
        Me.n10TestName32.AllowDrop = True
        Me.n10TestName32.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName32.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName32.Name = "n10TestName32"
        Me.n10TestName32.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName32.TabIndex = 44
        Me.n10TestName32.Tag = "32"
        '
        'n10TestName33
        '
        Me.n10TestName33.AcceptsReturn = True
        Me.n10TestName33.AcceptsTab = True
        Me.n10TestName33.AllowDrop = True
        Me.n10TestName33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName33.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName33.Name = "n10TestName33"
        Me.n10TestName33.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName33.TabIndex = 44
        Me.n10TestName33.Tag = "33"
        '
        'n10TestName34
        '
        Me.n10TestName34.AcceptsReturn = True
        Me.n10TestName34.AcceptsTab = True
        Me.n10TestName34.AllowDrop = True
        Me.n10TestName34.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName34.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName34.Name = "n10TestName34"
        Me.n10TestName34.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName34.TabIndex = 44
        Me.n10TestName34.Tag = "34"
        '
        'n10TestName35
        '
        Me.n10TestName35.AcceptsReturn = True
        Me.n10TestName35.AcceptsTab = True
        Me.n10TestName35.AllowDrop = True
        Me.n10TestName35.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName35.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName35.Name = "n10TestName35"
        Me.n10TestName35.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName35.TabIndex = 44
        Me.n10TestName35.Tag = "35"
        '
        'n10TestBtn13
        '
        Me.n10TestBtn13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn13.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn13.Name = "n10TestBtn13"
        Me.n10TestBtn13.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn13.TabIndex = 47
        Me.n10TestBtn13.Tag = "13"
        Me.n10TestBtn13.Text = "Set"
        Me.n10TestBtn13.UseVisualStyleBackColor = False
        '
        'n10TestBtn14
        '
        Me.n10TestBtn14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn14.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn14.Name = "n10TestBtn14"
        Me.n10TestBtn14.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn14.TabIndex = 47
        Me.n10TestBtn14.Tag = "14"
        Me.n10TestBtn14.Text = "Set"
        Me.n10TestBtn14.UseVisualStyleBackColor = False
        '
        'n10TestBtn15
        '
        Me.n10TestBtn15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn15.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn15.Name = "n10TestBtn15"
        Me.n10TestBtn15.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn15.TabIndex = 47
        Me.n10TestBtn15.Tag = "15"
        Me.n10TestBtn15.Text = "Set"
        Me.n10TestBtn15.UseVisualStyleBackColor = False
        '
        'n10TestBtn16
        '
        Me.n10TestBtn16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn16.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn16.Name = "n10TestBtn16"
        Me.n10TestBtn16.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn16.TabIndex = 47
        Me.n10TestBtn16.Tag = "16"
        Me.n10TestBtn16.Text = "Set"
        Me.n10TestBtn16.UseVisualStyleBackColor = False
        '
        'n10TestBtn17
        '
        Me.n10TestBtn17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn17.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn17.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn17.Name = "n10TestBtn17"
        Me.n10TestBtn17.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn17.TabIndex = 47
        Me.n10TestBtn17.Tag = "17"
        Me.n10TestBtn17.Text = "Set"
        Me.n10TestBtn17.UseVisualStyleBackColor = False
        '
        'n10TestBtn18
        '
        Me.n10TestBtn18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn18.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn18.Name = "n10TestBtn18"
        Me.n10TestBtn18.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn18.TabIndex = 47
        Me.n10TestBtn18.Tag = "18"
        Me.n10TestBtn18.Text = "Set"
        Me.n10TestBtn18.UseVisualStyleBackColor = False
        '
        'n10TestBtn19
        '
        Me.n10TestBtn19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn19.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn19.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn19.Name = "n10TestBtn19"
        Me.n10TestBtn19.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn19.TabIndex = 47
        Me.n10TestBtn19.Tag = "19"
        Me.n10TestBtn19.Text = "Set"
        Me.n10TestBtn19.UseVisualStyleBackColor = False
        '
        'n10TestBtn20
        '
        Me.n10TestBtn20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn20.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn20.Name = "n10TestBtn20"
        Me.n10TestBtn20.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn20.TabIndex = 47
        Me.n10TestBtn20.Tag = "20"
        Me.n10TestBtn20.Text = "Set"
        Me.n10TestBtn20.UseVisualStyleBackColor = False
        '
        'n10TestBtn21
        '
        Me.n10TestBtn21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn21.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn21.Name = "n10TestBtn21"
        Me.n10TestBtn21.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn21.TabIndex = 47
        Me.n10TestBtn21.Tag = "21"
        Me.n10TestBtn21.Text = "Set"
        Me.n10TestBtn21.UseVisualStyleBackColor = False
        '
        'n10TestBtn22
        '
        Me.n10TestBtn22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn22.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn22.Name = "n10TestBtn22"
        Me.n10TestBtn22.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn22.TabIndex = 47
        Me.n10TestBtn22.Tag = "22"
        Me.n10TestBtn22.Text = "Set"
        Me.n10TestBtn22.UseVisualStyleBackColor = False
        '
        'n10TestBtn23
        '
        Me.n10TestBtn23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn23.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn23.Name = "n10TestBtn23"
        Me.n10TestBtn23.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn23.TabIndex = 47
        Me.n10TestBtn23.Tag = "23"
        Me.n10TestBtn23.Text = "Set"
        Me.n10TestBtn23.UseVisualStyleBackColor = False
        '
        'n10TestBtn24
        '
        Me.n10TestBtn24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn24.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn24.Name = "n10TestBtn24"
        Me.n10TestBtn24.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn24.TabIndex = 47
        Me.n10TestBtn24.Tag = "24"
        Me.n10TestBtn24.Text = "Set"
        Me.n10TestBtn24.UseVisualStyleBackColor = False
        '
        'n10TestBtn25
        '
        Me.n10TestBtn25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn25.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn25.Name = "n10TestBtn25"
        Me.n10TestBtn25.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn25.TabIndex = 47
        Me.n10TestBtn25.Tag = "25"
        Me.n10TestBtn25.Text = "Set"
        Me.n10TestBtn25.UseVisualStyleBackColor = False
        '
        'n10TestBtn26
        '
        Me.n10TestBtn26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn26.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn26.Name = "n10TestBtn26"
        Me.n10TestBtn26.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn26.TabIndex = 47
        Me.n10TestBtn26.Tag = "26"
        Me.n10TestBtn26.Text = "Set"
        Me.n10TestBtn26.UseVisualStyleBackColor = False
        '
        'n10TestBtn27
        '
        Me.n10TestBtn27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn27.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn27.Name = "n10TestBtn27"
        Me.n10TestBtn27.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn27.TabIndex = 47
        Me.n10TestBtn27.Tag = "27"
        Me.n10TestBtn27.Text = "Set"
        Me.n10TestBtn27.UseVisualStyleBackColor = False
        '
        'n10TestBtn28
        '
        Me.n10TestBtn28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn28.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn28.Name = "n10TestBtn28"
        Me.n10TestBtn28.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn28.TabIndex = 47
        Me.n10TestBtn28.Tag = "28"
        Me.n10TestBtn28.Text = "Set"
        Me.n10TestBtn28.UseVisualStyleBackColor = False
        '
        'n10TestBtn29
        '
        Me.n10TestBtn29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn29.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn29.Name = "n10TestBtn29"
        Me.n10TestBtn29.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn29.TabIndex = 47
        Me.n10TestBtn29.Tag = "29"
        Me.n10TestBtn29.Text = "Set"
        Me.n10TestBtn29.UseVisualStyleBackColor = False
        '
        'n10TestBtn30
        '
        Me.n10TestBtn30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn30.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn30.Name = "n10TestBtn30"
        Me.n10TestBtn30.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn30.TabIndex = 47
        Me.n10TestBtn30.Tag = "30"
        Me.n10TestBtn30.Text = "Set"
        Me.n10TestBtn30.UseVisualStyleBackColor = False
        '
        'n10TestBtn31
        '
        Me.n10TestBtn31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn31.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn31.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn31.Name = "n10TestBtn31"
        Me.n10TestBtn31.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn31.TabIndex = 47
        Me.n10TestBtn31.Tag = "31"
        Me.n10TestBtn31.Text = "Set"
        Me.n10TestBtn31.UseVisualStyleBackColor = False
        '
        'n10TestBtn32
        '
        Me.n10TestBtn32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn32.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn32.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn32.Name = "n10TestBtn32"
        Me.n10TestBtn32.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn32.TabIndex = 47
        Me.n10TestBtn32.Tag = "32"
        Me.n10TestBtn32.Text = "Set"
        Me.n10TestBtn32.UseVisualStyleBackColor = False
        '
        'n10TestBtn33
        '
        Me.n10TestBtn33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn33.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn33.Name = "n10TestBtn33"
        Me.n10TestBtn33.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn33.TabIndex = 47
        Me.n10TestBtn33.Tag = "33"
        Me.n10TestBtn33.Text = "Set"
        Me.n10TestBtn33.UseVisualStyleBackColor = False
        '
        'n10TestBtn34
        '
        Me.n10TestBtn34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn34.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn34.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn34.Name = "n10TestBtn34"
        Me.n10TestBtn34.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn34.TabIndex = 47
        Me.n10TestBtn34.Tag = "34"
        Me.n10TestBtn34.Text = "Set"
        Me.n10TestBtn34.UseVisualStyleBackColor = False
        '
        'n10TestBtn35
        '
        Me.n10TestBtn35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn35.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn35.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn35.Name = "n10TestBtn35"
        Me.n10TestBtn35.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn35.TabIndex = 47
        Me.n10TestBtn35.Tag = "35"
        Me.n10TestBtn35.Text = "Set"
        Me.n10TestBtn35.UseVisualStyleBackColor = False
        '
        'n10TestSet12
        '
        Me.n10TestSet12.AcceptsReturn = True
        Me.n10TestSet12.AllowDrop = True
        Me.n10TestSet12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet12.Location = New System.Drawing.Point(104, 388)
        Me.n10TestSet12.Name = "n10TestSet12"
        Me.n10TestSet12.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet12.TabIndex = 46
        Me.n10TestSet12.Tag = "12"
        '
        'n10TestValue12
        '
        Me.n10TestValue12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue12.ContextMenu = Me.TenTestMenu
        Me.n10TestValue12.Location = New System.Drawing.Point(130, 411)
        Me.n10TestValue12.Name = "n10TestValue12"
        Me.n10TestValue12.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue12.TabIndex = 49
        Me.n10TestValue12.Tag = "12"
        Me.n10TestValue12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName12
        '
        Me.n10TestName12.AcceptsReturn = True
        Me.n10TestName12.AcceptsTab = True
        Me.n10TestName12.AllowDrop = True
        Me.n10TestName12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName12.Location = New System.Drawing.Point(1, 388)
        Me.n10TestName12.Name = "n10TestName12"
        Me.n10TestName12.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName12.TabIndex = 44
        Me.n10TestName12.Tag = "12"
        '
        'n10TestBtn12
        '
        Me.n10TestBtn12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn12.Location = New System.Drawing.Point(216, 386)
        Me.n10TestBtn12.Name = "n10TestBtn12"
        Me.n10TestBtn12.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn12.TabIndex = 47
        Me.n10TestBtn12.Tag = "12"
        Me.n10TestBtn12.Text = "Set"
        Me.n10TestBtn12.UseVisualStyleBackColor = False
        '
        'n10TestSet11
        '
        Me.n10TestSet11.AcceptsReturn = True
        Me.n10TestSet11.AllowDrop = True
        Me.n10TestSet11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet11.Location = New System.Drawing.Point(104, 361)
        Me.n10TestSet11.Name = "n10TestSet11"
        Me.n10TestSet11.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet11.TabIndex = 46
        Me.n10TestSet11.Tag = "11"
        '
        'n10TestValue11
        '
        Me.n10TestValue11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue11.ContextMenu = Me.TenTestMenu
        Me.n10TestValue11.Location = New System.Drawing.Point(130, 359)
        Me.n10TestValue11.Name = "n10TestValue11"
        Me.n10TestValue11.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue11.TabIndex = 45
        Me.n10TestValue11.Tag = "11"
        Me.n10TestValue11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName11
        '
        Me.n10TestName11.AcceptsReturn = True
        Me.n10TestName11.AcceptsTab = True
        Me.n10TestName11.AllowDrop = True
        Me.n10TestName11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName11.Location = New System.Drawing.Point(1, 361)
        Me.n10TestName11.Name = "n10TestName11"
        Me.n10TestName11.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName11.TabIndex = 44
        Me.n10TestName11.Tag = "11"
        '
        'n10TestBtn11
        '
        Me.n10TestBtn11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn11.Location = New System.Drawing.Point(216, 359)
        Me.n10TestBtn11.Name = "n10TestBtn11"
        Me.n10TestBtn11.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn11.TabIndex = 47
        Me.n10TestBtn11.Tag = "11"
        Me.n10TestBtn11.Text = "Set"
        Me.n10TestBtn11.UseVisualStyleBackColor = False
        '
        'n10TestSet10
        '
        Me.n10TestSet10.AcceptsReturn = True
        Me.n10TestSet10.AllowDrop = True
        Me.n10TestSet10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet10.Location = New System.Drawing.Point(104, 335)
        Me.n10TestSet10.Name = "n10TestSet10"
        Me.n10TestSet10.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet10.TabIndex = 42
        Me.n10TestSet10.Tag = "10"
        '
        'n10TestValue10
        '
        Me.n10TestValue10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue10.ContextMenu = Me.TenTestMenu
        Me.n10TestValue10.Location = New System.Drawing.Point(130, 333)
        Me.n10TestValue10.Name = "n10TestValue10"
        Me.n10TestValue10.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue10.TabIndex = 41
        Me.n10TestValue10.Tag = "10"
        Me.n10TestValue10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName10
        '
        Me.n10TestName10.AcceptsReturn = True
        Me.n10TestName10.AcceptsTab = True
        Me.n10TestName10.AllowDrop = True
        Me.n10TestName10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName10.Location = New System.Drawing.Point(1, 335)
        Me.n10TestName10.Name = "n10TestName10"
        Me.n10TestName10.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName10.TabIndex = 40
        Me.n10TestName10.Tag = "10"
        '
        'n10TestBtn10
        '
        Me.n10TestBtn10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn10.Location = New System.Drawing.Point(216, 333)
        Me.n10TestBtn10.Name = "n10TestBtn10"
        Me.n10TestBtn10.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn10.TabIndex = 43
        Me.n10TestBtn10.Tag = "10"
        Me.n10TestBtn10.Text = "Set"
        Me.n10TestBtn10.UseVisualStyleBackColor = False
        '
        'n10TestSet9
        '
        Me.n10TestSet9.AcceptsReturn = True
        Me.n10TestSet9.AllowDrop = True
        Me.n10TestSet9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet9.Location = New System.Drawing.Point(104, 309)
        Me.n10TestSet9.Name = "n10TestSet9"
        Me.n10TestSet9.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet9.TabIndex = 38
        Me.n10TestSet9.Tag = "9"
        '
        'n10TestValue9
        '
        Me.n10TestValue9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue9.ContextMenu = Me.TenTestMenu
        Me.n10TestValue9.Location = New System.Drawing.Point(130, 307)
        Me.n10TestValue9.Name = "n10TestValue9"
        Me.n10TestValue9.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue9.TabIndex = 37
        Me.n10TestValue9.Tag = "9"
        Me.n10TestValue9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName9
        '
        Me.n10TestName9.AcceptsReturn = True
        Me.n10TestName9.AcceptsTab = True
        Me.n10TestName9.AllowDrop = True
        Me.n10TestName9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName9.Location = New System.Drawing.Point(1, 309)
        Me.n10TestName9.Name = "n10TestName9"
        Me.n10TestName9.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName9.TabIndex = 36
        Me.n10TestName9.Tag = "9"
        '
        'n10TestBtn9
        '
        Me.n10TestBtn9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn9.Location = New System.Drawing.Point(216, 307)
        Me.n10TestBtn9.Name = "n10TestBtn9"
        Me.n10TestBtn9.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn9.TabIndex = 39
        Me.n10TestBtn9.Tag = "9"
        Me.n10TestBtn9.Text = "Set"
        Me.n10TestBtn9.UseVisualStyleBackColor = False
        '
        'n10TestSet8
        '
        Me.n10TestSet8.AcceptsReturn = True
        Me.n10TestSet8.AllowDrop = True
        Me.n10TestSet8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet8.Location = New System.Drawing.Point(104, 283)
        Me.n10TestSet8.Name = "n10TestSet8"
        Me.n10TestSet8.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet8.TabIndex = 34
        Me.n10TestSet8.Tag = "8"
        '
        'n10TestValue8
        '
        Me.n10TestValue8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue8.ContextMenu = Me.TenTestMenu
        Me.n10TestValue8.Location = New System.Drawing.Point(130, 281)
        Me.n10TestValue8.Name = "n10TestValue8"
        Me.n10TestValue8.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue8.TabIndex = 33
        Me.n10TestValue8.Tag = "8"
        Me.n10TestValue8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName8
        '
        Me.n10TestName8.AcceptsReturn = True
        Me.n10TestName8.AcceptsTab = True
        Me.n10TestName8.AllowDrop = True
        Me.n10TestName8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName8.Location = New System.Drawing.Point(1, 283)
        Me.n10TestName8.Name = "n10TestName8"
        Me.n10TestName8.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName8.TabIndex = 32
        Me.n10TestName8.Tag = "8"
        '
        'n10TestBtn8
        '
        Me.n10TestBtn8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn8.Location = New System.Drawing.Point(216, 281)
        Me.n10TestBtn8.Name = "n10TestBtn8"
        Me.n10TestBtn8.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn8.TabIndex = 35
        Me.n10TestBtn8.Tag = "8"
        Me.n10TestBtn8.Text = "Set"
        Me.n10TestBtn8.UseVisualStyleBackColor = False
        '
        'n10TestSet7
        '
        Me.n10TestSet7.AcceptsReturn = True
        Me.n10TestSet7.AllowDrop = True
        Me.n10TestSet7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet7.Location = New System.Drawing.Point(104, 257)
        Me.n10TestSet7.Name = "n10TestSet7"
        Me.n10TestSet7.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet7.TabIndex = 30
        Me.n10TestSet7.Tag = "7"
        '
        'n10TestValue7
        '
        Me.n10TestValue7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue7.ContextMenu = Me.TenTestMenu
        Me.n10TestValue7.Location = New System.Drawing.Point(130, 255)
        Me.n10TestValue7.Name = "n10TestValue7"
        Me.n10TestValue7.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue7.TabIndex = 29
        Me.n10TestValue7.Tag = "7"
        Me.n10TestValue7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName7
        '
        Me.n10TestName7.AcceptsReturn = True
        Me.n10TestName7.AcceptsTab = True
        Me.n10TestName7.AllowDrop = True
        Me.n10TestName7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName7.Location = New System.Drawing.Point(1, 257)
        Me.n10TestName7.Name = "n10TestName7"
        Me.n10TestName7.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName7.TabIndex = 28
        Me.n10TestName7.Tag = "7"
        '
        'n10TestBtn7
        '
        Me.n10TestBtn7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn7.Location = New System.Drawing.Point(216, 255)
        Me.n10TestBtn7.Name = "n10TestBtn7"
        Me.n10TestBtn7.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn7.TabIndex = 31
        Me.n10TestBtn7.Tag = "7"
        Me.n10TestBtn7.Text = "Set"
        Me.n10TestBtn7.UseVisualStyleBackColor = False
        '
        'n10TestSet6
        '
        Me.n10TestSet6.AcceptsReturn = True
        Me.n10TestSet6.AllowDrop = True
        Me.n10TestSet6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet6.Location = New System.Drawing.Point(104, 231)
        Me.n10TestSet6.Name = "n10TestSet6"
        Me.n10TestSet6.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet6.TabIndex = 26
        Me.n10TestSet6.Tag = "6"
        '
        'n10TestValue6
        '
        Me.n10TestValue6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue6.ContextMenu = Me.TenTestMenu
        Me.n10TestValue6.Location = New System.Drawing.Point(130, 229)
        Me.n10TestValue6.Name = "n10TestValue6"
        Me.n10TestValue6.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue6.TabIndex = 25
        Me.n10TestValue6.Tag = "6"
        Me.n10TestValue6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName6
        '
        Me.n10TestName6.AcceptsReturn = True
        Me.n10TestName6.AcceptsTab = True
        Me.n10TestName6.AllowDrop = True
        Me.n10TestName6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName6.Location = New System.Drawing.Point(1, 231)
        Me.n10TestName6.Name = "n10TestName6"
        Me.n10TestName6.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName6.TabIndex = 24
        Me.n10TestName6.Tag = "6"
        '
        'n10TestBtn6
        '
        Me.n10TestBtn6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn6.Location = New System.Drawing.Point(216, 229)
        Me.n10TestBtn6.Name = "n10TestBtn6"
        Me.n10TestBtn6.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn6.TabIndex = 27
        Me.n10TestBtn6.Tag = "6"
        Me.n10TestBtn6.Text = "Set"
        Me.n10TestBtn6.UseVisualStyleBackColor = False
        '
        'n10TestSet5
        '
        Me.n10TestSet5.AcceptsReturn = True
        Me.n10TestSet5.AllowDrop = True
        Me.n10TestSet5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet5.Location = New System.Drawing.Point(104, 205)
        Me.n10TestSet5.Name = "n10TestSet5"
        Me.n10TestSet5.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet5.TabIndex = 22
        Me.n10TestSet5.Tag = "5"
        '
        'n10TestValue5
        '
        Me.n10TestValue5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue5.ContextMenu = Me.TenTestMenu
        Me.n10TestValue5.Location = New System.Drawing.Point(130, 203)
        Me.n10TestValue5.Name = "n10TestValue5"
        Me.n10TestValue5.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue5.TabIndex = 21
        Me.n10TestValue5.Tag = "5"
        Me.n10TestValue5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName5
        '
        Me.n10TestName5.AcceptsReturn = True
        Me.n10TestName5.AcceptsTab = True
        Me.n10TestName5.AllowDrop = True
        Me.n10TestName5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName5.Location = New System.Drawing.Point(1, 205)
        Me.n10TestName5.Name = "n10TestName5"
        Me.n10TestName5.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName5.TabIndex = 20
        Me.n10TestName5.Tag = "5"
        '
        'n10TestBtn5
        '
        Me.n10TestBtn5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn5.Location = New System.Drawing.Point(216, 203)
        Me.n10TestBtn5.Name = "n10TestBtn5"
        Me.n10TestBtn5.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn5.TabIndex = 23
        Me.n10TestBtn5.Tag = "5"
        Me.n10TestBtn5.Text = "Set"
        Me.n10TestBtn5.UseVisualStyleBackColor = False
        '
        'n10TestSet4
        '
        Me.n10TestSet4.AcceptsReturn = True
        Me.n10TestSet4.AllowDrop = True
        Me.n10TestSet4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet4.Location = New System.Drawing.Point(104, 179)
        Me.n10TestSet4.Name = "n10TestSet4"
        Me.n10TestSet4.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet4.TabIndex = 18
        Me.n10TestSet4.Tag = "4"
        '
        'n10TestValue4
        '
        Me.n10TestValue4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue4.ContextMenu = Me.TenTestMenu
        Me.n10TestValue4.Location = New System.Drawing.Point(130, 177)
        Me.n10TestValue4.Name = "n10TestValue4"
        Me.n10TestValue4.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue4.TabIndex = 17
        Me.n10TestValue4.Tag = "4"
        Me.n10TestValue4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName4
        '
        Me.n10TestName4.AcceptsReturn = True
        Me.n10TestName4.AcceptsTab = True
        Me.n10TestName4.AllowDrop = True
        Me.n10TestName4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName4.Location = New System.Drawing.Point(1, 179)
        Me.n10TestName4.Name = "n10TestName4"
        Me.n10TestName4.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName4.TabIndex = 16
        Me.n10TestName4.Tag = "4"
        '
        'n10TestBtn4
        '
        Me.n10TestBtn4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn4.Location = New System.Drawing.Point(216, 177)
        Me.n10TestBtn4.Name = "n10TestBtn4"
        Me.n10TestBtn4.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn4.TabIndex = 19
        Me.n10TestBtn4.Tag = "4"
        Me.n10TestBtn4.Text = "Set"
        Me.n10TestBtn4.UseVisualStyleBackColor = False
        '
        'n10TestSet3
        '
        Me.n10TestSet3.AcceptsReturn = True
        Me.n10TestSet3.AllowDrop = True
        Me.n10TestSet3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet3.Location = New System.Drawing.Point(104, 153)
        Me.n10TestSet3.Name = "n10TestSet3"
        Me.n10TestSet3.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet3.TabIndex = 14
        Me.n10TestSet3.Tag = "3"
        '
        'n10TestValue3
        '
        Me.n10TestValue3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue3.ContextMenu = Me.TenTestMenu
        Me.n10TestValue3.Location = New System.Drawing.Point(130, 151)
        Me.n10TestValue3.Name = "n10TestValue3"
        Me.n10TestValue3.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue3.TabIndex = 13
        Me.n10TestValue3.Tag = "3"
        Me.n10TestValue3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName3
        '
        Me.n10TestName3.AcceptsReturn = True
        Me.n10TestName3.AcceptsTab = True
        Me.n10TestName3.AllowDrop = True
        Me.n10TestName3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName3.Location = New System.Drawing.Point(1, 153)
        Me.n10TestName3.Name = "n10TestName3"
        Me.n10TestName3.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName3.TabIndex = 12
        Me.n10TestName3.Tag = "3"
        '
        'n10TestBtn3
        '
        Me.n10TestBtn3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn3.Location = New System.Drawing.Point(216, 151)
        Me.n10TestBtn3.Name = "n10TestBtn3"
        Me.n10TestBtn3.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn3.TabIndex = 15
        Me.n10TestBtn3.Tag = "3"
        Me.n10TestBtn3.Text = "Set"
        Me.n10TestBtn3.UseVisualStyleBackColor = False
        '
        'n10TestSet2
        '
        Me.n10TestSet2.AcceptsReturn = True
        Me.n10TestSet2.AllowDrop = True
        Me.n10TestSet2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet2.Location = New System.Drawing.Point(104, 127)
        Me.n10TestSet2.Name = "n10TestSet2"
        Me.n10TestSet2.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet2.TabIndex = 10
        Me.n10TestSet2.Tag = "2"
        '
        'n10TestValue2
        '
        Me.n10TestValue2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestValue2.ContextMenu = Me.TenTestMenu
        Me.n10TestValue2.Location = New System.Drawing.Point(130, 125)
        Me.n10TestValue2.Name = "n10TestValue2"
        Me.n10TestValue2.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue2.TabIndex = 9
        Me.n10TestValue2.Tag = "2"
        Me.n10TestValue2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName2
        '
        Me.n10TestName2.AcceptsReturn = True
        Me.n10TestName2.AcceptsTab = True
        Me.n10TestName2.AllowDrop = True
        Me.n10TestName2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName2.Location = New System.Drawing.Point(1, 127)
        Me.n10TestName2.Name = "n10TestName2"
        Me.n10TestName2.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName2.TabIndex = 8
        Me.n10TestName2.Tag = "2"
        '
        'n10TestBtn2
        '
        Me.n10TestBtn2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn2.Location = New System.Drawing.Point(216, 125)
        Me.n10TestBtn2.Name = "n10TestBtn2"
        Me.n10TestBtn2.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn2.TabIndex = 11
        Me.n10TestBtn2.Tag = "2"
        Me.n10TestBtn2.Text = "Set"
        Me.n10TestBtn2.UseVisualStyleBackColor = False
        '
        'n10TestSet1
        '
        Me.n10TestSet1.AcceptsReturn = True
        Me.n10TestSet1.AllowDrop = True
        Me.n10TestSet1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet1.Location = New System.Drawing.Point(104, 101)
        Me.n10TestSet1.Name = "n10TestSet1"
        Me.n10TestSet1.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet1.TabIndex = 6
        Me.n10TestSet1.Tag = "1"
        '
        'n10TestSet0
        '
        Me.n10TestSet0.AcceptsReturn = True
        Me.n10TestSet0.AllowDrop = True
        Me.n10TestSet0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestSet0.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestSet0.Location = New System.Drawing.Point(104, 75)
        Me.n10TestSet0.Name = "n10TestSet0"
        Me.n10TestSet0.Size = New System.Drawing.Size(109, 20)
        Me.n10TestSet0.TabIndex = 2
        Me.n10TestSet0.Tag = "0"
        '
        'n10TestValue1
        '
        Me.n10TestValue1.BackColor = System.Drawing.Color.Silver
        Me.n10TestValue1.ContextMenu = Me.TenTestMenu
        Me.n10TestValue1.Location = New System.Drawing.Point(130, 99)
        Me.n10TestValue1.Name = "n10TestValue1"
        Me.n10TestValue1.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue1.TabIndex = 5
        Me.n10TestValue1.Tag = "1"
        Me.n10TestValue1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestName1
        '
        Me.n10TestName1.AcceptsReturn = True
        Me.n10TestName1.AcceptsTab = True
        Me.n10TestName1.AllowDrop = True
        Me.n10TestName1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName1.Location = New System.Drawing.Point(1, 101)
        Me.n10TestName1.Name = "n10TestName1"
        Me.n10TestName1.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName1.TabIndex = 4
        Me.n10TestName1.Tag = "1"
        '
        'n10TestValue0
        '
        Me.n10TestValue0.BackColor = System.Drawing.Color.LightGray
        Me.n10TestValue0.ContextMenu = Me.TenTestMenu
        Me.n10TestValue0.Location = New System.Drawing.Point(130, 73)
        Me.n10TestValue0.Name = "n10TestValue0"
        Me.n10TestValue0.Size = New System.Drawing.Size(130, 24)
        Me.n10TestValue0.TabIndex = 1
        Me.n10TestValue0.Tag = "0"
        Me.n10TestValue0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'n10TestBtn1
        '
        Me.n10TestBtn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn1.Location = New System.Drawing.Point(216, 99)
        Me.n10TestBtn1.Name = "n10TestBtn1"
        Me.n10TestBtn1.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn1.TabIndex = 7
        Me.n10TestBtn1.Tag = "1"
        Me.n10TestBtn1.Text = "Set"
        Me.n10TestBtn1.UseVisualStyleBackColor = False
        '
        'n10TestBtn0
        '
        Me.n10TestBtn0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.n10TestBtn0.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestBtn0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10TestBtn0.Location = New System.Drawing.Point(216, 73)
        Me.n10TestBtn0.Name = "n10TestBtn0"
        Me.n10TestBtn0.Size = New System.Drawing.Size(52, 24)
        Me.n10TestBtn0.TabIndex = 3
        Me.n10TestBtn0.Tag = "0"
        Me.n10TestBtn0.Text = "Set"
        Me.n10TestBtn0.UseVisualStyleBackColor = False
        '
        'TenTestTitle
        '
        Me.TenTestTitle.AllowDrop = True
        Me.TenTestTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TenTestTitle.BackColor = System.Drawing.Color.Black
        Me.TenTestTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TenTestTitle.ForeColor = System.Drawing.Color.Snow
        Me.TenTestTitle.Location = New System.Drawing.Point(-1, 42)
        Me.TenTestTitle.Name = "TenTestTitle"
        Me.TenTestTitle.Size = New System.Drawing.Size(272, 28)
        Me.TenTestTitle.TabIndex = 48
        Me.TenTestTitle.Text = "talsaRen Basic View"
        Me.TenTestTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n10TestName0
        '
        Me.n10TestName0.AcceptsReturn = True
        Me.n10TestName0.AcceptsTab = True
        Me.n10TestName0.AllowDrop = True
        Me.n10TestName0.BackColor = System.Drawing.SystemColors.ControlLight
        Me.n10TestName0.Location = New System.Drawing.Point(0, 75)
        Me.n10TestName0.Name = "n10TestName0"
        Me.n10TestName0.Size = New System.Drawing.Size(128, 20)
        Me.n10TestName0.TabIndex = 0
        Me.n10TestName0.Tag = "0"
        '
        'GridPanel
        '
        Me.GridPanel.Controls.Add(Me.DataGrid1)
        Me.GridPanel.Location = New System.Drawing.Point(464, 72)
        Me.GridPanel.Name = "GridPanel"
        Me.GridPanel.Padding = New System.Windows.Forms.Padding(0, 49, 0, 25)
        Me.GridPanel.Size = New System.Drawing.Size(192, 240)
        Me.GridPanel.TabIndex = 7
        '
        'dlgExportCmdFile
        '
        Me.dlgExportCmdFile.DefaultExt = "cmd"
        Me.dlgExportCmdFile.Filter = "Command Files (*.cmd)|*.cmd|All Files (*.*)|*.*"
        Me.dlgExportCmdFile.Title = "Export Command Files"
        '
        'DataView1
        '
        Me.DataView1.Table = Me.nViewData.vTable1
        '
        'nViewData
        '
        Me.nViewData.DataSetName = "nView_xsd"
        Me.nViewData.Locale = New System.Globalization.CultureInfo("en-US")
        Me.nViewData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TabControl1
        '
        Me.TabControl1.AllowDrop = True
        Me.TabControl1.ContextMenu = Me.mTabControl
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.ItemSize = New System.Drawing.Size(58, 20)
        Me.TabControl1.Location = New System.Drawing.Point(0, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(5, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(784, 20)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TabControl1, "Collection of System Tabs")
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(776, 0)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowDrop = True
        Me.DataGrid1.AllowNavigation = False
        Me.DataGrid1.AlternatingBackColor = System.Drawing.SystemColors.Control
        Me.DataGrid1.CaptionText = "DataView"
        Me.DataGrid1.ContextMenu = Me.DataViewMenu
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.DataSource = Me.DataView1
        Me.DataGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(0, 49)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ParentRowsVisible = False
        Me.DataGrid1.Size = New System.Drawing.Size(192, 166)
        Me.DataGrid1.TabIndex = 0
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.tsDefault})
        '
        'tsDefault
        '
        Me.tsDefault.AlternatingBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.tsDefault.DataGrid = Me.DataGrid1
        Me.tsDefault.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn17, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn7, Me.DataGridTextBoxColumn12, Me.DataGridTextBoxColumn8, Me.DataGridTextBoxColumn9, Me.DataGridTextBoxColumn10, Me.DataGridTextBoxColumn13, Me.DataGridTextBoxColumn14, Me.DataGridBoolColumn1, Me.DataGridTextBoxColumn11, Me.DataGridTextBoxColumn16, Me.DataGridTextBoxColumn18, Me.DataGridTextBoxColumn15})
        Me.tsDefault.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.tsDefault.MappingName = szVarTableName
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Name"
        Me.DataGridTextBoxColumn1.MappingName = "Name"
        Me.DataGridTextBoxColumn1.Width = 75
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "LastValue"
        Me.DataGridTextBoxColumn2.MappingName = "LastValue"
        Me.DataGridTextBoxColumn2.Width = 75
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Units"
        Me.DataGridTextBoxColumn3.MappingName = "Units"
        Me.DataGridTextBoxColumn3.Width = 75
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Description"
        Me.DataGridTextBoxColumn4.MappingName = "Description"
        Me.DataGridTextBoxColumn4.Width = 75
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "InitalValue"
        Me.DataGridTextBoxColumn5.MappingName = "InitalValue"
        Me.DataGridTextBoxColumn5.Width = 75
        '
        'DataGridTextBoxColumn17
        '
        Me.DataGridTextBoxColumn17.Format = ""
        Me.DataGridTextBoxColumn17.FormatInfo = Nothing
        Me.DataGridTextBoxColumn17.HeaderText = "Inst. R.O.C."
        Me.DataGridTextBoxColumn17.MappingName = "iRoc"
        Me.DataGridTextBoxColumn17.Width = 75
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Last Set"
        Me.DataGridTextBoxColumn6.MappingName = "LastSet"
        Me.DataGridTextBoxColumn6.Width = 75
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Format = ""
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "Comment"
        Me.DataGridTextBoxColumn7.MappingName = "Comment"
        Me.DataGridTextBoxColumn7.Width = 75
        '
        'DataGridTextBoxColumn12
        '
        Me.DataGridTextBoxColumn12.Format = ""
        Me.DataGridTextBoxColumn12.FormatInfo = Nothing
        Me.DataGridTextBoxColumn12.HeaderText = "Format"
        Me.DataGridTextBoxColumn12.MappingName = "Format"
        Me.DataGridTextBoxColumn12.Width = 75
        '
        'DataGridTextBoxColumn8
        '
        Me.DataGridTextBoxColumn8.Format = ""
        Me.DataGridTextBoxColumn8.FormatInfo = Nothing
        Me.DataGridTextBoxColumn8.HeaderText = "Scale"
        Me.DataGridTextBoxColumn8.MappingName = "Scale"
        Me.DataGridTextBoxColumn8.Width = 75
        '
        'DataGridTextBoxColumn9
        '
        Me.DataGridTextBoxColumn9.Format = ""
        Me.DataGridTextBoxColumn9.FormatInfo = Nothing
        Me.DataGridTextBoxColumn9.HeaderText = "Offset"
        Me.DataGridTextBoxColumn9.MappingName = "Offset"
        Me.DataGridTextBoxColumn9.Width = 75
        '
        'DataGridTextBoxColumn10
        '
        Me.DataGridTextBoxColumn10.Format = ""
        Me.DataGridTextBoxColumn10.FormatInfo = Nothing
        Me.DataGridTextBoxColumn10.HeaderText = "ModuleID"
        Me.DataGridTextBoxColumn10.MappingName = "ModuleID"
        Me.DataGridTextBoxColumn10.Width = 75
        '
        'DataGridTextBoxColumn13
        '
        Me.DataGridTextBoxColumn13.Format = ""
        Me.DataGridTextBoxColumn13.FormatInfo = Nothing
        Me.DataGridTextBoxColumn13.HeaderText = "SmallChange"
        Me.DataGridTextBoxColumn13.MappingName = "SmallChange"
        Me.DataGridTextBoxColumn13.Width = 75
        '
        'DataGridTextBoxColumn14
        '
        Me.DataGridTextBoxColumn14.Format = ""
        Me.DataGridTextBoxColumn14.FormatInfo = Nothing
        Me.DataGridTextBoxColumn14.HeaderText = "LargeChange"
        Me.DataGridTextBoxColumn14.MappingName = "LargeChange"
        Me.DataGridTextBoxColumn14.Width = 75
        '
        'DataGridBoolColumn1
        '
        Me.DataGridBoolColumn1.HeaderText = "Use % Changes ?"
        Me.DataGridBoolColumn1.MappingName = "ChangeInPct"
        Me.DataGridBoolColumn1.NullText = "False"
        Me.DataGridBoolColumn1.NullValue = "False"
        Me.DataGridBoolColumn1.Width = 75
        '
        'DataGridTextBoxColumn11
        '
        Me.DataGridTextBoxColumn11.Format = ""
        Me.DataGridTextBoxColumn11.FormatInfo = Nothing
        Me.DataGridTextBoxColumn11.HeaderText = "VarType"
        Me.DataGridTextBoxColumn11.MappingName = "VarType"
        Me.DataGridTextBoxColumn11.Width = 75
        '
        'DataGridTextBoxColumn16
        '
        Me.DataGridTextBoxColumn16.Format = ""
        Me.DataGridTextBoxColumn16.FormatInfo = Nothing
        Me.DataGridTextBoxColumn16.HeaderText = "High Limit"
        Me.DataGridTextBoxColumn16.MappingName = "HighLimit"
        Me.DataGridTextBoxColumn16.Width = 75
        '
        'DataGridTextBoxColumn18
        '
        Me.DataGridTextBoxColumn18.Format = ""
        Me.DataGridTextBoxColumn18.FormatInfo = Nothing
        Me.DataGridTextBoxColumn18.HeaderText = "Low Limit"
        Me.DataGridTextBoxColumn18.MappingName = "LowLimit"
        Me.DataGridTextBoxColumn18.Width = 75
        '
        'DataGridTextBoxColumn15
        '
        Me.DataGridTextBoxColumn15.Format = ""
        Me.DataGridTextBoxColumn15.FormatInfo = Nothing
        Me.DataGridTextBoxColumn15.HeaderText = "MMI32 Index"
        Me.DataGridTextBoxColumn15.MappingName = "iIndex"
        Me.DataGridTextBoxColumn15.Width = 75
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 426)
        Me.ContextMenu = Me.TenTestMenu
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MainToolbar)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.Mainpanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu
        Me.Name = "Form1"
        CType(Me.sbpCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpModelTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpMsg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpUpdateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpHeartBeat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mainpanel.ResumeLayout(False)
        Me.Panel10Test.ResumeLayout(False)
        Me.Panel10Test.PerformLayout()
        Me.GridPanel.ResumeLayout(False)
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nViewData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
