' Hooks column changes on the nested DONNEESDataTable and singles out changes to the MT10 column.
Partial Class dtsed2035
    Partial Class DONNEESDataTable

        ''' <summary>
        ''' ColumnChanging fires before the proposed value is stored in the row.
        ''' </summary>
        Private Sub DONNEESDataTable_ColumnChanging(sender As Object, e As DataColumnChangeEventArgs) Handles Me.ColumnChanging

            If (e.Column.ColumnName = Me.MT10Column.ColumnName) Then
            End If

        End Sub

    End Class

End Class
