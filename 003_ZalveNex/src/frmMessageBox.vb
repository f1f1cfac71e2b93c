''' <summary>
''' A small dialog whose constructor copies the message, caption, button texts and button result
''' values straight onto the designer's label and buttons. Either button closes the form and returns
''' the DialogResult stored on that button. Setting MessageIcon picks an image from ilIcons and,
''' when one is shown, moves the label right and widens the form.
''' </summary>
Public Class frmMessageBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.StartPosition = Windows.Forms.FormStartPosition.CenterScreen

    End Sub ' End of (default) sub New

    ''' <summary>
    ''' Width and height set the form's outer size, not its client area.
    ''' </summary>
    Public Sub New(ByVal m_message As String, ByVal m_caption As String, ByVal m_acceptText As String, ByVal m_accept As DialogResult, ByVal m_cancelText As String, Optional ByVal m_cancel As DialogResult = System.Windows.Forms.DialogResult.Cancel, Optional ByVal m_width As Integer = 200, Optional ByVal m_height As Integer = 120, Optional ByVal m_beep As Boolean = False)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        MessageText = m_message
        AcceptText = m_acceptText
        AcceptValue = m_accept
        CancelText = m_cancelText
        CancelValue = m_cancel
        Me.Text = m_caption
        Me.Height = m_height
        Me.Width = m_width
        Me.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
        m_systemBeep = m_beep
        ' An empty cancel text hides the cancel button and centers the accept button across the
        ' form's width; CInt rounds the Double that the / divisions produce.
        If m_cancelText = "" Then
            btnAccept.Left = CInt(Me.Width / 2 - btnAccept.Width / 2)
            btnCancel.Visible = False
        End If

        lblMessage.BringToFront()
        pbIcon.Visible = False

    End Sub ' End of (overloaded) sub New

    Private m_systemBeep As Boolean
    ''' <summary>
    ''' Names of the MessageIcon values that callers use.
    ''' </summary>
    Public Enum MsgBoxIcons
        lnfo = 3
    End Enum
    ''' <summary>
    ''' 4 means no icon, while 0 to 3 index the images in ilIcons.
    ''' </summary>
    Private m_icon As Integer = 4
    Public Property MessageIcon() As Integer
        Get
            Return m_icon
        End Get
        Set(ByVal value As Integer)
            Dim hadIcon As Boolean = pbIcon.Image IsNot Nothing
            m_icon = value
            ' A value outside 0 to 4 matches no case and leaves the current image as it was, but
            ' the layout below still runs.
            Select Case m_icon
                Case 0
                    pbIcon.Image = ilIcons.Images.Item(0)
                Case 1
                    pbIcon.Image = ilIcons.Images.Item(1)
                Case 2
                    pbIcon.Image = ilIcons.Images.Item(2)
                Case 3
                    pbIcon.Image = ilIcons.Images.Item(3)
                Case 4
                    pbIcon.Image = Nothing
            End Select
            If pbIcon.Image Is Nothing Then
                lblMessage.BringToFront()
                pbIcon.Visible = False
                ' Clearing an icon gives back its room.
                If hadIcon Then
                    Me.Width = Me.Width - pbIcon.Width - 15
                    lblMessage.Left = pbIcon.Left
                    lblMessage.Width = Me.Width - (pbIcon.Left + 16)
                End If
            Else
                pbIcon.BringToFront()
                lblMessage.Left = pbIcon.Left + pbIcon.Width + 5
                ' The first image widens the form by the icon width plus 15. With the 35-wide icon
                ' at left 8, a 200-wide form becomes 250 and the label becomes 250 - 56 = 194 wide.
                If Not hadIcon Then Me.Width = Me.Width + pbIcon.Width + 15
                lblMessage.Width = Me.Width - (pbIcon.Left + pbIcon.Width + 5 + 8)
                ' This centers the icon vertically on the label: a 48-high label at top 8 puts a
                ' 32-high icon at 8 + 8 = 16.
                pbIcon.Top = lblMessage.Top + (lblMessage.Height - pbIcon.Height) / 2
                pbIcon.Visible = True
            End If
        End Set
    End Property

    Public Property AcceptText() As String
        Get
            Return btnAccept.Text
        End Get
        Set(ByVal val As String)
            btnAccept.Text = val
        End Set
    End Property

    Public Property CancelText() As String
        Get
            Return btnCancel.Text
        End Get
        Set(ByVal val As String)
            btnCancel.Text = val
        End Set
    End Property

    Public Property AcceptValue() As DialogResult
        Get
            Return btnAccept.DialogResult
        End Get
        Set(ByVal val As DialogResult)
            btnAccept.DialogResult = val
        End Set
    End Property

    Public Property CancelValue() As DialogResult
        Get
            Return btnCancel.DialogResult
        End Get
        Set(ByVal val As DialogResult)
            btnCancel.DialogResult = val
        End Set
    End Property

    Public Property MessageText() As String
        Get
            Return lblMessage.Text
        End Get
        Set(ByVal val As String)
            lblMessage.Text = val
        End Set
    End Property

    ''' <summary>
    ''' Under ShowDialog, the caller receives the DialogResult set through AcceptValue.
    ''' </summary>
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Load runs once before the form is first shown, so the optional beep sounds as the dialog
    ''' opens.
    ''' </summary>
    Private Sub frmMessageBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_systemBeep Then
            Beep()
        End If
    End Sub
End Class
