Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    Private Sub ShowSetDlg(ByVal dr As DataRow)
        Dim aSetDlg As nViewSet
        Dim wndNum As Integer, Left As Long, Top As Long, Height As Long, Width As Long
        If IsNothing(dr) Then Return
        If IsDBNull(dr("Name")) Then Return
        wndNum = GetNextSetWndNum()
        aSetDlg = New nViewSet(dModelTime, AxMMI32lib, dr, wndNum)
        ' The dialog is owned by this form so ClearData can find and close it. Its size and
        ' position come from nCfg, keyed by window number.
        AddOwnedForm(aSetDlg)
        nCfg.GetSetWndSizeLoc(wndNum, Top, Left, Height, Width)
        aSetDlg.SetSizeLoc(Top, Left, Height, Width)
        aSetDlg.Show()
    End Sub
    '********************************************************************
    ' ClearData
    ' - Clear out ALL the data...return to empty start
    '********************************************************************
    Private Sub ClearData()
        Dim f As System.Windows.Forms.Form, i As Integer
        ' Loading mode brackets the reset so the change handlers do not mark the data modified.
        SetLoading(True)

        ' Close all nViewSet forms
        For Each f In OwnedForms()
            ' Only owned forms named "nViewSet" are closed; other owned forms stay open.
            If f.Name = "nViewSet" Then f.Close()
        Next f

        abNextWindowNumber.Initialize()

        ' Delete list in databank...
        AxMMI32lib.DeleteList(False)

        ' Reset ALL default vars
        sbpCount.Text = "No Vars"
        ' Reset the database vTable1, but keep the ColTitles (and vTable2)
        nViewData.Clear()

        ' Set Initial/Reset System vars
        szSystems(1) = szcDefSys
        ' The systems array is used from index 1.
        szSystems(2) = szcModelSystem
        szSystems(3) = szcModelControlSys
        nNumSystems = 3
        szCurSys = szSystems(1)
        SetFilter(szCurSys)
        ' Keeps the trimmed upper-case copies in step with szSystems for matching.
        For i = 1 To nNumSystems : szSystemsUC(i) = szSystems(i).Trim.ToUpper : Next
        SetModified(False)
        SetLoading(False)
    End Sub

    ''' <summary>
    ''' Even rows take the grid's BackColor and odd rows its AlternatingBackColor, matching the grid
    ''' striping.
    ''' </summary>
    Public Sub Set10TestColors()
        Dim i As Integer
        Dim ControlColor As System.Drawing.Color
        Dim line2Color As System.Drawing.Color
        Dim LineColor As System.Drawing.Color
        Dim aFont As System.Drawing.Font
        ' This really should be set based on the settings in the datagrid

        Panel10Test.BackColor = DataGrid1.CaptionBackColor
        LineColor = DataGrid1.BackColor
        line2Color = DataGrid1.AlternatingBackColor
        TenTestTitle.BackColor = DataGrid1.CaptionBackColor
        TenTestTitle.ForeColor = DataGrid1.CaptionForeColor
        aFont = New Font(My.Settings.FontType, FontStyle.Bold)
        TenTestTitle.Font = aFont
        TabControl1.Font = My.Settings.FontType
        For i = 0 To 35
            If (i Mod 2 = 0) Then
                ControlColor = LineColor
            Else
                ControlColor = line2Color
            End If

            Try
                ' Fonts are set before the Nothing check, so a missing control throws inside the
                ' Try, shows a message and stops styling the remaining rows.
                Dim aTextBox As TextBox = CType(Me.Panel10Test.Controls("n10TestName" & i), TextBox)
                aTextBox.Font = My.Settings.FontType
                Dim bTextBox As TextBox = CType(Me.Panel10Test.Controls("n10TestSet" & i), TextBox)
                bTextBox.Font = My.Settings.FontType
                Dim cLabel As Label = CType(Me.Panel10Test.Controls("n10TestValue" & i), Label)
                cLabel.Font = My.Settings.FontType
                Dim dButton As Button = CType(Me.Panel10Test.Controls("n10TestBtn" & i), Button)
                dButton.Font = My.Settings.FontType
                Dim eLabel As Label = CType(Me.Panel10Test.Controls("n10TestDesc" & i), Label)
                eLabel.Font = My.Settings.FontType

                If (Not aTextBox Is Nothing) AndAlso (Not bTextBox Is Nothing) AndAlso _
                    (Not cLabel Is Nothing) AndAlso (Not dButton Is Nothing) AndAlso _
                    (Not eLabel Is Nothing) Then
                    aTextBox.BackColor = ControlColor
                    bTextBox.BackColor = ControlColor
                    dButton.BackColor = ControlColor
                    eLabel.BackColor = ControlColor
                    cLabel.BackColor = ControlColor

                    bTextBox.ForeColor = _captionForeColor
                    aTextBox.ForeColor = _captionForeColor
                    dButton.ForeColor = _captionForeColor
                    eLabel.ForeColor = _captionForeColor
                    cLabel.ForeColor = _captionForeColor
                End If
            Catch ex As Exception
                MessageBox.Show("Error setting value size: " & ex.Message)
                Exit For
            End Try

        Next i

    End Sub
    Private Sub ShowHide10Test()
        Dim i As Integer, nc As Integer, nNumExtraRows As Integer
        Dim dr As DataRow
        Dim szAddVars As String
        Dim aFont As System.Drawing.Font
        MenuShowAll.Enabled = Not bView10Test
        MenuShowCommon.Enabled = Not bView10Test
        MenuShowMin.Enabled = Not bView10Test
        MenuViewResetcw.Enabled = Not bView10Test
        MenuFilter.Enabled = Not bView10Test
        MenuItemShowDescr.Enabled = bView10Test
        Panel10Test.Visible = bView10Test
        GridPanel.Visible = Not bView10Test
        MenuView10Test.Checked = bView10Test
        If (bView10Test) Then
            Set10TestColors()
            ' Add rows/clear extra cols if need be
            ' Get count of (filtered) vars
            nc = DataView1.Count
            ' Temp set Filter to Test Data to test count
            SetFilter(szCurSys, "idTenTest >= 0")
            ' Get count of TenTest rows
            nNumExtraRows = DataView1.Count

            ' Rows are renumbered only when fewer than nTenTestMax are tagged and the view has
            ' untagged rows. Numbering follows the current sort, so idTenTest matches grid order.
            If (nNumExtraRows < nTenTestMax) And (nc > nNumExtraRows) Then
                ' Get the sort order back 
                SetFilter(szCurSys, "")
                ' Number the first nTenTestMax rows from 0; the rows after them are untagged.
                For i = 0 To DataView1.Count
                    dr = GetRowFromIndex(i)
                    If Not IsNothing(dr) Then
                        dr("idTenTest") = IIf(i < nTenTestMax, i, -1)
                    End If
                Next

                SetFilter(szCurSys, "idTenTest >= 0")
                nNumExtraRows = DataView1.Count
            End If
            ' Add in rows (MaxRows - RowsNeed)
            nc = nTenTestMax - nNumExtraRows
            ' A negative count or one above the maximum only produces a warning; execution
            ' continues.
            If (nc < 0) Or (nc > nTenTestMax) Then
                szAddVars = "Warning, Error in 10TestView calcs... "
                szAddVars = szAddVars & "Counted " & nNumExtraRows.ToString & " Vars. "
                szAddVars = szAddVars & "Needed " & nTenTestMax.ToString
                szAddVars = szAddVars & "...Count should never exceed needed and should never need "
                szAddVars = szAddVars & "more than Max vars..."
                MsgBox(szAddVars)

            End If
            ' Pads the view with blank rows up to nTenTestMax. Each AddNew fires
            ' DataView1_ListChanged, which stamps System and sets idTenTest to 0 so the new row
            ' passes the filter; EndEdit commits it. A grid may cancel the pending row (Mono's
            ' does for the first one), so rows are added until the view holds nTenTestMax.
            If (nc <= nTenTestMax) Then
                For i = 1 To 2 * nc
                    If DataView1.Count >= nTenTestMax Then Exit For
                    DataView1.AddNew().EndEdit()
                Next
            End If

            If DataView1.Count <> nTenTestMax Then
                MsgBox("?? Count < " & nTenTestMax.ToString & " shouldn't happen???")
            End If
            ' Initialize the values with the "top" nTenTestMax vars
            For i = 0 To 35
                dr = GetRowFromIndex(i)
                Last10(i).szName = dr("Name")
                ' Takes the stored display text; the model is not re-read.
                Last10(i).szValue = dr("LastValue") ' not auto/autoroc
                Last10(i).szLastSet = dr("LastSet")
                Last10(i).szUnits = dr("Units")
                Last10(i).bIsString = False
                Last10(i).szDescription = dr("Description")
                ' Sort the row view to force updates...
                dr("idTenTest") = i ' This FORCES an update AND sort
            Next
            Update10Test(True)
            ' Entering the test view resumes polling.
            PauseUpdates(False)
        Else
            aFont = New Font(My.Settings.FontType, FontStyle.Bold)
            DataGrid1.Font = My.Settings.FontType
            DataGrid1.CaptionFont = aFont
            SetFilter(szCurSys)
            ' Leaving the test view pauses polling and restores the grid font and the normal
            ' filter.
            PauseUpdates(True)
        End If

    End Sub
    Private Sub MenuView10Test_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuView10Test.Click
        bView10Test = Not bView10Test
        If bView10Test Then
            ' Int10TestView sets the flag itself before showing the panel.
            Int10TestView()
        Else
            ShowHide10Test()
        End If
    End Sub
    Public Sub Int10TestView()
        bView10Test = True
        ShowHide10Test()
        If bView10Test Then
            n10TestName0.TabStop = True
            n10TestName0.Focus()
            n10TestName0.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Copies LastValue into Last10 by idTenTest and pushes it to the labels. Names and set boxes
    ''' are written only when bInitSetData is True, so each poll leaves the operator's typing alone.
    ''' </summary>
    Private Sub Update10Test(Optional ByVal bInitSetData As Boolean = False)
        Dim szVarType As String, szValue As String, i As Integer, dr As DataRow
        Dim bDoUnits As Boolean = True
        Dim aLabel As System.Windows.Forms.Label
        ' Update values for ALL vars (may not be showing some)
        For i = 0 To 35
            dr = GetRowFromIndex(i)
            If Not IsNothing(dr) Then
                Dim dIndex As Integer = dr("idTenTest") ' This index starts at 0.
                If (dIndex < 0) Or (dIndex >= nTenTestMax) Then
                    MsgBox("Error in getting 10Test view index to update!")
                Else
                    szValue = CStr(dr("LastValue"))
                    '   try formatting it with the units...
                    '   - should break this out into another if and break the type if statement...
                    If bDoUnits Then
                        ' For example "11" with units "kg" becomes "11 kg".
                        szValue = szValue & " " & Last10(dIndex).szUnits
                    End If
                    Last10(dIndex).szValue = szValue
                    szVarType = dr("VarType")
                    szVarType = szVarType.ToLower
                    ' bIsString is only ever set True here; ShowHide10Test is where it is reset to
                    ' False.
                    If szVarType.IndexOf("string") >= 0 Then
                        Last10(dIndex).bIsString = True
                    End If
                End If

            End If
        Next i
        For i = 0 To 35
            Try
                Dim aTextB As System.Windows.Forms.Label = CType(Me.Panel10Test.Controls("n10TestValue" & CStr(i)), System.Windows.Forms.Label)
                If Not aTextB Is Nothing Then aTextB.Text = Last10(i).szValue
                aLabel = CType(Me.Panel10Test.Controls("n10TestDesc" & CStr(i)), System.Windows.Forms.Label)
                If Not aLabel Is Nothing Then aLabel.Text = Last10(i).szDescription
            Catch ex As Exception
                MessageBox.Show("Error setting value: " & ex.Message)
                Exit Sub
            End Try
        Next
        If Not bInitSetData Then Exit Sub ' This does initial Names, Sets, and Descriptions
        For i = 0 To 35
            Try
                Dim aTextB As System.Windows.Forms.TextBox = CType(Me.Panel10Test.Controls("n10TestName" & CStr(i)), System.Windows.Forms.TextBox)
                Dim bTextB As System.Windows.Forms.TextBox = CType(Me.Panel10Test.Controls("n10TestSet" & CStr(i)), System.Windows.Forms.TextBox)

                If (Not aTextB Is Nothing) AndAlso (Not bTextB Is Nothing) Then
                    ' Only rewritten when different, so a matching name box is left as the
                    ' operator has it.
                    If aTextB.Text <> Last10(i).szName Then aTextB.Text = Last10(i).szName
                    bTextB.Text = Last10(i).szLastSet

                End If
            Catch ex As Exception
                MessageBox.Show("Error setting value size: " & ex.Message)
                Exit For
            End Try
        Next i

    End Sub
    Private Sub n10TestSetButton(ByVal index As Integer, ByVal szSetVal As String)
        Dim bIsString As Boolean
        ' Checking for a "good" value/var name
        ' Then, if bIsString, use the string set function
        Dim szVarName As String, dSetval As Double, szTestVal As String
        Dim dr As DataRow
        szVarName = Last10(index).szName.Trim
        szTestVal = szSetVal.Trim
        bIsString = False
        ' A blank name, a blank value or the name "EMPTY" sends nothing.
        If (szVarName = "") Or (szTestVal = "") Or (szVarName = "EMPTY") Then Exit Sub
        ' Val reads the leading number, so "12.5abc" gives 12.5 and "abc" gives 0.
        dSetval = Val(szTestVal)
        ' The row comes from view position index. This relies on view order matching the Last10
        ' order set up in ShowHide10Test.
        dr = GetRowFromIndex(index)
        ' For rows with a negative iIndex the type is guessed from the text. Text that reads as 0
        ' but does not start with "0" goes as a string: "abc" is sent as text, "0.0" as a number.
        ' Other rows use the type seen in the last poll.
        If dr("iIndex") < 0 Then
            If dSetval = 0 Then
                Dim Left1 As String = Strings.Left(szTestVal, 1)
                If Left1 <> "0" Then bIsString = True
            End If
        Else
            bIsString = Last10(index).bIsString
        End If
        If bIsString Then
            AxMMI32lib.SetModelVal(szVarName, szSetVal)
        Else
            AxMMI32lib.SetModelVal(szVarName, dSetval)
        End If
        ' The LastSet is the SAME for ALL (at least right now)...
        Last10(index).szLastSet = szSetVal
        dr("LastSet") = szSetVal
    End Sub
    Private Sub n10TestBtn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn0.Click
        n10TestSetButton(0, n10TestSet0.Text)
    End Sub
    Private Sub n10TestBtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn1.Click
        n10TestSetButton(1, n10TestSet1.Text)
    End Sub
    Private Sub n10TestBtn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn2.Click
        n10TestSetButton(2, n10TestSet2.Text)
    End Sub
    Private Sub n10TestBtn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn3.Click
        n10TestSetButton(3, n10TestSet3.Text)
    End Sub
    Private Sub n10TestBtn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn4.Click
        n10TestSetButton(4, n10TestSet4.Text)
    End Sub
    Private Sub n10TestBtn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn5.Click
        n10TestSetButton(5, n10TestSet5.Text)
    End Sub
    Private Sub n10TestBtn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn6.Click
        n10TestSetButton(6, n10TestSet6.Text)
    End Sub
    Private Sub n10TestBtn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn7.Click
        n10TestSetButton(7, n10TestSet7.Text)
    End Sub
    Private Sub n10TestBtn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn8.Click
        n10TestSetButton(8, n10TestSet8.Text)
    End Sub
    Private Sub n10TestBtn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn9.Click
        n10TestSetButton(9, n10TestSet9.Text)
    End Sub
    Private Sub n10TestBtn10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn10.Click
        n10TestSetButton(10, n10TestSet10.Text)
    End Sub
    Private Sub n10TestBtn11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n10TestBtn11.Click
        n10TestSetButton(11, n10TestSet11.Text)
    End Sub
    ''' <summary>
    ''' Buttons 12 to 35 share this handler, and the row comes from each button's Tag, which must
    ''' hold its index. Rows 0 to 11 have their own handlers.
    ''' </summary>
    Private Sub n10TestBtnX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles n10TestBtn12.Click, n10TestBtn13.Click, n10TestBtn14.Click, n10TestBtn15.Click, _
        n10TestBtn16.Click, n10TestBtn17.Click, n10TestBtn18.Click, n10TestBtn19.Click, _
        n10TestBtn20.Click, n10TestBtn21.Click, n10TestBtn22.Click, n10TestBtn23.Click, _
        n10TestBtn24.Click, n10TestBtn25.Click, n10TestBtn26.Click, n10TestBtn27.Click, _
        n10TestBtn28.Click, n10TestBtn29.Click, n10TestBtn30.Click, n10TestBtn31.Click, _
        n10TestBtn32.Click, n10TestBtn33.Click, n10TestBtn34.Click, n10TestBtn35.Click

        Try
            Dim aButton As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)
            Dim nindex As Integer, aTextBox As System.Windows.Forms.TextBox
            nindex = sender.Tag
            aTextBox = Nothing
            Select Case nindex
                Case 12
                    aTextBox = n10TestSet12
                Case 13
                    aTextBox = n10TestSet13
                Case 14
                    aTextBox = n10TestSet14
                Case 15
                    aTextBox = n10TestSet15
                Case 16
                    aTextBox = n10TestSet16
                Case 17
                    aTextBox = n10TestSet17
                Case 18
                    aTextBox = n10TestSet18
                Case 19
                    aTextBox = n10TestSet19
                Case 20
                    aTextBox = n10TestSet20
                Case 21
                    aTextBox = n10TestSet21
                Case 22
                    aTextBox = n10TestSet22
                Case 23
                    aTextBox = n10TestSet23
                Case 24
                    aTextBox = n10TestSet24
                Case 25
                    aTextBox = n10TestSet25
                Case 26
                    aTextBox = n10TestSet26
                Case 27
                    aTextBox = n10TestSet27
                Case 28
                    aTextBox = n10TestSet28
                Case 29
                    aTextBox = n10TestSet29
                Case 30
                    aTextBox = n10TestSet30
                Case 31
                    aTextBox = n10TestSet31
                Case 32
                    aTextBox = n10TestSet32
                Case 33
                    aTextBox = n10TestSet33
                Case 34
                    aTextBox = n10TestSet34
                Case 35
                    aTextBox = n10TestSet35
            End Select
            ' Indexes at or above nTenTestMax are ignored even with a matching Tag.
            If (Not aTextBox Is Nothing) AndAlso (nindex > 11) AndAlso (nindex < nTenTestMax) Then
                n10TestSetButton(nindex, aTextBox.Text)
            End If
        Catch ex As Exception
            MessageBox.Show("Failed to set value: " & ex.Message)
        End Try
    End Sub

    Public Function GetNumberOfRows() As Integer
        GetNumberOfRows = BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Count
    End Function
    ''' <summary>
    ''' Maps a position in the grid's filtered and sorted view to its DataRow. Returns Nothing when
    ''' the view is empty, the index is out of range, or the current item is not a DataRowView.
    ''' </summary>
    Public Function GetRowFromIndex(ByVal RowIndex As Integer) As DataRow
        Dim bm As BindingManagerBase
        Dim dv As DataRowView
        Dim dr As DataRow

        On Error GoTo Err_Handler
        '
        '   This procedure gets the specified row in a DataGrid object.
        '
        bm = BindingContext(DataGrid1.DataSource, DataGrid1.DataMember)
        '
        '   Make sure the object specified in the Index argument is valid.
        '
        If bm.Count < 1 Then                'table is empty – return Nothing.
            Return Nothing
        End If

        If RowIndex < 0 Or RowIndex >= bm.Count Then 'invalid row index
            Return Nothing
        End If
        '
        '   Assign the Position property to allow the CurrentRecord property
        '   to be calculated in the next step. The CurrentRecord property is
        '   just the RowIndex parameter.
        '
        bm.Position = RowIndex
        '
        '   Assign row to a DataRowView obejct.
        '
        If IsNothing(bm.Current) Then
            Return Nothing
        Else
            '   As long as the type of the object returned by the Current property is
            '   a DataRowView, the DataRow object can be obtained from its Row property.
            If bm.Current.GetType.ToString = "System.Data.DataRowView" Then
                dv = bm.Current
                dr = dv.Row
                Return dr
            Else
                Return Nothing
            End If
        End If

