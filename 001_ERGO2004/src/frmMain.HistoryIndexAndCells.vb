Imports System.Drawing.Printing
Imports TDGData

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Misc Form Functions"
    ''' <summary>
    ''' Rebuilds the history tree for the current language. It adds a localized root, then reads
    ''' history rows with the highest key first. For each row it looks up the material name in that
    ''' language's yellow table and adds a node labelled with name, ID number and guide number. The
    ''' node gets an icon from its flags and a Tag encoding those flags. Any failure shows a message
    ''' box, stops the loop, and keeps the nodes already added.
    ''' </summary>
    Public Sub loadHistory()
        Dim dr As DataRow
        Dim ds As DataSet
        Dim first As Boolean = True
        Dim firstnode As TreeNode
        ' Only elements 1 and 2 are used: the localized "ID" and "Guide" labels. Both start with a
        ' space so they sit apart from the brace and semicolon in node text.
        Dim nodeLabels(2) As String
        Dim tmpwater As String
        Dim dg As DangerousGood
        Dim i As Integer, yellowRow As DataRow
        Dim tn As TreeNode
        Dim gases As ArrayList
        Dim dsYellow As DataSet

        tvHistory.Nodes.Clear()
        ' The language is lowercased here and compared against "english", "espanol" and
        ' "francais". A value outside these three leaves firstnode unassigned, and the next
        ' statements that use it would fail.
        Dim strLang As String = getLanguage(False, False).ToLower

        tvHistory.ImageList = ImageList1
        tvHistory.ItemHeight = 25

        Select Case strLang
            ' Add a history root message
            Case "english"
                nodeLabels(1) = " ID No.: "
                nodeLabels(2) = " Guide No.: "

                firstnode = tvHistory.Nodes.Add("History")
                firstnode.Tag = "All"
            Case "espanol"
                nodeLabels(1) = " Numero de Identificación: "
                nodeLabels(2) = " Guia: "

                firstnode = tvHistory.Nodes.Add("Historial")
                firstnode.Tag = "All"
            Case "francais"
                nodeLabels(1) = " NIP: "
                nodeLabels(2) = " Guide: "

                firstnode = tvHistory.Nodes.Add("Historique")
                firstnode.Tag = "All"
        End Select

        ' Default to First Node Added
        If first = True Then
            tn = firstnode
            first = False
        End If

        firstnode.ImageIndex = 0
        firstnode.SelectedImageIndex = 0

        Try
            ' The language string is concatenated straight into the SQL. Ordering by key
            ' descending puts the highest key at the top of the tree.
            ds = m_TDGData.GetDataSet("select * from history where material_language='" & strLang & "' order by key desc", "History")
            ' With no history rows the tree is disabled but still shows the localized root node.
            If (ds.Tables("History").Rows.Count = 0) Then
                tvHistory.Enabled = False
            Else
                tvHistory.Enabled = True
            End If

            For Each dr In ds.Tables("History").Rows
                Dim tmpstr As String = ""

                Select Case strLang
                    Case "english"
                        ' Each language has its own yellow table. All three are loaded under the
                        ' table name "Yellow" so the code below reads them the same way.
                        dsYellow = m_TDGData.GetDataSet("select * from yellow where keyfield=" & dr.Item("material_key"), "Yellow")
                    Case "francais"
                        dsYellow = m_TDGData.GetDataSet("select * from jaune where keyfield=" & dr.Item("material_key"), "Yellow")
                    Case "espanol"
                        dsYellow = m_TDGData.GetDataSet("select * from amarillo where keyfield=" & dr.Item("material_key"), "Yellow")
                End Select
                ' Only the first matching yellow row is used. If material_key has no match,
                ' Rows(0) throws, the Catch shows the message, and later history rows are not
                ' added.
                yellowRow = dsYellow.Tables("Yellow").Rows(0)

                ' Example: name X, id_num 1234 and guide_num 125 in English give "X { ID No.:
                ' 1234; Guide No.: 125 }".
                Dim t As TreeNode = firstnode.Nodes.Add(CStr(yellowRow("name_of_material")) & " {" & nodeLabels(1) & _
                                                                CStr(dr.Item("id_num")) & ";" & nodeLabels(2) & _
                                                                dr.Item("guide_num") & " }")
                t.ImageIndex = 0
                t.SelectedImageIndex = 0

                ' The icon checks run toxic, then water, then chemical, and each overwrites the
                ' previous one. A row flagged toxic, water and chemical ends with index 11.
                If dr.Item("toxic") IsNot DBNull.Value Then
                    If dr.Item("toxic") = "Y" Then
                        t.ImageIndex = 10
                        t.SelectedImageIndex = 10
                    End If
                End If

                ' A null water flag skips both the water icon and the produced-gas children.
                If dr.Item("water") IsNot DBNull.Value Then
                    tmpwater = CStr(dr.Item("water"))

                    Select Case tmpwater
                        Case "Y"
                            t.ImageIndex = 9
                            t.SelectedImageIndex = 9

                            ' Gas children are added only when water is "Y" and spilled is "Y".
                            ' Spilled values "N" and "P" keep the water icon but add no children.
                            If dr.Item("spilled") IsNot DBNull.Value Then
                                If dr.Item("spilled") = "Y" Then
                                    ' gasesProduced returns an ArrayList of DangerousGood objects
                                    ' for this ID and name. Each one becomes a child node with the
                                    ' toxic icon and an ID label, but no guide label.
                                    gases = gasesProduced(dr.Item("id_num"), yellowRow("name_of_material"))
                                    For i = 0 To gases.Count - 1
                                        dg = CType(gases(i), DangerousGood)
                                        Dim sn As TreeNode = t.Nodes.Add(dg.MaterialName & " {" & nodeLabels(1) & dg.IDNumber & " }")
                                        sn.ImageIndex = 10
                                        sn.SelectedImageIndex = 10
                                    Next
                                End If
                            End If
                    End Select

                End If

                If dr.Item("chemical") IsNot DBNull.Value Then
                    If dr.Item("chemical") = "Y" Then
                        t.ImageIndex = 11
                        t.SelectedImageIndex = 11
                    End If
                End If

                ' The Tag is built as key, water, chemical, toxic, spilled, separated by spaces.
                ' Example: key 42, water "Y", chemical null, toxic "Y", spilled "P" gives "42 Y N
                ' Y P".
                If dr.Item("material_key") IsNot DBNull.Value Then tmpstr += CStr(dr.Item("material_key"))

                ' Water is normalized, so any non-null value other than "Y" is written as N.
                ' Chemical and toxic below are copied as stored whenever they are not null.
                If dr.Item("water") IsNot DBNull.Value Then
                    If dr.Item("water") = "Y" Then : tmpstr += " Y"
                    Else : tmpstr += " N"
                    End If
                Else
                    tmpstr += " N"
                End If

                If dr.Item("chemical") IsNot DBNull.Value Then : tmpstr += " " & CStr(dr.Item("chemical"))
                Else : tmpstr += " N"
                End If
                If dr.Item("toxic") IsNot DBNull.Value Then : tmpstr += " " & CStr(dr.Item("toxic"))
                Else : tmpstr += " N"
                End If

                ' Only Y, N or P is appended. A null or other spilled value leaves the Tag with
                ' four fields instead of five.
                If dr.Item("spilled") IsNot DBNull.Value Then
                    Select Case dr.Item("spilled")

                        Case "Y" : tmpstr += " Y"
                        Case "N" : tmpstr += " N"
                        Case "P" : tmpstr += " P"
                    End Select
                End If


                t.Tag = tmpstr
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ERGO Error")
        End Try
        ' Selecting the root and then clearing the selection leaves the rebuilt, fully expanded
        ' tree with no node selected.
        tvHistory.ExpandAll()
        tvHistory.SelectedNode = tn
        tvHistory.SelectedNode = Nothing
    End Sub
    ''' <summary>
    ''' Builds the three-root section index (Resources, Identification, Actions) in the current
    ''' language. The same numeric Tags are used in all three languages, so loadPage needs no
    ''' language check. An unmatched language leaves the tree empty.
    ''' </summary>
    Private Sub loadIndex()
        Dim tmplang As String = getLanguage(False, True)

        trvIndex.Nodes.Clear()
        Dim root, child, subchild As TreeNode

        Select Case tmplang.ToLower
            Case "english"
                With trvIndex.Nodes
                    .Add("Resources")
                    .Add("Identification")
                    .Add("Actions")

                    ' Roots are fetched by position, so they must be added in the order Resources,
                    ' Identification, Actions. Tag -1 marks a root, which matches no loadPage
                    ' case.
                    root = .Item(0)
                    root.Tag = -1

                    child = root.Nodes.Add("ERG2004 User's Guide")
                    child.Tag = 1
                    child = root.Nodes.Add("Emergency Response Telephone Numbers")
                    child.Tag = 2
                    child = root.Nodes.Add("Protective Clothing")
                    child.Tag = 3
                    child = root.Nodes.Add("Criminal/Terrorist Use of Chemical/Biological/Radiological Agents")
                    child.Tag = 4
                    child = root.Nodes.Add("Glossary")
                    child.Tag = 5
                    child = root.Nodes.Add("Background on the TIIPAD")
                    child.Tag = 6
                    child = root.Nodes.Add("Publication Data")
                    child.Tag = 7

                    root = .Item(1)
                    root.Tag = -1

                    child = root.Nodes.Add("How to Use the Guidebook During an Incident Involving Dangerous Goods")
                    child.Tag = 8
                    child = root.Nodes.Add("Hazard Classification System")
                    child.Tag = 9
                    child = root.Nodes.Add("Shipping Documents (Papers)")
                    child.Tag = 10
                    child = root.Nodes.Add("Rail Car Identification Chart")
                    child.Tag = 11
                    child = root.Nodes.Add("Road Trailer Identification Chart")
                    child.Tag = 12
                    child = root.Nodes.Add("Hazard Identification Codes Displayed on some Intermodal Containers")
                    child.Tag = 13
                    child = root.Nodes.Add("Table of Placards and Initial Response Guide to Use On-scene")
                    child.Tag = 14

                    ' Introduction (15) is nested under the placard table node (14) because child
                    ' still refers to that node here. Adding another child first would re-parent
                    ' it.
                    subchild = child.Nodes.Add("Introduction")
                    subchild.Tag = 15

                    child = root.Nodes.Add("ID Number Index")
                    child.Tag = 16
                    child = root.Nodes.Add("Name of Material Index")
                    child.Tag = 17
                    child = root.Nodes.Add("Table of Water-Reactive Materials Which Produce Toxic Gases")
                    child.Tag = 18

                    root = .Item(2)
                    root.Tag = -1

                    child = root.Nodes.Add("Safety Precautions")
                    child.Tag = 19

                    child = root.Nodes.Add("Protective Actions")
                    child.Tag = 20
                    child = root.Nodes.Add("Protective Action Decision Factors to Consider")
                    child.Tag = 21
                    child = root.Nodes.Add("Who to Call for Assistance")
                    child.Tag = 22
                    child = root.Nodes.Add("Fire and Spill Control")
                    child.Tag = 23
                    child = root.Nodes.Add("Guide Number Index")
                    child.Tag = 24

                    ' TIIPAD (25) is the only node in this root with children: Introduction (26)
                    ' and How to Use (27).
                    child = root.Nodes.Add("Table of Initial Isolation and Protective Action Distances (TIIPAD)")
                    child.Tag = 25

                    subchild = child.Nodes.Add("Introduction")
                    subchild.Tag = 26
                    subchild = child.Nodes.Add("How to Use the TIIPAD")
                    subchild.Tag = 27
                End With
            ' Same structure and Tags as the English tree, with French labels.
            Case "francais"
                With trvIndex.Nodes
                    .Add("Ressources")
                    .Add("Identification")
                    .Add("Actions")

                    root = .Item(0)
                    root.Tag = -1

                    child = root.Nodes.Add("GMU2004 Guide de l'utilisateur")
                    child.Tag = 1
                    child = root.Nodes.Add("Organismes d'intervention d'urgence")
                    child.Tag = 2
                    child = root.Nodes.Add("Vêtements de protection")
                    child.Tag = 3
                    child = root.Nodes.Add("Usage à but criminel ou terroriste des agents chimiques / biologiques / radiologiques")
                    child.Tag = 4
                    child = root.Nodes.Add("Glossaire")
                    child.Tag = 5
                    child = root.Nodes.Add("Renseignement généraux concernant le TDIIAP")
                    child.Tag = 6
                    child = root.Nodes.Add("Données concernant la publication")
                    child.Tag = 7

                    root = .Item(1)
                    root.Tag = -1

                    child = root.Nodes.Add("Comment utiliser ce guide lors d'un incident mettant en cause des marchandises dangeureuses")
                    child.Tag = 8
                    child = root.Nodes.Add("Système de classification des risques")
                    child.Tag = 9
                    child = root.Nodes.Add("Documents d'expédition")
                    child.Tag = 10
                    child = root.Nodes.Add("Tableau d'identification des wagons")
                    child.Tag = 11
                    child = root.Nodes.Add("Tableau d'identification des remorques")
                    child.Tag = 12
                    child = root.Nodes.Add("Codes d'identification du danger indiqués sur certains conteneurs intermodaux")
                    child.Tag = 13
                    child = root.Nodes.Add("Tableau des plaques et guides d'intervention à utiliser sur place")
                    child.Tag = 14

                    subchild = child.Nodes.Add("Introduction")
                    subchild.Tag = 15

                    child = root.Nodes.Add("Index des numéros d'identification")
                    child.Tag = 16
                    child = root.Nodes.Add("Index des noms des matières")
                    child.Tag = 17
                    child = root.Nodes.Add("Liste des matières dangereuses réagissant à l'eau")
                    child.Tag = 18

                    root = .Item(2)
                    root.Tag = -1

                    child = root.Nodes.Add("Précautions en matière de sécurité")
                    child.Tag = 19

                    child = root.Nodes.Add("Activités et mesures de protection")
                    child.Tag = 20
                    child = root.Nodes.Add("Facteurs influençant le choix des activités de protection")
                    child.Tag = 21
                    child = root.Nodes.Add("Qui contacter pour assistance supplémentaire")
                    child.Tag = 22
                    child = root.Nodes.Add("Contrôle des incendies et des déversements")
                    child.Tag = 23
                    child = root.Nodes.Add("Index des pages guides")
                    child.Tag = 24

                    child = root.Nodes.Add("Tableau des distances d'isolation initiales et d'activités de protection (TDIIAP)")
                    child.Tag = 25

                    subchild = child.Nodes.Add("Introduction")
                    subchild.Tag = 26
                    subchild = child.Nodes.Add("Mode d'emploi du TDIIAP")
                    subchild.Tag = 27
                End With
            ' Same structure and Tags as the English tree, with Spanish labels.
            Case "espanol"
                With trvIndex.Nodes
                    .Add("Recursos")
                    .Add("Identificación")
                    .Add("Acciones")

                    root = .Item(0)
                    root.Tag = -1

                    child = root.Nodes.Add("Guía del usario GRE2004")
                    child.Tag = 1
                    child = root.Nodes.Add("Números de teléfono de respuesta de emergencia")
                    child.Tag = 2
                    child = root.Nodes.Add("Ropa de protección personal")
                    child.Tag = 3
                    child = root.Nodes.Add("Uso terrorista/criminal de agentes químicos/biológicos/radiológicos")
                    child.Tag = 4
                    child = root.Nodes.Add("Glosario")
                    child.Tag = 5
                    child = root.Nodes.Add("Información acerca de la TDAIAP")
                    child.Tag = 6
                    child = root.Nodes.Add("Datos de publicación")
                    child.Tag = 7

                    root = .Item(1)
                    root.Tag = -1

                    child = root.Nodes.Add("Como usar esta guía durante un incidente que involucra materiales peligrosos")
                    child.Tag = 8
                    child = root.Nodes.Add("Sistema de clasificación de riesgo")
                    child.Tag = 9
                    child = root.Nodes.Add("Documentos de embarque")
                    child.Tag = 10
                    child = root.Nodes.Add("Tabla de identificación para carros de ferrocarril")
                    child.Tag = 11
                    child = root.Nodes.Add("Tabla de identificación para remolques")
                    child.Tag = 12
                    child = root.Nodes.Add("Códigos de identificación de riesgos en contenedores intermodales")
                    child.Tag = 13
                    child = root.Nodes.Add("Tabla de Carteles y Guía de Respuesta Inicial para usarse en el lugar")
                    child.Tag = 14

                    subchild = child.Nodes.Add("Introducción")
                    subchild.Tag = 15

                    child = root.Nodes.Add("Indice del Número de Identificación")
                    child.Tag = 16
                    child = root.Nodes.Add("Indice del Nombre del material")
                    child.Tag = 17
                    child = root.Nodes.Add("Lista de Materiales Reactivos con el Agua que producen gases tóxicos")
                    child.Tag = 18

                    root = .Item(2)
                    root.Tag = -1

                    child = root.Nodes.Add("Precauciones de seguridad")
                    child.Tag = 19

                    child = root.Nodes.Add("Acciones de Protección")
                    child.Tag = 20
                    child = root.Nodes.Add("Factores a considerar en la decisión de acciones de protección")
                    child.Tag = 21
                    child = root.Nodes.Add("A quien llamar por ayuda")
                    child.Tag = 22
                    child = root.Nodes.Add("Control de incendios y derrames")
                    child.Tag = 23
                    child = root.Nodes.Add("Indice del número de Guía")
                    child.Tag = 24

                    child = root.Nodes.Add("Tabla de Distancias de Aislamiento Inicial y Accion Protectora (TDAIAP)")
                    child.Tag = 25

                    subchild = child.Nodes.Add("Introducción")
                    subchild.Tag = 26
                    subchild = child.Nodes.Add("Cómo usar la TDAIAP")
                    subchild.Tag = 27
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Maps an index section number to what is shown, in one of three ways. Most numbers load an
    ''' RTF file from StartupPath\&lt;language&gt;\ into rtbWhite. Numbers 11, 12 and 14 open a
    ''' chart panel with the page thumbnails and a blank enlarged image. Numbers 16, 17, 18, 24 and
    ''' 25 switch TabControl1 to a tab (2, 3, 6, 4 and 5 respectively).
    ''' </summary>
    Private Sub loadPage(ByVal m_index As Integer)
        ' The language is used unchanged as a folder name. Example: index 19 loads StartupPath &
        ' "\" & tmplang & "\safety.rtf".
        Dim tmplang As String = getLanguage(False, True)

        Select Case m_index
            Case 1
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\user.rtf")
                StatusBarControl("White Pages", "")
            Case 2
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\emergency.rtf")
                StatusBarControl("White Pages", "")
            Case 3
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\clothing.rtf")
                StatusBarControl("White Pages", "")
            Case 4
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\criminal.rtf")
                StatusBarControl("White Pages", "")
            Case 5
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\glossary.rtf")
                StatusBarControl("White Pages", "")
            Case 6
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\background.rtf")
                StatusBarControl("White Pages", "")
            Case 7
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\publication.rtf")
                StatusBarControl("White Pages", "")
            Case 8
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\guidebook.rtf")
                StatusBarControl("White Pages", "")
            Case 9
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\hazard.rtf")
                StatusBarControl("White Pages", "")
            Case 10
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\shipping.rtf")
                StatusBarControl("White Pages", "")
            Case 11
                picPage1.Visible = True
                picPage2.Visible = True
                picPage3.Visible = True
                picPage4.Visible = True
                pnlRail.Visible = True
                picLarge.Visible = True

                ' The enlarged image starts blank and borderless. DisplayImage later gives it a
                ' picture and a Fixed3D border.
                picLarge.Image = Nothing
                picLarge.BorderStyle = BorderStyle.None

                pnlRail.BringToFront()
                ' The index tree is hidden so the chart panel can take its place.
                trvIndex.Visible = False
                StatusBarControl("Placard", "")

                setMenu(False, True)
            Case 12
                picPage1.Visible = True
                picPage2.Visible = True
                picPage3.Visible = True
                picPage4.Visible = True
                pnlRoad.Visible = True
                picLarge.Visible = True

                picLarge.Image = Nothing
                picLarge.BorderStyle = BorderStyle.None

                pnlRoad.BringToFront()
                trvIndex.Visible = False
                StatusBarControl("Placard", "")

                setMenu(False, True)
            Case 13
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\intermodal.rtf")
                StatusBarControl("White Pages", "")
            Case 14
                picPage1.Visible = True
                picPage2.Visible = True
                picPage3.Visible = True
                picPage4.Visible = True
                pnlPlacards.Visible = True
                picLarge.Visible = True

                picLarge.Image = Nothing
                picLarge.BorderStyle = BorderStyle.None

                pnlPlacards.BringToFront()
                trvIndex.Visible = False
                StatusBarControl("Placard", "")

                setMenu(False, True)
            Case 15
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\intro_placard.rtf")
                StatusBarControl("White Pages", "")
            ' Sections 16, 17, 18, 24 and 25 only change tabs. They load no file and change
            ' neither the menu nor the status bar here.
            Case 16 : TabControl1.SelectedIndex = 2
            Case 17 : TabControl1.SelectedIndex = 3
            Case 18 : TabControl1.SelectedIndex = 6
            Case 19
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\safety.rtf")
                StatusBarControl("White Pages", "")
            Case 20
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\protective.rtf")
                StatusBarControl("White Pages", "")
            Case 21
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\factors.rtf")
                StatusBarControl("White Pages", "")
            Case 22
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\assistance.rtf")
                StatusBarControl("White Pages", "")
            Case 23
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\control.rtf")
                StatusBarControl("White Pages", "")
            Case 24 : TabControl1.SelectedIndex = 4
            Case 25 : TabControl1.SelectedIndex = 5
            Case 26
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\intro_tiipad.rtf")
                StatusBarControl("White Pages", "")
            Case 27
                rtbWhite.LoadFile(Application.StartupPath & "\" & tmplang & "\use_tiipad.rtf")
                StatusBarControl("White Pages", "")
        End Select

        ' A second pass decides whether the RTF view comes forward. Chart and tab cases are left
        ' as the first Select set them.
        Select Case m_index
            ' Deliberately empty, so these cases keep their panel or tab on top.
            Case 11, 12, 14, 16, 17, 18, 24, 25

            ' Also reached for numbers outside 1 to 27, such as a root's -1. In that case rtbWhite
            ' is brought forward with whatever it last held.
            Case Else
                rtbWhite.Visible = True
                rtbWhite.BringToFront()
                rtbWhite.Focus()

                setMenu(True, True)
        End Select

    End Sub
    ''' <summary>
    ''' Decides per row, and for the TIH tab per column, whether a grid cell is disabled and with
    ''' which highlight colour, based on the Tag of the selected tab. A row found in the tab's row
    ''' list is disabled and coloured. Other rows are set enabled. Tabs with unmatched Tags leave
    ''' the event arguments unchanged.
    ''' </summary>
    Public Sub SetEnableValues(ByVal sender As Object, ByVal e As DataGridCellxCellEnable.DataGridEnableEventArgs)

        Select Case TabControl1.SelectedTab.Tag
            Case "Yellow Pages"
                If g_YellowRows.Contains(e.Row) Then
                    e.EnableValue = False 'Disable this row...
                    e.HighLight = "Yellow"
                Else
                    e.EnableValue = True
                End If
            Case "Blue Pages"
                If g_BlueRows.Contains(e.Row) Then
                    e.EnableValue = False 'Disable this row...
                    e.HighLight = "Blue"
                Else
                    e.EnableValue = True
                End If
            Case "Search"
                If g_ResultRows.Contains(e.Row) Then
                    e.EnableValue = False 'Disable this row...

                    ' Search hits take their colour from the radio button, so the hits show in the
                    ' colour of the table that was searched.
                    If rdaBlue.Checked = True Then
                        e.HighLight = "Blue"
                    Else
                        e.HighLight = "Yellow"
                    End If

                Else
                    e.EnableValue = True
                End If

            ' Every cell on this tab is disabled, and no highlight colour is set.
            Case "Chemical Warfare"
                e.EnableValue = False
            ' Only columns 6 and 9 are disabled and shown in silver. Other columns keep whatever
            ' values the event arguments arrived with.
            Case "TIH"
                Select Case e.Column
                    Case 6, 9
                        e.EnableValue = False
                        e.HighLight = "Silver"
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Chooses a hazard icon for a grid cell, ignoring case: "w" gives water.bmp, "1" gives tih.bmp
    ''' and "z" gives chemical.bmp. DBNull and any other value fall through to the end of the
    ''' function and return Nothing, so no icon is drawn.
    ''' </summary>
    Public Function getImage(ByVal sender As Object, ByVal cellValue As Object, ByVal currentRow As Object) As Image
        If cellValue IsNot DBNull.Value Then
            If CType(cellValue, String).ToLower = "w" Then
                Return getImages("water.bmp")
            End If
            If CType(cellValue, String).ToLower = "1" Then
                Return getImages("tih.bmp")
            End If
            If CType(cellValue, String).ToLower = "z" Then
                Return getImages("chemical.bmp")
            End If
        End If
    End Function
    ''' <summary>
    ''' Late-bound handler for a chart item. The sender must expose picture and GuideNumber. It
    ''' shows the picture enlarged and, for a positive guide number, selects that guide in lstGuide
    ''' and opens its guide page.
    ''' </summary>
    Public Sub GetGuidePage(ByVal sender As Object, ByVal e As System.EventArgs)
        picLarge.Image = sender.picture
        picLarge.Tag = sender.GuideNumber

        If sender.GuideNumber > 0 Then
            ' The Tag is set before SelectedIndex changes, so it is already in place when the list
            ' raises its selection-change event.
            lstGuide.Tag = "NoUpdate"
            ' The offset assumes the list starts at guide 111, so a guide number from 1 to 110
            ' would give a negative index.
            lstGuide.SelectedIndex = sender.GuideNumber - 111

            GuidePage("", sender.GuideNumber, "", "", False, False, False, "P", False)
        End If
    End Sub
    ''' <summary>
    ''' Late-bound handler that only enlarges the sender's picture and records its guide number in
    ''' picLarge.Tag. Unlike GetGuidePage, it does not change lstGuide or open a guide page.
    ''' </summary>
    Public Sub DisplayImage(ByVal sender As Object, ByVal e As System.EventArgs)
        lblTextLarge.Visible = False
        picLarge.Visible = True
        picLarge.BorderStyle = BorderStyle.Fixed3D

        picLarge.Image = sender.picture
        picLarge.Tag = sender.GuideNumber
    End Sub
#End Region
End Class
