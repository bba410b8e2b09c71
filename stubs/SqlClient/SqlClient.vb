' Stand-in for SQL Server through System.Data.SqlClient: there is no SQL Server here. These
' System.Data.SqlClient types, compiled into TimeTracker.exe beside the Jet stand-in, take the
' framework's place there (Mono's own SqlConnectionStringBuilder stays): SqlConnection, SqlCommand
' and SqlTransaction, with the members frmCreateDatabase, frmSqlSettings, frmLogin and clsDataStore
' call. A connection opens the catalog file <folder>\<Data Source>\<Initial Catalog>.mdf as SQLite
' through the Jet stand-in's connection; the folder is appSettings key "SqlServerFolder" in the exe's
' .config, else "SqlServer" beside the exe. A server folder or catalog file that is not there fails
' to open as SQL Server's would; User ID and Password are taken and not checked. TSql rewrites the
' T-SQL forms of frmCreateDatabase's script that SQLite lacks.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.SqlClient

    Public Class SqlConnection
        Implements IDisposable

        Friend Catalog As OleDb.OleDbConnection
        Friend CatalogName As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Catalog Is Nothing, ConnectionState.Closed, Catalog.State)
            End Get
        End Property

        Public Sub Open()
            Dim lo_Builder As New SqlConnectionStringBuilder(ConnectionString)
            Dim ls_Folder As String = Global.System.Configuration.ConfigurationManager.AppSettings("SqlServerFolder")
            If String.IsNullOrEmpty(ls_Folder) Then ls_Folder = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(SqlConnection).Assembly.Location), "SqlServer")
            Dim ls_Server As String = IO.Path.Combine(ls_Folder, lo_Builder.DataSource.Replace("\"c, IO.Path.DirectorySeparatorChar))
            Dim ls_File As String = IO.Path.Combine(ls_Server, lo_Builder.InitialCatalog & ".mdf")
            If Not IO.Directory.Exists(ls_Server) Then
                Throw New DataException("A network-related or instance-specific error occurred while establishing a connection to SQL Server. The server was not found or was not accessible.")
            ElseIf Not IO.File.Exists(ls_File) Then
                Throw New DataException("Cannot open database """ & lo_Builder.InitialCatalog & """ requested by the login. The login failed." & vbCrLf & "Login failed for user '" & lo_Builder.UserID & "'.")
            End If
            Catalog = New OleDb.OleDbConnection("data source=" & ls_File)
            Catalog.Open()
            CatalogName = lo_Builder.InitialCatalog
        End Sub

        Public Sub Close()
            If Catalog IsNot Nothing Then Catalog.Close()
        End Sub

        Public Function BeginTransaction() As SqlTransaction
            Return New SqlTransaction(Catalog.BeginTransaction())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If Catalog IsNot Nothing Then Catalog.Dispose()
        End Sub
    End Class

    Public Class SqlTransaction
        Friend ReadOnly Catalog As OleDb.OleDbTransaction

        Friend Sub New(ByVal transaction As OleDb.OleDbTransaction)
            Catalog = transaction
        End Sub

        Public Sub Commit()
            Catalog.Commit()
        End Sub

        Public Sub Rollback()
            Catalog.Rollback()
        End Sub
    End Class

    Public Class SqlCommand
        Public Sub New(ByVal cmdText As String, ByVal connection As SqlConnection, ByVal transaction As SqlTransaction)
            CommandText = cmdText
            Me.Connection = connection
            Me.Transaction = transaction
        End Sub

        Public Property CommandText As String
        Public Property Connection As SqlConnection
        Public Property Transaction As SqlTransaction

        ''' <summary>
        ''' -1 for a statement that changes no rows, as SQL Server answers a USE or SET.
        ''' </summary>
        Public Function ExecuteNonQuery() As Integer
            Dim ls_Sql As String = TSql.Translate(CommandText, Connection.CatalogName)
            If ls_Sql = "" Then Return -1
            Using lo_Command As New SqliteCommand(ls_Sql, Connection.Catalog.Sqlite)
                If Transaction IsNot Nothing Then lo_Command.Transaction = Transaction.Catalog.Sqlite
                Return lo_Command.ExecuteNonQuery()
            End Using
        End Function
    End Class

    ''' <summary>
    ''' The T-SQL forms SQLite lacks, rewritten: a column's IDENTITY(1,1) (with its type) becomes SQLite's
    ''' own numbering key, INTEGER PRIMARY KEY AUTOINCREMENT; ALTER TABLE t ADD PRIMARY KEY (c) a unique
    ''' index PK_t; SET IDENTITY_INSERT needs nothing, as SQLite takes a given key; USE of the connection's
    ''' own catalog needs nothing. Other statements stay as given.
    ''' </summary>
    Friend NotInheritable Class TSql
        Private Shared ReadOnly wo_Use As New Regex("^\s*USE\s+(?:\[((?:[^\]]|\]\])*)\]|(\S+?))\s*;?\s*$", RegexOptions.IgnoreCase)
        Private Shared ReadOnly wo_IdentityInsert As New Regex("^\s*SET\s+IDENTITY_INSERT\s+\S+\s+(ON|OFF)\s*;?\s*$", RegexOptions.IgnoreCase)
        Private Shared ReadOnly wo_AddPrimaryKey As New Regex("^\s*ALTER\s+TABLE\s+\[?(\w+)\]?\s+ADD\s+PRIMARY\s+KEY\s*(\([^)]*\))\s*;?\s*$", RegexOptions.IgnoreCase)
        Private Shared ReadOnly wo_CreateTable As New Regex("^\s*CREATE\s+TABLE\b", RegexOptions.IgnoreCase)
        Private Shared ReadOnly wo_Identity As New Regex("(?:\[\w+\]|\b\w+)\s*(?:\(\s*\d+\s*(?:,\s*\d+\s*)?\))?\s+IDENTITY\s*\(\s*1\s*,\s*1\s*\)", RegexOptions.IgnoreCase)

        Public Shared Function Translate(ByVal sql As String, ByVal catalog As String) As String
            Dim lo_Use As Match = wo_Use.Match(sql)
            If lo_Use.Success Then
                Dim ls_Name As String = If(lo_Use.Groups(1).Success, lo_Use.Groups(1).Value.Replace("]]", "]"), lo_Use.Groups(2).Value)
                If Not String.Equals(ls_Name, catalog, StringComparison.OrdinalIgnoreCase) Then
                    Throw New NotSupportedException("USE " & ls_Name & ": the stand-in keeps a connection on its Initial Catalog, " & catalog & ".")
                End If
                Return ""
            End If
            If wo_IdentityInsert.IsMatch(sql) Then Return ""
            If wo_CreateTable.IsMatch(sql) Then Return wo_Identity.Replace(sql, "INTEGER PRIMARY KEY AUTOINCREMENT")
            Return wo_AddPrimaryKey.Replace(sql, "CREATE UNIQUE INDEX [PK_$1] ON [$1] $2")
        End Function
    End Class

End Namespace
