' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0) behind AccessData: Mono has no
' OleDb and there is no Jet engine here. Compiled into TDGData, these classes take the place of
' System.Data's OleDb classes there and hand the work to SQLite (stubs/SqliteHost): the Data
' Source of the connection string names the database file, and the Jet SQL that the program sends
' is rewritten to SQLite's dialect before it runs.
Imports System.Collections.Generic
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Sqlite = StandIns.SqliteHost.Connect(connectionString)
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Sqlite.BeginTransaction())
        End Function
    End Class

    Friend Class OleDbTransaction
        Friend ReadOnly Sqlite As SqliteTransaction

        Friend Sub New(ByVal transaction As SqliteTransaction)
            Sqlite = transaction
        End Sub

        Public Sub Commit()
            Sqlite.Commit()
        End Sub

        Public Sub Rollback()
            Sqlite.Rollback()
        End Sub
    End Class

    Friend Class OleDbParameter
        Public ReadOnly Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

    Friend Class OleDbCommand
        Public ReadOnly Parameters As New List(Of OleDbParameter)
        Private ReadOnly m_sql As String
        Private ReadOnly m_connection As OleDbConnection
        Private ReadOnly m_transaction As OleDbTransaction

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection, Optional ByVal transaction As OleDbTransaction = Nothing)
            m_sql = sql
            m_connection = connection
            m_transaction = transaction
        End Sub

        ''' <summary>The command as SQLite runs it, with the ? parameters bound in order.</summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim command As SqliteCommand = StandIns.SqliteHost.Command(JetSql.ToSqlite(m_sql), m_connection.Sqlite, m_transaction?.Sqlite)
            For Each parameter As OleDbParameter In Parameters
                command.Parameters.Add(New SqliteParameter() With {.Value = parameter.Value})
            Next
            Return command
        End Function

        Public Function ExecuteScalar() As Object
            Return ToSqlite().ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function
    End Class

    Friend Class OleDbDataAdapter
        Public SelectCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return New SqliteDataAdapter(SelectCommand.ToSqlite()).Fill(dataSet, srcTable)
        End Function
    End Class

    ''' <summary>
    ''' Rewrites the Jet SQL the program sends into SQLite's: &amp; joins text with Null taken as empty
    ''' text, + beside a text literal joins text, and len() is length().
    ''' </summary>
    Friend Module JetSql
        Private ReadOnly Tokens As New Regex("'(?:[^']|'')*'|[A-Za-z_]\w*(?:\.[A-Za-z_]\w*)*|\d+(?:\.\d+)?|\s+|.", RegexOptions.Singleline)

        Friend Function ToSqlite(ByVal sql As String) As String
            Dim t As New List(Of String)
            For Each m As Match In Tokens.Matches(sql)
                t.Add(m.Value)
            Next
            For i As Integer = 0 To t.Count - 1
                Select Case t(i).ToLowerInvariant()
                    Case "&"
                        t(i) = "||"
                        t(Near(t, i, -1)) = "ifnull(" & t(Near(t, i, -1)) & ",'')"
                        t(Near(t, i, 1)) = "ifnull(" & t(Near(t, i, 1)) & ",'')"
                    Case "+"
                        If t(Near(t, i, -1)).StartsWith("'") OrElse t(Near(t, i, 1)).StartsWith("'") Then t(i) = "||"
                    Case "len"
                        If t(Near(t, i, 1)) = "(" Then t(i) = "length"
                End Select
            Next
            Return String.Concat(t)
        End Function

        ''' <summary>The index of the nearest token that is not white space, before or after i.</summary>
        Private Function Near(ByVal t As List(Of String), ByVal i As Integer, ByVal direction As Integer) As Integer
            Dim k As Integer = i + direction
            While k > 0 AndAlso k < t.Count - 1 AndAlso t(k).Trim() = ""
                k += direction
            End While
            Return k
        End Function
    End Module
End Namespace
