''' <summary>
''' Checks MMI32DataControl.ReadXMLData against small MMSdata files written to unique temp paths.
''' One test reads two modules back through GetInitVarsTable and follows the MMSModule_ModVariables
''' relation to a variable that omits some fields. The other expects False for XML in another
''' namespace and for text that is not XML.
''' </summary>
Public Class ReadXMLDataTests
    Private Shared Function WriteTemp(ByVal text As String) As String
        ' A GUID in "N" form has 32 hex digits and no dashes, so each call gets its own file name.
        Dim fileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + ".xml")
        File.WriteAllText(fileName, text)
        Return fileName
    End Function

    <Fact>
    Public Sub TwoModulesReadBackWithTheirVariables()
        Dim data As New MMI32DataControl
        ' v2 has no useSI, units or format: they come in as DBNull.
        Dim fileName As String = WriteTemp(
            "<MMSdata xmlns=""http://www.plantdata.example/MMSdata.xsd"">" +
            "<MMSModule><uid>1</uid><moduleid>FEED</moduleid></MMSModule>" +
            "<MMSModule><uid>2</uid><moduleid>PUMP</moduleid></MMSModule>" +
            "<ModVariables><uid>1</uid><name>v1</name><units>F</units><unitsSI>C</unitsSI><useSI>true</useSI></ModVariables>" +
            "<ModVariables><uid>2</uid><name>v2</name></ModVariables></MMSdata>")
        Assert.True(data.ReadXMLData(fileName, "undefined"))
        Dim ds As MMSdata = data.GetInitVarsTable()
        Dim pump As MMSdata.MMSModuleRow = ds.MMSModule.Rows(1)
        Assert.Equal("PUMP", pump.moduleid)
        ' v2 carries uid 2, the same as PUMP, and is expected as PUMP's first child row.
        Dim v2 As MMSdata.ModVariablesRow = pump.GetChildRows("MMSModule_ModVariables")(0)
        Assert.Equal("v2", v2.name)
        ' For the fields v2 leaves out, the typed row is expected to give False, an empty string
        ' and "F02".
        Assert.False(v2.useSI)
        Assert.Equal("", v2.units)
        Assert.Equal("F02", v2.Format)
        Assert.True(ds.ModVariables(0).useSI)
        ' The file is deleted only after every assert passes, so a failing test leaves it in the
        ' temp folder.
        File.Delete(fileName)
    End Sub

    <Fact>
    Public Sub FileThatIsNotMMSdataReturnsFalse()
        Dim data As New MMI32DataControl
        For Each text As String In {"<nView xmlns=""http://other.example/nView.xsd""><Row><name>a</name></Row></nView>", "not xml"}
            Dim fileName As String = WriteTemp(text)
            Assert.False(data.ReadXMLData(fileName, "undefined"))
            File.Delete(fileName)
        Next
    End Sub
End Class
