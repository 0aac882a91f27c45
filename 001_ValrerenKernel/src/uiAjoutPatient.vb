' Checks whether a new patient name can be added and returns an error key, or an empty string if
' the name passes: the name is converted, capitalised, checked for first letter and length, then
' looked up in agfnom.
Imports OleDb
Public Class uiAjoutPatient
    '---------------------------------------------------------------------------------
    Public Shared Function VerificationNouveauNom(ByVal nom As String, ByRef da As OleDbDataAdapter, ByRef dt As DataTable) As String
        '---------------------------------------------------------------------------------
        ' Vérification si le nom indiqué est dans la base
        '---------------------------------------------------------------------------------
        Dim cb As OleDbCommandBuilder
        Dim strNom As String = OutilsConv.String2StringSQL(nom, False)
        Dim strErr As String = ""

        If strNom <> "" Then
            ' Only the first character is upper-cased and the rest is kept as is, so "dupont"
            ' becomes "Dupont".
            strNom = strNom.Substring(0, 1).ToUpper() & strNom.Substring(1, Len(strNom) - 1)
            ' A first character outside A to Z, such as a digit, is rejected before any query.
            If strNom.Substring(0, 1) < "A" Or strNom.Substring(0, 1) > "Z" Then
                strErr = "ErrAjoutPatient1"
            ElseIf Len(strNom) < 2 Then
                strErr = "ErrAjoutPatient2"
            Else
                ' The adapter goes back to the caller through ByRef, and the command builder below
                ' generates its update commands from this select.
                da = New OleDbDataAdapter("select * from agfnom where nom = ?", iUtilisateur.Base)
                da.SelectCommand.Parameters.AddWithValue("nom", strNom)
                cb = New OleDbCommandBuilder(da)
                ' Fill appends rows to the caller's table, so dt must already exist.
                da.Fill(dt)
                'Rechercher si le nom est dans la base
                If dt.Rows.Count > 0 Then
                    strErr = "ErrAjoutPatient3"
                End If
            End If
        Else
            strErr = "ErrAjoutPatient2"
        End If
        Return strErr
    End Function

End Class
