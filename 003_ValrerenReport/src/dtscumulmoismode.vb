' Extends the typed dataset with a handler that runs on each column-value change in the DONNEES
' table, before the change is committed.
Partial Class dtscumulmoismode
End Class
Partial Class dtscumulmoismode
    Partial Public Class DONNEESDataTable

        Private Sub DONNEESDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches by column name, so only edits to the TOT column enter this branch.
            If (e.Column.ColumnName = Me.TOTColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
