' Configures the main form's history tab, print dialogs, toolbar, image lists, context menus and
' status label, and then the form itself. Almost every property value is read from the form's
' resources by a key of the form "control.Property", so a localized resource set can change text,
' sizes, positions and visibility without code changes. A few values are fixed in code, and those
' stay the same in every culture: Tag strings, TipColumn, dock padding, menu indexes and dialog
' flags. The method finishes by ending layout suspension and ISupportInitialize on the tab pages
' and grids, so it must run after every control field it touches has been created.
Imports System.Data.SqlClient
Imports ERGO2004.frmMain
Imports Leadit.ExtendedDataGrid
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports System.Text
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this method. Every control field it reads
    ''' must already hold an instance, or the first property set on it throws
    ''' NullReferenceException.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeHistoryAndToolbar()
        ' The manager looks up resources named after frmMain's type in its assembly, using the
        ' current UI culture first. GetObject returns Nothing for a missing key, and CType of
        ' Nothing gives 0 for Integer and False for Boolean, so a missing Visible or Enabled key
        ' hides or disables a control without any error.
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        '
        'dgChemical
        '
        Me.dgChemical.TabIndex = CType(resources.GetObject("dgChemical.TabIndex"), Integer)
        ' TipColumn is set in code rather than from resources, so column 4 is used whatever
        ' culture the resources come from.
        Me.dgChemical.TipColumn = 4
        Me.dgChemical.Visible = CType(resources.GetObject("dgChemical.Visible"), Boolean)
        '
        'tabHistory
        '
        Me.tabHistory.AccessibleDescription = resources.GetString("tabHistory.AccessibleDescription")
        Me.tabHistory.AccessibleName = resources.GetString("tabHistory.AccessibleName")
        Me.tabHistory.Anchor = CType(resources.GetObject("tabHistory.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabHistory.AutoScroll = CType(resources.GetObject("tabHistory.AutoScroll"), Boolean)
        Me.tabHistory.AutoScrollMargin = CType(resources.GetObject("tabHistory.AutoScrollMargin"), System.Drawing.Size)
        Me.tabHistory.AutoScrollMinSize = CType(resources.GetObject("tabHistory.AutoScrollMinSize"), System.Drawing.Size)
        Me.tabHistory.BackgroundImage = CType(resources.GetObject("tabHistory.BackgroundImage"), System.Drawing.Image)
        ' The tree view is added before the rich text box, so it sits higher in the z-order. When
        ' both are docked, z-order decides which one claims its edge first, so swapping these two
        ' lines can change the layout.
        Me.tabHistory.Controls.Add(Me.tvHistory)
        Me.tabHistory.Controls.Add(Me.rtbPrint)
        Me.tabHistory.Dock = CType(resources.GetObject("tabHistory.Dock"), System.Windows.Forms.DockStyle)
        ' A 7-pixel inset on every side keeps docked children off the tab page's border; the form
        ' uses the same value further down.
        Me.tabHistory.DockPadding.All = 7
        Me.tabHistory.Enabled = CType(resources.GetObject("tabHistory.Enabled"), Boolean)
        Me.tabHistory.Font = CType(resources.GetObject("tabHistory.Font"), System.Drawing.Font)
        Me.tabHistory.ImageIndex = CType(resources.GetObject("tabHistory.ImageIndex"), Integer)
        Me.tabHistory.ImeMode = CType(resources.GetObject("tabHistory.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabHistory.Location = CType(resources.GetObject("tabHistory.Location"), System.Drawing.Point)
        Me.tabHistory.Name = "tabHistory"
        Me.tabHistory.RightToLeft = CType(resources.GetObject("tabHistory.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabHistory.Size = CType(resources.GetObject("tabHistory.Size"), System.Drawing.Size)
        Me.tabHistory.TabIndex = CType(resources.GetObject("tabHistory.TabIndex"), Integer)
        ' The Tag is the fixed word "History" and does not come from resources, so code that
        ' compares against it works in every culture.
        Me.tabHistory.Tag = "History"
        Me.tabHistory.Text = resources.GetString("tabHistory.Text")
        Me.tabHistory.ToolTipText = resources.GetString("tabHistory.ToolTipText")
        Me.tabHistory.Visible = CType(resources.GetObject("tabHistory.Visible"), Boolean)
        '
        'tvHistory
        '
        Me.tvHistory.AccessibleDescription = resources.GetString("tvHistory.AccessibleDescription")
        Me.tvHistory.AccessibleName = resources.GetString("tvHistory.AccessibleName")
        Me.tvHistory.Anchor = CType(resources.GetObject("tvHistory.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tvHistory.BackgroundImage = CType(resources.GetObject("tvHistory.BackgroundImage"), System.Drawing.Image)
        Me.tvHistory.Dock = CType(resources.GetObject("tvHistory.Dock"), System.Windows.Forms.DockStyle)
        Me.tvHistory.Enabled = CType(resources.GetObject("tvHistory.Enabled"), Boolean)
        Me.tvHistory.Font = CType(resources.GetObject("tvHistory.Font"), System.Drawing.Font)
        Me.tvHistory.ImageIndex = CType(resources.GetObject("tvHistory.ImageIndex"), Integer)
        Me.tvHistory.ImeMode = CType(resources.GetObject("tvHistory.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tvHistory.Indent = CType(resources.GetObject("tvHistory.Indent"), Integer)
        Me.tvHistory.ItemHeight = CType(resources.GetObject("tvHistory.ItemHeight"), Integer)
        Me.tvHistory.Location = CType(resources.GetObject("tvHistory.Location"), System.Drawing.Point)
        Me.tvHistory.Name = "tvHistory"
        Me.tvHistory.RightToLeft = CType(resources.GetObject("tvHistory.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tvHistory.SelectedImageIndex = CType(resources.GetObject("tvHistory.SelectedImageIndex"), Integer)
        ' Without plus/minus glyphs the user cannot expand or collapse history nodes by clicking a
        ' glyph, so any expansion has to be done in code or by double-click.
        Me.tvHistory.ShowPlusMinus = False
        Me.tvHistory.Size = CType(resources.GetObject("tvHistory.Size"), System.Drawing.Size)
        Me.tvHistory.TabIndex = CType(resources.GetObject("tvHistory.TabIndex"), Integer)
        Me.tvHistory.Text = resources.GetString("tvHistory.Text")
        Me.tvHistory.Visible = CType(resources.GetObject("tvHistory.Visible"), Boolean)
        '
        'rtbPrint
        '
        Me.rtbPrint.AccessibleDescription = resources.GetString("rtbPrint.AccessibleDescription")
        Me.rtbPrint.AccessibleName = resources.GetString("rtbPrint.AccessibleName")
        Me.rtbPrint.Anchor = CType(resources.GetObject("rtbPrint.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rtbPrint.AutoSize = CType(resources.GetObject("rtbPrint.AutoSize"), Boolean)
        Me.rtbPrint.BackgroundImage = CType(resources.GetObject("rtbPrint.BackgroundImage"), System.Drawing.Image)
        Me.rtbPrint.BulletIndent = CType(resources.GetObject("rtbPrint.BulletIndent"), Integer)
        Me.rtbPrint.Dock = CType(resources.GetObject("rtbPrint.Dock"), System.Windows.Forms.DockStyle)
        Me.rtbPrint.Enabled = CType(resources.GetObject("rtbPrint.Enabled"), Boolean)
        Me.rtbPrint.Font = CType(resources.GetObject("rtbPrint.Font"), System.Drawing.Font)
        Me.rtbPrint.ImeMode = CType(resources.GetObject("rtbPrint.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rtbPrint.Location = CType(resources.GetObject("rtbPrint.Location"), System.Drawing.Point)
        ' MaxLength is read from resources, so a resource value that is too small would silently
        ' cap how much text the box accepts.
        Me.rtbPrint.MaxLength = CType(resources.GetObject("rtbPrint.MaxLength"), Integer)
        Me.rtbPrint.Multiline = CType(resources.GetObject("rtbPrint.Multiline"), Boolean)
        Me.rtbPrint.Name = "rtbPrint"
        Me.rtbPrint.RightMargin = CType(resources.GetObject("rtbPrint.RightMargin"), Integer)
        Me.rtbPrint.RightToLeft = CType(resources.GetObject("rtbPrint.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rtbPrint.ScrollBars = CType(resources.GetObject("rtbPrint.ScrollBars"), System.Windows.Forms.RichTextBoxScrollBars)
        Me.rtbPrint.Size = CType(resources.GetObject("rtbPrint.Size"), System.Drawing.Size)
        Me.rtbPrint.TabIndex = CType(resources.GetObject("rtbPrint.TabIndex"), Integer)
        Me.rtbPrint.Text = resources.GetString("rtbPrint.Text")
        Me.rtbPrint.Visible = CType(resources.GetObject("rtbPrint.Visible"), Boolean)
        Me.rtbPrint.WordWrap = CType(resources.GetObject("rtbPrint.WordWrap"), Boolean)
        ' ZoomFactor must be a Single, and RichTextBox rejects values outside its supported range.
        ' A bad resource value therefore fails here, during form construction.
        Me.rtbPrint.ZoomFactor = CType(resources.GetObject("rtbPrint.ZoomFactor"), Single)
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowSelection = True
        Me.PrintDialog1.AllowSomePages = True
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AccessibleDescription = resources.GetString("PrintPreviewDialog1.AccessibleDescription")
        Me.PrintPreviewDialog1.AccessibleName = resources.GetString("PrintPreviewDialog1.AccessibleName")
        Me.PrintPreviewDialog1.Anchor = CType(resources.GetObject("PrintPreviewDialog1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PrintPreviewDialog1.AutoScaleBaseSize = CType(resources.GetObject("PrintPreviewDialog1.AutoScaleBaseSize"), System.Drawing.Size)
        Me.PrintPreviewDialog1.AutoScroll = CType(resources.GetObject("PrintPreviewDialog1.AutoScroll"), Boolean)
        Me.PrintPreviewDialog1.AutoScrollMargin = CType(resources.GetObject("PrintPreviewDialog1.AutoScrollMargin"), System.Drawing.Size)
        Me.PrintPreviewDialog1.AutoScrollMinSize = CType(resources.GetObject("PrintPreviewDialog1.AutoScrollMinSize"), System.Drawing.Size)
        Me.PrintPreviewDialog1.BackgroundImage = CType(resources.GetObject("PrintPreviewDialog1.BackgroundImage"), System.Drawing.Image)
        Me.PrintPreviewDialog1.ClientSize = CType(resources.GetObject("PrintPreviewDialog1.ClientSize"), System.Drawing.Size)
        Me.PrintPreviewDialog1.Dock = CType(resources.GetObject("PrintPreviewDialog1.Dock"), System.Windows.Forms.DockStyle)
        ' Sharing PrintDocument1 means a preview raises the same print events as a real print job.
        ' Printing state that those events keep must be reset between the preview and the print.
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = CType(resources.GetObject("PrintPreviewDialog1.Enabled"), Boolean)
        Me.PrintPreviewDialog1.Font = CType(resources.GetObject("PrintPreviewDialog1.Font"), System.Drawing.Font)
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.ImeMode = CType(resources.GetObject("PrintPreviewDialog1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PrintPreviewDialog1.Location = CType(resources.GetObject("PrintPreviewDialog1.Location1"), System.Drawing.Point)
        Me.PrintPreviewDialog1.MaximumSize = CType(resources.GetObject("PrintPreviewDialog1.MaximumSize"), System.Drawing.Size)
        Me.PrintPreviewDialog1.MinimumSize = CType(resources.GetObject("PrintPreviewDialog1.MinimumSize"), System.Drawing.Size)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.RightToLeft = CType(resources.GetObject("PrintPreviewDialog1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PrintPreviewDialog1.StartPosition = CType(resources.GetObject("PrintPreviewDialog1.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.PrintPreviewDialog1.Text = resources.GetString("PrintPreviewDialog1.Text")
        ' Color.Empty as TransparencyKey means no colour of the preview window is made
        ' see-through.
        Me.PrintPreviewDialog1.TransparencyKey = System.Drawing.Color.Empty
        Me.PrintPreviewDialog1.Visible = CType(resources.GetObject("PrintPreviewDialog1.Visible"), Boolean)
        '
        'ToolBar1
        '
        Me.ToolBar1.AccessibleDescription = resources.GetString("ToolBar1.AccessibleDescription")
        Me.ToolBar1.AccessibleName = resources.GetString("ToolBar1.AccessibleName")
        Me.ToolBar1.Anchor = CType(resources.GetObject("ToolBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBar1.Appearance = CType(resources.GetObject("ToolBar1.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBar1.AutoSize = CType(resources.GetObject("ToolBar1.AutoSize"), Boolean)
        Me.ToolBar1.BackgroundImage = CType(resources.GetObject("ToolBar1.BackgroundImage"), System.Drawing.Image)
        ' AddRange order is the left-to-right order on screen and the index order in Buttons.
        ' Search comes first, then a separator, then Print, then a second separator, and then the
        ' ten page buttons from placard to chemical.
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlbtnSearch, Me.seperator1, Me.tlbtnPrint, Me.seperator, Me.tlbtnPlacard, Me.tlbtnRail, Me.tlbtnRoad, Me.tlbtnYellow, Me.tlbtnBlue, Me.tlbtnGuide, Me.tlbtnTIH, Me.tlbtnWater, Me.tlbtnChemical})
        Me.ToolBar1.ButtonSize = CType(resources.GetObject("ToolBar1.ButtonSize"), System.Drawing.Size)
        Me.ToolBar1.Dock = CType(resources.GetObject("ToolBar1.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBar1.DropDownArrows = CType(resources.GetObject("ToolBar1.DropDownArrows"), Boolean)
        Me.ToolBar1.Enabled = CType(resources.GetObject("ToolBar1.Enabled"), Boolean)
        Me.ToolBar1.Font = CType(resources.GetObject("ToolBar1.Font"), System.Drawing.Font)
        ' Each button's ImageIndex refers to an image in ImageList1, so reordering or removing
        ' images in that list changes which icon each button shows.
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.ImeMode = CType(resources.GetObject("ToolBar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBar1.Location = CType(resources.GetObject("ToolBar1.Location"), System.Drawing.Point)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.RightToLeft = CType(resources.GetObject("ToolBar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        ' With ShowToolTips on, each button's ToolTipText, also read from resources, appears on
        ' hover.
        Me.ToolBar1.ShowToolTips = CType(resources.GetObject("ToolBar1.ShowToolTips"), Boolean)
        Me.ToolBar1.Size = CType(resources.GetObject("ToolBar1.Size"), System.Drawing.Size)
        Me.ToolBar1.TabIndex = CType(resources.GetObject("ToolBar1.TabIndex"), Integer)
        Me.ToolBar1.TextAlign = CType(resources.GetObject("ToolBar1.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolBar1.Visible = CType(resources.GetObject("ToolBar1.Visible"), Boolean)
        Me.ToolBar1.Wrappable = CType(resources.GetObject("ToolBar1.Wrappable"), Boolean)
        '
        'tlbtnSearch
        '
        Me.tlbtnSearch.Enabled = CType(resources.GetObject("tlbtnSearch.Enabled"), Boolean)
        Me.tlbtnSearch.ImageIndex = CType(resources.GetObject("tlbtnSearch.ImageIndex"), Integer)
        Me.tlbtnSearch.Tag = "search"
        Me.tlbtnSearch.Text = resources.GetString("tlbtnSearch.Text")
        Me.tlbtnSearch.ToolTipText = resources.GetString("tlbtnSearch.ToolTipText")
        Me.tlbtnSearch.Visible = CType(resources.GetObject("tlbtnSearch.Visible"), Boolean)
        '
        'seperator1
        '
        Me.seperator1.Enabled = CType(resources.GetObject("seperator1.Enabled"), Boolean)
        Me.seperator1.ImageIndex = CType(resources.GetObject("seperator1.ImageIndex"), Integer)
        ' The Separator style draws a gap instead of a pushable button; the resource-driven
        ' Enabled, ImageIndex and Text values of the separator have no visible effect.
        Me.seperator1.Style = CType(System.Windows.Forms.ToolBarButtonStyle.Separator, System.Windows.Forms.ToolBarButtonStyle)
        ' This separator's Tag is an empty string, while the other separator's Tag is never set
        ' and stays Nothing. Code that reads Tag from a clicked button must allow for both.
        Me.seperator1.Tag = ""
        Me.seperator1.Text = resources.GetString("seperator1.Text")
        Me.seperator1.ToolTipText = resources.GetString("seperator1.ToolTipText")
        Me.seperator1.Visible = CType(resources.GetObject("seperator1.Visible"), Boolean)
        '
        'tlbtnPrint
        '
        Me.tlbtnPrint.Enabled = CType(resources.GetObject("tlbtnPrint.Enabled"), Boolean)
        Me.tlbtnPrint.ImageIndex = CType(resources.GetObject("tlbtnPrint.ImageIndex"), Integer)
        Me.tlbtnPrint.Tag = "print"
        Me.tlbtnPrint.Text = resources.GetString("tlbtnPrint.Text")
        Me.tlbtnPrint.ToolTipText = resources.GetString("tlbtnPrint.ToolTipText")
        Me.tlbtnPrint.Visible = CType(resources.GetObject("tlbtnPrint.Visible"), Boolean)
        '
        'seperator
        '
        Me.seperator.Enabled = CType(resources.GetObject("seperator.Enabled"), Boolean)
        Me.seperator.ImageIndex = CType(resources.GetObject("seperator.ImageIndex"), Integer)
        Me.seperator.Style = CType(System.Windows.Forms.ToolBarButtonStyle.Separator, System.Windows.Forms.ToolBarButtonStyle)
        Me.seperator.Text = resources.GetString("seperator.Text")
        Me.seperator.ToolTipText = resources.GetString("seperator.ToolTipText")
        Me.seperator.Visible = CType(resources.GetObject("seperator.Visible"), Boolean)
        '
        'tlbtnPlacard
        '
        Me.tlbtnPlacard.Enabled = CType(resources.GetObject("tlbtnPlacard.Enabled"), Boolean)
        Me.tlbtnPlacard.ImageIndex = CType(resources.GetObject("tlbtnPlacard.ImageIndex"), Integer)
        ' Placard, rail, road, yellow, blue, guide, tih, water and chemical each follow the same
        ' pattern. Their Tag words are unique across the toolbar, and any new button needs a Tag
        ' that does not repeat one already used.
        Me.tlbtnPlacard.Tag = "placard"
        Me.tlbtnPlacard.Text = resources.GetString("tlbtnPlacard.Text")
        Me.tlbtnPlacard.ToolTipText = resources.GetString("tlbtnPlacard.ToolTipText")
        Me.tlbtnPlacard.Visible = CType(resources.GetObject("tlbtnPlacard.Visible"), Boolean)
        '
        'tlbtnRail
        '
        Me.tlbtnRail.Enabled = CType(resources.GetObject("tlbtnRail.Enabled"), Boolean)
        Me.tlbtnRail.ImageIndex = CType(resources.GetObject("tlbtnRail.ImageIndex"), Integer)
        Me.tlbtnRail.Tag = "rail"
        Me.tlbtnRail.Text = resources.GetString("tlbtnRail.Text")
        Me.tlbtnRail.ToolTipText = resources.GetString("tlbtnRail.ToolTipText")
        Me.tlbtnRail.Visible = CType(resources.GetObject("tlbtnRail.Visible"), Boolean)
        '
        'tlbtnRoad
        '
        Me.tlbtnRoad.Enabled = CType(resources.GetObject("tlbtnRoad.Enabled"), Boolean)
        Me.tlbtnRoad.ImageIndex = CType(resources.GetObject("tlbtnRoad.ImageIndex"), Integer)
        Me.tlbtnRoad.Tag = "road"
        Me.tlbtnRoad.Text = resources.GetString("tlbtnRoad.Text")
        Me.tlbtnRoad.ToolTipText = resources.GetString("tlbtnRoad.ToolTipText")
        Me.tlbtnRoad.Visible = CType(resources.GetObject("tlbtnRoad.Visible"), Boolean)
        '
        'tlbtnYellow
        '
        Me.tlbtnYellow.Enabled = CType(resources.GetObject("tlbtnYellow.Enabled"), Boolean)
        Me.tlbtnYellow.ImageIndex = CType(resources.GetObject("tlbtnYellow.ImageIndex"), Integer)
        Me.tlbtnYellow.Tag = "yellow"
        Me.tlbtnYellow.Text = resources.GetString("tlbtnYellow.Text")
        Me.tlbtnYellow.ToolTipText = resources.GetString("tlbtnYellow.ToolTipText")
        Me.tlbtnYellow.Visible = CType(resources.GetObject("tlbtnYellow.Visible"), Boolean)
        '
        'tlbtnBlue
        '
        Me.tlbtnBlue.Enabled = CType(resources.GetObject("tlbtnBlue.Enabled"), Boolean)
        Me.tlbtnBlue.ImageIndex = CType(resources.GetObject("tlbtnBlue.ImageIndex"), Integer)
        Me.tlbtnBlue.Tag = "blue"
        Me.tlbtnBlue.Text = resources.GetString("tlbtnBlue.Text")
        Me.tlbtnBlue.ToolTipText = resources.GetString("tlbtnBlue.ToolTipText")
        Me.tlbtnBlue.Visible = CType(resources.GetObject("tlbtnBlue.Visible"), Boolean)
        '
        'tlbtnGuide
        '
        Me.tlbtnGuide.Enabled = CType(resources.GetObject("tlbtnGuide.Enabled"), Boolean)
        Me.tlbtnGuide.ImageIndex = CType(resources.GetObject("tlbtnGuide.ImageIndex"), Integer)
        Me.tlbtnGuide.Tag = "guide"
        Me.tlbtnGuide.Text = resources.GetString("tlbtnGuide.Text")
        Me.tlbtnGuide.ToolTipText = resources.GetString("tlbtnGuide.ToolTipText")
        Me.tlbtnGuide.Visible = CType(resources.GetObject("tlbtnGuide.Visible"), Boolean)
        '
        'tlbtnTIH
        '
        Me.tlbtnTIH.Enabled = CType(resources.GetObject("tlbtnTIH.Enabled"), Boolean)
        Me.tlbtnTIH.ImageIndex = CType(resources.GetObject("tlbtnTIH.ImageIndex"), Integer)
        Me.tlbtnTIH.Tag = "tih"
        Me.tlbtnTIH.Text = resources.GetString("tlbtnTIH.Text")
        Me.tlbtnTIH.ToolTipText = resources.GetString("tlbtnTIH.ToolTipText")
        Me.tlbtnTIH.Visible = CType(resources.GetObject("tlbtnTIH.Visible"), Boolean)
        '
        'tlbtnWater
        '
        Me.tlbtnWater.Enabled = CType(resources.GetObject("tlbtnWater.Enabled"), Boolean)
        Me.tlbtnWater.ImageIndex = CType(resources.GetObject("tlbtnWater.ImageIndex"), Integer)
        Me.tlbtnWater.Tag = "water"
        Me.tlbtnWater.Text = resources.GetString("tlbtnWater.Text")
        Me.tlbtnWater.ToolTipText = resources.GetString("tlbtnWater.ToolTipText")
        Me.tlbtnWater.Visible = CType(resources.GetObject("tlbtnWater.Visible"), Boolean)
        '
        'tlbtnChemical
        '
        Me.tlbtnChemical.Enabled = CType(resources.GetObject("tlbtnChemical.Enabled"), Boolean)
        Me.tlbtnChemical.ImageIndex = CType(resources.GetObject("tlbtnChemical.ImageIndex"), Integer)
        Me.tlbtnChemical.Tag = "chemical"
        Me.tlbtnChemical.Text = resources.GetString("tlbtnChemical.Text")
        Me.tlbtnChemical.ToolTipText = resources.GetString("tlbtnChemical.ToolTipText")
        Me.tlbtnChemical.Visible = CType(resources.GetObject("tlbtnChemical.Visible"), Boolean)
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = CType(resources.GetObject("ImageList1.ImageSize"), System.Drawing.Size)
        ' ImageStream holds the toolbar icons in one serialized blob. Adding or reordering icons
        ' changes the indexes that the buttons' ImageIndex values point to.
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        ' Transparent as TransparentColor means no pixel colour in the images is masked out.
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ctxHistory
        '
        Me.ctxHistory.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHistoryDelete})
        Me.ctxHistory.RightToLeft = CType(resources.GetObject("ctxHistory.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'mnuHistoryDelete
        '
        Me.mnuHistoryDelete.Enabled = CType(resources.GetObject("mnuHistoryDelete.Enabled"), Boolean)
        ' Index 0 makes the delete entry the first and only item of its context menu.
        Me.mnuHistoryDelete.Index = 0
        Me.mnuHistoryDelete.Shortcut = CType(resources.GetObject("mnuHistoryDelete.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuHistoryDelete.ShowShortcut = CType(resources.GetObject("mnuHistoryDelete.ShowShortcut"), Boolean)
        Me.mnuHistoryDelete.Text = resources.GetString("mnuHistoryDelete.Text")
        Me.mnuHistoryDelete.Visible = CType(resources.GetObject("mnuHistoryDelete.Visible"), Boolean)
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = CType(resources.GetObject("ImageList2.ImageSize"), System.Drawing.Size)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'ctxIndex
        '
        Me.ctxIndex.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTOC})
        Me.ctxIndex.RightToLeft = CType(resources.GetObject("ctxIndex.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'mnuTOC
        '
        Me.mnuTOC.Enabled = CType(resources.GetObject("mnuTOC.Enabled"), Boolean)
        Me.mnuTOC.Index = 0
        Me.mnuTOC.Shortcut = CType(resources.GetObject("mnuTOC.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuTOC.ShowShortcut = CType(resources.GetObject("mnuTOC.ShowShortcut"), Boolean)
        Me.mnuTOC.Text = resources.GetString("mnuTOC.Text")
        Me.mnuTOC.Visible = CType(resources.GetObject("mnuTOC.Visible"), Boolean)
        '
        'lblStatus
        '
        Me.lblStatus.AccessibleDescription = resources.GetString("lblStatus.AccessibleDescription")
        Me.lblStatus.AccessibleName = resources.GetString("lblStatus.AccessibleName")
        Me.lblStatus.Anchor = CType(resources.GetObject("lblStatus.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = CType(resources.GetObject("lblStatus.AutoSize"), Boolean)
        Me.lblStatus.Dock = CType(resources.GetObject("lblStatus.Dock"), System.Windows.Forms.DockStyle)
        Me.lblStatus.Enabled = CType(resources.GetObject("lblStatus.Enabled"), Boolean)
        Me.lblStatus.Font = CType(resources.GetObject("lblStatus.Font"), System.Drawing.Font)
        Me.lblStatus.Image = CType(resources.GetObject("lblStatus.Image"), System.Drawing.Image)
        Me.lblStatus.ImageAlign = CType(resources.GetObject("lblStatus.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblStatus.ImageIndex = CType(resources.GetObject("lblStatus.ImageIndex"), Integer)
        Me.lblStatus.ImeMode = CType(resources.GetObject("lblStatus.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblStatus.Location = CType(resources.GetObject("lblStatus.Location"), System.Drawing.Point)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = CType(resources.GetObject("lblStatus.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblStatus.Size = CType(resources.GetObject("lblStatus.Size"), System.Drawing.Size)
        Me.lblStatus.TabIndex = CType(resources.GetObject("lblStatus.TabIndex"), Integer)
        Me.lblStatus.Text = resources.GetString("lblStatus.Text")
        Me.lblStatus.TextAlign = CType(resources.GetObject("lblStatus.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblStatus.Visible = CType(resources.GetObject("lblStatus.Visible"), Boolean)
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnSearch
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        ' With AutoScale off, the form is not rescaled to the system font. The AutoScaleBaseSize
        ' from resources is still assigned but does not drive scaling.
        Me.AutoScale = False
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        ' The status label is added first, then the toolbar, then the tab control, and this order
        ' sets their z-order. With docked controls, that order decides which control is laid out
        ' against the form's edges first, so reordering these lines can overlap or shift them.
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.TabControl1)
        ' The form uses the same 7-pixel dock inset as the history tab page.
        Me.DockPadding.All = 7
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        ' The main menu is attached here, so it appears as soon as the form is shown.
        Me.Menu = Me.mnuMain
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmMain"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        ' The ResumeLayout calls and EndInit calls come last, after every property is set. That
        ' way each tab page, panel and group box lays out once with its final values, and each
        ' grid completes initialization only with its settings and data source in place. Passing
        ' False ends the suspension without forcing an immediate layout pass.
        Me.TabControl1.ResumeLayout(False)
        Me.tabSearch.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.grpSortOrder.ResumeLayout(False)
        ' EndInit on each DataGrid is paired with a BeginInit on the same grid. Leaving out either
        ' call, or running this one before the grid's properties are set, can make the grid apply
        ' its bindings and styles too early.
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabWhite.ResumeLayout(False)
        Me.tabYellow.ResumeLayout(False)
        CType(Me.dgYellow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBlue.ResumeLayout(False)
        CType(Me.dgBlue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGuide.ResumeLayout(False)
        Me.tabTIH.ResumeLayout(False)
        CType(Me.dgTIH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabWater.ResumeLayout(False)
        CType(Me.dgWater, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabChemical.ResumeLayout(False)
        CType(Me.dgChemical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHistory.ResumeLayout(False)
        ' The form's own ResumeLayout runs after all its children have resumed, so the single
        ' layout pass at show time sees every child in its final state.
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
