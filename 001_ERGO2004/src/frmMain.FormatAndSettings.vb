Imports System.Drawing.Font
Imports System.Media
Imports TDGData
Imports System.Windows.Forms
Imports Leadit.ExtendedDataGrid


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Code to Format Grid"

#Region "Constants"

#End Region

    ''' <summary>
    ''' Builds one DataGridTableStyle for the table named by m_table and makes it the only style on
    ''' m_datagrid. All columns are created up front with default widths. The switch on m_table then
    ''' overrides widths and mappings, and a second switch chooses which columns are added and in
    ''' what order. Columns that are never added are dropped when the method returns.
    ''' </summary>
    Private Sub formatGrid(ByRef m_datagrid As DataGrid, ByVal m_table As String)
        Dim m_id_heading, m_guidenumber_heading, m_name_of_material_heading, m_sentence_heading, m_yellow_key_heading, _
        m_PihPName_Heading, m_PihPID_Heading, _
        m_FirstPName_Heading, m_firstPID_Heading, m_SecondPName_Heading, m_SecondPID_Heading, _
        m_ThirdPName_Heading, m_ThirdPID_Heading, m_water_reactive_heading, m_chemical_warfare_heading, m_pih_heading As String
        Dim m_tableStyle As New DataGridTableStyle()
        m_tableStyle.MappingName = m_table

        ' The integer passed to each enable-aware column is only a constructor argument. It runs 0
        ' to 16 in creation order, whether or not the column ends up in the style.
        Dim m_id As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(0)
        Dim m_guidenumber As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(1)
        Dim m_name_of_material As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(2)
        Dim m_PihPro As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(3)
        ' Only the id, guide number, material name, PihPro, spnight and lpnight columns raise
        ' CheckCellEnabled into SetEnableValues. The other enable-aware columns have no handler
        ' attached.
        AddHandler m_id.CheckCellEnabled, AddressOf SetEnableValues
        AddHandler m_guidenumber.CheckCellEnabled, AddressOf SetEnableValues
        AddHandler m_name_of_material.CheckCellEnabled, AddressOf SetEnableValues
        AddHandler m_PihPro.CheckCellEnabled, AddressOf SetEnableValues
        Dim m_spiso As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(4)
        Dim m_spday As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(5)
        Dim m_spnight As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(6)
        AddHandler m_spnight.CheckCellEnabled, AddressOf SetEnableValues
        Dim m_lpiso As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(7)
        Dim m_lpday As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(8)
        Dim m_lpnight As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(9)
        AddHandler m_lpnight.CheckCellEnabled, AddressOf SetEnableValues

        Dim m_PihPName As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(10)
        Dim m_firstPName As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(11)
        Dim m_firstpid As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(12)
        Dim m_secondPName As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(13)
        Dim m_secondPID As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(14)
        Dim m_thirdPName As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(15)
        Dim m_thirdPID As DataGridCellxCellEnable.DataGridEnableTextBoxColumn = New DataGridCellxCellEnable.DataGridEnableTextBoxColumn(16)

        ' All three image columns share the getImage handler for ImageRequested. They get mappings
        ' and headers only in the Results, Yellow and Blue cases, so the other tables never add
        ' them.
        Dim m_water_reactive As ExtendedDataGridImageColumn = New ExtendedDataGridImageColumn
        AddHandler m_water_reactive.ImageRequested, AddressOf getImage
        Dim m_chemical_warfare As ExtendedDataGridImageColumn = New ExtendedDataGridImageColumn
        AddHandler m_chemical_warfare.ImageRequested, AddressOf getImage
        Dim m_pih As ExtendedDataGridImageColumn = New ExtendedDataGridImageColumn
        AddHandler m_pih.ImageRequested, AddressOf getImage
        ' These are plain text columns. Each is given zero width further down, so it stays bound
        ' to the row but does not show.
        Dim m_sentence As New DataGridTextBoxColumn()
        Dim m_yellow_key As New DataGridTextBoxColumn()
        Dim m_fldKey As New DataGridTextBoxColumn()
        Dim m_PIHflag As New DataGridTextBoxColumn()

        ' Column headings follow the language string. Only "english", "francais" and "espanol"
        ' assign them. The Sentence and Yellow Key headings are the same in all three languages,
        ' and the PihP and product-ID headings are left empty.
        Select Case main.Language
            Case "english"
                m_id_heading = "ID No."
                m_guidenumber_heading = "Guide No."
                m_name_of_material_heading = "Name of Material"
                m_PihPName_Heading = ""
                m_PihPID_Heading = ""
                ' The line break splits the English header over two lines. All three product-name
                ' columns share this text.
                m_FirstPName_Heading = "TIH Gas" & vbCrLf & "Produced"
                m_firstPID_Heading = ""
                m_SecondPName_Heading = "TIH Gas" & vbCrLf & "Produced"
                m_SecondPID_Heading = ""
                m_ThirdPName_Heading = "TIH Gas" & vbCrLf & "Produced"
                m_ThirdPID_Heading = ""
                m_water_reactive_heading = "WRM"
                m_chemical_warfare_heading = "CWA"
                m_pih_heading = "TIH"
                m_sentence_heading = "Sentence"
                m_yellow_key_heading = "Yellow Key"
            Case "francais"
                m_id_heading = "NIP"
                m_guidenumber_heading = "Guide"
                m_name_of_material_heading = "Nom de la matière"
                m_PihPName_Heading = ""
                m_PihPID_Heading = ""
                m_FirstPName_Heading = "Gaz toxique (TIH)"
                m_firstPID_Heading = ""
                m_SecondPName_Heading = "Gaz toxique (TIH)"
                m_SecondPID_Heading = ""
                m_ThirdPName_Heading = "Gaz toxique (TIH)"
                m_ThirdPID_Heading = ""
                m_water_reactive_heading = "MRE"
                m_chemical_warfare_heading = "AGC"
                m_pih_heading = "TIH"
                m_sentence_heading = "Sentence"
                m_yellow_key_heading = "Yellow Key"
            Case "espanol"
                m_id_heading = "NIP"
                m_guidenumber_heading = "Guía"
                m_name_of_material_heading = "Nombre del material"
                m_PihPName_Heading = ""
                m_PihPID_Heading = ""
                m_FirstPName_Heading = "Gas Tóxico (RIT)"
                m_firstPID_Heading = ""
                m_SecondPName_Heading = "Gas Tóxico (RIT)"
                m_SecondPID_Heading = ""
                m_ThirdPName_Heading = "Gas Tóxico (RIT)"
                m_ThirdPID_Heading = ""
                m_water_reactive_heading = "MRA"
                m_chemical_warfare_heading = "AQ"
                m_pih_heading = "RIT"
                m_sentence_heading = "Sentence"
                m_yellow_key_heading = "Yellow Key"
        End Select


        ' These id, guide number and material-name settings are defaults. The table switch below
        ' can override them, so they must be set first or the overrides would be lost.
        With m_id
            .MappingName = "id"
            .HeaderText = m_id_heading
            .Width = 45
            .Alignment = HorizontalAlignment.Center
            .NullText = ""
            ' This is a three-section numeric format: positive, negative, zero. A positive id such
            ' as 1017 shows as "1017", while zero or a negative value shows an empty cell. It only
            ' applies when the bound value is numeric.
            .Format = "#;'';''"
        End With

        With m_guidenumber
            .MappingName = "guidenumber"
            .HeaderText = m_guidenumber_heading
            .Width = 65
            ' Guide number is centred through its editing TextBox rather than through the column's
            ' Alignment. The Chemical case later sets Alignment to Left.
            .TextBox.TextAlign = HorizontalAlignment.Center
        End With

        With m_name_of_material
            .MappingName = "name_of_material"
            .HeaderText = m_name_of_material_heading
            .Width = 465
            .Alignment = HorizontalAlignment.Left
            .NullText = ""
        End With

        ' The sentence, yellow key, keyfield and PIH columns keep their bound values at zero
        ' width. Each is added only in the tables that list it below.
        With m_sentence
            .MappingName = "sentences"
            .HeaderText = m_sentence_heading
            .Width = 0
            .NullText = ""
        End With

        With m_yellow_key
            .MappingName = "yellow_key"
            .HeaderText = m_yellow_key_heading
            .Width = 0
            .NullText = ""
        End With

        With m_fldKey
            .MappingName = "keyfield"
            .HeaderText = "keyfield"
            .Width = 0
            .NullText = ""
        End With

        With m_PIHflag
            .MappingName = "PIH"
            .HeaderText = "PIH"
            .Width = 0
            .NullText = ""
        End With


        ' This sets the widths for each table. For example, TIH narrows id from 45 to 40 and
        ' material name from 465 to 240 to make room for the six small and large isolate/protect
        ' columns, which exist only here.
        Select Case m_table
            Case "TIH"
                With m_id
                    .Width = 40
                End With

                With m_name_of_material
                    .Width = 240
                End With

                With m_spiso
                    .MappingName = "SP_Isolate"
                    .Width = 80
                End With

                With m_spday
                    .MappingName = "SP_Protect_Day"
                    .Width = 70
                End With

                With m_spnight
                    .MappingName = "SP_Protect_Night"
                    .Width = 74
                End With

                With m_lpiso
                    .MappingName = "LP_Isolate"
                    .Width = 80
                End With

                With m_lpday
                    .MappingName = "LP_Protect_Day"
                    .Width = 70
                End With

                With m_lpnight
                    .MappingName = "LP_Protect_Night"
                    .Width = 72
                End With
            ' The Water table shows up to three product names at widths 147, 128 and 128. The
            ' matching ids are bound at zero width, so they travel with the row without showing.
            Case "Water"
                With m_guidenumber
                    .Width = 62
                End With

                With m_name_of_material
                    .Width = 289
                End With

                With m_firstPName
                    .MappingName = "First_name_search"
                    .HeaderText = m_FirstPName_Heading
                    .Width = 147
                    .NullText = ""
                End With

                With m_firstpid
                    .MappingName = "First_id"
                    .HeaderText = m_firstPID_Heading
                    .Width = 0
                    .NullText = ""
                End With

                With m_secondPName
                    .MappingName = "Second_name_search"
                    .HeaderText = m_SecondPName_Heading
                    .Width = 128
                    .NullText = ""
                End With

                With m_secondPID
                    .MappingName = "Second_id"
                    .HeaderText = m_SecondPID_Heading
                    .Width = 0
                    .NullText = ""
                End With

                With m_thirdPName
                    .MappingName = "Third_name_search"
                    .HeaderText = m_ThirdPName_Heading
                    .Width = 128
                    .NullText = ""
                End With

                With m_thirdPID
                    .MappingName = "Third_id"
                    .HeaderText = m_ThirdPID_Heading
                    .Width = 0
                    .NullText = ""
                End With
            ' Results narrows material name to 431, against 576 for Yellow and Blue. The WRM, CWA
            ' and TIH icon columns (42 + 38 + 32) fit beside it. DrawText False and ImageHeight 23
            ' make these columns show an image only.
            Case "Results"
                With m_name_of_material
                    .Width = 431
                End With

                With m_water_reactive
                    .MappingName = "Water_Reactive"
                    .HeaderText = m_water_reactive_heading
                    .Width = 42
                    .NullText = ""
                    .DrawText = False
                    .ImageHeight = 23
                End With

                With m_chemical_warfare
                    .MappingName = "Chemical_Warfare"
                    .HeaderText = m_chemical_warfare_heading
                    .Width = 38
                    .NullText = ""
                    .DrawText = False
                    .ImageHeight = 23
                End With

                With m_pih
                    .MappingName = "pih"
                    .HeaderText = m_pih_heading
                    .Width = 32
                    .NullText = ""
                    .DrawText = False
                    .ImageHeight = 23
                End With
            ' Yellow and Blue share the same widths and image columns. They differ only in column
            ' order, which is set in the next switch.
            Case "Yellow", "Blue"
                With m_name_of_material
                    .Width = 576
                End With

                With m_water_reactive
                    .MappingName = "Water_Reactive"
                    .HeaderText = m_water_reactive_heading
                    .Width = 42
                    .NullText = ""
                    .DrawText = False
                    .ImageHeight = 23
                End With

                With m_chemical_warfare
                    .MappingName = "Chemical_Warfare"
                    .HeaderText = m_chemical_warfare_heading
                    .Width = 38
                    .NullText = ""
                    .DrawText = False
                    .ImageHeight = 23
                End With

                With m_pih
                    .MappingName = "pih"
                    .HeaderText = m_pih_heading
                    .Width = 32
                    .NullText = ""
                    .DrawText = False
                    .ImageHeight = 23
                End With
            ' The Chemical table widens its three visible columns and left-aligns them all,
            ' including id, which otherwise defaults to centred.
            Case "Chemical"
                With m_name_of_material
                    .Width = 600
                    .Alignment = HorizontalAlignment.Left
                End With

                With m_id
                    .Width = 80
                    .Alignment = HorizontalAlignment.Left
                End With

                With m_guidenumber
                    .Width = 100
                    .Alignment = HorizontalAlignment.Left
                End With
        End Select

        ' Sorting is off and row headers are hidden for every table. The only exception is the
        ' Chemical case below, which turns sorting back on.
        m_tableStyle.AllowSorting = False
        m_tableStyle.RowHeadersVisible = False
        ' The order of Add calls here sets the left-to-right column order. An m_table value
        ' matched by none of these cases leaves the style with no column styles.
        Select Case m_table
            ' The Yellow table leads with ID number, while Blue leads with material name. Both end
            ' with the hidden sentence and yellow key columns.
            Case "Yellow"
                With m_tableStyle.GridColumnStyles
                    .Add(m_id)
                    .Add(m_guidenumber)
                    .Add(m_name_of_material)
                    .Add(m_water_reactive)
                    .Add(m_chemical_warfare)
                    .Add(m_pih)
                    .Add(m_sentence)
                    .Add(m_yellow_key)
                End With
            Case "Blue"
                With m_tableStyle.GridColumnStyles
                    .Add(m_name_of_material)
                    .Add(m_guidenumber)
                    .Add(m_id)
                    .Add(m_water_reactive)
                    .Add(m_chemical_warfare)
                    .Add(m_pih)
                    .Add(m_sentence)
                    .Add(m_yellow_key)
                End With
            Case "Chemical"
                With m_tableStyle.GridColumnStyles
                    .Add(m_name_of_material)
                    .Add(m_guidenumber)
                    .Add(m_id)
                    .Add(m_fldKey)
                    .Add(m_sentence)
                End With
                m_tableStyle.AllowSorting = True
            ' Water is the only table that adds keyfield, PIH flag and the product name/id pairs.
            ' Each hidden id sits just after the name it belongs with.
            Case "Water"
                With m_tableStyle.GridColumnStyles
                    .Add(m_id)
                    .Add(m_guidenumber)
                    .Add(m_name_of_material)
                    .Add(m_fldKey)
                    .Add(m_PIHflag)
                    .Add(m_PihPro)
                    .Add(m_firstPName)
                    .Add(m_firstpid)
                    .Add(m_secondPName)
                    .Add(m_secondPID)
                    .Add(m_thirdPName)
                    .Add(m_thirdPID)
                    .Add(m_sentence)
                End With
            Case "TIH"
                ' The TIH query has no guide number or PIH column: styles bound to nothing would
                ' make Mono's grid drop the last distance column, so they are not added.
                With m_tableStyle.GridColumnStyles
                    .Add(m_id)
                    .Add(m_name_of_material)
                    .Add(m_spiso)
                    .Add(m_spday)
                    .Add(m_spnight)
                    .Add(m_lpiso)
                    .Add(m_lpday)
                    .Add(m_lpnight)
                    .Add(m_sentence)
                End With

            Case "Results"
                ' The radio button is read when the style is built. If rdaYellow changes
                ' afterwards, Results keeps its old column order until formatGrid is called again
                ' for it. Checked gives the ID-first order, and unchecked gives the name-first
                ' order.
                If rdaYellow.Checked Then
                    With m_tableStyle.GridColumnStyles
                        .Add(m_id)
                        .Add(m_guidenumber)
                        .Add(m_name_of_material)
                        .Add(m_water_reactive)
                        .Add(m_chemical_warfare)
                        .Add(m_pih)
                        .Add(m_PihPro)
                        .Add(m_sentence)
                        .Add(m_yellow_key)
                    End With
                Else
                    With m_tableStyle.GridColumnStyles
                        .Add(m_name_of_material)
                        .Add(m_guidenumber)
                        .Add(m_id)
                        .Add(m_water_reactive)
                        .Add(m_chemical_warfare)
                        .Add(m_pih)
                        .Add(m_PihPro)
                        .Add(m_sentence)
                        .Add(m_yellow_key)
                    End With

                End If
        End Select

        ' Selected rows show black on light gray for every table.
        m_tableStyle.SelectionForeColor = Color.Black
        m_tableStyle.SelectionBackColor = Color.LightGray
        ' Clearing first leaves exactly one style on the grid. Adding a second style with the same
        ' MappingName would throw, so repeated calls (for example after a language change) depend
        ' on this Clear.
        m_datagrid.TableStyles.Clear()

        m_datagrid.TableStyles.Add(m_tableStyle)

    End Sub

