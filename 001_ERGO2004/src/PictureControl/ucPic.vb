Namespace PictureControl
Public Class ucPic

    ''' <summary>
    ''' All three events pass Me as sender instead of the inner PictureBox, so handlers can read
    ''' GuideNumber, Large and Small from the thumbnail that raised them.
    ''' </summary>
    Public Event PictureRightClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event PictureLeftClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event PictureMouseHover(ByVal sender As Object, ByVal e As System.EventArgs)

    Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Starts at the small size; m_large is only stored and never applied by this class. The
    ''' docked, stretching PictureBox scales the image to whatever size the control has.
    ''' </summary>
    Sub New(ByVal m_image As Image, ByVal m_largepic As Size, ByVal m_smallpic As Size, ByVal m_guide As Integer)

        InitializeComponent()
        m_guidenumber = m_guide
        m_small = m_smallpic
        m_large = m_largepic

        Me.Size = m_small
        picOne.Image = m_image
    End Sub

    Public Property Picture() As Image
        Get
            Return picOne.Image
        End Get
        Set(ByVal Value As Image)
            picOne.Image = Value
        End Set
    End Property

    ''' <summary>
    ''' m_small is declared beside Large and m_large beside Small, but each property still reads and
    ''' writes its own field.
    ''' </summary>
    Dim m_small As New Size
    Public Property Large() As Size
        Get
            Return m_large
        End Get
        Set(ByVal Value As Size)
            m_large = Value
        End Set
    End Property

    Dim m_large As New Size
    Public Property Small() As Size
        Get
            Return m_small
        End Get
        Set(ByVal Value As Size)
            m_small = Value
        End Set
    End Property

    Dim m_guidenumber As Integer
    Public Property GuideNumber() As Integer
        Get
            Return m_guidenumber
        End Get
        Set(ByVal Value As Integer)
            m_guidenumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Clicks are reported on button press, so PictureRightClick fires before MouseUp restores the
    ''' small size; the middle and other buttons raise nothing.
    ''' </summary>
    Private Sub picOne_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOne.MouseDown
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                RaiseEvent PictureRightClick(Me, e)
            Case Windows.Forms.MouseButtons.Left
                RaiseEvent PictureLeftClick(Me, e)
        End Select
    End Sub

    'return picturebox to small
    Private Sub picOne_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOne.MouseUp
        ' Only a right-button release shrinks back to m_small; a left release leaves any size a
        ' handler set.
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                Me.Size = m_small
        End Select
    End Sub

    ''' <summary>
    ''' Forwarded unchanged; Windows Forms raises MouseHover once after the pointer rests, and not
    ''' again until it leaves and re-enters.
    ''' </summary>
    Private Sub picOne_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOne.MouseHover
        RaiseEvent PictureMouseHover(Me, e)
    End Sub

End Class
End Namespace
