' Declares, as part of the Form1 window class, a set of text box, button and label fields that the
' rest of the class can reach by name. Each field is declared WithEvents, so any Handles clause in
' Form1 binds to whichever control that field currently holds. Friend access also lets other code
' in the same assembly reach these fields.
Imports System.IO.File
Imports System.Math
Imports System.Net.Mail
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Twelve text boxes, numbered 24 through 35. Each field is Nothing until a TextBox instance is
    ''' assigned to it, so reading its properties before then throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents n10TestName24 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName25 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName26 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName27 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName28 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName29 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName30 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName31 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName32 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName33 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName34 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName35 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Twenty-three buttons, numbered 13 through 35. Assigning a new Button to one of these fields
    ''' detaches Handles-based handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents n10TestBtn13 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn14 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn15 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn16 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn17 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn18 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn19 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn20 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn21 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn22 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn23 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn24 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn25 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn26 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn27 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn28 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn29 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn30 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn31 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn32 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn33 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn34 As System.Windows.Forms.Button
    Friend WithEvents n10TestBtn35 As System.Windows.Forms.Button
    ''' <summary>
    ''' A lone text box and a label, both ending in 12. They follow the same WithEvents and
    ''' Nothing-until-assigned rules as the groups above.
    ''' </summary>
    Friend WithEvents n10TestSet12 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestValue12 As System.Windows.Forms.Label

End Class
