Imports TDGData.TDGData
Imports TarRTBex
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' Runs InitializeComponent first so every designer control exists before the language and
    ''' tool-size settings below adjust lblStatus, the form size and TabControl1; any control
    ''' touched here must already be created by that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Set after InitializeComponent, so it overrides whatever start position the designer code
        ' assigns and the window opens centred on the screen.
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen

        Dim language As String = Main.Language
        ' Only the three exact strings "english", "francais" and "espanol" are matched; any other
        ' value of Main.Language leaves lblStatus.Tag unset and the width as designed.
        Select Case language
            Case "english"
                ' lblStatus.Tag holds the message for empty search criteria in the chosen
                ' language, kept apart from the label's visible Text.
                lblStatus.Tag = "Criteria blank"
            Case "francais"
                lblStatus.Tag = "Blanc de critères"
            Case "espanol"
                lblStatus.Tag = "Espacio en blanco de los criterios"
                ' Only Spanish changes the form width, setting it to 810 pixels, while English and
                ' French keep the designer width.
                Me.Width = 810
        End Select

        ' Modify the interface if using a large tool
        If Main.LargeTool Then
            ' Assigning Nothing gives the anchor a value of None, which detaches the tab control
            ' from the form edges so that the height change on the next line does not stretch or
            ' move it; clearing the anchor must come first.
            Me.TabControl1.Anchor = Nothing
            Me.Height = 678
            ' Places the tab control 10 pixels below the toolbar's bottom edge; for example, a
            ' toolbar at Top 0 with Height 40 puts TabControl1.Top at 50.
            Me.TabControl1.Top = Me.ToolBar1.Top + Me.ToolBar1.Height + 10
        End If


    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so the component container is
        ' released only then and never during finalisation.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is always disposed, whatever the value of disposing, so that its own
        ' window resources are released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    

    ''' <summary>
    ''' GDI raster-operation code passed as dwRop to BitBlt so the source rectangle is copied to the
    ''' destination unchanged.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' BitBlt returns False on failure, and SetLastError lets the caller read the Win32 error
    ''' through Marshal.GetLastWin32Error right after the call.
    ''' </summary>
    <DllImport("gdi32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest _
     As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal _
     nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    End Function
#End Region

#Region "Member Variables"
    ''' <summary>
    ''' Holds the data object; it stays Nothing until something assigns it, so any use before then
    ''' fails.
    ''' </summary>
    Dim m_TDGData As TDGData.TDGData

    ''' <summary>
    ''' Font size value, starting at 10 before any font menu choice changes it.
    ''' </summary>
    Dim m_fontsize As Integer = 10
    ''' <summary>
    ''' These untyped ArrayList collections accept any object, so callers must cast each item when
    ''' they read it back.
    ''' </summary>
    Private g_YellowRows As New ArrayList
    Private g_BlueRows As New ArrayList
    Private g_ResultRows As New ArrayList
    ''' <summary>
    ''' SortedList keeps its entries ordered by key and throws on a duplicate key added with Add.
    ''' </summary>
    Private g_newStatus As New SortedList
    Private m_nFirstCharOnPage As Integer

    ''' <summary>
    ''' Counter that starts at zero when the form is created.
    ''' </summary>
    Private m_KeyPressCount As Integer = 0

