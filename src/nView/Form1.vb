Option Strict Off
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the main form's state and controls: Boolean flags, counters, arrays for system names,
    ''' grid columns and test slots, fields that track update lag, and WithEvents fields for the
    ''' menus, toolbar, status bar, tabs and grid. Every field initializer here runs after
    ''' MyBase.New and before InitializeComponent, so objects created with New in their
    ''' declarations, including the ActiveX control, exist before any designer code assigns the
    ''' control fields. Dispose frees the designer's components container and then always hands off
    ''' to the base Form. Option Strict Off allows implicit narrowing conversions and late binding
    ''' in this file.
    ''' </summary>
    Public bDoDrag As Boolean = False
    ''' <summary>
    ''' Declared Public, while LastX and LastY below use Dim, which in a class means Private, so
    ''' only these mouse coordinates are reachable from outside the form.
    ''' </summary>
    Public MouseDownX As Integer, MouseDownY As Integer
    Dim LastX As Integer, LastY As Integer
    Dim dModelTime As Double
    ''' <summary>
    ''' Starts at cDefault, whose value is 1; nViewTheme has no member for 0, so without this
    ''' initializer the field would start at a value that names no theme.
    ''' </summary>
    Friend nCurrentTheme As nViewTheme = nViewTheme.cDefault
    ''' <summary>
    ''' Starts at -1, below any valid row index.
    ''' </summary>
    Dim n10TestRow As Integer = -1
    Dim flgModified As Boolean = False
    ''' <summary>
    ''' True from construction, before any grid is loaded.
    ''' </summary>
    Dim flgLoadingDataGrid As Boolean = True
    ''' <summary>
    ''' Read at the end of the multi-line paste: when True, a paste that filled any name box is
    ''' followed by CreateList; when False the list is not rebuilt there.
    ''' </summary>
    Dim flgCreateList As Boolean = False
    ''' <summary>
    ''' Starts paused.
    ''' </summary>
    Dim flgPauseUpdates As Boolean = True
    Dim bInitComplete As Boolean = False
    ''' <summary>
    ''' Friend makes these flags visible to other code in the same assembly, unlike the Dim flags
    ''' above, which are Private to the form.
    ''' </summary>
    Friend bView10Test As Boolean = False
    Friend bView10TestDescr As Boolean = False
    Friend bAutoFormat As Boolean = True
    Friend bUpdateInProgress As Boolean = False
    Public szCurSys As String = szcDefSys

    ''' <summary>
    ''' Starts at zero.
    ''' </summary>
    Private m_lastdUpdTime As TimeSpan = TimeSpan.FromSeconds(0)
    ''' <summary>
    ''' Set from the local clock when the form is constructed.
    ''' </summary>
    Private m_modelUpdTime As Date = Now
    Private m_dUpdLag As Double = 0
    Private m_iUpdLagCount As Integer = 0
    ''' <summary>
    ''' Starts True, so the first click on the lag-time menu item turns it off, puts "---" in
    ''' sbpUpdateTime and unchecks the item; each later click flips all three back the other way.
    ''' </summary>
    Private m_bAdjustLagTime As Boolean = True

    ''' <summary>
    ''' Created with New in its declaration, so like AxMMI32lib it exists before InitializeComponent
    ''' runs; it is not WithEvents, so no Handles clause can bind to its events.
    ''' </summary>
    Public mmi32data As New MMI32DataControl.MMI32DataControl

    ''' <summary>
    ''' Upper bound 100 gives 101 slots, indices 0 to 100. nNumSystems counts how many are in use.
    ''' </summary>
    Dim szSystems(100) As String
    ''' <summary>
    ''' Same bound as szSystems, so the two arrays can be indexed in step.
    ''' </summary>
    Dim szSystemsUC(100) As String
    Dim nNumSystems As Integer = 0
    Friend nDDN As Integer = 1
    Dim nType As Integer = 101

    Private _captionForeColor As Color = Color.Black
    ''' <summary>
    ''' Also created during field initialization, so it is available to InitializeComponent and to
    ''' everything after it.
    ''' </summary>
    Private nCfg As New nViewConfig 'nView config object

    ''' <summary>
    ''' 101 flags, indices 0 to 100.
    ''' </summary>
    Dim abNextWindowNumber(100) As Boolean

    ''' <summary>
    ''' Of these three display flags, only bShowCommon starts True.
    ''' </summary>
    Public bShowAll As Boolean = False
    Public bShowMin As Boolean = False
    Public bShowCommon As Boolean = True
    ''' <summary>
    ''' Starts at 0, so no column counts as in use even though aColumns below is already allocated
    ''' at full size.
    ''' </summary>
    Friend nNumCols As Integer = 0
    ''' <summary>
    ''' 31 entries, indices 0 to 30. nNumCols counts how many are in use.
    ''' </summary>
    Friend aColumns(nMaxColumns) As nvColumns

    ''' <summary>
    ''' A VB array declared with an upper bound of 36 holds 37 elements, indices 0 to 36.
    ''' </summary>
    Dim Last10(36) As n10TestElements

    ''' <summary>
    ''' The initializer runs right after MyBase.New() and before InitializeComponent, so this
    ''' control and its AutoCommitList = False setting exist before any designer code runs.
    ''' </summary>
    Friend WithEvents AxMMI32lib As MMI32axlib.MMI32AxControl = New MMI32axlib.MMI32AxControl With {.AutoCommitList = False}

    ''' <summary>
    ''' Until InitializeComponent returns, every designer-assigned WithEvents field in Form1 is
    ''' Nothing, so code reached from a field initializer cannot use those controls.
    ''' </summary>
    Public Sub New()
        ' The base constructor call must come first; all field initializers in this class run
        ' after it and before InitializeComponent.
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Overrides Form's protected Dispose(Boolean); the public Dispose passes True and finalization
    ''' passes False, which is what the disposing test below tells apart.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose, not during finalization.
        ' components stays Nothing when the form has none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always called, so base-class cleanup still happens when there is nothing to release
        ' here.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Menu item fields whose click handlers bind through Handles clauses naming the field, so
    ''' renaming a field breaks the clause that names it.
    ''' </summary>
    Friend WithEvents MenuItemDeleteTab As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSetAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemShowDescr As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' One description Label per test slot, suffixes 0 to 35, matching the 36 name and set boxes
    ''' the paste code finds by name; the declaration order here is not slot order.
    ''' </summary>
    Friend WithEvents n10TestDesc0 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc35 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc34 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc33 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc32 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc31 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc30 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc29 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc28 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc27 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc26 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc25 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc24 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc23 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc22 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc21 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc20 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc19 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc18 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc17 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc16 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc15 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc14 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc13 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc12 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc11 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc10 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc9 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc8 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc7 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc6 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc5 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc4 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc3 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc2 As System.Windows.Forms.Label
    Friend WithEvents n10TestDesc1 As System.Windows.Forms.Label
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemAutoFormat As System.Windows.Forms.MenuItem
    Friend WithEvents MenuGreen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDark As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The lag-time menu toggle writes "---" here when it turns lag adjustment off.
    ''' </summary>
    Friend WithEvents sbpUpdateTime As System.Windows.Forms.StatusBarPanel

    Friend WithEvents MenuConfig As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Its Checked state is set from m_bAdjustLagTime each time it is clicked, so the check mark
    ''' follows the flag.
    ''' </summary>
    Friend WithEvents MenuConfigLagTime As System.Windows.Forms.MenuItem

    Friend WithEvents MenuFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuNew As System.Windows.Forms.MenuItem
    Friend WithEvents MenuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuClose As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSave As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents MenuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents sbpModelTime As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MainToolbar As System.Windows.Forms.ToolBar
    Friend WithEvents ButtonBar As System.Windows.Forms.ImageList
    Friend WithEvents tbOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents TabControl1 As MyTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGrid1 As MyDataGrid
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents sbpCount As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ResetList As System.Windows.Forms.MenuItem
    Friend WithEvents sbpHeartBeat As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuView As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The container Dispose releases; it is Private and not WithEvents, so no handler binds to it
    ''' and only this class can add to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents MenuEditFont As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDefault As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBlueBlue As System.Windows.Forms.MenuItem
    Friend WithEvents MenuRed As System.Windows.Forms.MenuItem
    Friend WithEvents MenuPurple As System.Windows.Forms.MenuItem
    Friend WithEvents MenuBlueGrey As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFilter As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFilterNameLike As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFilterAdvanced As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSmaster As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuReconnect As System.Windows.Forms.MenuItem
    Friend WithEvents MenusmPause As System.Windows.Forms.MenuItem
    Friend WithEvents MenuShowAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuShowMin As System.Windows.Forms.MenuItem
    Friend WithEvents MenuShowCommon As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuViewResetcw As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuView10Test As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuShowSet As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDeleteRow As System.Windows.Forms.MenuItem
    Friend WithEvents DataViewMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents sbpMsg As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbPause As System.Windows.Forms.ToolBarButton
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents nviewIcons As System.Windows.Forms.ImageList
    Friend WithEvents nViewData As nView.nView_xsd
    ''' <summary>
    ''' The text-column fields here skip 16 and 18; those two are declared in Form1's test-row
    ''' partial, so all of 1 to 18 exist as Form1 fields.
    ''' </summary>
    Friend WithEvents tsDefault As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn8 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn9 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn10 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn11 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn12 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn13 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn14 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn15 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn17 As System.Windows.Forms.DataGridTextBoxColumn
    ''' <summary>
    ''' The only bool column among the grid column fields; all the others are DataGridTextBoxColumn.
    ''' </summary>
    Friend WithEvents DataGridBoolColumn1 As System.Windows.Forms.DataGridBoolColumn

End Class
