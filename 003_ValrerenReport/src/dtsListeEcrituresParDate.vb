' Extends the typed dataset's DONNEES table with handlers attached through Handles to its
' row-changing and column-changing events, which the table raises before each change is committed.
Partial Class dtsListeEcrituresParDate
    Partial Class DONNEESDataTable

        Private Sub DONNEESDataTable_DONNEESRowChanging(ByVal sender As System.Object, ByVal e As DONNEESRowChangeEvent) Handles Me.DONNEESRowChanging

        End Sub

        Private Sub DONNEESDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.LIBCTPColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
