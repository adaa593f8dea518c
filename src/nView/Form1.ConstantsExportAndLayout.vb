' Lays out and wires the 36-row entry panel, exports command files, reorders and deletes system
' tabs, picks number formats and imports model variables from XML. Row controls are found by name
' plus a numeric suffix inside Panel10Test. After any layout change, Set10TestControls stacks the
' rows and then ResizeValues divides the remaining width between the value and description labels,
' so the two are called in that order. Each tab maps to an entry in the 1-based szSystems array
' and its trimmed uppercase copy szSystemsUC, and moving or deleting a tab shifts both arrays.
' Export walks DataView1 and writes an "s name = value" line for each row that has a last-set
' value.
Imports System.IO
Imports System.IO.StringWriter
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports MMI32DataControl

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Default display format. CheckFormatAuto switches to scientific notation only when a value's
    ''' format is exactly this string; any other format is returned unchanged.
    ''' </summary>
    Private Const szcDefFmt As String = "0.0000"
    ''' <summary>
    ''' Number of entry-panel rows. The layout, resize and set-all loops below use the indices 0 to
    ''' 35 as literals, so those loops cover the same 36 rows only as long as both are edited
    ''' together.
    ''' </summary>
    Friend Const nTenTestMax As Integer = 36
    Friend Const nMaxColumns As Integer = 30
    Private Const szVarTableName As String = "vTable1"
    Private Const szcPaused As String = "(Paused)"
    Private Const szcLoading As String = "Loading..."
    Private Const szcEmptyVal As String = "(nul)"
    Private Const szcDefSys As String = "Default"
    Private Const szcModelSystem As String = "Model"
    Private Const szcModelControlSys As String = "Model Control"
    '----------------------------
    '	Data components
    '----------------------------

    Private szFullFileName As String
    ''' <summary>
    ''' Rows of this view are what SaveCMD exports and what the tab delete removes, both read
    ''' through GetRowFromIndex.
    ''' </summary>
    Friend WithEvents DataView1 As System.Data.DataView
    Friend WithEvents Mainpanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Holds every row control. Set10TestControls and ResizeValues look controls up by name in this
    ''' panel's Controls collection, so a row control parented anywhere else is silently skipped.
    ''' </summary>
    Friend WithEvents Panel10Test As System.Windows.Forms.Panel
    ''' <summary>
    ''' On panel resize this title is stretched to Mainpanel's width and pinned to the left edge.
    ''' </summary>
    Friend WithEvents TenTestTitle As System.Windows.Forms.Label

    ''' <summary>
    ''' Every set box's DragEnter is forwarded unchanged to the shared n10TestDragEnter, so the
    ''' per-row handlers differ only in which control they are attached to.
    ''' </summary>
    Private Sub n10TestSet3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet3.DragEnter
        n10TestDragEnter(sender, e)
    End Sub

    Private Sub n10TestSet4_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet4.DragEnter
        n10TestDragEnter(sender, e)
    End Sub

    Private Sub n10TestSet5_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet5.DragEnter
        n10TestDragEnter(sender, e)
    End Sub

    Private Sub n10TestSet6_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet6.DragEnter
        n10TestDragEnter(sender, e)
    End Sub

    Private Sub n10TestSet7_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet7.DragEnter
        n10TestDragEnter(sender, e)
    End Sub

    Private Sub n10TestSet8_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet8.DragEnter
        n10TestDragEnter(sender, e)
    End Sub

    Private Sub n10TestSet9_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet9.DragEnter
        n10TestDragEnter(sender, e)
    End Sub

    Private Sub n10TestSet10_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet10.DragEnter
        n10TestDragEnter(sender, e)
    End Sub

    Private Sub n10TestSet11_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet11.DragEnter
        n10TestDragEnter(sender, e)
    End Sub

    ''' <summary>
    ''' Rows 12 to 35 share this one handler through a single Handles list, so a new row control
    ''' needs its event added to this list to take part in dragging.
    ''' </summary>
    Private Sub n10TestSetX_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet13.DragEnter, n10TestSet14.DragEnter, n10TestSet15.DragEnter, n10TestSet16.DragEnter, n10TestSet17.DragEnter, n10TestSet18.DragEnter, n10TestSet19.DragEnter, n10TestSet20.DragEnter, n10TestSet21.DragEnter, n10TestSet22.DragEnter, n10TestSet23.DragEnter, n10TestSet24.DragEnter, n10TestSet25.DragEnter, n10TestSet26.DragEnter, n10TestSet27.DragEnter, n10TestSet28.DragEnter, n10TestSet29.DragEnter, n10TestSet30.DragEnter, n10TestSet31.DragEnter, n10TestSet32.DragEnter, n10TestSet33.DragEnter, n10TestSet34.DragEnter, n10TestSet35.DragEnter, n10TestSet12.DragEnter
        n10TestDragEnter(sender, e)
    End Sub

    ''' <summary>
    ''' Drops on name boxes and on set boxes all go to n10TestDragDrop. Sender is passed through, so
    ''' the shared routine sees which box was the target.
    ''' </summary>
    Private Sub n10TestName0_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName0.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName1.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName2.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName3.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName4_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName4.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName5_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName5.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName6_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName6.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName7_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName7.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName8_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName8.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName9_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName9.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName10_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName10.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestName11_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName11.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    ''' <summary>
    ''' Name boxes 12 to 35 are grouped on one handler, in the same way as the set boxes above.
    ''' </summary>
    Private Sub n10TestNameX_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestName13.DragDrop, n10TestName14.DragDrop, n10TestName15.DragDrop, n10TestName16.DragDrop, n10TestName17.DragDrop, n10TestName18.DragDrop, n10TestName19.DragDrop, n10TestName20.DragDrop, n10TestName21.DragDrop, n10TestName22.DragDrop, n10TestName23.DragDrop, n10TestName24.DragDrop, n10TestName25.DragDrop, n10TestName26.DragDrop, n10TestName27.DragDrop, n10TestName28.DragDrop, n10TestName29.DragDrop, n10TestName30.DragDrop, n10TestName31.DragDrop, n10TestName32.DragDrop, n10TestName33.DragDrop, n10TestName34.DragDrop, n10TestName35.DragDrop, n10TestName12.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    ''' <summary>
    ''' Drops on set boxes go to the same routine as drops on name boxes.
    ''' </summary>
    Private Sub n10Testset0_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet0.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet1.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset2_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet2.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset3_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet3.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset4_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet4.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset5_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet5.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset6_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet6.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset7_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet7.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset8_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet8.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset9_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet9.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset10_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet10.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10Testset11_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet11.DragDrop
        n10TestDragDrop(sender, e)
    End Sub

    Private Sub n10TestSetX_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles n10TestSet13.DragDrop, n10TestSet14.DragDrop, n10TestSet15.DragDrop, n10TestSet16.DragDrop, n10TestSet17.DragDrop, n10TestSet18.DragDrop, n10TestSet19.DragDrop, n10TestSet20.DragDrop, n10TestSet21.DragDrop, n10TestSet22.DragDrop, n10TestSet23.DragDrop, n10TestSet24.DragDrop, n10TestSet25.DragDrop, n10TestSet26.DragDrop, n10TestSet27.DragDrop, n10TestSet28.DragDrop, n10TestSet29.DragDrop, n10TestSet30.DragDrop, n10TestSet31.DragDrop, n10TestSet32.DragDrop, n10TestSet33.DragDrop, n10TestSet34.DragDrop, n10TestSet35.DragDrop, n10TestSet12.DragDrop
        n10TestDragDrop(sender, e)
    End Sub


    ''' <summary>
    ''' Moves the selected tab to the last position, then rotates its szSystems entry to the end so
    ''' the array order keeps matching the tab order.
    ''' </summary>
    Private Sub MoveTab2End_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveTab2End.Click
        '   Switch current tab to last position
        Dim tab, sys, nFoundSys As Integer
        Dim tabPage As TabPage
        tabPage = Me.TabControl1.SelectedTab
        '   Remove and add at the end
        Me.TabControl1.TabPages.Remove(tabPage)
        ' Removing and re-adding a page appends it at the end. It is reselected because removing
        ' it changes the control's selection.
        Me.TabControl1.TabPages.Add(tabPage)
        Me.TabControl1.SelectedTab = tabPage
        '   Switch order in arrays
        nFoundSys = -1
        For sys = 1 To nNumSystems
            If (szSystemsUC(sys) = tabPage.Text.Trim.ToUpper) Then
                nFoundSys = sys
                Exit For
            End If
        Next
        ' If no entry matches the title, the tab has already moved but both arrays stay as they
        ' were.
        If (nFoundSys < 0) Then Exit Sub
        ' Shift left, then put the moved name last. For example, A,B,C,D with B at index 2 and
        ' nNumSystems 4 becomes A,C,D,D, and then A,C,D,B.
        For tab = nFoundSys To nNumSystems - 1
            szSystems(tab) = szSystems(tab + 1)
        Next
        szSystems(nNumSystems) = tabPage.Text.Trim
        ' The uppercase copies are rebuilt for every slot so that later title lookups match the
        ' new order.
        For sys = 1 To nNumSystems
            szSystemsUC(sys) = szSystems(sys).Trim.ToUpper
        Next
    End Sub

    Private Sub TenTestMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles TenTestMenu.Popup

    End Sub

    ''' <summary>
    ''' The export dialog is preset with the current system as the file name and the save dialog's
    ''' folder. Anything other than OK aborts. Only the current view's rows are written, because
    ''' bExportAllTabs stays False.
    ''' </summary>
    Private Sub ExpCmdFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpCmdFile.Click
        Dim bExportAllTabs As Boolean
        Dim didok As System.Windows.Forms.DialogResult
        bExportAllTabs = False
        '	prompt for command file 
        With Me.dlgExportCmdFile
            .FileName = szCurSys
            .InitialDirectory = dlgSaveFile.InitialDirectory
            didok = .ShowDialog
            If (didok <> Windows.Forms.DialogResult.OK) Then Exit Sub
            SaveCMD(.FileName, bExportAllTabs)
        End With
        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes a text command file: a header line, a blank line, then one command per exported row.
    ''' Any runtime error jumps to ErrorSave, which closes the file and reports the failure.
    ''' </summary>
    Public Sub SaveCMD(ByVal szCmdFileName As String, ByVal bAllTabs As Boolean)
        ' This handler covers the whole export, so an error while writing rows also closes the file.
        On Error GoTo ErrorSave
        Dim dt As System.DateTime
        Dim dr As DataRow
        Dim nF As Integer
        Dim cmdLine As String
        dt = Now
        ' File number 1 is hard-coded. FileClose with no arguments closes every file opened
        ' through FileOpen, both here and in the error path.
        FileSystem.FileOpen(1, szCmdFileName, OpenMode.Output)
        ' The header starts with "!" and carries the creation date in the current culture's short
        ' date form.
        PrintLine(1, "!nView Command File Export Created " & dt.ToShortDateString)
        PrintLine(1)
        If (bAllTabs) Then
        Else
            ' Rows are visited in the view's current order. FormatCommandLine returns an empty
            ' string for rows without a last-set value, and those rows are skipped.
            For nF = 0 To Me.DataView1.Count - 1
                dr = GetRowFromIndex(nF)
                cmdLine = FormatCommandLine(dr)
                If Not (cmdLine = "") Then
                    PrintLine(1, cmdLine)
                End If
            Next
        End If

        FileClose()
        Exit Sub

' The file is closed before the message box. Lines written before the error remain in the file.
ErrorSave:
        FileClose()
        MsgBox("Error saving file " & szCmdFileName, MsgBoxStyle.Exclamation, "File Save Error")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds one set command from a row's Name and LastSet columns. For example, Name " Gain " and
    ''' LastSet "2.5" give "s Gain = 2.5"; a blank LastSet gives "".
    ''' </summary>
    Public Function FormatCommandLine(ByRef dr As DataRow) As String
        Dim line As String = ""
        Dim strName As String
        Dim strLastSet As String

        ' Both columns are converted straight to String. A DBNull value fails the conversion, and
        ' when this is called from SaveCMD that error lands in SaveCMD's error handler.
        strName = dr("Name")
        strName = strName.Trim
        strLastSet = dr("LastSet")
        strLastSet = strLastSet.Trim

        If (strLastSet = "") Then
        Else
            line = "s " + strName + " = " + strLastSet
        End If
        Return line

    End Function

    Private Sub Mainpanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Deletes the selected tab after confirmation: its rows are removed from DataView1 and
    ''' committed, the page is removed, and its entry is shifted out of the system arrays.
    ''' </summary>
    Private Sub MenuItemDeleteTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDeleteTab.Click
        '	Delete current tab
        Dim resp As MsgBoxResult
        Dim prompt As String
        Dim nf, sys As Integer
        Dim tabPage As TabPage
        Dim thisRow As DataRow
        Dim nFound As Integer
        tabPage = Me.TabControl1.SelectedTab
        prompt = "Delete Tab '" & tabPage.Text & "'?"
        resp = MsgBox(prompt, MsgBoxStyle.YesNoCancel, "Confirm Delete")
        ' Any answer other than Yes, including Cancel, leaves everything as it was.
        If (resp <> MsgBoxResult.Yes) Then Exit Sub
        ' At least one tab must remain, so the last remaining system cannot be deleted.
        If (nNumSystems = 1) Then
            MessageBox.Show("Cannot Delete all tabs", "Error deleteing tab", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' Each pass fetches index 0 rather than nf, so as rows are deleted the loop keeps taking
        ' whichever row is first. The Nothing check covers passes where no row is returned.
        For nf = 0 To Me.DataView1.Count
            thisRow = GetRowFromIndex(0)
            If Not (IsNothing(thisRow)) Then
                thisRow.Delete()
            End If
        Next nf

        ' Commits the deletions so the removed rows leave the underlying table rather than staying
        ' marked as deleted.
        Me.DataView1.Table.AcceptChanges()
        tabPage = Me.TabControl1.SelectedTab
        Me.TabControl1.TabPages.Remove(tabPage)
        nFound = -1
        ' Uses the same trimmed uppercase title match as MoveTab2End.
        For sys = 1 To nNumSystems
            If (szSystemsUC(sys) = tabPage.Text.Trim.ToUpper) Then
                nFound = sys
                Exit For
            End If
        Next
        ' If the title matches no entry, the page is already gone, but the counter and the
        ' modified flag are left unchanged.
        If (nFound < 0) Then Exit Sub
        ' Close the gap. For example, A,B,C with B at index 2 becomes A,C,C, and the next line
        ' clears the last slot to give A,C,Nothing.
        For sys = nFound To nNumSystems - 1
            szSystems(sys) = szSystems(sys + 1)
        Next
        szSystems(nNumSystems) = Nothing
        ' Cleared slots get Nothing in szSystemsUC too, because calling Trim on Nothing would
        ' fail.
        For sys = 1 To nNumSystems
            If (szSystems(sys) Is Nothing) Then
                szSystemsUC(sys) = Nothing
            Else
                szSystemsUC(sys) = szSystems(sys).Trim.ToUpper
            End If
        Next

        ' Decrement systems counter
        nNumSystems = nNumSystems - 1
        SetModified(True)
    End Sub

    ''' <summary>
    ''' Positions the entry rows. Each name, button, value and set control is placed relative to the
    ''' control with the previous index, and the descriptions are shown beside the values or hidden.
    ''' </summary>
    Private Sub Set10TestControls()
        Dim TabIdx As Integer
        Dim testY(36) As Integer
        '===================================================
        '	Special Controls for 10-Test entry table

        ' View System Menu
        If (MenuItemShowDescr.Enabled = True) Then
            ' The menu checks mirror the bView10TestDescr and bAutoFormat flags. The description
            ' check is only updated while that item is enabled.
            Me.MenuItemShowDescr.Checked = bView10TestDescr
        End If
        Me.MenuItemAutoFormat.Checked = bAutoFormat

        '====================================================
        Me.n10TestName0.TabIndex = 0
        ' Get reference y
        testY(0) = Me.n10TestName0.Top
        ' Name boxes stack downward from row 0 with a 6-pixel gap. A missing name or previous name
        ' leaves that row untouched.
        For TabIdx = 1 To 35
            Try

                Dim n10Test As TextBox = Panel10Test.Controls.Item("n10TestName" & TabIdx)
                Dim nPrev As TextBox = Panel10Test.Controls.Item("n10TestName" & TabIdx - 1)
                If (Not (n10Test Is Nothing)) AndAlso (Not (nPrev Is Nothing)) Then
                    ' Tab indices step by 3 so that name, set and button interleave across rows:
                    ' name0=0, set0=1, btn0=2, name1=3, set1=4, btn1=5, and so on.
                    n10Test.TabIndex = nPrev.TabIndex + 3
                    n10Test.Top = nPrev.Top + nPrev.Height + 6
                    n10Test.Left = nPrev.Left
                    ' Each row's name top is recorded so that buttons and values can be aligned to
                    ' it in the loops below.
                    testY(TabIdx) = n10Test.Top
                End If
            Catch ex As Exception
                ' A failed lookup or cast shows a message and stops this loop, so later rows keep
                ' their old positions.
                MessageBox.Show("Error setting tab controls: " + ex.Message)
                Exit For
            End Try
        Next
        Me.n10TestBtn0.TabIndex = 2
        ' The button column is anchored 20 pixels inside the panel's right edge, so it follows the
        ' panel width on resize.
        Me.n10TestBtn0.Left = (Me.Panel10Test.Width - Me.n10TestBtn0.Width - 20)
        For TabIdx = 1 To 35
            Try
                Dim n10Btn As Button = Panel10Test.Controls.Item("n10TestBtn" & TabIdx)
                Dim nPrev As Button = Panel10Test.Controls.Item("n10TestBtn" & TabIdx - 1)
                If (Not (n10Btn Is Nothing)) AndAlso (Not (nPrev Is Nothing)) Then
                    n10Btn.TabIndex = nPrev.TabIndex + 3
                    ' Buttons take their row's top from testY and their left from the previous
                    ' button, so the whole column shares btn0's left.
                    n10Btn.Top = testY(TabIdx)
                    n10Btn.Left = nPrev.Left
                End If
            Catch ex As Exception
                MessageBox.Show("Error setting tab controls: " + ex.Message)
                Exit For
            End Try
        Next
        For TabIdx = 1 To 35
            Try
                Dim n10Value As Label = Panel10Test.Controls.Item("n10TestValue" & TabIdx)
                Dim nPrev As Label = Panel10Test.Controls.Item("n10TestValue" & TabIdx - 1)
                If (Not (n10Value Is Nothing)) AndAlso (Not (nPrev Is Nothing)) Then
                    ' Value labels align to each name's top and share value0's left.
                    n10Value.Top = testY(TabIdx)
                    n10Value.Left = nPrev.Left
                End If
            Catch ex As Exception
                MessageBox.Show("Error setting value size: " + ex.Message)
                Exit For
            End Try
        Next
        Me.n10TestSet0.TabIndex = 1
        ' The set column sits 2 pixels to the left of the button column. ResizeValues measures the
        ' free width from this position.
        Me.n10TestSet0.Left = Me.n10TestBtn0.Left - Me.n10TestSet0.Width - 2
        For TabIdx = 1 To 35
            Try
                Dim n10Set As TextBox = Panel10Test.Controls.Item("n10TestSet" & TabIdx)
                Dim nPrev As TextBox = Panel10Test.Controls.Item("n10TestSet" & TabIdx - 1)
                If (Not (n10Set Is Nothing)) AndAlso (Not (nPrev Is Nothing)) Then
                    n10Set.TabIndex = nPrev.TabIndex + 3
                    ' Set boxes stack by their own heights and the same 6-pixel gap. They line up
                    ' with the names only while both kinds of box have equal heights.
                    n10Set.Top = nPrev.Top + nPrev.Height + 6
                    n10Set.Left = nPrev.Left
                End If
            Catch ex As Exception
                MessageBox.Show("Error setting tab controls: " + ex.Message)
                Exit For
            End Try
        Next

        ' Set visibility of Descriptions
        If (bView10TestDescr = True) Then
            ' Show descriptions
            For TabIdx = 0 To 35
                Try
                    Dim n10Value As Label = Panel10Test.Controls.Item("n10TestValue" & TabIdx)
                    Dim n10Desc As Label = Panel10Test.Controls.Item("n10TestDesc" & TabIdx)
                    If (Not (n10Value Is Nothing)) AndAlso (Not (n10Desc Is Nothing)) Then
                        n10Desc.Visible = True
                        n10Desc.Top = n10Value.Top
                        ' Each description sits 2 pixels right of its value label. Its width is
                        ' set afterwards by ResizeValues.
                        n10Desc.Left = n10Value.Left + n10Value.Width + 2
                    End If
                Catch ex As Exception
                    MessageBox.Show("Error setting value size: " + ex.Message)
                    ' Unlike the other loops, an error here exits the whole method.
                    Exit Sub
                End Try
            Next
        Else
            ' Hide Descriptions
            For TabIdx = 0 To 35
                Try
                    Dim n10Desc As Label = Panel10Test.Controls.Item("n10TestDesc" & TabIdx)
                    If (Not (n10Desc Is Nothing)) Then
                        ' When descriptions are off they are only hidden; their size and position
                        ' are left as they were.
                        n10Desc.Visible = False
                    End If
                Catch ex As Exception
                    MessageBox.Show("Error setting value size: " + ex.Message)
                    Exit For
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Applies every row that has both a name and a set value by calling n10TestSetButton with the
    ''' row index and the trimmed set text, as if each row's button had been pressed.
    ''' </summary>
    Private Sub MenuItemSetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSetAll.Click
        Dim TabIdx As Integer = 0

        '===================================================
        '	Special Controls for 10-Test entry table

        ' View System Menu
        If (bView10Test = True) Then

            For TabIdx = 0 To 35
                Try
                    Dim n10Name As TextBox = Panel10Test.Controls.Item("n10TestName" & TabIdx)
                    Dim n10Set As TextBox = Panel10Test.Controls.Item("n10TestSet" & TabIdx)
                    ' A row whose name or set control is missing yields Nothing, so reading its
                    ' Text throws. The Catch reports this and stops the loop.
                    If (Not (String.IsNullOrEmpty(n10Name.Text.Trim))) Then
                        If (Not (String.IsNullOrEmpty(n10Set.Text.Trim))) Then
                            n10TestSetButton(TabIdx, n10Set.Text.Trim)
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show("Error setting values: " + ex.Message)
                    Exit For
                End Try
            Next
        End If

    End Sub

    Private Sub MenuItemShowDescr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemShowDescr.Click
        ' Toggles the description column. The layout is only redone while the entry panel is
        ' shown.
        bView10TestDescr = Not (bView10TestDescr)
        If (bView10Test = True) Then
            '   reset 10-test selection
            Set10TestControls()
            Me.ResizeValues()
        End If

    End Sub

    Private Sub MenuItemAutoFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemAutoFormat.Click
        ' Toggles auto-formatting and updates the menu check through Set10TestControls when the
        ' panel is shown.
        bAutoFormat = Not (bAutoFormat)
        If (bView10Test = True) Then
            '   reset 10-test selection
            Set10TestControls()
            Me.ResizeValues()
        End If

    End Sub

    Private Sub Panel10Test_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel10Test.Resize
        ' Rows are positioned first because ResizeValues measures from the positions of set0 and
        ' name0.
        Set10TestControls()
        Me.ResizeValues()
        Me.TenTestTitle.Width = Me.Mainpanel.Width
        Me.TenTestTitle.Left = 0
    End Sub

    ''' <summary>
    ''' Splits the free width between name0's right edge and set0's left edge among the value and
    ''' description labels of every row.
    ''' </summary>
    Private Sub ResizeValues()
        Dim fWidth As Double
        Dim fPct As Double
        Dim newWidth As Integer

        ' For example, set0.Left 400, name0.Left 10 and name0.Width 100 give 400 - 8 - 112 = 280
        ' pixels.
        fWidth = Me.n10TestSet0.Left - 8 - (Me.n10TestName0.Left + Me.n10TestName0.Width + 2)
        fPct = 0.3
        If (bView10TestDescr = True) Then
            Dim newDesc As Integer
            ' With descriptions shown, values get 30% and descriptions the rest less 4 pixels. For
            ' 280 that gives values 84 and descriptions 192, with each description starting 86
            ' pixels right of its value's left edge.
            newWidth = CInt(fWidth * fPct)
            newDesc = CInt(fWidth - newWidth - 4)
            For TabIdx As Integer = 0 To 35
                Try
                    Dim n10Value As Label = Panel10Test.Controls.Item("n10TestValue" & TabIdx)
                    Dim n10Desc As Label = Panel10Test.Controls.Item("n10TestDesc" & TabIdx)
                    If (Not (n10Value Is Nothing)) AndAlso (Not (n10Desc Is Nothing)) Then
                        n10Value.Width = newWidth
                        n10Desc.Width = newDesc
                        n10Desc.Left = n10Value.Left + newWidth + 2
                    End If
                Catch ex As Exception
                    MessageBox.Show("Error setting value size: " + ex.Message)
                    Exit Sub
                End Try
            Next

        Else
            For TabIdx As Integer = 0 To 35
                Try
                    Dim n10Value As Label = Panel10Test.Controls.Item("n10TestValue" & TabIdx)
                    Dim n10Name As TextBox = Panel10Test.Controls.Item("n10TestName" & TabIdx)
                    If (Not (n10Value Is Nothing)) AndAlso (Not (n10Name Is Nothing)) Then
                        ' Without descriptions, values take the whole width. The Double is
                        ' converted implicitly to the Integer Width.
                        n10Value.Width = fWidth
                    End If
                Catch ex As Exception
                    MessageBox.Show("Error setting value size: " + ex.Message)
                    Exit For
                End Try
            Next
        End If
    End Sub
    ''' <summary>
    ''' Picks the display format for a value. For example, with the default format 0.00005 gives
    ''' "E4", 250000000 gives "E4", and 5 keeps "0.0000". A non-default format is returned as given.
    ''' </summary>
    Private Function CheckFormatAuto(ByVal vVal As Object, ByVal strFmt As String) As String
        Dim val As Double
        '   Input: value to convert, orig format descriptor
        '   Output: format descriptor to use for this value.
        CheckFormatAuto = szcDefFmt
        ' Non-numeric input returns the default format whatever strFmt was.
        If Not (IsNumeric(vVal)) Then Exit Function
        If (strFmt = szcDefFmt) Then
            val = vVal
            ' Only positive values below 0.0001 or above 1e8 switch to "E4". Zero and negative
            ' values keep the default.
            If (val > 0) And (val < 0.0001) Then
                CheckFormatAuto = "E4"
            ElseIf (val > 100000000.0) Then
                CheckFormatAuto = "E4"
            End If
        Else
            CheckFormatAuto = strFmt
        End If
    End Function


    '----------------------------------------------------
    '	ImportMMI32Data
    '		Load model variable information from a disk file.
    '----------------------------------------------------
    Private Function ImportMMI32Data(ByVal szFilename As String) As Boolean
        ' Reads the file named by the szFullFileName field and adds each module variable through
        ' QuickAdd. Returns True once at least one variable is added.
        Dim modEntry As String
        Dim varUnits As String
        Dim varName As String
        Dim result As Boolean = False

        Dim InitVarDS As MMI32DataControl.MMSdata
        Dim ModuleRow As MMI32DataControl.MMSdata.MMSModuleRow
        Dim ModVariables() As MMI32DataControl.MMSdata.ModVariablesRow
        Dim relObject As Object
        ' The extension check ignores case. Any file without an .xml extension returns False
        ' without being read.
        If (String.Compare(".xml", Path.GetExtension(szFullFileName), True) = 0) Then
            If (mmi32data.ReadXMLData(szFullFileName, "undefined")) Then
                InitVarDS = mmi32data.GetInitVarsTable
                ModVariables = Nothing
                ' Every child relation of the module table is paired with every module row. Only
                ' relations whose child table is ModVariables yield variables.
                For Each relObject In InitVarDS.MMSModule.ChildRelations
                    For Each ModuleRow In InitVarDS.MMSModule.Rows
                        modEntry = ModuleRow.moduleid
                        If (relObject.ChildTable.TableName = "ModVariables") Then
                            ModVariables = ModuleRow.GetChildRows(relObject)
                            For Each varEntry As MMI32DataControl.MMSdata.ModVariablesRow In ModVariables
                                varName = varEntry.name
                                If (String.IsNullOrEmpty(varName)) Then
                                    ' An unnamed variable is given the name Prefix + moduleid +
                                    ' Suffix, and the synthesized name is traced. If that is still
                                    ' empty, the variable is skipped.
                                    varName = varEntry.Prefix + varEntry.moduleid + varEntry.Suffix
                                    Trace.WriteLine("Module: " + modEntry + "   Variable: " + varName)
                                End If
                                If Not (String.IsNullOrEmpty(varName)) Then
                                    ' Set the units
                                    If (varEntry.useSI = True) Then
                                        ' Units come from the SI column when the variable's useSI
                                        ' flag is set, and from the plain units column otherwise.
                                        varUnits = varEntry.UnitsSI
                                    Else
                                        varUnits = varEntry.units
                                    End If
                                    ' Put in Units List
                                    QuickAdd(varName, varEntry.description, varUnits, modEntry, 1, 0, varEntry.Format)
                                    result = True
                                    ' Each added variable sets szCurSys, so after the loop it
                                    ' holds the module id of the last variable added.
                                    szCurSys = modEntry
                                End If
                            Next
                        End If
                    Next
                Next
            End If
        End If
        Return result
    End Function

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The entry panel fills Mainpanel minus a 12-pixel width margin and minus the heights of
        ' the status bar, tab control and toolbar.
        Me.Panel10Test.Width = Me.Mainpanel.Width - 12
        Me.Panel10Test.Height = Me.Mainpanel.Height - StatusBar1.Height - TabControl1.Height _
                                - Me.MainToolbar.Height

    End Sub

End Class