' Reached only after a runtime error; the function's return variable was never assigned, so the
' caller gets Nothing.
Err_Handler:
        ' Get out with error here...
        ' should check if error occured because no data or deleted row???
        Return GetRowFromIndex

    End Function
    ''' <summary>
    ''' Returns 0 when the mouse is not over a cell, so a miss cannot be told apart from the first
    ''' column.
    ''' </summary>
    Private Function GetHitTestCol() As Integer
        Dim index As Integer = 0
        Dim hti As DataGrid.HitTestInfo = DataGrid1.HitTest(LastX, LastY)
        If (hti.Row >= 0) AndAlso (hti.Column >= 0) Then
            index = hti.Column
        End If
        Return index
    End Function

    '   This procedure gets the row in a DataGrid 
    '   object based on the mouse coordinates.
    '
    Private Function GetHitTestRow() As DataRow
        Dim hti As DataGrid.HitTestInfo
        hti = DataGrid1.HitTest(LastX, LastY)
        If hti.Row < 0 Then            'invalid row index
            Return Nothing
        End If
        Return GetRowFromIndex(hti.Row)
    End Function

    ''' <summary>
    ''' Polls every row of vTable1, not just the filtered view, then refreshes the test panel. Does
    ''' nothing while updates are paused.
    ''' </summary>
    Public Sub UpdateLastValues()
        If flgPauseUpdates Then Exit Sub
        ' Update each of the variables, pause updates will be allowed AFTER updating values
        Dim nVarsCells As Long = 0
        Dim szNewVal As String
        Dim dr As DataRow
        Dim dRoc As Double, dValue As Double, dScale As Double, dOffset As Double
        Dim i As Integer
        Dim iIndex As Integer
        Dim nTotNumRows As Integer = nViewData.vTable1.Rows.Count
        Dim szFormat As String
        Dim szInitVal As String
        bUpdateInProgress = True
        For i = 0 To nTotNumRows - 1
            dr = nViewData.vTable1.Rows(i)
            iIndex = nViewData.vTable1.Rows(i)("iIndex")
            dScale = nViewData.vTable1.Rows(i)("Scale")
            dOffset = nViewData.vTable1.Rows(i)("Offset")
            szFormat = nViewData.vTable1.Rows(i)("Format")
            szFormat = Trim(szFormat)
            ' Gets called super fast...

            Dim aValue As Object = AxMMI32lib.GetModelVal(nViewData.vTable1.Rows(i)("Name"))

            If Not IsNothing(aValue) Then
                ' The .NET type name stored here is what Update10Test searches for "string" to
                ' decide how later sets are sent.
                nViewData.vTable1.Rows(i)("VarType") = aValue.GetType.ToString
                ' Update the RATE OF CHANGE colume
                If aValue.GetType.IsPrimitive Then
                    ' For example, a raw value of 2.5 with Scale 4 and Offset 1 gives 11. If
                    ' LastValue held "10", the rate of change is 1 per poll, not per unit of time.
                    dValue = aValue * dScale + dOffset
                    ' Val reads only the leading number of the stored text and gives 0 for empty
                    ' text.
                    dRoc = dValue - Val(dr("LastValue"))
                    ' In this block a format error jumps to BadFormat, which sets the format to
                    ' one space and resumes at the failing statement. On Error GoTo 0 then turns
                    ' the handler off again.
                    On Error GoTo BadFormat
                    If bAutoFormat Then
                        szFormat = CheckFormatAuto(aValue, szFormat)
                    End If
                    szNewVal = dValue.ToString(szFormat)
                    dr("iRoc") = dRoc.ToString(szFormat)
                    On Error GoTo 0
                Else
                    szNewVal = CStr(aValue)
                End If

                ' InitalValue is filled once, from the first non-Nothing read, while it is blank
                ' or "(nul)". It keeps the raw value, before scale and offset.
                szInitVal = CStr(nViewData.vTable1.Rows(i)("InitalValue"))
                szInitVal = szInitVal.Trim
                If szInitVal = "" Or szInitVal = szcEmptyVal Then
                    nViewData.vTable1.Rows(i)("InitalValue") = aValue
                End If
                nViewData.vTable1.Rows(i)("LastValue") = szNewVal
                nVarsCells = nVarsCells + 1

            Else
                ' A name the model returns Nothing for is not counted as refreshed.
                nViewData.vTable1.Rows(i)("VarType") = "Nothing"
                nViewData.vTable1.Rows(i)("LastValue") = szcEmptyVal
            End If

        Next i
        bUpdateInProgress = False

        ' For example "12 of 15 refreshed", counting only rows whose read came back non-Nothing.
        sbpCount.Text = nVarsCells.ToString & " of " & nTotNumRows.ToString & " refreshed"
        ' Mono's DataGrid repaints a changed row only while it is edited: repaint the grid for the
        ' new values.
        If bView10Test Then Update10Test() Else DataGrid1.Invalidate()
        Exit Sub
