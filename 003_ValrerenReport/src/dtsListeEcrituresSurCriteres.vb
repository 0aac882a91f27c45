' Attaches handlers, through Handles, to the typed DONNEES table's DONNEESRowChanging and
' ColumnChanging events, which the DataTable raises before a row or column change is committed.
Partial Class dtsListeEcrituresSurCriteres

    Partial Class DONNEESDataTable

        Private Sub DONNEESDataTable_DONNEESRowChanging(ByVal sender As System.Object, ByVal e As DONNEESRowChangeEvent) Handles Me.DONNEESRowChanging

        End Sub

        Private Sub DONNEESDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.MONColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
