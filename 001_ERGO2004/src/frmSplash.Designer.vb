Partial Class frmSplash
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
	Friend WithEvents picEnglish As System.Windows.Forms.PictureBox
	Friend WithEvents picFrench As System.Windows.Forms.PictureBox
	Friend WithEvents picSpanish As System.Windows.Forms.PictureBox

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSplash))
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.picEnglish = New System.Windows.Forms.PictureBox
		Me.picFrench = New System.Windows.Forms.PictureBox
		Me.picSpanish = New System.Windows.Forms.PictureBox
		Me.SuspendLayout()
		'
		'Timer2
		'
		Me.Timer2.Interval = 3000
		'
		'picEnglish
		'
		Me.picEnglish.Dock = System.Windows.Forms.DockStyle.Fill
		Me.picEnglish.Image = CType(resources.GetObject("picEnglish.Image"), System.Drawing.Image)
		Me.picEnglish.Location = New System.Drawing.Point(0, 0)
		Me.picEnglish.Name = "picEnglish"
		Me.picEnglish.Size = New System.Drawing.Size(408, 528)
		Me.picEnglish.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picEnglish.TabIndex = 1
		Me.picEnglish.TabStop = False
		'
		'picFrench
		'
		Me.picFrench.Dock = System.Windows.Forms.DockStyle.Fill
		Me.picFrench.Image = CType(resources.GetObject("picFrench.Image"), System.Drawing.Image)
		Me.picFrench.Location = New System.Drawing.Point(0, 0)
		Me.picFrench.Name = "picFrench"
		Me.picFrench.Size = New System.Drawing.Size(408, 528)
		Me.picFrench.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picFrench.TabIndex = 2
		Me.picFrench.TabStop = False
		'
		'picSpanish
		'
		Me.picSpanish.Dock = System.Windows.Forms.DockStyle.Fill
		Me.picSpanish.Image = CType(resources.GetObject("picSpanish.Image"), System.Drawing.Image)
		Me.picSpanish.Location = New System.Drawing.Point(0, 0)
		Me.picSpanish.Name = "picSpanish"
		Me.picSpanish.Size = New System.Drawing.Size(408, 528)
		Me.picSpanish.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.picSpanish.TabIndex = 3
		Me.picSpanish.TabStop = False
		'
		'frmSplash
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(408, 528)
		Me.Controls.Add(Me.picEnglish)
		Me.Controls.Add(Me.picFrench)
		Me.Controls.Add(Me.picSpanish)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "frmSplash"
		Me.TransparencyKey = System.Drawing.Color.Black
		Me.ResumeLayout(False)

	End Sub

End Class
