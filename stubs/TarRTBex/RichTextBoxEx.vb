' Stand-in for the outside library TarRTBex, which no registry serves. The Windows control prints
' through EM_FORMATRANGE; this one lays the box's text out on the page in managed code, paragraph
' by paragraph with the font, colour and alignment of each paragraph's first character. Mono's
' RichTextBox pastes no bitmap, so a pasted picture is kept here and a placeholder character
' marks its place in the text; FormatRange draws the picture there.
Public Class RichTextBoxEx
    Inherits RichTextBox

    Private Const PictureChar As Char = ChrW(&HFFFC)
    Private ReadOnly m_pictures As New List(Of Image)

    ''' <summary>
    ''' Pastes the clipboard at the caret; a bitmap is kept as a picture at the caret's place.
    ''' </summary>
    Public Shadows Sub Paste()
        Dim picture As Image = ClipboardPicture()
        If picture IsNot Nothing Then
            ' New content set through Text or Rtf holds no placeholder: its pictures are gone.
            If Text.IndexOf(PictureChar) < 0 Then m_pictures.Clear()
            m_pictures.Insert(CountPictures(SelectionStart), picture)
            SelectedText = PictureChar
        Else
            MyBase.Paste()
        End If
    End Sub

    ''' <summary>
    ''' The picture on the clipboard, if any. Mono's X11 driver keeps what this process put on the
    ''' clipboard in its own store but reads no image back through X, so it is taken from there.
    ''' </summary>
    Private Shared Function ClipboardPicture() As Image
        Dim data As IDataObject = Clipboard.GetDataObject()
        If data IsNot Nothing AndAlso data.GetDataPresent(DataFormats.Bitmap) Then Return CType(data.GetData(DataFormats.Bitmap), Image)
        Dim hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
        Dim store As Object = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")?.GetField("Clipboard", hidden)?.GetValue(Nothing)
        Dim sources As IDictionary = TryCast(store?.GetType().GetField("source_data", hidden).GetValue(store), IDictionary)
        Return sources?.Values.OfType(Of Image)().FirstOrDefault()
    End Function

    ''' <summary>
    ''' Draws the text from charFrom (up to charTo) into e.MarginBounds, or only measures it when
    ''' measureOnly is True, and returns the first character that did not fit on the page.
    ''' </summary>
    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        Dim content As String = Text
        Dim area As Rectangle = e.MarginBounds
        Dim g As Graphics = e.Graphics
        ' Mono's printer graphics (PostScript, with no visible clip) draws text wider than it
        ' measures it, by 100/72: lines are laid out that much narrower there, and not clipped.
        Dim printer As Boolean = g.VisibleClipBounds.IsEmpty
        If printer Then area.Width = area.Width * 72 \ 100
        Dim y As Single = area.Top
        Dim pos As Integer = charFrom
        charTo = Math.Min(charTo, content.Length)

        While pos < charTo
            If content(pos) = PictureChar Then
                Dim picture As Image = m_pictures(CountPictures(pos))
                Dim scale As Single = Math.Min(1.0F, e.MarginBounds.Width / CSng(picture.Width))
                Dim height As Single = picture.Height * scale
                If y + height > area.Bottom AndAlso y > area.Top Then Exit While
                If Not measureOnly Then g.DrawImage(picture, area.Left, y, picture.Width * scale, height)
                y += height
                pos += 1
                Continue While
            End If

            ' One paragraph, or the part of it before a picture.
            Dim stopAt As Integer = content.IndexOfAny(New Char() {ControlChars.Lf, PictureChar}, pos)
            If stopAt < 0 OrElse stopAt > charTo Then stopAt = charTo
            Dim piece As String = content.Substring(pos, stopAt - pos).TrimEnd(ControlChars.Cr)
            Me.Select(pos, 1)
            Dim pieceFont As Font = If(SelectionFont, Font)
            Dim format As New StringFormat
            If printer Then format.FormatFlags = StringFormatFlags.NoClip
            Select Case SelectionAlignment
                Case HorizontalAlignment.Center
                    format.Alignment = StringAlignment.Center
                Case HorizontalAlignment.Right
                    format.Alignment = StringAlignment.Far
            End Select
            Dim room As New SizeF(area.Width, area.Bottom - y)
            Dim fitted As Integer = piece.Length
            Dim lines As Integer
            Dim size As SizeF
            If piece.Length = 0 Then
                size = New SizeF(area.Width, pieceFont.GetHeight(g))
            Else
                size = g.MeasureString(piece, pieceFont, room, format, fitted, lines)
            End If
            If size.Height > room.Height OrElse (fitted = 0 AndAlso piece.Length > 0) Then
                ' Nothing more fits on this page; a page that cannot hold even one line takes it.
                If y > area.Top Then Exit While
                fitted = Math.Max(fitted, 1)
            End If
            If Not measureOnly AndAlso fitted > 0 Then
                Using brush As New SolidBrush(SelectionColor)
                    g.DrawString(piece.Substring(0, Math.Min(fitted, piece.Length)), pieceFont, brush, New RectangleF(area.Left, y, area.Width, room.Height), format)
                End Using
            End If
            y += Math.Min(size.Height, room.Height)
            If fitted < piece.Length Then Return pos + fitted
            pos = stopAt
            If pos < charTo AndAlso content(pos) = ControlChars.Lf Then pos += 1
        End While
        Return pos
    End Function

    ''' <summary>
    ''' Ends a print job; the managed layout holds nothing between pages that must be released.
    ''' </summary>
    Public Sub FormatRangeDone()
    End Sub

    Private Function CountPictures(ByVal before As Integer) As Integer
        Dim content As String = Text
        Dim count As Integer = 0
        For i As Integer = 0 To before - 1
            If content(i) = PictureChar Then count += 1
        Next
        Return count
    End Function
End Class
