Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' DECLARATIONS PROVISOIRES (compilation)
    Public Sub ActualiserEcran()
    End Sub

    Public Sub RechargerUtilisateur()
    End Sub

    Public Function ChercherDataGridView() As Control
        Return Nothing
    End Function

    Public Sub ExecuterBarreOutils(ByVal Action As String, ByVal frm As Form)
    End Sub

End Class
