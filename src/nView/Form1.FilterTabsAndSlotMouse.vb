' Handles the form's system tabs, which filter the grid, and the mouse behaviour of a panel of
' numbered slots, each with name, value and set controls. Selecting, adding or renaming a tab all
' end in SetFilter, which limits DataView1 to rows whose System column matches the tab text. When
' bView10Test is set, they then rebuild the slot view with Int10TestView. Hovering a value label
' stores its slot in n10TestRow through Enable10Detail, which also enables or disables
' m10ShowDetail, and m10ShowDetail_Click later reads that slot back. Dragging uses the shared
' bDoDrag flag: a mouse-down on a Label arms it, and the next mouse-move starts a single text copy
' drag and disarms it.
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '/******************************************************************************

    Private Sub n10TestSetX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet13.KeyPress, n10TestSet14.KeyPress, n10TestSet15.KeyPress, n10TestSet16.KeyPress, n10TestSet17.KeyPress, n10TestSet18.KeyPress, n10TestSet19.KeyPress, n10TestSet20.KeyPress, n10TestSet21.KeyPress, n10TestSet22.KeyPress, n10TestSet23.KeyPress, n10TestSet24.KeyPress, n10TestSet25.KeyPress, n10TestSet26.KeyPress, n10TestSet27.KeyPress, n10TestSet28.KeyPress, n10TestSet29.KeyPress, n10TestSet30.KeyPress, n10TestSet31.KeyPress, n10TestSet32.KeyPress, n10TestSet33.KeyPress, n10TestSet34.KeyPress, n10TestSet35.KeyPress, n10TestSet12.KeyPress
        ' Shared KeyPress handler for set boxes 12 through 35. It pairs the box that raised the
        ' event with the button of the same number before passing the key on. Any exception,
        ' including a bad cast of sender or Tag, is caught here and shown as a message box, so the
        ' key event is not forwarded.
        Try
            Dim txt As TextBox = CType(sender, TextBox)
            Dim btn As Button = Nothing

            ' The Tag must hold the slot number. A value that CInt cannot convert throws and goes
            ' to the Catch.
            Dim index As Integer = CInt(txt.Tag)

            ' Pairing is by number, so Tag 20 selects n10TestBtn20. A Tag outside 12 to 35 matches
            ' no Case, leaves btn as Nothing, and still reaches DoSetKeyPress.
            Select Case index
                Case 12
                    btn = Me.n10TestBtn12
                Case 13
                    btn = Me.n10TestBtn13
                Case 14
                    btn = Me.n10TestBtn14
                Case 15
                    btn = Me.n10TestBtn15
                Case 16
                    btn = Me.n10TestBtn16
                Case 17
                    btn = Me.n10TestBtn17
                Case 18
                    btn = Me.n10TestBtn18
                Case 19
                    btn = Me.n10TestBtn19
                Case 20
                    btn = Me.n10TestBtn20
                Case 21
                    btn = Me.n10TestBtn21
                Case 22
                    btn = Me.n10TestBtn22
                Case 23
                    btn = Me.n10TestBtn23
                Case 24
                    btn = Me.n10TestBtn24
                Case 25
                    btn = Me.n10TestBtn25
                Case 26
                    btn = Me.n10TestBtn26
                Case 27
                    btn = Me.n10TestBtn27
                Case 28
                    btn = Me.n10TestBtn28
                Case 29
                    btn = Me.n10TestBtn29
                Case 30
                    btn = Me.n10TestBtn30
                Case 31
                    btn = Me.n10TestBtn31
                Case 32
                    btn = Me.n10TestBtn32
                Case 33
                    btn = Me.n10TestBtn33
                Case 34
                    btn = Me.n10TestBtn34
                Case 35
                    btn = Me.n10TestBtn35
            End Select
            ' The text box, its paired button and the original event args are passed on together,
            ' so the shared key handling can act on the matching pair.
            DoSetKeyPress(txt, btn, e)
        Catch ex As System.Exception
            MessageBox.Show("Failed to set value: " + ex.Message)
        End Try
    End Sub

    '/******************************************************************************
    Private Sub SetFilter(ByVal szSystem As String, Optional ByVal szFilter As String = "")
        ' NAME is declared but not read in the lines shown.
        Const NAME As String = "SetFilter"
        ' Any run-time error in the body jumps to Err_Handler, which falls back to filtering by
        ' system alone.
        On Error GoTo Err_Handler
        Dim szNewFilter As String

        ' Both inputs are trimmed. szCurSys is form-level state; ctmRename_Click reads it as the
        ' current tab's name.
        szFilter = szFilter.Trim
        szCurSys = szSystem.Trim
        ' Single quotes are doubled so a name like O'HARE cannot end the quoted literal early. It
        ' becomes System ='O''HARE' in the filter expression.
        Dim szSysQuoted As String = szCurSys.Replace("'", "''")
        ' Clearing Sort removes any column ordering left over before the new filter applies.
        DataView1.Sort = ""

        ' An empty extra filter gives the plain system match. For example, "PUMP" gives System
        ' ='PUMP'.
        If szFilter = "" Then
            szNewFilter = "System ='" & szSysQuoted & "'"
        Else
            ' The extra filter is appended as written, so it must be a valid DataView expression.
            ' For example, "PUMP" with "Value > 3" gives System ='PUMP' AND Value > 3. An invalid
            ' expression throws when RowFilter is assigned, which triggers the fallback.
            szNewFilter = "System ='" & szSysQuoted & "' AND " & szFilter
        End If
        DataView1.RowFilter = szNewFilter
        ' The status panel echoes the filter actually in force, so the user can see which rows are
        ' shown.
        sbpMsg.Text = DataView1.RowFilter
        ' Moves the grid cursor back to the first row so a position from the previous system's
        ' rows is not kept.
        DataGrid1.CurrentRowIndex = 0
        Exit Sub
