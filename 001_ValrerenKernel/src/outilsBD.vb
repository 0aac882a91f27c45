' Helpers for working with an Access database through OleDb. Small query readers take finished SQL
' text and an open connection, some with an optional transaction, and return a flag, a count, the
' first row, the first value or a whole table. Other routines post-process filled DataTables
' (currency marking, row numbering), compact an .mdb file, and build WHERE clauses and search
' text. ConvertirEnEuros, RecupMaxIdent and CompacterMDB report errors through AfficherException,
' while the reader helpers let exceptions reach the caller.
Imports OleDb
Imports JRO
Imports System.Windows.Forms

Public Module OutilsBD

    ''' <summary>Rangs des colonnes de référence d'AGFECR / AGFBRO lues par SELECT *</summary>
    Public Enum IndexColTableRef
        mon = 19
    End Enum

    ''' <summary>Rangs des colonnes de montant d'AGFECR / AGFBRO lues par SELECT *</summary>
    Public Enum IndexColTableDecim
        mnt = 4
    End Enum

    ''' <summary>Rang du montant dans les requêtes "V, DAT, LIB, REF, MTE, MON, ..."</summary>
    Public Enum eMontant
        MTE = 4
    End Enum



    ''' <summary>
    ''' Cherche pour chaque ligne le champ correspondant à la monnaie et, si la monnaie = 1
    ''' convertit les champs spécifiés en entiers en euros
    ''' </summary>
    ''' <param name="dt">la table contenant "monnaie"</param>
    ''' <param name="colonneMonnaie">rang de la colonne contenant le code monnaie</param>
    ''' <param name="colonnesMontant">rangs des colonnes à convertir si monnaie=1</param>
    Public Sub ConvertirEnEuros(ByRef dt As DataTable, ByVal colonneMonnaie As Integer, ByVal colonnesMontant() As Integer)
        Try
            For Each row As DataRow In dt.Rows
                ' Only currency code 1 converts amounts. The code cell is then overwritten with
                ' display text: "*" for converted rows, "" for the others. For example, a row with
                ' code 1 and columns {4} gets "*" in the code cell and column 4 replaced by
                ' Francs2Euros of its Double value. An error leaves earlier rows converted and
                ' later rows untouched.
                If CType(row(colonneMonnaie), Integer) = 1 Then
                    row(colonneMonnaie) = "*"
                    For Each i As Integer In colonnesMontant
                        row(i) = OutilsCompta.Francs2Euros(CDbl(row(i)))
                    Next
                Else
                    row(colonneMonnaie) = ""
                End If
            Next
        Catch ex As Exception
            AfficherException(ex, "Err00009", "")

        End Try

    End Sub

    ''' <summary>
    ''' Adds a Long column SYSNUM numbered 1..n in the table's current row order, so three rows get
    ''' 1, 2, 3. A second call on the same table throws, because a column with that name already
    ''' exists.
    ''' </summary>
    Public Sub NumeroterLignes(ByRef dt As DataTable)
        Dim c As New DataColumn
        c.ColumnName = "SYSNUM"
        c.DataType = GetType(Long)
        dt.Columns.Add(c)
        Dim num As Long = 1
        For Each ligne As DataRow In dt.Rows
            ligne("SYSNUM") = num
            num += 1
        Next

    End Sub

    Public Function RecupMaxIdent(ByVal base As OleDbConnection, ByVal table As String, ByVal champ As String) As Integer
        Dim Commandbase As New OleDbCommand
        ' MAX over an empty table returns NULL, which is mapped to 0 below.
        Dim sql As String = "select max(" & champ & ") as nombre from " & table & ";"
        Commandbase.Connection = base
        Commandbase.CommandText = sql
        Try
            Dim reader As OleDbDataReader = Commandbase.ExecuteReader
            If reader.Read Then
                If reader("nombre") Is DBNull.Value Then
                    reader.Close()
                    Return 0
                Else
                    Dim i As Integer
                    ' The implicit conversion to Integer raises an error if the value does not
                    ' fit.
                    i = reader("nombre")
                    reader.Close()
                    Return i
                End If
            End If
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Function

    Public Function ElementExiste(ByVal sql As String, ByVal conn As OleDbConnection, Optional ByVal tr As OleDbTransaction = Nothing) As Boolean
        Dim comm As OleDbCommand
        If tr Is Nothing Then
            comm = New OleDbCommand(sql, conn)
        Else
            comm = New OleDbCommand(sql, conn, tr)
        End If
        Using reader As OleDbDataReader = comm.ExecuteReader
            ' True as soon as the query yields at least one row. Only the first row is read.
            Return reader.Read
        End Using
    End Function

    Public Function CompterElements(ByVal sql As String, ByVal conn As OleDbConnection) As Integer
        Dim da As New OleDbDataAdapter(sql, conn)
        Dim dt As New DataTable
        ' Counts rows by loading the whole result set, so sql must return one row per element. A
        ' COUNT(*) query would always give 1.
        da.Fill(dt)
        Return dt.Rows.Count
    End Function

    Public Function LireLigne(ByVal sql As String, ByVal conn As OleDbConnection, Optional ByVal tr As OleDbTransaction = Nothing) As DataRow
        Dim da As New OleDbDataAdapter(sql, conn)
        If tr IsNot Nothing Then da.SelectCommand.Transaction = tr
        Dim dt As New DataTable
        da.Fill(dt)
        ' Returns Nothing when there are no rows. Any rows after the first are ignored.
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    Public Function LireElement(ByVal sql As String, ByVal conn As OleDbConnection, Optional ByVal tr As OleDbTransaction = Nothing) As Object
        Dim comm As New OleDbCommand(sql, conn)
        If tr IsNot Nothing Then comm.Transaction = tr
        Using reader As OleDbDataReader = comm.ExecuteReader
            ' Returns Nothing when there is no row. Otherwise it returns the first column of the
            ' first row, which can be DBNull.Value and is distinct from Nothing.
            If reader.Read = False Then Return Nothing
            Return reader(0)
        End Using
    End Function

    Public Function LireTable(ByVal sql As String, ByVal conn As OleDbConnection, Optional ByVal tr As OleDbTransaction = Nothing) As DataTable
        Dim da As New OleDbDataAdapter(sql, conn)
        If tr IsNot Nothing Then da.SelectCommand.Transaction = tr
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Public Function CompacterMDB(ByVal base As String, Optional ByVal AfficherErreurs As Boolean = True) As Boolean
        GC.Collect()
        Dim source As String = base
        Dim temp As String = Application.StartupPath
        AjouterAntislash(temp)
        ' The compacted copy is written to temp_comp.mdb in the application folder and then copied
        ' over the source. Any leftover temp file is deleted first, because Jet's CompactDatabase
        ' requires the destination not to exist.
        temp = temp & "temp_comp.mdb"

        Try
            Dim moteurJet As JetEngine = New JetEngineClass
            If IO.File.Exists(temp) Then IO.File.Delete(temp)
            moteurJet.CompactDatabase(Params.iSysteme.Connexion & source, Params.iSysteme.Connexion & temp)
            IO.File.Copy(temp, source, True)
            IO.File.Delete(temp)

        Catch ex As Exception
            If AfficherErreurs Then AfficherException(ex, "", "")
            ' Any failure returns False. The error is shown only when AfficherErreurs is True.
            Return False
        End Try
        Return True
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Sub AjouterWhere(ByRef whereActuel As String, ByVal whereAjoute As String)
        '1) ajouter WHERE ou AND:
        If whereActuel = "" Then
            ' For example, "" plus "a=1" gives " WHERE (a=1)", and then adding "b=2" gives " WHERE
            ' (a=1) AND (b=2)". Wrapping each clause in parentheses keeps an OR inside a clause
            ' from mixing with the AND.
            whereActuel = " WHERE "
        Else
            whereActuel &= " AND "
        End If
        '2) ajouter le where
        whereActuel &= "(" & whereAjoute & ")"
    End Sub

    Public Function EnleverCaracteresPourRecherche(ByRef p As String) As String
        Dim s As String = p
        ' p itself is left unchanged. For example, "l'an*" becomes "lan%": the quotes are removed
        ' and the user's * turns into the SQL LIKE wildcard %.
        s = s.Replace("'", "")
        s = s.Replace(Chr(34), "")
        s = s.Replace("*", "%")
        Return s
    End Function

End Module
