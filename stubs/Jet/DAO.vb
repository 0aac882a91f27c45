' Tient lieu de DAO 3.6 (Microsoft DAO Object Library) : le schéma (TableDefs, Fields, Indexes) est
' lu et modifié dans la base SQLite elle-même, les Recordset lisent et ajoutent des lignes, le tout
' par les classes OleDb de ce même moteur.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace DAO

    Public Enum UpdateTypeEnum
        dbUpdateRegular = 1
        dbUpdateCurrentRecord = 2
        dbUpdateBatch = 4
    End Enum

    Friend Module Erreurs
        Friend Function NonTrouve(ByVal nom As Object) As COMException
            Return New COMException("Item not found in this collection. (" & Convert.ToString(nom) & ")", &H800A0CC1)
        End Function
    End Module

    Public Class DBEngineClass
        Private ReadOnly m_bases As New List(Of Database)
        Private m_niveau As Integer

        ''' <summary>Nom = chemin simple du fichier (les autres arguments : exclusif, lecture seule).</summary>
        Public Function OpenDatabase(ByVal Name As String, Optional ByVal Options As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal Connect As Object = Nothing) As Database
            ' Options, ReadOnly and Connect are ignored, so the file is always opened for reading
            ' and writing; DAO would instead open it exclusively or read-only when those arguments
            ' ask for it.
            Dim db As New Database(Me, Name)
            m_bases.Add(db)
            Return db
        End Function
        Friend Sub Fermer(ByVal db As Database)
            m_bases.Remove(db)
        End Sub

        ''' <summary>Les transactions de l'espace de travail portent sur toutes les bases ouvertes (points de sauvegarde SQLite).</summary>
        Public Sub BeginTrans()
            Ordre("SAVEPOINT dao")
            m_niveau += 1
        End Sub
        Public Sub CommitTrans(Optional ByVal Option1 As Integer = 0)
            If m_niveau = 0 Then Throw New COMException("Commit or Rollback without BeginTrans.", &H800A0BE5)
            Ordre("RELEASE dao")
            m_niveau -= 1
        End Sub
        Public Sub Rollback()
            If m_niveau = 0 Then Throw New COMException("Commit or Rollback without BeginTrans.", &H800A0BE5)
            Ordre("ROLLBACK TO dao; RELEASE dao")
            m_niveau -= 1
        End Sub
        Private Sub Ordre(ByVal sql As String)
            For Each db As Database In m_bases
                Try
                    db.Brut(sql)
                Catch ex As SqliteException
                    ' base ouverte après le BeginTrans : hors de la transaction
                End Try
            Next
        End Sub
    End Class

    Public Class Database
        Private ReadOnly m_moteur As DBEngineClass
        Friend Cnx As OleDb.OleDbConnection
        Private ReadOnly m_tables As TableDefs

        Friend Sub New(ByVal moteur As DBEngineClass, ByVal chemin As String)
            m_moteur = moteur
            Cnx = New OleDb.OleDbConnection("Data Source=" & chemin)
            Cnx.Open()
            m_tables = New TableDefs(Me)
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return Cnx.DataSource
            End Get
        End Property
        Public ReadOnly Property TableDefs As TableDefs
            Get
                Return m_tables
            End Get
        End Property
        Public Sub Close()
            m_moteur.Fermer(Me)
            Cnx.Close()
        End Sub

        Friend Sub Brut(ByVal sql As String)
            Cnx.Schemas.Clear()
            Using c As New SqliteCommand(sql, Cnx.Sqlite)
                c.ExecuteNonQuery()
            End Using
        End Sub
        Friend Function Lire(ByVal sql As String) As DataTable
            Dim dt As New DataTable
            Using c As New SqliteCommand(sql, Cnx.Sqlite), r = c.ExecuteReader()
                dt.Load(r)
            End Using
            Return dt
        End Function

        ''' <summary>Requête action ; "SELECT ... INTO t FROM ..." crée t avec les types déclarés des colonnes lues.</summary>
        Public Sub Execute(ByVal Query As String, Optional ByVal Options As Object = Nothing)
            Dim m As Match = Regex.Match(Query, "^\s*SELECT\s+(.*?)\s+INTO\s+(\[[^\]]+\]|\w+)\s+(FROM\s.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then
                Dim selection As String = SqlJet.Traduire("SELECT " & m.Groups(1).Value & " " & m.Groups(3).Value)
                Dim cible As String = m.Groups(2).Value.Trim("["c, "]"c)
                Dim colonnes As New List(Of String)
                Using c As New SqliteCommand(selection & " LIMIT 0", Cnx.Sqlite), r = c.ExecuteReader()
                    For i As Integer = 0 To r.FieldCount - 1
                        Dim decl As String = r.GetDataTypeName(i)
                        Dim texte As Boolean = SqlJet.TypeJet(decl) Is GetType(String) AndAlso decl <> ""
                        colonnes.Add("[" & r.GetName(i) & "] " & decl & If(texte, " COLLATE NOCASE", ""))
                    Next
                End Using
                Brut("CREATE TABLE [" & cible & "] (" & String.Join(", ", colonnes) & "); INSERT INTO [" & cible & "] " & selection)
                m_tables.Refresh()
            Else
                ' Options is ignored, so a flag such as dbFailOnError changes nothing here; in
                ' DAO, that flag decides whether a failed update raises an error and is rolled
                ' back.
                Call New OleDb.OleDbCommand(Query, Cnx).ExecuteNonQuery()
            End If
        End Sub

        Public Function OpenRecordset(ByVal Name As String, Optional ByVal Type As Object = Nothing, Optional ByVal Options As Object = Nothing, Optional ByVal LockEdit As Object = Nothing) As Recordset
            If Not Name.TrimStart.StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then Name = "SELECT * FROM [" & Name & "]"
            ' Type, Options and LockEdit are ignored. Every recordset reads all of its rows at
            ' once, whereas DAO would choose a table, dynaset or snapshot recordset from Type.
            Return New Recordset(Me, Name)
        End Function
    End Class

    Public Class TableDefs
        Implements IEnumerable
        Private ReadOnly m_db As Database
        Private m_liste As List(Of TableDef)
        Friend Sub New(ByVal db As Database)
            m_db = db
        End Sub
        Private Function Liste() As List(Of TableDef)
            If m_liste Is Nothing Then
                m_liste = New List(Of TableDef)
                For Each r As DataRow In m_db.Lire("SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%' ORDER BY name").Rows
                    m_liste.Add(New TableDef(m_db, CStr(r(0))))
                Next
            End If
            Return m_liste
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return Liste().Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal Index As Object) As TableDef
            Get
                If TypeOf Index Is String Then
                    Dim t As TableDef = Liste().Find(Function(x) x.Name.Equals(CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If t Is Nothing Then Throw NonTrouve(Index)
                    Return t
                End If
                Return Liste()(CInt(Index))
            End Get
        End Property
        Public Sub Refresh()
            m_liste = Nothing
        End Sub
        ''' <summary>Crée la table décrite par td (un champ compteur devient la clé autoincrémentée).</summary>
        Public Sub Append(ByVal Object1 As TableDef)
            Dim cols As New List(Of String)
            For Each f As Field In Object1.Fields
                cols.Add("[" & f.Name & "] " & f.Declaration(True))
            Next
            m_db.Brut("CREATE TABLE [" & Object1.Name & "] (" & String.Join(", ", cols) & ")")
            Refresh()
        End Sub
        Public Sub Delete(ByVal Name As String)
            If Liste().Find(Function(x) x.Name.Equals(Name, StringComparison.OrdinalIgnoreCase)) Is Nothing Then Throw NonTrouve(Name)
            m_db.Brut("DROP TABLE [" & Name & "]")
            Refresh()
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Liste().GetEnumerator()
        End Function
    End Class

    Public Class TableDef
        Friend Db As Database
        Private m_champs As Fields
        Private m_index As Indexes
        Public Property Name As String = ""

        Public Sub New()
        End Sub
        Friend Sub New(ByVal db As Database, ByVal nom As String)
            Me.Db = db : Name = nom
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                If m_champs Is Nothing Then
                    m_champs = New Fields(Me)
                    If Db IsNot Nothing Then
                        Dim info As DataTable = Db.Lire("PRAGMA table_info([" & Name & "])")
                        Dim cles As Integer = info.Select("pk > 0").Length
                        For Each r As DataRow In info.Rows
                            Dim f As New Field With {.Name = CStr(r("name"))}
                            f.Definir(If(TypeOf r("type") Is DBNull, "", CStr(r("type"))), cles = 1 AndAlso CInt(r("pk")) = 1)
                            m_champs.Liste.Add(f)
                        Next
                    End If
                End If
                Return m_champs
            End Get
        End Property

        ''' <summary>Index de la table : la clé primaire s'appelle "PrimaryKey" comme dans Access.</summary>
        Public ReadOnly Property Indexes As Indexes
            Get
                If m_index Is Nothing Then
                    m_index = New Indexes(Me)
                    If Db IsNot Nothing Then
                        Dim cle As New Index With {.Name = "PrimaryKey", .Primary = True, .Unique = True, .Required = True}
                        For Each r As DataRow In Db.Lire("PRAGMA table_info([" & Name & "])").Select("pk > 0", "pk")
                            cle.Champs.Liste.Add(New Field With {.Name = CStr(r("name"))})
                        Next
                        If cle.Champs.Count > 0 Then m_index.Liste.Add(cle)
                        For Each r As DataRow In Db.Lire("PRAGMA index_list([" & Name & "])").Rows
                            If r.Table.Columns.Contains("origin") AndAlso CStr(r("origin")) = "pk" Then Continue For
                            Dim ix As New Index With {.Name = CStr(r("name")), .Unique = CInt(r("unique")) <> 0}
                            For Each c As DataRow In Db.Lire("PRAGMA index_info([" & ix.Name & "])").Select("", "seqno")
                                ix.Champs.Liste.Add(New Field With {.Name = CStr(c("name"))})
                            Next
                            m_index.Liste.Add(ix)
                        Next
                    End If
                End If
                Return m_index
            End Get
        End Property

        Public Function CreateIndex(Optional ByVal Name As Object = Nothing) As Index
            Return New Index With {.Name = If(Name Is Nothing, "", CStr(Name))}
        End Function
        Public Function CreateField(Optional ByVal Name As Object = Nothing, Optional ByVal Type As Object = Nothing, Optional ByVal Size As Object = Nothing) As Field
            Return New Field With {.Name = If(Name Is Nothing, "", CStr(Name)), .Type = If(Type Is Nothing, 10S, CShort(Type)), .Size = If(Size Is Nothing, 0, CInt(Size))}
        End Function

        ''' <summary>Reconstruit la table avec la clé primaire donnée (ou sans clé), index et lignes conservés.</summary>
        Friend Sub Reconstruire(ByVal cle As List(Of String))
            Dim cols As New List(Of String)
            For Each f As Field In Fields
                Dim decl As String = f.Declaration(False)
                ' un compteur passé par SELECT INTO (déclaré INTEGER) redevient NuméroAuto avec sa clé
                If cle IsNot Nothing AndAlso cle.Count = 1 AndAlso cle(0).Equals(f.Name, StringComparison.OrdinalIgnoreCase) AndAlso ((f.Attributes And 16) <> 0 OrElse f.Decl = "INTEGER") Then decl = "INTEGER PRIMARY KEY AUTOINCREMENT" : cle = Nothing
                cols.Add("[" & f.Name & "] " & decl)
            Next
            If cle IsNot Nothing AndAlso cle.Count > 0 Then cols.Add("PRIMARY KEY ([" & String.Join("], [", cle) & "])")
            Dim autres As New List(Of String)
            For Each r As DataRow In Db.Lire("SELECT sql FROM sqlite_master WHERE type = 'index' AND tbl_name = '" & Name.Replace("'", "''") & "' AND sql IS NOT NULL").Rows
                autres.Add(CStr(r(0)))
            Next
            Db.Brut("CREATE TABLE [dao_tmp] (" & String.Join(", ", cols) & "); INSERT INTO [dao_tmp] SELECT * FROM [" & Name & "]; DROP TABLE [" & Name & "]; ALTER TABLE [dao_tmp] RENAME TO [" & Name & "]" & String.Concat(autres.Select(Function(s) "; " & s)))
            m_champs = Nothing : m_index = Nothing
        End Sub
    End Class

    Public Class Fields
        Implements IEnumerable
        Private ReadOnly m_table As TableDef
        Friend ReadOnly Liste As New List(Of Field)
        Friend Sub New(ByVal table As TableDef)
            m_table = table
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    Dim f As Field = Liste.Find(Function(x) x.Name.Equals(CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If f Is Nothing Then Throw NonTrouve(Index)
                    Return f
                End If
                Return Liste(CInt(Index))
            End Get
        End Property
        ''' <summary>Sur une table existante : ALTER TABLE ... ADD COLUMN.</summary>
        Public Sub Append(ByVal Object1 As Object)
            Dim f As Field = CType(Object1, Field)
            If m_table IsNot Nothing AndAlso m_table.Db IsNot Nothing Then
                m_table.Db.Brut("ALTER TABLE [" & m_table.Name & "] ADD COLUMN [" & f.Name & "] " & f.Declaration(False))
            End If
            Liste.Add(f)
        End Sub
        Public Sub Refresh()
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Liste.GetEnumerator()
        End Function
    End Class

    ''' <summary>Champ : Type en codes DAO (10 Texte, 12 Mémo, 4 Entier long, 3 Entier, 7 Réel double,
    ''' 5 Monétaire, 8 Date, 1 Oui/Non), Attributes 16 = NuméroAuto.</summary>
    Public Class Field
        Public Property Name As String = ""
        Public Property Type As Short = 10
        Public Property Size As Integer
        Public Property Attributes As Integer
        Public Property AllowZeroLength As Boolean
        Public Property Required As Boolean
        Friend Recordset As Recordset
        Friend Position As Integer
        Friend Decl As String = ""

        Public Property Value As Object
            Get
                Return Recordset.Valeur(Position)
            End Get
            Set(ByVal v As Object)
                Recordset.Affecter(Position, v)
            End Set
        End Property

        Friend Sub Definir(ByVal decl As String, ByVal cleSeule As Boolean)
            Dim t As System.Type = SqlJet.TypeJet(decl)
            Dim d As String = decl.ToUpperInvariant
            Me.Decl = d
            Dim m As Match = Regex.Match(d, "\((\d+)\)")
            Select Case System.Type.GetTypeCode(t)
                Case TypeCode.String
                    If d.Contains("MEMO") Then Type = 12 : Size = 0 Else Type = 10 : Size = If(m.Success, CInt(m.Groups(1).Value), 255)
                    AllowZeroLength = True
                Case TypeCode.Int32 : Type = 4 : Size = 4
                Case TypeCode.Int16 : Type = 3 : Size = 2
                Case TypeCode.Byte : Type = 2 : Size = 1
                Case TypeCode.Double : Type = 7 : Size = 8
                Case TypeCode.Single : Type = 6 : Size = 4
                Case TypeCode.Decimal : Type = 5 : Size = 8
                Case TypeCode.DateTime : Type = 8 : Size = 8
                Case TypeCode.Boolean : Type = 1 : Size = 1
                Case Else : Type = 11 : Size = 0
            End Select
            Attributes = If(Type = 10 OrElse Type = 12 OrElse Type = 11, 2, 1) Or 32
            If Type = 4 AndAlso (d.Contains("COUNTER") OrElse cleSeule AndAlso d = "INTEGER") Then Attributes = Attributes Or 16
        End Sub

        ''' <summary>Type SQL déclaré selon les conventions de stockage ; NuméroAuto en clé si enTable.</summary>
        Friend Function Declaration(ByVal creation As Boolean) As String
            ' Required and AllowZeroLength are not written into the declaration. A column created
            ' from a DAO field with Required set or AllowZeroLength cleared therefore still
            ' accepts Null or empty text.
            Select Case Type
                Case 10 : Return "TEXT(" & If(Size > 0, Size, 255) & ") COLLATE NOCASE"
                Case 12 : Return "MEMO COLLATE NOCASE"
                Case 4 : Return If((Attributes And 16) <> 0, If(creation, "INTEGER PRIMARY KEY AUTOINCREMENT", "INTEGER"), "LONG")
                Case 3 : Return "SHORT"
                Case 2 : Return "BYTE"
                Case 7 : Return "DOUBLE"
                Case 6 : Return "SINGLE"
                Case 5 : Return "CURRENCY"
                Case 8 : Return "DATETIME"
                Case 1 : Return "YESNO"
                Case Else : Return "BLOB"
            End Select
        End Function
    End Class

    Public Class FieldClass
        Inherits Field
    End Class

    Public Class Indexes
        Implements IEnumerable
        Private ReadOnly m_table As TableDef
        Friend ReadOnly Liste As New List(Of Index)
        Friend Sub New(ByVal table As TableDef)
            m_table = table
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal Index As Object) As Index
            Get
                If TypeOf Index Is String Then
                    Dim ix As Index = Liste.Find(Function(x) x.Name.Equals(CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If ix Is Nothing Then Throw NonTrouve(Index)
                    Return ix
                End If
                Return Liste(CInt(Index))
            End Get
        End Property
        ''' <summary>CREATE [UNIQUE] INDEX ; une clé primaire reconstruit la table avec cette clé.</summary>
        Public Sub Append(ByVal Object1 As Object)
            Dim ix As Index = CType(Object1, Index)
            Dim noms As List(Of String) = ix.NomsChamps()
            If ix.Primary Then
                m_table.Reconstruire(noms)
            Else
                ' Required and IgnoreNulls are not applied to the created index, unlike DAO, which
                ' refuses Null values or leaves them out of the index when these are set.
                m_table.Db.Brut("CREATE " & If(ix.Unique, "UNIQUE ", "") & "INDEX [" & ix.Name & "] ON [" & m_table.Name & "] ([" & String.Join("], [", noms) & "])")
            End If
            Liste.Add(ix)
        End Sub
        Public Sub Delete(ByVal Name As String)
            Dim ix As Index = Item(Name)
            If ix.Primary Then m_table.Reconstruire(Nothing) Else m_table.Db.Brut("DROP INDEX [" & ix.Name & "]")
            Liste.Remove(ix)
        End Sub
        Public Sub Refresh()
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Liste.GetEnumerator()
        End Function
    End Class

    Public Class Index
        Public Property Name As String = ""
        Public Property Primary As Boolean
        Public Property Unique As Boolean
        Public Property Required As Boolean
        Public Property IgnoreNulls As Boolean
        Public Property Clustered As Boolean
        Friend Champs As New Fields(Nothing)
        ''' <summary>Champs de l'index : une collection Fields (celle d'un autre index) ou "+A;-B".</summary>
        Public Property Fields As Object
            Get
                Return Champs
            End Get
            Set(ByVal value As Object)
                If TypeOf value Is String Then
                    Champs = New Fields(Nothing)
                    For Each s As String In CStr(value).Split(";"c)
                        ' Both the "+" and "-" signs are stripped, so a field given as "-B" ends
                        ' up in an ascending index, unlike DAO, where "-" makes that field
                        ' descending.
                        If s.Trim.TrimStart("+"c, "-"c) <> "" Then Champs.Liste.Add(New Field With {.Name = s.Trim.TrimStart("+"c, "-"c)})
                    Next
                Else
                    Champs = CType(value, Fields)
                End If
            End Set
        End Property

        Friend Function NomsChamps() As List(Of String)
            Return Champs.Liste.Select(Function(f) f.Name).ToList()
        End Function
    End Class

    ''' <summary>Jeu d'enregistrements lu en entier ; AddNew/Update ajoute une ligne à la table lue.</summary>
    Public Class Recordset
        Private ReadOnly m_db As Database
        Private ReadOnly m_table As String
        Private ReadOnly m_lignes As New List(Of Object())
        Private ReadOnly m_champs As New Fields(Nothing)
        Private m_pos As Integer
        Private m_nouvelle() As Object

        Friend Sub New(ByVal db As Database, ByVal sql As String)
            m_db = db
            Dim m As Match = Regex.Match(sql, "\bFROM\s*\(?\s*\[?([^\]\s;)]+)", RegexOptions.IgnoreCase)
            m_table = m.Groups(1).Value
            Using r = New OleDb.OleDbCommand(sql, db.Cnx).ExecuteReader()
                For i As Integer = 0 To r.FieldCount - 1
                    m_champs.Liste.Add(New Field With {.Name = r.GetName(i), .Recordset = Me, .Position = i})
                Next
                While r.Read()
                    Dim l(r.FieldCount - 1) As Object
                    r.GetValues(l)
                    m_lignes.Add(l)
                End While
            End Using
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return m_champs
            End Get
        End Property
        Public ReadOnly Property EOF As Boolean
            Get
                Return m_pos >= m_lignes.Count
            End Get
        End Property
        Public ReadOnly Property BOF As Boolean
            Get
                Return m_pos < 0 OrElse m_lignes.Count = 0
            End Get
        End Property
        Public ReadOnly Property RecordCount As Integer
            Get
                ' This gives the full row count as soon as the recordset is opened. DAO dynaset
                ' and snapshot recordsets count only the rows visited until MoveLast is called.
                Return m_lignes.Count
            End Get
        End Property
        Public Sub MoveFirst()
            ' On an empty recordset, this only sets the position and raises no error, unlike DAO,
            ' which raises "No current record".
            m_pos = 0
        End Sub
        Public Sub MoveLast(Optional ByVal Options As Integer = 0)
            m_pos = m_lignes.Count - 1
        End Sub
        Public Sub MoveNext()
            ' When EOF is already true, this silently stays at the end, unlike DAO, which raises
            ' an error in that case. MovePrevious likewise only stops at -1 without raising an
            ' error.
            If m_pos < m_lignes.Count Then m_pos += 1
        End Sub
        Public Sub MovePrevious()
            If m_pos >= 0 Then m_pos -= 1
        End Sub

        Friend Function Valeur(ByVal i As Integer) As Object
            If m_nouvelle IsNot Nothing Then Return If(m_nouvelle(i), DBNull.Value)
            If m_pos < 0 OrElse m_pos >= m_lignes.Count Then Throw New COMException("No current record.", &H800A0BCD)
            Return m_lignes(m_pos)(i)
        End Function
        Friend Sub Affecter(ByVal i As Integer, ByVal v As Object)
            ' Values can only be assigned between AddNew and Update. This recordset offers no
            ' Edit, so existing rows can't be changed through Field.Value as they can in DAO.
            If m_nouvelle Is Nothing Then Throw New COMException("Update or CancelUpdate without AddNew or Edit.", &H800A0C4C)
            m_nouvelle(i) = If(v, DBNull.Value)
        End Sub

        Public Sub AddNew()
            ReDim m_nouvelle(m_champs.Count - 1)
        End Sub
        Public Sub CancelUpdate(Optional ByVal UpdateType As Integer = 1)
            m_nouvelle = Nothing
        End Sub
        Public Sub Update(Optional ByVal UpdateType As Integer = 1, Optional ByVal Force As Boolean = False)
            If m_nouvelle Is Nothing Then Throw New COMException("Update or CancelUpdate without AddNew or Edit.", &H800A0C4C)
            Dim ligne() As Object = m_nouvelle
            m_nouvelle = Nothing
            Dim cols As New List(Of String)
            Dim cmd As New OleDb.OleDbCommand("", m_db.Cnx)
            For i As Integer = 0 To ligne.Length - 1
                If ligne(i) Is Nothing Then Continue For
                cols.Add("[" & m_champs(i).Name & "]")
                cmd.Parameters.AddWithValue("?", ligne(i))
            Next
            cmd.CommandText = "INSERT INTO [" & m_table & "] (" & String.Join(", ", cols) & ") VALUES (" & String.Join(", ", cols.Select(Function(c) "?")) & ")"
            If cols.Count = 0 Then cmd.CommandText = "INSERT INTO [" & m_table & "] DEFAULT VALUES"
            ' The inserted row goes to the table but is not added to the rows already read.
            ' RecordCount and the current position stay as they were, unlike a DAO dynaset, where
            ' the added record becomes part of the recordset.
            cmd.ExecuteNonQuery()
        End Sub
        Public Sub Close()
            ' Close only empties the rows. After it, EOF is true and Valeur raises "No current
            ' record", whereas DAO makes any later use of a closed recordset an error.
            m_lignes.Clear()
        End Sub
    End Class

End Namespace