' Fallback path: beep, report the expression that failed, then reset the view to the system-only
' filter so the tab still shows its rows.
Err_Handler:
        Beep()
        sbpMsg.Text = "Filter err:  " & szNewFilter
        ' This reset runs outside the error trap's normal path, so an error raised here goes back
        ' to the caller.
        DataView1.RowFilter = "System ='" & szSysQuoted & "'"
    End Sub
    '/******************************************************************************
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Fires whenever a different tab becomes current, including when MenuAddTab_Click selects
        ' a new page.
        Dim nIndex As Integer
        Dim szSelectedTab As String

        nIndex = TabControl1.SelectedIndex

        ' The tab caption is the system name used for filtering, so each tab shows only its own
        ' rows.
        szSelectedTab = TabControl1.TabPages.Item(nIndex).Text

        SetFilter(szSelectedTab)

        ' The slot view is rebuilt for the newly selected system only when it is currently in use.
        If bView10Test Then
            Int10TestView()
        End If

    End Sub
    '/******************************************************************************
    Private Sub StatusBar1_PanelClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles StatusBar1.PanelClick
        ' Clicking any panel of the status bar puts the current filter text back, for example
        ' after an error message replaced it.
        sbpMsg.Text = DataView1.RowFilter
    End Sub
    '/******************************************************************************
    Private Sub MenuAddTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAddTab.Click
        Dim newPage As New TabPage
        Dim def_name As String
        Dim new_name As String

        ' Str adds a leading space for positive numbers, which Trim removes. With 3 tabs, Str(4)
        ' is " 4", so the default name is "TAB4".
        def_name = "TAB" & Str(TabControl1.TabPages.Count + 1).Trim
        ' The name is trimmed and upper-cased. Cancelling the InputBox returns an empty string,
        ' which the next check treats as abort.
        new_name = InputBox("Enter Name for new system tab", "Add System Tab", def_name).Trim.ToUpper
        If new_name = "" Then
            Exit Sub
        End If
        ' A name already used by another system is refused before any tab is created, so tab
        ' captions stay distinct.
        If IsSystemDuplicate(new_name, True) Then
            Beep()
            MsgBox("Can't add duplicate system tab name")
            Exit Sub
        End If
        ' Tab names added here are stored upper-case, while renamed tabs keep the case the user
        ' typed.
        newPage.Text = new_name
        TabControl1.TabPages.Add(newPage)
        ' Selecting the new page normally raises SelectedIndexChanged, which filters by the same
        ' caption. The explicit SetFilter below therefore produces the same filter.
        TabControl1.SelectedTab = newPage
        SetFilter(new_name)
        If bView10Test Then
            Int10TestView()
        End If

    End Sub

    '/******************************************************************************
    Private Sub Clear10Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear10Test.Click
        ' Resets every slot, 0 through 35, to a single-space value and rebuilds its Last10 cache
        ' entry from the same row.
        Dim dRow As DataRow
        Dim i As Integer

        ' The upper bound 35 makes 36 slots, matching the highest numbered controls in this form.
        For i = 0 To 35
            dRow = GetRowFromIndex(i)
            ' Each slot's row is passed to Change10TestVar with a single-space value before its
            ' cache entry is refreshed.
            Change10TestVar(dRow, " ")

            ' CStr on a DBNull column value throws. Nothing here catches that, so Name, LastValue,
            ' LastSet, Units and Description must be non-null, or the loop stops partway through.
            Last10(i).szName = CStr(dRow("Name"))
            Last10(i).szValue = CStr(dRow("LastValue"))
            Last10(i).szLastSet = CStr(dRow("LastSet"))
            Last10(i).szUnits = CStr(dRow("Units"))
            ' bIsString is reset to False for every slot, whatever the row contains.
            Last10(i).bIsString = False
            Last10(i).szDescription = CStr(dRow("Description"))

            ' Stores the slot position in the row, so row i is tagged with idTenTest = i.
            dRow("idTenTest") = i

        Next i
        ' Update10Test is called once, after all 36 rows are updated, not once per slot.
        Update10Test(True)
    End Sub

    '/******************************************************************************
    Private Sub n10TestValue0_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue0.MouseEnter
        ' Slots 0 through 11 have their own handlers that pass a fixed index. Slots 12 through 35
        ' share one handler that reads the index from Tag.
        Enable10Detail(0)
    End Sub
    Private Sub n10TestValue1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue1.MouseEnter
        Enable10Detail(1)
    End Sub
    Private Sub n10TestValue2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue2.MouseEnter
        Enable10Detail(2)
    End Sub
    Private Sub n10TestValue3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue3.MouseEnter
        Enable10Detail(3)
    End Sub
    Private Sub n10TestValue4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue4.MouseEnter
        Enable10Detail(4)
    End Sub
    Private Sub n10TestValue5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue5.MouseEnter
        Enable10Detail(5)
    End Sub
    Private Sub n10TestValue6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue6.MouseEnter
        Enable10Detail(6)
    End Sub
    Private Sub n10TestValue7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue7.MouseEnter
        Enable10Detail(7)
    End Sub
    Private Sub n10TestValue8_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue8.MouseEnter
        Enable10Detail(8)
    End Sub
    Private Sub n10TestValue9_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue9.MouseEnter
        Enable10Detail(9)
    End Sub
    Private Sub n10TestValue10_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue10.MouseEnter
        Enable10Detail(10)
    End Sub
    Private Sub n10TestValue11_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue11.MouseEnter
        Enable10Detail(11)
    End Sub
    Private Sub n10TestValueX_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles n10TestValue12.MouseEnter, n10TestValue13.MouseEnter, n10TestValue14.MouseEnter, n10TestValue15.MouseEnter, n10TestValue16.MouseEnter, n10TestValue17.MouseEnter, n10TestValue18.MouseEnter, n10TestValue19.MouseEnter, n10TestValue20.MouseEnter, n10TestValue21.MouseEnter, n10TestValue22.MouseEnter, n10TestValue23.MouseEnter, n10TestValue24.MouseEnter, n10TestValue25.MouseEnter, n10TestValue26.MouseEnter, n10TestValue27.MouseEnter, n10TestValue28.MouseEnter, n10TestValue29.MouseEnter, n10TestValue30.MouseEnter, n10TestValue31.MouseEnter, n10TestValue32.MouseEnter, n10TestValue33.MouseEnter, n10TestValue34.MouseEnter, n10TestValue35.MouseEnter

        Try
            Dim l As Label = CType(sender, Label)
            Dim index As Integer

            ' sender.Tag is read late-bound. A Tag that cannot convert to Integer throws, and the
            ' Catch shows a message box instead of changing the hovered slot.
            index = CType(sender.Tag, Integer)
            Enable10Detail(index)
        Catch ex As System.Exception
            MessageBox.Show("Failed to set value: " + ex.Message)
        End Try
    End Sub
    '/******************************************************************************
    Public Sub Enable10Detail(ByVal nRow As Integer)
        ' n10TestRow is the slot last hovered, and a negative value means no slot. The enabled
        ' state of m10ShowDetail always follows it: 5 enables the menu, and -1 disables it.
        n10TestRow = nRow
        If n10TestRow >= 0 Then
            m10ShowDetail.Enabled = True
        Else
            m10ShowDetail.Enabled = False
        End If
    End Sub

    Private Sub TenTestTitle_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TenTestTitle.MouseEnter
        ' Hovering the title clears the hovered slot, so the detail command cannot act on a slot
        ' the pointer has already left.
        Enable10Detail(-1)
    End Sub

    '/******************************************************************************
    Private Sub Panel10Test_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel10Test.MouseMove
        ' The panel's MouseMove fires only over its exposed background, not over child controls.
        ' Moving into a gap between labels therefore clears the hovered slot.
        Enable10Detail(-1)
    End Sub
    '/******************************************************************************
    Private Sub m10ShowDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m10ShowDetail.Click
        Dim dr As DataRow

        ' Guard for when no slot is hovered. It beeps instead of opening the dialog.
        If n10TestRow < 0 Then
            Beep()
            Exit Sub
        End If

        ' GetRowFromIndex may return Nothing for a slot. The method then returns without showing
        ' anything.
        dr = GetRowFromIndex(n10TestRow)
        If IsNothing(dr) Then
            Exit Sub
        End If
        ShowSetDlg(dr)

    End Sub
    '/******************************************************************************
    Private Sub ctmRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmRename.Click
        ' Renames the current tab, updates the stored system name lists, and rewrites the System
        ' column of matching rows. It then re-filters, because the old filter no longer matches
        ' any rows.
        Dim bRetry As Boolean = True
        Dim szMsg As String
        Dim nRow As Integer
        Dim ds1row As DataRow
        Dim mbRes As MsgBoxResult
        Dim szOldInput As String
        Dim szOldName As String
        Dim szNewName As String
        Dim szRowSys As String


        ' szCurSys was set by the most recent SetFilter call. It is both the default text in the
        ' prompt and the name being replaced.
        szOldInput = szCurSys

        ' The loop re-prompts only while the user picks Retry after a duplicate. An empty entry or
        ' Cancel leaves without changing anything.
        Do While bRetry
            szMsg = "Enter new name for current tab"
            szNewName = InputBox(szMsg, "Rename Current Tab", szOldInput).Trim
            If szNewName = "" Then
                Exit Sub
            End If
            bRetry = False
            ' The comparison ignores case, so changing "pump" to "PUMP" skips the duplicate check
            ' and is always accepted.
            If szNewName.ToLower <> szOldInput.ToLower Then
                ' possible duplicate name
                If IsSystemDuplicate(szNewName, False) Then
                    Beep()
                    szMsg = "System name entered is not unique."
                    ' The two style flags are added and cast back to MsgBoxStyle to get Retry and
                    ' Cancel buttons with an exclamation icon.
                    mbRes = MsgBox(szMsg, CType(MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, MsgBoxStyle), "System Tab Name Error")
                    If MsgBoxResult.Retry = mbRes Then
                        bRetry = True
                    Else
                        Exit Sub
                    End If
                End If
            End If
        Loop
        ' The caption keeps the case the user typed.
        TabControl1.SelectedTab.Text = szNewName

        ' The old name is upper-cased so it can be compared against the upper-case list and the
        ' normalised row values.
        szOldName = szOldInput.Trim.ToUpper

        ' szSystems and szSystemsUC are parallel lists indexed from 1 to nNumSystems. Only the
        ' first match is renamed, and both the typed-case and upper-case entries are updated
        ' together.
        For nRow = 1 To nNumSystems
            If szSystemsUC(nRow) = szOldName Then
                szSystems(nRow) = szNewName
                szSystemsUC(nRow) = szNewName.ToUpper
                Exit For
            End If
        Next nRow

        ' Every row of vTable1 is scanned regardless of the current filter. Stored values are
        ' trimmed and upper-cased before comparing, so a row holding "Pump " matches the old name
        ' PUMP.
        For nRow = 0 To nViewData.vTable1.Rows.Count - 1
            ds1row = nViewData.vTable1.Rows(nRow)
            If Not IsNothing(ds1row) Then
                szRowSys = CStr(ds1row("System"))
                szRowSys = szRowSys.Trim.ToUpper
                If szRowSys = szOldName Then
                    ' Matching rows get the new name exactly as typed, so they match the filter
                    ' SetFilter builds from szNewName.
                    ds1row("System") = szNewName
                End If
            End If
        Next nRow

        ' Re-filtering is needed because the previous filter still names the old system, which no
        ' row now contains.
        SetFilter(szNewName)
        If bView10Test Then
            Int10TestView()
        End If
    End Sub


    ''' <summary>
    ''' Starts one drag from the grid cell under the pointer when bDoDrag has been armed. The flag
    ''' is cleared first, so later moves during the same press do nothing.
    ''' </summary>
    Private Sub DataGrid1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseMove
        Dim dRow As DataRow
        Dim nCol As Integer
        Dim szCol As String

        ' drag just once when needed
        If Not bDoDrag Then Exit Sub
        bDoDrag = False

        ' GetHitTestRow returns Nothing when the pointer is not over a data row, and then no drag
        ' starts.
        dRow = GetHitTestRow()
        If IsNothing(dRow) Then
            Exit Sub
        End If
        nCol = GetHitTestCol()
        ' The column position is turned into its bound MappingName through the first table style,
        ' so the dragged value comes from the data column, not the display order. A TableStyles(0)
        ' entry is required.
        szCol = DataGrid1.TableStyles(0).GridColumnStyles.Item(nCol).MappingName

        ' Drags the row's current-version value as a copy. DoDragDrop returns only after the drop
        ' finishes or is cancelled.
        DataGrid1.DoDragDrop(dRow.Item(szCol, DataRowVersion.Current), DragDropEffects.Copy)
    End Sub

    ''' <summary>
    ''' Only Label controls arm a drag. The set boxes are TextBoxes, so a press in one always
    ''' disarms it and normal text editing is not interrupted.
    ''' </summary>
    Public Sub n10TestMouseDown(ByRef c As Control)
        If TypeOf c Is Label Then
            bDoDrag = True
        Else
            bDoDrag = False
        End If
    End Sub
    ''' <summary>
    ''' The first mouse-move after an armed press drags the control's text as a copy. The flag is
    ''' cleared after DoDragDrop returns, so one press yields at most one drag.
    ''' </summary>
    Public Sub n10testMouseMove(ByRef c As Control)
        Dim s As String

        If Not bDoDrag = True Then
            Exit Sub
        End If

        s = c.Text
        c.DoDragDrop(s, DragDropEffects.Copy)
        bDoDrag = False
    End Sub

    ''' <summary>
    ''' Targets accept a drop only if the data can be supplied as text. Passing True lets
    ''' convertible formats count too, and anything else shows the no-drop cursor.
    ''' </summary>
    Public Sub n10TestDragEnter(ByRef c As Control, ByRef e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.Text, True) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The dropped text replaces the target's Text after trimming, so " 12.5 " arrives as "12.5".
    ''' Nothing else is validated here.
    ''' </summary>
    Public Sub n10TestDragDrop(ByRef c As Control, ByRef e As System.Windows.Forms.DragEventArgs)
        Dim s As String
        s = CStr(e.Data.GetData(DataFormats.Text, True))
        c.Text = s.Trim
    End Sub

    Private Sub n10TestName0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName0.MouseDown
        ' Name, value and set controls all route MouseDown through n10TestMouseDown. Whether a
        ' press arms a drag therefore depends only on the control's type.
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName1.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName2.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName3.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName4.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName5.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName6.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName7.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName8.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName9.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName10.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestName11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName11.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestNameX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestName12.MouseDown, n10TestName13.MouseDown, n10TestName14.MouseDown, n10TestName15.MouseDown, n10TestName16.MouseDown, n10TestName17.MouseDown, n10TestName18.MouseDown, n10TestName19.MouseDown, n10TestName20.MouseDown, n10TestName21.MouseDown, n10TestName22.MouseDown, n10TestName23.MouseDown, n10TestName24.MouseDown, n10TestName25.MouseDown, n10TestName26.MouseDown, n10TestName27.MouseDown, n10TestName28.MouseDown, n10TestName29.MouseDown, n10TestName30.MouseDown, n10TestName31.MouseDown, n10TestName32.MouseDown, n10TestName33.MouseDown, n10TestName34.MouseDown, n10TestName35.MouseDown
        ' Shared handler for name controls 12 through 35. It does the same as the individual
        ' handlers above.
        n10TestMouseDown(CType(sender, Control))
    End Sub

    Private Sub n10TestValue0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue0.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue1.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue2.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue3.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue4.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue5.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue6.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue7.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue8.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue9.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue10.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValue11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue11.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestValueX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue12.MouseDown, n10TestValue13.MouseDown, n10TestValue14.MouseDown, n10TestValue15.MouseDown, n10TestValue16.MouseDown, n10TestValue17.MouseDown, n10TestValue18.MouseDown, n10TestValue19.MouseDown, n10TestValue20.MouseDown, n10TestValue21.MouseDown, n10TestValue22.MouseDown, n10TestValue23.MouseDown, n10TestValue24.MouseDown, n10TestValue25.MouseDown, n10TestValue26.MouseDown, n10TestValue27.MouseDown, n10TestValue28.MouseDown, n10TestValue29.MouseDown, n10TestValue30.MouseDown, n10TestValue31.MouseDown, n10TestValue32.MouseDown, n10TestValue33.MouseDown, n10TestValue34.MouseDown, n10TestValue35.MouseDown
        ' Value labels 12 through 35 arm a drag the same way as slots 0 through 11.
        n10TestMouseDown(CType(sender, Control))
    End Sub

    Private Sub n10TestSet0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet0.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet1.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet2.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet3.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet4.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet5.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet6.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet7.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet8.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet9.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet10.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSet11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet11.MouseDown
        n10TestMouseDown(CType(sender, Control))
    End Sub
    Private Sub n10TestSetX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestSet13.MouseDown, n10TestSet14.MouseDown, n10TestSet15.MouseDown, n10TestSet16.MouseDown, n10TestSet17.MouseDown, n10TestSet18.MouseDown, n10TestSet19.MouseDown, n10TestSet20.MouseDown, n10TestSet21.MouseDown, n10TestSet22.MouseDown, n10TestSet23.MouseDown, n10TestSet24.MouseDown, n10TestSet25.MouseDown, n10TestSet26.MouseDown, n10TestSet27.MouseDown, n10TestSet28.MouseDown, n10TestSet29.MouseDown, n10TestSet30.MouseDown, n10TestSet31.MouseDown, n10TestSet32.MouseDown, n10TestSet33.MouseDown, n10TestSet34.MouseDown, n10TestSet35.MouseDown, n10TestSet12.MouseDown
        ' Set boxes 12 through 35 share this handler. Slot 12 is listed last but behaves the same
        ' as the others.
        n10TestMouseDown(CType(sender, Control))
    End Sub

    Private Sub n10TestValue0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue0.MouseMove
        ' Only the value controls are wired for MouseMove here, so an armed press starts a drag
        ' from them.
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue1.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue2.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue3.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue4.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue5.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue6.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue7.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue8.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue9_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue9.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue10_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue10.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValue11_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue11.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    ''' <summary>
    ''' Slot 12 has its own handler while 13 through 35 share one, and both paths call the same
    ''' routine.
    ''' </summary>
    Private Sub n10TestValue12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue12.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub
    Private Sub n10TestValueX_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles n10TestValue13.MouseMove, n10TestValue14.MouseMove, n10TestValue15.MouseMove, n10TestValue16.MouseMove, n10TestValue17.MouseMove, n10TestValue18.MouseMove, n10TestValue19.MouseMove, n10TestValue20.MouseMove, n10TestValue21.MouseMove, n10TestValue22.MouseMove, n10TestValue23.MouseMove, n10TestValue24.MouseMove, n10TestValue25.MouseMove, n10TestValue26.MouseMove, n10TestValue27.MouseMove, n10TestValue28.MouseMove, n10TestValue29.MouseMove, n10TestValue30.MouseMove, n10TestValue31.MouseMove, n10TestValue32.MouseMove, n10TestValue33.MouseMove, n10TestValue34.MouseMove, n10TestValue35.MouseMove
        n10testMouseMove(CType(sender, Control))
    End Sub

    Private Sub n10TestName0_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName0.DragEnter
        ' Name and set controls are wired for DragEnter, which decides whether the pointer shows a
        ' copy cursor over them.
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName1.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName2.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName3.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName4_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName4.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName5_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName5.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName6_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName6.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName7_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName7.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName8_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName8.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName9_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName9.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName10_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName10.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestName11_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName11.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestNameX_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName12.DragEnter, n10TestName13.DragEnter, n10TestName14.DragEnter, n10TestName15.DragEnter, n10TestName16.DragEnter, n10TestName17.DragEnter, n10TestName18.DragEnter, n10TestName19.DragEnter, n10TestName20.DragEnter, n10TestName21.DragEnter, n10TestName22.DragEnter, n10TestName23.DragEnter, n10TestName24.DragEnter, n10TestName25.DragEnter, n10TestName26.DragEnter, n10TestName27.DragEnter, n10TestName28.DragEnter, n10TestName29.DragEnter, n10TestName30.DragEnter, n10TestName31.DragEnter, n10TestName32.DragEnter, n10TestName33.DragEnter, n10TestName34.DragEnter, n10TestName35.DragEnter
        ' Shared DragEnter for name controls 12 through 35, with the same text-only rule.
        n10TestDragEnter(CType(sender, Control), e)
    End Sub

    Private Sub n10TestSet0_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet0.DragEnter
        ' The set boxes accept text drags by the same rule as the name controls.
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestSet1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet1.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub
    Private Sub n10TestSet2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet2.DragEnter
        n10TestDragEnter(CType(sender, Control), e)
    End Sub

End Class
