' Saves the balance settings by loading every AGFSYS6 row keyed 'BAL', copying each code's account
' and label fields onto the matching row, and writing the table back through the same adapter. A
' failed save is shown to the user rather than thrown.
Imports OleDb
Imports Valreren.Kernel
Imports Valreren.Kernel.Params
Imports Valreren.Kernel.Outils

Partial Public Class frmTableauxOGParametrage
  Inherits modTooltipAide

  Private Sub ModifierParametresBalance()

    ' Mise à jour de la table AGFSYS6

    Dim dtaTables_Req As New OleDbDataAdapter("select * from AGFSYS6 where CLE = 'BAL'", iUtilisateur.Base)
    ' The builder derives the UPDATE command from the select, so the table needs a primary key or
    ' unique column for the update to work.
    Dim cmdTables_Req As New OleDbCommandBuilder(dtaTables_Req)
    Dim dtbTables_Req As New DataTable

    dtaTables_Req.Fill(dtbTables_Req)
    For Each l As DataRow In dtbTables_Req.Rows
      ' Rows with any other CODE, such as CTP5 or CTP8, are left unchanged, and a missing code
      ' adds no row.
      Select Case l.Item("CODE").ToString
        Case "CTP0" : l.Item("TEXTE") = cCTP0.agValue : l.Item("LIBELLE") = cLIB0.agValue
        Case "CTP1" : l.Item("TEXTE") = cCTP1.agValue : l.Item("LIBELLE") = cLIB1.agValue
        Case "CTP2" : l.Item("TEXTE") = cCTP2.agValue : l.Item("LIBELLE") = cLIB2.agValue
        Case "CTP3" : l.Item("TEXTE") = cCTP3.agValue : l.Item("LIBELLE") = cLIB3.agValue
        Case "CTP4" : l.Item("TEXTE") = cCTP4.agValue : l.Item("LIBELLE") = cLIB4.agValue
        Case "CTP6" : l.Item("TEXTE") = cCTP6.agValue : l.Item("LIBELLE") = cLIB6.agValue
        Case "CTP7" : l.Item("TEXTE") = cCTP7.agValue : l.Item("LIBELLE") = cLIB7.agValue
        Case "CTP9_A" : l.Item("TEXTE") = cCTP9_A.agValue : l.Item("LIBELLE") = cLIB9_A.agValue
        Case "CTP9_F_A" : l.Item("TEXTE") = cCTP9_F_A.agValue : l.Item("LIBELLE") = cLIB9_F_A.agValue
        Case "CTP9_F_R" : l.Item("TEXTE") = cCTP9_F_R.agValue : l.Item("LIBELLE") = cLIB9_F_R.agValue
      End Select
    Next
    Try
      dtaTables_Req.Update(dtbTables_Req)
    Catch ex As Exception
      ' The exception is displayed and swallowed, so callers cannot tell that the save failed.
      AfficherException(ex, "", "")
    End Try

  End Sub

  Private Sub CtrlDeuxBoutons1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtrlDeuxBoutons1.Load

  End Sub

End Class
