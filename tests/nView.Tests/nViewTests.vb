Public Class nViewTests

    ' Runs nView as its command line does (My.Application -> Form1). Once Form1 shows live values,
    ' job runs on the UI thread; then the form closes and Run returns.
    Private Shared Sub RunApp(ByVal job As Action(Of nView.Form1), ParamArray args() As String)
        Dim err As Exception = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f As nView.Form1 = Application.OpenForms.OfType(Of nView.Form1)().FirstOrDefault()
                               If f Is Nothing OrElse Not f.Visible Then Return
                               t.Stop()
                               Try
                                   Assert.True(PumpUntil(Function() IsNumeric(f.sbpModelTime.Text)))
                                   job(f)
                               Catch ex As Exception
                                   err = ex
                               End Try
                               f.SetModified(False)
                               f.Close()
                           End Sub
        t.Start()
        nView.My.MyProject.Application.Run(args)
        t.Dispose()
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Private Shared Function PumpUntil(ByVal done As Func(Of Boolean)) As Boolean
        Dim deadline As DateTime = Now.AddSeconds(10)
        Do Until done() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function

    <Fact>
    Public Sub StartRegistersForm1WithTheControl()
        ' NewData (the model time in the status bar) comes only to a screen registered with a list.
        RunApp(Sub(f)
                   Assert.Same(f, Application.OpenForms(0))
                   Assert.True(f.AxMMI32lib.GetModelVarMMI32index("t") >= 0)
                   Assert.Equal("Model", f.TabControl1.TabPages(1).Text)
               End Sub)
    End Sub

End Class
