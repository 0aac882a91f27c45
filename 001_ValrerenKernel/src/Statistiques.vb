''' <summary>
''' Merges type-A, non-REG acts within an inclusive date range from AGFBRO and AGFECR of the user's
''' base, and from AGFECR of each archived exercise, into one table, then hands it to
''' ConvertirEnEuros.
''' </summary>
Public Module Statistiques


    Public Function ChargerActesPourCumuls(ByVal datedeb As Date, ByVal datefin As Date, Optional ByVal SelectSupplEtTri As String = "") As DataTable

        Dim dtRet As New DataTable

        ' SelectSupplEtTri is appended straight after the date bound, so it must start with a
        ' space and either extend the WHERE clause or add ORDER BY.
        Dim strsql As String = "SELECT * from AGFBRO where TYP = 'A' and ACT not like 'REG%' and DAT >= " & OutilsConv.Date2DateSQL(datedeb) & " and DAT <= " & OutilsConv.Date2DateSQL(datefin) & SelectSupplEtTri
        Dim da As New OleDb.OleDbDataAdapter(strsql, Params.iUtilisateur.Base)
        da.Fill(dtRet)

        strsql = "SELECT * from AGFECR where TYP = 'A' and ACT not like 'REG%' and DAT >= " & OutilsConv.Date2DateSQL(datedeb) & " and DAT <= " & OutilsConv.Date2DateSQL(datefin) & SelectSupplEtTri
        Dim da2 As New OleDb.OleDbDataAdapter(strsql, Params.iUtilisateur.Base)
        Dim dtEcr As New DataTable
        da2.Fill(dtEcr)
        If dtEcr.Rows.Count > 0 Then dtRet.Merge(dtEcr)

        Dim cptEx As Integer
        ' The archives reuse strsql, so only their AGFECR is read.
        For cptEx = 0 To Params.iUtilisateur.ExercicesArchives.Count - 1
            Dim exercice_Archive As String
            exercice_Archive = Params.iUtilisateur.ExercicesArchives.Item(cptEx).ToString
            Using cxe As New OleDb.OleDbConnection(Params.iSysteme.Connexion & Params.iUtilisateur.DossierUtilisateur & "\" & exercice_Archive & "\valreren.mdb")
                cxe.Open()
                Dim daEX As New OleDb.OleDbDataAdapter(strsql, cxe)
                Dim dtEX As New DataTable
                daEX.Fill(dtEX)
                If dtEX.Rows.Count > 0 Then dtRet.Merge(dtEX)
            End Using
        Next
        Dim TabCols() As Integer = {4, 10}
        ' Columns 4 and 10 are picked by position under SELECT *.
        OutilsBD.ConvertirEnEuros(dtRet, 19, TabCols)
        Return dtRet

    End Function

End Module
