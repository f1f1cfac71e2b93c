Public Class ucGuidePage

    ''' <summary>
    ''' Calling GuideReset after InitializeComponent replaces the designer's sample label text, so a
    ''' new header starts blank at its one-line height.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        GuideReset()
    End Sub

    ''' <summary>
    ''' Blanks all three labels and returns the control to 56 pixels, the same height ProductInfo
    ''' sets for single-line product text.
    ''' </summary>
    Public Sub GuideReset()
        lblGuide.Text = ""
        lblTitle.Text = ""
        lblProduct.Text = ""
        Me.Height = 56
    End Sub

    Public Property GuideNum() As String
        Get
            Return lblGuide.Text
        End Get
        Set(ByVal Value As String)
            lblGuide.Text = Value
        End Set
    End Property

    Public Property PageTitle() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal Value As String)
            ' A 5000-pixel height bound with the label's width makes MeasureString wrap the text
            ' at that width and report the wrapped height, so a title needing two lines measures
            ' about twice one line.
            Dim stringSizeNew As New SizeF(lblTitle.Width, 5000)
            Dim g As Graphics = System.Drawing.Graphics.FromHwnd(lblTitle.Handle)
            Dim stringSize As SizeF = g.MeasureString(Value, lblTitle.Font, stringSizeNew)
            g.Dispose()
            lblTitle.Text = Value
            lblTitle.Height = CInt(stringSize.Height)
            ' Moves the product label to sit right under the resized title; the control's own
            ' height is set only by ProductInfo and GuideReset.
            lblProduct.Top = lblTitle.Top + lblTitle.Height
        End Set
    End Property

    Public Property ProductInfo() As String
        Get
            Return lblProduct.Text
        End Get
        Set(ByVal Value As String)
            Dim stringSizeNew As New SizeF(lblProduct.Width, 5000)
            Dim g As Graphics = System.Drawing.Graphics.FromHwnd(lblProduct.Handle)
            Dim stringSize As SizeF = g.MeasureString(Value, lblProduct.Font, stringSizeNew)
            g.Dispose()
            lblProduct.Text = Value
            ' With the product label at its designer top of 40, one line gives a 16-pixel label
            ' and 40 + 16 = 56, while taller text gives a 32-pixel label and 40 + 32 = 72, so the
            ' control ends at the label's bottom.
            If stringSize.Height > 16 Then
                lblProduct.Height = 32
                Me.Height = 72
            Else
                lblProduct.Height = 16
                Me.Height = 56
            End If
        End Set
    End Property

End Class
