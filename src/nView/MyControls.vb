Option Strict On
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.ComponentModel.Com2Interop

Partial Public Class MyDataGrid
    Inherits DataGrid

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>
    ''' Ctrl+V on the name column writes successive clipboard lines into the Name field of this row
    ''' and the rows below. The key is then always passed to the base grid as well.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Only plain Ctrl is accepted here, so Ctrl+Shift+V skips the fill.
        If ModifierKeys = Keys.Control AndAlso keyData = (Keys.V Or Keys.Control) Then
            'paste command is pressed. we'll auto-fill the column clipboard data. If its a name set of data... 
            Dim curRow As Integer = Me.CurrentCell.RowNumber
            With CurrentCell
                If .ColumnNumber = 0 Then
                    'this cell is the name cell.
                    Dim thisRow As DataRow = Form1.GetRowFromIndex(curRow)
                    Dim ClipText() As String = Split(Clipboard.GetText, vbCrLf)
                    Dim nTexts As Integer = ClipText.Length 'There is always one element more than "vbcrlf" pairs in the string
                    Dim nTextsIndex As Integer = 0
                    ' Filling stops at the last row or when the lines run out, whichever comes
                    ' first.
                    For i As Integer = curRow To Form1.GetNumberOfRows - 1
                        Dim nextRow As DataRow = Form1.GetRowFromIndex(i)
                        If nTextsIndex >= nTexts Then
                            Exit For
                        Else
                            ' A blank line, such as the extra entry after a trailing line break,
                            ' leaves that row's name as it was.
                            If ClipText(nTextsIndex) <> "" Then nextRow("Name") = ClipText(nTextsIndex)
                            nTextsIndex += 1
                        End If
                    Next
                End If
            End With
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

End Class

Partial Public Class MyTabControl
    Inherits TabControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Swaps the dragged tab with the tab under the cursor as it moves.
    ''' </summary>
    Private Sub MyTabControl_DragOver(ByVal sender As Object, _
             ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragOver
        Dim tbCntrl As TabControl = CType(sender, TabControl)
        Dim tb2drag As TabPage = CType(e.Data.GetData("System.Windows.Forms.TabPage"), TabPage)
        If tb2drag Is Nothing Then Return

        tb2drag = CType(e.Data.GetData("System.Windows.Forms.TabPage"), TabPage)
        Dim currTabIndex As Integer = tbCntrl.TabPages.IndexOf(tb2drag)

        Dim hoverTabIndex As Integer = getHoverTabIndex(tbCntrl)

        If hoverTabIndex < 0 Then
            e.Effect = DragDropEffects.None
            Return
        End If

        Dim hoverTabPage As TabPage = tbCntrl.TabPages(hoverTabIndex)

        e.Effect = DragDropEffects.Move

        ' Tabs are matched by caption, so two tabs with the same text never swap.
        If tb2drag.Text = hoverTabPage.Text Then Return

        Dim dragTabRect = tbCntrl.GetTabRect(currTabIndex)
        Dim hoverTabRect = tbCntrl.GetTabRect(hoverTabIndex)

        ' When the hovered tab is wider, the swap waits until the dragged tab would land under the
        ' cursor, so it does not swap straight back. Example: hovered X=200, width 100, dragged
        ' width 60: moving right swaps past 240, moving left swaps below 260.
        If dragTabRect.Width < hoverTabRect.Width Then
            Dim pointT = tbCntrl.PointToScreen(Point.Empty)
            If currTabIndex < hoverTabIndex Then
                If e.X - pointT.X > (hoverTabRect.X + hoverTabRect.Width - dragTabRect.Width) Then
                    swapTabPages(tbCntrl, tb2drag, hoverTabPage)
                End If
                ' swap
            ElseIf currTabIndex > hoverTabIndex Then
                If e.X - pointT.X < (hoverTabRect.X + dragTabRect.Width) Then
                    swapTabPages(tbCntrl, tb2drag, hoverTabPage)
                End If
                ' swap
            End If
        Else
            swapTabPages(tbCntrl, tb2drag, hoverTabPage)
            tbCntrl.SelectedIndex = tbCntrl.TabPages.IndexOf(tb2drag)
        End If
    End Sub
    Private Sub MyTabControl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        Dim tbCntrl As TabControl = CType(sender, TabControl)
        Dim hoverTabIndex As Integer = getHoverTabIndex(tbCntrl)
        If hoverTabIndex >= 0 Then
            ' Tag remembers the tab under the press for MouseMove. A press away from the tabs
            ' clears it, so no drag starts.
            tbCntrl.Tag = tbCntrl.TabPages(hoverTabIndex)
        Else
            tbCntrl.Tag = Nothing
        End If
    End Sub
    Private Sub MyTabControl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim tbCntrl As TabControl = CType(sender, TabControl)
        If Not (e.Button = Windows.Forms.MouseButtons.Left) Or tbCntrl.Tag Is Nothing Then Return
        Dim tbPage As TabPage = CType(tbCntrl.Tag, TabPage)
        Dim currTabIndex As Integer = tbCntrl.TabPages.IndexOf(tbPage)
        ' Reordering happens in DragOver while this call runs.
        tbCntrl.DoDragDrop(tbPage, DragDropEffects.All)
    End Sub
    ''' <summary>
    ''' Uses the current cursor position; returns -1 when it is over no tab header.
    ''' </summary>
    Private Function getHoverTabIndex(ByRef tc As TabControl) As Integer
        For i As Integer = 0 To tc.TabPages.Count - 1
            If tc.GetTabRect(i).Contains(tc.PointToClient(Cursor.Position)) Then
                Return i
            End If
        Next
        Return -1
    End Function
    Private Sub swapTabPages(ByRef tc As TabControl, ByRef src As TabPage, ByRef dst As TabPage)
        ' Both positions are read before either assignment, because each assignment changes the
        ' collection.
        Dim srcIndex As Integer = tc.TabPages.IndexOf(src)
        Dim dstIndex As Integer = tc.TabPages.IndexOf(dst)
        tc.TabPages(dstIndex) = src
        tc.TabPages(srcIndex) = dst
    End Sub
End Class
