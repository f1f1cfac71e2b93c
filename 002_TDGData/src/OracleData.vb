' Implements the TDGData contract over System.Data.OracleClient in the same shape as AccessData.
' One connection is opened in the constructor and held until Close, and each call creates a new
' adapter or command. AddTable loads into the DataSet held by TDGDataSet, while getConstants loads
' two lookup tables in one call. Login checks query TDGUser in the fdr schema with named
' parameters, and errors become DataException or the -9999 sentinel.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.xml
Imports System

Public Class OracleData
    Inherits TDGData

    Private OracleConnection As OracleConnection
    Private OracleDataAdapter As OracleDataAdapter
    Private OracleExecute As OracleCommand
    Private OracleTrans As OracleTransaction
    Private m_OracleDataSet As DataSet

    ''' <summary>
    ''' Records the string in the shared DataConnString, visible to all TDGData instances, then
    ''' opens the Oracle connection immediately; an open failure becomes a DataException and the
    ''' original exception is dropped.
    ''' </summary>
    Public Sub New(ByVal m_connectionstring As String)

        If m_connectionstring <> "" Then
            DataConnString = m_connectionstring
            Try
                OracleConnection = New OracleConnection(DataConnString)
                OracleConnection.Open()

            Catch exc As System.Exception
                Throw (New DataException("Oracle database problem"))
            End Try
        Else
            Throw (New DataException("Connection String is blank"))
        End If

    End Sub

    ''' <summary>
    ''' Appends the result as table m_tablename to the DataSet assigned through TDGDataSet; that
    ''' DataSet must be set beforehand, or the fill fails and is reported as DataException.
    ''' </summary>
    Public Overloads Overrides Sub AddTable(ByVal m_sqlstring As String, ByVal m_tablename As String)
        Try
            OracleDataAdapter = New OracleDataAdapter
            OracleDataAdapter.SelectCommand = New OracleCommand(m_sqlstring, OracleConnection)
            OracleDataAdapter.Fill(m_OracleDataSet, m_tablename)
        Catch exc As System.Exception
            Throw (New DataException("Oracle database problem"))
        Finally
            OracleDataAdapter = Nothing
        End Try
    End Sub

    Public Overloads Overrides Sub DataBeginTrans()
        OracleTrans = OracleConnection.BeginTransaction
    End Sub

    Public Overloads Overrides Sub DataCommit()
        OracleTrans.Commit()
    End Sub

    Public Overloads Overrides Sub DataRollBack()
        OracleTrans.Rollback()
    End Sub

    ''' <summary>
    ''' Closes the connection once and clears the references; later calls skip every step because
    ''' each field is already Nothing.
    ''' </summary>
    Public Overloads Overrides Sub Close()
        If Not (OracleConnection Is Nothing) Then
            OracleConnection.Close()
            OracleConnection = Nothing
        End If
        If Not (OracleDataAdapter Is Nothing) Then
            OracleDataAdapter = Nothing
        End If
        If Not (OracleExecute Is Nothing) Then
            OracleExecute = Nothing
        End If

        If Not (OracleTrans Is Nothing) Then
            OracleTrans = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Loads ProvinceState and TCRegion whole, each into a table of the same name in a new DataSet.
    ''' The adapter shares one command whose text changes on each pass. The loop runs from 0 to
    ''' GetUpperBound(0), here 1, so adding a name needs the m_tables size raised too.
    ''' </summary>
    Public Overloads Overrides Function getConstants() As DataSet
        Dim m_dataset As New DataSet
        Dim x As Integer
        Dim Cmd As New OracleCommand
        Dim m_tables(1) As String

        m_tables(0) = "ProvinceState"
        m_tables(1) = "TCRegion"

        Cmd.Connection = OracleConnection
        Cmd.CommandType = CommandType.Text
        Try
            OracleDataAdapter = New OracleDataAdapter(Cmd)
            OracleDataAdapter.SelectCommand = Cmd
            For x = 0 To m_tables.GetUpperBound(0)
                Cmd.CommandText = "Select * from " & m_tables(x)
                OracleDataAdapter.Fill(m_dataset, m_tables(x))
            Next
        Catch exc As System.Exception
            Throw (New DataException("Oracle database problem"))
        Finally
            OracleDataAdapter = Nothing
        End Try

        Return m_dataset
    End Function

    Public Overloads Overrides Function GetDataSet(ByVal m_sqlstring As String, ByVal m_tablename As String) As DataSet
        Dim m_DS As New DataSet
        Try
            OracleDataAdapter = New OracleDataAdapter
            OracleDataAdapter.SelectCommand = New OracleCommand(m_sqlstring, OracleConnection)
            OracleDataAdapter.Fill(m_DS, m_tablename)
            Return m_DS
        Catch exc As System.Exception
            Throw (New DataException("Oracle database problem"))
        Finally
            OracleDataAdapter = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True when fdr.TDGUser has at least one row with this user and password. Blank input
    ''' returns False without querying, and a query error is swallowed, leaving False. Values are
    ''' matched to :UserID and :UserPassword by name.
    ''' </summary>
    Public Overloads Overrides Function CheckUser(ByVal m_userid As Object, ByVal m_password As Object) As Boolean
        If m_userid <> "" AndAlso m_password <> "" Then
            Try
                OracleExecute = New OracleCommand("select count(*) from fdr.TDGUser where UserID=:UserID and UserPassword=:UserPassword", OracleConnection)
                OracleExecute.Parameters.Add(New OracleParameter("UserID", CStr(m_userid)))
                OracleExecute.Parameters.Add(New OracleParameter("UserPassword", CStr(m_password)))
                If CInt(OracleExecute.ExecuteScalar) > 0 Then
                    CheckUser = True
                Else
                    CheckUser = False
                End If
            Catch exc As System.Exception
            End Try
            OracleExecute = Nothing
        End If
    End Function

    ''' <summary>
    ''' Runs begin, execute and commit around one non-query and returns the affected row count. On
    ''' any error the transaction is rolled back if it was begun, and -9999 is returned, so callers
    ''' test that value rather than catch.
    ''' </summary>
    Public Overloads Overrides Function execSQLstr(ByVal m_sqlstring As String) As Integer
        Dim retval As Integer
        Dim begun As Boolean = False

        Try
            DataBeginTrans()
            begun = True
            ' Passing OracleTrans enlists the command in the transaction just begun, so the commit
            ' or rollback covers its changes.
            OracleExecute = New OracleCommand(m_sqlstring, OracleConnection, OracleTrans)
            retval = OracleExecute.ExecuteNonQuery
            DataCommit()
        Catch exc As System.Exception
            ' Only a transaction that this call began is rolled back.
            If begun Then DataRollBack()
            retval = -9999
        End Try

        Return (retval)

    End Function

    ''' <summary>
    ''' Converts the first column of the first row with CInt: 0 when the query yields no rows, and
    ''' -9999 for a null or non-numeric value or any error.
    ''' </summary>
    Public Overloads Overrides Function SQLcount(ByVal m_sqlstring As String) As Integer
        Dim retval As Integer
        Try
            OracleExecute = New OracleCommand(m_sqlstring, OracleConnection)
            retval = CInt(OracleExecute.ExecuteScalar)
        Catch exc As System.Exception
            retval = -9999
        End Try
        Return (retval)
    End Function

    ''' <summary>
    ''' Reads only the first column of the first row, as text. DBNull returns the string "Error",
    ''' and a query with no rows fails at Rows(0) and is reported as DataException.
    ''' </summary>
    Public Overloads Overrides Function GetOneField(ByVal m_sqlstring As String) As String
        Dim m_ds As New DataSet
        Try
            OracleDataAdapter = New OracleDataAdapter
            OracleDataAdapter.SelectCommand = New OracleCommand(m_sqlstring, OracleConnection)
            OracleDataAdapter.Fill(m_ds, "temp")
            If m_ds.Tables("temp").Rows(0).Item(0) IsNot DBNull.Value Then
                Return (CStr(m_ds.Tables("temp").Rows(0).Item(0)))
            Else
                Return ("Error")
            End If
        Catch exc As System.Exception
            Throw (New DataException("Oracle database problem"))
        Finally
            OracleDataAdapter = Nothing
        End Try
    End Function

    Public Overrides Property TDGDataSet() As DataSet
        Get
            Return (m_OracleDataSet)
        End Get
        Set(ByVal m_ds As DataSet)
            m_OracleDataSet = m_ds
        End Set
    End Property
  
End Class
    
