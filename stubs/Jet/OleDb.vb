' Stand-in for the Jet OLE DB provider (Provider=microsoft.jet.oledb.4.0). Mono's System.Data.OleDb
' throws NotImplementedException, so these System.Data.OleDb types, compiled into TimeTracker.exe,
' take the framework's place there. The connection opens the "data source" file of the Jet
' connection string as an SQLite database through Mono.Data.Sqlite; JetSql rewrites the Jet forms of
' each statement that SQLite lacks. Only the members the program calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As New SqliteConnection()

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String

        Public ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        ''' <summary>
        ''' Fails like Jet when the file is missing, instead of creating an empty database.
        ''' </summary>
        Public Sub Open()
            JetSql.RegisterFunctions()
            Sqlite.ConnectionString = "Data Source=" & JetSql.DataSourceFile(ConnectionString) & ";FailIfMissing=True"
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Me)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbTransaction
        Friend ReadOnly Sqlite As SqliteTransaction

        Friend Sub New(ByVal connection As OleDbConnection)
            ' Deferred, as Jet: nothing is locked until the transaction first writes.
            Sqlite = connection.Sqlite.BeginTransaction(True)
        End Sub

        Public Sub Commit()
            Sqlite.Commit()
        End Sub

        Public Sub Rollback()
            Sqlite.Rollback()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Function ExecuteNonQuery() As Integer
            Using lo_Command As SqliteCommand = ToSqlite()
                Return lo_Command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' A date that SQLite hands back as text (from an expression such as MAX(tmDate) or Date())
        ''' comes back as a Date, as from Jet.
        ''' </summary>
        Public Function ExecuteScalar() As Object
            Using lo_Command As SqliteCommand = ToSqlite()
                Return JetSql.FromSqlite(lo_Command.ExecuteScalar())
            End Using
        End Function

        ''' <summary>
        ''' OLE DB parameters are positional: each ? or @name in the text takes the next parameter.
        ''' </summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim lo_Command As New SqliteCommand(JetSql.Translate(CommandText), Connection.Sqlite)
            If Transaction IsNot Nothing Then lo_Command.Transaction = Transaction.Sqlite
            For Each lo_Parameter As OleDbParameter In Parameters
                lo_Command.Parameters.Add(New SqliteParameter() With {.Value = JetSql.ToSqlite(lo_Parameter.Value)})
            Next
            Return lo_Command
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbParameter
        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim lo_Parameter As New OleDbParameter(parameterName, value)
            Add(lo_Parameter)
            Return lo_Parameter
        End Function
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            If Not dataSet.Tables.Contains("Table") Then dataSet.Tables.Add("Table")
            Return Fill(dataSet.Tables("Table"))
        End Function

        ''' <summary>
        ''' Opens the connection when it is closed and closes it again, as the OLE DB adapter does.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim lo_Connection As OleDbConnection = SelectCommand.Connection
            Dim lb_Opened As Boolean = lo_Connection.State <> ConnectionState.Open
            Dim li_Columns As Integer = dataTable.Columns.Count
            If lb_Opened Then lo_Connection.Open()
            Try
                Using lo_Command As SqliteCommand = SelectCommand.ToSqlite(), lo_Adapter As New SqliteDataAdapter(lo_Command)
                    Fill = lo_Adapter.Fill(dataTable)
                End Using
                JetSql.TypeObjectColumns(dataTable, li_Columns)
                JetSql.TypeDateColumns(dataTable, li_Columns)
            Finally
                If lb_Opened Then lo_Connection.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
