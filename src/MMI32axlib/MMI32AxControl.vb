''' <summary>
''' The control nView talks to the simulator through. It creates the MMI32 control object by its
''' ProgId, hands it to an AxMMI32 and turns the control's events into its own. Never placed on a
''' form: the AxMMI32 is not sited either.
''' </summary>
Public Class MMI32AxControl
    Inherits UserControl

    Public Const ProgId As String = "MMI32.MMI32Ctrl.1"

    Public Enum mmiPersonality As Short
        ' A driver screen registers with the generic personality.
        mmiDriver = MMI32_GenericPersonality
    End Enum

    Public Event Terminate(ByVal reason As Integer)
    Public Event Connected()
    Public Event DisConnected()
    Public Event NewData(ByVal dTime As Double)
    Public Event TimeChange(ByVal dTime As Double, ByVal sTime As String)

    ''' <summary>
    ''' When True every AddVariable commits the list at once; when False the caller calls CommitList.
    ''' </summary>
    Public Property AutoCommitList As Boolean = True
    Public Property DDN As Integer = 1
    Public Property ScreenTypeCustom As Integer
    Public Property Personality As mmiPersonality = mmiPersonality.mmiDriver

    Private WithEvents m_Ax As AxMMI32Lib.AxMMI32
    Private ReadOnly m_Vars As New Dictionary(Of String, mmiVarLookup)(StringComparer.OrdinalIgnoreCase)
    Private m_bCommitted As Boolean

    ''' <summary>
    ''' Registers the screen (ScreenTypeCustom, Personality, DDN); Connected follows from the
    ''' control. The control object is made on the first call; if it can't be, Terminate is raised
    ''' with TERM_OCX_ComInitErr.
    ''' </summary>
    Public Sub Connect()
        If m_Ax Is Nothing Then
            Try
                Dim ax As New AxMMI32Lib.AxMMI32
                ax.AttachControl(CreateObject(ProgId))
                m_Ax = ax
            Catch ex As Exception
                RaiseEvent Terminate(TERM_OCX_ComInitErr)
                Return
            End Try
        End If
        m_Ax.RegisterScreen(CShort(ScreenTypeCustom), Personality, CShort(DDN))
    End Sub

    Public Sub UnregisterScreen()
        If m_Ax IsNot Nothing Then m_Ax.UnRegisterScreen()
    End Sub

    Public Sub AddVariable(ByVal szName As String, ByVal nType As mmiVarLookup.mmiType)
        If m_Ax Is Nothing OrElse m_Vars.ContainsKey(szName) Then Return
        m_Vars.Add(szName, New mmiVarLookup(szName, nType, m_Ax.AddListVar(szName)))
        If AutoCommitList Then CommitList()
    End Sub

    Public Sub CommitList()
        If m_Ax Is Nothing Then Return
        m_bCommitted = m_Ax.CommitList()
    End Sub

    ''' <summary>
    ''' Deletes the list in the control; bFreeMemory also forgets the names added here.
    ''' </summary>
    Public Sub DeleteList(ByVal bFreeMemory As Boolean)
        m_bCommitted = False
        If bFreeMemory Then m_Vars.Clear()
        If m_Ax IsNot Nothing Then m_Ax.DeleteList()
    End Sub

    ''' <summary>
    ''' The value of a variable of the committed list, typed as the model keeps it; Nothing for any
    ''' other name.
    ''' </summary>
    Public Function GetModelVal(ByVal szName As String) As Object
        Dim v As mmiVarLookup = Nothing
        If Not m_bCommitted OrElse Not m_Vars.TryGetValue(szName, v) OrElse v.nIndex < 0 Then Return Nothing
        Return m_Ax.Value(v.nIndex)
    End Function

    Public Function GetModelVarMMI32index(ByVal szName As String) As Integer
        If m_Ax Is Nothing OrElse Not m_bCommitted Then Return -1
        Return m_Ax.GetVarIndexByName(szName)
    End Function

    Public Function SetModelVal(ByVal szName As String, ByVal vVal As Object) As Boolean
        If m_Ax Is Nothing Then Return False
        Return m_Ax.SetValue(szName, vVal)
    End Function

    Private Sub m_Ax_Terminate(ByVal sender As Object, ByVal e As AxMMI32Lib._DMMI32Events_TerminateEvent) Handles m_Ax.Terminate
        RaiseEvent Terminate(e.nReason)
    End Sub

    Private Sub m_Ax_SMasterConnect(ByVal sender As Object, ByVal e As AxMMI32Lib._DMMI32Events_SMasterConnectEvent) Handles m_Ax.SMasterConnect
        RaiseEvent Connected()
    End Sub

    Private Sub m_Ax_SMasterDisConnect(ByVal sender As Object, ByVal e As EventArgs) Handles m_Ax.SMasterDisConnect
        RaiseEvent DisConnected()
    End Sub

    Private Sub m_Ax_NewListData(ByVal sender As Object, ByVal e As AxMMI32Lib._DMMI32Events_NewListDataEvent) Handles m_Ax.NewListData
        RaiseEvent NewData(e.dModelTime)
    End Sub

    Private Sub m_Ax_TimeChange(ByVal sender As Object, ByVal e As AxMMI32Lib._DMMI32Events_TimeChangeEvent) Handles m_Ax.TimeChange
        ' TimeStr takes whole days off its ByRef argument, so it gets a copy.
        Dim t As Double = e.dTime
        RaiseEvent TimeChange(e.dTime, TimeStr(t))
    End Sub

End Class
