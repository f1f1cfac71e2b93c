' Checks AccessData against the guide database file in the test output folder. xUnit builds a new
' instance of this class for each test, so every test gets its own connection through the field
' initialiser, and Dispose closes it afterwards. Column runs a query through GetDataSet into a
' table named Results and returns one column as text, so the assertions compare plain string
' arrays. Failures are checked two ways: a -9999 result from execSQLstr and SQLcount, and a
' DataException from GetOneField and from the constructor.
Imports System.Data
Imports TDGData

''' <summary>Job 19: AccessData on the guide database, opened as frmMain_Load opens it.</summary>
Public Class AccessDataTests
    Implements IDisposable

    ''' <summary>
    ''' BaseDirectory ends with a separator; trimming the '/' keeps it from doubling when
    ''' "\guide2004.mdb" is appended below.
    ''' </summary>
    Friend Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
    ''' <summary>
    ''' The constructor raises DataException when opening fails, as the last test shows, so a test
    ''' fails before its body if the file cannot be opened.
    ''' </summary>
    Private ReadOnly m_data As New AccessData("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Folder + "\guide2004.mdb;Persist Security Info=False")

    ' The search's SELECT (frmMain.LoadSearchAndTabs.vb) before its criterion.
    Private Const Search As String = "SELECT id,name_of_material," +
        "guide_number&polymerization as guidenumber, yellow_key, blue_key,pih,water_reactive,chemical_warfare, sentences " +
        "FROM Yellow, sentences_english, guides_pages " +
        "WHERE sentences_english.key =guides_pages.sentences_key and guides_pages.guide_page = yellow.guide_number " +
        "and sentences_english.code = 2 and "

    ''' <summary>
    ''' xUnit calls Dispose after each test, so each instance's connection is closed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        m_data.Close()
    End Sub

    ''' <summary>
    ''' CStr on a DBNull cell raises an exception, so only columns that hold a value in every row
    ''' can be read this way.
    ''' </summary>
    Private Function Column(ByVal sql As String, ByVal name As String) As String()
        Dim rows As DataRowCollection = m_data.GetDataSet(sql, "Results").Tables("Results").Rows
        Return rows.Cast(Of DataRow).Select(Function(r) CStr(r(name))).ToArray()
    End Function

    <Fact>
    Public Sub SearchQueriesReturnTheirRows()
        ' Each criterion is appended after the trailing "and" of Search, so it must be a complete
        ' condition by itself.
        Assert.Equal({"1017"}, Column(Search + "id in ( 1017)", "id"))
        ' guide_number & polymerization: a Null polymerization joins as empty text.
        Assert.Equal({"116P"}, Column(Search + "name_of_material like '%VINYL%'", "guidenumber"))
        ' Guide 125 has three materials, each joined to the same code-2 sentence, so the same
        ' title comes back three times.
        Assert.Equal({"Gases - Corrosive", "Gases - Corrosive", "Gases - Corrosive"}, Column(Search + "guide_number = 125", "sentences"))
        ' Two criteria: the last part's ORDER BY orders the whole UNION.
        Dim two As String = Search + "id in ( 1203 ,  1017 )" + vbCrLf + "UNION" + vbCrLf +
                            Search + "guide_number = 125 order by blue_key"
        ' UNION removes duplicate rows, leaving five: two from the ids and three from guide 125,
        ' ordered by blue_key, which here matches name order.
        Assert.Equal({"Ammonia, anhydrous", "Chlorine", "Gasoline", "Hydrogen chloride, anhydrous", "Sulfur dioxide"}, Column(two, "name_of_material"))
    End Sub

    <Fact>
    Public Sub JetTextOperatorsAndFunctions()
        ' + beside a text literal joins text (FillTIH); len() (the Chemical Warfare tab).
        Assert.Equal("60 m", m_data.GetOneField("SELECT Green.SP_Isolate_meters + ' m' AS SP_ISOLATE FROM Green where Name_of_Material like 'Chlorine%' and ID=1017"))
        ' A Null chemical_warfare gives a Null length, and "Null > 0" is not true, so those rows
        ' drop out as well.
        Assert.Equal({"2810"}, Column("SELECT id FROM Yellow WHERE len(chemical_warfare)>0 ORDER BY yellow_key", "id"))
        ' = on text is case-blind, as in Jet.
        Assert.Equal("1", m_data.GetOneField("select count(*) from water_english where id=1836 and name='THIONYL CHLORIDE'"))
    End Sub

    <Fact>
    Public Sub GetOneFieldGivesErrorForNull()
        ' A numeric field comes back as its text.
        Assert.Equal("124", m_data.GetOneField("select Guide_Number from yellow where Name_of_material like '%Chlorine%' and ID=1017"))
        ' Id 1017's polymerization is Null (the search above joins it as empty text), and
        ' GetOneField answers "Error" for it.
        Assert.Equal("Error", m_data.GetOneField("select polymerization from yellow where id=1017"))
        ' Invalid SQL raises instead of answering "Error", so a failed query can be told apart
        ' from a Null field.
        Assert.Throws(Of TDGData.DataException)(Function() m_data.GetOneField("select nothing from nowhere"))
    End Sub

    <Fact>
    Public Sub HistoryInsertCountAndDelete()
        ' The count reaches 1 only if no row with key 99 exists beforehand; the delete at the end
        ' restores the file for the next run.
        Const Check As String = "select count(*) from history where material_key=99 and material_language='english'"
        ' execSQLstr returns the number of rows affected, here one.
        Assert.Equal(1, m_data.execSQLstr("insert into history ( material_key, material_language, guide_num, id_num, water, chemical, toxic, spilled ) values (99, 'english', '124', 1017, 'N', 'N', 'Y', 'P')"))
        Assert.Equal(1, m_data.SQLcount(Check))
        Assert.Equal(1, m_data.execSQLstr("delete from history where material_key = 99 and material_language='english'"))
        Assert.Equal(0, m_data.SQLcount(Check))
        ' A query on a missing table yields -9999 instead of raising.
        Assert.Equal(-9999, m_data.SQLcount("select count(*) from nowhere"))
    End Sub

    <Fact>
    Public Sub FailedStatementRollsBack()
        ' One call carries two statements, and the second names a missing table, so the whole call
        ' yields -9999.
        Assert.Equal(-9999, m_data.execSQLstr("insert into history (material_key, material_language) values (77, 'english'); insert into nowhere values (1)"))
        ' No row with key 77 remains, so the first insert was rolled back together with the
        ' failing statement.
        Assert.Equal(0, m_data.SQLcount("select count(*) from history where material_key=77"))
    End Sub

    <Fact>
    Public Sub AddTableFillsTheDataSet()
        ' AddTable adds to TDGDataSet, so a fresh DataSet is set first; the name passed becomes
        ' the table's name.
        m_data.TDGDataSet = New DataSet
        m_data.AddTable("select * from waterreactive_eng", "Water")
        m_data.AddTable("select * from water_english", "Gases")
        Assert.Equal(3, m_data.TDGDataSet.Tables("Water").Rows.Count)
        Assert.Equal(3, m_data.TDGDataSet.Tables("Gases").Rows.Count)
    End Sub

    <Fact>
    Public Sub CheckUserAgainstTDGUser()
        Assert.True(m_data.CheckUser("guide", "erg2004"))
        Assert.False(m_data.CheckUser("guide", "wrong"))
        ' An empty user name is refused even with the right password.
        Assert.False(m_data.CheckUser("", "erg2004"))
    End Sub

    <Fact>
    Public Sub OpeningFailuresRaiseDataException()
        ' A file that does not exist fails on opening with the general message.
        Assert.Equal("Access database problem", Assert.Throws(Of TDGData.DataException)(Function() New AccessData("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Folder + "\missing.mdb")).Message)
        ' An empty connection string is refused with its own message.
        Assert.Equal("Connection string is blank", Assert.Throws(Of TDGData.DataException)(Function() New AccessData("")).Message)
    End Sub
End Class
