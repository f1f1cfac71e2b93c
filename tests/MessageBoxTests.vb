' Drives frmMessageBox through its Shown event. Answer attaches a handler that clicks a named
' button as soon as the dialog is on screen, so ShowDialog returns without a person. Each test
' then checks the returned DialogResult, or the layout and icon state the box is left in.
Imports ZalveNex

''' <summary>Job 21: frmMessageBox answers with the DialogResult of the button pressed.</summary>
Public Class MessageBoxTests

    Private Shared Function Answer(ByVal box As frmMessageBox, ByVal button As String) As DialogResult
        ' The handler must be attached before ShowDialog, because Shown is raised on first
        ' display; the click ends the modal loop with that button's result.
        AddHandler box.Shown, Sub() CType(box.Controls(button), Button).PerformClick()
        Return box.ShowDialog()
    End Function

    <Fact>
    Public Sub EachButtonReturnsItsResult()
        Assert.Equal(DialogResult.Yes, Answer(New frmMessageBox("Spilled?", "Water", "Yes", DialogResult.Yes, "No", DialogResult.No), "btnAccept"))
        Assert.Equal(DialogResult.No, Answer(New frmMessageBox("Spilled?", "Water", "Yes", DialogResult.Yes, "No", DialogResult.No), "btnCancel"))
    End Sub

    <Fact>
    Public Sub EmptyCancelTextLeavesOneCentredButton()
        Dim box As New frmMessageBox("Blank page", "ERG 2004", "OK", DialogResult.Yes, "")
        Dim cancelShown As Boolean = True
        ' Visibility is read while the box is on screen, because Answer's click closes it; this
        ' handler is added first, so it runs before that click.
        AddHandler box.Shown, Sub() cancelShown = box.Controls("btnCancel").Visible
        Assert.Equal(DialogResult.Yes, Answer(box, "btnAccept"))
        Assert.False(cancelShown)
        Dim accept As Control = box.Controls("btnAccept")
        Assert.Equal(CInt(box.Width / 2 - accept.Width / 2), accept.Left)
    End Sub

    <Fact>
    Public Sub MessageIconShowsAnImageAndWidensTheBox()
        Dim box As New frmMessageBox("Blank page", "ERG 2004", "OK", DialogResult.Yes, "", DialogResult.Cancel, 200, 120)
        Dim picture As PictureBox = CType(box.Controls("pbIcon"), PictureBox)
        box.MessageIcon = frmMessageBox.MsgBoxIcons.lnfo
        Assert.NotNull(picture.Image)
        Assert.Equal(250, box.Width)
        ' A raw value of 4, rather than lnfo, must leave the PictureBox with no image.
        box.MessageIcon = 4
        Assert.Null(picture.Image)
    End Sub
End Class
