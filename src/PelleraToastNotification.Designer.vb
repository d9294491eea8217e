<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PelleraToastNotification
	Inherits System.Windows.Forms.Form
	
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.pictureBox1 = New System.Windows.Forms.PictureBox()
		Me.pictureBox2 = New System.Windows.Forms.PictureBox()
		Me.Fade = New System.Windows.Forms.Timer(Me.components)
		Me.label1 = New System.Windows.Forms.Label()
		Me.Fade_Out = New System.Windows.Forms.Timer(Me.components)
		Me.label2 = New System.Windows.Forms.Label()
		CType(Me.pictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox2,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'pictureBox1
		'
		Me.pictureBox1.BackColor = System.Drawing.Color.Black
		Me.pictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.pictureBox1.Location = New System.Drawing.Point(0, 0)
		Me.pictureBox1.Name = "pictureBox1"
		Me.pictureBox1.Size = New System.Drawing.Size(90, 90)
		Me.pictureBox1.TabIndex = 0
		Me.pictureBox1.TabStop = false
		AddHandler Me.pictureBox1.Paint, AddressOf Me.PictureBox1Paint
		'
		'pictureBox2
		'
		Me.pictureBox2.BackColor = System.Drawing.Color.Black
		Me.pictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.pictureBox2.Location = New System.Drawing.Point(335, 50)
		Me.pictureBox2.Name = "pictureBox2"
		Me.pictureBox2.Size = New System.Drawing.Size(30, 30)
		Me.pictureBox2.TabIndex = 1
		Me.pictureBox2.TabStop = false
		'
		'Fade
		'
		Me.Fade.Interval = 1
		AddHandler Me.Fade.Tick, AddressOf Me.FadeTick
		'
		'label1
		'
		Me.label1.AutoSize = true
		Me.label1.BackColor = System.Drawing.Color.Transparent
		Me.label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label1.ForeColor = System.Drawing.Color.White
		Me.label1.Location = New System.Drawing.Point(96, 14)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(66, 20)
		Me.label1.TabIndex = 2
		Me.label1.Text = "ValleDor"
		Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Fade_Out
		'
		Me.Fade_Out.Interval = 2000
		AddHandler Me.Fade_Out.Tick, AddressOf Me.Fade_OutTick
		'
		'label2
		'
		Me.label2.AutoSize = true
		Me.label2.BackColor = System.Drawing.Color.Transparent
		Me.label2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
		Me.label2.ForeColor = System.Drawing.Color.White
		Me.label2.Location = New System.Drawing.Point(96, 34)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(158, 20)
		Me.label2.TabIndex = 3
		Me.label2.Text = "Tile saved successfully."
		Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'PelleraToastNotification
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.ClientSize = New System.Drawing.Size(385, 90)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.pictureBox2)
		Me.Controls.Add(Me.pictureBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.MaximumSize = New System.Drawing.Size(385, 90)
		Me.MinimumSize = New System.Drawing.Size(385, 90)
		Me.Name = "PelleraToastNotification"
		Me.Opacity = 0R
		Me.ShowIcon = false
		Me.ShowInTaskbar = false
		Me.Text = "PelleraToastNotification"
		Me.TopMost = true
		AddHandler Load, AddressOf Me.PelleraToastNotificationLoad
		AddHandler Paint, AddressOf Me.PelleraToastNotificationPaint
		CType(Me.pictureBox1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox2,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
	Private label2 As System.Windows.Forms.Label
	Private Fade_Out As System.Windows.Forms.Timer
	Private label1 As System.Windows.Forms.Label
	Private Fade As System.Windows.Forms.Timer
	Private pictureBox2 As System.Windows.Forms.PictureBox
	Private pictureBox1 As System.Windows.Forms.PictureBox
End Class
