' Adds a hook to the typed dataset's DONNEES table that fires on row changes.
Partial Class dtsToutesEcritures

    Partial Class DONNEESDataTable

        ''' <summary>
        ''' Runs before a row change is applied; the empty body neither alters nor rejects it.
        ''' </summary>
        Private Sub DONNEESDataTable_DONNEESRowChanging(ByVal sender As System.Object, ByVal e As DONNEESRowChangeEvent) Handles Me.DONNEESRowChanging

        End Sub

    End Class

End Class
