' Shared by the stand-ins for the Jet OLE DB provider and the Oracle server: the database is an
' SQLite file (through Mono.Data.Sqlite), named by the Data Source of the connection string.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.StandIns
    Friend Module SqliteHost
        ''' <summary>A connection to the SQLite file named by the connection string; it must exist.</summary>
        Friend Function Connect(ByVal connectionString As String) As SqliteConnection
            Dim settings As New DbConnectionStringBuilder()
            settings.ConnectionString = connectionString
            Dim file As String = CStr(settings("Data Source")).Replace("\", "/")
            Return New SqliteConnection("Data Source=" & file & ";Version=3;FailIfMissing=True")
        End Function

        ''' <summary>A command on the connection, inside the transaction when there is one.</summary>
        Friend Function Command(ByVal sql As String, ByVal connection As SqliteConnection, ByVal transaction As SqliteTransaction) As SqliteCommand
            Dim result As New SqliteCommand(sql, connection)
            If transaction IsNot Nothing Then result.Transaction = transaction
            Return result
        End Function
    End Module
End Namespace