BadFormat:
        szFormat = " "
        Resume
    End Sub

    '********************************************************************
    ' GetDataRow
    ' - Get the data row selected in a datagrid
    '   allows access to all the DGT1 data table columns
    '********************************************************************
    Private Function GetDataRow(ByRef dg As DataGrid) As DataRow
        Dim CMgr As BindingManagerBase
        Dim dv As DataRowView
        Dim dr As DataRow
        On Error GoTo Err_Handler
        ' Uses the grid's Current record, not the mouse position.
        CMgr = BindingContext(dg.DataSource, dg.DataMember)
        ' Get the row selected in the Grid
        If CMgr.Count < 1 Then  'table is empty – return Nothing.
            Return Nothing
        End If

        If IsNothing(CMgr.Current) Then
            Return Nothing
        Else
            If CMgr.Current.GetType.ToString = "System.Data.DataRowView" Then
                dv = CMgr.Current
                dr = dv.Row
                Return dr
            Else
                Return Nothing
            End If
        End If

Err_Handler:
        Return GetDataRow
    End Function
    Private Sub nView_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        ' Respond to a user change of data
        ' Also, Don't do anything if just loading the DataGrid...
        If flgLoadingDataGrid Then Exit Sub
        Select Case e.Column.ColumnName
            ' Polling writes to LastValue are ignored; only Name edits rebuild the list and mark
            ' the data modified.
            Case "LastValue"
                Return
            Case "Name"
                FlagCreateList()
                SetModified(True)
        End Select
    End Sub

    Public Sub FlagCreateList()
        flgCreateList = True
    End Sub
    Private Sub UpdateLocalColumnWidths()
        ' Keeps local array up to date with columns that change via the datagrid
        ' such as user resizes "losing" the size as datasource changes
        Dim tableStyle As DataGridTableStyle
        Dim colStyle As DataGridColumnStyle
        Dim aCol As DataColumn
        Dim nIndex As Integer
        ' Any error ends the loop silently, leaving later columns unchanged.
        On Error GoTo Done
        tableStyle = DataGrid1.TableStyles(szVarTableName)
        If IsNothing(tableStyle) Then Exit Sub
        For nIndex = 0 To nNumCols - 1
            colStyle = tableStyle.GridColumnStyles(aColumns(nIndex).nIndex)
            If Not IsNothing(colStyle) Then
                ' A column at width 0 keeps its stored width.
                If colStyle.Width > 0 Then
                    aColumns(nIndex).nWidth = colStyle.Width
                End If
            End If
        Next
