''' <summary>
''' Fades in, holds until Timer2 fires or a picture is clicked, then fades out and closes itself;
''' Main shows it modally, so startup waits for it.
''' </summary>
Public Class frmSplash

    ''' <summary>
    ''' Opacity runs from 0 to 1; at 0.15 per 50 ms tick, fading in takes seven ticks (1.05, held at
    ''' 1).
    ''' </summary>
    Private m_dblOpacityIncrement As Double = 0.15
    Private m_dblOpacityDecrement As Double = 0.2
    Private TIMER_INTERVAL As Integer = 50
    Private m_action As String = "open"

	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
        'begin opacity timer
        ' get language changed

        Select Case (main.Language)
            ' Only the lowercase values english, francais and espanol raise a picture; any other
            ' value leaves the stacking the designer set.
            Case "english"
                picEnglish.BringToFront()
            Case "francais"
                picFrench.BringToFront()
            Case "espanol"
                picSpanish.BringToFront()
        End Select

        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Opacity = 0

        ' Timer2's designer interval of 3000 ms sets how long the splash stays before it starts
        ' fading out.
        Timer2.Start()

        Timer1.Interval = TIMER_INTERVAL
        Timer1.Start()

	End Sub
	
	''' <summary>
	''' All three pictures fill the form, so the two for the other languages are hidden.
	''' </summary>
	Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Select Case (main.Language)
			Case "english"
				picSpanish.Visible = False
				picFrench.Visible = False
				picEnglish.Visible = True
			Case "francais"
				picSpanish.Visible = False
				picFrench.Visible = True
				picEnglish.Visible = False
			Case "espanol"
				picSpanish.Visible = True
				picFrench.Visible = False
				picEnglish.Visible = False
		End Select

	End Sub

    ''' <summary>
    ''' Closing the form at opacity 0 ends the modal ShowDialog call in Main.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Select Case m_action
            Case "open"
                Me.Opacity += m_dblOpacityIncrement
            Case "close"
                Me.Opacity -= m_dblOpacityDecrement
        End Select

        'Once Form Opacity = 100% stop the Fade Timer 
        If Me.Opacity = 100 Then Timer1.Stop()

        'Once Form Opacity = 0% close Form 
        If Me.Opacity = 0 Then Me.Close()
    End Sub

    ''' <summary>
    ''' Switches Timer1 to fading out; calling Start keeps it ticking whether or not it had stopped.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        m_action = "close"
        Timer1.Interval = TIMER_INTERVAL
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' A click skips the wait and starts the fade-out at once; the three click handlers are
    ''' identical.
    ''' </summary>
    Private Sub PicEnglish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEnglish.Click
        m_action = "close"
        Timer1.Interval = TIMER_INTERVAL
        Timer1.Start()
    End Sub
    Private Sub picSpanish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSpanish.Click
        m_action = "close"
        Timer1.Interval = TIMER_INTERVAL
        Timer1.Start()
    End Sub
    Private Sub picFrench_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFrench.Click
        m_action = "close"
        Timer1.Interval = TIMER_INTERVAL
        Timer1.Start()
    End Sub
End Class
