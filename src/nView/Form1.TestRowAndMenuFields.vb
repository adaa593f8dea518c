' Declares, as part of the Form1 partial class, the controls behind a block of numbered test rows
' and several context menus, menu items, grid columns and a save dialog. Only fields are declared
' here; creating, placing and wiring these controls happens elsewhere in the class. Because each
' field is WithEvents, any method in Form1 with a Handles clause naming one of them receives that
' control's events, and the handler is detached or reattached when the field is reassigned.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports VB = Microsoft.VisualBasic
Imports MMI32axlib
Imports Microsoft.Win32.Registry
Imports MMI32DataControl
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports System.Security
Imports System.ComponentModel
Imports System.Data.Common

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Rows are numbered 0 through 4, and each index has four parts: a Set TextBox, a Value Label,
    ''' a Name TextBox and a Button. Rows 0 and 1 are declared in mixed order, so search by name
    ''' rather than by position.
    ''' </summary>
    Friend WithEvents n10TestSet4 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestValue4 As System.Windows.Forms.Label
    Friend WithEvents n10TestName4 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestBtn4 As System.Windows.Forms.Button
    Friend WithEvents n10TestSet3 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestValue3 As System.Windows.Forms.Label
    Friend WithEvents n10TestName3 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestBtn3 As System.Windows.Forms.Button
    Friend WithEvents n10TestSet2 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestValue2 As System.Windows.Forms.Label
    Friend WithEvents n10TestName2 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestBtn2 As System.Windows.Forms.Button
    Friend WithEvents n10TestSet1 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet0 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestValue1 As System.Windows.Forms.Label
    Friend WithEvents n10TestName0 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName1 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestValue0 As System.Windows.Forms.Label
    Friend WithEvents n10TestBtn1 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn0 As System.Windows.Forms.Button
    Friend WithEvents GridPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Despite its name, this field is a ContextMenu, not a tab control.
    ''' </summary>
    Friend WithEvents mTabControl As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuAddTab As System.Windows.Forms.MenuItem
    Friend WithEvents TenTestMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents Clear10Test As System.Windows.Forms.MenuItem
    Friend WithEvents m10ShowDetail As System.Windows.Forms.MenuItem
    Friend WithEvents ctmRename As System.Windows.Forms.MenuItem
    Friend WithEvents MRU1 As System.Windows.Forms.MenuItem
    Friend WithEvents MRU2 As System.Windows.Forms.MenuItem
    Friend WithEvents MRU3 As System.Windows.Forms.MenuItem
    Friend WithEvents MRU4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MoveTab2End As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Legacy DataGrid column styles, kept with their numbered names.
    ''' </summary>
    Friend WithEvents DataGridTextBoxColumn16 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn18 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents ExpCmdFile As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Save dialog declared next to the ExpCmdFile menu item.
    ''' </summary>
    Friend WithEvents dlgExportCmdFile As System.Windows.Forms.SaveFileDialog
#End Region

End Class
