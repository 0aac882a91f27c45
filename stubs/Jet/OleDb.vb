' Tient lieu de System.Data.OleDb avec les fournisseurs Microsoft.Jet.OLEDB.4.0 (base .mdb) et
' vfpoledb (dossier de tables FoxPro .DBF) : les bases sont des fichiers SQLite lus par
' Mono.Data.Sqlite, les tables FoxPro sont chargées en mémoire depuis les .DBF (voir Dbf.vb).
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace OleDb

    Public NotInheritable Class OleDbError
        Friend Sub New(ByVal etat As String, ByVal msg As String, ByVal natif As Integer)
            SQLState = etat : Message = msg : NativeError = natif
        End Sub
        Public ReadOnly Property SQLState As String
        Public ReadOnly Property Message As String
        Public ReadOnly Property NativeError As Integer
        Public ReadOnly Property Source As String = "Microsoft JET Database Engine"
        Public Overrides Function ToString() As String
            Return Message
        End Function
    End Class

    Public NotInheritable Class OleDbErrorCollection
        Implements IEnumerable
        Private ReadOnly m_liste As New List(Of OleDbError)
        Friend Sub Ajouter(ByVal e As OleDbError)
            m_liste.Add(e)
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return m_liste.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As OleDbError
            Get
                Return m_liste(index)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_liste.GetEnumerator()
        End Function
    End Class

    ''' <summary>Erreur du moteur : Errors(0).SQLState porte le numéro d'erreur Jet (3343, 3073, ...).</summary>
    Public NotInheritable Class OleDbException
        Inherits System.Runtime.InteropServices.ExternalException
        Private ReadOnly m_erreurs As New OleDbErrorCollection
        Friend Sub New(ByVal etat As String, ByVal msg As String, Optional ByVal interne As Exception = Nothing)
            MyBase.New(msg, interne)
            m_erreurs.Ajouter(New OleDbError(etat, msg, -CInt(Val(etat))))
            Source = "Microsoft JET Database Engine"
            HResult = &H80004005
        End Sub
        Public ReadOnly Property Errors As OleDbErrorCollection
            Get
                Return m_erreurs
            End Get
        End Property
    End Class

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection
        Private m_chaine As String = ""
        Private m_etat As ConnectionState = ConnectionState.Closed
        Friend Sqlite As SqliteConnection
        Friend Fox As Dbf             ' non Nothing pour un dossier FoxPro
        Friend Transaction As OleDbTransaction
        Friend Schemas As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
        End Sub
        Public Sub New(ByVal connectionString As String)
            m_chaine = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return m_chaine
            End Get
            Set(ByVal value As String)
                m_chaine = If(value, "")
            End Set
        End Property
        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property
        ''' <summary>Valeur de "Data Source=" (jusqu'au ';'), '\' changés en '/'.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                ' Backslashes come back as forward slashes here, whereas System.Data.OleDb returns
                ' the Data Source value exactly as written in the connection string.
                Return LireCle("Data Source").Replace("\", "/")
            End Get
        End Property
        Public ReadOnly Property Provider As String
            Get
                Return LireCle("Provider")
            End Get
        End Property
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property
        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return m_etat
            End Get
        End Property

        Private Function LireCle(ByVal cle As String) As String
            For Each morceau As String In m_chaine.Split(";"c)
                Dim i As Integer = morceau.IndexOf("="c)
                If i > 0 AndAlso String.Equals(morceau.Substring(0, i).Trim, cle, StringComparison.OrdinalIgnoreCase) Then
                    Return morceau.Substring(i + 1).Trim
                End If
            Next
            Return ""
        End Function

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Open()
            If m_etat = ConnectionState.Open Then Throw New InvalidOperationException("La connexion n'est pas fermée. L'état actuel de la connexion est Open.")
            If m_chaine = "" Then Throw New InvalidOperationException("La propriété ConnectionString n'a pas été initialisée.")
            Dim chemin As String = DataSource
            SqlJet.Enregistrer()
            ' A connection string with no Provider key falls through to the Jet .mdb branch here,
            ' whereas System.Data.OleDb rejects a connection string that names no OLE DB provider.
            If Provider.StartsWith("vfpoledb", StringComparison.OrdinalIgnoreCase) Then
                If Not Directory.Exists(chemin) Then Throw New OleDbException("", "Invalid path or file name.")
                Sqlite = New SqliteConnection("Data Source=:memory:;Version=3")
                Sqlite.Open()
                Fox = New Dbf(chemin, Sqlite)
                m_etat = ConnectionState.Open
                Return
            Else
                If Not File.Exists(chemin) Then Throw New OleDbException("3024", "Could not find file '" & chemin & "'.")
                Dim entete(15) As Byte
                Dim lus As Integer = 0
                Try
                    Using f As New FileStream(chemin, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
                        lus = f.Read(entete, 0, 16)
                    End Using
                Catch ex As IOException
                    Throw New OleDbException("3051", "The Microsoft Jet database engine cannot open the file '" & chemin & "'.  It is already opened exclusively by another user, or you need permission to view its data.", ex)
                Catch ex As UnauthorizedAccessException
                    Throw New OleDbException("3051", "The Microsoft Jet database engine cannot open the file '" & chemin & "'.  It is already opened exclusively by another user, or you need permission to view its data.", ex)
                End Try
                If lus < 16 OrElse Text.Encoding.ASCII.GetString(entete, 0, 15) <> "SQLite format 3" Then
                    Throw New OleDbException("3343", "Unrecognized database format '" & chemin & "'.")
                End If
                Dim lectureSeule As Boolean = (File.GetAttributes(chemin) And FileAttributes.ReadOnly) <> 0
                Sqlite = New SqliteConnection("Data Source=" & chemin & ";Version=3;FailIfMissing=True" & If(lectureSeule, ";Read Only=True", ""))
                Try
                    Sqlite.Open()
                    Using c As New SqliteCommand("PRAGMA schema_version", Sqlite)
                        c.ExecuteScalar()
                    End Using
                Catch ex As SqliteException
                    Sqlite.Dispose() : Sqlite = Nothing
                    Throw New OleDbException("3343", "Unrecognized database format '" & chemin & "'.", ex)
                End Try
            End If
            SqlJet.Preparer(Sqlite)
            m_etat = ConnectionState.Open
            SyncLock s_ouvertes
                s_ouvertes.RemoveAll(Function(w) Not w.IsAlive)
                s_ouvertes.Add(New WeakReference(Me))
            End SyncLock
        End Sub

        Private Shared ReadOnly s_ouvertes As New List(Of WeakReference)
        ''' <summary>Vrai si une connexion encore en usage tient ce fichier ouvert (Jet le verrouille alors).</summary>
        Friend Shared Function EstOuverte(ByVal chemin As String) As Boolean
            chemin = Path.GetFullPath(chemin)
            SyncLock s_ouvertes
                For Each w As WeakReference In s_ouvertes
                    Dim c As OleDbConnection = TryCast(w.Target, OleDbConnection)
                    If c IsNot Nothing AndAlso c.State = ConnectionState.Open AndAlso c.Fox Is Nothing AndAlso Path.GetFullPath(c.DataSource) = chemin Then Return True
                Next
            End SyncLock
            Return False
        End Function

        Public Overrides Sub Close()
            If m_etat = ConnectionState.Closed Then Return
            Try
                If Transaction IsNot Nothing Then Transaction.Rollback()
                If Fox IsNot Nothing Then Fox.Ecrire()
            Finally
                Fox = Nothing
                Schemas.Clear()
                Sqlite.Close() : Sqlite.Dispose() : Sqlite = Nothing
                m_etat = ConnectionState.Closed
            End Try
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return BeginTransaction(IsolationLevel.ReadCommitted)
        End Function
        Public Shadows Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Return CType(BeginDbTransaction(isolationLevel), OleDbTransaction)
        End Function
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If m_etat <> ConnectionState.Open Then Throw New InvalidOperationException("BeginTransaction requiert une connexion ouverte et disponible. L'état actuel de la connexion est fermé.")
            If Transaction IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection ne prend pas en charge les transactions parallèles.")
            ' The requested isolation level is not passed on. The SQLite transaction opens with
            ' its own default, and OleDbTransaction.IsolationLevel always reports ReadCommitted.
            ' System.Data.OleDb instead hands the requested level to the provider.
            Transaction = New OleDbTransaction(Me, Sqlite.BeginTransaction())
            Return Transaction
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function
        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        ''' <summary>GetSchema("Tables") : TABLE_NAME et TABLE_TYPE ("TABLE", "SYSTEM TABLE", "VIEW").</summary>
        Public Overrides Function GetSchema(ByVal collectionName As String) As DataTable
            If Not String.Equals(collectionName, "Tables", StringComparison.OrdinalIgnoreCase) Then Throw New ArgumentException("La collection de métadonnées demandée (" & collectionName & ") n'est pas prise en charge.")
            If m_etat <> ConnectionState.Open Then Throw New InvalidOperationException("Connexion fermée.")
            Dim dt As New DataTable("Tables")
            ' The result has only these five columns. The Tables collection of System.Data.OleDb
            ' on a Jet database also carries TABLE_GUID, TABLE_PROPID, DATE_CREATED and
            ' DATE_MODIFIED.
            For Each n As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE", "DESCRIPTION"}
                dt.Columns.Add(n, GetType(String))
            Next
            Using c As New SqliteCommand("select name, type from sqlite_master where type in ('table','view') order by name", Sqlite)
                Using r = c.ExecuteReader()
                    While r.Read()
                        Dim nom As String = r.GetString(0)
                        Dim genre As String = If(r.GetString(1) = "view", "VIEW", If(nom.StartsWith("sqlite_"), "SYSTEM TABLE", "TABLE"))
                        dt.Rows.Add(DBNull.Value, DBNull.Value, nom, genre, DBNull.Value)
                    End While
                End Using
            End Using
            Return dt
        End Function
        ''' <summary>
        ''' With no argument this stub returns the Tables collection, whereas System.Data.OleDb
        ''' returns the MetaDataCollections list.
        ''' </summary>
        Public Overrides Function GetSchema() As DataTable
            Return GetSchema("Tables")
        End Function
    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction
        Private ReadOnly m_cnx As OleDbConnection
        Friend Sqlite As SqliteTransaction
        Friend Sub New(ByVal cnx As OleDbConnection, ByVal t As SqliteTransaction)
            m_cnx = cnx : Sqlite = t
        End Sub
        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return If(Sqlite Is Nothing, Nothing, m_cnx)
            End Get
        End Property
        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
        End Property
        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return IsolationLevel.ReadCommitted
            End Get
        End Property
        Public Overrides Sub Commit()
            Terminer(True)
        End Sub
        Public Overrides Sub Rollback()
            Terminer(False)
        End Sub
        Private Sub Terminer(ByVal valider As Boolean)
            If Sqlite Is Nothing Then Throw New InvalidOperationException("Cette OleDbTransaction est terminée ; elle n'est plus utilisable.")
            Try
                If valider Then Sqlite.Commit() Else Sqlite.Rollback()
            Catch ex As SqliteException
                Throw SqlJet.Erreur(ex, "")
            Finally
                Sqlite.Dispose() : Sqlite = Nothing
                m_cnx.Transaction = Nothing
            End Try
        End Sub
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter
        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name : Me.Value = value
        End Sub
        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object
        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
        Public Overrides Function ToString() As String
            Return ParameterName
        End Function
    End Class

    ''' <summary>Paramètres liés par position aux '?' du texte (les noms ne servent pas).</summary>
    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection
        Private ReadOnly m_liste As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function
        Public Overloads Function Add(ByVal p As OleDbParameter) As OleDbParameter
            m_liste.Add(p)
            Return p
        End Function
        Public Overrides Function Add(ByVal value As Object) As Integer
            m_liste.Add(CType(value, OleDbParameter))
            Return m_liste.Count - 1
        End Function
        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub
        Public Overrides Sub Clear()
            m_liste.Clear()
        End Sub
        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return m_liste.Contains(TryCast(value, OleDbParameter))
        End Function
        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function
        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(m_liste, ICollection).CopyTo(array, index)
        End Sub
        Public Overrides ReadOnly Property Count As Integer
            Get
                Return m_liste.Count
            End Get
        End Property
        Public Overrides Function GetEnumerator() As IEnumerator
            Return m_liste.GetEnumerator()
        End Function
        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return m_liste.IndexOf(TryCast(value, OleDbParameter))
        End Function
        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return m_liste.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            m_liste.Insert(index, CType(value, OleDbParameter))
        End Sub
        Public Overrides ReadOnly Property IsFixedSize As Boolean
            Get
                Return False
            End Get
        End Property
        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property
        Public Overrides ReadOnly Property IsSynchronized As Boolean
            Get
                Return False
            End Get
        End Property
        Public Overrides Sub Remove(ByVal value As Object)
            m_liste.Remove(CType(value, OleDbParameter))
        End Sub
        Public Overrides Sub RemoveAt(ByVal index As Integer)
            m_liste.RemoveAt(index)
        End Sub
        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            m_liste.RemoveAt(IndexOf(parameterName))
        End Sub
        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return m_liste
            End Get
        End Property
        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return m_liste(index)
            End Get
            Set(ByVal value As OleDbParameter)
                m_liste(index) = value
            End Set
        End Property
        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                Return m_liste(IndexOf(parameterName))
            End Get
            Set(ByVal value As OleDbParameter)
                m_liste(IndexOf(parameterName)) = value
            End Set
        End Property
        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return m_liste(index)
        End Function
        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return m_liste(IndexOf(parameterName))
        End Function
        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            m_liste(index) = CType(value, OleDbParameter)
        End Sub
        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            m_liste(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand
        Implements ICloneable
        Private m_cnx As OleDbConnection
        Private m_trans As OleDbTransaction
        Private ReadOnly m_params As New OleDbParameterCollection

        Public Sub New()
        End Sub
        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub
        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText : m_cnx = connection
        End Sub
        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            CommandText = cmdText : m_cnx = connection : m_trans = transaction
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Public Shadows Property Connection As OleDbConnection
            Get
                Return m_cnx
            End Get
            Set(ByVal value As OleDbConnection)
                m_cnx = value
            End Set
        End Property
        Protected Overrides Property DbConnection As DbConnection
            Get
                Return m_cnx
            End Get
            Set(ByVal value As DbConnection)
                m_cnx = CType(value, OleDbConnection)
            End Set
        End Property
        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return m_trans
            End Get
            Set(ByVal value As OleDbTransaction)
                m_trans = value
            End Set
        End Property
        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return m_trans
            End Get
            Set(ByVal value As DbTransaction)
                m_trans = CType(value, OleDbTransaction)
            End Set
        End Property
        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return m_params
            End Get
        End Property
        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return m_params
            End Get
        End Property

        ''' <summary>
        ''' The body is empty, so cancelling has no effect here, unlike System.Data.OleDb, which
        ''' asks the provider to stop the running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub
        ''' <summary>
        ''' Prepare does nothing and checks nothing here. The System.Data.OleDb Prepare throws
        ''' InvalidOperationException when the connection is not set or not open, then asks the
        ''' provider to prepare the statement.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub
        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function
        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As New OleDbCommand(CommandText, m_cnx, m_trans)
            c.CommandType = CommandType : c.UpdatedRowSource = UpdatedRowSource
            For Each p As OleDbParameter In m_params
                c.Parameters.Add(New OleDbParameter(p.ParameterName, p.Value) With {.DbType = p.DbType, .SourceColumn = p.SourceColumn, .SourceVersion = p.SourceVersion, .SourceColumnNullMapping = p.SourceColumnNullMapping})
            Next
            Return c
        End Function

        ''' <summary>Commande SQLite prête : texte traduit du dialecte Jet, paramètres par position.</summary>
        Private Function Creer(ByVal methode As String) As SqliteCommand
            If m_cnx Is Nothing Then Throw New InvalidOperationException(methode & " : la propriété Connection n'a pas été initialisée.")
            If m_cnx.State <> ConnectionState.Open Then Throw New InvalidOperationException(methode & " requiert une connexion ouverte et disponible. L'état actuel de la connexion est fermé.")
            If m_cnx.Transaction IsNot Nothing AndAlso m_trans Is Nothing Then
                Throw New InvalidOperationException(methode & " requiert que la commande ait une transaction lorsque la connexion assignée à la commande est dans une transaction locale en attente. La propriété Transaction de la commande n'a pas été initialisée.")
            End If
            If m_trans IsNot Nothing AndAlso m_trans IsNot m_cnx.Transaction Then
                Throw New InvalidOperationException("La transaction n'est pas associée à la connexion actuelle ou est terminée.")
            End If
            Dim c As New SqliteCommand(SqlJet.Traduire(CommandText), m_cnx.Sqlite)
            c.CommandTimeout = CommandTimeout
            For Each p As OleDbParameter In m_params
                c.Parameters.Add(New SqliteParameter() With {.Value = SqlJet.ValeurSql(If(p.DbType = DbType.Boolean AndAlso (p.Value Is Nothing OrElse TypeOf p.Value Is DBNull), False, p.Value))})
            Next
            Return c
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c = Creer("ExecuteNonQuery")
                Try
                    If m_cnx.Fox IsNot Nothing Then m_cnx.Fox.Marquer(CommandText)
                    Return c.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw SqlJet.Erreur(ex, CommandText, m_cnx)
                End Try
            End Using
        End Function
        Public Overrides Function ExecuteScalar() As Object
            Using r = ExecuteReader()
                If r.Read() Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function
        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function
        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Using c = Creer("ExecuteReader")
                Try
                    Return New OleDbDataReader(c, m_cnx, behavior, CommandText)
                Catch ex As SqliteException
                    Throw SqlJet.Erreur(ex, CommandText, m_cnx)
                End Try
            End Using
        End Function
        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter
        ''' <summary>
        ''' These events use the general RowUpdatingEventArgs and RowUpdatedEventArgs types. The
        ''' System.Data.OleDb adapter raises them through OleDbRowUpdatingEventHandler and
        ''' OleDbRowUpdatedEventHandler, with OleDbRowUpdatingEventArgs and
        ''' OleDbRowUpdatedEventArgs.
        ''' </summary>
        Public Event RowUpdating As EventHandler(Of RowUpdatingEventArgs)
        Public Event RowUpdated As EventHandler(Of RowUpdatedEventArgs)

        Public Sub New()
        End Sub
        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub
        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub
        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property
        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property
        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property
        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        Protected Overrides Sub OnRowUpdating(ByVal value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, value)
        End Sub
        Protected Overrides Sub OnRowUpdated(ByVal value As RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, value)
        End Sub
    End Class

    ''' <summary>Génère INSERT/UPDATE/DELETE à partir du schéma de la requête SELECT (clé, colonnes).</summary>
    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "[" : QuoteSuffix = "]"
        End Sub
        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub
        Public Shadows Property DataAdapter As OleDbDataAdapter
            Get
                Return CType(MyBase.DataAdapter, OleDbDataAdapter)
            End Get
            Set(ByVal value As OleDbDataAdapter)
                MyBase.DataAdapter = value
            End Set
        End Property
        Public Shadows Function GetInsertCommand() As OleDbCommand
            Return CType(MyBase.GetInsertCommand(), OleDbCommand)
        End Function
        Public Shadows Function GetUpdateCommand() As OleDbCommand
            Return CType(MyBase.GetUpdateCommand(), OleDbCommand)
        End Function
        Public Shadows Function GetDeleteCommand() As OleDbCommand
            Return CType(MyBase.GetDeleteCommand(), OleDbCommand)
        End Function

        ''' <summary>Un Oui/Non vide s'écrit Non, comme dans Jet.</summary>
        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal datarow As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
            ' Only Boolean columns get a type here, and every other parameter keeps what the base
            ' builder set. The System.Data.OleDb builder instead sets each parameter's OleDbType
            ' from the ProviderType column of the schema row.
            If datarow("DataType") Is GetType(Boolean) Then parameter.DbType = DbType.Boolean
        End Sub
        Protected Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return "?"
        End Function
        Protected Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return "?"
        End Function
        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return "?"
        End Function
        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
            Dim a As OleDbDataAdapter = CType(adapter, OleDbDataAdapter)
            If adapter Is MyBase.DataAdapter Then
                RemoveHandler a.RowUpdating, AddressOf SurRowUpdating
            Else
                AddHandler a.RowUpdating, AddressOf SurRowUpdating
            End If
        End Sub
        Private Sub SurRowUpdating(ByVal sender As Object, ByVal e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class

End Namespace

Namespace OleDb

    ''' <summary>
    ''' Lecteur : toutes les lignes sont lues d'un coup puis l'instruction SQLite est libérée, si bien
    ''' qu'un lecteur resté ouvert ne bloque pas les écritures qui suivent. Types et noms comme Jet.
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader
        Private m_noms() As String = {}
        Private m_types() As Type = {}
        Private m_schema As DataTable
        Private ReadOnly m_lignes As New List(Of Object())
        Private m_pos As Integer = -1
        Private m_ferme As Boolean
        Private m_affectees As Integer = -1

        Friend Sub New(ByVal c As SqliteCommand, ByVal cnx As OleDbConnection, ByVal comportement As CommandBehavior, ByVal texteJet As String)
            Using r = c.ExecuteReader()
                Dim n As Integer = r.FieldCount
                If n > 0 Then
                    Dim schemaSqlite As DataTable = Nothing
                    Try
                        schemaSqlite = r.GetSchemaTable()
                    Catch ex As SqliteException
                    End Try
                    Dim decl(n - 1) As String
                    For i As Integer = 0 To n - 1
                        decl(i) = r.GetDataTypeName(i)
                    Next
                    If (comportement And CommandBehavior.SchemaOnly) = 0 Then
                        While r.Read()
                            Dim ligne(n - 1) As Object
                            For i As Integer = 0 To n - 1
                                ligne(i) = SqlJet.LireBrut(r, i)
                            Next
                            m_lignes.Add(ligne)
                            If (comportement And CommandBehavior.SingleRow) <> 0 Then Exit While
                        End While
                    End If
                    Dim noms(n - 1) As String
                    For i As Integer = 0 To n - 1
                        noms(i) = r.GetName(i)
                    Next
                    m_types = SqlJet.TypesColonnes(texteJet, cnx, decl, noms, m_lignes)
                    m_noms = noms
                    For Each ligne As Object() In m_lignes
                        For i As Integer = 0 To n - 1
                            ligne(i) = SqlJet.Convertir(ligne(i), m_types(i))
                            ' un champ Oui/Non de Jet n'est jamais Null
                            If TypeOf ligne(i) Is DBNull AndAlso m_types(i) Is GetType(Boolean) AndAlso decl(i) <> "" Then ligne(i) = False
                        Next
                    Next
                    m_schema = SqlJet.SchemaJet(schemaSqlite, m_noms, m_types, decl)
                End If
                m_affectees = r.RecordsAffected
            End Using
        End Sub

        Public Overrides Sub Close()
            ' Close only raises the flag. The constructor never looks at
            ' CommandBehavior.CloseConnection, so the connection stays open. System.Data.OleDb
            ' closes the connection when a reader opened with that flag is closed.
            m_ferme = True
        End Sub
        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return m_noms.Length
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return m_lignes.Count > 0
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return m_ferme
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return m_affectees
            End Get
        End Property
        Public Overrides Function NextResult() As Boolean
            m_pos = m_lignes.Count
            Return False
        End Function
        Public Overrides Function Read() As Boolean
            If m_ferme Then Throw New InvalidOperationException("Tentative non valide d'appeler Read lorsque le lecteur est fermé.")
            If m_pos < m_lignes.Count Then m_pos += 1
            Return m_pos < m_lignes.Count
        End Function
        Public Overrides Function GetSchemaTable() As DataTable
            Return m_schema
        End Function
        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return m_noms(ordinal)
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            For i As Integer = 0 To m_noms.Length - 1
                If String.Equals(m_noms(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function
        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return m_types(ordinal)
        End Function
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return SqlJet.NomTypeJet(m_types(ordinal))
        End Function
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            If m_pos < 0 OrElse m_pos >= m_lignes.Count Then Throw New InvalidOperationException("Aucune donnée n'existe pour la ligne ou la colonne.")
            Return m_lignes(m_pos)(ordinal)
        End Function
        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, m_noms.Length)
            Array.Copy(m_lignes(m_pos), values, n)
            Return n
        End Function
        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property
        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function
        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim b() As Byte = CType(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return b.Length
            Dim n As Integer = CInt(Math.Min(length, b.Length - dataOffset))
            Array.Copy(b, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function
        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return CStr(GetValue(ordinal))(0)
        End Function
        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim s As String = CStr(GetValue(ordinal))
            If buffer Is Nothing Then Return s.Length
            Dim n As Integer = CInt(Math.Min(length, s.Length - dataOffset))
            s.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function
        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function
        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function
        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function
        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function
        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return CType(GetValue(ordinal), Guid)
        End Function
        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function
        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function
        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
