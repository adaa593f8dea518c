''' <summary>
''' The detail window of one variable: shows the row's name, value, units, description and limits,
''' and sets the model value through the control. The step buttons change the value by the row's
''' SmallChange or LargeChange, taken as a percent of the value when ChangeInPct is set.
''' </summary>
Public Class nViewSet
    Inherits System.Windows.Forms.Form

    Private m_ax As MMI32axlib.MMI32AxControl
    Private m_dr As DataRow
    Private m_wndNum As Integer
    Friend lblValue As New Label, lblInfo As New Label, txtSet As New TextBox, btnSet As New Button

    Public Sub New(ByVal dModelTime As Double, ByVal ax As MMI32axlib.MMI32AxControl, ByVal dr As DataRow, ByVal wndNum As Integer)
        MyBase.New()
        m_ax = ax
        m_dr = dr
        m_wndNum = wndNum
        Me.Name = "nViewSet"
        Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        Me.ClientSize = New Size(260, 110)
        lblValue.SetBounds(4, 4, 252, 20)
        lblInfo.SetBounds(4, 26, 252, 30)
        txtSet.SetBounds(4, 60, 150, 20)
        btnSet.SetBounds(160, 59, 96, 22)
        btnSet.Text = "Set"
        AddHandler btnSet.Click, Sub() SetValue(txtSet.Text)
        Me.AcceptButton = btnSet
        Me.Controls.AddRange(New Control() {lblValue, lblInfo, txtSet, btnSet})
        Dim aSteps() As String = {"<<", "<", ">", ">>"}
        For i As Integer = 0 To 3
            Dim btn As New Button With {.Text = aSteps(i), .Tag = i}
            btn.SetBounds(4 + i * 64, 84, 60, 22)
            AddHandler btn.Click, AddressOf StepButton_Click
            Me.Controls.Add(btn)
        Next
        txtSet.Text = CStr(m_dr("LastSet"))
        lblInfo.Text = CStr(m_dr("Description")).Trim & vbCrLf & "Limits: " & CStr(m_dr("LowLimit")) & " to " & CStr(m_dr("HighLimit"))
        DoTimeUpdate(dModelTime)
    End Sub

    Public Sub SetSizeLoc(ByVal top As Long, ByVal left As Long, ByVal height As Long, ByVal width As Long)
        ' -1 means the window was never saved: it keeps its default place and size.
        If top < 0 Or left < 0 Then Return
        Me.StartPosition = FormStartPosition.Manual
        Me.SetBounds(CInt(left), CInt(top), CInt(width), CInt(height))
    End Sub

    Public Sub DoTimeUpdate(ByVal dModelTime As Double)
        If m_dr.RowState = DataRowState.Detached Or m_dr.RowState = DataRowState.Deleted Then Return
        Me.Text = CStr(m_dr("Name")) & " @ " & dModelTime.ToString
        lblValue.Text = CStr(m_dr("LastValue")) & " " & CStr(m_dr("Units")).Trim
    End Sub

    Public Sub SetValue(ByVal szVal As String)
        szVal = szVal.Trim
        If szVal = "" Then Return
        If IsNumeric(szVal) Then
            m_ax.SetModelVal(CStr(m_dr("Name")), CDbl(szVal))
        Else
            m_ax.SetModelVal(CStr(m_dr("Name")), szVal)
        End If
        m_dr("LastSet") = szVal
        txtSet.Text = szVal
    End Sub

    Private Sub StepButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim nStep As Integer = CInt(CType(sender, Button).Tag)
        Dim aValue As Object = m_ax.GetModelVal(CStr(m_dr("Name")))
        If IsNothing(aValue) OrElse Not IsNumeric(aValue) Then Return
        Dim dValue As Double = CDbl(aValue)
        Dim dChange As Double = CDbl(IIf(nStep = 0 Or nStep = 3, m_dr("LargeChange"), m_dr("SmallChange")))
        If CBool(m_dr("ChangeInPct")) Then dChange = Math.Abs(dValue) * dChange / 100
        If nStep < 2 Then dChange = -dChange
        SetValue((dValue + dChange).ToString)
    End Sub

    Private Sub nViewSet_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Saved in the order Form1.ShowSetDlg reads it back: top, left, height, width.
        Dim fMain As Form1 = TryCast(Me.Owner, Form1)
        If fMain IsNot Nothing Then fMain.SetWindowClosed(m_wndNum, Me.Top, Me.Left, Me.Height, Me.Width)
    End Sub
End Class