#End Region


#Region "Set Font"
    ''' <summary>
    ''' Applies the Arial m_fontsize font to the guide text box, all six grids and both tree views.
    ''' Each control gets its own new Font instance.
    ''' </summary>
    Private Sub setFont()

        ' The guide box keeps its current font until it holds more text than five line breaks plus
        ' the language's title word. The limits are 10 + 6 = 16 characters for "GUIDES", 22 for
        ' "PAGES GUIDES" and 15 for "GUIAS". Any other language value leaves the guide box
        ' untouched.
        Select Case main.Language
            Case "english"
                If rtbGuide.TextLength > Len(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "GUIDES") Then
                    rtbGuide.Font = New Font("Arial", m_fontsize)
                    ' After the font is replaced, the box is redrawn with the new size.
                    rtbGuide.Refresh()
                End If
            Case "francais"
                If rtbGuide.TextLength > Len(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "PAGES GUIDES") Then
                    rtbGuide.Font = New Font("Arial", m_fontsize)
                    rtbGuide.Refresh()
                End If
            Case "espanol"
                If rtbGuide.TextLength > Len(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "GUIAS") Then
                    rtbGuide.Font = New Font("Arial", m_fontsize)
                    rtbGuide.Refresh()
                End If
        End Select


        ' The grids and tree views are updated whatever the language and however much text is in
        ' the guide box.
        dgResults.Font = New Font("Arial", m_fontsize)
        dgYellow.Font = New Font("Arial", m_fontsize)
        dgBlue.Font = New Font("Arial", m_fontsize)
        dgWater.Font = New Font("Arial", m_fontsize)
        dgChemical.Font = New Font("Arial", m_fontsize)
        dgTIH.Font = New Font("Arial", m_fontsize)
        trvIndex.Font = New Font("Arial", m_fontsize)
        tvHistory.Font = New Font("Arial", m_fontsize)

    End Sub
