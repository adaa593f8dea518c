''' <summary>
''' Loads model variable information (modules and their variables) from MMSdata XML files.
''' </summary>
Public Class MMI32DataControl
    Private m_InitVars As MMSdata

    ''' <summary>
    ''' Reads szFileName into a new MMSdata. Returns True when it holds module variables; a file
    ''' that can't be read as MMSdata returns False and keeps the last data loaded. szSystem is not
    ''' used: every module is read ("undefined" means all).
    ''' </summary>
    Public Function ReadXMLData(ByVal szFileName As String, ByVal szSystem As String) As Boolean
        Dim ds As New MMSdata
        Try
            ds.ReadXml(szFileName)
        Catch ex As Exception
            Trace.WriteLine("ReadXMLData: " + szFileName + ": " + ex.Message)
            Return False
        End Try
        ' useSI is read as a Boolean and its typed getter throws on DBNull.
        For Each varRow As MMSdata.ModVariablesRow In ds.ModVariables.Rows
            If varRow.IsuseSINull Then varRow.useSI = False
        Next
        ds.AcceptChanges()
        m_InitVars = ds
        Return ds.ModVariables.Rows.Count > 0
    End Function

    ''' <summary>
    ''' The MMSdata that the last successful ReadXMLData loaded.
    ''' </summary>
    Public Function GetInitVarsTable() As MMSdata
        Return m_InitVars
    End Function
End Class
