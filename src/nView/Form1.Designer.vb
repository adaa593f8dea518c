Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    Friend WithEvents n10TestValue20 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue21 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue22 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue23 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue24 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue25 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue26 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue27 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue28 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue29 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue30 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue31 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue32 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue33 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue34 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue35 As System.Windows.Forms.Label
    Friend WithEvents n10TestName13 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName14 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName15 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName16 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName17 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName18 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName19 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName20 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName21 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName22 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestName23 As System.Windows.Forms.TextBox

#End Region
End Class
