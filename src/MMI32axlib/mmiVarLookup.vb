''' <summary>
''' One variable of the control's list: its name, the type it was added as and the index the
''' MMI32 control gave it (-1 when the model has no such variable).
''' </summary>
Public Class mmiVarLookup

    Public Enum mmiType As Short
        mmiDouble = MMI32_VarType_Double
        mmiSingle = MMI32_VarType_Single
        mmiLong = MMI32_VarType_Long
        mmiLogical = MMI32_VarType_Logical
        mmiChar = MMI32_VarType_Char
        mmiByte = MMI32_VarType_Byte
        mmiString = MMI32_VarType_String
        mmiBAD = MMI32_VarType_BAD
    End Enum

    Public szName As String
    Public nType As mmiType
    Public nIndex As Short

    Public Sub New(ByVal szName As String, ByVal nType As mmiType, ByVal nIndex As Short)
        Me.szName = szName
        Me.nType = nType
        Me.nIndex = nIndex
    End Sub

End Class
