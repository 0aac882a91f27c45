' Tient lieu de JRO (Microsoft Jet and Replication Objects 2.6) : JetEngine.CompactDatabase écrit
' une copie compactée d'une base SQLite dans un nouveau fichier (VACUUM INTO).
Imports System.IO
Imports System.Runtime.InteropServices
Imports Mono.Data.Sqlite

Namespace JRO

    Public Class JetEngine
        Private Const E_FAIL As Integer = &H80004005

        ''' <summary>Les deux arguments sont des chaînes de connexion Jet ("...;Data Source=chemin").</summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim src As String = New OleDb.OleDbConnection(SourceConnection).DataSource
            Dim dst As String = New OleDb.OleDbConnection(Destconnection).DataSource
            If File.Exists(dst) Then Throw New COMException("Database already exists.", E_FAIL)
            If Not File.Exists(src) Then Throw New COMException("Could not find file '" & src & "'.", E_FAIL)
            ' This check sees only the OleDbConnection objects of this process. A Jet lock on the
            ' file also holds against connections from other processes.
            If OleDb.OleDbConnection.EstOuverte(src) Then
                Throw New COMException("You attempted to open a database that is already opened exclusively by user 'Admin' on machine '" & Environment.MachineName & "'.  Try again when the database is available.", E_FAIL)
            End If
            Dim cnx As New OleDb.OleDbConnection("Data Source=" & src)
            Try
                cnx.Open()
            Catch ex As OleDb.OleDbException
                Throw New COMException(ex.Message, E_FAIL)
            End Try
            Try
                Using c As New SqliteCommand("VACUUM INTO '" & dst.Replace("'", "''") & "'", cnx.Sqlite)
                    c.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw New COMException(ex.Message, E_FAIL)
            Finally
                cnx.Close()
            End Try
        End Sub
    End Class

    Public Class JetEngineClass
        Inherits JetEngine
    End Class

End Namespace
