' Stands in for a connection to an Access (Jet) database file and its transactions. The file
' named by "Data Source" is an SQLite database reached through Mono.Data.Sqlite; when it does
' not exist yet it is created by running labdb.sql from the same folder.
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Jet

    Public Class JetConnection
        Inherits DbConnection

        Private connStr As String = ""
        Private dbFile As String = ""
        Friend Inner As SqliteConnection
        ' Table or view name -> its columns in order, each {name, declared type}.
        Friend Schema As Dictionary(Of String, List(Of String()))

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return connStr
            End Get
            Set(ByVal value As String)
                connStr = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return dbFile
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                If Inner Is Nothing Then Return ""
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        ''' <summary>
        ''' The full path of the database file: a relative Data Source is taken from the program's
        ''' folder (AppDomain BaseDirectory).
        ''' </summary>
        Public Shared Function ResolvePath(ByVal connectionString As String) As String
            ' Only Data Source is read, and Provider and every other keyword are ignored.
            ' OleDbConnection loads the provider that the string names.
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = connectionString
            Dim ds As Object = Nothing
            If Not b.TryGetValue("Data Source", ds) OrElse ds Is Nothing OrElse ds.ToString().Trim() = "" Then
                Throw New JetException("The connection string has no Data Source.")
            End If
            ' |DataDirectory| is not expanded here, as OleDbConnection expands it. It is joined to
            ' the folder as plain text.
            Return System.IO.Path.GetFullPath(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ds.ToString().Trim()))
        End Function

        Public Overrides Sub Open()
            ' Opening a connection that is already open returns silently here.
            ' OleDbConnection.Open throws InvalidOperationException in that case.
            If State = ConnectionState.Open Then Return
            dbFile = ResolvePath(connStr)
            Try
                ' A missing file is created here. Jet's Open fails with a could-not-find-file
                ' error instead.
                If Not File.Exists(dbFile) Then CreateDatabase(dbFile)
                Dim b As New SqliteConnectionStringBuilder()
                b.DataSource = dbFile
                b.Version = 3
                Inner = New SqliteConnection(b.ToString())
                Inner.Open()
                ' The schema is read at the first Open only and kept across Close and reopen.
                ' Tables added later stay unknown to JetSql, so + on their text columns stays
                ' numeric addition, unlike Jet.
                If Schema Is Nothing Then Schema = ReadSchema(Inner)
            Catch ex As SqliteException
                Throw New JetException(ex.Message, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Creates the database file by running labdb.sql from the same folder. A failed run
        ''' leaves no file behind.
        ''' </summary>
        Private Shared Sub CreateDatabase(ByVal dbPath As String)
            Dim script As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(dbPath), "labdb.sql")
            If Not File.Exists(script) Then
                Throw New JetException("Could not find file '" & dbPath & "', and there is no '" & script & "' to create it from.")
            End If
            Dim b As New SqliteConnectionStringBuilder()
            b.DataSource = dbPath
            b.Version = 3
            Try
                Using c As New SqliteConnection(b.ToString())
                    c.Open()
                    Using t As SqliteTransaction = c.BeginTransaction()
                        Using cmd As SqliteCommand = c.CreateCommand()
                            cmd.Transaction = t
                            cmd.CommandText = File.ReadAllText(script)
                            cmd.ExecuteNonQuery()
                        End Using
                        t.Commit()
                    End Using
                End Using
            Catch ex As SqliteException
                SqliteConnection.ClearAllPools()
                File.Delete(dbPath)
                Throw New JetException("labdb.sql: " & ex.Message, ex)
            End Try
        End Sub

        Private Shared Function ReadSchema(ByVal c As SqliteConnection) As Dictionary(Of String, List(Of String()))
            Dim s As New Dictionary(Of String, List(Of String()))(StringComparer.OrdinalIgnoreCase)
            Dim names As New List(Of String)
            Using cmd As SqliteCommand = c.CreateCommand()
                cmd.CommandText = "select name from sqlite_master where type in ('table','view')"
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        names.Add(r.GetString(0))
                    End While
                End Using
            End Using
            For Each n As String In names
                Dim cols As New List(Of String())
                Using cmd As SqliteCommand = c.CreateCommand()
                    cmd.CommandText = "pragma table_info(""" & n.Replace("""", """""") & """)"
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        While r.Read()
                            cols.Add(New String() {r("name").ToString(), r("type").ToString().ToUpperInvariant()})
                        End While
                    End Using
                End Using
                s(n) = cols
            Next
            Return s
        End Function

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then Inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' isolationLevel is ignored, and SQLite's own level is used. OleDbConnection passes the
        ''' requested level to the provider.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is not open.")
            Try
                Return New JetTransaction(Me, Inner.BeginTransaction())
            Catch ex As SqliteException
                Throw New JetException(ex.Message, ex)
            End Try
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Dim c As New JetCommand()
            c.Connection = Me
            Return c
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Inner IsNot Nothing Then
                Inner.Dispose()
                Inner = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class JetTransaction
        Inherits DbTransaction

        Private ReadOnly conn As JetConnection
        Friend ReadOnly Inner As SqliteTransaction

        Friend Sub New(ByVal c As JetConnection, ByVal t As SqliteTransaction)
            conn = c
            Inner = t
        End Sub

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return conn
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return Inner.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            Try
                Inner.Commit()
            Catch ex As SqliteException
                Throw New JetException(ex.Message, ex)
            End Try
        End Sub

        Public Overrides Sub Rollback()
            Try
                Inner.Rollback()
            Catch ex As SqliteException
                Throw New JetException(ex.Message, ex)
            End Try
        End Sub
    End Class

End Namespace
