' Stand-in for System.Data.OracleClient and the Oracle server behind OracleData, which cannot be
' had here (the client needs Oracle's own library). Built as its own assembly in place of the
' framework's, it hands the work to SQLite (stubs/SqliteHost): the Data Source of the connection
' string names the database file, whose tables stand for those of the schema fdr, and the :name
' parameters of OracleData's SQL are bound by name.
Imports Mono.Data.Sqlite

Namespace System.Data.OracleClient

    Public NotInheritable Class OracleConnection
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

        Public Function BeginTransaction() As OracleTransaction
            Return New OracleTransaction(Sqlite.BeginTransaction())
        End Function
    End Class

    Public NotInheritable Class OracleTransaction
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

    Public NotInheritable Class OracleParameter
        Friend ReadOnly Name As String
        Friend ReadOnly Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public NotInheritable Class OracleCommand
        Public Connection As OracleConnection
        Public CommandText As String
        Public CommandType As CommandType = CommandType.Text
        Public ReadOnly Parameters As New List(Of OracleParameter)
        ''' <summary>The schema fdr is the database file itself.</summary>
        Private Shared ReadOnly Schema As New Text.RegularExpressions.Regex("\bfdr\.", Text.RegularExpressions.RegexOptions.IgnoreCase)
        Private ReadOnly m_transaction As OracleTransaction

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OracleConnection, Optional ByVal transaction As OracleTransaction = Nothing)
            CommandText = sql
            Me.Connection = connection
            m_transaction = transaction
        End Sub

        ''' <summary>The command as SQLite runs it, each parameter bound to its :name.</summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim command As SqliteCommand = StandIns.SqliteHost.Command(Schema.Replace(CommandText, ""), Connection.Sqlite, m_transaction?.Sqlite)
            For Each parameter As OracleParameter In Parameters
                command.Parameters.Add(New SqliteParameter(":" & parameter.Name, parameter.Value))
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

    Public NotInheritable Class OracleDataAdapter
        Public SelectCommand As OracleCommand

        Public Sub New(Optional ByVal command As OracleCommand = Nothing)
            SelectCommand = command
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return New SqliteDataAdapter(SelectCommand.ToSqlite()).Fill(dataSet, srcTable)
        End Function
    End Class
End Namespace
