' Stands in for System.Data.OleDb and the Jet (Access) engine on builds other than Windows: Mono's
' OleDb throws NotImplementedException and there is no Jet here. Each .mdb file is a SQLite
' database reached through Mono.Data.Sqlite; only the members the program calls are here.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection
        Friend ReadOnly Db As New SqliteConnection()
        Private _connectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>
        ''' A Jet connection string's Data Source, or a bare path, names the file. Its backslashes
        ''' become slashes, since SQLite is native code. A missing file is an error, as for Jet.
        ''' </summary>
        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = value
                Dim path As String = value
                If path.Contains("=") Then path = CStr(New DbConnectionStringBuilder() With {.ConnectionString = path}("Data Source"))
                Db.ConnectionString = New SqliteConnectionStringBuilder() With {.DataSource = path.Replace("\", "/"), .FailIfMissing = True}.ToString()
            End Set
        End Property

        Public Overrides Sub Open()
            Db.Open()
        End Sub

        Public Overrides Sub Close()
            Db.Close()
        End Sub

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Db.State
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String = ""
        Public Overrides ReadOnly Property DataSource As String = ""
        Public Overrides ReadOnly Property ServerVersion As String = ""

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Db.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class OleDbCommand
        Inherits DbCommand
        Private ReadOnly Sql As New SqliteCommand()

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource
        Protected Overrides Property DbConnection As DbConnection
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows ReadOnly Property Parameters As SqliteParameterCollection
            Get
                Return Sql.Parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return Sql.Parameters
            End Get
        End Property

        ''' <summary>
        ''' Hands the Jet SQL to SQLite, where "DELETE * FROM" loses its star. SQLite binds the ?
        ''' parameters by position, whatever their names, as OleDb does.
        ''' </summary>
        Private Function Prepared() As SqliteCommand
            Sql.CommandText = Regex.Replace(CommandText, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            Sql.Connection = DirectCast(Connection, OleDbConnection).Db
            Return Sql
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Prepared().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Prepared().ExecuteScalar()
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return Prepared().ExecuteReader(behavior)
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return Sql.CreateParameter()
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Sql.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' DbDataAdapter's own Fill and Update do the work, through the OleDbCommands given to it.
    ''' </summary>
    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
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
    End Class

End Namespace
