Imports TDGData.DangerousGood
Imports TDGData.TransportBuilding
Imports TDGData.Comparer
Imports TDGData.TIH

Imports ZalveNex

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A left click on the enlarged image opens the guide page whose number is held in
    ''' picLarge.Tag. A right click, or a click with no image loaded, does nothing.
    ''' </summary>
    Private Sub picLarge_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLarge.MouseUp
        If Not picLarge.Image Is Nothing Then
            Select Case e.Button
                Case System.Windows.Forms.MouseButtons.Left
                    ' A Tag of zero or less means the image is not tied to a guide page, so the
                    ' click is ignored.
                    If picLarge.Tag > 0 Then
                        ' The list is tagged NoUpdate just before its selection is moved from
                        ' code. This is the same Tag that loadList clears while refilling the list
                        ' and sets to Update when it is done.
                        lstGuide.Tag = "NoUpdate"
                        ' The list index is the guide number minus the first guide, because
                        ' loadList adds GUIDE 111 through GUIDE 172 in order. For example, a Tag
                        ' of 128 selects index 17.
                        lstGuide.SelectedIndex = CInt(picLarge.Tag) - 111 'The number 111 needs to be changed if the guide page # changes!!!
                        ' Opens the page with an empty key, material name and ID, all three
                        ' Boolean flags off and spilled code P. This argument layout matches
                        ' what the history tree replays.
                        GuidePage("", CInt(picLarge.Tag), "", "", False, False, False, "P", False)
                    End If
                Case System.Windows.Forms.MouseButtons.Right
            End Select


        End If
    End Sub
    ''' <summary>
    ''' Shows the first placard panel. The four chart panels and the large text label share one
    ''' spot, so each picPage handler hides the other three panels and the label before showing its
    ''' own.
    ''' </summary>
    Private Sub picPage1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPage1.Click
        pnlPlacards2.Visible = False
        pnlRail.Visible = False
        pnlRoad.Visible = False
        lblTextLarge.Visible = False

        pnlPlacards.Visible = True
        ' Clearing the enlarged image and its border drops any zoomed view. After this,
        ' picLarge_MouseUp finds no image and ignores clicks until a new one is loaded.
        picLarge.BorderStyle = BorderStyle.None
        picLarge.Image = Nothing
        ' Raises the panel above the others in z-order, so it is on top even where the controls
        ' overlap.
        pnlPlacards.BringToFront()

    End Sub

    ''' <summary>
    ''' Same pattern as picPage1_Click, but for the second placard panel.
    ''' </summary>
    Private Sub picPage2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPage2.Click
        pnlPlacards.Visible = False
        pnlRail.Visible = False
        pnlRoad.Visible = False
        lblTextLarge.Visible = False

        pnlPlacards2.Visible = True
        picLarge.BorderStyle = BorderStyle.None
        picLarge.Image = Nothing
        pnlPlacards2.BringToFront()
    End Sub

    ''' <summary>
    ''' Same pattern as picPage1_Click, but for the rail car panel.
    ''' </summary>
    Private Sub picPage3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPage3.Click
        pnlPlacards.Visible = False
        pnlPlacards2.Visible = False
        pnlRoad.Visible = False
        lblTextLarge.Visible = False

        pnlRail.Visible = True

        picLarge.BorderStyle = BorderStyle.None
        picLarge.Image = Nothing
        pnlRail.BringToFront()
    End Sub

    ''' <summary>
    ''' Same pattern as picPage1_Click, but for the road trailer panel.
    ''' </summary>
    Private Sub picPage4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPage4.Click
        pnlPlacards.Visible = False
        pnlPlacards2.Visible = False
        pnlRail.Visible = False
        lblTextLarge.Visible = False

        pnlRoad.Visible = True

        picLarge.BorderStyle = BorderStyle.None
        picLarge.Image = Nothing
        pnlRoad.BringToFront()
    End Sub


    ''' <summary>
    ''' Sets toolbar tooltips for one of the language keys english, francais or espanol, the same
    ''' keys compared against main.Language elsewhere. Any other value leaves the current tooltips
    ''' as they are.
    ''' </summary>
    Private Sub loadToolbarTip(ByVal m_language As String)
        Select Case m_language
            Case "english"
                tlbtnSearch.ToolTipText = "Search"
                tlbtnPrint.ToolTipText = "Print"
                tlbtnYellow.ToolTipText = "ID Number Index"
                tlbtnBlue.ToolTipText = "Name of Material Index"
                tlbtnGuide.ToolTipText = "Guide Pages"
                tlbtnRoad.ToolTipText = "Road Trailer Identification Chart"
                tlbtnRail.ToolTipText = "Rail Car Identification Chart"
                tlbtnPlacard.ToolTipText = "Table of Placards and Initial Response Guide to Use On-Scene"
                tlbtnWater.ToolTipText = "Water Reactive Materials"
                tlbtnTIH.ToolTipText = "Table of Initial Isolation and Protective Action Distances"
                tlbtnChemical.ToolTipText = "Chemical Warfare Agent Index"

            Case "francais"
                tlbtnSearch.ToolTipText = "Rechercher"
                tlbtnPrint.ToolTipText = "Imprimer"
                tlbtnYellow.ToolTipText = "Index des numéros d'identification"
                tlbtnBlue.ToolTipText = "Index des noms des matières"
                tlbtnGuide.ToolTipText = "Pages Guides"
                tlbtnRoad.ToolTipText = "Tableau d'identification des remorques"
                tlbtnRail.ToolTipText = "Tableau d'identification des wagons"
                tlbtnPlacard.ToolTipText = "Tableau des plaques et guides d'intervention à utiliser sur place"
                tlbtnWater.ToolTipText = "Matières réagissant à l'eau"
                tlbtnTIH.ToolTipText = "Tableau des distances d'isolation initiales et d'activités de protection"
                tlbtnChemical.ToolTipText = "Index des agents de guerre chimique"

            Case "espanol"
                tlbtnSearch.ToolTipText = "Buscar"
                tlbtnPrint.ToolTipText = "Imprimir"
                tlbtnYellow.ToolTipText = "Indice del Número de Identificación"
                tlbtnBlue.ToolTipText = "Indice del Nombre del material"
                tlbtnGuide.ToolTipText = "Páginas de la Guía"
                tlbtnRoad.ToolTipText = "Tabla de identificación para remolques"
                tlbtnRail.ToolTipText = "Tabla de identificación para carros de ferrocarril"
                tlbtnPlacard.ToolTipText = "Tabla de Carteles y Guia de Respuesta Inicial para usarse en el lugar"
                tlbtnWater.ToolTipText = "Materiales Reactivos con el Agua"
                tlbtnTIH.ToolTipText = "Tabla de Distancias de Aislamiento Inicial y Accion Protectora"
                tlbtnChemical.ToolTipText = "Indice de Armas Químicas"
        End Select

    End Sub
    ''' <summary>
    ''' The two overlay pictures for ucTIHgrid exclude each other. Before showing this one, the
    ''' other is hidden and the grid's flag is cleared so the control's state matches what is on
    ''' screen.
    ''' </summary>
    Public Sub IZone_clicked(ByVal m_IZone As Boolean) Handles ucTIHgrid.ShowIZone
        If picZone.Visible = True Then
            picZone.Visible = False
            ucTIHgrid.ZoneVisible = False
        End If
        ' Centres the picture on the form and lifts it 100 pixels. For example, a 1000 by 800 form
        ' with a 400 by 300 picture gives x = 300 and y = 250 - 100 = 150. The divisions produce
        ' Doubles that are converted to Integer for the Point.
        picIzone.Location = New System.Drawing.Point((Me.Width - picIzone.Width) / 2, (Me.Height - picIzone.Height) / 2 - 100)
        picIzone.BringToFront()
        ' Visibility follows the event argument, so this one handler both shows and hides the
        ' overlay.
        picIzone.Visible = m_IZone
    End Sub
    ''' <summary>
    ''' Mirror of IZone_clicked for the other ucTIHgrid overlay: it hides picIzone, clears the
    ''' grid's IZoneVisible flag, then centres and shows or hides picZone.
    ''' </summary>
    Public Sub Zone_clicked(ByVal m_Zone As Boolean) Handles ucTIHgrid.ShowZone
        If picIzone.Visible = True Then
            picIzone.Visible = False
            ucTIHgrid.IZoneVisible = False
        End If
        picZone.Location = New System.Drawing.Point((Me.Width - picZone.Width) / 2, (Me.Height - picZone.Height) / 2 - 100)
        picZone.BringToFront()
        picZone.Visible = m_Zone
    End Sub
    ''' <summary>
    ''' Same pairing as IZone_clicked, but for the ucTIH control on the guide tab, with its own pair
    ''' of pictures picIzone2 and picZone2.
    ''' </summary>
    Public Sub IZone2_clicked(ByVal m_IZone As Boolean) Handles ucTIH.ShowIZone
        If picZone2.Visible = True Then
            picZone2.Visible = False
            ucTIH.ZoneVisible = False
        End If
        picIzone2.Location = New System.Drawing.Point((Me.Width - picIzone2.Width) / 2, (Me.Height - picIzone2.Height) / 2 - 100)
        picIzone2.BringToFront()
        picIzone2.Visible = m_IZone
    End Sub
    ''' <summary>
    ''' Mirror of IZone2_clicked: it hides picIzone2 and clears ucTIH.IZoneVisible before placing
    ''' picZone2.
    ''' </summary>
    Public Sub Zone2_clicked(ByVal m_Zone As Boolean) Handles ucTIH.ShowZone
        If picIzone2.Visible = True Then
            picIzone2.Visible = False
            ucTIH.IZoneVisible = False
        End If
        picZone2.Location = New System.Drawing.Point((Me.Width - picZone2.Width) / 2, (Me.Height - picZone2.Height) / 2 - 100)
        picZone2.BringToFront()
        picZone2.Visible = m_Zone
    End Sub
    ''' <summary>
    ''' Runs when a product gas is picked in ucTIH. It switches ucTIH to that gas with a link back
    ''' to the parent material, refills the table data, hides both overlays, looks up the gas's
    ''' guide number and opens that guide page.
    ''' </summary>
    Public Sub WaterGasSelected(ByVal m_waterGas As DangerousGood, ByVal m_parentDG As DangerousGood, ByVal m_waterProducts As ArrayList) Handles ucTIH.ProductSelected

        Dim m_guideNum As String = ""
        Dim mygasname As String = m_waterGas.MaterialName
        ' Instance is empty for the gas view. WaterParentSelected sets it to water when going back
        ' to the parent material.
        ucTIH.Instance = ""
        ucTIH.UnmodifiedName = m_waterGas.MaterialName
        ucTIH.ShowParent = True
        ' The parent material and its product list are kept on the control, so ucTIH can later
        ' raise ParentSelected with them.
        ucTIH.WaterParent = m_parentDG
        ucTIH.WaterProducts = m_waterProducts
        FillTIH(m_waterGas.IDNumber, main.Units, m_waterGas.MaterialName, False)

        ' Any zone overlay from the previous material is hidden, so it is not left over the new
        ' data.
        If picZone2.Visible = True Then
            picZone2.Visible = False
        End If
        If picIzone2.Visible = True Then
            picIzone2.Visible = False
        End If

        ' Doubles each single quote so the name stays inside the SQL string literal. For example,
        ' d'azote becomes d''azote.
        mygasname = Replace(mygasname, "'", "''")
        ' Each language has its own index table: yellow, jaune or amarillo.
        Select Case main.Language
            Case "english"
                ' The name match is a contains match, with % on both sides, combined with an exact
                ' ID. A stored name that is longer than the gas name still matches.
                m_guideNum = m_TDGData.GetOneField("select Guide_Number from yellow where Name_of_material like '%" & mygasname & "%' and ID=" & m_waterGas.IDNumber)
            Case "francais"
                m_guideNum = m_TDGData.GetOneField("select Guide_Number from jaune where Name_of_material like '%" & mygasname & "%' and ID=" & m_waterGas.IDNumber)
            Case "espanol"
                m_guideNum = m_TDGData.GetOneField("select Guide_Number from amarillo where Name_of_material like '%" & mygasname & "%' and ID=" & m_waterGas.IDNumber)
        End Select

        ' Error is the text GetOneField returns when the lookup fails. In that case the guide tab
        ' is left unchanged.
        If m_guideNum <> "Error" Then
            ' Unlike WaterParentSelected, this passes the toxic flag and the final Boolean as
            ' True, with water reactive off.
            GuidePage("", m_guideNum, m_waterGas.MaterialName, m_waterGas.IDNumber, False, False, True, "P", True)
            ' Layout is redone after the page opens, because formatGuideTab reads ucTIH.ShowTIH,
            ' which is set above.
            formatGuideTab()
        End If
    End Sub


    ''' <summary>
    ''' Runs when ucTIH asks to go back from a gas to its water-reactive parent. It sets the control
    ''' to parent mode, refills the table for the parent and opens the parent's guide page.
    ''' </summary>
    Public Sub WaterParentSelected(ByVal m_dangerousGood As DangerousGood, ByVal m_waterProducts As ArrayList) Handles ucTIH.ParentSelected
        Dim m_guideNum As String = ""

        ' An empty DangerousGood becomes WaterParent, because the parent itself is now the
        ' material being shown.
        Dim m_waterGas As New DangerousGood
        m_waterGas.IDNumber = ""
        m_waterGas.MaterialName = ""

        If picZone2.Visible Then picZone2.Visible = False
        If picIzone2.Visible Then picIzone2.Visible = False

        ' Instance water, together with ShowWater and ShowTIH, puts ucTIH into parent mode.
        ' ShowTIH also makes formatGuideTab leave room for the control.
        ucTIH.Instance = "water"
        ucTIH.UnmodifiedName = m_dangerousGood.MaterialName
        ucTIH.ShowParent = False
        ucTIH.ShowWater = True
        ucTIH.ShowTIH = True
        ucTIH.WaterParent = m_waterGas
        ucTIH.SkipWater = True
        ucTIH.WaterProducts = m_waterProducts

        FillTIH(m_dangerousGood.IDNumber, main.Units, m_dangerousGood.MaterialName, False)

        ' Uses the same language-specific contains-name and exact-ID lookup that WaterGasSelected
        ' writes inline.
        m_guideNum = getGuideNum(m_dangerousGood)

        If m_guideNum <> "Error" Then
            ' The parent page is opened with the water-reactive flag on, where the gas page uses
            ' the toxic flag instead.
            GuidePage("", m_guideNum, m_dangerousGood.MaterialName, m_dangerousGood.IDNumber, True, False, False, "P", False)
            formatGuideTab()
        End If

    End Sub
    ''' <summary>
    ''' Only the tab whose Tag is White Pages reacts to a click. It resets the table of contents,
    ''' just as mnuTOC_Click does.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Select Case TabControl1.SelectedTab.Tag
            Case "White Pages"
                ResetTOC()
                StatusBarControl("TOC", "")
        End Select
    End Sub
    ''' <summary>
    ''' Returns the raw GetOneField text, which may be Error. Setting the function name sets the
    ''' return value, so a language other than the three keys runs no branch and returns Nothing.
    ''' </summary>
    Private Function getGuideNum(ByVal m_dangerousGood As DangerousGood) As String
        Dim mydgname As String = m_dangerousGood.MaterialName
        ' Quotes are doubled so an apostrophe in a material name does not end the SQL literal.
        mydgname = Replace(mydgname, "'", "''")

        Select Case main.Language
            Case "english"
                getGuideNum = m_TDGData.GetOneField("select Guide_Number from yellow where Name_of_material like '%" & mydgname & "%' and ID=" & m_dangerousGood.IDNumber)
            Case "francais"
                getGuideNum = m_TDGData.GetOneField("select Guide_Number from jaune where Name_of_material like '%" & mydgname & "%' and ID=" & m_dangerousGood.IDNumber)
            Case "espanol"
                getGuideNum = m_TDGData.GetOneField("select Guide_Number from amarillo where Name_of_material like '%" & mydgname & "%' and ID=" & m_dangerousGood.IDNumber)
        End Select
    End Function
    Private Sub trvIndex_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles trvIndex.BeforeCollapse
        ' This means that nodes cannot be collapsed once they are expanded.
        e.Cancel = True
    End Sub
    ''' <summary>
    ''' Clears the three search fields and unbinds the results grid, then sets the status bar back
    ''' to Search mode.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        txtNameofMaterial.Text = ""
        txtUNID.Text = ""
        txtGuide.Text = ""

        dgResults.DataSource = Nothing

        StatusBarControl("Search", "")
    End Sub
    ''' <summary>
    ''' Clicking the overlay hides it and clears the matching ucTIH flag, so the control and the
    ''' picture stay in step.
    ''' </summary>
    Private Sub picIzone2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picIzone2.Click
        picIzone2.Visible = False
        ucTIH.IZoneVisible = False
    End Sub
    ''' <summary>
    ''' Same as picIzone2_Click, for the other ucTIH overlay.
    ''' </summary>
    Private Sub picZone2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picZone2.Click
        picZone2.Visible = False
        ucTIH.ZoneVisible = False
    End Sub
    ''' <summary>
    ''' Process.Start passes the link text to the Windows shell, which opens it with whatever
    ''' handler is registered for its scheme.
    ''' </summary>
    Private Sub rtbWhite_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbWhite.LinkClicked
        'open browser to e.linktext
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub
    ''' <summary>
    ''' Gives the same result as clicking the White Pages tab: the table of contents is reset and
    ''' the status bar shows TOC.
    ''' </summary>
    Private Sub mnuTOC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTOC.Click
        ResetTOC()
        StatusBarControl("TOC", "")
    End Sub
    Private Sub tvHistory_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvHistory.BeforeCollapse
        ' This means that nodes cannot be collapsed once they are expanded.
        e.Cancel = True
    End Sub
    ''' <summary>
    ''' Raises btnSearch's Click handlers as if the user had clicked. Button.PerformClick does
    ''' nothing when the button cannot be selected, for example when it is disabled.
    ''' </summary>
    Private Sub PerformClickonSearch()
        btnSearch.PerformClick()
    End Sub
    ''' <summary>
    ''' Stacks ucTIH (when shown), the guide title and rtbGuide so the text box bottom lines up with
    ''' lstGuide. For example, with a list 600 high, ucTIH 150 and title 40, rtbGuide is 600 - 150 -
    ''' 40 - 5 = 405 high.
    ''' </summary>
    Private Sub formatGuideTab()

        If ucTIH.ShowTIH Then
            ' The 5 pixel gap here is also subtracted from the height below, so the stack's total
            ' height does not change.
            ucGuideTitle.Top = ucTIH.Top + ucTIH.Height + 5
            rtbGuide.Top = ucGuideTitle.Top + ucGuideTitle.Height
            rtbGuide.Height = lstGuide.Height - ucTIH.Height - ucGuideTitle.Height - 5
            ucTIH.Visible = True
        Else
            ' Without the table, the title moves up to the top of the list and rtbGuide gets all
            ' the remaining height.
            ucGuideTitle.Top = lstGuide.Top
            rtbGuide.Top = ucGuideTitle.Top + ucGuideTitle.Height
            rtbGuide.Height = lstGuide.Height - ucGuideTitle.Height
            ucTIH.Visible = False
        End If



    End Sub
    ''' <summary>
    ''' Rebuilds the 62 guide entries, 111 through 172, in the chosen language. Spanish uses the
    ''' GUIA prefix. Entry order must stay ascending, because picLarge_MouseUp computes the index
    ''' from the guide number.
    ''' </summary>
    Private Sub loadList(ByVal m_language As String)

        ' Update the guide pages list when the language is changed
        lstGuide.Items.Clear()
        ' Tag stays empty while items change. It is set to Update only after the list is complete.
        lstGuide.Tag = ""

        Select Case m_language
            Case "english", "francais"


                lstGuide.Items.Add("GUIDE 111")
                lstGuide.Items.Add("GUIDE 112")
                lstGuide.Items.Add("GUIDE 113")
                lstGuide.Items.Add("GUIDE 114")
                lstGuide.Items.Add("GUIDE 115")
                lstGuide.Items.Add("GUIDE 116")
                lstGuide.Items.Add("GUIDE 117")
                lstGuide.Items.Add("GUIDE 118")
                lstGuide.Items.Add("GUIDE 119")
                lstGuide.Items.Add("GUIDE 120")
                lstGuide.Items.Add("GUIDE 121")
                lstGuide.Items.Add("GUIDE 122")
                lstGuide.Items.Add("GUIDE 123")
                lstGuide.Items.Add("GUIDE 124")
                lstGuide.Items.Add("GUIDE 125")
                lstGuide.Items.Add("GUIDE 126")
                lstGuide.Items.Add("GUIDE 127")
                lstGuide.Items.Add("GUIDE 128")
                lstGuide.Items.Add("GUIDE 129")
                lstGuide.Items.Add("GUIDE 130")
                lstGuide.Items.Add("GUIDE 131")
                lstGuide.Items.Add("GUIDE 132")
                lstGuide.Items.Add("GUIDE 133")
                lstGuide.Items.Add("GUIDE 134")
                lstGuide.Items.Add("GUIDE 135")
                lstGuide.Items.Add("GUIDE 136")
                lstGuide.Items.Add("GUIDE 137")
                lstGuide.Items.Add("GUIDE 138")
                lstGuide.Items.Add("GUIDE 139")
                lstGuide.Items.Add("GUIDE 140")
                lstGuide.Items.Add("GUIDE 141")
                lstGuide.Items.Add("GUIDE 142")
                lstGuide.Items.Add("GUIDE 143")
                lstGuide.Items.Add("GUIDE 144")
                lstGuide.Items.Add("GUIDE 145")
                lstGuide.Items.Add("GUIDE 146")
                lstGuide.Items.Add("GUIDE 147")
                lstGuide.Items.Add("GUIDE 148")
                lstGuide.Items.Add("GUIDE 149")
                lstGuide.Items.Add("GUIDE 150")
                lstGuide.Items.Add("GUIDE 151")
                lstGuide.Items.Add("GUIDE 152")
                lstGuide.Items.Add("GUIDE 153")
                lstGuide.Items.Add("GUIDE 154")
                lstGuide.Items.Add("GUIDE 155")
                lstGuide.Items.Add("GUIDE 156")
                lstGuide.Items.Add("GUIDE 157")
                lstGuide.Items.Add("GUIDE 158")
                lstGuide.Items.Add("GUIDE 159")
                lstGuide.Items.Add("GUIDE 160")
                lstGuide.Items.Add("GUIDE 161")
                lstGuide.Items.Add("GUIDE 162")
                lstGuide.Items.Add("GUIDE 163")
                lstGuide.Items.Add("GUIDE 164")
                lstGuide.Items.Add("GUIDE 165")
                lstGuide.Items.Add("GUIDE 166")
                lstGuide.Items.Add("GUIDE 167")
                lstGuide.Items.Add("GUIDE 168")
                lstGuide.Items.Add("GUIDE 169")
                lstGuide.Items.Add("GUIDE 170")
                lstGuide.Items.Add("GUIDE 171")
                lstGuide.Items.Add("GUIDE 172")
            Case "espanol"

                lstGuide.Items.Add("GUIA 111")
                lstGuide.Items.Add("GUIA 112")
                lstGuide.Items.Add("GUIA 113")
                lstGuide.Items.Add("GUIA 114")
                lstGuide.Items.Add("GUIA 115")
                lstGuide.Items.Add("GUIA 116")
                lstGuide.Items.Add("GUIA 117")
                lstGuide.Items.Add("GUIA 118")
                lstGuide.Items.Add("GUIA 119")
                lstGuide.Items.Add("GUIA 120")
                lstGuide.Items.Add("GUIA 121")
                lstGuide.Items.Add("GUIA 122")
                lstGuide.Items.Add("GUIA 123")
                lstGuide.Items.Add("GUIA 124")
                lstGuide.Items.Add("GUIA 125")
                lstGuide.Items.Add("GUIA 126")
                lstGuide.Items.Add("GUIA 127")
                lstGuide.Items.Add("GUIA 128")
                lstGuide.Items.Add("GUIA 129")
                lstGuide.Items.Add("GUIA 130")
                lstGuide.Items.Add("GUIA 131")
                lstGuide.Items.Add("GUIA 132")
                lstGuide.Items.Add("GUIA 133")
                lstGuide.Items.Add("GUIA 134")
                lstGuide.Items.Add("GUIA 135")
                lstGuide.Items.Add("GUIA 136")
                lstGuide.Items.Add("GUIA 137")
                lstGuide.Items.Add("GUIA 138")
                lstGuide.Items.Add("GUIA 139")
                lstGuide.Items.Add("GUIA 140")
                lstGuide.Items.Add("GUIA 141")
                lstGuide.Items.Add("GUIA 142")
                lstGuide.Items.Add("GUIA 143")
                lstGuide.Items.Add("GUIA 144")
                lstGuide.Items.Add("GUIA 145")
                lstGuide.Items.Add("GUIA 146")
                lstGuide.Items.Add("GUIA 147")
                lstGuide.Items.Add("GUIA 148")
                lstGuide.Items.Add("GUIA 149")
                lstGuide.Items.Add("GUIA 150")
                lstGuide.Items.Add("GUIA 151")
                lstGuide.Items.Add("GUIA 152")
                lstGuide.Items.Add("GUIA 153")
                lstGuide.Items.Add("GUIA 154")
                lstGuide.Items.Add("GUIA 155")
                lstGuide.Items.Add("GUIA 156")
                lstGuide.Items.Add("GUIA 157")
                lstGuide.Items.Add("GUIA 158")
                lstGuide.Items.Add("GUIA 159")
                lstGuide.Items.Add("GUIA 160")
                lstGuide.Items.Add("GUIA 161")
                lstGuide.Items.Add("GUIA 162")
                lstGuide.Items.Add("GUIA 163")
                lstGuide.Items.Add("GUIA 164")
                lstGuide.Items.Add("GUIA 165")
                lstGuide.Items.Add("GUIA 166")
                lstGuide.Items.Add("GUIA 167")
                lstGuide.Items.Add("GUIA 168")
                lstGuide.Items.Add("GUIA 169")
                lstGuide.Items.Add("GUIA 170")
                lstGuide.Items.Add("GUIA 171")
                lstGuide.Items.Add("GUIA 172")

        End Select
        ' Update marks the list as fully loaded. This is the opposite of the NoUpdate mark set
        ' before a selection change made from code.
        lstGuide.Tag = "Update"

    End Sub
    ''' <summary>
    ''' Opens the white page attached to the clicked index node.
    ''' </summary>
    Private Sub trvIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles trvIndex.Click

        ' A TreeView can raise Click before it changes SelectedNode, so the node under the pointer
        ' is selected here first. A click on empty space selects Nothing and leads to the early
        ' exit below.
        trvIndex.SelectedNode = trvIndex.GetNodeAt(trvIndex.PointToClient(MousePosition))


        Dim pagelanguage As String = getLanguage(False, True)

        If trvIndex.SelectedNode Is Nothing Then Exit Sub

        ' The node Tag is compared with integers through late binding, so it must hold a number.
        Select Case trvIndex.SelectedNode.Tag
            Case -1
                ' A tag of -1 means no page is attached, so do nothing.
                Exit Select
            ' These pages are loaded straight away, without clearing rtbWhite or enabling Print
            ' first.
            Case 16, 17, 18, 24, 25
                loadPage(trvIndex.SelectedNode.Tag)
            Case Else

                ' Every other page starts from an empty text box, and enabling Print allows it to
                ' be printed.
                rtbWhite.Clear()

                mnuPrint.Enabled = True

                loadPage(trvIndex.SelectedNode.Tag)

        End Select

    End Sub
    ''' <summary>
    ''' A left click on a history entry reopens that page and switches tabs. Top-level nodes, which
    ''' have no parent, are ignored, and so is every click while tvHistory.Tag is not empty.
    ''' </summary>
    Private Sub tvHistory_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvHistory.MouseUp
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                If Not tvHistory.GetNodeAt(tvHistory.PointToClient(MousePosition)) Is Nothing And tvHistory.Tag = "" Then
                    tvHistory.SelectedNode = tvHistory.GetNodeAt(tvHistory.PointToClient(MousePosition))
                    If Not tvHistory.SelectedNode.Parent Is Nothing Then
                        Dim blnWater As Boolean = False
                        Dim blnChemical As Boolean = False
                        Dim blnToxic As Boolean = False
                        Dim guidenum As String
                        Dim dg As New DangerousGood
                        Dim n As TreeNode
                        Dim idnum As String
                        Dim matname As String
                        Dim dgguidetitle() As String
                        Dim dgparts() As String
                        Dim t() As String

                        n = tvHistory.SelectedNode

                        ' Is the node a material looked up earlier, or a gas it produced
                        dgguidetitle = Split(n.Text, "{")
                        ' Nodes with a Tag are materials looked up earlier. Nodes without one
                        ' are the gases they produce, whose guide is looked up again below.
                        If Not n.Tag Is Nothing Then
                            matname = Trim(dgguidetitle(0))
                            dgparts = Split(dgguidetitle(1), ":")

                            guidenum = dgparts(2)
                            ' Val reads only the leading digits, so the closing brace is dropped.
                            ' The P suffix is added back so that 125P} becomes 125P and not 125.
                            If InStr(guidenum, "P") > 0 Then
                                guidenum = Val(guidenum)
                                guidenum &= "P"
                            Else
                                guidenum = Val(guidenum)
                            End If

                            idnum = Val(dgparts(1))

                            ' The Tag holds five space-separated fields: the material key, three
                            ' Y/N flags for water reactive, chemical and toxic, and the spilled
                            ' code. Fewer than five fields would make the indexing below fail.
                            t = Split(n.Tag, " ")
                            Dim materialKey As String = t(0)
                            If t(1) = "Y" Then blnWater = True
                            If t(2) = "Y" Then blnChemical = True
                            If t(3) = "Y" Then blnToxic = True
                            Dim spilled As String = t(4)

                            ' The final argument is False, matching the other calls in this file
                            ' that only reopen a page.
                            GuidePage(materialKey, guidenum, matname, idnum, blnWater, blnChemical, blnToxic, spilled, False)

                        Else

                            ' In this case it is a gas produced in water rather than a material
                            ' looked up earlier
                            matname = Trim(dgguidetitle(0))

                            ' For a gas, the guide number is not taken from the node text. It
                            ' is looked up again in the current language's table, using the stored
                            ' name and ID.
                            dg.MaterialName = matname

                            dgparts = Split(dgguidetitle(1), ":")

                            dg.IDNumber = Val(dgparts(1))

                            ' If getGuideNum returns Error, it is passed on to GuidePage
                            ' unchanged, because this branch does not check for it.
                            guidenum = getGuideNum(dg)

                            dg.MaterialName = Trim(dgguidetitle(0))
                            GuidePage("", guidenum, dg.MaterialName, dg.IDNumber, False, False, True, "P", False)

                        End If


                        ' After the page is loaded, the view switches to the tab at index 4.
                        TabControl1.SelectedIndex = 4
                    End If
                End If
            Case Windows.Forms.MouseButtons.Right
        End Select
    End Sub
    ''' <summary>
    ''' One shared hover handler for all four chart thumbnails. The border is set through the
    ''' late-bound sender, so it applies to whichever picture raised the event.
    ''' </summary>
    Private Sub picPage_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPage1.MouseEnter, picPage2.MouseEnter, picPage4.MouseEnter, picPage3.MouseEnter
        sender.BorderStyle = BorderStyle.FixedSingle
    End Sub
End Class
