' Fills a list box with every user except the current one and preselects an entry. It returns the
' total user count read from the same table.
Imports System.Data
Imports OleDb

Public Class uiChoixUtilisateur

    ''' ------------------------------------------------------------------------
    ''' <summary>Initialise la liste déroulante des utilisateurs</summary>
    ''' <param name="lb">Liste déroulante à initialiser</param>
    ''' ------------------------------------------------------------------------
    Public Shared Function ChargerUtilisateurs(ByVal lb As ListBox) As Integer
        Dim sSQL As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim dr As DataRow
        Dim cmd As OleDbCommand

        ' The current user's number is left out, so list positions do not match user numbers.
        sSQL = "select * from agfuser where num <> " & Params.iUtilisateur.Numero & " order by num"

        da = New OleDbDataAdapter(sSQL, Params.iSysteme.Base)
        dt = New DataTable

        da.Fill(dt)
        For Each dr In dt.Rows
            lb.Items.Add(Format(dr.Item("num"), "00") & " " & dr.Item("nom"))
        Next

        ' The saved value is used as a list index; with 3 items and a value of 5, index 1 is
        ' selected.
        Dim dernier As Integer = LireDernierUtilisateurOuvert()

        If dernier < lb.Items.Count Then
            lb.SelectedIndex = dernier
        ElseIf lb.Items.Count >= 2 Then
            lb.SelectedIndex = 1
        ElseIf lb.Items.Count >= 1 Then
            lb.SelectedIndex = 0
        End If

        cmd = New OleDbCommand("select count(*) from agfuser", Params.iSysteme.Base)
        ' Counts all rows, including the current user, so it can exceed lb.Items.Count by one.
        Return CInt(cmd.ExecuteScalar)
    End Function

End Class
