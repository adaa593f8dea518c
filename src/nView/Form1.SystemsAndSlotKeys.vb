' Handles the variable grid's column display, the list of system names that drives the tab strip,
' default values for variable rows, and the numbered "10 test" name and set text boxes.
' IsSystemDuplicate keeps two parallel 1-based arrays, szSystems and szSystemsUC, counted by
' nNumSystems. updateTabNames feeds every vTable1 row's System value through IsSystemDuplicate,
' resizes and renames TabControl1 to match, and then filters on the selected tab. The KeyPress
' handlers all forward to DoNameChange or DoSetKeyPress, which read the slot index from the text
' box's Tag. Changing a slot's name goes through Change10TestVar, which resets the row, updates
' the Last10 cache and flags a list rebuild that DoNameChange then carries out.
Option Strict Off
Option Explicit On

Imports MMI32AxLib
Imports System.Math
Imports System.IO.File
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Alien Tabs"

    '------------------------------------------------------------------------------
    Public Sub ShowHideColumns()

        ' The three menu check marks mirror the display flags, and ResetColumnVisibility runs
        ' before the loop below reads aColumns.
        MenuShowCommon.Checked = bShowCommon
        MenuShowMin.Checked = bShowMin
        MenuShowAll.Checked = bShowAll
        ResetColumnVisibility()

        Dim ts1, ts2 As DataGridTableStyle
        Dim cs As DataGridColumnStyle
        Dim i As Integer
        'Try setting up the varTable1 DataGridView style.
        'If this succeeds, then the column names have changed, or the first time you run, at any rate.
        ts1 = DataGrid1.TableStyles(szVarTableName)
        ' If no table style is registered under szVarTableName, the user is told and no column is
        ' changed.
        If IsNothing(ts1) Then
            MsgBox("TableStyle is nothing...unexpected!")
            Exit Sub
        End If

        With ts1
            ' Walks the first nNumCols entries of aColumns and finds each grid column style by
            ' name; an entry with no matching style is skipped and keeps its previous nIndex.
            For i = 0 To nNumCols - 1
                cs = ts1.GridColumnStyles(aColumns(i).szName)

                If Not IsNothing(cs) Then
                    ' Records where this column sits in the grid's column-style collection, so
                    ' later code can reach it by position.
                    aColumns(i).nIndex = ts1.GridColumnStyles.IndexOf(cs)

                    ' A hidden column gets width 0 rather than being removed, so its style stays
                    ' in the collection and the index recorded above still holds.
                    If aColumns(i).bShow Then
                        cs.Width = aColumns(i).nWidth
                    Else
                        cs.Width = 0
                    End If
                    ' Editability is the inverse of bAllowEdit, applied whether or not the column
                    ' is shown.
                    cs.ReadOnly = Not aColumns(i).bAllowEdit
                End If
            Next
        End With
    End Sub

    '------------------------------------------------------------------------------
    'Purpose: confirm there isn't already a system by this name.
    '   - otherwise add it to the collection.
    'Inputs: szName - name to check for
    'Outputs: true - if the name exists
    Public Function IsSystemDuplicate(ByVal szName As String, Optional ByVal AddSystem As Boolean = True) As Boolean
        Dim i As Integer
        Dim szNameUC As String
        Dim bResult As Boolean

        ' The result starts as True so that the GoTo taken on a match returns True without further
        ' work.
        bResult = True

        ' Matching ignores case and surrounding spaces: " Pump " and "PUMP" both become "PUMP" and
        ' are treated as the same system.
        szNameUC = szName.Trim.ToUpper

        ' The arrays are 1-based; index 0 is never read or written here.
        For i = 1 To nNumSystems
            If (szSystemsUC(i) = szNameUC) Then GoTo EndOfFunction
        Next i

        'Not found... try to add it.
        bResult = False
        ' With AddSystem False the function only reports whether the name exists (False here) and
        ' changes nothing.
        If AddSystem Then
            nNumSystems = nNumSystems + 1

            ' The counter is raised before the check and rolled back on failure, so at most 99
            ' systems are stored. With 98 stored the new one goes to index 99; with 99 stored the
            ' count reaches 100, drops back to 99, and True is returned so the caller sees it as
            ' not added.
            If (nNumSystems >= 100) Then
                nNumSystems = nNumSystems - 1
                MsgBox("Max number of systems exceeded (" & (100).ToString & ")")
                bResult = True
            Else
                ' The trimmed original spelling is kept for display on the tabs, and the
                ' upper-case copy is kept only for the comparison above.
                szSystems(nNumSystems) = szName.Trim
                szSystemsUC(nNumSystems) = szNameUC
            End If
        End If