#End Region


    ''' <summary>
    ''' Declaring controls WithEvents lets handler methods attach to them with Handles clauses;
    ''' InitializeComponent creates and assigns each one.
    ''' </summary>
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem

    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabSearch As System.Windows.Forms.TabPage
    Friend WithEvents tabWhite As System.Windows.Forms.TabPage
    Friend WithEvents tabYellow As System.Windows.Forms.TabPage
    Friend WithEvents tabBlue As System.Windows.Forms.TabPage
    Friend WithEvents tabGuide As System.Windows.Forms.TabPage
    Friend WithEvents tabChemical As System.Windows.Forms.TabPage
    Friend WithEvents tabWater As System.Windows.Forms.TabPage
    Friend WithEvents tabTIH As System.Windows.Forms.TabPage
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents dgResults As DataGridCellTips
    Friend WithEvents btnSearch As System.Windows.Forms.Button

    Friend WithEvents txtUNID As System.Windows.Forms.TextBox
    Friend WithEvents lblUNID As System.Windows.Forms.Label
    Friend WithEvents txtNameofMaterial As System.Windows.Forms.TextBox
    Friend WithEvents lblNameofMaterial As System.Windows.Forms.Label
    Friend WithEvents dgYellow As DataGridCellTips
    Friend WithEvents dgBlue As DataGridCellTips
    Friend WithEvents rtbWhite As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbGuide As System.Windows.Forms.RichTextBox
    Friend WithEvents lstGuide As System.Windows.Forms.ListBox
    Friend WithEvents mnuFont As System.Windows.Forms.MenuItem
   
    Friend WithEvents dgChemical As DataGridCellTips
    Friend WithEvents picZone As System.Windows.Forms.PictureBox
    Friend WithEvents picIzone As System.Windows.Forms.PictureBox
    Friend WithEvents rtbPrint As RichTextBoxEx
    ''' <summary>
    ''' The print document, page setup, print and preview dialogs share the page settings used when
    ''' printing.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuPageSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLanguage As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEnglish As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFrench As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSpanish As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tlbtnSearch As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tlbtnPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents miFont14 As System.Windows.Forms.MenuItem
    Friend WithEvents tlbtnYellow As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbtnBlue As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbtnGuide As System.Windows.Forms.ToolBarButton
    Friend WithEvents grpSortOrder As System.Windows.Forms.GroupBox
    Friend WithEvents rdaBlue As System.Windows.Forms.RadioButton
    Friend WithEvents rdaYellow As System.Windows.Forms.RadioButton
    Friend WithEvents dgWater As DataGridCellTips
    Friend WithEvents dgTIH As DataGridCellTips

    Friend WithEvents mnuWriteLanguage As System.Windows.Forms.MenuItem
    Friend WithEvents ctxHistory As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuHistoryDelete As System.Windows.Forms.MenuItem

#Region "MDM"
    ''' <summary>
    ''' The units menu offers imperial, metric and a default choice.
    ''' </summary>
    Friend WithEvents mnuUnits As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImperial As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMetric As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUnitDefault As System.Windows.Forms.MenuItem
#End Region

    Friend WithEvents pnlPlacards As System.Windows.Forms.Panel
    Friend WithEvents picLarge As System.Windows.Forms.PictureBox
    Friend WithEvents picPage1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPlacards2 As System.Windows.Forms.Panel
    Friend WithEvents picPage2 As System.Windows.Forms.PictureBox
    Friend WithEvents picPage4 As System.Windows.Forms.PictureBox
    Friend WithEvents picPage3 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlRail As System.Windows.Forms.Panel
    Friend WithEvents pnlRoad As System.Windows.Forms.Panel
    Friend WithEvents tlbtnRoad As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbtnRail As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents tlbtnPlacard As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbtnWater As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbtnTIH As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbtnChemical As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblGuide As System.Windows.Forms.Label
    Friend WithEvents txtGuide As System.Windows.Forms.TextBox
    Friend WithEvents ucTIHgrid As TIH
    Friend WithEvents ucTIH As TIH
    Friend WithEvents picIzone2 As System.Windows.Forms.PictureBox
    Friend WithEvents picZone2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTextLarge As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ctxIndex As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuTOC As System.Windows.Forms.MenuItem
    Friend WithEvents trvIndex As System.Windows.Forms.TreeView
    ''' <summary>
    ''' Toolbar buttons used only as separators between groups of toolbar buttons.
    ''' </summary>
    Friend WithEvents seperator As System.Windows.Forms.ToolBarButton
    Friend WithEvents seperator1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ucGuideTitle As ucGuidePage
    Friend WithEvents miFont12 As System.Windows.Forms.MenuItem
    Friend WithEvents miFont10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents tabHistory As System.Windows.Forms.TabPage
    Friend WithEvents tvHistory As ZalveNex.clsTreeViewNoToolTip
    ''' <summary>
    ''' Its Tag holds the language-specific blank-criteria message set in the constructor.
    ''' </summary>
    Friend WithEvents lblStatus As System.Windows.Forms.Label
   
   
End Class
