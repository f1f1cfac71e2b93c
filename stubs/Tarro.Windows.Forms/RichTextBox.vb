' Stand-in for the outside library Tarro.Windows.Forms, which no registry serves: the program
' calls only the standard RichTextBox members on it (rtbWhite, rtbGuide).
Public Class RichTextBox
    Inherits Global.System.Windows.Forms.RichTextBox
End Class
