' Extends the typed dataset's ecritures table with a ColumnChanging handler that picks out changes
' to the BROUILLARD column by comparing column names.
Partial Class dtsJournalDetailleEcrituresParComptes
   Partial Public Class ecrituresDataTable

      Private Sub ecrituresDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
         If (e.Column.ColumnName = Me.BROUILLARDColumn.ColumnName) Then

         End If

      End Sub

   End Class

End Class