EndOfFunction:
        ' True means the name was already present or could not be added; False means it was just
        ' appended, or was absent when AddSystem was False.
        IsSystemDuplicate = bResult
    End Function

    '------------------------------------------------------------------------------
    'Purpose: matches the tab names to the proposed system names
    Public Sub updateTabNames()
        Dim DR As DataRow
        Dim kk As Integer
        Dim ntabpages As Integer
        Dim ndiff As Integer
        Dim tp As TabPage
        Dim szname As String
        Dim ntp As Integer
        Dim tptemp As TabPage

        'remove invalid systems names & make sure they are in list of systems
        For kk = 0 To nViewData.vTable1.Count - 1
            ' Each row's System value is trimmed in place and registered; IsSystemDuplicate trims
            ' and upper-cases again itself, and names already listed are left alone.
            DR = nViewData.vTable1(kk)

            If IsNothing(DR) Then Beep()
            szname = CStr(DR("System"))
            If (szname.Trim <> szname) Then DR("System") = szname.Trim
            IsSystemDuplicate(szname)
        Next


        ' Tab pages are matched to systems by count only. Surplus pages are removed from the front
        ' and missing ones are appended blank, then every page is renamed in order, so tab k shows
        ' szSystems(k).
        ntabpages = Me.TabControl1.TabPages.Count
        ndiff = ntabpages - nNumSystems
        If (ndiff > 0) Then
            'we have TOO MANY tab pages
            For kk = 1 To ndiff
                ' Example: 5 pages and 3 systems give ndiff = 2, so the first page is removed
                ' twice and 3 pages remain.
                Me.TabControl1.TabPages.RemoveAt(0)
            Next
        ElseIf (ndiff < 0) Then
            ndiff = -1 * ndiff
            For kk = 1 To ndiff
                tptemp = New System.Windows.Forms.TabPage()
                Me.TabControl1.TabPages.Add(tptemp)
            Next
        End If
        'ok.. we have enough, rename np tab pages
        kk = 1
        ' kk counts from 1 in tab order to line up with the 1-based szSystems array.
        For Each tp In Me.TabControl1.TabPages
            If kk > nNumSystems Then MsgBox("Error in filling up tab pages")
            tp.Text = szSystems(kk)
            kk = kk + 1
        Next

        'sets the filter & selects the first tab
        SetFilter(Me.TabControl1.SelectedTab.Text, "")
    End Sub

    '------------------------------------------------------------------------------
    'Purpose:  Does the same thing as "Add"... but all of the variable parameters are
    '           their default values... an easy way to code.
    '           Adds a newvariable to the table, with default values
    Public Function QuickAdd(ByVal szName As String, ByVal szDesc As String, _
            Optional ByVal szUnits As String = "", Optional ByVal szSys As String = "Process Model", _
            Optional ByVal dScale As Double = 1, Optional ByVal dOffset As Double = 0, Optional ByVal szFmt As String = "#,##0.00") As DataRow
        Dim DR As DataRow

        ' Arguments follow vTable1's column order (see the list above ClearRow). The name is
        ' stored trimmed and lower-case, units get one leading space, and the system is stored
        ' upper-case. Example: QuickAdd(" Flow ", "d", "gpm") gives name "flow", units " gpm" and
        ' system "PROCESS MODEL".
        DR = Me.nViewData.vTable1.AddvTable1Row( _
            szName.Trim.ToLower, _
            "...", _
            " " & szUnits.Trim, _
            szDesc.Trim, _
            "0.0", "", "", "", _
            dScale, dOffset, _
            "<Not Defined>", "???", _
            szFmt, 1, 10, -1, False, _
            szSys.Trim.ToUpper, _
            0, 0, 0)
        ' Marks the data as modified so the new row counts as an unsaved change.
        SetModified(True)
        Return (DR)
    End Function


    'See the lists: "Name, LastValue, Units, Description, iRoc, Initial.. LastSet, Comment, Scale, Offset, ModuleID"
    ' "VarType, Format (string ie #,###), SmallChange (scroll bars), LargeChange, iIndex, ChangeinPct (scroll bar aient), "
    ' and "System"
    Public Sub ClearRow(ByRef dr As DataRow)
        ' Sets every listed column to its default; Format and System come from szcDefFmt and
        ' szcDefSys instead of QuickAdd's literal defaults.
        dr.Item("Name") = ""
        dr.Item("LastValue") = "..."
        dr.Item("Units") = " "
        dr.Item("Description") = " "
        dr.Item("iRoc") = "0.0"
        dr.Item("InitalValue") = ""
        dr.Item("LastSet") = ""
        dr.Item("Comment") = ""
        dr.Item("Scale") = 1.0
        dr.Item("Offset") = 0.0
        dr.Item("ModuleID") = "<Not Defined>"
        dr.Item("VarType") = "???"
        dr.Item("Format") = szcDefFmt
        dr.Item("SmallChange") = 1.0
        dr.Item("LargeChange") = 10.0
        dr.Item("iIndex") = -1
        dr.Item("ChangeInPct") = 0
        dr.Item("System") = szcDefSys
        ' idTenTest -1 detaches the row from any 10-test slot; Change10TestVar rejects ids below
        ' 0, so a cleared row can't be changed through it.
        dr.Item("idTenTest") = -1
        SetModified(True)
    End Sub

    Public Sub Change10TestVar(ByRef dr As DataRow, ByVal szNewVarName As String)
        Dim sysName As String
        Dim n10ID As Integer

        If IsNothing(dr) Then
            MsgBox("unexpected empty row error!")
            Exit Sub
        End If
        ' System and slot id are read before ClearRow overwrites them, so they can be restored
        ' afterwards.
        sysName = CStr(dr.Item("System")) 'I'm only worried about row idTenTest and Name
        n10ID = CInt(dr.Item("idTenTest"))

        ' Valid slot ids run from 0 to nTenTestMax inclusive; anything else aborts before the row
        ' is touched.
        If n10ID < 0 Or n10ID > nTenTestMax Then
            MsgBox("unexpected id when changing 10test var??")
            Exit Sub
        End If

        'Removes the reference to any other variables that are offset/scaled, or that this variable might have
        ' been scaled/offset... since it is no longer a variable at all.  Don't want to treat the new name
        ' as a variable with this old variable's properties.
        ClearRow(dr)

        ' Restoring these two keeps the renamed variable under the same system tab and in the same
        ' slot.
        dr.Item("System") = sysName 'put these back in 
        dr.Item("idTenTest") = n10ID

        dr.Item("Name") = szNewVarName
        ' The slot's cached Last10 entry is emptied so the old variable's value, units and
        ' last-set text are not shown against the new name.
        Last10(n10ID).bIsString = False
        Last10(n10ID).szLastSet = ""
        Last10(n10ID).szName = szNewVarName
        Last10(n10ID).szUnits = ""
        Last10(n10ID).szValue = ""

        SetModified(True)

        ' Only raises the rebuild flag; DoNameChange checks flgCreateList and calls CreateList
        ' after it has moved focus.
        FlagCreateList()
    End Sub

    ' Handles when the "enter" key is pressed after typeing in a new name
    '   in n10TestName##_KeyPress.
    Private Sub DoNameChange(ByRef tb As TextBox, ByRef tbNext As TextBox, ByRef tbTab As TextBox, ByRef e As KeyPressEventArgs)
        Dim DR As DataRow
        Dim idtt As Integer
        Dim szname As String
        Dim szOldName As String
        Dim bTabbed As Boolean

        ' Both the edited box and the next name box are required, because one of them receives
        ' focus below.
        If IsNothing(tb) Or IsNothing(tbNext) Then
            Beep() 'This should never happen!
            Exit Sub
        End If

        ' Only Tab and Enter act; any other key returns at once and is processed normally, so
        ' typing is unaffected.
        bTabbed = False
        If e.KeyChar = ControlChars.Tab Then
            bTabbed = True
        ElseIf e.KeyChar <> ControlChars.Cr Then
            Exit Sub
        End If

        'Pull the index of this text box out of the text box's tag. 
        idtt = Val(tb.Tag)
        ' The slot index comes from the Tag through Val. Both names are compared trimmed and
        ' lower-case, so editing "Flow " to "flow" counts as no change.
        szname = tb.Text.Trim.ToLower
        szOldName = Last10(idtt).szName.Trim.ToLower

        If szname <> szOldName Then 'new variable name!
            ' The row bound to this slot is looked up and reset under the new name, and the box is
            ' rewritten in its normalised lower-case form.
            DR = GetRowFromIndex(idtt)
            Change10TestVar(DR, szname)
            tb.Text = szname
        End If

        ' Marks the key as consumed so the Tab or Enter character is not processed further by the
        ' text box.
        e.Handled = True
        'change focus if tab key
        If bTabbed Then
            ' Tab moves to the same slot's set box; Enter moves to the next slot's name box.
            tbTab.Focus()
            tbTab.SelectAll()
        Else
            tbNext.Focus()
            tbNext.SelectAll()
        End If

        ' The list rebuild requested by Change10TestVar runs here, after focus has moved.
        If flgCreateList Then CreateList()
    End Sub


    Private Sub n10TestName0_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName0.KeyPress
        ' Each name handler passes its own box, the next-numbered name box as the Enter target,
        ' and the same-numbered set box as the Tab target.
        DoNameChange(n10TestName0, n10TestName1, n10TestSet0, e)
    End Sub

    Private Sub n10TestName1_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName1.KeyPress
        DoNameChange(n10TestName1, n10TestName2, n10TestSet1, e)
    End Sub

    Private Sub n10TestName2_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName2.KeyPress
        DoNameChange(n10TestName2, n10TestName3, n10TestSet2, e)
    End Sub

    Private Sub n10TestName3_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName3.KeyPress
        DoNameChange(n10TestName3, n10TestName4, n10TestSet3, e)
    End Sub

    Private Sub n10TestName4_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName4.KeyPress
        DoNameChange(n10TestName4, n10TestName5, n10TestSet4, e)
    End Sub

    Private Sub n10TestName5_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName5.KeyPress
        DoNameChange(n10TestName5, n10TestName6, n10TestSet5, e)
    End Sub

    Private Sub n10TestName6_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName6.KeyPress
        DoNameChange(n10TestName6, n10TestName7, n10TestSet6, e)
    End Sub

    Private Sub n10TestName7_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName7.KeyPress
        DoNameChange(n10TestName7, n10TestName8, n10TestSet7, e)
    End Sub

    Private Sub n10TestName8_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName8.KeyPress
        DoNameChange(n10TestName8, n10TestName9, n10TestSet8, e)
    End Sub

    Private Sub n10TestName9_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName9.KeyPress
        DoNameChange(n10TestName9, n10TestName10, n10TestSet9, e)
    End Sub

    Private Sub n10TestName10_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName10.KeyPress
        DoNameChange(n10TestName10, n10TestName11, n10TestSet10, e)
    End Sub

    Private Sub n10TestName11_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName11.KeyPress
        DoNameChange(n10TestName11, n10TestName12, n10TestSet11, e)
    End Sub

    Private Sub n10TestName12_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName12.KeyPress
        DoNameChange(n10TestName12, n10TestName13, n10TestSet12, e)
    End Sub

    Private Sub n10TestName13_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName13.KeyPress
        DoNameChange(n10TestName13, n10TestName14, n10TestSet13, e)
    End Sub

    Private Sub n10TestName14_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName14.KeyPress
        DoNameChange(n10TestName14, n10TestName15, n10TestSet14, e)
    End Sub

    Private Sub n10TestName15_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName15.KeyPress
        DoNameChange(n10TestName15, n10TestName16, n10TestSet15, e)
    End Sub

    Private Sub n10TestName16_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName16.KeyPress
        DoNameChange(n10TestName16, n10TestName17, n10TestSet16, e)
    End Sub

    Private Sub n10TestName17_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName17.KeyPress
        DoNameChange(n10TestName17, n10TestName18, n10TestSet17, e)
    End Sub

    Private Sub n10TestName18_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName18.KeyPress
        DoNameChange(n10TestName18, n10TestName19, n10TestSet18, e)
    End Sub

    Private Sub n10TestName19_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName19.KeyPress
        DoNameChange(n10TestName19, n10TestName20, n10TestSet19, e)
    End Sub

    Private Sub n10TestName20_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName20.KeyPress
        DoNameChange(n10TestName20, n10TestName21, n10TestSet20, e)
    End Sub

    Private Sub n10TestName21_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName21.KeyPress
        DoNameChange(n10TestName21, n10TestName22, n10TestSet21, e)
    End Sub

    Private Sub n10TestName22_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName22.KeyPress
        DoNameChange(n10TestName22, n10TestName23, n10TestSet22, e)
    End Sub

    Private Sub n10TestName23_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName23.KeyPress
        DoNameChange(n10TestName23, n10TestName24, n10TestSet23, e)
    End Sub

    Private Sub n10TestName24_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName24.KeyPress
        DoNameChange(n10TestName24, n10TestName25, n10TestSet24, e)
    End Sub

    Private Sub n10TestName25_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName25.KeyPress
        DoNameChange(n10TestName25, n10TestName26, n10TestSet25, e)
    End Sub

    Private Sub n10TestName26_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName26.KeyPress
        DoNameChange(n10TestName26, n10TestName27, n10TestSet26, e)
    End Sub

    Private Sub n10TestName27_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName27.KeyPress
        DoNameChange(n10TestName27, n10TestName28, n10TestSet27, e)
    End Sub

    Private Sub n10TestName28_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName28.KeyPress
        DoNameChange(n10TestName28, n10TestName29, n10TestSet28, e)
    End Sub

    Private Sub n10TestName29_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName29.KeyPress
        DoNameChange(n10TestName29, n10TestName30, n10TestSet29, e)
    End Sub

    Private Sub n10TestName30_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName30.KeyPress
        DoNameChange(n10TestName30, n10TestName31, n10TestSet30, e)
    End Sub

    Private Sub n10TestName31_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName31.KeyPress
        DoNameChange(n10TestName31, n10TestName32, n10TestSet31, e)
    End Sub

    Private Sub n10TestName32_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName32.KeyPress
        DoNameChange(n10TestName32, n10TestName33, n10TestSet32, e)
    End Sub

    Private Sub n10TestName33_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName33.KeyPress
        DoNameChange(n10TestName33, n10TestName34, n10TestSet33, e)
    End Sub

    Private Sub n10TestName34_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName34.KeyPress
        DoNameChange(n10TestName34, n10TestName35, n10TestSet34, e)
    End Sub

    Private Sub n10TestName35_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestName35.KeyPress
        ' The last name box's Enter target wraps back to n10TestName0, so Enter cycles through all
        ' the slots.
        DoNameChange(n10TestName35, n10TestName0, n10TestSet35, e)
    End Sub

    Public Sub DoSetKeyPress(ByRef tb As TextBox, ByRef pb As Button, ByRef e As KeyPressEventArgs)
        Dim idtt As Integer
        Dim szNewVal As String

        ' Both the text box and its button must be present before the key is processed.
        If IsNothing(tb) Or IsNothing(pb) Then
            Beep() 'This should never happen!
            Exit Sub
        End If

        ' Only Enter triggers a set; unlike DoNameChange, Tab gets no special handling here.
        If e.KeyChar <> ControlChars.Cr Then Exit Sub

        'Pull the index of this text box out of the text box's tag. 
        idtt = Val(tb.Tag)
        ' The slot index from the Tag must lie between 0 and nTenTestMax. A Tag that isn't numeric
        ' gives Val = 0 and therefore slot 0.
        If idtt < 0 Or idtt > nTenTestMax Then
            MsgBox("Unexpected index value in processing keypress event")
            Exit Sub
        End If

        'Set the value to the text in ....TestSet... and fun the push button set.
        szNewVal = tb.Text

        ' The box's text is passed to n10TestSetButton untrimmed, together with the slot index, so
        ' Enter does the same work as the set button.
        n10TestSetButton(idtt, szNewVal)

        e.Handled = True
        'change focus
        tb.Focus()
        ' Focus stays on the same box with its text selected, so the next value can be typed
        ' straight over it.
        tb.SelectAll()
    End Sub


    Private Sub n10TestSet0_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet0.KeyPress
        ' Each set handler pairs its box with the same-numbered button.
        DoSetKeyPress(n10TestSet0, n10TestBtn0, e)
    End Sub

    Private Sub n10TestSet1_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet1.KeyPress
        DoSetKeyPress(n10TestSet1, n10TestBtn1, e)
    End Sub

    Private Sub n10TestSet2_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet2.KeyPress
        DoSetKeyPress(n10TestSet2, n10TestBtn2, e)
    End Sub

    Private Sub n10TestSet3_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet3.KeyPress
        DoSetKeyPress(n10TestSet3, n10TestBtn3, e)
    End Sub

    Private Sub n10TestSet4_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet4.KeyPress
        DoSetKeyPress(n10TestSet4, n10TestBtn4, e)
    End Sub

    Private Sub n10TestSet5_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet5.KeyPress
        DoSetKeyPress(n10TestSet5, n10TestBtn5, e)
    End Sub

    Private Sub n10TestSet6_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet6.KeyPress
        DoSetKeyPress(n10TestSet6, n10TestBtn6, e)
    End Sub

    Private Sub n10TestSet7_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet7.KeyPress
        DoSetKeyPress(n10TestSet7, n10TestBtn7, e)
    End Sub

    Private Sub n10TestSet8_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet8.KeyPress
        DoSetKeyPress(n10TestSet8, n10TestBtn8, e)
    End Sub

    Private Sub n10TestSet9_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet9.KeyPress
        DoSetKeyPress(n10TestSet9, n10TestBtn9, e)
    End Sub

    Private Sub n10TestSet10_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet10.KeyPress
        DoSetKeyPress(n10TestSet10, n10TestBtn10, e)
    End Sub

    Private Sub n10TestSet11_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n10TestSet11.KeyPress
        DoSetKeyPress(n10TestSet11, n10TestBtn11, e)
    End Sub

#End Region

End Class
