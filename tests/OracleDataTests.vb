' Runs OracleData against a small database file in the test folder. Each test instance opens a
' connection in its field initialiser, and Dispose closes it, so every test works on a connection
' of its own. The tests cover reading the constant tables, checking users, single-value and table
' queries, execution that commits or rolls back, and the errors raised when opening fails.
Imports System.Data
Imports TDGData

''' <summary>Job 20: OracleData through the Oracle stand-in, on the example's small database.</summary>
Public Class OracleDataTests
    Implements IDisposable

    ''' <summary>
    ''' The connection is opened when the object is built, so a failure here fails each test of the
    ''' class before its body runs.
    ''' </summary>
    Private ReadOnly m_data As New OracleData("Data Source=" & AccessDataTests.Folder & "/oracle.db;User Id=fdr;Password=fdr")

    Public Sub Dispose() Implements IDisposable.Dispose
        m_data.Close()
    End Sub

    <Fact>
    Public Sub GetConstantsReadsBothTables()
        Dim constants As DataSet = m_data.getConstants()
        Assert.Equal(3, constants.Tables("ProvinceState").Rows.Count)
        Assert.Equal("Atlantic", constants.Tables("TCRegion").Rows(0)("Name"))
    End Sub

    <Fact>
    Public Sub CheckUserAgainstTheFdrSchema()
        Assert.True(m_data.CheckUser("inspector", "tdg2004"))
        Assert.False(m_data.CheckUser("inspector", "wrong"))
        Assert.False(m_data.CheckUser("", "tdg2004"))
    End Sub

    <Fact>
    Public Sub QueriesCountsAndTables()
        Assert.Equal("Quebec", m_data.GetDataSet("select Name from ProvinceState where Code='QC'", "P").Tables("P").Rows(0)(0))
        Assert.Equal("Ontario", m_data.GetOneField("select Name from ProvinceState where Code='ON'"))
        ' When a query's one field is null, the result is the text "Error" rather than Nothing.
        Assert.Equal("Error", m_data.GetOneField("select null"))
        Assert.Equal(2, m_data.SQLcount("select count(*) from TCRegion"))
        m_data.TDGDataSet = New DataSet
        m_data.AddTable("select * from TCRegion", "Regions")
        Assert.Equal(2, m_data.TDGDataSet.Tables("Regions").Rows.Count)
    End Sub

    <Fact>
    Public Sub ExecSqlCommitsOrRollsBack()
        Assert.Equal(1, m_data.execSQLstr("insert into TCRegion values ('ONT', 'Ontario')"))
        ' The two statements run as one unit: the failing insert makes execSQLstr return -9999 and
        ' undoes the delete, which the count of 1 on the next line proves.
        Assert.Equal(-9999, m_data.execSQLstr("delete from TCRegion where Code='ONT'; insert into nowhere values (1)"))
        Assert.Equal(1, m_data.SQLcount("select count(*) from TCRegion where Code='ONT'"))
        ' Removes the inserted row so the shared file again holds only the two regions that the
        ' other tests count.
        Assert.Equal(1, m_data.execSQLstr("delete from TCRegion where Code='ONT'"))
    End Sub

    <Fact>
    Public Sub OpeningFailuresRaiseDataException()
        Assert.Equal("Connection String is blank", Assert.Throws(Of TDGData.DataException)(Function() New OracleData("")).Message)
        Assert.Equal("Oracle database problem", Assert.Throws(Of TDGData.DataException)(Function() New OracleData("Data Source=" & AccessDataTests.Folder & "/missing.db")).Message)
    End Sub
End Class
