Public Class TIH
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised when the Return button is clicked. It hands back the parent material held in m_parent
    ''' and the list of gases produced in water, so the host can show the parent again.
    ''' </summary>
    Event ParentSelected(ByVal m_dangerousGood As DangerousGood, ByVal m_waterProducts As ArrayList)
    ''' <summary>
    ''' Raised only for selections the user makes in lstProducts. It carries the chosen gas, its
    ''' parent and the whole product list, whose order matches the list box rows.
    ''' </summary>
    Event ProductSelected(ByVal m_waterGas As DangerousGood, ByVal m_parentDG As DangerousGood, ByVal m_waterProducts As ArrayList)
    ''' <summary>
    ''' Carries the new state of m_Zone after a click on either protective-action heading (Label5 or
    ''' Label14).
    ''' </summary>
    Event ShowZone(ByVal Zone As Boolean)
    ''' <summary>
    ''' Carries the new state of m_IZone after a click on either isolation heading (Label8 or
    ''' Label11).
    ''' </summary>
    Event ShowIZone(ByVal iZone As Boolean)

    Dim m_showTIH As Boolean = False
    ''' <summary>
    ''' One tooltip object serves all the headings. setLanguage replaces each heading's tip through
    ''' SetToolTip on every call, so switching language does not stack tips.
    ''' </summary>
    Dim m_tipTIH As New System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Mirrors the visibility of the gas list and its caption. Change it through ShowWater so both
    ''' controls follow.
    ''' </summary>
    Dim m_showWater As Boolean = False
    Dim m_showParent As Boolean = False
    Dim m_skipWater As Boolean = False
    ''' <summary>
    ''' Holds the last unit name passed to ChangeUnit. Only "imperial" and "metric" refresh the
    ''' distance boxes.
    ''' </summary>
    Dim m_changeUnit As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' setLanguage runs after InitializeComponent because it writes into the labels the
        ' designer creates. It reads main.Language only here, so a later language change needs
        ' another call.
        setLanguage()
        ' An AutomaticDelay of 1200 ms makes each tip wait 1200 ms before showing, stay for 12000
        ' ms and reappear after 240 ms when the pointer moves between headings.
        m_tipTIH.AutomaticDelay = 1200
        ' The blank material prepared here is what Clear installs as WaterParent when no parent
        ' exists.
        m_blankDanger.MaterialName = ""
        m_blankDanger.IDNumber = ""
    End Sub

    ''' <summary>
    '''  Initialize TIH form: writes DangerousGood object data to form
    ''' </summary>
    ''' <remarks></remarks>
    Dim m_dangerGood As New DangerousGood


    ''' <summary>
    ''' Assigning a material stores it first and then reapplies the current main.Units through
    ''' ChangeUnit, which copies the ID, name and six distances into the text boxes. Reversing these
    ''' two steps would display the previous material.
    ''' </summary>
    Public Property DangerousGood() As DangerousGood
        Get
            Return m_dangerGood
        End Get
        Set(ByVal Value As DangerousGood)
            m_dangerGood = Value
            ChangeUnit = main.Units
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the ID box directly, so the value is whatever ChangeUnit or a caller last
    ''' put there. AddProduct copies it into the parent record.
    ''' </summary>
    Public Property [ID]() As String
        Get
            [ID] = txtID.Text
        End Get

        Set(ByVal Value As String)
            txtID.Text = Value
        End Set
    End Property

    Public Property [SkipWater]() As Boolean
        Get
            [SkipWater] = m_skipWater
        End Get

        Set(ByVal Value As Boolean)
            m_skipWater = Value
        End Set
    End Property

    Dim m_Instance As String
    Public Property [Instance]() As String
        Get
            [Instance] = m_Instance
        End Get

        Set(ByVal Value As String)
            m_Instance = Value
        End Set
    End Property

    Public Property [NameofMaterial]() As String
        Get
            [NameofMaterial] = txtNameofMaterial.Text
        End Get

        Set(ByVal Value As String)
            txtNameofMaterial.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from the name box so that AddProduct records the parent's name as the caller gave
    ''' it, not whatever text the box shows.
    ''' </summary>
    Dim m_unmodifiedName As String

    Public Property UnmodifiedName() As String
        Get
            UnmodifiedName = m_unmodifiedName
        End Get
        Set(ByVal Value As String)
            m_unmodifiedName = Value
        End Set
    End Property

    ''' <summary>
    ''' Like the other five distance properties, this is a view onto its text box. ChangeUnit
    ''' overwrites it whenever the material or unit is set.
    ''' </summary>
    Public Property [SmallIsolate]() As String
        Get
            [SmallIsolate] = txtSmallIsolate.Text
        End Get
        Set(ByVal Value As String)
            txtSmallIsolate.Text = Value
        End Set
    End Property

    Public Property [SmallProtectDay]() As String
        Get
            [SmallProtectDay] = txtSmallProtectDay.Text
        End Get

        Set(ByVal Value As String)
            txtSmallProtectDay.Text = Value
        End Set
    End Property

    Public Property [SmallProtectNight]() As String
        Get
            [SmallProtectNight] = txtSmallProtectNight.Text
        End Get

        Set(ByVal Value As String)
            txtSmallProtectNight.Text = Value
        End Set
    End Property

    Public Property [LargeIsolate]() As String
        Get
            [LargeIsolate] = txtLargeIsolate.Text
        End Get

        Set(ByVal Value As String)
            txtLargeIsolate.Text = Value
        End Set
    End Property

    Public Property [LargeProtectDay]() As String
        Get
            [LargeProtectDay] = txtLargeProtectDay.Text
        End Get

        Set(ByVal Value As String)
            txtLargeProtectDay.Text = Value
        End Set
    End Property

    Public Property [LargeProtectNight]() As String
        Get
            [LargeProtectNight] = txtLargeProtectNight.Text
        End Get

        Set(ByVal Value As String)
            txtLargeProtectNight.Text = Value
        End Set
    End Property

    Public Property ShowTIH() As Boolean
        Get
            ShowTIH = m_showTIH
        End Get
        Set(ByVal Value As Boolean)
            m_showTIH = Value
        End Set
    End Property

    ''' <summary>
    ''' Showing the water list also shows its caption, and hiding it hides both. AddProduct turns
    ''' this on as soon as one gas is added.
    ''' </summary>
    Public Property ShowWater() As Boolean
        Get
            ShowWater = m_showWater
        End Get
        Set(ByVal Value As Boolean)
            m_showWater = Value
            If m_showWater = True Then
                lblProducts.Visible = True
                lstProducts.Visible = True
            Else
                lblProducts.Visible = False
                lstProducts.Visible = False
            End If
        End Set
    End Property

    Public Property ChangeUnit() As String
        Get

            ChangeUnit = m_changeUnit
        End Get
        Set(ByVal Value As String)
            m_changeUnit = Value

            Select Case m_changeUnit
                Case "imperial"
                    txtID.Text = m_dangerGood.IDNumber
                    txtNameofMaterial.Text = m_dangerGood.MaterialName
                    txtSmallIsolate.Text = m_dangerGood.SmallIsolateI
                    txtSmallProtectDay.Text = m_dangerGood.SmallDayProtectI
                    txtSmallProtectNight.Text = m_dangerGood.SmallNightProtectI
                    txtLargeIsolate.Text = m_dangerGood.LargeIsolateI
                    txtLargeProtectDay.Text = m_dangerGood.LargeDayProtectI
                    txtLargeProtectNight.Text = m_dangerGood.LargeNightProtectI

                Case "metric"
                    txtID.Text = m_dangerGood.IDNumber
                    txtNameofMaterial.Text = m_dangerGood.MaterialName
                    txtSmallIsolate.Text = m_dangerGood.SmallIsolateM
                    txtSmallProtectDay.Text = m_dangerGood.SmallDayProtectM
                    txtSmallProtectNight.Text = m_dangerGood.SmallNightProtectM
                    txtLargeIsolate.Text = m_dangerGood.LargeIsolateM
                    txtLargeProtectDay.Text = m_dangerGood.LargeDayProtectM
                    txtLargeProtectNight.Text = m_dangerGood.LargeNightProtectM


            End Select
        End Set
    End Property

    ''' <summary>
    ''' Kept parallel to lstProducts.Items: AddProduct appends to both and Clear empties both. A
    ''' list box index therefore also indexes this list, which lstProducts_SelectedIndexChanged
    ''' relies on.
    ''' </summary>
    Dim m_waterProducts As New ArrayList
    Public Property WaterProducts() As ArrayList
        Get
            WaterProducts = m_waterProducts
        End Get
        Set(ByVal Value As ArrayList)
            m_waterProducts = Value
        End Set
    End Property

    ''' <summary>
    ''' Controls only the Return button. Clear sets it from its argument, and btnReturn_Click turns
    ''' it off before raising ParentSelected.
    ''' </summary>
    Public Property ShowParent() As Boolean
        Get
            ShowParent = m_showParent
        End Get
        Set(ByVal Value As Boolean)
            m_showParent = Value

            If m_showParent = True Then
                btnReturn.Visible = True
            Else
                btnReturn.Visible = False
            End If
        End Set

    End Property

    ''' <summary>
    ''' The parent material that a listed gas came from. AddProduct refreshes its ID and name before
    ''' each addition, and both ParentSelected and ProductSelected pass it on.
    ''' </summary>
    Dim m_parent As New DangerousGood
    Public Property WaterParent() As DangerousGood
        Get
            WaterParent = m_parent
        End Get
        Set(ByVal Value As DangerousGood)
            m_parent = Value
        End Set
    End Property

    '''<summary>
    '''  Sets visibility level of all DangerousGood objects data
    ''' </summary>
    ''' <remarks>
    ''' Visibility levels set through form designer.
    ''' </remarks>
    Public Sub DataVisible(ByVal m_dataVisible As Boolean)
        ' Only the eight data boxes change; the headings, gas list and Return button keep their
        ' own visibility.
        txtID.Visible = m_dataVisible
        txtLargeIsolate.Visible = m_dataVisible
        txtLargeProtectDay.Visible = m_dataVisible
        txtLargeProtectNight.Visible = m_dataVisible
        txtNameofMaterial.Visible = m_dataVisible
        txtSmallIsolate.Visible = m_dataVisible
        txtSmallProtectDay.Visible = m_dataVisible
        txtSmallProtectNight.Visible = m_dataVisible
    End Sub

    ''' <summary>
    ''' Shared blank record for Clear; the constructor sets its name and ID empty.
    ''' </summary>
    Dim m_blankDanger As New DangerousGood
    ''' <summary>
    ''' Clears form of all data entered during program.
    ''' </summary>
    ''' <remarks>
    ''' Clears TIH and Water form.
    ''' Blank DangerousGood object used as parent substance.
    ''' </remarks>
    Public Sub Clear(ByVal m_parentexists As Boolean)
        ' Empties the eight boxes but leaves m_dangerGood and m_changeUnit as they were. A later
        ' ChangeUnit assignment therefore refills the boxes from the old material.
        txtID.Text = ""
        txtLargeIsolate.Text = ""
        txtLargeProtectDay.Text = ""
        txtLargeProtectNight.Text = ""
        txtNameofMaterial.Text = ""
        txtSmallIsolate.Text = ""
        txtSmallProtectDay.Text = ""
        txtSmallProtectNight.Text = ""
        ' The list box and m_waterProducts are cleared together so their indexes stay aligned.
        lstProducts.Items.Clear()
        m_waterProducts.Clear()
        ' With no parent, the blank record replaces WaterParent and the Return button hides.
        ' Otherwise the button stays visible so the user can go back to the parent.
        If m_parentexists = False Then
            WaterParent = m_blankDanger
            ShowParent = False
        Else
            ShowParent = True
        End If

    End Sub

    ''' <summary>
    ''' Resets Gases Produced form to defaults.
    ''' </summary>
    Public Sub Reset(ByVal m_parentexists As Boolean)
        ' Clear runs first and may show the Return button; the following lines then hide it in
        ' every case.
        Clear(m_parentexists)
        ' The field is set directly rather than through ShowParent, so the next line hides the
        ' button itself.
        m_showParent = False
        btnReturn.Visible = False
        ' The list is hidden with its caption.
        ShowWater = False
        ' False is stored as the unit string "False", which matches neither unit case. The cleared
        ' boxes therefore stay empty until a real unit is assigned.
        ChangeUnit = False

    End Sub

    Public Sub setLanguage()

        ' Any value other than "english", "francais" or "espanol" matches no case, so the
        ' designer's English text stays and no tooltips are set.
        Select Case main.Language
            Case "english"
                Label1.Text = "SMALL SPILLS"
                Label2.Text = "LARGE SPILLS"
                Label3.Text = "(From a small package or small leak from a large package)"
                Label4.Text = "(From a large package or many small packages)"
                Label5.Text = "Then PROTECT persons Downwind during-"
                Label6.Text = "DAY"
                Label7.Text = "NIGHT"
                Label8.Text = "First ISOLATE in all Directions"
                ' The ID heading is split over two lines here, while the French and Spanish texts
                ' use a single word.
                Label9.Text = "ID" & vbCrLf & "No."
                Label10.Text = "NAME OF MATERIAL"
                Label11.Text = "First ISOLATE in all Directions"
                Label12.Text = "NIGHT"
                Label13.Text = "DAY"
                Label14.Text = "Then PROTECT persons Downwind during-"
                lblProducts.Text = "Gas(es) Produced When Spilled in Water"
                btnReturn.Text = "Return"
                ' The small-spill tip goes on both the title and its subtitle, as the large-spill
                ' tip does below, so hovering anywhere in a spill header shows it.
                m_tipTIH.SetToolTip(Label1, "Generally, a spill which involves a single small package " & vbCrLf & "(e.g., a drum containing up to approximately 200 litres), " & vbCrLf & "a small cylinder, or a small leak from a large package.")
                m_tipTIH.SetToolTip(Label3, "Generally, a spill which involves a single small package " & vbCrLf & "(e.g., a drum containing up to approximately 200 litres), " & vbCrLf & "a small cylinder, or a small leak from a large package.")
                m_tipTIH.SetToolTip(Label2, "Generally, a spill which involves a large package " & vbCrLf & " (more than 200 liters) or multiple spills from many small packages.")
                m_tipTIH.SetToolTip(Label4, "Generally, a spill which involves a large package " & vbCrLf & " (more than 200 liters) or multiple spills from many small packages.")
                ' These four headings are the clickable ones, handled by Label5_Click,
                ' Label8_Click, Label11_Click and Label14_Click.
                m_tipTIH.SetToolTip(Label5, "Click to view Protective Action Distance figure")
                m_tipTIH.SetToolTip(Label8, "Click to view Initial Isolation Zone figure")
                m_tipTIH.SetToolTip(Label11, "Click to view Initial Isolation Zone figure")
                m_tipTIH.SetToolTip(Label14, "Click to view Protective Action Distance figure")

            Case "francais"
                Label1.Text = "PETIT DÉVERSEMENT"
                Label2.Text = "GRAND DÉVERSEMENT"
                Label3.Text = "(Provenant d'un petit colis ou une petite fuite d'un grand colis)"
                Label4.Text = "(Provenant d'un grand colis ou de plusieurs petits colis)"
                Label5.Text = "Ensuite PROTÉGER les personnes en aval du vent pendant-"
                Label6.Text = "JOUR"
                Label7.Text = "NUIT"
                Label8.Text = "D'abord ISOLER dans toutes les Directions"
                Label9.Text = "NIP"
                Label10.Text = "NOM DE LA MATIÈRE"
                Label11.Text = "D'abord ISOLER dans toutes les Directions"
                Label12.Text = "NUIT"
                Label13.Text = "JOUR"
                Label14.Text = "Ensuite PROTÉGER les personnes en aval du vent pendant-"
                lblProducts.Text = "Gaz produit(s) lorsque déversé dans l'eau"
                m_tipTIH.SetToolTip(Label1, "Généralement, un déversement qui implique" & vbCrLf & "un petit colis unique (p.ex., un fût de 200 litres ou moins)," & vbCrLf & "un petit cylindre ou une petite fuite d'un grand colis.")
                m_tipTIH.SetToolTip(Label3, "Généralement, un déversement qui implique" & vbCrLf & "un petit colis unique (p.ex., un fût de 200 litres ou moins)," & vbCrLf & "un petit cylindre ou une petite fuite d'un grand colis.")
                m_tipTIH.SetToolTip(Label2, "Généralement, un déversement qui implique" & vbCrLf & "un grand colis (de plus de 200 litres)" & vbCrLf & "ou de plusieurs déversements provenant de petits colis.")
                m_tipTIH.SetToolTip(Label4, "Généralement, un déversement qui implique" & vbCrLf & "un grand colis (de plus de 200 litres)" & vbCrLf & "ou de plusieurs déversements provenant de petits colis.")
                m_tipTIH.SetToolTip(Label5, "Cliquer pour visualiser le schéma de Distance des Activités de Protection")
                m_tipTIH.SetToolTip(Label8, "Cliquer pour visualiser le schéma de Zone d'Isolation Initiale")
                m_tipTIH.SetToolTip(Label11, "Cliquer pour visualiser le schéma de Zone d'Isolation Initiale")
                m_tipTIH.SetToolTip(Label14, "Cliquer pour visualiser le schéma de Distance des Activités de Protection")
                btnReturn.Text = "Retour"

            Case "espanol"
                Label1.Text = "DERRAMES PEQUEÑOS"
                Label2.Text = "DERRAMES GRANDES"
                Label3.Text = "(De un envase pequeño o una fuga pequeña de un envase grande)"
                Label4.Text = "(De un envase grande o de muchos envases pequeños)"
                Label5.Text = "Luego, PROTEJA a las Personas en la Dirección del Viento Durante"
                Label6.Text = "DIA"
                Label7.Text = "NOCHE"
                Label8.Text = "Primero AISLAR en Todas las Direcciones"
                Label9.Text = "NIP"
                Label10.Text = "Nombre del Material"
                Label11.Text = "Primero AISLAR en Todas las Direcciones"
                Label12.Text = "NOCHE"
                Label13.Text = "DIA"
                Label14.Text = "Luego, PROTEJA a las Personas en la Dirección del Viento Durante"
                lblProducts.Text = "Gas(es) Producido cuando es derramado en agua"
                m_tipTIH.SetToolTip(Label1, "Generalmente, un derrame que involucra un envase pequeño" & vbCrLf & "(ej. un tambor hasta aproximadamente 200 litros), un cilindro pequeño," & vbCrLf & "o una fuga pequeña de un envase grande.")
                m_tipTIH.SetToolTip(Label3, "Generalmente, un derrame que involucra un envase pequeño" & vbCrLf & "(ej. un tambor hasta aproximadamente 200 litros), un cilindro pequeño," & vbCrLf & "o una fuga pequeña de un envase grande.")
                m_tipTIH.SetToolTip(Label2, "Generalmente, un derrame que involucra un envase grande" & vbCrLf & "(más de 200 litros) o múltiples derrames de muchos" & vbCrLf & "envases pequeños.")
                m_tipTIH.SetToolTip(Label4, "Generalmente, un derrame que involucra un envase grande" & vbCrLf & "(más de 200 litros) o múltiples derrames de muchos" & vbCrLf & "envases pequeños.")
                m_tipTIH.SetToolTip(Label5, "Seleccione para ver la imagen de Zona de Acción Protectora")
                m_tipTIH.SetToolTip(Label8, "Seleccione para ver la imagen de Zona de Aislamiento Inicial")
                m_tipTIH.SetToolTip(Label11, "Seleccione para ver la imagen de Zona de Aislamiento Inicial")
                m_tipTIH.SetToolTip(Label14, "Seleccione para ver la imagen de Zona de Acción Protectora")
                btnReturn.Text = "Volver"
        End Select

    End Sub

    ''' <summary>
    ''' One flag shared by both isolation headings, so a click on either the small-spill or
    ''' large-spill heading toggles the same state. IZoneVisible lets the host reset it.
    ''' </summary>
    Dim m_IZone As Boolean = False

    ''' <summary>
    ''' Each click flips m_IZone and reports the new value. For example, starting from False, the
    ''' first click raises ShowIZone(True) and the second raises ShowIZone(False).
    ''' </summary>
    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        If m_IZone = True Then
            m_IZone = False
        Else
            m_IZone = True
        End If
        RaiseEvent ShowIZone(m_IZone)
    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        If m_IZone = True Then
            m_IZone = False
        Else
            m_IZone = True
        End If
        RaiseEvent ShowIZone(m_IZone)
    End Sub
    ''' <summary>
    ''' Setting this raises no event. It only changes which state the next heading click flips from,
    ''' so the host can bring the flag back in step after closing the figure elsewhere.
    ''' </summary>
    Public Property [IZoneVisible]() As Boolean
        Get
            [IZoneVisible] = m_IZone
        End Get
        Set(ByVal Value As Boolean)
            m_IZone = Value
        End Set
    End Property

    ''' <summary>
    ''' Shared by the two protective-action headings in the same way as m_IZone.
    ''' </summary>
    Dim m_Zone As Boolean = False
    Public Property [ZoneVisible]() As Boolean
        Get
            [ZoneVisible] = m_Zone
        End Get
        Set(ByVal Value As Boolean)
            m_Zone = Value
        End Set
    End Property

    ''' <summary>
    ''' Same toggle as Label8_Click, but for the protective-action figure; Label14_Click flips the
    ''' same flag.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        If m_Zone = True Then
            m_Zone = False
        Else
            m_Zone = True
        End If
        RaiseEvent ShowZone(m_Zone)
    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        If m_Zone = True Then
            m_Zone = False
        Else
            m_Zone = True
        End If
        RaiseEvent ShowZone(m_Zone)
    End Sub

    ''' <summary>
    ''' Adds one gas produced in water and ignores empty names. Otherwise it records the parent from
    ''' the ID box and UnmodifiedName, appends the gas to both the product list and the list box,
    ''' and shows the list.
    ''' </summary>
    Sub AddProduct(ByVal m_materialname As String, ByVal m_id As String)

        Dim WaterProduct As New DangerousGood

        If m_materialname <> "" Then
            ' The parent is rebuilt from the current display on each call, so the ID box and
            ' UnmodifiedName must be set before products are added.
            m_parent.IDNumber = txtID.Text
            m_parent.MaterialName = UnmodifiedName

            WaterProduct.MaterialName = m_materialname
            WaterProduct.IDNumber = m_id
            m_waterProducts.Add(WaterProduct)
            ShowWater = True
            lstProducts.Items.Add(m_materialname)
            ' The "No event" tag makes lstProducts_SelectedIndexChanged skip this programmatic
            ' selection, so adding a gas never raises ProductSelected. The tag is reset right
            ' after so that user clicks raise it again.
            lstProducts.Tag = "No event"
            ' Always highlights the first row, whichever gas was just added.
            lstProducts.SelectedIndex = 0
            lstProducts.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Hides the button before raising the event, so the parent view starts without it.
    ''' </summary>
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        ShowParent = False
        RaiseEvent ParentSelected(m_parent, m_waterProducts)
    End Sub

    ''' <summary>
    ''' Raises ProductSelected only when the tag is not the "No event" marker and a row is selected
    ''' (clearing the list leaves none). SelectedIndex picks
    ''' the DangerousGood at the same position in m_waterProducts, which works because both lists
    ''' are filled in the same order.
    ''' </summary>
    Private Sub lstProducts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProducts.SelectedIndexChanged
        If lstProducts.Tag = "" And Me.lstProducts.SelectedIndex > -1 Then
            Dim WaterGas As DangerousGood = m_waterProducts(Me.lstProducts.SelectedIndex)
            RaiseEvent ProductSelected(WaterGas, m_parent, m_waterProducts)
        End If
    End Sub
End Class
