''' <summary>
''' Runs the whole nView application in process through its My.Application entry and drives Form1
''' from a timer on the UI thread. RunApp waits for the form and a numeric model time, runs the job,
''' then closes the form and answers No to any dialog the close shows. Modal dialogs block the
''' calling code, so Answer and AnswerEach start timers before the call that shows one and close it
''' from inside the dialog's message loop. An exception in the job is caught and rethrown after Run
''' returns.
''' </summary>
Public Class nViewTests

    ' Runs nView as its command line does (My.Application -> Form1). Once Form1 shows live values,
    ' job runs on the UI thread; then the form closes and Run returns.
    Private Shared Sub RunApp(ByVal job As Action(Of nView.Form1), ParamArray args() As String)
        ' Kept here so the form still closes and Run ends even when an assert fails inside the
        ' Tick handler.
        Dim err As Exception = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f As nView.Form1 = Application.OpenForms.OfType(Of nView.Form1)().FirstOrDefault()
                               ' Ticks until Form1 exists and is shown; stopping first keeps later
                               ' ticks from re-entering while the job pumps messages.
                               If f Is Nothing OrElse Not f.Visible Then Return
                               t.Stop()
                               Try
                                   ' A numeric model time in the status bar means NewData has
                                   ' arrived, so values are live.
                                   Assert.True(PumpUntil(Function() IsNumeric(f.sbpModelTime.Text)))
                                   job(f)
                               Catch ex As Exception
                                   err = ex
                               End Try
                               ' The Using disposes the answering timer after Close returns, so it
                               ' cannot answer a later test's dialog.
                               Using Answer(DialogResult.No)
                                   f.Close()
                               End Using
                           End Sub
        t.Start()
        ' Blocks until Form1 closes; the timer's Tick runs inside this message loop.
        nView.My.MyProject.Application.Run(args)
        t.Dispose()
        ' The job's own exception stays reachable as InnerException.
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Private Shared Function PumpUntil(ByVal done As Func(Of Boolean)) As Boolean
        Dim deadline As DateTime = Now.AddSeconds(10)
        Do Until done() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        ' Callers either assert True, or expect False after the full wait as PauseStopsUpdates
        ' does.
        Return done()
    End Function

    ' Answers the next modal dialog (message box or InputBox) from a timer started before the call
    ' that shows it: types text into its box, if any, and closes it with result. Its Tag gets the
    ' dialog's caption.
    Private Shared Function Answer(ByVal result As DialogResult, Optional ByVal text As String = "") As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' Takes the newest modal, visible form with a created handle, so a
                               ' dialog still being built is left for a later tick.
                               Dim d As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso x.IsHandleCreated)
                               If d Is Nothing Then Return
                               ' Stopping at once makes each timer answer one dialog; callers read
                               ' Enabled = False to learn that its dialog was answered.
                               t.Stop()
                               t.Tag = d.Text
                               For Each tb As TextBox In d.Controls.OfType(Of TextBox)() : tb.Text = text : Next
                               ' Setting DialogResult on a modal form ends its ShowDialog with
                               ' that result.
                               d.DialogResult = result
                           End Sub
        t.Start()
        Return t
    End Function

    ' Answers each modal dialog that shows until disposed, in turn with results (the last one
    ' repeats); its Tag counts them.
    Private Shared Function AnswerEach(ParamArray results() As DialogResult) As Timer
        Dim t As New Timer With {.Interval = 50, .Tag = 0}
        AddHandler t.Tick, Sub()
                               Dim d As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso x.IsHandleCreated)
                               If d Is Nothing Then Return
                               ' With results Yes, Cancel the first dialog gets Yes and the second
                               ' Cancel; any third also gets Cancel, since the index stops at
                               ' results.Length - 1.
                               d.DialogResult = results(Math.Min(CInt(t.Tag), results.Length - 1))
                               t.Tag = CInt(t.Tag) + 1
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Sub SetView(ByVal f As nView.Form1, ByVal bBasic As Boolean, Optional ByVal nTab As Integer = 1)
        ' The menu item toggles the view, so it is clicked only when the current view differs from
        ' the one wanted.
        If f.bView10Test <> bBasic Then f.MenuView10Test.PerformClick()
        ' Index 1 is the Model tab after a fresh start.
        f.TabControl1.SelectedIndex = nTab
    End Sub

    Private Shared Function Row(ByVal f As nView.Form1, ByVal szName As String) As DataRow
        ' Throws when no row has that name, which fails the test.
        Return f.nViewData.vTable1.Select("Name = '" & szName & "'")(0)
    End Function

    Private Shared Function TempFile(ByVal ext As String, Optional ByVal text As String = Nothing) As String
        Dim fileName As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ext)
        ' With text Nothing only a name is made and no file is created.
        If text IsNot Nothing Then IO.File.WriteAllText(fileName, text)
        Return fileName
    End Function

    <Fact>
    Public Sub StartRegistersForm1AndShowsLiveValues()
        ' NewData (the model time in the status bar) comes only to a screen registered with a list.
        ' Started in the grid view, which must not stay paused.
        nView.My.Settings.View10Test = False
        RunApp(Sub(f)
                   Assert.False(f.MenusmPause.Checked)
                   Assert.Same(f, Application.OpenForms(0))
                   ' A non-negative index means the variable t is registered with the control.
                   Assert.True(f.AxMMI32lib.GetModelVarMMI32index("t") >= 0)
                   Assert.Equal("Model", f.TabControl1.TabPages(1).Text)
                   ' The value 42 is expected in LastValue with two decimals.
                   Assert.True(PumpUntil(Function() CStr(Row(f, "long")("LastValue")) = "42.00"))
               End Sub)
    End Sub

    <Fact>
    Public Sub PauseStopsUpdates()
        RunApp(Sub(f)
                   SetView(f, True)
                   f.MenusmPause.PerformClick()
                   ' Set straight through the control, so the model changes while only the table's
                   ' updates are paused.
                   f.AxMMI32lib.SetModelVal("long", 7.0)
                   ' The full ten seconds must pass without 7.00 reaching the row.
                   Assert.False(PumpUntil(Function() CStr(Row(f, "long")("LastValue")) = "7.00"))
                   f.MenusmPause.PerformClick()
                   ' After unpausing, the next update is expected to bring 7.00 into the row.
                   Assert.True(PumpUntil(Function() CStr(Row(f, "long")("LastValue")) = "7.00"))
               End Sub)
    End Sub

    <Fact>
    Public Sub NewSaveOpenRoundTripAndClose()
        Dim fileName As String = TempFile(".nvw")
        RunApp(Sub(f)
                   SetView(f, False)
                   Row(f, "long")("Description") = "saved"
                   ' Saved before New so the file holds the changed Description.
                   f.SaveXML(fileName)
                   f.MenuNew.PerformClick()
                   ' New brings back the default rows, in which long has the description Dummy
                   ' long var.
                   Assert.Equal("Dummy long var", Row(f, "long")("Description"))
                   f.fileOpenMe(fileName)
                   Assert.Equal("saved", Row(f, "long")("Description"))
                   ' The last 32 characters are 28 GUID digits and ".nvw", enough to identify the
                   ' file whatever comes before it in the menu text.
                   Assert.EndsWith(Right(fileName, 32), f.MRU1.Text)
                   f.MenuClose.PerformClick()
                   ' Close empties the table and leaves no file name after "nView - ".
                   Assert.Equal(0, f.nViewData.vTable1.Rows.Count)
                   Assert.Equal("nView - ", f.Text)
               End Sub)
        IO.File.Delete(fileName)
    End Sub

    <Fact>
    Public Sub SavePromptAsksForAFileOnceAndItsCancelKeepsTheData()
        RunApp(Sub(f)
                   SetView(f, False)
                   Row(f, "long")("Description") = "changed"
                   ' Marks the data modified, so New must first ask about saving.
                   f.SetModified(True)
                   ' Yes to the save prompt, then Cancel in the Save As dialog: New stops there.
                   Using box As Timer = AnswerEach(DialogResult.Yes, DialogResult.Cancel)
                       f.MenuNew.PerformClick()
                       ' Two dialogs were answered, the save prompt and the Save As dialog; a
                       ' third would mean New went on after Cancel.
                       Assert.Equal(2, CInt(box.Tag))
                   End Using
                   Assert.Equal("changed", Row(f, "long")("Description"))
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenOfMissingOrUnreadableFileKeepsTheCurrentFile()
        Dim fileName As String = TempFile(".nvw"), missing As String = TempFile(".nvw")
        Dim bad As String = TempFile(".nvw", "not xml")
        RunApp(Sub(f)
                   f.SaveXML(fileName)
                   ' Opening the saved file makes it the current file that Save writes to.
                   f.fileOpenMe(fileName, False)
                   ' A missing file leaves the current one to save to; an unreadable one shows an error.
                   Answer(DialogResult.OK)
                   f.fileOpenMe(missing, False)
                   ' Save still writes to the earlier file, so no file appears at the missing
                   ' path.
                   f.MenuSave.PerformClick()
                   Assert.False(IO.File.Exists(missing))
                   Dim box As Timer = Answer(DialogResult.OK)
                   f.fileOpenMe(bad, False)
                   Assert.Equal("File Open Error", box.Tag)
                   ' The failed load does not leave the status count at Loading....
                   Assert.NotEqual("Loading...", f.sbpCount.Text)
               End Sub)
        IO.File.Delete(fileName)
        IO.File.Delete(bad)
    End Sub

    <Fact>
    Public Sub ExitSavesTheConfigurationWithTheFontName()
        Dim szFamily As String = Nothing
        RunApp(Sub(f)
                   szFamily = f.DataGrid1.Font.Name
                   ' The font dialog starts with the grid's own font, so OK keeps the family that
                   ' is later read back.
                   f.dlgFont.Font = f.DataGrid1.Font
                   Answer(DialogResult.OK)
                   f.MenuEditFont.PerformClick()
                   SetView(f, True)
                   ' Cleared after switching to Basic View, so only Exit's save of the
                   ' configuration can make it True again.
                   nView.My.Settings.View10Test = False
                   ' Basic View's padding rows mark the data modified: one save prompt, answered No.
                   Using box As Timer = AnswerEach(DialogResult.No)
                       f.MenuExit.PerformClick()
                       Assert.Equal(1, CInt(box.Tag))
                   End Using
               End Sub)
        Assert.True(nView.My.Settings.View10Test)
        ' Reads the font family that Exit wrote under nView, GridFont.
        Assert.Equal(szFamily, GetSetting("nView", "GridFont", "FontFamily"))
    End Sub

    <Fact>
    Public Sub OpenOfMMSdataImportsVariablesAsSystems()
        Dim fileName As String = TempFile(".xml",
            "<MMSdata xmlns=""http://www.plantdata.example/MMSdata.xsd"">" +
            "<MMSModule><uid>1</uid><moduleid>FEED</moduleid></MMSModule>" +
            "<MMSModule><uid>2</uid><moduleid>PUMP</moduleid></MMSModule>" +
            "<ModVariables><uid>1</uid><name>v1</name><units>F</units></ModVariables>" +
            "<ModVariables><uid>2</uid><name>v2</name></ModVariables></MMSdata>")
        RunApp(Sub(f)
                   SetView(f, False)
                   f.fileOpenMe(fileName, False)
                   ' Each MMSModule becomes a tab in file order, and these two are then the only
                   ' tabs.
                   Assert.Equal({"FEED", "PUMP"}, f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
                   ' v2 has uid 2 and is expected under PUMP, the module with uid 2.
                   Assert.Equal("PUMP", Row(f, "v2")("System"))
               End Sub)
        IO.File.Delete(fileName)
    End Sub

    <Fact>
    Public Sub SetThroughBasicViewAndDetailWindow()
        RunApp(Sub(f)
                   SetView(f, True)
                   ' Finds the Basic View slot, among 36 named n10TestName0 to n10TestName35,
                   ' whose name label shows long.
                   Dim i As Integer = Enumerable.Range(0, 36).First(Function(n) f.Panel10Test.Controls("n10TestName" & n).Text = "long")
                   f.Panel10Test.Controls("n10TestSet" & i).Text = "77"
                   ' The slot's button sends its set box to the model.
                   CType(f.Panel10Test.Controls("n10TestBtn" & i), Button).PerformClick()
                   Assert.Equal(77.0, CDbl(f.AxMMI32lib.GetModelVal("long")))
                   ' An empty set box sends nothing.
                   f.Panel10Test.Controls("n10TestSet" & i).Text = " "
                   CType(f.Panel10Test.Controls("n10TestBtn" & i), Button).PerformClick()
                   Assert.Equal(77.0, CDbl(f.AxMMI32lib.GetModelVal("long")))
                   ' A message box, once closed, must not stop the detail windows' time updates.
                   Dim box As Timer = Answer(DialogResult.OK)
                   f.fileOpenMe("no such file.nvw", False)
                   Assert.Equal("File Open Error", box.Tag)
                   ' The detail enabled for i + 1 is expected to be double's, the slot after long.
                   f.Enable10Detail(i + 1)
                   f.m10ShowDetail.PerformClick()
                   Dim dlg As nView.nViewSet = f.OwnedForms.OfType(Of nView.nViewSet)().Single()
                   ' The title is the name, " @ ", then the model time, so its first word is the
                   ' variable name.
                   Assert.Equal("double", dlg.Text.Split(" "c)(0))
                   Dim szTitle As String = dlg.Text
                   ' The title changes only as the model time advances, which shows DoTimeUpdate
                   ' still runs after the message box closed.
                   Assert.True(PumpUntil(Function() dlg.Text <> szTitle))
                   dlg.txtSet.Text = "5.5"
                   ' "5.5" is numeric, so SetValue sends it to the model as a Double.
                   dlg.btnSet.PerformClick()
                   Assert.Equal(5.5, CDbl(f.AxMMI32lib.GetModelVal("double")))
                   dlg.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub FilterByNameAndThemes()
        RunApp(Sub(f)
                   SetView(f, False)
                   ' Cancel in the prompt leaves every row shown.
                   Answer(DialogResult.Cancel)
                   f.MenuFilterNameLike.PerformClick()
                   ' The default table has 15 rows.
                   Assert.Equal(15, f.DataView1.Count)
                   Answer(DialogResult.OK, "q*")
                   f.MenuFilterNameLike.PerformClick()
                   ' The pattern q* leaves five of them.
                   Assert.Equal(5, f.DataView1.Count)
                   f.MenuItem5.PerformClick()
                   ' MenuItem5 is expected to bring back all 15 rows.
                   Assert.Equal(15, f.DataView1.Count)
                   f.MenuRed.PerformClick()
                   Assert.Equal(Color.MistyRose, f.DataGrid1.BackColor)
                   f.MenuDefault.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub BasicViewOfManyUntaggedRowsTagsAsManyAsItsSlots()
        RunApp(Sub(f)
                   SetView(f, False)
                   ' 40 more rows with no Basic View slot (idTenTest -1) than its 36 slots: no warning.
                   For i As Integer = 1 To 40
                       Dim r As DataRow = f.nViewData.vTable1.NewRow()
                       r("System") = "Model"
                       f.nViewData.vTable1.Rows.Add(r)
                   Next
                   Using box As Timer = AnswerEach(DialogResult.OK)
                       SetView(f, True)
                       ' No dialog was answered, so switching to Basic View showed no warning.
                       Assert.Equal(0, CInt(box.Tag))
                   End Using
                   ' Only as many rows as Basic View has slots are shown, though more untagged
                   ' rows exist.
                   Assert.Equal(36, f.DataView1.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub DragOfANarrowTabSwapsPastTheWiderTab()
        ' The tab control stands 200 px right of its form's edge; DragOver reads the cursor, which
        ' is put just past the point where the narrow tab would land under it.
        Using frm As New Form With {.Width = 600}
            Dim tc As New nView.MyTabControl With {.Left = 200, .Width = 380}
            tc.TabPages.Add("A")
            tc.TabPages.Add("A much wider tab")
            frm.Controls.Add(tc)
            frm.Show()
            Application.DoEvents()
            ' GetTabRect(1) is the wider tab; the cursor goes 3 px inside its right and top edges.
            Dim r As Rectangle = tc.GetTabRect(1)
            Cursor.Position = tc.PointToScreen(New Point(r.Right - 3, r.Top + 3))
            ' The dragged data is the first tab page, and the cursor's screen point is passed as
            ' DragOver would get it.
            Dim e As New DragEventArgs(New DataObject(tc.TabPages(0)), 0, Cursor.Position.X, Cursor.Position.Y, DragDropEffects.All, DragDropEffects.None)
            ' OnDragOver is protected, so reflection calls it without a real drag.
            GetType(Control).GetMethod("OnDragOver", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tc, {e})
            Assert.Equal("A much wider tab", tc.TabPages(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AddRenameMoveDeleteTab()
        RunApp(Sub(f)
                   Answer(DialogResult.OK, "pumps")
                   f.MenuAddTab.PerformClick()
                   ' A typed tab name is stored upper-cased: pumps becomes PUMPS.
                   Assert.Equal("PUMPS", f.TabControl1.SelectedTab.Text)
                   Answer(DialogResult.OK, "Valves")
                   f.ctmRename.PerformClick()
                   ' The added tab is fourth, after Default, Model and Model Control, and a rename
                   ' keeps the case as typed.
                   Assert.Equal("Valves", f.TabControl1.TabPages(3).Text)
                   f.TabControl1.SelectedIndex = 1
                   f.MoveTab2End.PerformClick()
                   ' Moving Model to the end shifts Valves to index 2.
                   Assert.Equal("Model", f.TabControl1.TabPages(3).Text)
                   ' The move keeps the renamed tab under its new name: Add Tab refuses it.
                   Dim refusal As Timer = Nothing
                   Dim input As Timer = Answer(DialogResult.OK, "valves")
                   ' Once the input timer has answered and stopped, a second timer is started for
                   ' the refusal message that follows.
                   AddHandler input.Tick, Sub() If refusal Is Nothing AndAlso Not input.Enabled Then refusal = Answer(DialogResult.OK)
                   f.MenuAddTab.PerformClick()
                   ' Still four tabs: the name differing only in case was refused.
                   Assert.Equal(4, f.TabControl1.TabPages.Count)
                   Assert.False(refusal.Enabled)
                   f.TabControl1.SelectedIndex = 2
                   Answer(DialogResult.Yes)
                   ' Yes confirms deleting Valves, now the tab at index 2.
                   f.MenuItemDeleteTab.PerformClick()
                   Assert.Equal({"Default", "Model Control", "Model"}, f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportCommandFile()
        Dim fileName As String = TempFile(".cmd")
        RunApp(Sub(f)
                   SetView(f, False)
                   ' The spaces around 5 are expected to be trimmed in the exported command.
                   Row(f, "long")("LastSet") = " 5 "
                   f.SaveCMD(fileName, False)
                   ' The first two lines are skipped as a header; only long's set command is
                   ' expected after them.
                   Assert.Equal({"s long = 5"}, IO.File.ReadAllLines(fileName).Skip(2))
               End Sub)
        IO.File.Delete(fileName)
    End Sub

End Class
