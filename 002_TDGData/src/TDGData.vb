' Abstract base for the database backends: declares the transaction, query and login operations
' each subclass overrides, and holds one connection string shared by all instances of every
' subclass.
Option Strict On
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.xml

Public MustInherit Class TDGData

    Protected Shared DataConnStr As String

    ''' <summary>
    ''' Shared, so a value set through any instance applies to all of them; an empty value is
    ''' ignored and the previous string kept.
    ''' </summary>
    Public Shared Property DataConnString() As String
        Get
            Return DataConnStr
        End Get

        Set(ByVal Value As String)
            If Value <> "" Then
                DataConnStr = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' DataBeginTrans must precede DataCommit or DataRollBack, which act on the transaction it
    ''' started.
    ''' </summary>
    Public MustOverride Sub DataBeginTrans()
    Public MustOverride Sub DataCommit()
    Public MustOverride Sub DataRollBack()
    Public MustOverride Sub Close()

    Public MustOverride Sub AddTable(ByVal m_sqlstring As String, ByVal m_tablename As String)
    Public MustOverride Property TDGDataSet() As DataSet
    Public MustOverride Function getConstants() As DataSet
    Public MustOverride Function GetDataSet(ByVal m_sqlstring As String, ByVal m_tablename As String) As DataSet
    Public MustOverride Function CheckUser(ByVal m_userid As Object, ByVal m_password As Object) As Boolean
    Public MustOverride Function execSQLstr(ByVal m_sqlstring As String) As Integer
    Public MustOverride Function SQLcount(ByVal m_sqlstring As String) As Integer
    Public MustOverride Function GetOneField(ByVal m_sqlstring As String) As String

End Class
    
