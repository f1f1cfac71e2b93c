Imports TDGData

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    Private Sub picPage_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPage1.MouseLeave, picPage2.MouseLeave, picPage4.MouseLeave, picPage3.MouseLeave
        ' One handler serves all four page pictures: sender is used late-bound, so whichever
        ' picture the pointer leaves regains its sunken border.
        sender.BorderStyle = BorderStyle.Fixed3D
    End Sub

End Class