#End Region

#Region "Set Menu"
    ''' <summary>
    ''' Shows or enables the print, page setup and print preview menu items and the print toolbar
    ''' button together. A hidden command is always disabled too. For example, setMenu(True, False)
    ''' hides and disables all four, while setMenu(False) keeps them visible but greyed out.
    ''' </summary>
    Private Sub setMenu(ByVal m_enabled As Boolean, Optional ByVal m_visible As Boolean = True)
        If m_visible = False Then m_enabled = False
        mnuPrint.Enabled = m_enabled
        mnuPrint.Visible = m_visible
        mnuPageSetup.Enabled = m_enabled
        mnuPageSetup.Visible = m_visible
        mnuPrintPreview.Enabled = m_enabled
        mnuPrintPreview.Visible = m_visible
        tlbtnPrint.Enabled = m_enabled
        tlbtnPrint.Visible = m_visible
    End Sub
#End Region


#Region "Setup App"

    ''' <summary>
    ''' Saves the language choice into the application element of ERGO2004.xml. The file is loaded
    ''' fresh on every call and the whole document is saved back.
    ''' </summary>
    Private Sub WriteLanguage(ByVal m_newLanguage As String)
        Try
            Dim m_xml As New System.Xml.XmlDocument
            ' Setting the resolver to Nothing stops the load from fetching external DTDs or
            ' entities that the file refers to.
            m_xml.XmlResolver = Nothing
            ' The path is relative, so it is resolved against the process's current working
            ' directory, not the executable's folder.
            m_xml.Load("ERGO2004.xml")
            Dim m_oNode As System.Xml.XmlNode
            ' This is an absolute XPath from the document root. If there is no language element,
            ' the result is Nothing, and setting InnerText raises an exception that the Catch
            ' below handles.
            m_oNode = m_xml.DocumentElement.SelectSingleNode("/application/language")
            m_oNode.InnerText = m_newLanguage
            m_xml.Save("ERGO2004.xml")
        Catch ex As Exception
            ' Any failure, such as a missing file, malformed XML, an absent node or a write denied
            ' on save, is shown to the user as a message and not rethrown. If the load or lookup
            ' fails, the file is left as it was.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same load, update and save sequence as WriteLanguage, aimed at the unit element. Because
    ''' each call reloads the file, calling both methods in turn keeps both changes.
    ''' </summary>
    Private Sub WriteUnits(ByVal m_newUnits As String)
        Try
            Dim m_xml As New System.Xml.XmlDocument
            m_xml.XmlResolver = Nothing
            m_xml.Load("ERGO2004.xml")
            Dim m_oNode As System.Xml.XmlNode
            m_oNode = m_xml.DocumentElement.SelectSingleNode("/application/unit")
            m_oNode.InnerText = m_newUnits
            m_xml.Save("ERGO2004.xml")
        Catch ex As Exception
            ' Failures here are also shown as a message only. The caller cannot tell whether the
            ' unit choice was saved.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


#End Region


End Class
