' Extends the ModVariables table of the MMSdata dataset with a handler that inspects column values
' before they change.
Partial Public Class MMSdata

    Partial Class ModVariablesDataTable

        ''' <summary>
        ''' Runs before the proposed value is stored, and compares column names to pick out
        ''' vi_varmap edits.
        ''' </summary>
        Private Sub ModVariablesDataTable_ColumnChanging(sender As System.Object, e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.vi_varmapColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
