Namespace DataGridCellxCellEnable
''' <summary>
''' Carries one painted cell to the CheckCellEnabled handlers: its row, the number given to its
''' DataGridEnableTextBoxColumn, and the enable flag and highlight name the handler may change.
''' </summary>
Public Class DataGridEnableEventArgs
    Inherits EventArgs

    Public Row As Integer
    Public Column As Integer
    Public EnableValue As Boolean
    Public HighLight As String

    Public Sub New(ByVal row As Integer, ByVal column As Integer, ByVal enableValue As Boolean)
        Me.Row = row
        Me.Column = column
        Me.EnableValue = enableValue
    End Sub
End Class
End Namespace
