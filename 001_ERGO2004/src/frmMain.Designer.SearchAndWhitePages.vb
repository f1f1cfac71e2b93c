' Configures the search controls on frmMain (an identifier label and text box, search and reset
' buttons, a results grid) and the White Pages and Yellow Pages tab pages with their children.
' InitializeSearchAndWhitePages builds one ResourceManager over the frmMain resources. It copies
' most property values from it under keys shaped "controlName.Property", so text, layout, images
' and visibility come from the resource set for the current UI culture rather than from code. A
' smaller set of values is fixed in code and does not change with culture: read-only flags,
' colours, borders, row height, caption visibility and tab tags. Every control field it assigns
' must already be constructed before it runs, or the first property assignment on that field
' throws a NullReferenceException.
#Region "Imports"

Imports TDGData
Imports System.Data.OleDb
Imports Leadit.ExtendedDataGrid
Imports System.Windows.Forms.Print
#End Region   'Imports


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeSearchAndWhitePages()
        ' The manager is keyed on the frmMain type, so it reads the resources embedded under that
        ' type's name and resolves them for the current UI culture, falling back to the neutral
        ' resources. Each lookup below passes a string key. If a key has no entry, GetObject
        ' returns Nothing, and CType turns that into the target type's default: False for Visible
        ' or Enabled (hiding or disabling the control), 0 for TabIndex, and Nothing for Font or
        ' Image. Renaming a control without renaming its resource keys therefore changes its
        ' appearance without any error.
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        '
        'lblUNID
        '
        Me.lblUNID.Font = CType(resources.GetObject("lblUNID.Font"), System.Drawing.Font)
        ' Unlike the other controls in this method, lblUNID is given no AccessibleName or
        ' AccessibleDescription here. Its image can come either from the Image resource directly
        ' or from an ImageList entry chosen by ImageIndex.
        Me.lblUNID.Image = CType(resources.GetObject("lblUNID.Image"), System.Drawing.Image)
        Me.lblUNID.ImageAlign = CType(resources.GetObject("lblUNID.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblUNID.ImageIndex = CType(resources.GetObject("lblUNID.ImageIndex"), Integer)
        Me.lblUNID.ImeMode = CType(resources.GetObject("lblUNID.ImeMode"), System.Windows.Forms.ImeMode)
        ' Location and Size are pixel values relative to the parent container. Because they come
        ' from resources, a culture-specific resource file can move or widen the label to fit
        ' longer translated text without a code change.
        Me.lblUNID.Location = CType(resources.GetObject("lblUNID.Location"), System.Drawing.Point)
        Me.lblUNID.Name = "lblUNID"
        Me.lblUNID.RightToLeft = CType(resources.GetObject("lblUNID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblUNID.Size = CType(resources.GetObject("lblUNID.Size"), System.Drawing.Size)
        Me.lblUNID.TabIndex = CType(resources.GetObject("lblUNID.TabIndex"), Integer)
        ' Text is read with GetString because it is stored as a string resource. A missing key
        ' gives Nothing, which a Label shows as empty text.
        Me.lblUNID.Text = resources.GetString("lblUNID.Text")
        Me.lblUNID.TextAlign = CType(resources.GetObject("lblUNID.TextAlign"), System.Drawing.ContentAlignment)
        ' Whether the identifier label appears at all is a resource value, so it can differ
        ' between cultures. A missing key hides it, because CType turns Nothing into False.
        Me.lblUNID.Visible = CType(resources.GetObject("lblUNID.Visible"), Boolean)
        '
        'txtUNID
        '
        Me.txtUNID.AccessibleDescription = resources.GetString("txtUNID.AccessibleDescription")
        ' AccessibleName and AccessibleDescription are the strings reported to screen readers and
        ' other accessibility clients. Loading them from resources lets them be translated along
        ' with the visible text.
        Me.txtUNID.AccessibleName = resources.GetString("txtUNID.AccessibleName")
        Me.txtUNID.Anchor = CType(resources.GetObject("txtUNID.Anchor"), System.Windows.Forms.AnchorStyles)
        ' For a single-line TextBox, AutoSize makes the height follow the font. When this flag is
        ' True, the Font loaded a few lines later also decides how tall the identifier box is.
        Me.txtUNID.AutoSize = CType(resources.GetObject("txtUNID.AutoSize"), Boolean)
        Me.txtUNID.BackgroundImage = CType(resources.GetObject("txtUNID.BackgroundImage"), System.Drawing.Image)
        Me.txtUNID.Dock = CType(resources.GetObject("txtUNID.Dock"), System.Windows.Forms.DockStyle)
        Me.txtUNID.Enabled = CType(resources.GetObject("txtUNID.Enabled"), Boolean)
        Me.txtUNID.Font = CType(resources.GetObject("txtUNID.Font"), System.Drawing.Font)
        Me.txtUNID.ImeMode = CType(resources.GetObject("txtUNID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtUNID.Location = CType(resources.GetObject("txtUNID.Location"), System.Drawing.Point)
        ' MaxLength caps how many characters the user can type into the identifier box. A resource
        ' value of 0 does not block typing; it removes the explicit cap instead.
        Me.txtUNID.MaxLength = CType(resources.GetObject("txtUNID.MaxLength"), Integer)
        Me.txtUNID.Multiline = CType(resources.GetObject("txtUNID.Multiline"), Boolean)
        Me.txtUNID.Name = "txtUNID"
        ' PasswordChar passes through CType to Char. The null character leaves the typed
        ' identifier readable, while any other character would be drawn in place of every typed
        ' character.
        Me.txtUNID.PasswordChar = CType(resources.GetObject("txtUNID.PasswordChar"), Char)
        Me.txtUNID.RightToLeft = CType(resources.GetObject("txtUNID.RightToLeft"), System.Windows.Forms.RightToLeft)
        ' ScrollBars and WordWrap only show a visible effect when Multiline, loaded just above, is
        ' True. For a single-line box they are kept as values but change nothing on screen.
        Me.txtUNID.ScrollBars = CType(resources.GetObject("txtUNID.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtUNID.Size = CType(resources.GetObject("txtUNID.Size"), System.Drawing.Size)
        Me.txtUNID.TabIndex = CType(resources.GetObject("txtUNID.TabIndex"), Integer)
        ' The starting identifier text is a resource string, so the box can begin pre-filled.
        ' Anything that reads txtUNID.Text before the user types sees this value.
        Me.txtUNID.Text = resources.GetString("txtUNID.Text")
        Me.txtUNID.TextAlign = CType(resources.GetObject("txtUNID.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        ' A missing Visible key hides the identifier box, which would leave the search without its
        ' input field on screen.
        Me.txtUNID.Visible = CType(resources.GetObject("txtUNID.Visible"), Boolean)
        Me.txtUNID.WordWrap = CType(resources.GetObject("txtUNID.WordWrap"), Boolean)
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleDescription = resources.GetString("btnSearch.AccessibleDescription")
        ' btnSearch and btnReset load the same set of properties in the same order. A style change
        ' made in the resources for one button does not carry over to the other unless it gets
        ' matching entries.
        Me.btnSearch.AccessibleName = resources.GetString("btnSearch.AccessibleName")
        Me.btnSearch.Anchor = CType(resources.GetObject("btnSearch.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.BackgroundImage = CType(resources.GetObject("btnSearch.BackgroundImage"), System.Drawing.Image)
        Me.btnSearch.Dock = CType(resources.GetObject("btnSearch.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSearch.Enabled = CType(resources.GetObject("btnSearch.Enabled"), Boolean)
        ' FlatStyle decides how the button is drawn. With FlatStyle.System the operating system
        ' draws the button and Image and ImageAlign are not shown, so the image settings below
        ' only appear when the resource picks another style.
        Me.btnSearch.FlatStyle = CType(resources.GetObject("btnSearch.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSearch.Font = CType(resources.GetObject("btnSearch.Font"), System.Drawing.Font)
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageAlign = CType(resources.GetObject("btnSearch.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSearch.ImageIndex = CType(resources.GetObject("btnSearch.ImageIndex"), Integer)
        Me.btnSearch.ImeMode = CType(resources.GetObject("btnSearch.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSearch.Location = CType(resources.GetObject("btnSearch.Location"), System.Drawing.Point)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.RightToLeft = CType(resources.GetObject("btnSearch.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSearch.Size = CType(resources.GetObject("btnSearch.Size"), System.Drawing.Size)
        Me.btnSearch.TabIndex = CType(resources.GetObject("btnSearch.TabIndex"), Integer)
        ' Tag is set in code to an empty string rather than left as Nothing, so reading
        ' btnSearch.Tag as a string yields "" instead of Nothing. btnReset gets no Tag in this
        ' method.
        Me.btnSearch.Tag = ""
        Me.btnSearch.Text = resources.GetString("btnSearch.Text")
        Me.btnSearch.TextAlign = CType(resources.GetObject("btnSearch.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSearch.Visible = CType(resources.GetObject("btnSearch.Visible"), Boolean)
        '
        'btnReset
        '
        Me.btnReset.AccessibleDescription = resources.GetString("btnReset.AccessibleDescription")
        Me.btnReset.AccessibleName = resources.GetString("btnReset.AccessibleName")
        Me.btnReset.Anchor = CType(resources.GetObject("btnReset.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnReset.BackgroundImage = CType(resources.GetObject("btnReset.BackgroundImage"), System.Drawing.Image)
        Me.btnReset.Dock = CType(resources.GetObject("btnReset.Dock"), System.Windows.Forms.DockStyle)
        ' Whether reset is clickable at start-up comes from the resource value alone, not from any
        ' search state. A missing key leaves it disabled.
        Me.btnReset.Enabled = CType(resources.GetObject("btnReset.Enabled"), Boolean)
        Me.btnReset.FlatStyle = CType(resources.GetObject("btnReset.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnReset.Font = CType(resources.GetObject("btnReset.Font"), System.Drawing.Font)
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.ImageAlign = CType(resources.GetObject("btnReset.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnReset.ImageIndex = CType(resources.GetObject("btnReset.ImageIndex"), Integer)
        Me.btnReset.ImeMode = CType(resources.GetObject("btnReset.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnReset.Location = CType(resources.GetObject("btnReset.Location"), System.Drawing.Point)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.RightToLeft = CType(resources.GetObject("btnReset.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnReset.Size = CType(resources.GetObject("btnReset.Size"), System.Drawing.Size)
        Me.btnReset.TabIndex = CType(resources.GetObject("btnReset.TabIndex"), Integer)
        Me.btnReset.Text = resources.GetString("btnReset.Text")
        Me.btnReset.TextAlign = CType(resources.GetObject("btnReset.TextAlign"), System.Drawing.ContentAlignment)
        ' As with the search button, a missing Visible entry hides btnReset entirely.
        Me.btnReset.Visible = CType(resources.GetObject("btnReset.Visible"), Boolean)
        '
        'dgResults
        '
        Me.dgResults.AccessibleDescription = resources.GetString("dgResults.AccessibleDescription")
        Me.dgResults.AccessibleName = resources.GetString("dgResults.AccessibleName")
        Me.dgResults.Anchor = CType(resources.GetObject("dgResults.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dgResults.BackgroundImage = CType(resources.GetObject("dgResults.BackgroundImage"), System.Drawing.Image)
        ' The caption font and text are still loaded even though CaptionVisible is forced to False
        ' just below. They only take effect if CaptionVisible is later set to True.
        Me.dgResults.CaptionFont = CType(resources.GetObject("dgResults.CaptionFont"), System.Drawing.Font)
        Me.dgResults.CaptionText = resources.GetString("dgResults.CaptionText")
        ' The caption bar is hidden in code rather than from resources, so no resource culture can
        ' bring it back.
        Me.dgResults.CaptionVisible = False
        ' An empty DataMember makes the grid bind to its DataSource object itself, such as a
        ' DataTable, rather than to a named table or relation inside a DataSet.
        Me.dgResults.DataMember = ""
        Me.dgResults.Dock = CType(resources.GetObject("dgResults.Dock"), System.Windows.Forms.DockStyle)
        Me.dgResults.Enabled = CType(resources.GetObject("dgResults.Enabled"), Boolean)
        Me.dgResults.Font = CType(resources.GetObject("dgResults.Font"), System.Drawing.Font)
        Me.dgResults.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgResults.ImeMode = CType(resources.GetObject("dgResults.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dgResults.Location = CType(resources.GetObject("dgResults.Location"), System.Drawing.Point)
        Me.dgResults.Name = "dgResults"
        ' Each row is set to a fixed 32 pixels instead of the font-based default height, and this
        ' value is the same for every culture.
        Me.dgResults.PreferredRowHeight = 32
        ' ReadOnly makes the results grid display-only, so the user cannot change cells and no
        ' edits flow back into the bound data.
        Me.dgResults.ReadOnly = True
        Me.dgResults.RightToLeft = CType(resources.GetObject("dgResults.RightToLeft"), System.Windows.Forms.RightToLeft)
        ' Hiding the row headers removes the selector column on the left, so the first data column
        ' starts at the grid's edge.
        Me.dgResults.RowHeadersVisible = False
        ' Selected rows draw their text in the system ControlDark colour. That colour follows the
        ' user's Windows colour scheme rather than a fixed value.
        Me.dgResults.SelectionForeColor = System.Drawing.SystemColors.ControlDark
        Me.dgResults.Size = CType(resources.GetObject("dgResults.Size"), System.Drawing.Size)
        Me.dgResults.TabIndex = CType(resources.GetObject("dgResults.TabIndex"), Integer)
        ' TipColumn is not a standard DataGrid property; it belongs to the grid's own type. It is
        ' fixed in code at 7 and is not affected by the resource culture.
        Me.dgResults.TipColumn = 7
        Me.dgResults.Visible = CType(resources.GetObject("dgResults.Visible"), Boolean)
        '
        'tabWhite
        '
        Me.tabWhite.AccessibleDescription = resources.GetString("tabWhite.AccessibleDescription")
        Me.tabWhite.AccessibleName = resources.GetString("tabWhite.AccessibleName")
        Me.tabWhite.Anchor = CType(resources.GetObject("tabWhite.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabWhite.AutoScroll = CType(resources.GetObject("tabWhite.AutoScroll"), Boolean)
        Me.tabWhite.AutoScrollMargin = CType(resources.GetObject("tabWhite.AutoScrollMargin"), System.Drawing.Size)
        Me.tabWhite.AutoScrollMinSize = CType(resources.GetObject("tabWhite.AutoScrollMinSize"), System.Drawing.Size)
        Me.tabWhite.BackgroundImage = CType(resources.GetObject("tabWhite.BackgroundImage"), System.Drawing.Image)
        ' Children are added in a set order, and WinForms uses that order for layering and
        ' docking. The first control added sits at the front of the z-order, so lblTextLarge draws
        ' over any sibling it overlaps. Docked controls are laid out starting from the last one
        ' added, so rtbWhite claims its docked space first if its resource Dock value is set.
        ' Reordering these calls changes both overlap and layout.
        Me.tabWhite.Controls.Add(Me.lblTextLarge)
        Me.tabWhite.Controls.Add(Me.picPage4)
        Me.tabWhite.Controls.Add(Me.picPage3)
        Me.tabWhite.Controls.Add(Me.picPage2)
        Me.tabWhite.Controls.Add(Me.picPage1)
        Me.tabWhite.Controls.Add(Me.pnlPlacards2)
        Me.tabWhite.Controls.Add(Me.pnlRoad)
        Me.tabWhite.Controls.Add(Me.pnlRail)
        Me.tabWhite.Controls.Add(Me.pnlPlacards)
        Me.tabWhite.Controls.Add(Me.picLarge)
        Me.tabWhite.Controls.Add(Me.trvIndex)
        Me.tabWhite.Controls.Add(Me.rtbWhite)
        Me.tabWhite.Dock = CType(resources.GetObject("tabWhite.Dock"), System.Windows.Forms.DockStyle)
        ' A padding of 7 pixels on every side keeps docked children away from the tab page edges,
        ' including any child whose resource Dock value fills the page. tabYellow uses the same
        ' padding.
        Me.tabWhite.DockPadding.All = 7
        Me.tabWhite.Enabled = CType(resources.GetObject("tabWhite.Enabled"), Boolean)
        Me.tabWhite.Font = CType(resources.GetObject("tabWhite.Font"), System.Drawing.Font)
        Me.tabWhite.ImageIndex = CType(resources.GetObject("tabWhite.ImageIndex"), Integer)
        Me.tabWhite.ImeMode = CType(resources.GetObject("tabWhite.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabWhite.Location = CType(resources.GetObject("tabWhite.Location"), System.Drawing.Point)
        Me.tabWhite.Name = "tabWhite"
        Me.tabWhite.RightToLeft = CType(resources.GetObject("tabWhite.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabWhite.Size = CType(resources.GetObject("tabWhite.Size"), System.Drawing.Size)
        Me.tabWhite.TabIndex = CType(resources.GetObject("tabWhite.TabIndex"), Integer)
        ' The Tag is a fixed English string set in code, not a resource, so it stays the same
        ' under every culture. The visible Text and ToolTipText below are localized.
        Me.tabWhite.Tag = "White Pages"
        Me.tabWhite.Text = resources.GetString("tabWhite.Text")
        ' ToolTipText is only displayed when the owning TabControl has ShowToolTips enabled, and
        ' that setting is not made in this method.
        Me.tabWhite.ToolTipText = resources.GetString("tabWhite.ToolTipText")
        Me.tabWhite.Visible = CType(resources.GetObject("tabWhite.Visible"), Boolean)
        '
        'lblTextLarge
        '
        Me.lblTextLarge.AccessibleDescription = resources.GetString("lblTextLarge.AccessibleDescription")
        Me.lblTextLarge.AccessibleName = resources.GetString("lblTextLarge.AccessibleName")
        Me.lblTextLarge.Anchor = CType(resources.GetObject("lblTextLarge.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblTextLarge.AutoSize = CType(resources.GetObject("lblTextLarge.AutoSize"), Boolean)
        ' The white background and single-line border are set in code, so this label keeps a boxed
        ' white look whatever the resources say. Its font, text and placement still come from
        ' resources.
        Me.lblTextLarge.BackColor = System.Drawing.Color.White
        Me.lblTextLarge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTextLarge.Dock = CType(resources.GetObject("lblTextLarge.Dock"), System.Windows.Forms.DockStyle)
        Me.lblTextLarge.Enabled = CType(resources.GetObject("lblTextLarge.Enabled"), Boolean)
        Me.lblTextLarge.Font = CType(resources.GetObject("lblTextLarge.Font"), System.Drawing.Font)
        Me.lblTextLarge.Image = CType(resources.GetObject("lblTextLarge.Image"), System.Drawing.Image)
        Me.lblTextLarge.ImageAlign = CType(resources.GetObject("lblTextLarge.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblTextLarge.ImageIndex = CType(resources.GetObject("lblTextLarge.ImageIndex"), Integer)
        Me.lblTextLarge.ImeMode = CType(resources.GetObject("lblTextLarge.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblTextLarge.Location = CType(resources.GetObject("lblTextLarge.Location"), System.Drawing.Point)
        Me.lblTextLarge.Name = "lblTextLarge"
        Me.lblTextLarge.RightToLeft = CType(resources.GetObject("lblTextLarge.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblTextLarge.Size = CType(resources.GetObject("lblTextLarge.Size"), System.Drawing.Size)
        Me.lblTextLarge.TabIndex = CType(resources.GetObject("lblTextLarge.TabIndex"), Integer)
        Me.lblTextLarge.Text = resources.GetString("lblTextLarge.Text")
        Me.lblTextLarge.TextAlign = CType(resources.GetObject("lblTextLarge.TextAlign"), System.Drawing.ContentAlignment)
        ' A missing Visible key hides the large text label, even though it is at the front of
        ' tabWhite's z-order.
        Me.lblTextLarge.Visible = CType(resources.GetObject("lblTextLarge.Visible"), Boolean)
        '
        'picPage4
        '
        Me.picPage4.AccessibleDescription = resources.GetString("picPage4.AccessibleDescription")
        Me.picPage4.AccessibleName = resources.GetString("picPage4.AccessibleName")
        Me.picPage4.Anchor = CType(resources.GetObject("picPage4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picPage4.BackgroundImage = CType(resources.GetObject("picPage4.BackgroundImage"), System.Drawing.Image)
        ' The 3D border is set in code for each of the four page pictures, so they share the same
        ' framed look independent of culture.
        Me.picPage4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPage4.Dock = CType(resources.GetObject("picPage4.Dock"), System.Windows.Forms.DockStyle)
        Me.picPage4.Enabled = CType(resources.GetObject("picPage4.Enabled"), Boolean)
        Me.picPage4.Font = CType(resources.GetObject("picPage4.Font"), System.Drawing.Font)
        Me.picPage4.Image = CType(resources.GetObject("picPage4.Image"), System.Drawing.Image)
        Me.picPage4.ImeMode = CType(resources.GetObject("picPage4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picPage4.Location = CType(resources.GetObject("picPage4.Location"), System.Drawing.Point)
        Me.picPage4.Name = "picPage4"
        Me.picPage4.RightToLeft = CType(resources.GetObject("picPage4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picPage4.Size = CType(resources.GetObject("picPage4.Size"), System.Drawing.Size)
        ' SizeMode controls how the resource image fits the box. Normal clips it at the top-left,
        ' StretchImage scales it to the box Size, CenterImage centres it, and AutoSize resizes the
        ' box to the image. With AutoSize, the Size loaded just above is overridden by the image's
        ' dimensions.
        Me.picPage4.SizeMode = CType(resources.GetObject("picPage4.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picPage4.TabIndex = CType(resources.GetObject("picPage4.TabIndex"), Integer)
        ' Tab navigation skips this picture. A PictureBox does not take focus, so the False value
        ' keeps the designer setting explicit rather than changing behaviour.
        Me.picPage4.TabStop = False
        Me.picPage4.Text = resources.GetString("picPage4.Text")
        Me.picPage4.Visible = CType(resources.GetObject("picPage4.Visible"), Boolean)
        '
        'picPage3
        '
        Me.picPage3.AccessibleDescription = resources.GetString("picPage3.AccessibleDescription")
        Me.picPage3.AccessibleName = resources.GetString("picPage3.AccessibleName")
        Me.picPage3.Anchor = CType(resources.GetObject("picPage3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picPage3.BackgroundImage = CType(resources.GetObject("picPage3.BackgroundImage"), System.Drawing.Image)
        Me.picPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPage3.Dock = CType(resources.GetObject("picPage3.Dock"), System.Windows.Forms.DockStyle)
        Me.picPage3.Enabled = CType(resources.GetObject("picPage3.Enabled"), Boolean)
        Me.picPage3.Font = CType(resources.GetObject("picPage3.Font"), System.Drawing.Font)
        Me.picPage3.Image = CType(resources.GetObject("picPage3.Image"), System.Drawing.Image)
        Me.picPage3.ImeMode = CType(resources.GetObject("picPage3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picPage3.Location = CType(resources.GetObject("picPage3.Location"), System.Drawing.Point)
        Me.picPage3.Name = "picPage3"
        Me.picPage3.RightToLeft = CType(resources.GetObject("picPage3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picPage3.Size = CType(resources.GetObject("picPage3.Size"), System.Drawing.Size)
        Me.picPage3.SizeMode = CType(resources.GetObject("picPage3.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picPage3.TabIndex = CType(resources.GetObject("picPage3.TabIndex"), Integer)
        Me.picPage3.TabStop = False
        Me.picPage3.Text = resources.GetString("picPage3.Text")
        Me.picPage3.Visible = CType(resources.GetObject("picPage3.Visible"), Boolean)
        '
        'picPage2
        '
        Me.picPage2.AccessibleDescription = resources.GetString("picPage2.AccessibleDescription")
        Me.picPage2.AccessibleName = resources.GetString("picPage2.AccessibleName")
        Me.picPage2.Anchor = CType(resources.GetObject("picPage2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picPage2.BackgroundImage = CType(resources.GetObject("picPage2.BackgroundImage"), System.Drawing.Image)
        Me.picPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPage2.Dock = CType(resources.GetObject("picPage2.Dock"), System.Windows.Forms.DockStyle)
        Me.picPage2.Enabled = CType(resources.GetObject("picPage2.Enabled"), Boolean)
        Me.picPage2.Font = CType(resources.GetObject("picPage2.Font"), System.Drawing.Font)
        Me.picPage2.Image = CType(resources.GetObject("picPage2.Image"), System.Drawing.Image)
        Me.picPage2.ImeMode = CType(resources.GetObject("picPage2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picPage2.Location = CType(resources.GetObject("picPage2.Location"), System.Drawing.Point)
        Me.picPage2.Name = "picPage2"
        Me.picPage2.RightToLeft = CType(resources.GetObject("picPage2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picPage2.Size = CType(resources.GetObject("picPage2.Size"), System.Drawing.Size)
        Me.picPage2.SizeMode = CType(resources.GetObject("picPage2.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picPage2.TabIndex = CType(resources.GetObject("picPage2.TabIndex"), Integer)
        Me.picPage2.TabStop = False
        Me.picPage2.Text = resources.GetString("picPage2.Text")
        Me.picPage2.Visible = CType(resources.GetObject("picPage2.Visible"), Boolean)
        '
        'picPage1
        '
        Me.picPage1.AccessibleDescription = resources.GetString("picPage1.AccessibleDescription")
        Me.picPage1.AccessibleName = resources.GetString("picPage1.AccessibleName")
        Me.picPage1.Anchor = CType(resources.GetObject("picPage1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picPage1.BackgroundImage = CType(resources.GetObject("picPage1.BackgroundImage"), System.Drawing.Image)
        Me.picPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPage1.Dock = CType(resources.GetObject("picPage1.Dock"), System.Windows.Forms.DockStyle)
        Me.picPage1.Enabled = CType(resources.GetObject("picPage1.Enabled"), Boolean)
        Me.picPage1.Font = CType(resources.GetObject("picPage1.Font"), System.Drawing.Font)
        Me.picPage1.Image = CType(resources.GetObject("picPage1.Image"), System.Drawing.Image)
        Me.picPage1.ImeMode = CType(resources.GetObject("picPage1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picPage1.Location = CType(resources.GetObject("picPage1.Location"), System.Drawing.Point)
        Me.picPage1.Name = "picPage1"
        Me.picPage1.RightToLeft = CType(resources.GetObject("picPage1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picPage1.Size = CType(resources.GetObject("picPage1.Size"), System.Drawing.Size)
        Me.picPage1.SizeMode = CType(resources.GetObject("picPage1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picPage1.TabIndex = CType(resources.GetObject("picPage1.TabIndex"), Integer)
        Me.picPage1.TabStop = False
        Me.picPage1.Text = resources.GetString("picPage1.Text")
        Me.picPage1.Visible = CType(resources.GetObject("picPage1.Visible"), Boolean)
        '
        'pnlPlacards2
        '
        Me.pnlPlacards2.AccessibleDescription = resources.GetString("pnlPlacards2.AccessibleDescription")
        Me.pnlPlacards2.AccessibleName = resources.GetString("pnlPlacards2.AccessibleName")
        Me.pnlPlacards2.Anchor = CType(resources.GetObject("pnlPlacards2.Anchor"), System.Windows.Forms.AnchorStyles)
        ' With AutoScroll on, the panel shows scroll bars when its children extend past its
        ' bounds. AutoScrollMinSize also forces scroll bars once the visible area is smaller than
        ' that size, even with no children beyond it. AutoScrollMargin adds extra scrollable space
        ' past the furthest child.
        Me.pnlPlacards2.AutoScroll = CType(resources.GetObject("pnlPlacards2.AutoScroll"), Boolean)
        Me.pnlPlacards2.AutoScrollMargin = CType(resources.GetObject("pnlPlacards2.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlPlacards2.AutoScrollMinSize = CType(resources.GetObject("pnlPlacards2.AutoScrollMinSize"), System.Drawing.Size)
        ' pnlPlacards2, pnlRoad, pnlRail and pnlPlacards all get a white background in code,
        ' matching lblTextLarge.
        Me.pnlPlacards2.BackColor = System.Drawing.Color.White
        Me.pnlPlacards2.BackgroundImage = CType(resources.GetObject("pnlPlacards2.BackgroundImage"), System.Drawing.Image)
        Me.pnlPlacards2.Dock = CType(resources.GetObject("pnlPlacards2.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlPlacards2.Enabled = CType(resources.GetObject("pnlPlacards2.Enabled"), Boolean)
        Me.pnlPlacards2.Font = CType(resources.GetObject("pnlPlacards2.Font"), System.Drawing.Font)
        Me.pnlPlacards2.ImeMode = CType(resources.GetObject("pnlPlacards2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlPlacards2.Location = CType(resources.GetObject("pnlPlacards2.Location"), System.Drawing.Point)
        Me.pnlPlacards2.Name = "pnlPlacards2"
        Me.pnlPlacards2.RightToLeft = CType(resources.GetObject("pnlPlacards2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlPlacards2.Size = CType(resources.GetObject("pnlPlacards2.Size"), System.Drawing.Size)
        Me.pnlPlacards2.TabIndex = CType(resources.GetObject("pnlPlacards2.TabIndex"), Integer)
        ' A Panel does not draw its Text, so this resource string has no visible effect on screen.
        Me.pnlPlacards2.Text = resources.GetString("pnlPlacards2.Text")
        ' Each panel's visibility is a resource value. When several are visible over the same
        ' area, the tabWhite Add order decides which is on top: pnlPlacards2 is in front of
        ' pnlRoad, which is in front of pnlRail, which is in front of pnlPlacards.
        Me.pnlPlacards2.Visible = CType(resources.GetObject("pnlPlacards2.Visible"), Boolean)
        '
        'pnlRoad
        '
        Me.pnlRoad.AccessibleDescription = resources.GetString("pnlRoad.AccessibleDescription")
        Me.pnlRoad.AccessibleName = resources.GetString("pnlRoad.AccessibleName")
        Me.pnlRoad.Anchor = CType(resources.GetObject("pnlRoad.Anchor"), System.Windows.Forms.AnchorStyles)
        ' pnlRoad uses the same scrolling rules as pnlPlacards2, driven by its own resource values
        ' for AutoScroll, minimum size and margin.
        Me.pnlRoad.AutoScroll = CType(resources.GetObject("pnlRoad.AutoScroll"), Boolean)
        Me.pnlRoad.AutoScrollMargin = CType(resources.GetObject("pnlRoad.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlRoad.AutoScrollMinSize = CType(resources.GetObject("pnlRoad.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlRoad.BackColor = System.Drawing.Color.White
        Me.pnlRoad.BackgroundImage = CType(resources.GetObject("pnlRoad.BackgroundImage"), System.Drawing.Image)
        Me.pnlRoad.Dock = CType(resources.GetObject("pnlRoad.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlRoad.Enabled = CType(resources.GetObject("pnlRoad.Enabled"), Boolean)
        Me.pnlRoad.Font = CType(resources.GetObject("pnlRoad.Font"), System.Drawing.Font)
        Me.pnlRoad.ImeMode = CType(resources.GetObject("pnlRoad.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlRoad.Location = CType(resources.GetObject("pnlRoad.Location"), System.Drawing.Point)
        Me.pnlRoad.Name = "pnlRoad"
        Me.pnlRoad.RightToLeft = CType(resources.GetObject("pnlRoad.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlRoad.Size = CType(resources.GetObject("pnlRoad.Size"), System.Drawing.Size)
        Me.pnlRoad.TabIndex = CType(resources.GetObject("pnlRoad.TabIndex"), Integer)
        Me.pnlRoad.Text = resources.GetString("pnlRoad.Text")
        Me.pnlRoad.Visible = CType(resources.GetObject("pnlRoad.Visible"), Boolean)
        '
        'pnlRail
        '
        Me.pnlRail.AccessibleDescription = resources.GetString("pnlRail.AccessibleDescription")
        Me.pnlRail.AccessibleName = resources.GetString("pnlRail.AccessibleName")
        Me.pnlRail.Anchor = CType(resources.GetObject("pnlRail.Anchor"), System.Windows.Forms.AnchorStyles)
        ' pnlRail scrolls under the same rules. Because it is added after pnlRoad, pnlRoad covers
        ' it wherever both are visible.
        Me.pnlRail.AutoScroll = CType(resources.GetObject("pnlRail.AutoScroll"), Boolean)
        Me.pnlRail.AutoScrollMargin = CType(resources.GetObject("pnlRail.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlRail.AutoScrollMinSize = CType(resources.GetObject("pnlRail.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlRail.BackColor = System.Drawing.Color.White
        Me.pnlRail.BackgroundImage = CType(resources.GetObject("pnlRail.BackgroundImage"), System.Drawing.Image)
        Me.pnlRail.Dock = CType(resources.GetObject("pnlRail.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlRail.Enabled = CType(resources.GetObject("pnlRail.Enabled"), Boolean)
        Me.pnlRail.Font = CType(resources.GetObject("pnlRail.Font"), System.Drawing.Font)
        Me.pnlRail.ImeMode = CType(resources.GetObject("pnlRail.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlRail.Location = CType(resources.GetObject("pnlRail.Location"), System.Drawing.Point)
        Me.pnlRail.Name = "pnlRail"
        Me.pnlRail.RightToLeft = CType(resources.GetObject("pnlRail.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlRail.Size = CType(resources.GetObject("pnlRail.Size"), System.Drawing.Size)
        Me.pnlRail.TabIndex = CType(resources.GetObject("pnlRail.TabIndex"), Integer)
        Me.pnlRail.Text = resources.GetString("pnlRail.Text")
        Me.pnlRail.Visible = CType(resources.GetObject("pnlRail.Visible"), Boolean)
        '
        'pnlPlacards
        '
        Me.pnlPlacards.AccessibleDescription = resources.GetString("pnlPlacards.AccessibleDescription")
        Me.pnlPlacards.AccessibleName = resources.GetString("pnlPlacards.AccessibleName")
        Me.pnlPlacards.Anchor = CType(resources.GetObject("pnlPlacards.Anchor"), System.Windows.Forms.AnchorStyles)
        ' pnlPlacards is the last panel added to tabWhite, so every other panel, picture and label
        ' added before it draws over it where they overlap.
        Me.pnlPlacards.AutoScroll = CType(resources.GetObject("pnlPlacards.AutoScroll"), Boolean)
        Me.pnlPlacards.AutoScrollMargin = CType(resources.GetObject("pnlPlacards.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlPlacards.AutoScrollMinSize = CType(resources.GetObject("pnlPlacards.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlPlacards.BackColor = System.Drawing.Color.White
        Me.pnlPlacards.BackgroundImage = CType(resources.GetObject("pnlPlacards.BackgroundImage"), System.Drawing.Image)
        Me.pnlPlacards.Dock = CType(resources.GetObject("pnlPlacards.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlPlacards.Enabled = CType(resources.GetObject("pnlPlacards.Enabled"), Boolean)
        Me.pnlPlacards.Font = CType(resources.GetObject("pnlPlacards.Font"), System.Drawing.Font)
        Me.pnlPlacards.ImeMode = CType(resources.GetObject("pnlPlacards.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlPlacards.Location = CType(resources.GetObject("pnlPlacards.Location"), System.Drawing.Point)
        Me.pnlPlacards.Name = "pnlPlacards"
        Me.pnlPlacards.RightToLeft = CType(resources.GetObject("pnlPlacards.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlPlacards.Size = CType(resources.GetObject("pnlPlacards.Size"), System.Drawing.Size)
        Me.pnlPlacards.TabIndex = CType(resources.GetObject("pnlPlacards.TabIndex"), Integer)
        Me.pnlPlacards.Text = resources.GetString("pnlPlacards.Text")
        Me.pnlPlacards.Visible = CType(resources.GetObject("pnlPlacards.Visible"), Boolean)
        '
        'picLarge
        '
        Me.picLarge.AccessibleDescription = resources.GetString("picLarge.AccessibleDescription")
        Me.picLarge.AccessibleName = resources.GetString("picLarge.AccessibleName")
        Me.picLarge.Anchor = CType(resources.GetObject("picLarge.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picLarge.BackgroundImage = CType(resources.GetObject("picLarge.BackgroundImage"), System.Drawing.Image)
        Me.picLarge.Dock = CType(resources.GetObject("picLarge.Dock"), System.Windows.Forms.DockStyle)
        Me.picLarge.Enabled = CType(resources.GetObject("picLarge.Enabled"), Boolean)
        Me.picLarge.Font = CType(resources.GetObject("picLarge.Font"), System.Drawing.Font)
        ' picLarge gets no BorderStyle in code, unlike the four page pictures, so it keeps the
        ' PictureBox default of no border.
        Me.picLarge.Image = CType(resources.GetObject("picLarge.Image"), System.Drawing.Image)
        Me.picLarge.ImeMode = CType(resources.GetObject("picLarge.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picLarge.Location = CType(resources.GetObject("picLarge.Location"), System.Drawing.Point)
        Me.picLarge.Name = "picLarge"
        Me.picLarge.RightToLeft = CType(resources.GetObject("picLarge.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picLarge.Size = CType(resources.GetObject("picLarge.Size"), System.Drawing.Size)
        ' As with the page pictures, an AutoSize value here lets the image's dimensions replace
        ' the resource Size.
        Me.picLarge.SizeMode = CType(resources.GetObject("picLarge.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picLarge.TabIndex = CType(resources.GetObject("picLarge.TabIndex"), Integer)
        Me.picLarge.TabStop = False
        Me.picLarge.Text = resources.GetString("picLarge.Text")
        Me.picLarge.Visible = CType(resources.GetObject("picLarge.Visible"), Boolean)
        '
        'trvIndex
        '
        Me.trvIndex.AccessibleDescription = resources.GetString("trvIndex.AccessibleDescription")
        Me.trvIndex.AccessibleName = resources.GetString("trvIndex.AccessibleName")
        Me.trvIndex.Anchor = CType(resources.GetObject("trvIndex.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.trvIndex.BackgroundImage = CType(resources.GetObject("trvIndex.BackgroundImage"), System.Drawing.Image)
        Me.trvIndex.Dock = CType(resources.GetObject("trvIndex.Dock"), System.Windows.Forms.DockStyle)
        Me.trvIndex.Enabled = CType(resources.GetObject("trvIndex.Enabled"), Boolean)
        Me.trvIndex.Font = CType(resources.GetObject("trvIndex.Font"), System.Drawing.Font)
        ' ImageIndex and SelectedImageIndex pick the default node icons for unselected and
        ' selected nodes from the tree's ImageList. No ImageList is assigned in this method, so
        ' these indexes only produce icons once one is attached.
        Me.trvIndex.ImageIndex = CType(resources.GetObject("trvIndex.ImageIndex"), Integer)
        Me.trvIndex.ImeMode = CType(resources.GetObject("trvIndex.ImeMode"), System.Windows.Forms.ImeMode)
        ' Indent is the pixel offset for each child level, and ItemHeight is the pixel height of
        ' every node row. Both are resource values, so a larger localized font can be given taller
        ' rows.
        Me.trvIndex.Indent = CType(resources.GetObject("trvIndex.Indent"), Integer)
        Me.trvIndex.ItemHeight = CType(resources.GetObject("trvIndex.ItemHeight"), Integer)
        Me.trvIndex.Location = CType(resources.GetObject("trvIndex.Location"), System.Drawing.Point)
        Me.trvIndex.Name = "trvIndex"
        ' Three top-level nodes are deserialized from the resources under the keys trvIndex.Nodes,
        ' trvIndex.Nodes1 and trvIndex.Nodes2. Any child nodes are restored along with them, and
        ' the three are added in that order, so the index's first entry is the one stored under
        ' trvIndex.Nodes.
        Me.trvIndex.Nodes.AddRange(New System.Windows.Forms.TreeNode() {CType(resources.GetObject("trvIndex.Nodes"), System.Windows.Forms.TreeNode), CType(resources.GetObject("trvIndex.Nodes1"), System.Windows.Forms.TreeNode), CType(resources.GetObject("trvIndex.Nodes2"), System.Windows.Forms.TreeNode)})
        Me.trvIndex.RightToLeft = CType(resources.GetObject("trvIndex.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.trvIndex.SelectedImageIndex = CType(resources.GetObject("trvIndex.SelectedImageIndex"), Integer)
        ' The expand and collapse buttons beside parent nodes are not drawn. Expanding a node then
        ' relies on double-click, the keyboard or code.
        Me.trvIndex.ShowPlusMinus = False
        Me.trvIndex.Size = CType(resources.GetObject("trvIndex.Size"), System.Drawing.Size)
        Me.trvIndex.TabIndex = CType(resources.GetObject("trvIndex.TabIndex"), Integer)
        Me.trvIndex.Text = resources.GetString("trvIndex.Text")
        Me.trvIndex.Visible = CType(resources.GetObject("trvIndex.Visible"), Boolean)
        '
        'rtbWhite
        '
        Me.rtbWhite.AccessibleDescription = resources.GetString("rtbWhite.AccessibleDescription")
        Me.rtbWhite.AccessibleName = resources.GetString("rtbWhite.AccessibleName")
        Me.rtbWhite.Anchor = CType(resources.GetObject("rtbWhite.Anchor"), System.Windows.Forms.AnchorStyles)
        ' rtbWhite is added to tabWhite last, so it is at the back of the z-order and any
        ' overlapping sibling draws over it.
        Me.rtbWhite.AutoSize = CType(resources.GetObject("rtbWhite.AutoSize"), Boolean)
        Me.rtbWhite.BackgroundImage = CType(resources.GetObject("rtbWhite.BackgroundImage"), System.Drawing.Image)
        ' BulletIndent is the pixel indent applied to text after the bullet in paragraphs that
        ' have bullets turned on.
        Me.rtbWhite.BulletIndent = CType(resources.GetObject("rtbWhite.BulletIndent"), Integer)
        Me.rtbWhite.Dock = CType(resources.GetObject("rtbWhite.Dock"), System.Windows.Forms.DockStyle)
        Me.rtbWhite.Enabled = CType(resources.GetObject("rtbWhite.Enabled"), Boolean)
        Me.rtbWhite.Font = CType(resources.GetObject("rtbWhite.Font"), System.Drawing.Font)
        Me.rtbWhite.ImeMode = CType(resources.GetObject("rtbWhite.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rtbWhite.Location = CType(resources.GetObject("rtbWhite.Location"), System.Drawing.Point)
        Me.rtbWhite.MaxLength = CType(resources.GetObject("rtbWhite.MaxLength"), Integer)
        Me.rtbWhite.Multiline = CType(resources.GetObject("rtbWhite.Multiline"), Boolean)
        Me.rtbWhite.Name = "rtbWhite"
        ' Read-only is forced in code, so the user can select and copy the rich text but cannot
        ' edit it, whatever the resources say.
        Me.rtbWhite.ReadOnly = True
        ' RightMargin sets, in pixels from the left, where lines wrap. A value of 0 wraps at the
        ' control's right edge.
        Me.rtbWhite.RightMargin = CType(resources.GetObject("rtbWhite.RightMargin"), Integer)
        Me.rtbWhite.RightToLeft = CType(resources.GetObject("rtbWhite.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rtbWhite.ScrollBars = CType(resources.GetObject("rtbWhite.ScrollBars"), System.Windows.Forms.RichTextBoxScrollBars)
        ' SelectionBackColor is applied before Text is loaded at the end of this block. It affects
        ' the current selection's background, not the control's overall BackColor.
        Me.rtbWhite.SelectionBackColor = System.Drawing.Color.Black
        Me.rtbWhite.Size = CType(resources.GetObject("rtbWhite.Size"), System.Drawing.Size)
        Me.rtbWhite.TabIndex = CType(resources.GetObject("rtbWhite.TabIndex"), Integer)
        Me.rtbWhite.Text = resources.GetString("rtbWhite.Text")
        Me.rtbWhite.Visible = CType(resources.GetObject("rtbWhite.Visible"), Boolean)
        Me.rtbWhite.WordWrap = CType(resources.GetObject("rtbWhite.WordWrap"), Boolean)
        ' ZoomFactor scales the displayed text, where 1.0 is normal size. RichTextBox rejects
        ' values outside the range 1/64 to 64 with an exception, so the resource value has to stay
        ' inside that range.
        Me.rtbWhite.ZoomFactor = CType(resources.GetObject("rtbWhite.ZoomFactor"), Single)
        '
        'tabYellow
        '
        Me.tabYellow.AccessibleDescription = resources.GetString("tabYellow.AccessibleDescription")
        Me.tabYellow.AccessibleName = resources.GetString("tabYellow.AccessibleName")
        Me.tabYellow.Anchor = CType(resources.GetObject("tabYellow.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabYellow.AutoScroll = CType(resources.GetObject("tabYellow.AutoScroll"), Boolean)
        Me.tabYellow.AutoScrollMargin = CType(resources.GetObject("tabYellow.AutoScrollMargin"), System.Drawing.Size)
        Me.tabYellow.AutoScrollMinSize = CType(resources.GetObject("tabYellow.AutoScrollMinSize"), System.Drawing.Size)
        ' The yellow background is fixed in code. With the 7-pixel DockPadding set below, a yellow
        ' band shows around dgYellow when the grid's resource Dock value fills the page.
        Me.tabYellow.BackColor = System.Drawing.Color.Yellow
        Me.tabYellow.BackgroundImage = CType(resources.GetObject("tabYellow.BackgroundImage"), System.Drawing.Image)
        ' dgYellow is the only child of this page, so no sibling competes with it for docking
        ' space or z-order.
        Me.tabYellow.Controls.Add(Me.dgYellow)
        Me.tabYellow.Dock = CType(resources.GetObject("tabYellow.Dock"), System.Windows.Forms.DockStyle)
        Me.tabYellow.DockPadding.All = 7
        Me.tabYellow.Enabled = CType(resources.GetObject("tabYellow.Enabled"), Boolean)
        Me.tabYellow.Font = CType(resources.GetObject("tabYellow.Font"), System.Drawing.Font)
        Me.tabYellow.ImageIndex = CType(resources.GetObject("tabYellow.ImageIndex"), Integer)
        Me.tabYellow.ImeMode = CType(resources.GetObject("tabYellow.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabYellow.Location = CType(resources.GetObject("tabYellow.Location"), System.Drawing.Point)
        Me.tabYellow.Name = "tabYellow"
        Me.tabYellow.RightToLeft = CType(resources.GetObject("tabYellow.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabYellow.Size = CType(resources.GetObject("tabYellow.Size"), System.Drawing.Size)
        Me.tabYellow.TabIndex = CType(resources.GetObject("tabYellow.TabIndex"), Integer)
        ' Like tabWhite's Tag, this is a fixed English string that stays the same across cultures,
        ' while the tab's Text and ToolTipText are localized.
        Me.tabYellow.Tag = "Yellow Pages"
        Me.tabYellow.Text = resources.GetString("tabYellow.Text")
        Me.tabYellow.ToolTipText = resources.GetString("tabYellow.ToolTipText")
        Me.tabYellow.Visible = CType(resources.GetObject("tabYellow.Visible"), Boolean)
        '
        'dgYellow
        '
        Me.dgYellow.AccessibleDescription = resources.GetString("dgYellow.AccessibleDescription")
        Me.dgYellow.AccessibleName = resources.GetString("dgYellow.AccessibleName")
        ' Clicking a column header does not sort dgYellow, so rows keep the order of the bound
        ' data. dgResults does not set AllowSorting in this method.
        Me.dgYellow.AllowSorting = False
        Me.dgYellow.Anchor = CType(resources.GetObject("dgYellow.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dgYellow.BackgroundImage = CType(resources.GetObject("dgYellow.BackgroundImage"), System.Drawing.Image)
        Me.dgYellow.CaptionFont = CType(resources.GetObject("dgYellow.CaptionFont"), System.Drawing.Font)
        Me.dgYellow.CaptionText = resources.GetString("dgYellow.CaptionText")
        ' The caption bar is hidden in code, as on dgResults, so the CaptionFont and CaptionText
        ' loaded just above are not shown.
        Me.dgYellow.CaptionVisible = False
        Me.dgYellow.DataMember = ""
        Me.dgYellow.Dock = CType(resources.GetObject("dgYellow.Dock"), System.Windows.Forms.DockStyle)
        Me.dgYellow.Enabled = CType(resources.GetObject("dgYellow.Enabled"), Boolean)
        Me.dgYellow.Font = CType(resources.GetObject("dgYellow.Font"), System.Drawing.Font)
        Me.dgYellow.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgYellow.ImeMode = CType(resources.GetObject("dgYellow.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dgYellow.Location = CType(resources.GetObject("dgYellow.Location"), System.Drawing.Point)
        Me.dgYellow.Name = "dgYellow"
        ' As on dgResults, ReadOnly makes this grid display-only, so no cell edits reach the bound
        ' data.
        Me.dgYellow.ReadOnly = True
        Me.dgYellow.RightToLeft = CType(resources.GetObject("dgYellow.RightToLeft"), System.Windows.Forms.RightToLeft)

    End Sub

End Class
