' Example of the data library: AccessData on the program's guide database and OracleData on a
' small database of its own (through the stand-ins of README), with the calls the program uses.
Module Example
    Sub Main()
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory

        ' The Data Source names the database file in the application's base directory.
        Dim guide As TDGData.TDGData = New TDGData.AccessData("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & folder & "guide2004.mdb")
        ' In the select, & joins guide_number and polymerization as text, and a Null
        ' polymerization counts as empty text, so a row with no suffix still gets a guidenumber.
        Dim found As DataSet = guide.GetDataSet("select id, name_of_material, guide_number&polymerization as guidenumber from yellow where name_of_material like '%chlor%' order by id", "Results")
        For Each row As DataRow In found.Tables("Results").Rows
            Console.WriteLine("{0} {1} (guide {2})", row("id"), row("name_of_material"), row("guidenumber"))
        Next
        Console.WriteLine("Guide of 1017: " & guide.GetOneField("select guide_number from yellow where id=1017"))
        Console.WriteLine("Added to history: " & guide.execSQLstr("insert into history (material_key, material_language) values (2, 'english')"))
        Console.WriteLine("History entries: " & guide.SQLcount("select count(*) from history"))
        Console.WriteLine("A bad statement gives: " & guide.execSQLstr("delete from nowhere"))
        ' A new DataSet is assigned first, and AddTable's result is then read back from TDGDataSet
        ' under the name "Water".
        guide.TDGDataSet = New DataSet
        guide.AddTable("select * from waterreactive_eng", "Water")
        Console.WriteLine("Water reactive materials: " & guide.TDGDataSet.Tables("Water").Rows.Count)
        Console.WriteLine("User guide/erg2004 known: " & guide.CheckUser("guide", "erg2004"))
        guide.Close()

        Dim server As TDGData.TDGData = New TDGData.OracleData("Data Source=" & folder & "oracle.db;User Id=fdr;Password=fdr")
        Dim constants As DataSet = server.getConstants()
        Console.WriteLine("Provinces and states: " & constants.Tables("ProvinceState").Rows.Count & ", regions: " & constants.Tables("TCRegion").Rows.Count)
        ' The second CheckUser call repeats the user name with a different password, so the two
        ' printed results can be compared.
        Console.WriteLine("User inspector known: " & server.CheckUser("inspector", "tdg2004") & ", with a wrong password: " & server.CheckUser("inspector", "x"))
        Console.WriteLine("Region ATL: " & server.GetOneField("select Name from TCRegion where Code='ATL'"))
        server.Close()

        ' The Catch handles only TDGData.DataException, so any other exception from the
        ' constructor passes up out of Main.
        Try
            Dim missing As New TDGData.AccessData("")
        Catch problem As TDGData.DataException
            Console.WriteLine("Blank connection string: " & problem.Message)
        End Try
    End Sub
End Module
