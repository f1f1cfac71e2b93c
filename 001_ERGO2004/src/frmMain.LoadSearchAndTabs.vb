Imports System.Data
Imports System.xml
Imports TDGData
Imports System.Windows.Forms
Imports Leadit.ExtendedDataGrid

Imports ZalveNex

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the main window of the hazardous-materials reference. Loading opens the local guide
    ''' database, positions and localizes the controls, fills the history, index, images, list and
    ''' toolbar tips, and then puts focus in the ID box. A search turns up to three criteria (ID
    ''' numbers, a name substring and a guide number) into per-language SELECTs over the same join
    ''' of a material table, its sentences table and guides_pages. It UNIONs those SELECTs and binds
    ''' the result to dgResults. Changing tabs uses the selected tab's Tag as both the status-bar
    ''' key and the case selector: the index, chemical and water grids query m_TDGData only on their
    ''' first visit, while the TIH grid is refilled on every visit. The g_ row lists record which
    ''' rows carry pih, chemical-warfare or water-reactive data.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language is read once into a local variable and passed to the loaders below, while
        ' setLanguage reads main.Language itself.
        Dim Language As String = main.Language
        If Language = "espanol" Then
            ' Only Spanish widens the form; the other languages keep the designer width.
            Me.Width = 920
        End If

        g_newStatus.Clear()
        Try
            ' The database file guide2004.mdb is expected in the executable's folder. If opening
            ' it throws, the message is shown and loading carries on, so every later query relies
            ' on its own Catch block.
            m_TDGData = New AccessData("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\guide2004.mdb;Persist Security Info=False")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' rtbWhite takes the same top, width and height as trvIndex, so the two occupy one area of
        ' the tab.
        rtbWhite.Top = trvIndex.Top
        rtbWhite.Width = trvIndex.Width
        rtbWhite.Height = trvIndex.Height
        rtbWhite.ReadOnly = True
        ' Fonts and the yellow layout of dgResults are set before setLanguage and before any data
        ' is bound.
        setFont()
        formatGrid(dgResults, "Yellow")

        lblTextLarge.Top = pnlPlacards.Top

        ' This must come before the unit menu checks below, because for French it forces
        ' main.Units to metric, which makes mnuMetric the checked item.
        setLanguage()

        ' With the large toolbar option, the toolbar uses ImageList2 and the tab control moves 23
        ' pixels down.
        If (main.LargeTool) Then
            ToolBar1.ImageList = ImageList2
            TabControl1.Top = TabControl1.Top + 23
        End If


        ' Any Units value other than "imperial" counts as metric here.
        If main.Units = "imperial" Then
            mnuImperial.Checked = True
            mnuMetric.Checked = False
        Else
            mnuImperial.Checked = False
            mnuMetric.Checked = True
        End If
        ' The first setMenu argument is False, as on every tab except Guide Pages and White Pages.
        setMenu(False, main.printMenu)

        ' These loaders run after setLanguage. Three of them take the language read at the top of
        ' this method.
        loadHistory()

        loadIndex()

        loadImages(Language)

        loadList(Language)

        loadToolbarTip(Language)


        ' Page margins are in hundredths of an inch: 25 gives a quarter inch at the sides and 50
        ' gives a half inch at the top and bottom.
        PrintDocument1.DefaultPageSettings.Margins.Left = 25
        PrintDocument1.DefaultPageSettings.Margins.Right = 25

        PrintDocument1.DefaultPageSettings.Margins.Top = 50

        PrintDocument1.DefaultPageSettings.Margins.Bottom = 50

        ' Mono's print preview leaves its Print button undone: there the button prints the
        ' document, as it does on Windows.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            AddHandler PrintPreviewDialog1.Controls.OfType(Of ToolBar)().First().ButtonClick, AddressOf PreviewPrint_Click
        End If

        txtUNID.Select()

        ' "Search" is the same key the search tab supplies through its Tag when it is selected.
        StatusBarControl("Search", "")



    End Sub

    ''' <summary>
    ''' Applies main.Language to the language menu checks, the zone images, the tab tooltips, two
    ''' menu captions and the status texts of two tabs, then appends a centered heading to rtbGuide.
    ''' </summary>
    Private Sub setLanguage()

        Dim tocheader As String

        Select Case main.Language
            Case "english"
                mnuEnglish.Checked = True
                mnuFrench.Checked = False
                mnuSpanish.Checked = False

                ' The paths are relative to the current directory, with one folder per language
                ' value. picIzone2 and picZone2 are given the same Image objects, so each file is
                ' read only once.
                picIzone.Image = Image.FromFile("english/Izone.gif")
                picIzone2.Image = picIzone.Image
                picZone.Image = Image.FromFile("english/pazone.gif")
                picZone2.Image = picZone.Image

                ' The five leading line breaks push the heading down the page before it is
                ' appended to rtbGuide.
                tocheader = vbCrLf + vbCrLf + vbCrLf + vbCrLf + vbCrLf + _
                    "GUIDES"

                mnuHistoryDelete.Text = "Delete"
                mnuTOC.Text = "Table of Contents"

                tabSearch.ToolTipText = "Search"
                tabBlue.ToolTipText = "Name of Material Index"
                tabChemical.ToolTipText = "Chemical Warfare Agents"
                tabGuide.ToolTipText = "Guide Pages"
                tabHistory.ToolTipText = "History"
                tabTIH.ToolTipText = "Table of Initial Isolation and Protective Action Distances"
                tabWater.ToolTipText = "Water Reactive Material"
                tabWhite.ToolTipText = "Table of Contents"
                tabYellow.ToolTipText = "ID Number Index"


                ' The text is registered under "Placard" and "White Pages", the same strings that
                ' TabControl1_SelectedIndexChanged passes from the selected tab's Tag.
                StatusBarControl("Placard", "Mouse over image to enlarge, left click to go to Guide page or click the tab to access the Table of Contents.")
                StatusBarControl("White Pages", "Right Click or click the tab to access the Table of Contents")


            Case "francais"
                mnuEnglish.Checked = False
                mnuFrench.Checked = True
                mnuSpanish.Checked = False
                ' French forces metric units and disables the imperial and unit-default menus, so
                ' imperial distances cannot be chosen in this language.
                main.Units = "metric"
                picIzone.Image = Image.FromFile("francais/Izone.gif")
                picIzone2.Image = picIzone.Image
                picZone.Image = Image.FromFile("francais/pazone.gif")
                picZone2.Image = picZone.Image

                mnuImperial.Enabled = False
                mnuUnitDefault.Enabled = False

                tocheader = vbCrLf + vbCrLf + vbCrLf + vbCrLf + vbCrLf + _
                    "PAGES GUIDES"

                mnuHistoryDelete.Text = "Supprimer"
                mnuTOC.Text = "Table des matières"

                tabSearch.ToolTipText = "Rechercher"
                tabBlue.ToolTipText = "Nom de la matière"
                tabChemical.ToolTipText = "Guerre chimique"
                tabGuide.ToolTipText = "Guides des mesures d'urgence"
                tabHistory.ToolTipText = "Historique"
                tabTIH.ToolTipText = "Tableau des distances d'isolation initiales et d'activités de protection"
                tabWater.ToolTipText = "Réagissant à l'eau"
                tabWhite.ToolTipText = "Table des matières"
                tabYellow.ToolTipText = "Numéro d'identification"

                StatusBarControl("Placard", "Pointer la souris sur l'image pour l'agrandir, cliquer à gauche pour accéder à la page Guide ou cliquer l'onglet pour retourner à la Table des Matières")
                StatusBarControl("White Pages", "Cliquer à droite ou cliquer sur l'onglet pour retourner à la Table des Matières")

            Case "espanol"
                mnuEnglish.Checked = False
                mnuFrench.Checked = False
                mnuSpanish.Checked = True
                picIzone.Image = Image.FromFile("espanol/Izone.gif")
                picIzone2.Image = picIzone.Image
                picZone.Image = Image.FromFile("espanol/pazone.gif")
                picZone2.Image = picZone.Image

                tocheader = vbCrLf + vbCrLf + vbCrLf + vbCrLf + vbCrLf + _
                    "GUÍAS"

                mnuHistoryDelete.Text = "¿Suprima"
                mnuTOC.Text = "Tabla de Contenidos"

                tabSearch.ToolTipText = "Buscar"
                tabBlue.ToolTipText = "Indice del Nombre del material"
                tabChemical.ToolTipText = "Indice de Armas Químicas"
                tabGuide.ToolTipText = "Páginas de la Guía"
                tabHistory.ToolTipText = "Historial"
                tabTIH.ToolTipText = "Tabla de Distancias de Aislamiento Inicial y Accion Protectora"
                tabWater.ToolTipText = "Materiales Reactivos con el Agua"
                tabWhite.ToolTipText = "Tabla de Contenidos"
                tabYellow.ToolTipText = "Indice del Número de Identificación"

                StatusBarControl("Placard", "Para agrandar coloque el mouse sobre la imagen, botón de la izquierda para la página de la Guía o seleccione la solapa para acceder a la Tabla de Contenidos")
                StatusBarControl("White Pages", "Botón Derecho o seleccione la solapa para acceder a la Tabla de Contenidos")

        End Select

        ' The formatting is set on the selection before AppendText, so the appended heading comes
        ' out centered in bold 18-point Arial; the box is then made read-only.
        rtbGuide.SelectionAlignment = HorizontalAlignment.Center
        rtbGuide.SelectionFont = New Font("Arial", 18, FontStyle.Bold)
        rtbGuide.AppendText(tocheader)
        rtbGuide.ReadOnly = True

    End Sub
    ''' <summary>
    ''' Builds a single SQL query from whatever is entered in the ID, name and guide boxes, shows
    ''' the matching materials in dgResults and reports the count in the status bar.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim myRow As DataRow

        StatusBarControl("Search", "remove")

        Dim UNIDReferenced As String
        Dim tmpSQLString As String
        Dim sqlResults As String
        Dim blankpage As String
        Dim caption As String
        Dim results As String
        Dim totalCount As Integer
        Dim i As Integer
        'check to see if UN has "0"s before it, then strip them
        Dim formattedNum() As String = CheckUN(txtUNID.Text)

        ' Single quotes are doubled for the SQL literal, so a'b becomes a''b. The escaped text is
        ' kept in Tag while the box keeps what the user typed.
        txtNameofMaterial.Tag = Replace(txtNameofMaterial.Text, "'", "''")
        Dim dta As System.Data.DataSet
        Dim sqlGuide As String
        Dim sqlUNID As String

        ' If all three boxes are empty, no query runs and the status bar shows the text stored in
        ' lblStatus.Tag.
        If formattedNum(0) <> "" Or txtNameofMaterial.Text <> "" Or txtGuide.Text <> "" Then
            Select Case main.Language
                Case "english"
                    results = " result(s)"
                    ' Each language has its own material and sentences tables, but the columns and
                    ' joins are identical. The string ends in "and " so that exactly one criterion
                    ' can be appended. Access's & joins guide_number and polymerization as text,
                    ' so 128 and "P" would give "128P".
                    tmpSQLString = "SELECT id,name_of_material," + _
    "guide_number&polymerization as guidenumber, yellow_key, blue_key,pih,water_reactive,chemical_warfare, sentences " + _
    "FROM Yellow, sentences_english, guides_pages " + _
    "WHERE sentences_english.key =guides_pages.sentences_key and guides_pages.guide_page = yellow.guide_number " + _
    "and sentences_english.code = 2 and "

                    blankpage = "This guidepage has been intentionally left blank."
                    caption = "ERG 2004"

                    UNIDReferenced = "No materials reference this Guide which pertains to 'Mixed Loads or Unidentified Cargo'." + vbCrLf + vbCrLf + _
                                     "Access to this Guide must be done through the 'Emergency Response Guide' tab."
                Case "francais"
                    results = " résultat(s)"
                    tmpSQLString = "SELECT id,name_of_material," + _
     "guide_number&polymerization as guidenumber, yellow_key, blue_key,pih,water_reactive,chemical_warfare, sentences " + _
    "FROM jaune, sentences_french, guides_pages " + _
    "WHERE sentences_french.key =guides_pages.sentences_key and guides_pages.guide_page = jaune.guide_number " + _
    "and sentences_french.code = 2 and "

                    blankpage = "Cette page Guide a été intentionnellement laissée en blanc."
                    UNIDReferenced = "Le Guide 111 ne réfère à aucune matière mais plutôt à un 'Chargement Mixte ou Non-identifié'." + vbCrLf + vbCrLf + _
                                     "L'accès à ce Guide doit être effectué par l'onglet 'Guides des mesures d'urgence'."
                    caption = "GMU 2004"
                Case "espanol"
                    results = " Resultado(s)"
                    tmpSQLString = "SELECT id,name_of_material," + _
     "guide_number&polymerization as guidenumber, yellow_key, blue_key,pih,water_reactive,chemical_warfare, sentences " + _
    "FROM amarillo, sentences_spanish, guides_pages " + _
    "WHERE sentences_spanish.key =guides_pages.sentences_key and guides_pages.guide_page = amarillo.guide_number " + _
    "and sentences_spanish.code = 2 and "


                    blankpage = "Esta Página está en blanco en forma intencional."
                    UNIDReferenced = "No hay materiales que referencien a la Guía 111, ésta Guia pertenece a 'Carga Mixta o Carga Sin Identificar'." + vbCrLf + vbCrLf + _
                                     "El accesso al Guía 111 se puede hacer via la solapa 'Guias de Respuesta a Emergencias'."


                    caption = "GRE 2004"

            End Select

            ' Example: IDs "1005" and "1017" first give "id in ( 1005 ,  1017 , ", because Str
            ' puts a leading space before positive numbers. The check below sees the final " , ",
            ' cuts the last two characters, and ")" closes the list as "id in ( 1005 ,  1017 )".
            ' Val turns non-numeric text into 0.
            If formattedNum(0) <> "" Then
                sqlUNID = tmpSQLString
                sqlUNID += "id in ("
                For i = 0 To UBound(formattedNum)
                    sqlUNID += Str(Val(formattedNum(i))) + " , "
                Next
                If Mid(sqlUNID, Len(sqlUNID) - 2, Len(sqlUNID)) = " , " Then
                    sqlUNID = Mid(sqlUNID, 1, Len(sqlUNID) - 2)
                End If
                sqlUNID += ")"
            End If


            Dim sqlName As String
            If Len(txtNameofMaterial.Text) > 0 Then
                sqlName = tmpSQLString
                ' This matches the text anywhere in the material name, using the quote-escaped
                ' copy held in Tag.
                sqlName += "name_of_material like '%" + CStr(txtNameofMaterial.Tag) + "%'"
            End If

            If Len(txtGuide.Text) > 0 Then
                ' Only the first three characters are kept, and the shortened value is written
                ' back into the box the user sees.
                txtGuide.Text = Mid(txtGuide.Text, 1, 3)
                Select Case txtGuide.Text
                    ' Guides 147 and 111 only show a message box and build no guide criterion.
                    ' With nothing else entered, sqlResults stays empty and the status bar reports
                    ' 0 results.
                    Case Is = "147"
                        Dim frmMsg As New frmMessageBox(blankpage, caption, "OK", Windows.Forms.DialogResult.Yes, "", Windows.Forms.DialogResult.Cancel, 200, 120, True)
                        frmMsg.MessageIcon = frmMessageBox.MsgBoxIcons.lnfo
                        frmMsg.ShowDialog()
                        frmMsg.Dispose()
                    Case Is = "111"
                        Dim frmMsg As New frmMessageBox(UNIDReferenced, caption, "OK", Windows.Forms.DialogResult.Yes, "", Windows.Forms.DialogResult.Cancel, 220, 170, True)
                        frmMsg.MessageIcon = frmMessageBox.MsgBoxIcons.lnfo
                        frmMsg.ShowDialog()
                        frmMsg.Dispose()
                    Case Else
                        sqlGuide = tmpSQLString
                        ' Val and Str turn the text into a number, so "12a" becomes " 12" and text
                        ' that does not start with a digit becomes 0.
                        sqlGuide += "guide_number =" + Str(Val(txtGuide.Text))
                End Select

            End If
            ' Only the last part to be joined gets the ORDER BY, which then sorts the whole UNION:
            ' rdaBlue sorts by blue_key and rdaYellow by yellow_key. If neither option is checked,
            ' no ORDER BY is added.
            If rdaBlue.Checked = True Then
                If sqlUNID <> "" And sqlName = "" And sqlGuide = "" Then

                    sqlUNID += " order by blue_key"
                End If

                If sqlName <> "" And sqlGuide = "" Then

                    sqlName += " order by blue_key"
                End If

                If sqlGuide <> "" Then

                    sqlGuide += " order by blue_key"
                End If


            End If
            If rdaYellow.Checked = True Then
                If sqlUNID <> "" And sqlName = "" And sqlGuide = "" Then

                    sqlUNID += " order by yellow_key"
                End If
                'build the query for name of material:
                If sqlName <> "" And sqlGuide = "" Then

                    sqlName += " order by yellow_key"
                End If

                If sqlGuide <> "" Then
                    sqlGuide += " order by yellow_key"
                End If
            End If

            ' The parts are joined in the order ID, name, guide. UNION also removes identical
            ' rows, so a material matched by several criteria appears once.
            If sqlUNID <> "" Then
                sqlResults = sqlUNID
            End If
            If sqlName <> "" Then
                If sqlUNID <> "" Then
                    sqlResults += vbCrLf + "UNION" + vbCrLf + sqlName
                Else
                    sqlResults = sqlName
                End If


            End If

            If sqlGuide <> "" Then
                ' The guide part is appended after UNION when an earlier part exists; otherwise it
                ' becomes the whole query.
                If sqlName <> "" Or sqlUNID <> "" Then
                    sqlResults += vbCrLf + "UNION" + vbCrLf + sqlGuide
                Else
                    sqlResults = sqlGuide
                End If
            End If


            If sqlResults <> "" Then
                Try
                    ' DataMember is set to "Results", the table name that GetDataSet gives to the
                    ' result below.
                    dgResults.DataMember = "Results"
                    dta = m_TDGData.GetDataSet(sqlResults, "Results")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try

                Dim RowCount As Int32 = 0
                ' g_ResultRows is rebuilt on every search with the zero-based positions of rows
                ' that have a pih, chemical_warfare or water_reactive value. Because of the ElseIf
                ' chain, a row is listed at most once. If rows 0 and 2 have pih and row 1 has none
                ' of the three, the list is {0, 2}.
                g_ResultRows.Clear()


                ' When no rows come back, the grid is emptied and totalCount stays 0.
                If dta.Tables("Results").Rows.Count > 0 Then
                    For Each myRow In dta.Tables("Results").Rows
                        If myRow("pih") IsNot System.DBNull.Value Then
                            g_ResultRows.Add(RowCount)
                        ElseIf myRow("chemical_warfare") IsNot System.DBNull.Value Then
                            g_ResultRows.Add(RowCount)
                        ElseIf myRow("water_reactive") IsNot System.DBNull.Value Then
                            g_ResultRows.Add(RowCount)
                        End If
                        RowCount += 1
                    Next
                    totalCount = dta.Tables("Results").Rows.Count
                    formatGrid(dgResults, "Results")

                    dgResults.SetDataBinding(dta, "Results")
                    dgResults.ChangeScrollMax(2)
                Else
                    dgResults.DataSource = Nothing
                End If
            End If

            ' The count is followed by the localized suffix, giving for example "3 result(s)" in
            ' English.
            StatusBarControl("Search", totalCount & results)
        Else
            StatusBarControl("Search", CStr(lblStatus.Tag))
        End If
    End Sub

    ''' <summary>
    ''' Loads or refreshes the content of the newly selected tab. The tab's Tag string is used first
    ''' as the status-bar key and then as the case selector.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        StatusBarControl(CStr(TabControl1.SelectedTab.Tag), "")

        Dim myRow As DataRow
        Dim dta As System.Data.DataSet
        Dim tmpSQLString As String

        Select Case TabControl1.SelectedTab.Tag

            Case Is = "Yellow Pages"

                Select Case main.Language
                    Case "english"
                        ' This is the search join without a criterion, sorted by yellow_key; the
                        ' Blue Pages case below differs only in sorting by blue_key.
                        tmpSQLString = "SELECT id,name_of_material," + _
                                    "guide_number&polymerization as guidenumber, yellow_key, blue_key,pih,water_reactive,chemical_warfare, sentences " + _
        "FROM Yellow, sentences_english, guides_pages " + _
        "WHERE sentences_english.key =guides_pages.sentences_key and guides_pages.guide_page = yellow.guide_number " + _
        "and sentences_english.code = 2 " + _
        "ORDER BY yellow_key"
                    Case "francais"
                        tmpSQLString = "SELECT id,name_of_material," + _
                                    "guide_number&polymerization as guidenumber, yellow_key, blue_key,pih,water_reactive,chemical_warfare, sentences " + _
        "FROM jaune, sentences_french, guides_pages " + _
        "WHERE sentences_french.key =guides_pages.sentences_key and guides_pages.guide_page = jaune.guide_number " + _
        "and sentences_french.code = 2 " + _
        "ORDER BY yellow_key"
                    Case "espanol"
                        tmpSQLString = "SELECT id,name_of_material," + _
                                    "guide_number&polymerization as guidenumber, yellow_key, blue_key,pih,water_reactive,chemical_warfare, sentences " + _
"FROM amarillo, sentences_spanish, guides_pages " + _
"WHERE sentences_spanish.key =guides_pages.sentences_key and guides_pages.guide_page = amarillo.guide_number " + _
"and sentences_spanish.code = 2 " + _
"ORDER BY yellow_key"

                End Select
                ' The grid is loaded only on the first visit. Once DataSource is set, it keeps its
                ' rows for the life of the form and the query string built above goes unused.
                If dgYellow.DataSource Is Nothing Then
                    Try
                        dgYellow.DataMember = "Yellow"
                        dta = m_TDGData.GetDataSet(tmpSQLString, "Yellow")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try

                    Dim RowCount As Int32 = 0

                    ' Flags rows exactly as btnSearch_Click does, but stores their positions in
                    ' g_YellowRows; the Blue case fills g_BlueRows the same way.
                    g_YellowRows.Clear()
                    For Each myRow In dta.Tables("Yellow").Rows
                        If myRow("pih") IsNot System.DBNull.Value Then
                            g_YellowRows.Add(RowCount)
                        ElseIf myRow("chemical_warfare") IsNot System.DBNull.Value Then
                            g_YellowRows.Add(RowCount)
                        ElseIf myRow("water_reactive") IsNot System.DBNull.Value Then
                            g_YellowRows.Add(RowCount)
                        End If
                        RowCount += 1
                    Next

                    ' As on the other tabs, formatGrid runs before DataSource is assigned.
                    formatGrid(dgYellow, "Yellow")
                    dgYellow.DataSource = dta
                End If
                ' printMenu here and PrintMenu elsewhere are the same member, because Visual Basic
                ' names ignore case.
                setMenu(False, main.printMenu)


            Case Is = "Blue Pages"

                Select Case main.Language
                    Case "english"


                        tmpSQLString = "SELECT id,name_of_material," + _
                                    "guide_number&polymerization as guidenumber, yellow_key, blue_key,pih,water_reactive,chemical_warfare, sentences " + _
                                 "FROM Yellow, sentences_english, guides_pages " + _
                                 "WHERE sentences_english.key =guides_pages.sentences_key and guides_pages.guide_page = yellow.guide_number " + _
                                 "and sentences_english.code = 2 " + _
                                 "ORDER BY blue_key"


                    Case "francais"

                        tmpSQLString = "SELECT id,name_of_material," + _
                                    "guide_number&polymerization as guidenumber, yellow_key, blue_key,pih,water_reactive,chemical_warfare, sentences " + _
"FROM jaune, sentences_french, guides_pages " + _
"WHERE sentences_french.key =guides_pages.sentences_key and guides_pages.guide_page = jaune.guide_number " + _
"and sentences_french.code = 2 " + _
"ORDER BY blue_key"

                    Case "espanol"

                        tmpSQLString = "SELECT id,name_of_material," + _
                                            "guide_number&polymerization as guidenumber, yellow_key, blue_key,pih,water_reactive,chemical_warfare, sentences " + _
       "FROM amarillo, sentences_spanish, guides_pages " + _
       "WHERE sentences_spanish.key =guides_pages.sentences_key and guides_pages.guide_page = amarillo.guide_number " + _
       "and sentences_spanish.code = 2 " + _
       "ORDER BY blue_key"

                End Select
                If dgBlue.DataSource Is Nothing Then
                    Try
                        dgBlue.DataMember = "Blue"
                        dta = m_TDGData.GetDataSet(tmpSQLString, "Blue")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                    Dim RowCount As Int32 = 0
                    g_BlueRows.Clear()
                    For Each myRow In dta.Tables("Blue").Rows
                        If myRow("pih") IsNot System.DBNull.Value Then
                            g_BlueRows.Add(RowCount)
                        ElseIf myRow("chemical_warfare") IsNot System.DBNull.Value Then
                            g_BlueRows.Add(RowCount)
                        ElseIf myRow("water_reactive") IsNot System.DBNull.Value Then
                            g_BlueRows.Add(RowCount)
                        End If
                        RowCount += 1
                    Next

                    formatGrid(dgBlue, "Blue")
                    dgBlue.DataSource = dta
                End If
                setMenu(False, main.printMenu)

            Case Is = "Guide Pages"
                ' Guide Pages and White Pages pass True to setMenu; every other tab passes False.
                formatGuideTab()
                setMenu(True, main.PrintMenu)
            Case Is = "Chemical Warfare"

                Select Case main.Language
                    Case "english"
                        ' Lists only materials whose chemical_warfare value has a length above
                        ' zero. It selects keyfield instead of the key and flag columns, and no
                        ' row positions are recorded for this grid.
                        tmpSQLString = "SELECT id,name_of_material," + _
                                                    "guide_number&polymerization as guidenumber,keyfield, sentences " + _
                                                "FROM Yellow, sentences_english, guides_pages " + _
                                                "WHERE sentences_english.key =guides_pages.sentences_key and guides_pages.guide_page = yellow.guide_number " + _
                                                "and sentences_english.code = 2 and len(chemical_warfare)>0 " + _
                                                "ORDER BY yellow_key"
                    Case "francais"
                        tmpSQLString = "SELECT id,name_of_material," + _
                                                    "guide_number&polymerization as guidenumber,keyfield, sentences " + _
                                                "FROM jaune, sentences_french, guides_pages " + _
                                                "WHERE sentences_french.key =guides_pages.sentences_key and guides_pages.guide_page = jaune.guide_number " + _
                                                "and sentences_french.code = 2 and len(chemical_warfare)>0 " + _
                                                "ORDER BY yellow_key"
                    Case "espanol"
                        tmpSQLString = "SELECT id,name_of_material," + _
                                                    "guide_number&polymerization as guidenumber,keyfield, sentences " + _
                                                "FROM amarillo, sentences_spanish, guides_pages " + _
                                                "WHERE sentences_spanish.key =guides_pages.sentences_key and guides_pages.guide_page = amarillo.guide_number " + _
                                                "and sentences_spanish.code = 2 and len(chemical_warfare)>0 " + _
                                                "ORDER BY yellow_key"
                End Select
                If dgChemical.DataSource Is Nothing Then
                    Try
                        dgChemical.DataMember = "Chemical"
                        dta = m_TDGData.GetDataSet(tmpSQLString, "Chemical")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    formatGrid(dgChemical, "Chemical")
                    dgChemical.DataSource = dta




                End If

                setMenu(False, main.printMenu)

            Case Is = "Water Reactive"

                Select Case main.Language
                    Case "english"
                        ' Each language has its own water-reactive table, and all of its columns
                        ' are fetched.
                        tmpSQLString = "Select * from waterreactive_eng"

                    Case "francais"
                        tmpSQLString = "Select * from waterreactive_fre"

                    Case "espanol"
                        tmpSQLString = "Select * from waterreactive_spa"

                End Select

                If dgWater.DataSource Is Nothing Then
                    Try
                        dgWater.DataMember = "Water"
                        dta = m_TDGData.GetDataSet(tmpSQLString, "Water")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    ' The gas name columns 6, 8 and 10 are registered with AddNoTipCol before the
                    ' grid is formatted and bound.
                    dgWater.AddNoTipCol(6)
                    dgWater.AddNoTipCol(8)
                    dgWater.AddNoTipCol(10)
                    formatGrid(dgWater, "Water")
                    dgWater.DataSource = dta
                    dgWater.ChangeScrollMax(6)
                End If
                setMenu(False, main.printMenu)


            Case Is = "TIH"
                ' Unlike the index tabs, this grid is refilled with the current units on every
                ' visit, so a change of units shows the next time the tab is opened.
                FillTIHGrid(main.Units)
                ucTIHgrid.DataVisible(False)
                ucTIHgrid.Height = 111
                ucTIHgrid.Left = dgTIH.Left
                ' dgTIH sits directly below ucTIHgrid and fills the rest of the tab less 10
                ' pixels. For a tab height of 600 and ucTIHgrid.Top of 8, the height is 600 − 111
                ' − 8 − 10 = 471.
                dgTIH.Top = ucTIHgrid.Top + ucTIHgrid.Height
                dgTIH.Font = New Font("Arial", 8)

                dgTIH.Height = (tabTIH.Height - ucTIHgrid.Height - ucTIHgrid.Top) - 10
                dgTIH.ChangeScrollMax(6)
                setMenu(False, main.printMenu)

            ' History loads nothing here; only the status call at the top of this method applies.
            Case Is = "History"

            Case Is = "White Pages"
                ' The contents tree is reset and fully expanded each time this tab is shown.
                ResetTOC()
                trvIndex.ExpandAll()
                setMenu(True, main.PrintMenu)

            Case Is = "Search"

                StatusBarControl("Search", "")
                setMenu(False, main.PrintMenu)
        End Select

    End Sub


End Class
