' Configures the tab pages of frmMain for blue, guide, TIH, water-reactive and chemical content,
' along with the grids, list box, rich text box, picture boxes and user controls placed on them. A
' single ResourceManager bound to frmMain supplies almost every layout, text and visibility value
' through a "control.Property" key, so a culture-specific resource set can replace those values.
' Names, tags, colours, read-only flags and header switches are written as literals instead. Each
' tab page first receives its children through Controls.Add, and each child's own block then sets
' its properties. Every control field must already be constructed before this runs, because each
' assignment dereferences it.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeIndexGuideAndTables()
        ' The manager locates the resources compiled for frmMain by its type. For each lookup it
        ' tries the current UI culture first and falls back to the neutral set. GetObject returns
        ' Nothing for a key it cannot find, and CType of Nothing to a value type yields that
        ' type's default. So a missing Visible or Enabled key leaves the control hidden or
        ' disabled, and a missing Size key gives 0 by 0, with no error raised.
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        '
        'dgYellow
        '
        Me.dgYellow.Size = CType(resources.GetObject("dgYellow.Size"), System.Drawing.Size)
        ' Every key is the control's name, a dot, then the property name. Renaming a control
        ' without renaming its keys makes each lookup miss, and the properties silently take
        ' default values.
        Me.dgYellow.TabIndex = CType(resources.GetObject("dgYellow.TabIndex"), Integer)
        ' Set as a literal, so it is the same under every culture. dgBlue also uses 6, dgWater
        ' uses 12 and dgTIH uses -1.
        Me.dgYellow.TipColumn = 6
        ' Visible is applied last in the block. By the default-on-miss rule above, an absent key
        ' here would hide the grid.
        Me.dgYellow.Visible = CType(resources.GetObject("dgYellow.Visible"), Boolean)
        '
        'tabBlue
        '
        Me.tabBlue.AccessibleDescription = resources.GetString("tabBlue.AccessibleDescription")
        ' Each tab page block follows the same sequence: accessibility text, anchor and scrolling,
        ' colour, children, docking, then caption and visibility. Only the localisable values come
        ' from resources.
        Me.tabBlue.AccessibleName = resources.GetString("tabBlue.AccessibleName")
        ' Dock is assigned after Anchor further down. A Dock value other than None resets the
        ' anchor, so the docking setting from resources wins over the anchor loaded here.
        Me.tabBlue.Anchor = CType(resources.GetObject("tabBlue.Anchor"), System.Windows.Forms.AnchorStyles)
        ' AutoScrollMargin and AutoScrollMinSize only change the page's behaviour when AutoScroll
        ' is True.
        Me.tabBlue.AutoScroll = CType(resources.GetObject("tabBlue.AutoScroll"), Boolean)
        Me.tabBlue.AutoScrollMargin = CType(resources.GetObject("tabBlue.AutoScrollMargin"), System.Drawing.Size)
        Me.tabBlue.AutoScrollMinSize = CType(resources.GetObject("tabBlue.AutoScrollMinSize"), System.Drawing.Size)
        ' A fixed colour rather than a resource, so every culture shows the same blue-grey
        ' background.
        Me.tabBlue.BackColor = System.Drawing.Color.LightSteelBlue
        ' A reference-type lookup that misses assigns Nothing, which simply leaves the page
        ' without a background image.
        Me.tabBlue.BackgroundImage = CType(resources.GetObject("tabBlue.BackgroundImage"), System.Drawing.Image)
        ' dgBlue is the only child of this page. Its own properties are set in a later block,
        ' after it already has a parent.
        Me.tabBlue.Controls.Add(Me.dgBlue)
        Me.tabBlue.Dock = CType(resources.GetObject("tabBlue.Dock"), System.Windows.Forms.DockStyle)
        ' DockPadding.All insets every docked child by 7 pixels on each side. A child that fills
        ' the page therefore leaves a 7-pixel border of the page colour around it.
        Me.tabBlue.DockPadding.All = 7
        Me.tabBlue.Enabled = CType(resources.GetObject("tabBlue.Enabled"), Boolean)
        ' Children here also load their own Font from resources. If a child's font key is missing,
        ' assigning Nothing makes that child inherit this page font instead.
        Me.tabBlue.Font = CType(resources.GetObject("tabBlue.Font"), System.Drawing.Font)
        ' ImageIndex picks an entry from the owning tab control's image list. A value of -1 means
        ' the tab shows no image.
        Me.tabBlue.ImageIndex = CType(resources.GetObject("tabBlue.ImageIndex"), Integer)
        Me.tabBlue.ImeMode = CType(resources.GetObject("tabBlue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabBlue.Location = CType(resources.GetObject("tabBlue.Location"), System.Drawing.Point)
        ' Name is a literal rather than a resource. It therefore stays identical across cultures,
        ' unlike the Text caption loaded below.
        Me.tabBlue.Name = "tabBlue"
        ' RightToLeft comes from resources so that a right-to-left culture can mirror text
        ' direction on this page.
        Me.tabBlue.RightToLeft = CType(resources.GetObject("tabBlue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabBlue.Size = CType(resources.GetObject("tabBlue.Size"), System.Drawing.Size)
        Me.tabBlue.TabIndex = CType(resources.GetObject("tabBlue.TabIndex"), Integer)
        ' Tag is typed Object, so code reading this label receives an Object and must convert it
        ' before comparing it as text.
        Me.tabBlue.Tag = "Blue Pages"
        ' Text is the caption drawn on the tab header. A translated resource set changes the
        ' header without touching this code.
        Me.tabBlue.Text = resources.GetString("tabBlue.Text")
        ' ToolTipText is only shown when the owning tab control has ShowToolTips turned on.
        Me.tabBlue.ToolTipText = resources.GetString("tabBlue.ToolTipText")
        Me.tabBlue.Visible = CType(resources.GetObject("tabBlue.Visible"), Boolean)
        '
        'dgBlue
        '
        Me.dgBlue.AccessibleDescription = resources.GetString("dgBlue.AccessibleDescription")
        Me.dgBlue.AccessibleName = resources.GetString("dgBlue.AccessibleName")
        ' With sorting off, clicking a column header does not reorder rows, so rows keep the order
        ' the bound data supplies.
        Me.dgBlue.AllowSorting = False
        Me.dgBlue.Anchor = CType(resources.GetObject("dgBlue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dgBlue.BackgroundImage = CType(resources.GetObject("dgBlue.BackgroundImage"), System.Drawing.Image)
        Me.dgBlue.CaptionFont = CType(resources.GetObject("dgBlue.CaptionFont"), System.Drawing.Font)
        Me.dgBlue.CaptionText = resources.GetString("dgBlue.CaptionText")
        ' The caption bar is hidden, so the CaptionFont and CaptionText loaded above have no
        ' visible effect unless code sets CaptionVisible to True again.
        Me.dgBlue.CaptionVisible = False
        ' An empty DataMember binds the grid to the top level of whatever DataSource is assigned
        ' later, not to a named table or relation inside it.
        Me.dgBlue.DataMember = ""
        Me.dgBlue.Dock = CType(resources.GetObject("dgBlue.Dock"), System.Windows.Forms.DockStyle)
        Me.dgBlue.Enabled = CType(resources.GetObject("dgBlue.Enabled"), Boolean)
        Me.dgBlue.Font = CType(resources.GetObject("dgBlue.Font"), System.Drawing.Font)
        ' Header text follows the system ControlText colour, so it tracks the Windows colour
        ' scheme rather than a fixed value.
        Me.dgBlue.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgBlue.ImeMode = CType(resources.GetObject("dgBlue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dgBlue.Location = CType(resources.GetObject("dgBlue.Location"), System.Drawing.Point)
        Me.dgBlue.Name = "dgBlue"
        ' Read-only prevents editing cells, so the bound data cannot be changed through this grid.
        Me.dgBlue.ReadOnly = True
        Me.dgBlue.RightToLeft = CType(resources.GetObject("dgBlue.RightToLeft"), System.Windows.Forms.RightToLeft)
        ' If the Dock value from resources is Fill, this Size is replaced at layout time by the
        ' page's client area less the 7-pixel DockPadding.
        Me.dgBlue.Size = CType(resources.GetObject("dgBlue.Size"), System.Drawing.Size)
        ' TabIndex sets this grid's place in keyboard focus order among its siblings on the page.
        Me.dgBlue.TabIndex = CType(resources.GetObject("dgBlue.TabIndex"), Integer)
        ' This is the same TipColumn value that dgYellow receives above.
        Me.dgBlue.TipColumn = 6
        Me.dgBlue.Visible = CType(resources.GetObject("dgBlue.Visible"), Boolean)
        '
        'tabGuide
        '
        Me.tabGuide.AccessibleDescription = resources.GetString("tabGuide.AccessibleDescription")
        Me.tabGuide.AccessibleName = resources.GetString("tabGuide.AccessibleName")
        Me.tabGuide.Anchor = CType(resources.GetObject("tabGuide.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabGuide.AutoScroll = CType(resources.GetObject("tabGuide.AutoScroll"), Boolean)
        Me.tabGuide.AutoScrollMargin = CType(resources.GetObject("tabGuide.AutoScrollMargin"), System.Drawing.Size)
        Me.tabGuide.AutoScrollMinSize = CType(resources.GetObject("tabGuide.AutoScrollMinSize"), System.Drawing.Size)
        ' The three-argument FromArgb takes red, green and blue with full opacity. ucGuideTitle
        ' below uses the same 252, 152, 16, so the title area blends into the page background.
        Me.tabGuide.BackColor = System.Drawing.Color.FromArgb(CType(252, Byte), CType(152, Byte), CType(16, Byte))
        Me.tabGuide.BackgroundImage = CType(resources.GetObject("tabGuide.BackgroundImage"), System.Drawing.Image)
        ' Six children are added in this order. The first added sits at the top of the z-order,
        ' and docked children are laid out from the last added back to the first. So if these
        ' controls dock, rtbGuide claims its edge first, and ucGuideTitle is placed last into
        ' whatever space remains.
        Me.tabGuide.Controls.Add(Me.ucGuideTitle)
        Me.tabGuide.Controls.Add(Me.picZone2)
        Me.tabGuide.Controls.Add(Me.picIzone2)
        Me.tabGuide.Controls.Add(Me.ucTIH)
        Me.tabGuide.Controls.Add(Me.lstGuide)
        Me.tabGuide.Controls.Add(Me.rtbGuide)
        Me.tabGuide.Dock = CType(resources.GetObject("tabGuide.Dock"), System.Windows.Forms.DockStyle)
        ' This page uses the same 7-pixel inset as the other tab pages, so docked content lines up
        ' across tabs.
        Me.tabGuide.DockPadding.All = 7
        Me.tabGuide.Enabled = CType(resources.GetObject("tabGuide.Enabled"), Boolean)
        ' The page font is the fallback for any child below whose own font key is missing.
        Me.tabGuide.Font = CType(resources.GetObject("tabGuide.Font"), System.Drawing.Font)
        Me.tabGuide.ImageIndex = CType(resources.GetObject("tabGuide.ImageIndex"), Integer)
        Me.tabGuide.ImeMode = CType(resources.GetObject("tabGuide.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabGuide.Location = CType(resources.GetObject("tabGuide.Location"), System.Drawing.Point)
        Me.tabGuide.Name = "tabGuide"
        Me.tabGuide.RightToLeft = CType(resources.GetObject("tabGuide.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabGuide.Size = CType(resources.GetObject("tabGuide.Size"), System.Drawing.Size)
        Me.tabGuide.TabIndex = CType(resources.GetObject("tabGuide.TabIndex"), Integer)
        Me.tabGuide.Tag = "Guide Pages"
        Me.tabGuide.Text = resources.GetString("tabGuide.Text")
        Me.tabGuide.ToolTipText = resources.GetString("tabGuide.ToolTipText")
        Me.tabGuide.Visible = CType(resources.GetObject("tabGuide.Visible"), Boolean)
        '
        'ucGuideTitle
        '
        Me.ucGuideTitle.AccessibleDescription = resources.GetString("ucGuideTitle.AccessibleDescription")
        Me.ucGuideTitle.AccessibleName = resources.GetString("ucGuideTitle.AccessibleName")
        Me.ucGuideTitle.Anchor = CType(resources.GetObject("ucGuideTitle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ucGuideTitle.AutoScroll = CType(resources.GetObject("ucGuideTitle.AutoScroll"), Boolean)
        Me.ucGuideTitle.AutoScrollMargin = CType(resources.GetObject("ucGuideTitle.AutoScrollMargin"), System.Drawing.Size)
        Me.ucGuideTitle.AutoScrollMinSize = CType(resources.GetObject("ucGuideTitle.AutoScrollMinSize"), System.Drawing.Size)
        Me.ucGuideTitle.BackColor = System.Drawing.Color.FromArgb(CType(252, Byte), CType(152, Byte), CType(16, Byte))
        Me.ucGuideTitle.BackgroundImage = CType(resources.GetObject("ucGuideTitle.BackgroundImage"), System.Drawing.Image)
        Me.ucGuideTitle.Dock = CType(resources.GetObject("ucGuideTitle.Dock"), System.Windows.Forms.DockStyle)
        Me.ucGuideTitle.Enabled = CType(resources.GetObject("ucGuideTitle.Enabled"), Boolean)
        Me.ucGuideTitle.Font = CType(resources.GetObject("ucGuideTitle.Font"), System.Drawing.Font)
        ' GuideNum, PageTitle and ProductInfo all start as empty strings, so the title control
        ' carries no text until code assigns them.
        Me.ucGuideTitle.GuideNum = ""
        Me.ucGuideTitle.ImeMode = CType(resources.GetObject("ucGuideTitle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ucGuideTitle.Location = CType(resources.GetObject("ucGuideTitle.Location"), System.Drawing.Point)
        Me.ucGuideTitle.Name = "ucGuideTitle"
        Me.ucGuideTitle.PageTitle = ""
        Me.ucGuideTitle.ProductInfo = ""
        Me.ucGuideTitle.RightToLeft = CType(resources.GetObject("ucGuideTitle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ucGuideTitle.Size = CType(resources.GetObject("ucGuideTitle.Size"), System.Drawing.Size)
        Me.ucGuideTitle.TabIndex = CType(resources.GetObject("ucGuideTitle.TabIndex"), Integer)
        Me.ucGuideTitle.Visible = CType(resources.GetObject("ucGuideTitle.Visible"), Boolean)
        '
        'picZone2
        '
        Me.picZone2.AccessibleDescription = resources.GetString("picZone2.AccessibleDescription")
        Me.picZone2.AccessibleName = resources.GetString("picZone2.AccessibleName")
        Me.picZone2.Anchor = CType(resources.GetObject("picZone2.Anchor"), System.Windows.Forms.AnchorStyles)
        ' A white background and a single-line border frame the picture. picIzone2, picZone and
        ' picIzone repeat exactly this frame.
        Me.picZone2.BackColor = System.Drawing.Color.White
        Me.picZone2.BackgroundImage = CType(resources.GetObject("picZone2.BackgroundImage"), System.Drawing.Image)
        Me.picZone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picZone2.Dock = CType(resources.GetObject("picZone2.Dock"), System.Windows.Forms.DockStyle)
        Me.picZone2.Enabled = CType(resources.GetObject("picZone2.Enabled"), Boolean)
        Me.picZone2.Font = CType(resources.GetObject("picZone2.Font"), System.Drawing.Font)
        ' The picture itself is an Image stored in the resource file, so changing it means editing
        ' the resources rather than this code. SizeMode, also from resources, decides how the
        ' image is fitted to the box.
        Me.picZone2.Image = CType(resources.GetObject("picZone2.Image"), System.Drawing.Image)
        Me.picZone2.ImeMode = CType(resources.GetObject("picZone2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picZone2.Location = CType(resources.GetObject("picZone2.Location"), System.Drawing.Point)
        Me.picZone2.Name = "picZone2"
        Me.picZone2.RightToLeft = CType(resources.GetObject("picZone2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picZone2.Size = CType(resources.GetObject("picZone2.Size"), System.Drawing.Size)
        Me.picZone2.SizeMode = CType(resources.GetObject("picZone2.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picZone2.TabIndex = CType(resources.GetObject("picZone2.TabIndex"), Integer)
        ' TabStop False keeps keyboard tab navigation from stopping on a picture that cannot take
        ' input.
        Me.picZone2.TabStop = False
        Me.picZone2.Text = resources.GetString("picZone2.Text")
        Me.picZone2.Visible = CType(resources.GetObject("picZone2.Visible"), Boolean)
        '
        'picIzone2
        '
        Me.picIzone2.AccessibleDescription = resources.GetString("picIzone2.AccessibleDescription")
        ' picIzone2 is configured identically to picZone2 apart from its own resource keys, so the
        ' two pictures share size rules, frame and colour handling.
        Me.picIzone2.AccessibleName = resources.GetString("picIzone2.AccessibleName")
        Me.picIzone2.Anchor = CType(resources.GetObject("picIzone2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picIzone2.BackColor = System.Drawing.Color.White
        Me.picIzone2.BackgroundImage = CType(resources.GetObject("picIzone2.BackgroundImage"), System.Drawing.Image)
        Me.picIzone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picIzone2.Dock = CType(resources.GetObject("picIzone2.Dock"), System.Windows.Forms.DockStyle)
        Me.picIzone2.Enabled = CType(resources.GetObject("picIzone2.Enabled"), Boolean)
        Me.picIzone2.Font = CType(resources.GetObject("picIzone2.Font"), System.Drawing.Font)
        Me.picIzone2.Image = CType(resources.GetObject("picIzone2.Image"), System.Drawing.Image)
        Me.picIzone2.ImeMode = CType(resources.GetObject("picIzone2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picIzone2.Location = CType(resources.GetObject("picIzone2.Location"), System.Drawing.Point)
        Me.picIzone2.Name = "picIzone2"
        Me.picIzone2.RightToLeft = CType(resources.GetObject("picIzone2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picIzone2.Size = CType(resources.GetObject("picIzone2.Size"), System.Drawing.Size)
        Me.picIzone2.SizeMode = CType(resources.GetObject("picIzone2.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picIzone2.TabIndex = CType(resources.GetObject("picIzone2.TabIndex"), Integer)
        Me.picIzone2.TabStop = False
        Me.picIzone2.Text = resources.GetString("picIzone2.Text")
        Me.picIzone2.Visible = CType(resources.GetObject("picIzone2.Visible"), Boolean)
        '
        'ucTIH
        '
        Me.ucTIH.AccessibleDescription = resources.GetString("ucTIH.AccessibleDescription")
        Me.ucTIH.AccessibleName = resources.GetString("ucTIH.AccessibleName")
        Me.ucTIH.Anchor = CType(resources.GetObject("ucTIH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ucTIH.AutoScroll = CType(resources.GetObject("ucTIH.AutoScroll"), Boolean)
        Me.ucTIH.AutoScrollMargin = CType(resources.GetObject("ucTIH.AutoScrollMargin"), System.Drawing.Size)
        Me.ucTIH.AutoScrollMinSize = CType(resources.GetObject("ucTIH.AutoScrollMinSize"), System.Drawing.Size)
        ' 153, 204, 153 is the same green used by tabTIH, ucTIHgrid and tabChemical, so this
        ' control blends with those pages.
        Me.ucTIH.BackColor = System.Drawing.Color.FromArgb(CType(153, Byte), CType(204, Byte), CType(153, Byte))
        Me.ucTIH.BackgroundImage = CType(resources.GetObject("ucTIH.BackgroundImage"), System.Drawing.Image)
        ' Every setting in this list is cleared: some are assigned Nothing, text settings get
        ' empty strings, and each Boolean switch is False. ucTIHgrid further down receives exactly
        ' the same starting values.
        Me.ucTIH.ChangeUnit = Nothing
        Me.ucTIH.Dock = CType(resources.GetObject("ucTIH.Dock"), System.Windows.Forms.DockStyle)
        Me.ucTIH.Enabled = CType(resources.GetObject("ucTIH.Enabled"), Boolean)
        Me.ucTIH.Font = CType(resources.GetObject("ucTIH.Font"), System.Drawing.Font)
        Me.ucTIH.ID = ""
        Me.ucTIH.ImeMode = CType(resources.GetObject("ucTIH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ucTIH.Instance = Nothing
        ' IZoneVisible and ZoneVisible begin False. Nothing in this method links them to the
        ' Visible values that picIzone2 and picZone2 load from resources.
        Me.ucTIH.IZoneVisible = False
        Me.ucTIH.LargeIsolate = ""
        Me.ucTIH.LargeProtectDay = ""
        Me.ucTIH.LargeProtectNight = ""
        Me.ucTIH.Location = CType(resources.GetObject("ucTIH.Location"), System.Drawing.Point)
        Me.ucTIH.Name = "ucTIH"
        Me.ucTIH.NameofMaterial = ""
        Me.ucTIH.RightToLeft = CType(resources.GetObject("ucTIH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ucTIH.ShowParent = False
        Me.ucTIH.ShowTIH = False
        Me.ucTIH.ShowWater = False
        Me.ucTIH.Size = CType(resources.GetObject("ucTIH.Size"), System.Drawing.Size)
        Me.ucTIH.SkipWater = False
        Me.ucTIH.SmallIsolate = ""
        Me.ucTIH.SmallProtectDay = ""
        Me.ucTIH.SmallProtectNight = ""
        Me.ucTIH.TabIndex = CType(resources.GetObject("ucTIH.TabIndex"), Integer)
        Me.ucTIH.UnmodifiedName = Nothing
        Me.ucTIH.Visible = CType(resources.GetObject("ucTIH.Visible"), Boolean)
        Me.ucTIH.ZoneVisible = False
        '
        'lstGuide
        '
        Me.lstGuide.AccessibleDescription = resources.GetString("lstGuide.AccessibleDescription")
        Me.lstGuide.AccessibleName = resources.GetString("lstGuide.AccessibleName")
        Me.lstGuide.Anchor = CType(resources.GetObject("lstGuide.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lstGuide.BackgroundImage = CType(resources.GetObject("lstGuide.BackgroundImage"), System.Drawing.Image)
        ' ColumnWidth only matters when the list runs in multi-column mode, and HorizontalExtent
        ' only when HorizontalScrollbar is True. Both still come from resources so that a culture
        ' can adjust them.
        Me.lstGuide.ColumnWidth = CType(resources.GetObject("lstGuide.ColumnWidth"), Integer)
        Me.lstGuide.Dock = CType(resources.GetObject("lstGuide.Dock"), System.Windows.Forms.DockStyle)
        Me.lstGuide.Enabled = CType(resources.GetObject("lstGuide.Enabled"), Boolean)
        Me.lstGuide.Font = CType(resources.GetObject("lstGuide.Font"), System.Drawing.Font)
        Me.lstGuide.HorizontalExtent = CType(resources.GetObject("lstGuide.HorizontalExtent"), Integer)
        Me.lstGuide.HorizontalScrollbar = CType(resources.GetObject("lstGuide.HorizontalScrollbar"), Boolean)
        Me.lstGuide.ImeMode = CType(resources.GetObject("lstGuide.ImeMode"), System.Windows.Forms.ImeMode)
        ' When IntegralHeight is True, the list height is trimmed to a whole number of item rows,
        ' so the Size loaded below may shrink slightly at run time.
        Me.lstGuide.IntegralHeight = CType(resources.GetObject("lstGuide.IntegralHeight"), Boolean)
        Me.lstGuide.ItemHeight = CType(resources.GetObject("lstGuide.ItemHeight"), Integer)
        ' The 62 entries come from the key lstGuide.Items followed by lstGuide.Items1 through
        ' lstGuide.Items61. The unsuffixed key becomes index 0 and suffix n becomes index n, for
        ' example lstGuide.Items5 lands at index 5. Adding, removing or reordering entries
        ' therefore means changing this array and the resource keys together.
        Me.lstGuide.Items.AddRange(New Object() {resources.GetString("lstGuide.Items"), resources.GetString("lstGuide.Items1"), resources.GetString("lstGuide.Items2"), resources.GetString("lstGuide.Items3"), resources.GetString("lstGuide.Items4"), resources.GetString("lstGuide.Items5"), resources.GetString("lstGuide.Items6"), resources.GetString("lstGuide.Items7"), resources.GetString("lstGuide.Items8"), resources.GetString("lstGuide.Items9"), resources.GetString("lstGuide.Items10"), resources.GetString("lstGuide.Items11"), resources.GetString("lstGuide.Items12"), resources.GetString("lstGuide.Items13"), resources.GetString("lstGuide.Items14"), resources.GetString("lstGuide.Items15"), resources.GetString("lstGuide.Items16"), resources.GetString("lstGuide.Items17"), resources.GetString("lstGuide.Items18"), resources.GetString("lstGuide.Items19"), resources.GetString("lstGuide.Items20"), resources.GetString("lstGuide.Items21"), resources.GetString("lstGuide.Items22"), resources.GetString("lstGuide.Items23"), resources.GetString("lstGuide.Items24"), resources.GetString("lstGuide.Items25"), resources.GetString("lstGuide.Items26"), resources.GetString("lstGuide.Items27"), resources.GetString("lstGuide.Items28"), resources.GetString("lstGuide.Items29"), resources.GetString("lstGuide.Items30"), resources.GetString("lstGuide.Items31"), resources.GetString("lstGuide.Items32"), resources.GetString("lstGuide.Items33"), resources.GetString("lstGuide.Items34"), resources.GetString("lstGuide.Items35"), resources.GetString("lstGuide.Items36"), resources.GetString("lstGuide.Items37"), resources.GetString("lstGuide.Items38"), resources.GetString("lstGuide.Items39"), resources.GetString("lstGuide.Items40"), resources.GetString("lstGuide.Items41"), resources.GetString("lstGuide.Items42"), resources.GetString("lstGuide.Items43"), resources.GetString("lstGuide.Items44"), resources.GetString("lstGuide.Items45"), resources.GetString("lstGuide.Items46"), resources.GetString("lstGuide.Items47"), resources.GetString("lstGuide.Items48"), resources.GetString("lstGuide.Items49"), resources.GetString("lstGuide.Items50"), resources.GetString("lstGuide.Items51"), resources.GetString("lstGuide.Items52"), resources.GetString("lstGuide.Items53"), resources.GetString("lstGuide.Items54"), resources.GetString("lstGuide.Items55"), resources.GetString("lstGuide.Items56"), resources.GetString("lstGuide.Items57"), resources.GetString("lstGuide.Items58"), resources.GetString("lstGuide.Items59"), resources.GetString("lstGuide.Items60"), resources.GetString("lstGuide.Items61")})
        Me.lstGuide.Location = CType(resources.GetObject("lstGuide.Location"), System.Drawing.Point)
        Me.lstGuide.Name = "lstGuide"
        Me.lstGuide.RightToLeft = CType(resources.GetObject("lstGuide.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lstGuide.ScrollAlwaysVisible = CType(resources.GetObject("lstGuide.ScrollAlwaysVisible"), Boolean)
        Me.lstGuide.Size = CType(resources.GetObject("lstGuide.Size"), System.Drawing.Size)
        Me.lstGuide.TabIndex = CType(resources.GetObject("lstGuide.TabIndex"), Integer)
        ' The Tag here is "Update" with a capital U, while dgTIH uses "update". A case-sensitive
        ' string comparison treats these as two different values.
        Me.lstGuide.Tag = "Update"
        Me.lstGuide.Visible = CType(resources.GetObject("lstGuide.Visible"), Boolean)
        '
        'rtbGuide
        '
        Me.rtbGuide.AccessibleDescription = resources.GetString("rtbGuide.AccessibleDescription")
        Me.rtbGuide.AccessibleName = resources.GetString("rtbGuide.AccessibleName")
        Me.rtbGuide.Anchor = CType(resources.GetObject("rtbGuide.Anchor"), System.Windows.Forms.AnchorStyles)
        ' AutoSize and the other layout values for the rich text box all come from resources, like
        ' the list box above.
        Me.rtbGuide.AutoSize = CType(resources.GetObject("rtbGuide.AutoSize"), Boolean)
        Me.rtbGuide.BackgroundImage = CType(resources.GetObject("rtbGuide.BackgroundImage"), System.Drawing.Image)
        ' BulletIndent only affects paragraphs formatted as bullets, so it has no effect on plain
        ' loaded text.
        Me.rtbGuide.BulletIndent = CType(resources.GetObject("rtbGuide.BulletIndent"), Integer)
        Me.rtbGuide.Dock = CType(resources.GetObject("rtbGuide.Dock"), System.Windows.Forms.DockStyle)
        Me.rtbGuide.Enabled = CType(resources.GetObject("rtbGuide.Enabled"), Boolean)
        Me.rtbGuide.Font = CType(resources.GetObject("rtbGuide.Font"), System.Drawing.Font)
        Me.rtbGuide.ImeMode = CType(resources.GetObject("rtbGuide.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rtbGuide.Location = CType(resources.GetObject("rtbGuide.Location"), System.Drawing.Point)
        Me.rtbGuide.MaxLength = CType(resources.GetObject("rtbGuide.MaxLength"), Integer)
        Me.rtbGuide.Multiline = CType(resources.GetObject("rtbGuide.Multiline"), Boolean)
        Me.rtbGuide.Name = "rtbGuide"
        ' ReadOnly stops the user typing, but code can still replace the text and its formatting.
        Me.rtbGuide.ReadOnly = True
        ' RightMargin is measured in pixels from the left edge. A value of 0 wraps lines at the
        ' control's own right edge.
        Me.rtbGuide.RightMargin = CType(resources.GetObject("rtbGuide.RightMargin"), Integer)
        Me.rtbGuide.RightToLeft = CType(resources.GetObject("rtbGuide.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rtbGuide.ScrollBars = CType(resources.GetObject("rtbGuide.ScrollBars"), System.Windows.Forms.RichTextBoxScrollBars)
        Me.rtbGuide.SelectionBackColor = System.Drawing.Color.Black
        Me.rtbGuide.Size = CType(resources.GetObject("rtbGuide.Size"), System.Drawing.Size)
        Me.rtbGuide.TabIndex = CType(resources.GetObject("rtbGuide.TabIndex"), Integer)
        Me.rtbGuide.Tag = "full"
        Me.rtbGuide.Text = resources.GetString("rtbGuide.Text")
        Me.rtbGuide.Visible = CType(resources.GetObject("rtbGuide.Visible"), Boolean)
        ' When WordWrap is True, lines never run past the width, so no horizontal scroll bar
        ' appears whatever the ScrollBars setting requests.
        Me.rtbGuide.WordWrap = CType(resources.GetObject("rtbGuide.WordWrap"), Boolean)
        ' ZoomFactor is read as Single. RichTextBox rejects values outside roughly 1/64 to 64 with
        ' an ArgumentOutOfRangeException, which would abort form construction at this line.
        Me.rtbGuide.ZoomFactor = CType(resources.GetObject("rtbGuide.ZoomFactor"), Single)
        '
        'tabTIH
        '
        Me.tabTIH.AccessibleDescription = resources.GetString("tabTIH.AccessibleDescription")
        Me.tabTIH.AccessibleName = resources.GetString("tabTIH.AccessibleName")
        Me.tabTIH.Anchor = CType(resources.GetObject("tabTIH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabTIH.AutoScroll = CType(resources.GetObject("tabTIH.AutoScroll"), Boolean)
        Me.tabTIH.AutoScrollMargin = CType(resources.GetObject("tabTIH.AutoScrollMargin"), System.Drawing.Size)
        Me.tabTIH.AutoScrollMinSize = CType(resources.GetObject("tabTIH.AutoScrollMinSize"), System.Drawing.Size)
        ' This is the same green as ucTIH and tabChemical, giving the TIH-related pages a shared
        ' background.
        Me.tabTIH.BackColor = System.Drawing.Color.FromArgb(CType(153, Byte), CType(204, Byte), CType(153, Byte))
        Me.tabTIH.BackgroundImage = CType(resources.GetObject("tabTIH.BackgroundImage"), System.Drawing.Image)
        ' Four children are added in this order. By the reverse-order docking rule, dgTIH, added
        ' last, is laid out first if it docks, and ucTIHgrid, added first, is laid out last.
        Me.tabTIH.Controls.Add(Me.ucTIHgrid)
        Me.tabTIH.Controls.Add(Me.picIzone)
        Me.tabTIH.Controls.Add(Me.picZone)
        Me.tabTIH.Controls.Add(Me.dgTIH)
        Me.tabTIH.Dock = CType(resources.GetObject("tabTIH.Dock"), System.Windows.Forms.DockStyle)
        Me.tabTIH.DockPadding.All = 7
        Me.tabTIH.Enabled = CType(resources.GetObject("tabTIH.Enabled"), Boolean)
        Me.tabTIH.Font = CType(resources.GetObject("tabTIH.Font"), System.Drawing.Font)
        Me.tabTIH.ImageIndex = CType(resources.GetObject("tabTIH.ImageIndex"), Integer)
        Me.tabTIH.ImeMode = CType(resources.GetObject("tabTIH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabTIH.Location = CType(resources.GetObject("tabTIH.Location"), System.Drawing.Point)
        Me.tabTIH.Name = "tabTIH"
        Me.tabTIH.RightToLeft = CType(resources.GetObject("tabTIH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabTIH.Size = CType(resources.GetObject("tabTIH.Size"), System.Drawing.Size)
        Me.tabTIH.TabIndex = CType(resources.GetObject("tabTIH.TabIndex"), Integer)
        Me.tabTIH.Tag = "TIH"
        Me.tabTIH.Text = resources.GetString("tabTIH.Text")
        Me.tabTIH.ToolTipText = resources.GetString("tabTIH.ToolTipText")
        Me.tabTIH.Visible = CType(resources.GetObject("tabTIH.Visible"), Boolean)
        '
        'ucTIHgrid
        '
        Me.ucTIHgrid.AccessibleDescription = resources.GetString("ucTIHgrid.AccessibleDescription")
        Me.ucTIHgrid.AccessibleName = resources.GetString("ucTIHgrid.AccessibleName")
        Me.ucTIHgrid.Anchor = CType(resources.GetObject("ucTIHgrid.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ucTIHgrid.AutoScroll = CType(resources.GetObject("ucTIHgrid.AutoScroll"), Boolean)
        Me.ucTIHgrid.AutoScrollMargin = CType(resources.GetObject("ucTIHgrid.AutoScrollMargin"), System.Drawing.Size)
        Me.ucTIHgrid.AutoScrollMinSize = CType(resources.GetObject("ucTIHgrid.AutoScrollMinSize"), System.Drawing.Size)
        ' ucTIHgrid gets the same colour and, in the lines that follow, the same cleared settings
        ' as ucTIH, so the two start out indistinguishable apart from their resource keys.
        Me.ucTIHgrid.BackColor = System.Drawing.Color.FromArgb(CType(153, Byte), CType(204, Byte), CType(153, Byte))
        Me.ucTIHgrid.BackgroundImage = CType(resources.GetObject("ucTIHgrid.BackgroundImage"), System.Drawing.Image)
        Me.ucTIHgrid.ChangeUnit = Nothing
        Me.ucTIHgrid.Dock = CType(resources.GetObject("ucTIHgrid.Dock"), System.Windows.Forms.DockStyle)
        Me.ucTIHgrid.Enabled = CType(resources.GetObject("ucTIHgrid.Enabled"), Boolean)
        Me.ucTIHgrid.Font = CType(resources.GetObject("ucTIHgrid.Font"), System.Drawing.Font)
        Me.ucTIHgrid.ID = ""
        Me.ucTIHgrid.ImeMode = CType(resources.GetObject("ucTIHgrid.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ucTIHgrid.Instance = Nothing
        Me.ucTIHgrid.IZoneVisible = False
        Me.ucTIHgrid.LargeIsolate = ""
        Me.ucTIHgrid.LargeProtectDay = ""
        Me.ucTIHgrid.LargeProtectNight = ""
        Me.ucTIHgrid.Location = CType(resources.GetObject("ucTIHgrid.Location"), System.Drawing.Point)
        Me.ucTIHgrid.Name = "ucTIHgrid"
        Me.ucTIHgrid.NameofMaterial = ""
        Me.ucTIHgrid.RightToLeft = CType(resources.GetObject("ucTIHgrid.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ucTIHgrid.ShowParent = False
        Me.ucTIHgrid.ShowTIH = False
        Me.ucTIHgrid.ShowWater = False
        Me.ucTIHgrid.Size = CType(resources.GetObject("ucTIHgrid.Size"), System.Drawing.Size)
        Me.ucTIHgrid.SkipWater = False
        Me.ucTIHgrid.SmallIsolate = ""
        Me.ucTIHgrid.SmallProtectDay = ""
        Me.ucTIHgrid.SmallProtectNight = ""
        Me.ucTIHgrid.TabIndex = CType(resources.GetObject("ucTIHgrid.TabIndex"), Integer)
        Me.ucTIHgrid.UnmodifiedName = Nothing
        Me.ucTIHgrid.Visible = CType(resources.GetObject("ucTIHgrid.Visible"), Boolean)
        Me.ucTIHgrid.ZoneVisible = False
        '
        'picIzone
        '
        Me.picIzone.AccessibleDescription = resources.GetString("picIzone.AccessibleDescription")
        Me.picIzone.AccessibleName = resources.GetString("picIzone.AccessibleName")
        Me.picIzone.Anchor = CType(resources.GetObject("picIzone.Anchor"), System.Windows.Forms.AnchorStyles)
        ' picIzone and picZone on the TIH page reuse the white, single-border frame of the
        ' guide-page pictures.
        Me.picIzone.BackColor = System.Drawing.Color.White
        Me.picIzone.BackgroundImage = CType(resources.GetObject("picIzone.BackgroundImage"), System.Drawing.Image)
        Me.picIzone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picIzone.Dock = CType(resources.GetObject("picIzone.Dock"), System.Windows.Forms.DockStyle)
        Me.picIzone.Enabled = CType(resources.GetObject("picIzone.Enabled"), Boolean)
        Me.picIzone.Font = CType(resources.GetObject("picIzone.Font"), System.Drawing.Font)
        Me.picIzone.Image = CType(resources.GetObject("picIzone.Image"), System.Drawing.Image)
        Me.picIzone.ImeMode = CType(resources.GetObject("picIzone.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picIzone.Location = CType(resources.GetObject("picIzone.Location"), System.Drawing.Point)
        Me.picIzone.Name = "picIzone"
        Me.picIzone.RightToLeft = CType(resources.GetObject("picIzone.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picIzone.Size = CType(resources.GetObject("picIzone.Size"), System.Drawing.Size)
        Me.picIzone.SizeMode = CType(resources.GetObject("picIzone.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picIzone.TabIndex = CType(resources.GetObject("picIzone.TabIndex"), Integer)
        Me.picIzone.TabStop = False
        Me.picIzone.Text = resources.GetString("picIzone.Text")
        Me.picIzone.Visible = CType(resources.GetObject("picIzone.Visible"), Boolean)
        '
        'picZone
        '
        Me.picZone.AccessibleDescription = resources.GetString("picZone.AccessibleDescription")
        Me.picZone.AccessibleName = resources.GetString("picZone.AccessibleName")
        Me.picZone.Anchor = CType(resources.GetObject("picZone.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picZone.BackColor = System.Drawing.Color.White
        Me.picZone.BackgroundImage = CType(resources.GetObject("picZone.BackgroundImage"), System.Drawing.Image)
        Me.picZone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picZone.Dock = CType(resources.GetObject("picZone.Dock"), System.Windows.Forms.DockStyle)
        Me.picZone.Enabled = CType(resources.GetObject("picZone.Enabled"), Boolean)
        Me.picZone.Font = CType(resources.GetObject("picZone.Font"), System.Drawing.Font)
        Me.picZone.Image = CType(resources.GetObject("picZone.Image"), System.Drawing.Image)
        Me.picZone.ImeMode = CType(resources.GetObject("picZone.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picZone.Location = CType(resources.GetObject("picZone.Location"), System.Drawing.Point)
        Me.picZone.Name = "picZone"
        Me.picZone.RightToLeft = CType(resources.GetObject("picZone.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picZone.Size = CType(resources.GetObject("picZone.Size"), System.Drawing.Size)
        Me.picZone.SizeMode = CType(resources.GetObject("picZone.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picZone.TabIndex = CType(resources.GetObject("picZone.TabIndex"), Integer)
        Me.picZone.TabStop = False
        Me.picZone.Text = resources.GetString("picZone.Text")
        Me.picZone.Visible = CType(resources.GetObject("picZone.Visible"), Boolean)
        '
        'dgTIH
        '
        Me.dgTIH.AccessibleDescription = resources.GetString("dgTIH.AccessibleDescription")
        Me.dgTIH.AccessibleName = resources.GetString("dgTIH.AccessibleName")
        Me.dgTIH.Anchor = CType(resources.GetObject("dgTIH.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dgTIH.BackgroundImage = CType(resources.GetObject("dgTIH.BackgroundImage"), System.Drawing.Image)
        Me.dgTIH.CaptionFont = CType(resources.GetObject("dgTIH.CaptionFont"), System.Drawing.Font)
        Me.dgTIH.CaptionText = resources.GetString("dgTIH.CaptionText")
        ' Caption, column headers and row headers are all switched off here. Together with
        ' ReadOnly, this leaves a bare block of cells with no header chrome.
        Me.dgTIH.CaptionVisible = False
        Me.dgTIH.ColumnHeadersVisible = False
        Me.dgTIH.DataMember = ""
        Me.dgTIH.Dock = CType(resources.GetObject("dgTIH.Dock"), System.Windows.Forms.DockStyle)
        Me.dgTIH.Enabled = CType(resources.GetObject("dgTIH.Enabled"), Boolean)
        Me.dgTIH.Font = CType(resources.GetObject("dgTIH.Font"), System.Drawing.Font)
        Me.dgTIH.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgTIH.ImeMode = CType(resources.GetObject("dgTIH.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dgTIH.Location = CType(resources.GetObject("dgTIH.Location"), System.Drawing.Point)
        Me.dgTIH.Name = "dgTIH"
        Me.dgTIH.ReadOnly = True
        Me.dgTIH.RightToLeft = CType(resources.GetObject("dgTIH.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dgTIH.RowHeadersVisible = False
        Me.dgTIH.Size = CType(resources.GetObject("dgTIH.Size"), System.Drawing.Size)
        Me.dgTIH.TabIndex = CType(resources.GetObject("dgTIH.TabIndex"), Integer)
        ' A lowercase "update", which differs in case from lstGuide's Tag.
        Me.dgTIH.Tag = "update"
        ' This is the only negative TipColumn among the grids set up in this method.
        Me.dgTIH.TipColumn = -1
        Me.dgTIH.Visible = CType(resources.GetObject("dgTIH.Visible"), Boolean)
        '
        'tabWater
        '
        Me.tabWater.AccessibleDescription = resources.GetString("tabWater.AccessibleDescription")
        Me.tabWater.AccessibleName = resources.GetString("tabWater.AccessibleName")
        Me.tabWater.Anchor = CType(resources.GetObject("tabWater.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabWater.AutoScroll = CType(resources.GetObject("tabWater.AutoScroll"), Boolean)
        Me.tabWater.AutoScrollMargin = CType(resources.GetObject("tabWater.AutoScrollMargin"), System.Drawing.Size)
        Me.tabWater.AutoScrollMinSize = CType(resources.GetObject("tabWater.AutoScrollMinSize"), System.Drawing.Size)
        ' A fixed Color.Blue rather than a resource value, so the water page looks the same under
        ' every culture.
        Me.tabWater.BackColor = System.Drawing.Color.Blue
        Me.tabWater.BackgroundImage = CType(resources.GetObject("tabWater.BackgroundImage"), System.Drawing.Image)
        Me.tabWater.Controls.Add(Me.dgWater)
        Me.tabWater.Dock = CType(resources.GetObject("tabWater.Dock"), System.Windows.Forms.DockStyle)
        Me.tabWater.DockPadding.All = 7
        Me.tabWater.Enabled = CType(resources.GetObject("tabWater.Enabled"), Boolean)
        Me.tabWater.Font = CType(resources.GetObject("tabWater.Font"), System.Drawing.Font)
        Me.tabWater.ImageIndex = CType(resources.GetObject("tabWater.ImageIndex"), Integer)
        Me.tabWater.ImeMode = CType(resources.GetObject("tabWater.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabWater.Location = CType(resources.GetObject("tabWater.Location"), System.Drawing.Point)
        Me.tabWater.Name = "tabWater"
        Me.tabWater.RightToLeft = CType(resources.GetObject("tabWater.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabWater.Size = CType(resources.GetObject("tabWater.Size"), System.Drawing.Size)
        Me.tabWater.TabIndex = CType(resources.GetObject("tabWater.TabIndex"), Integer)
        Me.tabWater.Tag = "Water Reactive"
        Me.tabWater.Text = resources.GetString("tabWater.Text")
        Me.tabWater.ToolTipText = resources.GetString("tabWater.ToolTipText")
        Me.tabWater.Visible = CType(resources.GetObject("tabWater.Visible"), Boolean)
        '
        'dgWater
        '
        Me.dgWater.AccessibleDescription = resources.GetString("dgWater.AccessibleDescription")
        Me.dgWater.AccessibleName = resources.GetString("dgWater.AccessibleName")
        Me.dgWater.Anchor = CType(resources.GetObject("dgWater.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dgWater.BackgroundImage = CType(resources.GetObject("dgWater.BackgroundImage"), System.Drawing.Image)
        Me.dgWater.CaptionFont = CType(resources.GetObject("dgWater.CaptionFont"), System.Drawing.Font)
        Me.dgWater.CaptionText = resources.GetString("dgWater.CaptionText")
        Me.dgWater.CaptionVisible = False
        Me.dgWater.DataMember = ""
        Me.dgWater.Dock = CType(resources.GetObject("dgWater.Dock"), System.Windows.Forms.DockStyle)
        Me.dgWater.Enabled = CType(resources.GetObject("dgWater.Enabled"), Boolean)
        Me.dgWater.Font = CType(resources.GetObject("dgWater.Font"), System.Drawing.Font)
        Me.dgWater.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgWater.ImeMode = CType(resources.GetObject("dgWater.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dgWater.Location = CType(resources.GetObject("dgWater.Location"), System.Drawing.Point)
        Me.dgWater.Name = "dgWater"
        Me.dgWater.ReadOnly = True
        Me.dgWater.RightToLeft = CType(resources.GetObject("dgWater.RightToLeft"), System.Windows.Forms.RightToLeft)
        ' dgWater hides row headers, as dgTIH does. dgBlue does not set this property here.
        Me.dgWater.RowHeadersVisible = False
        Me.dgWater.Size = CType(resources.GetObject("dgWater.Size"), System.Drawing.Size)
        Me.dgWater.TabIndex = CType(resources.GetObject("dgWater.TabIndex"), Integer)
        ' dgWater receives 12, the largest TipColumn value in this method.
        Me.dgWater.TipColumn = 12
        Me.dgWater.Visible = CType(resources.GetObject("dgWater.Visible"), Boolean)
        '
        'tabChemical
        '
        Me.tabChemical.AccessibleDescription = resources.GetString("tabChemical.AccessibleDescription")
        Me.tabChemical.AccessibleName = resources.GetString("tabChemical.AccessibleName")
        Me.tabChemical.Anchor = CType(resources.GetObject("tabChemical.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabChemical.AutoScroll = CType(resources.GetObject("tabChemical.AutoScroll"), Boolean)
        Me.tabChemical.AutoScrollMargin = CType(resources.GetObject("tabChemical.AutoScrollMargin"), System.Drawing.Size)
        Me.tabChemical.AutoScrollMinSize = CType(resources.GetObject("tabChemical.AutoScrollMinSize"), System.Drawing.Size)
        ' tabChemical shares the TIH pages' green rather than having a colour of its own.
        Me.tabChemical.BackColor = System.Drawing.Color.FromArgb(CType(153, Byte), CType(204, Byte), CType(153, Byte))
        Me.tabChemical.BackgroundImage = CType(resources.GetObject("tabChemical.BackgroundImage"), System.Drawing.Image)
        ' dgChemical is the only child of this page, mirroring the single-grid layout of tabBlue
        ' and tabWater.
        Me.tabChemical.Controls.Add(Me.dgChemical)
        Me.tabChemical.Dock = CType(resources.GetObject("tabChemical.Dock"), System.Windows.Forms.DockStyle)
        Me.tabChemical.DockPadding.All = 7
        Me.tabChemical.Enabled = CType(resources.GetObject("tabChemical.Enabled"), Boolean)
        Me.tabChemical.Font = CType(resources.GetObject("tabChemical.Font"), System.Drawing.Font)
        Me.tabChemical.ImageIndex = CType(resources.GetObject("tabChemical.ImageIndex"), Integer)
        Me.tabChemical.ImeMode = CType(resources.GetObject("tabChemical.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabChemical.Location = CType(resources.GetObject("tabChemical.Location"), System.Drawing.Point)
        Me.tabChemical.Name = "tabChemical"
        Me.tabChemical.RightToLeft = CType(resources.GetObject("tabChemical.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabChemical.Size = CType(resources.GetObject("tabChemical.Size"), System.Drawing.Size)
        Me.tabChemical.TabIndex = CType(resources.GetObject("tabChemical.TabIndex"), Integer)
        Me.tabChemical.Tag = "Chemical Warfare"
        Me.tabChemical.Text = resources.GetString("tabChemical.Text")
        Me.tabChemical.ToolTipText = resources.GetString("tabChemical.ToolTipText")
        Me.tabChemical.Visible = CType(resources.GetObject("tabChemical.Visible"), Boolean)
        '
        'dgChemical
        '
        Me.dgChemical.AccessibleDescription = resources.GetString("dgChemical.AccessibleDescription")
        Me.dgChemical.AccessibleName = resources.GetString("dgChemical.AccessibleName")
        Me.dgChemical.Anchor = CType(resources.GetObject("dgChemical.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dgChemical.BackgroundImage = CType(resources.GetObject("dgChemical.BackgroundImage"), System.Drawing.Image)
        Me.dgChemical.CaptionFont = CType(resources.GetObject("dgChemical.CaptionFont"), System.Drawing.Font)
        Me.dgChemical.CaptionText = resources.GetString("dgChemical.CaptionText")
        ' The caption bar is hidden here as well, so the caption font and text loaded just above
        ' stay invisible.
        Me.dgChemical.CaptionVisible = False
        Me.dgChemical.DataMember = ""
        Me.dgChemical.Dock = CType(resources.GetObject("dgChemical.Dock"), System.Windows.Forms.DockStyle)
        Me.dgChemical.Enabled = CType(resources.GetObject("dgChemical.Enabled"), Boolean)
        Me.dgChemical.Font = CType(resources.GetObject("dgChemical.Font"), System.Drawing.Font)
        Me.dgChemical.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgChemical.ImeMode = CType(resources.GetObject("dgChemical.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dgChemical.Location = CType(resources.GetObject("dgChemical.Location"), System.Drawing.Point)
        Me.dgChemical.Name = "dgChemical"
        Me.dgChemical.ReadOnly = True
        Me.dgChemical.RightToLeft = CType(resources.GetObject("dgChemical.RightToLeft"), System.Windows.Forms.RightToLeft)
        ' If the resource Dock value for this grid is Fill, this Size gives way to the page's
        ' client area minus the 7-pixel padding set on tabChemical.
        Me.dgChemical.Size = CType(resources.GetObject("dgChemical.Size"), System.Drawing.Size)

    End Sub

End Class
