' Stands in for the command, parameter and data adapter of the Access database engine's OLE DB
' provider. A command translates its Jet SQL (JetSql) and runs it through Mono.Data.Sqlite;
' parameters are positional, written as ? in the SQL, as OLE DB takes them.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Jet

    Public Class JetCommand
        Inherits DbCommand

        Private conn As JetConnection
        Private trans As JetTransaction
        Private ReadOnly params As New JetParameterCollection()
        Private text As String = ""
        Private timeout As Integer = 30

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As JetConnection)
            text = commandText
            conn = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return text
            End Get
            Set(ByVal value As String)
                text = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return timeout
            End Get
            Set(ByVal value As Integer)
                timeout = value
            End Set
        End Property

        ''' <summary>
        ''' Only Text is accepted here. OleDbCommand also takes StoredProcedure and TableDirect.
        ''' </summary>
        Public Overrides Property CommandType As CommandType
            Get
                Return CommandType.Text
            End Get
            Set(ByVal value As CommandType)
                If value <> CommandType.Text Then Throw New NotSupportedException("Only CommandType.Text is supported.")
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean

        ''' <summary>
        ''' This starts as None here, where OleDbCommand starts as Both. A data adapter's Update
        ''' reads this value.
        ''' </summary>
        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return conn
            End Get
            Set(ByVal value As DbConnection)
                conn = CType(value, JetConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return params
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return trans
            End Get
            Set(ByVal value As DbTransaction)
                trans = CType(value, JetTransaction)
            End Set
        End Property

        ''' <summary>
        ''' Cancel does nothing in this stub. OleDbCommand.Cancel asks the provider to stop the
        ''' running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New JetParameter()
        End Function

        ''' <summary>
        ''' The SQLite command for the translated text, with the parameters bound in order.
        ''' </summary>
        Private Function Build() As SqliteCommand
            If conn Is Nothing OrElse conn.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command needs an open connection.")
            End If
            Dim c As SqliteCommand = conn.Inner.CreateCommand()
            c.CommandText = JetSql.Translate(text, conn.Schema)
            c.CommandTimeout = timeout
            If trans IsNot Nothing Then c.Transaction = trans.Inner
            ' Only Value reaches SQLite, and DbType, Size and Direction are ignored. OleDbCommand
            ' binds each value with the parameter's type.
            For Each p As DbParameter In params
                Dim sp As New SqliteParameter()
                Dim v As Object = p.Value
                ' A Nothing value is sent as NULL here. OleDbCommand treats a parameter whose
                ' Value is Nothing as one given no value.
                If v Is Nothing Then
                    v = DBNull.Value
                ElseIf TypeOf v Is DateTime Then
                    v = CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                End If
                sp.Value = v
                c.Parameters.Add(sp)
            Next
            Return c
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Try
                Using c As SqliteCommand = Build()
                    Return c.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw New JetException(ex.Message, ex)
            End Try
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Try
                Using c As SqliteCommand = Build()
                    Return c.ExecuteScalar()
                End Using
            Catch ex As SqliteException
                Throw New JetException(ex.Message, ex)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Try
                Return Build().ExecuteReader(behavior)
            Catch ex As SqliteException
                Throw New JetException(ex.Message, ex)
            End Try
        End Function
    End Class

    Public Class JetParameter
        Inherits DbParameter

        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    ''' <summary>
    ''' The parameters of a command, bound by position whatever their names.
    ''' </summary>
    Public Class JetParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly items As New List(Of DbParameter)

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return items
            End Get
        End Property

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

        ''' <summary>
        ''' Nothing, or a parameter already in another collection, is accepted here, unlike
        ''' OleDbParameterCollection. A Nothing entry fails only when the command runs.
        ''' </summary>
        Public Overrides Function Add(ByVal value As Object) As Integer
            items.Add(CType(value, DbParameter))
            Return items.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            items.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return items.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return items.IndexOf(TryCast(value, DbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            items.Insert(index, CType(value, DbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            items.Remove(TryCast(value, DbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            items.RemoveAt(index)
        End Sub

        ''' <summary>
        ''' An unknown name gives ArgumentOutOfRangeException here, from index -1, and so do
        ''' GetParameter and SetParameter by name. OleDbParameterCollection throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return items(IndexOf(parameterName))
        End Function

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            items(index) = value
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            items(IndexOf(parameterName)) = value
        End Sub
    End Class

    ''' <summary>
    ''' Fills a DataSet from a JetCommand; DATETIME columns arrive as DateTime.
    ''' </summary>
    Public Class JetDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As JetCommand)
            Me.SelectCommand = selectCommand
        End Sub
    End Class

End Namespace
