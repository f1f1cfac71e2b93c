' Wraps one OleDb connection to an Access database behind the TDGData contract. The constructor
' opens the connection, which stays open until Close. Every query method reuses that connection,
' creating a fresh adapter or command per call and clearing the field afterwards. Results go
' either into a new DataSet returned to the caller or, through AddTable, into the DataSet held by
' TDGDataSet. Failures surface as a DataException with a fixed message or as the sentinel -9999,
' depending on the method.
Imports System.Data
Imports System.Data.OleDb
Imports System.xml

Public Class AccessData
    Inherits TDGData

    Private AccessConnection As OleDbConnection
    Private AccessDataAdapter As OleDbDataAdapter
    Private AccessExecute As OleDbCommand
    Private AccessTrans As OleDbTransaction
    Private m_AccessDataSet As DataSet

    ''' <summary>
    ''' Stores the string in the shared DataConnString, replacing the value seen by every TDGData
    ''' instance, then opens the connection at once. Any open failure is replaced by a DataException
    ''' with fixed text, so the original cause is not passed on.
    ''' </summary>
    Public Sub New(ByVal m_connectionstring As String)

        If m_connectionstring <> "" Then     ' Connection string for Access
            DataConnString = m_connectionstring
            Try
                AccessConnection = New OleDbConnection(DataConnString)
                AccessConnection.Open()

            Catch exc As System.Exception
                Throw (New DataException("Access database problem"))
            End Try
        Else
            Throw (New DataException("Connection string is blank"))
        End If

    End Sub

    ''' <summary>
    ''' Appends the query result as table m_tablename to the DataSet assigned through TDGDataSet,
    ''' which must be set first; otherwise the fill fails and is reported as DataException.
    ''' </summary>
    Public Overloads Overrides Sub AddTable(ByVal m_sqlstring As String, ByVal m_tablename As String)
        Try
            AccessDataAdapter = New OleDbDataAdapter
            AccessDataAdapter.SelectCommand = New OleDbCommand(m_sqlstring, AccessConnection)
            AccessDataAdapter.Fill(m_AccessDataSet, m_tablename)
        Catch exc As System.Exception
            Throw (New DataException("Access database problem"))
        Finally
            AccessDataAdapter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Each call replaces AccessTrans, so DataCommit and DataRollBack act on the transaction begun
    ''' last.
    ''' </summary>
    Public Overloads Overrides Sub DataBeginTrans()
        AccessTrans = AccessConnection.BeginTransaction
    End Sub

    Public Overloads Overrides Sub DataCommit()
        AccessTrans.Commit()
    End Sub

    Public Overloads Overrides Sub DataRollBack()
        AccessTrans.Rollback()
    End Sub

    ''' <summary>
    ''' Closes the connection and drops the held references, leaving TDGDataSet untouched; a second
    ''' call finds every field Nothing and does nothing.
    ''' </summary>
    Public Overloads Overrides Sub Close()
        If Not (AccessConnection Is Nothing) Then
            AccessConnection.Close()
            AccessConnection = Nothing
        End If
        If Not (AccessDataAdapter Is Nothing) Then
            AccessDataAdapter = Nothing
        End If
        If Not (AccessExecute Is Nothing) Then
            AccessExecute = Nothing
        End If

        If Not (AccessTrans Is Nothing) Then
            AccessTrans = Nothing
        End If
    End Sub

    Public Overloads Overrides Function getConstants() As DataSet
        ' Not implemented at this time
    End Function

    Public Overloads Overrides Function GetDataSet(ByVal m_sqlstring As String, ByVal m_tablename As String) As DataSet
        Dim m_DS As New DataSet
        Try
            AccessDataAdapter = New OleDbDataAdapter
            AccessDataAdapter.SelectCommand = New OleDbCommand(m_sqlstring, AccessConnection)
            AccessDataAdapter.Fill(m_DS, m_tablename)
            Return m_DS
        Catch exc As System.Exception
            Throw (New DataException("Access database problem"))
        Finally
            AccessDataAdapter = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts TDGUser rows matching both values and returns True when at least one exists. An empty
    ''' user or password skips the query and returns the Function default, False; a query error is
    ''' swallowed and also leaves False. OleDb binds the ? placeholders by position, so the
    ''' parameters must be added as UserID, then UserPassword.
    ''' </summary>
    Public Overloads Overrides Function CheckUser(ByVal m_userid As Object, ByVal m_password As Object) As Boolean
        If m_userid <> "" AndAlso m_password <> "" Then
            Try
                AccessExecute = New OleDbCommand("select count(*) from TDGUser where UserID=? and UserPassword=?", AccessConnection)
                AccessExecute.Parameters.Add(New OleDbParameter("UserID", CStr(m_userid)))
                AccessExecute.Parameters.Add(New OleDbParameter("UserPassword", CStr(m_password)))
                If CInt(AccessExecute.ExecuteScalar) > 0 Then
                    CheckUser = True
                Else
                    CheckUser = False
                End If
            Catch exc As System.Exception
            End Try
            AccessExecute = Nothing
        End If
    End Function

    ''' <summary>
    ''' Runs a non-query in its own transaction and returns the rows affected; for example, an
    ''' UPDATE touching 3 rows returns 3. Any failure returns -9999 instead of throwing.
    ''' </summary>
    Public Overloads Overrides Function execSQLstr(ByVal m_sqlstring As String) As Integer
        Dim retval As Integer
        Dim begun As Boolean = False

        Try
            DataBeginTrans()
            begun = True
            ' The command carries AccessTrans because OleDb will not run a command on a connection
            ' with a pending transaction unless the command is enlisted in it.
            AccessExecute = New OleDbCommand(m_sqlstring, AccessConnection, AccessTrans)
            retval = AccessExecute.ExecuteNonQuery
            DataCommit()
        Catch exc As System.Exception
            ' Only a transaction that this call began is rolled back.
            If begun Then DataRollBack()
            retval = -9999
        End Try

        Return (retval)

    End Function

    ''' <summary>
    ''' Returns the first column of the first row as an Integer. No rows gives Nothing, which CInt
    ''' turns into 0; a null or non-numeric value, or any query error, gives -9999.
    ''' </summary>
    Public Overloads Overrides Function SQLcount(ByVal m_sqlstring As String) As Integer
        Dim retval As Integer
        Try
            AccessExecute = New OleDbCommand(m_sqlstring, AccessConnection)
            retval = CInt(AccessExecute.ExecuteScalar)
        Catch exc As System.Exception
            retval = -9999
        End Try
        Return (retval)
    End Function

	''' <summary>
	''' Returns the first column of the first row as text, or the literal "Error" when that value is
	''' DBNull. An empty result makes Rows(0) throw, which surfaces as DataException.
	''' </summary>
	Public Overloads Overrides Function GetOneField(ByVal m_sqlstring As String) As String
		Dim m_ds As New DataSet
			
		Try
			AccessDataAdapter = New OleDbDataAdapter
			AccessDataAdapter.SelectCommand = New OleDbCommand(m_sqlstring, AccessConnection)
			AccessDataAdapter.Fill(m_ds, "temp")
			If m_ds.Tables("temp").Rows(0).Item(0) IsNot DBNull.Value Then
				Return (CStr(m_ds.Tables("temp").Rows(0).Item(0)))
			Else
				Return ("Error")
			End If
		Catch exc As System.Exception
			Throw (New DataException("Access database problem"))
		Finally
			AccessDataAdapter = Nothing
		End Try
	End Function

    Public Overrides Property TDGDataSet() As DataSet
        Get
            Return (m_AccessDataSet)
        End Get
        Set(ByVal m_ds As DataSet)
            m_AccessDataSet = m_ds
        End Set
    End Property

End Class
