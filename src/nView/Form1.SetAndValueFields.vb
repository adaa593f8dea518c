' Declares 23 text boxes, numbered 13 to 35, and 7 labels, numbered 13 to 19, as Friend fields of
' the form, so any code in the same assembly can reach them; this Partial part merges with the
' other Form1 declarations into one class derived from Form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets a Form1 method handle this box's events through a Handles clause, and
    ''' reassigning the field moves those handlers to the new control; until a control is assigned,
    ''' the field is Nothing.
    ''' </summary>
    Friend WithEvents n10TestSet13 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet14 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet15 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet16 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet17 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet18 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet19 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet20 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet21 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet22 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet23 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet24 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet25 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet26 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet27 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet28 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet29 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet30 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet31 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet32 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet33 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet34 As System.Windows.Forms.TextBox
    Friend WithEvents n10TestSet35 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Labels follow the same WithEvents rule but stop at 19, so text boxes numbered 20 to 35 have
    ''' no label field with the same number.
    ''' </summary>
    Friend WithEvents n10TestValue13 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue14 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue15 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue16 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue17 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue18 As System.Windows.Forms.Label
    Friend WithEvents n10TestValue19 As System.Windows.Forms.Label
End Class
