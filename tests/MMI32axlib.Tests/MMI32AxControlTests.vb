''' <summary>
''' Drives MMI32AxControl through its event cycle. ConnectedControl connects with AutoCommitList off
''' and waits for Connected; added variables get values and NewData fires only after CommitList.
''' UnregisterScreen then raises DisConnected. Events come through the message loop, so every wait
''' goes through PumpUntil.
''' </summary>
Public Class MMI32AxControlTests

    ' The stand-in raises its events from a WinForms timer: pump messages until done or 5 s pass.
    Private Shared Function PumpUntil(ByVal done As Func(Of Boolean)) As Boolean
        Dim deadline As DateTime = Now.AddSeconds(5)
        Do Until done() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        ' Checks once more after the loop, so a condition met on the last pass still counts.
        Return done()
    End Function

    Private Shared Function ConnectedControl() As MMI32AxControl
        Dim ctl As New MMI32AxControl With {.AutoCommitList = False, .ScreenTypeCustom = 101}
        Dim bConnected As Boolean
        AddHandler ctl.Connected, Sub() bConnected = True
        ctl.Connect()
        Assert.True(PumpUntil(Function() bConnected))
        Return ctl
    End Function

    <Fact>
    Public Sub CommittedListGetsNewDataAndTypedValues()
        Dim ctl As MMI32AxControl = ConnectedControl()
        Dim dTime As Double = -1
        AddHandler ctl.NewData, Sub(t) dTime = t
        ctl.AddVariable("double", mmiVarLookup.mmiType.mmiDouble)
        ctl.AddVariable("string", mmiVarLookup.mmiType.mmiString)
        ctl.AddVariable("long", mmiVarLookup.mmiType.mmiLong)
        ' Before CommitList an added variable has no value yet.
        Assert.Null(ctl.GetModelVal("double"))
        ctl.CommitList()
        Assert.True(PumpUntil(Function() dTime > 0))
        Assert.Equal(CObj(3.25), ctl.GetModelVal("double"))
        Assert.Equal(CObj("text"), ctl.GetModelVal("string"))
        Assert.Equal(CObj(42), ctl.GetModelVal("long"))
        ctl.UnregisterScreen()
    End Sub

    <Fact>
    Public Sub UnregisterScreenRaisesDisConnected()
        Dim ctl As MMI32AxControl = ConnectedControl()
        Dim bDisConnected As Boolean
        AddHandler ctl.DisConnected, Sub() bDisConnected = True
        ctl.UnregisterScreen()
        Assert.True(PumpUntil(Function() bDisConnected))
    End Sub

    <Fact>
    Public Sub TimeStrOfTwelveHourFormat()
        ' The input counts seconds from midnight: 43199 is one second before noon, 43200 is noon
        ' shown as 12 PM, and 46800 is 13:00 shown as 01 with a leading zero.
        Assert.Equal("11:59:59 AM", MMI32OCX_Module.TimeStr(43199, False))
        Assert.Equal("12:00:00 PM", MMI32OCX_Module.TimeStr(43200, False))
        Assert.Equal("12:30:00 PM", MMI32OCX_Module.TimeStr(45000, False))
        Assert.Equal("01:00:00 PM", MMI32OCX_Module.TimeStr(46800, False))
    End Sub

End Class