Done:
    End Sub
    Private Sub DataGrid1_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles DataGrid1.Layout
        ' Keep local array up to date with columns that change via the datagrid...
        If Not bInitComplete Then Exit Sub
        UpdateLocalColumnWidths()
    End Sub

    Private Sub DataGrid1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DataGrid1.Paint
        ' The list rebuild is deferred to the next paint, so several edits cause one rebuild.
        If flgCreateList Then
            CreateList()
        End If
    End Sub

    Private Sub DataView1_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles DataView1.ListChanged
        ' used for setting modified flag for changes in the data.
        ' ONLY for changes from the user..NOT FOR initial load...
        If flgLoadingDataGrid Then
            sbpCount.Text = szcLoading
            Exit Sub
        Else
            ' The status text is cleared only if it still shows the loading message, so other
            ' messages are not wiped.
            If sbpCount.Text = szcLoading Then sbpCount.Text = ""
        End If

        Select Case e.ListChangedType
            Case ComponentModel.ListChangedType.Reset
            Case ComponentModel.ListChangedType.ItemAdded
                ' new row added...now set the current filter for the system...
                Dim dv As DataRowView = DataView1(e.NewIndex)
                Dim rCount As Integer = DataView1.Count
                If dv.IsNew Then
                    dv("System") = szCurSys
                    ' Set default 
                    If rCount <= nTenTestMax Then dv("idTenTest") = 0 ' this should try and put the row in the "top" 10 test vars
                End If
                SetModified(True)
                FlagCreateList()
            Case ComponentModel.ListChangedType.ItemDeleted
                SetModified(True)
            Case ComponentModel.ListChangedType.ItemMoved
            Case ComponentModel.ListChangedType.ItemChanged
        End Select
    End Sub
    Public Sub SetLoading(ByVal bLoading As Boolean)
        flgLoadingDataGrid = bLoading
        If flgLoadingDataGrid Then
            ' BeginLoadData suspends notifications, index maintenance and constraints until
            ' EndLoadData, so every True call must be matched by a False.
            nViewData.vTable1.BeginLoadData()
        Else
            nViewData.vTable1.EndLoadData()
        End If

        If flgLoadingDataGrid Then
            sbpCount.Text = szcLoading
        Else
            If sbpCount.Text = szcLoading Then sbpCount.Text = ""
        End If

    End Sub
    Public Sub SetModified(ByVal bModified As Boolean)
        flgModified = bModified
    End Sub
    Public Sub PauseUpdates(Optional ByVal bPause As Boolean = True)
        flgPauseUpdates = bPause
        If flgPauseUpdates Then
            sbpCount.Text = szcPaused
        Else
            ' Cleared only if it still shows "(Paused)", so other status messages remain.
            If sbpCount.Text = szcPaused Then sbpCount.Text = ""
        End If

        MenusmPause.Checked = bPause
        tbPause.Pushed = bPause

    End Sub
    '********************************************************************
    '* subroutine Initialize columns to show in this project
    '*   Used to enable the absoulte width setting
    '*   - No longer need this
    '********************************************************************
    Public Sub InitColumns(Optional ByVal bResetWidth As Boolean = False)
        Dim dCol As DataColumn, nCol As Integer = 0
        ' Ok, need to setup the column width....
        ' this is really strange, if I remove this code it messes up...
        ' Set the name column to size 1 to remove it
        ' Set the LastValue column to size 1 to remove it
        '
        '   Actually the width setting of 1 appears to have a meaning in and of itself...
        '
        If bResetWidth Then
            ' Writes indices 0 to nMaxColumns inclusive, so aColumns needs nMaxColumns + 1
            ' entries.
            For nCol = 0 To nMaxColumns
                aColumns(nCol).nWidth = 75
            Next
            ' bInitComplete stays False during the reset so the Layout handler does not copy old
            ' grid widths over the new ones.
            bInitComplete = False
        End If

        nCol = 0
        For Each dCol In DataView1.Table.Columns

            aColumns(nCol).szName = dCol.ColumnName
            aColumns(nCol).szTitle = aColumns(nCol).szName
            aColumns(nCol).nIndex = nCol
            aColumns(nCol).bAllowEdit = True
            Select Case aColumns(nCol).szName
                Case "Name"
                    If bResetWidth Then
                        ' Note changing the Name in the dataview (When DB column is changed)
                        aColumns(nCol).nWidth = 100
                    End If
                Case "LastValue"
                    aColumns(nCol).bAllowEdit = False
                Case "iIndex"
                    aColumns(nCol).bAllowEdit = False
            End Select

            nCol = nCol + 1
            ' Table columns beyond nMaxColumns are dropped after the message.
            If nCol > nMaxColumns Then
                MsgBox("# of columns in DataSet > # supported by nView...contact talsaRen Technologies")
                Exit For
            End If
        Next
        nNumCols = nCol
        If bResetWidth Then
            ShowHideColumns()
            bInitComplete = True
        Else
            ResetColumnVisibility()
        End If
    End Sub
    '********************************************************************
    '* subroutine ResetColumnVisibility uses visibility sttings in array...
    '********************************************************************
    Public Sub ResetColumnVisibility()
        ' Name, LastValue and Description are always shown, common view adds five more columns,
        ' and bShowAll shows every column. Only the array changes here, not the grid.
        Dim i As Integer
        Dim szColName As String
        For i = 0 To nNumCols - 1
            If bShowAll Then
                aColumns(i).bShow = True
            Else
                aColumns(i).bShow = False
                If bShowCommon Then
                    szColName = aColumns(i).szName
                    Select Case szColName
                        ' Variable info
                        Case "Units"
                            aColumns(i).bShow = True
                        Case "LastSet"
                            aColumns(i).bShow = True
                        Case "iRoc"
                            aColumns(i).bShow = True
                        Case "Comment"
                            aColumns(i).bShow = True
                        Case "Format"
                            aColumns(i).bShow = True

                    End Select
                End If
                szColName = aColumns(i).szName
                Select Case szColName
                    Case "Name"
                        aColumns(i).bShow = True
                    Case "LastValue"
                        aColumns(i).bShow = True
                    Case "Description"
                        aColumns(i).bShow = True
                End Select
            End If
        Next i
    End Sub

End Class
