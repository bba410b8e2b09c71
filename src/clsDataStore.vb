Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' Data access for every screen. Access runs single statements, each on its own connection to the
''' database of wf_connection; Access.Transaction keeps one connection and its transaction open from
''' BeginTransaction until CommitTransaction or RollbackTransaction. Errors are not caught here, so
''' the callers' own handlers show them and roll back.
''' </summary>
Public Class clsDataStore

    ''' <summary>
    ''' The single statements behind Access. frmAMCExpired holds an Access in a DataCommand variable.
    ''' </summary>
    Public Class DataCommand

        ''' <summary>
        ''' Fills the table passed in, adding to the rows it has, or a new table when none is given.
        ''' The filled table is returned either way.
        ''' </summary>
        Public Shared Function FillStatement(ByVal sql As String, Optional ByVal table As DataTable = Nothing, Optional ByVal params As Object() = Nothing) As DataTable
            Return wf_Fill(wf_connection(), sql, table, params)
        End Function

        ''' <summary>
        ''' Same as FillStatement, on the fixed database of wf_Connection_Temp.
        ''' </summary>
        Public Shared Function FillStatement_Temp(ByVal sql As String, Optional ByVal table As DataTable = Nothing) As DataTable
            Return wf_Fill(wf_Connection_Temp(), sql, table, Nothing)
        End Function

        ''' <summary>
        ''' First column of the first row: DBNull for a null value, Nothing when there is no row
        ''' (which converts to 0 or "" in the callers).
        ''' </summary>
        Public Shared Function GetSingleValue(ByVal sql As String, Optional ByVal params As Object() = Nothing) As Object
            Dim lo_Connection As New OleDbConnection(wf_connection())
            Try
                lo_Connection.Open()
                Dim lo_Command As New OleDbCommand(sql, lo_Connection)
                wp_AddParams(lo_Command, params)
                Return lo_Command.ExecuteScalar()
            Finally
                lo_Connection.Close()
            End Try
        End Function

        ''' <summary>
        ''' Insert, update and delete return the number of rows the statement changed.
        ''' </summary>
        Public Shared Function InsertStatement(ByVal sql As String, Optional ByVal params As Object() = Nothing) As Long
            Return wf_Execute(sql, params)
        End Function

        Public Shared Function UpdateStatement(ByVal sql As String, Optional ByVal params As Object() = Nothing) As Long
            Return wf_Execute(sql, params)
        End Function

        Public Shared Function DeleteStatement(ByVal sql As String, Optional ByVal params As Object() = Nothing) As Long
            Return wf_Execute(sql, params)
        End Function

        ''' <summary>
        ''' Binds the values of the statement's ? placeholders, in order (Jet parameters are positional).
        ''' </summary>
        Friend Shared Sub wp_AddParams(ByVal command As OleDbCommand, ByVal params As Object())
            If params Is Nothing Then Exit Sub
            For Each lo_Value As Object In params
                command.Parameters.AddWithValue("?", IIf(lo_Value Is Nothing, DBNull.Value, lo_Value))
            Next
        End Sub

        ''' <summary>
        ''' Each statement is a COUNT of the rows that refer to the record. True only when every count
        ''' is 0.
        ''' </summary>
        Public Shared Function CanDeleteStatements(ByVal statements As Collection) As Boolean
            For Each ls_Sql As String In statements
                If CLng(GetSingleValue(ls_Sql)) <> 0 Then Return False
            Next
            Return True
        End Function

        Private Shared Function wf_Execute(ByVal sql As String, ByVal params As Object()) As Long
            Dim lo_Connection As New OleDbConnection(wf_connection())
            Try
                lo_Connection.Open()
                Dim lo_Command As New OleDbCommand(sql, lo_Connection)
                wp_AddParams(lo_Command, params)
                Return lo_Command.ExecuteNonQuery()
            Finally
                lo_Connection.Close()
            End Try
        End Function

        Private Shared Function wf_Fill(ByVal connection As String, ByVal sql As String, ByVal table As DataTable, ByVal params As Object()) As DataTable
            If table Is Nothing Then table = New DataTable
            Dim lo_Connection As New OleDbConnection(connection)
            Try
                Dim lo_Adapter As New OleDbDataAdapter(sql, lo_Connection)
                wp_AddParams(lo_Adapter.SelectCommand, params)
                lo_Adapter.Fill(table)
            Finally
                lo_Connection.Close()
            End Try
            Return table
        End Function
    End Class

    Public Class Access
        Inherits DataCommand

        ''' <summary>
        ''' One transaction at a time. Every statement runs on the connection BeginTransaction
        ''' opened; Commit and Rollback close it, so the same object can begin again.
        ''' BeginTransaction_SQL_Temp does the same on the SQL Server of wf_SQL_Connection_Temp.
        ''' </summary>
        Public Class Transaction
            Private wo_Connection As OleDbConnection
            Private wo_Transaction As OleDbTransaction
            Private wo_SQLConnection As SqlConnection
            Private wo_SQLTransaction As SqlTransaction

            Public Sub BeginTransaction()
                wo_Connection = New OleDbConnection(wf_connection())
                wo_Connection.Open()
                wo_Transaction = wo_Connection.BeginTransaction()
            End Sub

            Public Sub BeginTransaction_SQL_Temp()
                wo_SQLConnection = New SqlConnection(wf_SQL_Connection_Temp())
                wo_SQLConnection.Open()
                wo_SQLTransaction = wo_SQLConnection.BeginTransaction()
            End Sub

            Public Sub CommitTransaction()
                Try
                    If Not wo_Transaction Is Nothing Then wo_Transaction.Commit()
                    If Not wo_SQLTransaction Is Nothing Then wo_SQLTransaction.Commit()
                Finally
                    wp_Close()
                End Try
            End Sub

            ''' <summary>
            ''' Does nothing when no transaction is open, as after a failed begin or a commit.
            ''' </summary>
            Public Sub RollbackTransaction()
                Try
                    If Not wo_Transaction Is Nothing Then wo_Transaction.Rollback()
                    If Not wo_SQLTransaction Is Nothing Then wo_SQLTransaction.Rollback()
                Finally
                    wp_Close()
                End Try
            End Sub

            ''' <summary>
            ''' Returns the id the insert generated, read with SELECT @@IDENTITY on the same connection.
            ''' </summary>
            Public Function InsertStatement(ByVal sql As String, Optional ByVal params As Object() = Nothing) As Long
                Dim lo_Command As OleDbCommand = wf_Command(sql, params)
                lo_Command.ExecuteNonQuery()
                lo_Command.Parameters.Clear()
                lo_Command.CommandText = "SELECT @@IDENTITY"
                Return lo_Command.ExecuteScalar()
            End Function

            Public Function UpdateStatement(ByVal sql As String, Optional ByVal params As Object() = Nothing) As Long
                Return wf_Command(sql, params).ExecuteNonQuery()
            End Function

            Public Function DeleteStatement(ByVal sql As String, Optional ByVal params As Object() = Nothing) As Long
                Return wf_Command(sql, params).ExecuteNonQuery()
            End Function

            ''' <summary>
            ''' Sees the rows this transaction wrote. DBNull for a null value, Nothing for no row.
            ''' </summary>
            Public Function GetSingleValue(ByVal sql As String, Optional ByVal params As Object() = Nothing) As Object
                Return wf_Command(sql, params).ExecuteScalar()
            End Function

            Public Function UpdateStatement_SQL_Temp(ByVal sql As String) As Long
                Dim lo_Command As New SqlCommand(sql, wo_SQLConnection, wo_SQLTransaction)
                Return lo_Command.ExecuteNonQuery()
            End Function

            Private Function wf_Command(ByVal sql As String, ByVal params As Object()) As OleDbCommand
                Dim lo_Command As New OleDbCommand(sql, wo_Connection)
                lo_Command.Transaction = wo_Transaction
                DataCommand.wp_AddParams(lo_Command, params)
                Return lo_Command
            End Function

            Private Sub wp_Close()
                If Not wo_Connection Is Nothing Then wo_Connection.Close()
                If Not wo_SQLConnection Is Nothing Then wo_SQLConnection.Close()
                wo_Transaction = Nothing
                wo_Connection = Nothing
                wo_SQLTransaction = Nothing
                wo_SQLConnection = Nothing
            End Sub
        End Class
    End Class
End Class
