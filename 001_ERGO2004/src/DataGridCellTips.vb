Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Forms

''' <summary>
''' Grid that shows a tooltip for the hovered cell: a hazard label for cells holding w, z or 1,
''' otherwise text from the same row's tip column.
''' </summary>
Public Class DataGridCellTips

    ''' <summary>
    ''' Row and column of the last hovered cell; -1 until a cell is hit, so the first cell hit
    ''' counts as new.
    ''' </summary>
    Dim m_hitRow As Integer
    Dim m_hitCol As Integer
    Dim tooltip1 As ToolTip
    ''' <summary>
    ''' Column whose value in each row supplies the tip text; while it stays -1, OnMouseMove shows
    ''' no tips.
    ''' </summary>
    Dim m_tipColumn As Integer = -1
    ''' <summary>
    ''' Column indexes whose cells show an empty tip instead of the row's tip text; hazard codes
    ''' there still get their label.
    ''' </summary>
    Dim m_noTipCol As ArrayList

    Public Sub New(ByVal Container As IContainer)
        Me.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()


        Me.m_hitRow = -1
        Me.m_hitCol = -1
        Me.m_noTipCol = New ArrayList
        Me.tooltip1 = New ToolTip
        ' Setting AutomaticDelay next resets the other delays from it: InitialDelay becomes 700,
        ' AutoPopDelay 7000 and ReshowDelay 140.
        tooltip1.InitialDelay = 250
        tooltip1.AutomaticDelay = 700

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Work happens only when the pointer enters a different cell, so moving inside one cell keeps
    ''' the current tip; headers and blank areas leave the remembered cell unchanged.
    ''' </summary>
    Protected Overloads Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim pt As System.Drawing.Point = New System.Drawing.Point(e.X, e.Y)
        Dim hit As System.Windows.Forms.DataGrid.HitTestInfo = Me.HitTest(pt)
        If m_tipColumn > -1 And hit.Type <> DataGrid.HitTestType.None Then
            If hit.Type = DataGrid.HitTestType.Cell And (hit.Row <> m_hitRow Or hit.Column <> m_hitCol) Then
                m_hitRow = hit.Row
                m_hitCol = hit.Column
                ' The tip is switched off while the new text is chosen, and every branch below
                ' switches it back on.
                If Me.tooltip1 IsNot Nothing And tooltip1.Active Then
                    tooltip1.Active = False
                    Dim tipMessage, cellValue As String
                    ' A null hovered cell gives empty text for both, which falls to Case Else and
                    ' an empty tip; a null tip cell gives an empty tip.
                    If Me(m_hitRow, m_hitCol) IsNot DBNull.Value Then
                        tipMessage = Me(m_hitRow, m_tipColumn).ToString()
                        cellValue = CType(Me(m_hitRow, m_hitCol), String)
                    Else
                        tipMessage = ""
                        cellValue = ""
                    End If


                    'Now get the tip message from the datarow.

                    Dim language As String = main.Language
                    Dim waterTip, chemicalTip, toxicTip As String
                    If language = "english" Then
                        waterTip = "Water Reactive Material"
                        chemicalTip = "Chemical Warfare Agent"
                        toxicTip = "Toxic Inhalation Hazard"
                    ElseIf language = "francais" Then
                        waterTip = "Matière réagissant à l'eau"
                        chemicalTip = "Agent de guerre chimique"
                        toxicTip = "Toxique par inhalation"
                    ElseIf language = "espanol" Then
                        waterTip = "Material Reactivo con el Agua"
                        chemicalTip = "Arma Química"
                        toxicTip = "Riesgo de Inhalación Tóxica"
                    End If

                    ' The whole lowered value must match, so W and w both give the water-reactive
                    ' label while ww gets the row's tip.
                    Select Case cellValue.ToLower
                        Case "w"
                            tooltip1.Active = True
                            tooltip1.SetToolTip(Me, waterTip)
                        Case "z"
                            tooltip1.Active = True
                            tooltip1.SetToolTip(Me, chemicalTip)
                        Case "1"
                            tooltip1.Active = True
                            tooltip1.SetToolTip(Me, toxicTip)
                        Case Else
                            If Not Me.m_noTipCol.Contains(hit.Column) Then
                                tooltip1.SetToolTip(Me, tipMessage)
                                tooltip1.Active = True
                            Else
                                tooltip1.SetToolTip(Me, "")
                                tooltip1.Active = True
                            End If
                    End Select



                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Mono's grid starts an edit of the current cell on entering and ends the edit of its list on
    ''' leaving, which an unbound grid has not: the base calls are left out while there is no data
    ''' source.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        If Me.DataSource IsNot Nothing Then MyBase.OnEnter(e)
    End Sub
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        If Me.DataSource IsNot Nothing Then MyBase.OnLeave(e)
    End Sub
    Public Property TipColumn() As Integer
        Get
            Return Me.m_tipColumn
        End Get
        Set(ByVal Value As Integer)
            Me.m_tipColumn = Value
        End Set
    End Property
    ''' <summary>
    ''' Passes the row as the new value of a large-increment vertical scroll event; with no data
    ''' source nothing happens.
    ''' </summary>
    Public Sub ScrollToRow(ByVal row As Integer)
        If Not Me.DataSource Is Nothing Then
            GridVScrolled(Me, New ScrollEventArgs(ScrollEventType.LargeIncrement, row))
        End If
    End Sub
    ''' <summary>
    ''' Adds the signed change to the scroll bar maximum, e.g. 50 with 5 gives 55 and with -5 gives
    ''' 45.
    ''' </summary>
    Public Sub ChangeScrollMax(ByVal m_change As Integer)
        Me.VertScrollBar.Maximum = (Me.VertScrollBar.Maximum + m_change)
    End Sub
    Public Sub AddNoTipCol(ByVal m_column As Integer)
        Me.m_noTipCol.Add(m_column)
    End Sub
End Class
