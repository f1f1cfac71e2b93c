''' <summary>
''' A TreeView whose native window is created with the no-tooltips style, so hovering over a node
''' shows no tooltip.
''' </summary>
Public Class clsTreeViewNoToolTip
    Inherits System.Windows.Forms.TreeView
    ' Disables the annoying ToolTip
    '  which stops Descriptors from displaying
    ' (something to do with nextit_TakeTest losing focus of hiding mouse curser)
    ' Also stops silly visual display on hovering over a branch
    ' Class code does not work when embedded in form, it has to have
    '  a stand alone existence as a class.

    ' See https://docs.microsoft.com/en-us/windows/win32/controls/tvs-notooltips
    Private Const TVS_NOTOOLTIPS = &H80
    Protected Overrides ReadOnly Property CreateParams _
                            () As System.Windows.Forms.CreateParams
        Get
            Dim result As CreateParams = MyBase.CreateParams
            ' Or merges the flag into the styles the base TreeView requested and leaves them
            ' intact; it takes effect when the handle is created.
            result.Style = result.Style Or TVS_NOTOOLTIPS
            Return result
        End Get
    End Property
End Class
