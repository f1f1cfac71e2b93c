Option Strict Off
Option Explicit On
Imports System.Collections
Imports System.Drawing

Namespace DataGridCellxCellEnable
''' <summary>
''' Read-only text column that wraps its text over several lines, sizes rows from their text and
''' lets a handler shade cells it marks as not enabled.
''' </summary>
Public Class DataGridEnableTextBoxColumn
Inherits DataGridTextBoxColumn

    Public Delegate Sub EnableCellEventHandler(ByVal sender As Object, ByVal e As DataGridEnableEventArgs)
    ''' <summary>
    ''' Raised once per painted cell, before the background is filled; a handler that sets
    ''' EnableValue to False picks the shade through HighLight.
    ''' </summary>
    Public Event CheckCellEnabled As EnableCellEventHandler
    ''' <summary>
    ''' Column index passed to CheckCellEnabled handlers so they can tell which column is asking.
    ''' </summary>
    Dim _col As Integer
    ''' <summary>
    ''' Counts GetMinimumHeight calls to stand for the row being sized, going back to 0 after the
    ''' last row.
    ''' </summary>
    Dim m_currInstance As Integer
    Dim m_NumRows As Integer = 0
    Dim m_tiipad As Boolean

    Public Sub New(ByVal column As Integer)
        MyBase.New()
        _col = column
        Me.NullText = ""
        Me.ReadOnly = True
    End Sub

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
        Dim dgTableFont As Font = Me.DataGridTableStyle.DataGrid.Font
        Dim boundWidth As Integer = bounds.Width
        ' Line height comes from a fixed sample of letters and digits, so every wrapped line takes
        ' the same step whatever it holds.
        Dim fontHeight As Single = g.MeasureString("ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz1234567890", dgTableFont).Height

        Dim stringValue As String = GetText(source, rowNum)
        Dim stringArrayBoundaryList As ArrayList = GetArrayList(g, stringValue, dgTableFont, boundWidth)

        Dim enable As Boolean = True
        Dim enableArgs As New DataGridEnableEventArgs(rowNum, _col, enable)
        RaiseEvent CheckCellEnabled(Me, enableArgs)

        If Not enableArgs.EnableValue Then

            ' Silver, Yellow and Blue pick a shade and any other value paints white; enabled cells
            ' keep the grid's own background brush.
            Select Case enableArgs.HighLight
                Case "Silver"
                    m_tiipad = True
                    backBrush = Brushes.Silver
                Case "Yellow"
                    backBrush = Brushes.Yellow
                Case "Blue"
                    backBrush = Brushes.LightSteelBlue
                Case Else
                    backBrush = Brushes.White
            End Select
        End If
        g.FillRectangle(backBrush, bounds)
        Dim i As Integer, yLoc As Single
        Dim str As String
        For i = 0 To stringArrayBoundaryList.Count - 1
            str = CStr(stringArrayBoundaryList(i))
            ' Lines stack at a fixed step, e.g. with a 13-pixel line height the third line starts
            ' 26 pixels below the cell top.
            yLoc = bounds.Y + (i * fontHeight)
            g.DrawString(str, dgTableFont, foreBrush, bounds.X, yLoc)
        Next i
    End Sub
    ''' <summary>
    ''' Left empty so no text box editor opens on the cell, keeping it display-only.
    ''' </summary>
    Protected Overloads Overrides Sub Edit(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal bounds As Rectangle, ByVal [readOnly] As Boolean, ByVal instantText As String, ByVal cellIsVisible As Boolean)
    End Sub
    Public Function GetText(ByVal source As CurrencyManager, ByVal rowNum As Integer) As String
        Dim val As Object = GetColumnValueAtRow(source, rowNum)
        If Not val Is DBNull.Value Then
            Return CType(val, String)
        Else
            Return Me.NullText
        End If
    End Function
    ''' <summary>
    ''' Greedy word wrap: characters are added while the measured text fits; on overflow the line is
    ''' cut after its last space, or mid-word if there is none, and wrapping resumes on the rest. If
    ''' "the quick " fits but "the quick b" does not, "the quick brown" gives "the quick " and
    ''' "brown". An empty string gives an empty list.
    ''' </summary>
    Public Function GetArrayList(ByVal g As Graphics, ByVal stringValue As String, ByVal stringFont As Font, ByVal columnWidth As Integer) As ArrayList
        Dim arrayBoundaryList As New ArrayList
        Dim temp As String
        Dim index, lastSpace As Integer
        Dim current As String = ""
        While stringValue <> ""
            For index = 0 To stringValue.Length - 1
                temp = stringValue.Substring(index, 1)
                Dim sizef As SizeF = g.MeasureString(current & temp, stringFont)
                If sizef.Width <= columnWidth Then
                    current &= temp
                    If index = stringValue.Length - 1 Then
                        arrayBoundaryList.Add(current)
                        current = ""
                        stringValue = ""
                        Exit For
                    End If
                Else
                    lastSpace = current.LastIndexOf(" ")
                    If lastSpace >= 0 Then
                        index = lastSpace + 1
                        current = current.Substring(0, lastSpace + 1)
                        arrayBoundaryList.Add(current)
                        current = ""
                        stringValue = stringValue.Substring(index)
                        Exit For
                    Else
                        ' A first character wider than the column is still taken as a line of its
                        ' own, so the remaining text always shrinks and the loop ends.
                        If index = 0 Then
                            current = temp
                            index = 1
                        End If
                        arrayBoundaryList.Add(current)
                        current = ""
                        stringValue = stringValue.Substring(index)
                        Exit For
                    End If
                End If
            Next index
        End While
        Return arrayBoundaryList
    End Function
    Protected Overloads Overrides Function GetMinimumHeight() As Integer
        ' The row is not passed in, so the counter stands for it: the nth call measures row n-1,
        ' and calls must come in row order for heights to match rows.
        Dim g As Graphics = TextBox.CreateGraphics()
        Dim cm As CurrencyManager = CType(Me.DataGridTableStyle.DataGrid.BindingContext(Me.DataGridTableStyle.DataGrid.DataSource, Me.DataGridTableStyle.DataGrid.DataMember), CurrencyManager)
        Dim minheight As Integer

        Dim rowValue1 As String
        m_currInstance += 1
        rowValue1 = GetColumnValueAtRow(cm, m_currInstance - 1).ToString()

        ' Measured wrapped height plus 4, at least 23; text over 85 characters instead takes a
        ' fixed 43 in columns up to 240 wide and 33 otherwise, e.g. 90 characters at width 300
        ' gives 33.
        minheight = CInt(g.MeasureString(rowValue1, Me.TextBox.Font, Me.Width).Height + 4)
        g.Dispose()
        If minheight < 23 Then minheight = 23
        If rowValue1.Length > 85 Then
            If Me.Width <= 240 Then minheight = 43 Else minheight = 33
        End If
        If m_currInstance = cm.Count Then
            m_currInstance = 0
        End If
        Dim m_TableName As String
        m_TableName = Me.DataGridTableStyle.DataGrid.DataMember
        ' The TIH table always gets 43 and the Results table 40 under 100 characters or 52
        ' otherwise, replacing any height found above.
        Select Case m_TableName
            Case "TIH"
                minheight = 43
            Case "Results"
                If rowValue1.Length < 100 Then minheight = 40 Else minheight = 52
        End Select

        Return minheight
    End Function
    Public Property NumRows() As Integer
        Get
            Return Me.m_NumRows
        End Get
        Set(ByVal Value As Integer)
            Me.m_NumRows = Value
        End Set
    End Property
End Class
End Namespace
