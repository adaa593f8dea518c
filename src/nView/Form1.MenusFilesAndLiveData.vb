' Handles the main form's menus, toolbar and lifecycle events, opening and saving the XML data
' file with a four-entry recent-file list, and the live link to the AxMMI32lib model control. Load
' parses the command line, builds the default template rows, registers with the model, restores
' saved settings and column layout, then resumes updates and opens any file that was named. Every
' path that discards data asks CheckModifiedFlag first, then clears or reloads nViewData.vTable1,
' calls CreateList so the control's variable list and each row's iIndex match the new rows, and
' marks the file unmodified. NewData events then refresh values, track update lag against the
' model's qqrtsleep value, and pass the model time to each open nViewSet window. Those windows
' take and release numbers through the abNextWindowNumber slot array.
Imports System.Xml
Imports System.IO
Imports System.ComponentModel
Imports NView.nView_xsd

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each theme menu handler passes one nViewTheme value to SetColorScheme and leaves its
    ''' optional argument at the default.
    ''' </summary>
    Private Sub MenuDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuDefault.Click
        SetColorScheme(nViewTheme.cDefault)
    End Sub

    Private Sub MenuBlueBlue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuBlueBlue.Click
        SetColorScheme(nViewTheme.cBlueBlue)
    End Sub

    Private Sub MenuRed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuRed.Click
        SetColorScheme(nViewTheme.cRed)
    End Sub

    Private Sub MenuPurple_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPurple.Click
        SetColorScheme(nViewTheme.cPurple)
    End Sub

    Private Sub MenuBlueGrey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuBlueGrey.Click
        SetColorScheme(nViewTheme.cBlueGrey)
    End Sub

    Private Sub MenuGreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuGreen.Click
        SetColorScheme(nViewTheme.cGreen)
    End Sub

    Private Sub MenuDark_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuDark.Click
        SetColorScheme(nViewTheme.cDark)
    End Sub

    ''' <summary>
    ''' Records the theme in nCurrentTheme, then sets the grid's caption, background and alternating
    ''' row colors. _captionForeColor is kept apart from DataGrid1.CaptionForeColor and differs from
    ''' it in every theme except cDark. A theme that matches no case still updates nCurrentTheme and
    ''' still recolors the Basic View.
    ''' </summary>
    Public Sub SetColorScheme(ByVal theme As nViewTheme, Optional ByVal bWarnChange As Boolean = True)
        nCurrentTheme = theme
        Select Case theme
            Case nViewTheme.cDefault
                DataGrid1.CaptionBackColor = Color.FromName("Window")
                _captionForeColor = Color.Black
                DataGrid1.CaptionForeColor = Color.FromName("ControlText")
                DataGrid1.BackColor = Color.FromName("Window")
                DataGrid1.AlternatingBackColor = Color.Gainsboro
            Case nViewTheme.cPurple
                DataGrid1.CaptionBackColor = Color.MediumSlateBlue
                _captionForeColor = Color.Black
                DataGrid1.CaptionForeColor = Color.Lavender
                DataGrid1.BackColor = Color.Lavender
                DataGrid1.AlternatingBackColor = Color.Thistle
            Case nViewTheme.cBlueGrey
                DataGrid1.CaptionBackColor = Color.LightSteelBlue
                _captionForeColor = Color.Black
                DataGrid1.CaptionForeColor = Color.DarkBlue
                DataGrid1.BackColor = Color.LightGray
                DataGrid1.AlternatingBackColor = Color.Silver
            Case nViewTheme.cBlueBlue
                DataGrid1.CaptionBackColor = Color.LightSteelBlue
                _captionForeColor = Color.Black
                DataGrid1.CaptionForeColor = Color.DarkSlateBlue
                DataGrid1.BackColor = Color.AliceBlue
                DataGrid1.AlternatingBackColor = Color.LightSteelBlue
            Case nViewTheme.cRed
                DataGrid1.CaptionBackColor = Color.Firebrick
                _captionForeColor = Color.Black
                DataGrid1.CaptionForeColor = Color.LightGray
                DataGrid1.BackColor = Color.MistyRose
                DataGrid1.AlternatingBackColor = Color.Snow
            Case nViewTheme.cGreen
                DataGrid1.CaptionBackColor = Color.SeaGreen
                _captionForeColor = Color.Black
                DataGrid1.CaptionForeColor = Color.LightGray
                DataGrid1.BackColor = Color.DarkSeaGreen
                DataGrid1.AlternatingBackColor = Color.Honeydew
            Case nViewTheme.cDark
                DataGrid1.CaptionBackColor = Color.Black
                _captionForeColor = Color.LightGray
                DataGrid1.CaptionForeColor = Color.LightGray
                DataGrid1.BackColor = Color.DimGray
                DataGrid1.AlternatingBackColor = Color.DarkSlateGray
        End Select
        ' Runs after every branch so the Basic View controls follow the scheme just applied to the
        ' grid.
        Set10TestColors()
    End Sub

    ''' <summary>
    ''' Only a Cancel from CheckModifiedFlag keeps the form open. That covers the user pressing
    ''' Cancel and also a Yes whose save was cancelled or failed. A No closes without saving.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, _
                                  ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If CheckModifiedFlag() = MsgBoxResult.Cancel Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Requires exactly the Ctrl modifier, so Ctrl+Shift+V does not paste. The key press is
    ''' swallowed only when MyPasteEventBasicView returns True.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Operation 'Paste' (on ctrl + V key press) in 10Test control array
        If Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.V AndAlso bView10Test Then e.SuppressKeyPress = MyPasteEventBasicView()
    End Sub

    ''' <summary>
    ''' The order matters: layout, then the command line, then template rows, then model
    ''' registration, then config and columns, then the Basic View. Updates resume only after that,
    ''' and any requested file is opened last.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim nRemArgs As Integer
        Dim args As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim szOpenFile As String = String.Empty

        TabControl1.Dock = DockStyle.Top
        Mainpanel.Dock = DockStyle.Fill

        ' Places the Basic View panel below the tab strip and toolbar. It lines up the first row
        ' of its controls 2 pixels under the title.
        Panel10Test.Top = TabControl1.Height + MainToolbar.Height
        TenTestTitle.Top = 0
        TenTestTitle.Left = 0
        n10TestName0.Left = 0
        n10TestName0.Top = TenTestTitle.Height + 2
        n10TestValue0.Top = TenTestTitle.Height + 2
        n10TestSet0.Top = TenTestTitle.Height + 2
        n10TestDesc0.Top = TenTestTitle.Height + 2
        n10TestBtn0.Top = TenTestTitle.Height + 2
        GridPanel.Dock = DockStyle.Fill

        ' "/?" or "-?" is recognised only as the first argument, and the rest of the line is then
        ' ignored. Otherwise numeric arguments set nDDN and all others set the file to open, with
        ' later ones winning. For example "3 a.xml 5" gives nDDN 5 and file a.xml.
        args = My.Application.CommandLineArgs
        nRemArgs = args.Count
        If nRemArgs > 0 Then
            If (args(0) = "/?" Or args(0) = "-?") Then
                Dim arg As String = My.Application.Info.AssemblyName & " command line [ddn] [file name]"
                MessageBox.Show(arg, "Command line help", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                For index = 0 To nRemArgs - 1
                    If IsNumeric(args(index)) Then
                        nDDN = CInt(args(index))
                    Else
                        szOpenFile = args(index)
                    End If
                Next
            End If
        End If
        ' Clamps nDDN to the range 1..16 whether or not a number was given. For example 0 becomes
        ' 1 and 20 becomes 16.
        If nDDN < 1 Then nDDN = 1
        If nDDN > 16 Then nDDN = 16

        SetLoading(True)                 ' Pause drawing of Grid while Loading, else it's awful slow
        PauseUpdates(True)                  ' Pause all updates till Register call is complete

        ' FileNew ends with SetLoading(False), so grid drawing resumes inside it while updates
        ' stay paused until further down.
        FileNew()                           ' Create default templates for viewing data

        RegisterScreen()                    ' connect the source MMI32OC --> nView
        ' Configuration is read only after registration, and InitColumns then applies the saved
        ' column widths to the grid.
        nCfg.GetConfig(Me)
        InitColumns()                       ' Read in column widths

        ShowHideColumns()                   ' Make sure data view matches user settings

        ' Attach conditional column update event after loading data
        AddHandler nViewData.Tables(szVarTableName).ColumnChanging, _
                    AddressOf nView_ColumnChanging


        ' The 10Test controls are created first. The view is then either built with Int10TestView
        ' or passed to ShowHide10Test, depending on the saved bView10Test state.
        Set10TestControls()
        If bView10Test Then
            Int10TestView()
        Else
            ShowHide10Test()
        End If

        'NOTE: Data locking (PauseUpdates); 
        '       If updates were missed because PauseUpdate was on when new value came in
        '       fix by doing a refresh.
        ' Resumed after the view is set up: leaving Basic View (ShowHide10Test) pauses.
        PauseUpdates(False)         ' Resume updates

        ' Marks the template rows and loaded settings as unmodified, so closing straight away does
        ' not prompt to save.
        SetModified(False)          ' Set file status to unmodified

        'Set recent file menu item
        SetMRUMenuText()

        ' Set before the command-line file is opened. fileOpenMe is called with bShowOk False, so
        ' no save prompt appears during startup.
        bInitComplete = True

        If szOpenFile <> String.Empty Then
            fileOpenMe(szOpenFile, False)
        End If

    End Sub            ' Form1_Load()


    ''' <summary>
    ''' Saves the configuration through nCfg whenever the Closing event is raised, apart from the
    ''' modified-data prompt in Form1_FormClosing.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, _
                                ByVal e As CancelEventArgs) Handles Me.Closing
        nCfg.SaveConfig(Me)
    End Sub                   ' Form1_Closing()


    ''' <summary>
    ''' Each MRU handler opens its slot (1 to 4) only when the stored path is not blank.
    ''' fileOpenMe's default bShowOk of True asks about unsaved changes first.
    ''' </summary>
    Private Sub MRU1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MRU1.Click
        If Len(nCfg.szlMRU(1).Trim) > 0 Then
            fileOpenMe(nCfg.szlMRU(1))
        End If
    End Sub


    Private Sub MRU2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MRU2.Click
        If Len(nCfg.szlMRU(2).Trim) > 0 Then
            fileOpenMe(nCfg.szlMRU(2))
        End If
    End Sub


    Private Sub MRU3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MRU3.Click
        If Len(nCfg.szlMRU(3).Trim) > 0 Then
            fileOpenMe(nCfg.szlMRU(3))
        End If
    End Sub


    Private Sub MRU4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MRU4.Click
        If Len(nCfg.szlMRU(4).Trim) > 0 Then
            fileOpenMe(nCfg.szlMRU(4))
        End If
    End Sub


    ''' <summary>
    ''' Builds a menu caption with the prefix "&amp;n ", where the ampersand makes the digit the
    ''' menu's access key and Trim removes the leading space Str adds. A path over 35 characters
    ''' becomes "..." plus its last 32 characters; a 50-character path, for example, gives 35
    ''' characters after the prefix. A Nothing path yields just the prefix, such as "&amp;1 ".
    ''' </summary>
    Private Function GetMruText(ByVal szFullFileName As String, ByRef n As Integer) As String
        Dim nLen As Integer
        Dim szOrderNum As String = "&" & Str(n).Trim & " "
        Dim szFile As String
        Dim szRet As String

        If IsNothing(szFullFileName) Then
            szFile = ""
        Else
            szFile = szFullFileName.Trim
        End If

        szRet = szOrderNum & szFile

        nLen = Len(szFullFileName)
        If nLen > 35 Then
            szFile = "..." & Strings.Right(szFile, 32)
            szRet = szOrderNum & szFile
        End If

        Return szRet
    End Function              ' GetMruText()

    ''' <summary>
    ''' An empty slot produces only the three-character prefix. Any caption longer than 3 characters
    ''' therefore means a real path, and only those items are shown.
    ''' </summary>
    Private Sub SetMRUMenuText()
        MRU1.Text = GetMruText(nCfg.szlMRU(1), 1)
        MRU2.Text = GetMruText(nCfg.szlMRU(2), 2)
        MRU3.Text = GetMruText(nCfg.szlMRU(3), 3)
        MRU4.Text = GetMruText(nCfg.szlMRU(4), 4)

        If Len(MRU4.Text) > 3 Then MRU4.Visible = True Else MRU4.Visible = False
        If Len(MRU3.Text) > 3 Then MRU3.Visible = True Else MRU3.Visible = False
        If Len(MRU2.Text) > 3 Then MRU2.Visible = True Else MRU2.Visible = False
        If Len(MRU1.Text) > 3 Then MRU1.Visible = True Else MRU1.Visible = False

    End Sub              ' SetMRUMenuText()


    ''' <summary>
    ''' Uses an exact string match against the four slots, and if a path appears twice the last
    ''' match wins. A new path pushes the others down and drops slot 4: A,B,C,D plus E gives
    ''' E,A,B,C. A path already listed swaps with slot 1: opening C gives C,B,A,D. The list is then
    ''' saved and the menu captions rebuilt.
    ''' </summary>
    Private Sub UpdateMRU(ByVal szFullFileName As String)
        Dim n As Integer
        Dim nLoadedPos As Integer

        ' Check if it is already in the MRU list, if so update it
        nLoadedPos = -1
        For n = 1 To 4
            If szFullFileName = nCfg.szlMRU(n) Then
                nLoadedPos = n
            End If
        Next

        ' If file is not loaded, just add at top
        If (nLoadedPos < 0) Then
            ' Bump down other 3 files if not loaded
            nCfg.szlMRU(4) = nCfg.szlMRU(3).Trim
            nCfg.szlMRU(3) = nCfg.szlMRU(2).Trim
            nCfg.szlMRU(2) = nCfg.szlMRU(1).Trim
            nCfg.szlMRU(1) = szFullFileName.Trim
        Else        ' File is loaded, switch pos with file at top of list
            nCfg.szlMRU(nLoadedPos) = nCfg.szlMRU(1)
            nCfg.szlMRU(1) = szFullFileName
        End If

        nCfg.SaveMRUList()

        SetMRUMenuText()
    End Sub

    Private Sub MenuShowSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuShowSet.Click
        Dim dr As DataRow

        ' GetHitTestRow returns Nothing when no valid row is under the last click, and then no
        ' dialog opens.
        dr = GetHitTestRow()

        'if exit by error this will have no rows
        If (IsNothing(dr)) Then
            Return
        End If

        ShowSetDlg(dr)
    End Sub                   ' MenuShowSet_Click()

    Private Sub MenuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAbout.Click
        Dim dlgAbout As New AboutDlg

        dlgAbout.ShowDialog()
    End Sub                   ' MenuAbout_Click()


    ''' <summary>
    ''' Any runtime error, such as reading dr(0) when no valid row was hit, jumps to ErrExit and
    ''' ends the handler silently.
    ''' </summary>
    Private Sub MenuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDeleteRow.Click
        On Error GoTo ErrExit
        Dim dr As nView_xsd.vTable1Row
        Dim res As DialogResult
        Dim arg As String

        dr = GetHitTestRow()

        arg = "Delete Row for Variable '" + dr(0) + "'"
        res = MsgBox(arg, MsgBoxStyle.YesNoCancel, "Confirm Delete")

        ' MsgBox returns a MsgBoxResult, compared here with DialogResult.Yes; both enums give Yes
        ' the value 6. No and Cancel both leave the row alone.
        If res <> DialogResult.Yes Then
            Return
        End If

        If Not IsNothing(dr) Then
            ' Delete marks the row as deleted in the DataSet, so the next WriteXml no longer
            ' writes it.
            dr.Delete()
        End If

        Exit Sub

ErrExit:        ' this case indicates of selected line is not valid.

    End Sub                   ' MenuDeleteRow_Click()

    ''' <summary>
    ''' Stores the press position and arms dragging for the grid's other mouse handlers, which read
    ''' LastX, LastY and bDoDrag.
    ''' </summary>
    Private Sub DataGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseDown
        LastX = e.X
        LastY = e.Y
        bDoDrag = True
    End Sub                   ' DataGrid1_MouseDown()

    ''' <summary>
    ''' Commands are chosen by button position: 0 new, 1 open, 2 save, 3 nothing, and 4 toggles the
    ''' pause. Reordering the toolbar buttons changes this mapping.
    ''' </summary>
    Private Sub MainToolbar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles MainToolbar.ButtonClick
        Dim cmd As Integer
        cmd = MainToolbar.Buttons.IndexOf(e.Button)

        Select Case (cmd)
            Case 0 : FileNew()
            Case 1 : FileOpen()
            Case 2 : FileSave()
            Case 3
            Case 4 : PauseUpdates(Not flgPauseUpdates)
        End Select

    End Sub                   ' MainToolbar_ButtonClick()

    Private Sub MenusmPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenusmPause.Click
        ' Same toggle as toolbar button 4, so both stay consistent through flgPauseUpdates.
        PauseUpdates(Not flgPauseUpdates)
    End Sub                   ' MenusmPause_Click()

    Private Sub MenuViewResetcw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewResetcw.Click
        ' Passes True to InitColumns, then reapplies column visibility, because the reset widths
        ' alone do not hide the columns the current view mode excludes.
        InitColumns(True)
        ShowHideColumns()
    End Sub                   ' MenuViewResetcw_Click()

    Private Sub MenuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuNew.Click
        FileNew()
    End Sub

    Private Sub MenuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOpen.Click
        FileOpen()
    End Sub

    Private Sub MenuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuClose.Click
        ' Closes the current file: after the save prompt, ClearData returns to an empty, untitled start.
        If CheckModifiedFlag() = MsgBoxResult.Cancel Then Return
        ClearData()
        szFullFileName = ""
        updateTitle()
        updateTabNames()
        If bView10Test Then ShowHide10Test()
        SetModified(False)
    End Sub

    Private Sub MenuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSave.Click
        FileSave()
    End Sub

    Private Sub MenuSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSaveAs.Click
        FileSaveAs()
    End Sub

    Private Sub MenuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuExit.Click
        ' Form1_FormClosing asks about modified data, and Form1_Closing saves the configuration.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unregisters, then runs RegisterScreen again with the current nDDN. The Connected event that
    ''' follows rebuilds the variable list through CreateList.
    ''' </summary>
    Private Sub MenuReconnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuReconnect.Click
        AxMMI32lib.UnregisterScreen()
        RegisterScreen()
    End Sub

    Private Sub MenuFilterAdvanced_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFilterAdvanced.Click
        Dim szFilter As String, szPrompt As String, szTitle As String

        szTitle = "Enter Filter"
        szPrompt = "Wildcards (*) at beginning or end of expression is allowed, but not in middle of expression.  Use *.* to remove filter."
        ' The trimmed text is passed to SetFilter unchanged as the whole filter expression. "*.*"
        ' becomes an empty filter, and Cancel in InputBox already returns an empty string.
        szFilter = InputBox(szPrompt, szTitle, "*.*")
        szFilter = szFilter.Trim()
        If (szFilter = "*.*") Then
            szFilter = ""
        End If
        SetFilter(szCurSys, szFilter)
    End Sub     ' MenuFilterAdvanced_Click()

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' Clears the filter for the current system.
        SetFilter(szCurSys, "")
    End Sub     ' MenuItem5_Click()

    Private Sub MenuEditFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuEditFont.Click
        ' The dialog result is compared with MsgBoxResult.Ok, whose value 1 equals
        ' DialogResult.OK. Any other result leaves the font unchanged.
        Dim res As MsgBoxResult = dlgFont.ShowDialog

        If res <> MsgBoxResult.Ok Then Return

        ' The font goes to the grid, to My.Settings (saved at once) and to nCfg. While the Basic
        ' View is showing, its colors, controls and value sizes are also rebuilt to fit the new
        ' font.
        DataGrid1.Font = dlgFont.Font
        My.Settings.FontType = dlgFont.Font
        My.Settings.Save()
        ' update the new font size in NViewConfig
        nCfg.SetFont(dlgFont.Font)

        If bView10Test Then
            ' Update 10Test Size
            Set10TestColors()
            Set10TestControls()
            ResizeValues()
        End If
    End Sub     ' MenuEditFont_Click()

    Private Sub ResetList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetList.Click
        CreateList()
    End Sub     ' ResetList_Click()


    Private Sub MenuFilterNameLike_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFilterNameLike.Click
        Dim szFilter As String, szPrompt As String, szTitle As String

        szTitle = "Enter Filter"
        szPrompt = "Wildcards (*) at beginning or end of expression is allowed, but not in middle of expression.  Use *.* to remove filter."
        szFilter = InputBox(szPrompt, szTitle, "*.*")
        szFilter = szFilter.Trim()
        ' Cancel or an empty entry, like *.*, removes the filter.
        Select Case szFilter
            Case "*.*", ""
                szFilter = ""
            Case Else
                ' Wraps the entry in a LIKE filter on the Name column and doubles single quotes
                ' for the DataColumn expression syntax. For example abc* gives Name LIKE 'abc*',
                ' and O'Hare gives Name LIKE 'O''Hare'.
                szFilter = "Name LIKE '" + szFilter.Replace("'", "''") + "'"
        End Select
        SetFilter(szCurSys, szFilter)
    End Sub


    Private Sub MenuShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuShowAll.Click
        ' The three view-mode flags are kept mutually exclusive. Each handler sets one flag and
        ' clears the other two before ShowHideColumns applies them.
        bShowAll = True
        bShowMin = False
        bShowCommon = False
        ShowHideColumns()
    End Sub

    Private Sub MenuShowMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuShowMin.Click
        bShowMin = True
        bShowAll = False
        bShowCommon = False
        ShowHideColumns()
    End Sub

    Private Sub MenuShowCommon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuShowCommon.Click
        bShowCommon = True
        bShowAll = False
        bShowMin = False
        ShowHideColumns()
    End Sub

    ''' <summary>
    ''' Names shorter than 35 characters are shown whole. Longer ones become "..." plus their last
    ''' 35 characters, trimmed. An empty name gives the title "nView - ".
    ''' </summary>
    Public Sub updateTitle()
        Dim nLen As Integer
        Dim szFile As String

        nLen = Len(szFullFileName)
        If nLen < 35 Then
            szFile = szFullFileName
        Else
            szFile = "..." & Strings.Right(szFullFileName, 35).Trim
        End If

        Me.Text = "nView - " & szFile
    End Sub

    ''' <summary>
    ''' Builds the default template: model-system variables first, then model-control variables,
    ''' ending with szCurSys on szcDefSys. CreateList then registers every template name with the
    ''' model control. A Cancel at the save prompt leaves the current data untouched.
    ''' </summary>
    Public Sub FileNew()
        Dim dr As DataRow       ' genericly used data set line pointer

        '"Modified" flag checked before delete, else do it twice
        Select Case CheckModifiedFlag()
            Case MsgBoxResult.Cancel
                Return
        End Select

        SetLoading(True)                 ' Pause drawing of Grid while Loading, else it's awful slow
        ClearData()
        szCurSys = szcModelSystem

        QuickAdd("T", "Model Time", "Sec", szcModelSystem, 1.0, 0, "#,##0.00")
        QuickAdd("szModel", "Model Name", "", szcModelSystem, 1.0, 0, "#,##0.00")
        QuickAdd("QQNIT", "Last # iterations", "", szcModelSystem, 1.0, 0, "#,##0.00")
        QuickAdd("qqrtsleep", "RealTime Performance Indicator", "msec", szcModelSystem, 1.0, 0, "#,##0.00")

        QuickAdd("long", "Dummy long var", "", szcModelSystem, 1.0, 0, "#,##0.00")
        QuickAdd("double", "Dummy double var", "", szcModelSystem, 1.0, 0, "#,##0.00")
        QuickAdd("logical", "Dummy logical var", "", szcModelSystem, 1.0, 0, "true;true;false")
        QuickAdd("string", "Dummy string var", "", szcModelSystem, 1.0, 0, "#,##0.00")

        QuickAdd("rnd", "Random number (long)", "", szcModelSystem, 1.0, 0, "#,##0.00")
        QuickAdd("sin", "Sin wave", "", szcModelSystem, 1.0, 0, "#,##0.00")
        QuickAdd("cos", "Cos wave", "", szcModelSystem, 1.0, 0, "#,##0.00")

        QuickAdd("QQMXIT", "Maximum # iterations", "", szcModelSystem, 1.0, 0, "#,##0.00")

        dr = QuickAdd("drnd", "Random number (double)", "", szcModelSystem, 1.0, 0, "#,##0.00")
        ' QuickAdd returns the new row, so these three rows get idTenTest -1 in place of whatever
        ' value QuickAdd gave them.
        dr.Item("idTenTest") = -1
        dr = QuickAdd("QNDEX", "Largest index used", "", szcModelSystem, 1.0, 0, "#,##0.00")
        dr.Item("idTenTest") = -1
        dr = QuickAdd("QQCONT", "Ignore QQMXIT Flag", "", szcModelSystem, 1.0, 0, "#,##0.00")
        dr.Item("idTenTest") = -1

        szCurSys = szcModelControlSys
        QuickAdd("SME.SetState", "Model Control Flag", "1,2,3=start,stop,step", szcModelControlSys, 1.0, 0, "X")
        QuickAdd("SME.LoadDI", "Command to load an IC", "1,2,3=last loaded,last saved,load SME.LoadDI_Name", szcModelControlSys, 1.0, 0, "X")
        QuickAdd("SME.LoadDI_Name", "IC Name to load", "Set SME.LoadDI =3 to load IC", szcModelControlSys, 1.0, 0, "#,##0.00")
        QuickAdd("SME.SnapCmd", "Snap/Rewind command", "1=Take snapshot, 2=Rewind", szcModelControlSys, 1.0, 0, "X")
        QuickAdd("SME.State", "Current Model State", "", szcModelControlSys, 1.0, 0, "#,##0.00")
        QuickAdd("SME.icList", "List of IC files", "", szcModelControlSys, 1.0, 0, "#,##0.00")
        QuickAdd("SME.LastIcLoaded", "Last IC File loaded", "", szcModelControlSys, 1.0, 0, "#,##0.00")
        QuickAdd("SME.statustimer", "SMInfo Status Broadcast Timer", "0=disable", szcModelControlSys, 1.0, 0, "X")
        szCurSys = szcDefSys          ' "All" system is temporary, for testing

        szFullFileName = ""             ' Empty file name
        updateTitle()                   ' Set title to empty file name
        updateTabNames()

        CreateList()

        SetLoading(False)

        If bView10Test Then
            ShowHide10Test()
        End If

        SetModified(False)          ' Set file status to unmodified
    End Sub             ' FileNew()

    Public Sub FileOpen()
        Dim res As MsgBoxResult

        '"Modified" flag checked before delete, else do it twice
        Select Case CheckModifiedFlag()
            Case MsgBoxResult.Cancel
                Return
        End Select

        res = dlgOpenFile.ShowDialog()
        If res = Windows.Forms.DialogResult.OK Then
            ' Passes bShowOk False because the save prompt has already been answered above.
            fileOpenMe(dlgOpenFile.FileName, False)
        End If
    End Sub             ' FileOpen()


    ''' <summary>
    ''' With bShowOk False the caller must already have handled unsaved changes. A missing file only
    ''' shows a message and leaves the current data, title and recent-file list as they were.
    ''' </summary>
    Public Sub fileOpenMe(ByVal szFile As String, Optional ByVal bShowOk As Boolean = True)
        Dim bCheckBoxState As Boolean

        ' "Modified" flag checked before delete, else do it twice
        If bShowOk Then
            Select Case CheckModifiedFlag()
                Case MsgBoxResult.Cancel
                    Return
            End Select

        End If

        If System.IO.File.Exists(szFile) Then
            szFullFileName = szFile
            ClearData()                     ' Remove all data before adding stuff.
            ' bView10Test is cleared before ShowHide10Test runs, so that call takes the Basic View
            ' down for the reload. The same call after restoring the flag brings it back once the
            ' new rows exist.
            bCheckBoxState = bView10Test                        ' Make sure 10Test is not being displayed
            bView10Test = False
            If bCheckBoxState Then ShowHide10Test()
            SetLoading(True)                ' Pause drawing of Grid while Loading, else it's awful slow

            Try
                ' A read error is reported but loading carries on with whatever rows were read.
                ' The title, variable list and recent-file list are still updated for this path.
                nViewData.ReadXml(szFullFileName)
            Catch ex As Exception
                MessageBox.Show("File: " & szFullFileName & " could not be read." & vbCrLf & ex.Message, _
                                "File Open Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            ' Check for Metasim 32 File format, and import if necessary
            Dim bRet As Boolean = False
            ' An empty vTable1 after ReadXml is taken as a sign the file is in the MMI32 format,
            ' and ImportMMI32Data is tried on it.
            If (nViewData.vTable1.Rows.Count = 0) Then
                bRet = ImportMMI32Data(szFullFileName)
                ' Clear sys list
                If bRet Then
                    ' Only a successful import clears the system names and resets nNumSystems to
                    ' 0.
                    Dim ii As Integer
                    For ii = 0 To nNumSystems - 1
                        szSystems(ii) = ""
                    Next
                    nNumSystems = 0
                End If
            End If

            updateTitle()                   ' Set title to file name
            updateTabNames()

            CreateList()

            SetLoading(False)

            bView10Test = bCheckBoxState    ' Reset 10Test to original state
            If bCheckBoxState Then          ' if 10Test shoudl be displayed, after loading data
                ShowHide10Test()            ' Show 10Test
            End If

            SetModified(False)          ' Set file status to unmodified
            UpdateMRU(szFullFileName)       ' Update Most Recently Used file menulist
        Else
            MessageBox.Show("File: " & szFile & " not found.", "File Open Error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub            ' fileOpenMe()


    ''' <summary>
    ''' The new name and title are set before writing, so a failed write leaves szFullFileName
    ''' pointing at the chosen file. The recent-file list is not updated here.
    ''' </summary>
    Public Sub FileSaveAs()
        Dim dr As Windows.Forms.DialogResult

        dr = dlgSaveFile.ShowDialog()
        If dr <> Windows.Forms.DialogResult.OK Then Return   ' not pick a file, do nothing

        szFullFileName = dlgSaveFile.FileName          ' else save it
        updateTitle()                           ' Set title to file name
        SaveXML(szFullFileName)
    End Sub            ' FileSaveAs()

    Public Sub FileSave()
        ' With no file name yet, Save goes through the Save As dialog, and cancelling it leaves
        ' the data marked modified.
        If szFullFileName = "" Then             ' No file open yet, default to "Save As"
            FileSaveAs()
            Exit Sub
        End If

        SaveXML(szFullFileName)
    End Sub         ' FileSave()


    ' basic save without modified flag handeling.
    ' This allows this to be used for saving sectional data.
    Public Sub SaveXML(ByVal szXmlFileName As String)

        ' SetModified(False) runs only after WriteXml succeeds. On failure the flag stays set,
        ' which is what lets CheckModifiedFlag return Cancel.
        Try
            nViewData.WriteXml(szXmlFileName)   ' Save current data as XML
            SetModified(False)                  ' Set file status to unmodified
        Catch ex As Exception
            MsgBox("Error saving file: " & szXmlFileName & Chr(13) & Chr(10) & ex.Message, _
                    MsgBoxStyle.Exclamation, "File Save Error")
        End Try

    End Sub             ' SaveXML()

    Private Function CheckModifiedFlag() As MsgBoxResult
        ' Returns No without asking when nothing is modified. A Yes answer saves here, and a save
        ' that is cancelled or fails returns Cancel; callers abort only on Cancel.
        CheckModifiedFlag = MsgBoxResult.No
        Dim szPrompt As String = "The current file has been modified. Would you like to Save changes?"

        If flgModified Then
            CheckModifiedFlag = MsgBox(szPrompt, MsgBoxStyle.YesNoCancel)
            If CheckModifiedFlag = MsgBoxResult.Yes Then
                FileSave()
                ' FileSave may open Save As; cancelling it, or a failed write, leaves flgModified
                ' set, so the caller receives Cancel and keeps the data.
                If flgModified Then CheckModifiedFlag = MsgBoxResult.Cancel
            End If
        End If

    End Function


    ''' <summary>
    ''' Shows the terminated state in both status panels.
    ''' </summary>
    Private Sub AxMMI32lib_Terminate(ByVal reason As Integer) Handles AxMMI32lib.Terminate
        sbpModelTime.Text = "Terminated..."
        sbpCount.Text = "Terminated..."
    End Sub

    Private Sub AxMMI32lib_Connected() Handles AxMMI32lib.Connected
        ' Rebuilds the variable list as soon as the control reports a connection, so registration
        ' always follows a (re)connect.
        CreateList()                    ' Make our list when the MMI32 list is active control
        sbpModelTime.Text = "Connected..."
    End Sub

    Private Sub AxMMI32lib_DisConnected() Handles AxMMI32lib.DisConnected
        sbpModelTime.Text = "Not Connected"
        sbpUpdateTime.Text = "---"
    End Sub


    ''' <summary>
    ''' Records the model time, then refreshes values unless a lag from the previous event is
    ''' pending. It measures how long this handler took, to set that lag, and passes the time to
    ''' each nViewSet window.
    ''' </summary>
    Private Sub AxMMI32lib_NewData(ByVal dTime As Double) Handles AxMMI32lib.NewData
        Dim wndSet As nViewSet
        Dim t, tt As DateTime
        Dim tspan As TimeSpan
        Dim l As Double
        Dim dSleep As Double

        dModelTime = dTime             ' Grab time that data is updated
        sbpModelTime.Text = dModelTime.ToString

        t = Now()
        ' A pending lag is dropped when the last update began more than one second ago, judged by
        ' the Seconds component of the interval, so the next refresh is not held back after a
        ' pause in data.
        If (m_bAdjustLagTime AndAlso m_dUpdLag > 0 AndAlso (m_modelUpdTime.Ticks > 0)) Then
            tspan = t.Subtract(m_modelUpdTime)
            If (tspan.Seconds > 1) Then
                m_dUpdLag = 0
            End If
        End If

        ' With lag adjustment on and a lag recorded, this event skips UpdateLastValues, which
        ' throttles refreshes when the handler runs slower than the model.
        If (m_bAdjustLagTime = False Or (m_bAdjustLagTime AndAlso m_dUpdLag = 0)) Then
            m_modelUpdTime = t          ' Marks time of begining of new model data
            UpdateLastValues()
        End If

        ' The elapsed time of this handler, in milliseconds, is compared with qqrtsleep, and any
        ' excess becomes the lag. For example, a 30 ms update with qqrtsleep at 20 gives a lag of
        ' 10. The next event then skips the update, measures almost 0 ms and resets the lag to 0,
        ' so the event after that updates again.
        If (m_bAdjustLagTime) Then
            tt = Now()
            tspan = tt.Subtract(t)
            l = tspan.TotalSeconds * 1000

            dSleep = AxMMI32lib.GetModelVal("qqrtsleep")

            If (dSleep < l) Then
                m_dUpdLag = l - dSleep
            Else
                m_dUpdLag = 0
            End If

            ' After the counter resets to 0 it climbs to 10 over ten events, so the lag or OK
            ' status is written about once every eleven events.
            If (m_iUpdLagCount >= 10) Then
                If (m_dUpdLag > 0) Then
                    sbpUpdateTime.Text = "Lag " & m_dUpdLag.ToString("0.0 ms")
                Else
                    sbpUpdateTime.Text = "OK"
                End If
                m_iUpdLagCount = 0
            ElseIf (m_iUpdLagCount < 10) Then
                m_iUpdLagCount += 1
            End If
        End If

        ' Only the nViewSet windows are updated: other owned forms (Mono keeps a closed message box
        ' among them) are passed over.
        For Each wndSet In Me.OwnedForms.OfType(Of nViewSet)()
            wndSet.DoTimeUpdate(dModelTime)
        Next

    End Sub


    ''' <summary>
    ''' Flips the heartbeat panel between "+" and "-" on each time change; any other starting text
    ''' becomes "+".
    ''' </summary>
    Private Sub AxMMI32lib_TimeChange(ByVal dTime As Double, ByVal sTime As String) Handles AxMMI32lib.TimeChange
        ' Indicate that clcok and refresh cycle are both ok
        If sbpHeartBeat.Text = "+" Then
            sbpHeartBeat.Text = "-"
        Else
            sbpHeartBeat.Text = "+"
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the model control's variable list from every row's Name. qqrtsleep is added as a
    ''' long, and the list is committed only when at least one row exists. The count text uses Str,
    ''' which adds a leading space: 12 rows give "0 of  12 updated...".
    ''' </summary>
    Public Sub CreateList()
        Dim j As Integer, ix As Integer = 0
        Dim n As Long = 0
        Dim s As String

        flgCreateList = False
        ' All GetModelVal calls before next new list fail
        AxMMI32lib.DeleteList(True)        ' Remove list from memory
        ' Create list and register variables that we want to grab
        For j = 0 To nViewData.vTable1.Rows.Count - 1
            s = nViewData.vTable1.Rows(j).Item("Name")                            ' Grab name of variable
            AxMMI32lib.AddVariable(s, MMI32axlib.mmiVarLookup.mmiType.mmiDouble)    ' Add item to List
            n += 1
        Next j

        'Read in real time performance index value
        If (n > 0) Then
            AxMMI32lib.AddVariable("qqrtsleep", MMI32axlib.mmiVarLookup.mmiType.mmiLong)    ' Add item to List
            AxMMI32lib.CommitList()
            sbpCount.Text = "0 of " + Str(n) + " updated..."
        Else
            sbpCount.Text = "No Rows ..."
        End If

        ' Runs after CommitList so the control can resolve each name. The returned index is stored
        ' in the row's iIndex column.
        For j = 0 To nViewData.vTable1.Rows.Count - 1
            s = nViewData.vTable1.Rows(j).Item("Name")                            ' Grab name of variable
            ix = AxMMI32lib.GetModelVarMMI32index(s)           ' grab index of variable
            nViewData.vTable1.Rows(j).Item("iIndex") = ix      ' save value in Data Table
        Next j

    End Sub             ' CreateList()

    ''' <summary>
    ''' DDN, screen type and personality are all set before Connect, so a change to nDDN takes
    ''' effect only on the next registration.
    ''' </summary>
    Private Sub RegisterScreen()
        AxMMI32lib.DDN = nDDN                  ' registered name that metasim recognizes
        AxMMI32lib.ScreenTypeCustom = nType
        AxMMI32lib.Personality = MMI32axlib.MMI32AxControl.mmiPersonality.mmiDriver
        AxMMI32lib.Connect()

    End Sub                   ' RegisterScreen()

    ''' <summary>
    ''' Returns the lowest free slot from the array's lower bound and marks it taken. For example,
    ''' slots True,False,True from index 0 return 1. When every slot is taken it returns Max+1 and
    ''' marks nothing.
    ''' </summary>
    Public Function GetNextSetWndNum() As Integer
        Dim ix As Integer
        Dim Min As Integer
        Dim Max As Integer
        Dim n As Integer

        Min = abNextWindowNumber.GetLowerBound(0)
        Max = abNextWindowNumber.GetUpperBound(0)

        n = Max + 1

        For ix = Min To Max
            If Not abNextWindowNumber(ix) Then
                abNextWindowNumber(ix) = True
                n = ix
                Exit For
            End If
        Next

        Return n

    End Function

    ''' <summary>
    ''' Frees the window's slot and saves its position and size through nCfg. Numbers outside the
    ''' array bounds, including the Max+1 that GetNextSetWndNum gives when full, only beep.
    ''' </summary>
    Public Sub SetWindowClosed(ByVal iWndNum As Integer, _
                                ByVal x As Long, _
                                ByVal y As Long, _
                                ByVal w As Long, _
                                ByVal h As Long)
        Dim Min As Integer
        Dim Max As Integer

        Min = abNextWindowNumber.GetLowerBound(0)
        Max = abNextWindowNumber.GetUpperBound(0)

        If iWndNum < Min Or iWndNum > Max Then
            Beep()
            Exit Sub
        End If

        abNextWindowNumber(iWndNum) = False

        nCfg.SaveSetWndSizeLoc(iWndNum, x, y, w, h)

    End Sub              ' SetWindowClosed()


End Class
