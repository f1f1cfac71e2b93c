Option Strict On
Option Explicit On 

Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuPageSetup = New System.Windows.Forms.MenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.MenuItem
        Me.mnuPrint = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuCopy = New System.Windows.Forms.MenuItem
        Me.mnuFont = New System.Windows.Forms.MenuItem
        Me.miFont10 = New System.Windows.Forms.MenuItem
        Me.miFont12 = New System.Windows.Forms.MenuItem
        Me.miFont14 = New System.Windows.Forms.MenuItem
        Me.mnuLanguage = New System.Windows.Forms.MenuItem
        Me.mnuEnglish = New System.Windows.Forms.MenuItem
        Me.mnuFrench = New System.Windows.Forms.MenuItem
        Me.mnuSpanish = New System.Windows.Forms.MenuItem
        Me.mnuWriteLanguage = New System.Windows.Forms.MenuItem
        Me.mnuUnits = New System.Windows.Forms.MenuItem
        Me.mnuImperial = New System.Windows.Forms.MenuItem
        Me.mnuMetric = New System.Windows.Forms.MenuItem
        Me.mnuUnitDefault = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabSearch = New System.Windows.Forms.TabPage
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.txtGuide = New System.Windows.Forms.TextBox
        Me.lblGuide = New System.Windows.Forms.Label
        Me.grpSortOrder = New System.Windows.Forms.GroupBox
        Me.rdaBlue = New System.Windows.Forms.RadioButton
        Me.rdaYellow = New System.Windows.Forms.RadioButton
        Me.lblNameofMaterial = New System.Windows.Forms.Label
        Me.txtNameofMaterial = New System.Windows.Forms.TextBox
        Me.lblUNID = New System.Windows.Forms.Label
        Me.txtUNID = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.dgResults = New ERGO2004.DataGridCellTips(Me.components)
        Me.tabWhite = New System.Windows.Forms.TabPage
        Me.lblTextLarge = New System.Windows.Forms.Label
        Me.picPage4 = New System.Windows.Forms.PictureBox
        Me.picPage3 = New System.Windows.Forms.PictureBox
        Me.picPage2 = New System.Windows.Forms.PictureBox
        Me.picPage1 = New System.Windows.Forms.PictureBox
        Me.pnlPlacards2 = New System.Windows.Forms.Panel
        Me.pnlRoad = New System.Windows.Forms.Panel
        Me.pnlRail = New System.Windows.Forms.Panel
        Me.pnlPlacards = New System.Windows.Forms.Panel
        Me.picLarge = New System.Windows.Forms.PictureBox
        Me.trvIndex = New System.Windows.Forms.TreeView
        Me.rtbWhite = New System.Windows.Forms.RichTextBox
        Me.tabYellow = New System.Windows.Forms.TabPage
        Me.dgYellow = New ERGO2004.DataGridCellTips(Me.components)
        Me.tabBlue = New System.Windows.Forms.TabPage
        Me.dgBlue = New ERGO2004.DataGridCellTips(Me.components)
        Me.tabGuide = New System.Windows.Forms.TabPage
        Me.ucGuideTitle = New ERGO2004.ucGuidePage
        Me.picZone2 = New System.Windows.Forms.PictureBox
        Me.picIzone2 = New System.Windows.Forms.PictureBox
        Me.ucTIH = New ERGO2004.TIH
        Me.lstGuide = New System.Windows.Forms.ListBox
        Me.rtbGuide = New System.Windows.Forms.RichTextBox
        Me.tabTIH = New System.Windows.Forms.TabPage
        Me.ucTIHgrid = New ERGO2004.TIH
        Me.picIzone = New System.Windows.Forms.PictureBox
        Me.picZone = New System.Windows.Forms.PictureBox
        Me.dgTIH = New ERGO2004.DataGridCellTips(Me.components)
        Me.tabWater = New System.Windows.Forms.TabPage
        Me.dgWater = New ERGO2004.DataGridCellTips(Me.components)
        Me.tabChemical = New System.Windows.Forms.TabPage
        Me.dgChemical = New ERGO2004.DataGridCellTips(Me.components)
        Me.tabHistory = New System.Windows.Forms.TabPage
        Me.tvHistory = New ZalveNex.clsTreeViewNoToolTip
        Me.rtbPrint = New RichTextBoxEx
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tlbtnSearch = New System.Windows.Forms.ToolBarButton
        Me.seperator1 = New System.Windows.Forms.ToolBarButton
        Me.tlbtnPrint = New System.Windows.Forms.ToolBarButton
        Me.seperator = New System.Windows.Forms.ToolBarButton
        Me.tlbtnPlacard = New System.Windows.Forms.ToolBarButton
        Me.tlbtnRail = New System.Windows.Forms.ToolBarButton
        Me.tlbtnRoad = New System.Windows.Forms.ToolBarButton
        Me.tlbtnYellow = New System.Windows.Forms.ToolBarButton
        Me.tlbtnBlue = New System.Windows.Forms.ToolBarButton
        Me.tlbtnGuide = New System.Windows.Forms.ToolBarButton
        Me.tlbtnTIH = New System.Windows.Forms.ToolBarButton
        Me.tlbtnWater = New System.Windows.Forms.ToolBarButton
        Me.tlbtnChemical = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ctxHistory = New System.Windows.Forms.ContextMenu
        Me.mnuHistoryDelete = New System.Windows.Forms.MenuItem
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ctxIndex = New System.Windows.Forms.ContextMenu
        Me.mnuTOC = New System.Windows.Forms.MenuItem
        Me.lblStatus = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.tabSearch.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.grpSortOrder.SuspendLayout()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabWhite.SuspendLayout()
        Me.tabYellow.SuspendLayout()
        CType(Me.dgYellow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBlue.SuspendLayout()
        CType(Me.dgBlue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGuide.SuspendLayout()
        Me.tabTIH.SuspendLayout()
        CType(Me.dgTIH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabWater.SuspendLayout()
        CType(Me.dgWater, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabChemical.SuspendLayout()
        CType(Me.dgChemical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabHistory.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuFont, Me.mnuLanguage, Me.mnuUnits, Me.mnuAbout})
        Me.mnuMain.RightToLeft = CType(resources.GetObject("mnuMain.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'mnuFile
        '
        Me.mnuFile.Enabled = CType(resources.GetObject("mnuFile.Enabled"), Boolean)
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPageSetup, Me.mnuPrintPreview, Me.mnuPrint, Me.mnuExit})
        Me.mnuFile.Shortcut = CType(resources.GetObject("mnuFile.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuFile.ShowShortcut = CType(resources.GetObject("mnuFile.ShowShortcut"), Boolean)
        Me.mnuFile.Text = resources.GetString("mnuFile.Text")
        Me.mnuFile.Visible = CType(resources.GetObject("mnuFile.Visible"), Boolean)
        '
        'mnuPageSetup
        '
        Me.mnuPageSetup.Enabled = CType(resources.GetObject("mnuPageSetup.Enabled"), Boolean)
        Me.mnuPageSetup.Index = 0
        Me.mnuPageSetup.Shortcut = CType(resources.GetObject("mnuPageSetup.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPageSetup.ShowShortcut = CType(resources.GetObject("mnuPageSetup.ShowShortcut"), Boolean)
        Me.mnuPageSetup.Text = resources.GetString("mnuPageSetup.Text")
        Me.mnuPageSetup.Visible = CType(resources.GetObject("mnuPageSetup.Visible"), Boolean)
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Enabled = CType(resources.GetObject("mnuPrintPreview.Enabled"), Boolean)
        Me.mnuPrintPreview.Index = 1
        Me.mnuPrintPreview.Shortcut = CType(resources.GetObject("mnuPrintPreview.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPrintPreview.ShowShortcut = CType(resources.GetObject("mnuPrintPreview.ShowShortcut"), Boolean)
        Me.mnuPrintPreview.Text = resources.GetString("mnuPrintPreview.Text")
        Me.mnuPrintPreview.Visible = CType(resources.GetObject("mnuPrintPreview.Visible"), Boolean)
        '
        'mnuPrint
        '
        Me.mnuPrint.Enabled = CType(resources.GetObject("mnuPrint.Enabled"), Boolean)
        Me.mnuPrint.Index = 2
        Me.mnuPrint.Shortcut = CType(resources.GetObject("mnuPrint.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPrint.ShowShortcut = CType(resources.GetObject("mnuPrint.ShowShortcut"), Boolean)
        Me.mnuPrint.Text = resources.GetString("mnuPrint.Text")
        Me.mnuPrint.Visible = CType(resources.GetObject("mnuPrint.Visible"), Boolean)
        '
        'mnuExit
        '
        Me.mnuExit.Enabled = CType(resources.GetObject("mnuExit.Enabled"), Boolean)
        Me.mnuExit.Index = 3
        Me.mnuExit.Shortcut = CType(resources.GetObject("mnuExit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuExit.ShowShortcut = CType(resources.GetObject("mnuExit.ShowShortcut"), Boolean)
        Me.mnuExit.Text = resources.GetString("mnuExit.Text")
        Me.mnuExit.Visible = CType(resources.GetObject("mnuExit.Visible"), Boolean)
        '
        'mnuEdit
        '
        Me.mnuEdit.Enabled = CType(resources.GetObject("mnuEdit.Enabled"), Boolean)
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCopy})
        Me.mnuEdit.Shortcut = CType(resources.GetObject("mnuEdit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuEdit.ShowShortcut = CType(resources.GetObject("mnuEdit.ShowShortcut"), Boolean)
        Me.mnuEdit.Text = resources.GetString("mnuEdit.Text")
        Me.mnuEdit.Visible = CType(resources.GetObject("mnuEdit.Visible"), Boolean)
        '
        'mnuCopy
        '
        Me.mnuCopy.Enabled = CType(resources.GetObject("mnuCopy.Enabled"), Boolean)
        Me.mnuCopy.Index = 0
        Me.mnuCopy.Shortcut = CType(resources.GetObject("mnuCopy.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuCopy.ShowShortcut = CType(resources.GetObject("mnuCopy.ShowShortcut"), Boolean)
        Me.mnuCopy.Text = resources.GetString("mnuCopy.Text")
        Me.mnuCopy.Visible = CType(resources.GetObject("mnuCopy.Visible"), Boolean)
        '
        'mnuFont
        '
        Me.mnuFont.Enabled = CType(resources.GetObject("mnuFont.Enabled"), Boolean)
        Me.mnuFont.Index = 2
        Me.mnuFont.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFont10, Me.miFont12, Me.miFont14})
        Me.mnuFont.Shortcut = CType(resources.GetObject("mnuFont.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuFont.ShowShortcut = CType(resources.GetObject("mnuFont.ShowShortcut"), Boolean)
        Me.mnuFont.Text = resources.GetString("mnuFont.Text")
        Me.mnuFont.Visible = CType(resources.GetObject("mnuFont.Visible"), Boolean)
        '
        'miFont10
        '
        Me.miFont10.Checked = True
        Me.miFont10.Enabled = CType(resources.GetObject("miFont10.Enabled"), Boolean)
        Me.miFont10.Index = 0
        Me.miFont10.Shortcut = CType(resources.GetObject("miFont10.Shortcut"), System.Windows.Forms.Shortcut)
        Me.miFont10.ShowShortcut = CType(resources.GetObject("miFont10.ShowShortcut"), Boolean)
        Me.miFont10.Text = resources.GetString("miFont10.Text")
        Me.miFont10.Visible = CType(resources.GetObject("miFont10.Visible"), Boolean)
        '
        'miFont12
        '
        Me.miFont12.Enabled = CType(resources.GetObject("miFont12.Enabled"), Boolean)
        Me.miFont12.Index = 1
        Me.miFont12.Shortcut = CType(resources.GetObject("miFont12.Shortcut"), System.Windows.Forms.Shortcut)
        Me.miFont12.ShowShortcut = CType(resources.GetObject("miFont12.ShowShortcut"), Boolean)
        Me.miFont12.Text = resources.GetString("miFont12.Text")
        Me.miFont12.Visible = CType(resources.GetObject("miFont12.Visible"), Boolean)
        '
        'miFont14
        '
        Me.miFont14.Enabled = CType(resources.GetObject("miFont14.Enabled"), Boolean)
        Me.miFont14.Index = 2
        Me.miFont14.Shortcut = CType(resources.GetObject("miFont14.Shortcut"), System.Windows.Forms.Shortcut)
        Me.miFont14.ShowShortcut = CType(resources.GetObject("miFont14.ShowShortcut"), Boolean)
        Me.miFont14.Text = resources.GetString("miFont14.Text")
        Me.miFont14.Visible = CType(resources.GetObject("miFont14.Visible"), Boolean)
        '
        'mnuLanguage
        '
        Me.mnuLanguage.Enabled = CType(resources.GetObject("mnuLanguage.Enabled"), Boolean)
        Me.mnuLanguage.Index = 3
        Me.mnuLanguage.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEnglish, Me.mnuFrench, Me.mnuSpanish, Me.mnuWriteLanguage})
        Me.mnuLanguage.Shortcut = CType(resources.GetObject("mnuLanguage.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuLanguage.ShowShortcut = CType(resources.GetObject("mnuLanguage.ShowShortcut"), Boolean)
        Me.mnuLanguage.Text = resources.GetString("mnuLanguage.Text")
        Me.mnuLanguage.Visible = CType(resources.GetObject("mnuLanguage.Visible"), Boolean)
        '
        'mnuEnglish
        '
        Me.mnuEnglish.Checked = True
        Me.mnuEnglish.Enabled = CType(resources.GetObject("mnuEnglish.Enabled"), Boolean)
        Me.mnuEnglish.Index = 0
        Me.mnuEnglish.Shortcut = CType(resources.GetObject("mnuEnglish.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuEnglish.ShowShortcut = CType(resources.GetObject("mnuEnglish.ShowShortcut"), Boolean)
        Me.mnuEnglish.Text = resources.GetString("mnuEnglish.Text")
        Me.mnuEnglish.Visible = CType(resources.GetObject("mnuEnglish.Visible"), Boolean)
        '
        'mnuFrench
        '
        Me.mnuFrench.Enabled = CType(resources.GetObject("mnuFrench.Enabled"), Boolean)
        Me.mnuFrench.Index = 1
        Me.mnuFrench.Shortcut = CType(resources.GetObject("mnuFrench.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuFrench.ShowShortcut = CType(resources.GetObject("mnuFrench.ShowShortcut"), Boolean)
        Me.mnuFrench.Text = resources.GetString("mnuFrench.Text")
        Me.mnuFrench.Visible = CType(resources.GetObject("mnuFrench.Visible"), Boolean)
        '
        'mnuSpanish
        '
        Me.mnuSpanish.Enabled = CType(resources.GetObject("mnuSpanish.Enabled"), Boolean)
        Me.mnuSpanish.Index = 2
        Me.mnuSpanish.Shortcut = CType(resources.GetObject("mnuSpanish.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuSpanish.ShowShortcut = CType(resources.GetObject("mnuSpanish.ShowShortcut"), Boolean)
        Me.mnuSpanish.Text = resources.GetString("mnuSpanish.Text")
        Me.mnuSpanish.Visible = CType(resources.GetObject("mnuSpanish.Visible"), Boolean)
        '
        'mnuWriteLanguage
        '
        Me.mnuWriteLanguage.Enabled = CType(resources.GetObject("mnuWriteLanguage.Enabled"), Boolean)
        Me.mnuWriteLanguage.Index = 3
        Me.mnuWriteLanguage.Shortcut = CType(resources.GetObject("mnuWriteLanguage.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuWriteLanguage.ShowShortcut = CType(resources.GetObject("mnuWriteLanguage.ShowShortcut"), Boolean)
        Me.mnuWriteLanguage.Text = resources.GetString("mnuWriteLanguage.Text")
        Me.mnuWriteLanguage.Visible = CType(resources.GetObject("mnuWriteLanguage.Visible"), Boolean)
        '
        'mnuUnits
        '
        Me.mnuUnits.Enabled = CType(resources.GetObject("mnuUnits.Enabled"), Boolean)
        Me.mnuUnits.Index = 4
        Me.mnuUnits.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImperial, Me.mnuMetric, Me.mnuUnitDefault})
        Me.mnuUnits.Shortcut = CType(resources.GetObject("mnuUnits.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuUnits.ShowShortcut = CType(resources.GetObject("mnuUnits.ShowShortcut"), Boolean)
        Me.mnuUnits.Text = resources.GetString("mnuUnits.Text")
        Me.mnuUnits.Visible = CType(resources.GetObject("mnuUnits.Visible"), Boolean)
        '
        'mnuImperial
        '
        Me.mnuImperial.Enabled = CType(resources.GetObject("mnuImperial.Enabled"), Boolean)
        Me.mnuImperial.Index = 0
        Me.mnuImperial.Shortcut = CType(resources.GetObject("mnuImperial.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuImperial.ShowShortcut = CType(resources.GetObject("mnuImperial.ShowShortcut"), Boolean)
        Me.mnuImperial.Text = resources.GetString("mnuImperial.Text")
        Me.mnuImperial.Visible = CType(resources.GetObject("mnuImperial.Visible"), Boolean)
        '
        'mnuMetric
        '
        Me.mnuMetric.Checked = True
        Me.mnuMetric.Enabled = CType(resources.GetObject("mnuMetric.Enabled"), Boolean)
        Me.mnuMetric.Index = 1
        Me.mnuMetric.Shortcut = CType(resources.GetObject("mnuMetric.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuMetric.ShowShortcut = CType(resources.GetObject("mnuMetric.ShowShortcut"), Boolean)
        Me.mnuMetric.Text = resources.GetString("mnuMetric.Text")
        Me.mnuMetric.Visible = CType(resources.GetObject("mnuMetric.Visible"), Boolean)
        '
        'mnuUnitDefault
        '
        Me.mnuUnitDefault.Enabled = CType(resources.GetObject("mnuUnitDefault.Enabled"), Boolean)
        Me.mnuUnitDefault.Index = 2
        Me.mnuUnitDefault.Shortcut = CType(resources.GetObject("mnuUnitDefault.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuUnitDefault.ShowShortcut = CType(resources.GetObject("mnuUnitDefault.ShowShortcut"), Boolean)
        Me.mnuUnitDefault.Text = resources.GetString("mnuUnitDefault.Text")
        Me.mnuUnitDefault.Visible = CType(resources.GetObject("mnuUnitDefault.Visible"), Boolean)
        '
        'mnuAbout
        '
        Me.mnuAbout.Enabled = CType(resources.GetObject("mnuAbout.Enabled"), Boolean)
        Me.mnuAbout.Index = 5
        Me.mnuAbout.Shortcut = CType(resources.GetObject("mnuAbout.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuAbout.ShowShortcut = CType(resources.GetObject("mnuAbout.ShowShortcut"), Boolean)
        Me.mnuAbout.Text = resources.GetString("mnuAbout.Text")
        Me.mnuAbout.Visible = CType(resources.GetObject("mnuAbout.Visible"), Boolean)
        '
        'TabControl1
        '
        Me.TabControl1.AccessibleDescription = resources.GetString("TabControl1.AccessibleDescription")
        Me.TabControl1.AccessibleName = resources.GetString("TabControl1.AccessibleName")
        Me.TabControl1.Alignment = CType(resources.GetObject("TabControl1.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TabControl1.Anchor = CType(resources.GetObject("TabControl1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = CType(resources.GetObject("TabControl1.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TabControl1.BackgroundImage = CType(resources.GetObject("TabControl1.BackgroundImage"), System.Drawing.Image)
        Me.TabControl1.Controls.Add(Me.tabSearch)
        Me.TabControl1.Controls.Add(Me.tabWhite)
        Me.TabControl1.Controls.Add(Me.tabYellow)
        Me.TabControl1.Controls.Add(Me.tabBlue)
        Me.TabControl1.Controls.Add(Me.tabGuide)
        Me.TabControl1.Controls.Add(Me.tabTIH)
        Me.TabControl1.Controls.Add(Me.tabWater)
        Me.TabControl1.Controls.Add(Me.tabChemical)
        Me.TabControl1.Controls.Add(Me.tabHistory)
        Me.TabControl1.Dock = CType(resources.GetObject("TabControl1.Dock"), System.Windows.Forms.DockStyle)
        Me.TabControl1.Enabled = CType(resources.GetObject("TabControl1.Enabled"), Boolean)
        Me.TabControl1.Font = CType(resources.GetObject("TabControl1.Font"), System.Drawing.Font)
        Me.TabControl1.ImeMode = CType(resources.GetObject("TabControl1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabControl1.ItemSize = CType(resources.GetObject("TabControl1.ItemSize"), System.Drawing.Size)
        Me.TabControl1.Location = CType(resources.GetObject("TabControl1.Location"), System.Drawing.Point)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = CType(resources.GetObject("TabControl1.Padding"), System.Drawing.Point)
        Me.TabControl1.RightToLeft = CType(resources.GetObject("TabControl1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = CType(resources.GetObject("TabControl1.ShowToolTips"), Boolean)
        Me.TabControl1.Size = CType(resources.GetObject("TabControl1.Size"), System.Drawing.Size)
        Me.TabControl1.TabIndex = CType(resources.GetObject("TabControl1.TabIndex"), Integer)
        Me.TabControl1.Text = resources.GetString("TabControl1.Text")
        Me.TabControl1.Visible = CType(resources.GetObject("TabControl1.Visible"), Boolean)
        '
        'tabSearch
        '
        Me.tabSearch.AccessibleDescription = resources.GetString("tabSearch.AccessibleDescription")
        Me.tabSearch.AccessibleName = resources.GetString("tabSearch.AccessibleName")
        Me.tabSearch.Anchor = CType(resources.GetObject("tabSearch.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tabSearch.AutoScroll = CType(resources.GetObject("tabSearch.AutoScroll"), Boolean)
        Me.tabSearch.AutoScrollMargin = CType(resources.GetObject("tabSearch.AutoScrollMargin"), System.Drawing.Size)
        Me.tabSearch.AutoScrollMinSize = CType(resources.GetObject("tabSearch.AutoScrollMinSize"), System.Drawing.Size)
        Me.tabSearch.BackgroundImage = CType(resources.GetObject("tabSearch.BackgroundImage"), System.Drawing.Image)
        Me.tabSearch.Controls.Add(Me.pnlSearch)
        Me.tabSearch.Controls.Add(Me.dgResults)
        Me.tabSearch.Dock = CType(resources.GetObject("tabSearch.Dock"), System.Windows.Forms.DockStyle)
        Me.tabSearch.DockPadding.All = 7
        Me.tabSearch.Enabled = CType(resources.GetObject("tabSearch.Enabled"), Boolean)
        Me.tabSearch.Font = CType(resources.GetObject("tabSearch.Font"), System.Drawing.Font)
        Me.tabSearch.ImageIndex = CType(resources.GetObject("tabSearch.ImageIndex"), Integer)
        Me.tabSearch.ImeMode = CType(resources.GetObject("tabSearch.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tabSearch.Location = CType(resources.GetObject("tabSearch.Location"), System.Drawing.Point)
        Me.tabSearch.Name = "tabSearch"
        Me.tabSearch.RightToLeft = CType(resources.GetObject("tabSearch.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tabSearch.Size = CType(resources.GetObject("tabSearch.Size"), System.Drawing.Size)
        Me.tabSearch.TabIndex = CType(resources.GetObject("tabSearch.TabIndex"), Integer)
        Me.tabSearch.Tag = "Search"
        Me.tabSearch.Text = resources.GetString("tabSearch.Text")
        Me.tabSearch.ToolTipText = resources.GetString("tabSearch.ToolTipText")
        Me.tabSearch.Visible = CType(resources.GetObject("tabSearch.Visible"), Boolean)
        '
        'pnlSearch
        '
        Me.pnlSearch.AccessibleDescription = resources.GetString("pnlSearch.AccessibleDescription")
        Me.pnlSearch.AccessibleName = resources.GetString("pnlSearch.AccessibleName")
        Me.pnlSearch.Anchor = CType(resources.GetObject("pnlSearch.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pnlSearch.AutoScroll = CType(resources.GetObject("pnlSearch.AutoScroll"), Boolean)
        Me.pnlSearch.AutoScrollMargin = CType(resources.GetObject("pnlSearch.AutoScrollMargin"), System.Drawing.Size)
        Me.pnlSearch.AutoScrollMinSize = CType(resources.GetObject("pnlSearch.AutoScrollMinSize"), System.Drawing.Size)
        Me.pnlSearch.BackgroundImage = CType(resources.GetObject("pnlSearch.BackgroundImage"), System.Drawing.Image)
        Me.pnlSearch.Controls.Add(Me.txtGuide)
        Me.pnlSearch.Controls.Add(Me.lblGuide)
        Me.pnlSearch.Controls.Add(Me.grpSortOrder)
        Me.pnlSearch.Controls.Add(Me.lblNameofMaterial)
        Me.pnlSearch.Controls.Add(Me.txtNameofMaterial)
        Me.pnlSearch.Controls.Add(Me.lblUNID)
        Me.pnlSearch.Controls.Add(Me.txtUNID)
        Me.pnlSearch.Controls.Add(Me.btnSearch)
        Me.pnlSearch.Controls.Add(Me.btnReset)
        Me.pnlSearch.Dock = CType(resources.GetObject("pnlSearch.Dock"), System.Windows.Forms.DockStyle)
        Me.pnlSearch.Enabled = CType(resources.GetObject("pnlSearch.Enabled"), Boolean)
        Me.pnlSearch.Font = CType(resources.GetObject("pnlSearch.Font"), System.Drawing.Font)
        Me.pnlSearch.ImeMode = CType(resources.GetObject("pnlSearch.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pnlSearch.Location = CType(resources.GetObject("pnlSearch.Location"), System.Drawing.Point)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.RightToLeft = CType(resources.GetObject("pnlSearch.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pnlSearch.Size = CType(resources.GetObject("pnlSearch.Size"), System.Drawing.Size)
        Me.pnlSearch.TabIndex = CType(resources.GetObject("pnlSearch.TabIndex"), Integer)
        Me.pnlSearch.Text = resources.GetString("pnlSearch.Text")
        Me.pnlSearch.Visible = CType(resources.GetObject("pnlSearch.Visible"), Boolean)
        '
        'txtGuide
        '
        Me.txtGuide.AccessibleDescription = resources.GetString("txtGuide.AccessibleDescription")
        Me.txtGuide.AccessibleName = resources.GetString("txtGuide.AccessibleName")
        Me.txtGuide.Anchor = CType(resources.GetObject("txtGuide.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtGuide.AutoSize = CType(resources.GetObject("txtGuide.AutoSize"), Boolean)
        Me.txtGuide.BackgroundImage = CType(resources.GetObject("txtGuide.BackgroundImage"), System.Drawing.Image)
        Me.txtGuide.Dock = CType(resources.GetObject("txtGuide.Dock"), System.Windows.Forms.DockStyle)
        Me.txtGuide.Enabled = CType(resources.GetObject("txtGuide.Enabled"), Boolean)
        Me.txtGuide.Font = CType(resources.GetObject("txtGuide.Font"), System.Drawing.Font)
        Me.txtGuide.ImeMode = CType(resources.GetObject("txtGuide.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtGuide.Location = CType(resources.GetObject("txtGuide.Location"), System.Drawing.Point)
        Me.txtGuide.MaxLength = CType(resources.GetObject("txtGuide.MaxLength"), Integer)
        Me.txtGuide.Multiline = CType(resources.GetObject("txtGuide.Multiline"), Boolean)
        Me.txtGuide.Name = "txtGuide"
        Me.txtGuide.PasswordChar = CType(resources.GetObject("txtGuide.PasswordChar"), Char)
        Me.txtGuide.RightToLeft = CType(resources.GetObject("txtGuide.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtGuide.ScrollBars = CType(resources.GetObject("txtGuide.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtGuide.Size = CType(resources.GetObject("txtGuide.Size"), System.Drawing.Size)
        Me.txtGuide.TabIndex = CType(resources.GetObject("txtGuide.TabIndex"), Integer)
        Me.txtGuide.Text = resources.GetString("txtGuide.Text")
        Me.txtGuide.TextAlign = CType(resources.GetObject("txtGuide.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtGuide.Visible = CType(resources.GetObject("txtGuide.Visible"), Boolean)
        Me.txtGuide.WordWrap = CType(resources.GetObject("txtGuide.WordWrap"), Boolean)
        '
        'lblGuide
        '
        Me.lblGuide.AccessibleDescription = resources.GetString("lblGuide.AccessibleDescription")
        Me.lblGuide.AccessibleName = resources.GetString("lblGuide.AccessibleName")
        Me.lblGuide.Anchor = CType(resources.GetObject("lblGuide.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblGuide.AutoSize = CType(resources.GetObject("lblGuide.AutoSize"), Boolean)
        Me.lblGuide.Dock = CType(resources.GetObject("lblGuide.Dock"), System.Windows.Forms.DockStyle)
        Me.lblGuide.Enabled = CType(resources.GetObject("lblGuide.Enabled"), Boolean)
        Me.lblGuide.Font = CType(resources.GetObject("lblGuide.Font"), System.Drawing.Font)
        Me.lblGuide.Image = CType(resources.GetObject("lblGuide.Image"), System.Drawing.Image)
        Me.lblGuide.ImageAlign = CType(resources.GetObject("lblGuide.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblGuide.ImageIndex = CType(resources.GetObject("lblGuide.ImageIndex"), Integer)
        Me.lblGuide.ImeMode = CType(resources.GetObject("lblGuide.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblGuide.Location = CType(resources.GetObject("lblGuide.Location"), System.Drawing.Point)
        Me.lblGuide.Name = "lblGuide"
        Me.lblGuide.RightToLeft = CType(resources.GetObject("lblGuide.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblGuide.Size = CType(resources.GetObject("lblGuide.Size"), System.Drawing.Size)
        Me.lblGuide.TabIndex = CType(resources.GetObject("lblGuide.TabIndex"), Integer)
        Me.lblGuide.Text = resources.GetString("lblGuide.Text")
        Me.lblGuide.TextAlign = CType(resources.GetObject("lblGuide.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblGuide.Visible = CType(resources.GetObject("lblGuide.Visible"), Boolean)
        '
        'grpSortOrder
        '
        Me.grpSortOrder.AccessibleDescription = resources.GetString("grpSortOrder.AccessibleDescription")
        Me.grpSortOrder.AccessibleName = resources.GetString("grpSortOrder.AccessibleName")
        Me.grpSortOrder.Anchor = CType(resources.GetObject("grpSortOrder.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.grpSortOrder.BackgroundImage = CType(resources.GetObject("grpSortOrder.BackgroundImage"), System.Drawing.Image)
        Me.grpSortOrder.Controls.Add(Me.rdaBlue)
        Me.grpSortOrder.Controls.Add(Me.rdaYellow)
        Me.grpSortOrder.Dock = CType(resources.GetObject("grpSortOrder.Dock"), System.Windows.Forms.DockStyle)
        Me.grpSortOrder.Enabled = CType(resources.GetObject("grpSortOrder.Enabled"), Boolean)
        Me.grpSortOrder.Font = CType(resources.GetObject("grpSortOrder.Font"), System.Drawing.Font)
        Me.grpSortOrder.ImeMode = CType(resources.GetObject("grpSortOrder.ImeMode"), System.Windows.Forms.ImeMode)
        Me.grpSortOrder.Location = CType(resources.GetObject("grpSortOrder.Location"), System.Drawing.Point)
        Me.grpSortOrder.Name = "grpSortOrder"
        Me.grpSortOrder.RightToLeft = CType(resources.GetObject("grpSortOrder.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.grpSortOrder.Size = CType(resources.GetObject("grpSortOrder.Size"), System.Drawing.Size)
        Me.grpSortOrder.TabIndex = CType(resources.GetObject("grpSortOrder.TabIndex"), Integer)
        Me.grpSortOrder.TabStop = False
        Me.grpSortOrder.Text = resources.GetString("grpSortOrder.Text")
        Me.grpSortOrder.Visible = CType(resources.GetObject("grpSortOrder.Visible"), Boolean)
        '
        'rdaBlue
        '
        Me.rdaBlue.AccessibleDescription = resources.GetString("rdaBlue.AccessibleDescription")
        Me.rdaBlue.AccessibleName = resources.GetString("rdaBlue.AccessibleName")
        Me.rdaBlue.Anchor = CType(resources.GetObject("rdaBlue.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdaBlue.Appearance = CType(resources.GetObject("rdaBlue.Appearance"), System.Windows.Forms.Appearance)
        Me.rdaBlue.BackgroundImage = CType(resources.GetObject("rdaBlue.BackgroundImage"), System.Drawing.Image)
        Me.rdaBlue.CheckAlign = CType(resources.GetObject("rdaBlue.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdaBlue.Dock = CType(resources.GetObject("rdaBlue.Dock"), System.Windows.Forms.DockStyle)
        Me.rdaBlue.Enabled = CType(resources.GetObject("rdaBlue.Enabled"), Boolean)
        Me.rdaBlue.FlatStyle = CType(resources.GetObject("rdaBlue.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdaBlue.Font = CType(resources.GetObject("rdaBlue.Font"), System.Drawing.Font)
        Me.rdaBlue.Image = CType(resources.GetObject("rdaBlue.Image"), System.Drawing.Image)
        Me.rdaBlue.ImageAlign = CType(resources.GetObject("rdaBlue.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdaBlue.ImageIndex = CType(resources.GetObject("rdaBlue.ImageIndex"), Integer)
        Me.rdaBlue.ImeMode = CType(resources.GetObject("rdaBlue.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdaBlue.Location = CType(resources.GetObject("rdaBlue.Location"), System.Drawing.Point)
        Me.rdaBlue.Name = "rdaBlue"
        Me.rdaBlue.RightToLeft = CType(resources.GetObject("rdaBlue.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdaBlue.Size = CType(resources.GetObject("rdaBlue.Size"), System.Drawing.Size)
        Me.rdaBlue.TabIndex = CType(resources.GetObject("rdaBlue.TabIndex"), Integer)
        Me.rdaBlue.Text = resources.GetString("rdaBlue.Text")
        Me.rdaBlue.TextAlign = CType(resources.GetObject("rdaBlue.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdaBlue.Visible = CType(resources.GetObject("rdaBlue.Visible"), Boolean)
        '
        'rdaYellow
        '
        Me.rdaYellow.AccessibleDescription = resources.GetString("rdaYellow.AccessibleDescription")
        Me.rdaYellow.AccessibleName = resources.GetString("rdaYellow.AccessibleName")
        Me.rdaYellow.Anchor = CType(resources.GetObject("rdaYellow.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.rdaYellow.Appearance = CType(resources.GetObject("rdaYellow.Appearance"), System.Windows.Forms.Appearance)
        Me.rdaYellow.BackgroundImage = CType(resources.GetObject("rdaYellow.BackgroundImage"), System.Drawing.Image)
        Me.rdaYellow.CheckAlign = CType(resources.GetObject("rdaYellow.CheckAlign"), System.Drawing.ContentAlignment)
        Me.rdaYellow.Checked = True
        Me.rdaYellow.Dock = CType(resources.GetObject("rdaYellow.Dock"), System.Windows.Forms.DockStyle)
        Me.rdaYellow.Enabled = CType(resources.GetObject("rdaYellow.Enabled"), Boolean)
        Me.rdaYellow.FlatStyle = CType(resources.GetObject("rdaYellow.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.rdaYellow.Font = CType(resources.GetObject("rdaYellow.Font"), System.Drawing.Font)
        Me.rdaYellow.Image = CType(resources.GetObject("rdaYellow.Image"), System.Drawing.Image)
        Me.rdaYellow.ImageAlign = CType(resources.GetObject("rdaYellow.ImageAlign"), System.Drawing.ContentAlignment)
        Me.rdaYellow.ImageIndex = CType(resources.GetObject("rdaYellow.ImageIndex"), Integer)
        Me.rdaYellow.ImeMode = CType(resources.GetObject("rdaYellow.ImeMode"), System.Windows.Forms.ImeMode)
        Me.rdaYellow.Location = CType(resources.GetObject("rdaYellow.Location"), System.Drawing.Point)
        Me.rdaYellow.Name = "rdaYellow"
        Me.rdaYellow.RightToLeft = CType(resources.GetObject("rdaYellow.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.rdaYellow.Size = CType(resources.GetObject("rdaYellow.Size"), System.Drawing.Size)
        Me.rdaYellow.TabIndex = CType(resources.GetObject("rdaYellow.TabIndex"), Integer)
        Me.rdaYellow.TabStop = True
        Me.rdaYellow.Text = resources.GetString("rdaYellow.Text")
        Me.rdaYellow.TextAlign = CType(resources.GetObject("rdaYellow.TextAlign"), System.Drawing.ContentAlignment)
        Me.rdaYellow.Visible = CType(resources.GetObject("rdaYellow.Visible"), Boolean)
        '
        'lblNameofMaterial
        '
        Me.lblNameofMaterial.AccessibleDescription = resources.GetString("lblNameofMaterial.AccessibleDescription")
        Me.lblNameofMaterial.AccessibleName = resources.GetString("lblNameofMaterial.AccessibleName")
        Me.lblNameofMaterial.Anchor = CType(resources.GetObject("lblNameofMaterial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblNameofMaterial.AutoSize = CType(resources.GetObject("lblNameofMaterial.AutoSize"), Boolean)
        Me.lblNameofMaterial.Dock = CType(resources.GetObject("lblNameofMaterial.Dock"), System.Windows.Forms.DockStyle)
        Me.lblNameofMaterial.Enabled = CType(resources.GetObject("lblNameofMaterial.Enabled"), Boolean)
        Me.lblNameofMaterial.Font = CType(resources.GetObject("lblNameofMaterial.Font"), System.Drawing.Font)
        Me.lblNameofMaterial.Image = CType(resources.GetObject("lblNameofMaterial.Image"), System.Drawing.Image)
        Me.lblNameofMaterial.ImageAlign = CType(resources.GetObject("lblNameofMaterial.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblNameofMaterial.ImageIndex = CType(resources.GetObject("lblNameofMaterial.ImageIndex"), Integer)
        Me.lblNameofMaterial.ImeMode = CType(resources.GetObject("lblNameofMaterial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblNameofMaterial.Location = CType(resources.GetObject("lblNameofMaterial.Location"), System.Drawing.Point)
        Me.lblNameofMaterial.Name = "lblNameofMaterial"
        Me.lblNameofMaterial.RightToLeft = CType(resources.GetObject("lblNameofMaterial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblNameofMaterial.Size = CType(resources.GetObject("lblNameofMaterial.Size"), System.Drawing.Size)
        Me.lblNameofMaterial.TabIndex = CType(resources.GetObject("lblNameofMaterial.TabIndex"), Integer)
        Me.lblNameofMaterial.Text = resources.GetString("lblNameofMaterial.Text")
        Me.lblNameofMaterial.TextAlign = CType(resources.GetObject("lblNameofMaterial.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblNameofMaterial.Visible = CType(resources.GetObject("lblNameofMaterial.Visible"), Boolean)
        '
        'txtNameofMaterial
        '
        Me.txtNameofMaterial.AccessibleDescription = resources.GetString("txtNameofMaterial.AccessibleDescription")
        Me.txtNameofMaterial.AccessibleName = resources.GetString("txtNameofMaterial.AccessibleName")
        Me.txtNameofMaterial.Anchor = CType(resources.GetObject("txtNameofMaterial.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtNameofMaterial.AutoSize = CType(resources.GetObject("txtNameofMaterial.AutoSize"), Boolean)
        Me.txtNameofMaterial.BackgroundImage = CType(resources.GetObject("txtNameofMaterial.BackgroundImage"), System.Drawing.Image)
        Me.txtNameofMaterial.Dock = CType(resources.GetObject("txtNameofMaterial.Dock"), System.Windows.Forms.DockStyle)
        Me.txtNameofMaterial.Enabled = CType(resources.GetObject("txtNameofMaterial.Enabled"), Boolean)
        Me.txtNameofMaterial.Font = CType(resources.GetObject("txtNameofMaterial.Font"), System.Drawing.Font)
        Me.txtNameofMaterial.ImeMode = CType(resources.GetObject("txtNameofMaterial.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtNameofMaterial.Location = CType(resources.GetObject("txtNameofMaterial.Location"), System.Drawing.Point)
        Me.txtNameofMaterial.MaxLength = CType(resources.GetObject("txtNameofMaterial.MaxLength"), Integer)
        Me.txtNameofMaterial.Multiline = CType(resources.GetObject("txtNameofMaterial.Multiline"), Boolean)
        Me.txtNameofMaterial.Name = "txtNameofMaterial"
        Me.txtNameofMaterial.PasswordChar = CType(resources.GetObject("txtNameofMaterial.PasswordChar"), Char)
        Me.txtNameofMaterial.RightToLeft = CType(resources.GetObject("txtNameofMaterial.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtNameofMaterial.ScrollBars = CType(resources.GetObject("txtNameofMaterial.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtNameofMaterial.Size = CType(resources.GetObject("txtNameofMaterial.Size"), System.Drawing.Size)
        Me.txtNameofMaterial.TabIndex = CType(resources.GetObject("txtNameofMaterial.TabIndex"), Integer)
        Me.txtNameofMaterial.Text = resources.GetString("txtNameofMaterial.Text")
        Me.txtNameofMaterial.TextAlign = CType(resources.GetObject("txtNameofMaterial.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtNameofMaterial.Visible = CType(resources.GetObject("txtNameofMaterial.Visible"), Boolean)
        Me.txtNameofMaterial.WordWrap = CType(resources.GetObject("txtNameofMaterial.WordWrap"), Boolean)
        '
        'lblUNID
        '
        Me.lblUNID.AccessibleDescription = resources.GetString("lblUNID.AccessibleDescription")
        Me.lblUNID.AccessibleName = resources.GetString("lblUNID.AccessibleName")
        Me.lblUNID.Anchor = CType(resources.GetObject("lblUNID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblUNID.AutoSize = CType(resources.GetObject("lblUNID.AutoSize"), Boolean)
        Me.lblUNID.Dock = CType(resources.GetObject("lblUNID.Dock"), System.Windows.Forms.DockStyle)
        Me.lblUNID.Enabled = CType(resources.GetObject("lblUNID.Enabled"), Boolean)
        InitializeSearchAndWhitePages()
        InitializeIndexGuideAndTables()
        InitializeHistoryAndToolbar()

    End Sub

#End Region

End Class
