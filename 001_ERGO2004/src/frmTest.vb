''' <summary>
''' Diagnostic form: one button fills the grid from the guide database, and the other fills it with
''' a single fixed row to check the binding alone.
''' </summary>
Public Class frmTest

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    ''' <summary>
    ''' Builds an in-memory GreenGuide table, then for each material in the green table finds the
    ''' matching yellow row and copies its key, name and guide number into the grid.
    ''' </summary>
    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click

        Dim DSData, DSData2 As DataSet
        Dim GreenGuideNumber As DataColumn
        Dim GreenKey As DataColumn
        Dim GreenName As DataColumn
        Dim DRData, DRData2, DRData3 As DataRow
        Dim oTDG As TDGData.TDGData

        Dim foundMaterial As Boolean
        Dim greenMaterial, yellowMaterial As String

        DSData = New DataSet()
        GreenKey = New DataColumn
        GreenName = New DataColumn
        GreenGuideNumber = New DataColumn

        DSData.Tables.Add("GreenGuide")

        GreenKey.ColumnName = "Key"
        GreenKey.DataType = System.Type.GetType("System.Int32")
        DSData.Tables("GreenGuide").Columns.Add(GreenKey)

        GreenName.ColumnName = "Name_of_material"
        GreenName.DataType = System.Type.GetType("System.String")
        DSData.Tables("GreenGuide").Columns.Add(GreenName)

        GreenGuideNumber.ColumnName = "Guide_number"
        GreenGuideNumber.DataType = System.Type.GetType("System.Int32")
        DSData.Tables("GreenGuide").Columns.Add(GreenGuideNumber)

        With DSData.Tables("GreenGuide")

            Try
                ' Opens the Jet database file guide2004.mdb beside the executable; a failure is
                ' reported in a message box and ends the run.
                oTDG = New TDGData.AccessData("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                    Application.StartupPath & "\guide2004.mdb;Persist Security Info=False")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try

            DSData2 = oTDG.GetDataSet("Select keyfield,name_of_material from green", "Green")

            ' Reassigning DSData2 inside the loop does not disturb it, since the row collection
            ' being enumerated was taken from the first DataSet before the loop began.
            For Each DRData In DSData2.Tables("Green").Rows

                foundMaterial = True

                greenMaterial = DRData("name_of_material")

                ' Each suffix check cuts a fixed count of characters equal to the suffix length
                ' (23, 22, 23) from the end, so the suffix must end the name; e.g. a 31-character
                ' name ending in the land suffix keeps its first 9 characters, including the space
                ' before the parenthesis.
                If InStr(greenMaterial, "(when used as a weapon)") > 0 Then
                    yellowMaterial = Mid(greenMaterial, 1, Len(greenMaterial) - 23)
                    foundMaterial = False
                End If

                If InStr(greenMaterial, "(when spilled on land)") > 0 Then
                    yellowMaterial = Mid(greenMaterial, 1, Len(greenMaterial) - 22)
                    foundMaterial = False
                End If

                If InStr(greenMaterial, "(when spilled in water)") > 0 Then
                    yellowMaterial = Mid(greenMaterial, 1, Len(greenMaterial) - 23)
                    foundMaterial = False
                End If

                ' Names with none of the three suffixes are looked up unchanged.
                If foundMaterial = True Then
                    yellowMaterial = greenMaterial
                End If

                ' Single quotes are doubled so the name stays one SQL string literal; with no
                ' wildcards in it, LIKE compares the whole name.
                DSData2 = oTDG.GetDataSet("select * from yellow where name_of_material like '" _
                    & Replace(yellowMaterial, "'", "''") & "'", "Yellow")

                ' Only the first yellow row returned is copied; a name with none is skipped.
                If DSData2.Tables("Yellow").Rows.Count > 0 Then
                    DRData3 = DSData2.Tables("Yellow").Rows(0)

                    DRData2 = .NewRow()
                    DRData2("Key") = DRData3("keyfield")
                    DRData2("Name_of_Material") = DRData3("Name_of_Material")
                    DRData2("Guide_number") = DRData3("guide_number")
                    .Rows.Add(DRData2)
                End If
            Next
            ' DataMember names the table, so the grid shows GreenGuide out of the whole DataSet.
            DataGrid1.DataMember = "GreenGuide"
            DataGrid1.DataSource = DSData
        End With


    End Sub
    ''' <summary>
    ''' Builds a one-row Test table with the same three columns and binds it, exercising the grid
    ''' without touching the database.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim DSData As DataSet
        Dim GreenGuideNumber As DataColumn
        Dim GreenKey As DataColumn
        Dim GreenName As DataColumn
        Dim DRData As DataRow

        DSData = New DataSet()
        GreenKey = New DataColumn
        GreenName = New DataColumn
        GreenGuideNumber = New DataColumn

        DSData.Tables.Add("Test")

        GreenKey.ColumnName = "Key"
        GreenKey.DataType = System.Type.GetType("System.Int32")
        DSData.Tables("Test").Columns.Add(GreenKey)

        GreenName.ColumnName = "Name_of_material"
        GreenName.DataType = System.Type.GetType("System.String")
        DSData.Tables("Test").Columns.Add(GreenName)

        GreenGuideNumber.ColumnName = "Guide_number"
        GreenGuideNumber.DataType = System.Type.GetType("System.Int32")
        DSData.Tables("Test").Columns.Add(GreenGuideNumber)

        With DSData.Tables("Test")
            DRData = .NewRow()
            DRData("Key") = 1
            DRData("Name_of_Material") = "Test Data"
            DRData("Guide_number") = 123
            .Rows.Add(DRData)
        End With
        DataGrid1.DataMember = "Test"
        DataGrid1.DataSource = DSData

    End Sub
End Class
