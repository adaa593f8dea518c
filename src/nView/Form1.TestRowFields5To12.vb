' Declares, as part of the main form, the controls for test rows 5 through 12, each row built from
' a button, an editable name box, a value label and an editable set box. Because every field is
' declared WithEvents, handlers elsewhere in the class can attach to these controls with Handles
' clauses. The fields only declare the controls and stay Nothing until something assigns them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.Odbc

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' The rows are listed downward from 12 to 5, and each row starts with its name box and button.
	''' </summary>
	Friend WithEvents n10TestName12 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestBtn12 As System.Windows.Forms.Button
	''' <summary>
	''' From row 11 down, each row has four controls that share one number suffix: its set box,
	''' value label, name box and button.
	''' </summary>
	Friend WithEvents n10TestSet11 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestValue11 As System.Windows.Forms.Label
	Friend WithEvents n10TestName11 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestBtn11 As System.Windows.Forms.Button
	Friend WithEvents n10TestSet10 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestValue10 As System.Windows.Forms.Label
	Friend WithEvents n10TestName10 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestBtn10 As System.Windows.Forms.Button
	Friend WithEvents n10TestSet9 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestValue9 As System.Windows.Forms.Label
	Friend WithEvents n10TestName9 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestBtn9 As System.Windows.Forms.Button
	Friend WithEvents n10TestSet8 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestValue8 As System.Windows.Forms.Label
	Friend WithEvents n10TestName8 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestBtn8 As System.Windows.Forms.Button
	Friend WithEvents n10TestSet7 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestValue7 As System.Windows.Forms.Label
	Friend WithEvents n10TestName7 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestBtn7 As System.Windows.Forms.Button
	Friend WithEvents n10TestSet6 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestValue6 As System.Windows.Forms.Label
	Friend WithEvents n10TestName6 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestBtn6 As System.Windows.Forms.Button
	Friend WithEvents n10TestSet5 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestValue5 As System.Windows.Forms.Label
	Friend WithEvents n10TestName5 As System.Windows.Forms.TextBox
	Friend WithEvents n10TestBtn5 As System.Windows.Forms.Button
#End Region 
End Class
