Partial Class ChooseDialog
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChooseDialog))
		Me.button1 = New System.Windows.Forms.Button()
		Me.button2 = New System.Windows.Forms.Button()
		Me.CloseChoose = New System.Windows.Forms.Button()
		Me.pictureBox1 = New System.Windows.Forms.PictureBox()
		Me.pictureBox2 = New System.Windows.Forms.PictureBox()
		Me.pictureBox3 = New System.Windows.Forms.PictureBox()
		Me.pictureBox4 = New System.Windows.Forms.PictureBox()
		Me.Fade = New System.Windows.Forms.Timer(Me.components)
		Me.pictureBox6 = New System.Windows.Forms.PictureBox()
		Me.pictureBox5 = New System.Windows.Forms.PictureBox()
		CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.pictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.pictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.pictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'button1
		'
		Me.button1.BackColor = System.Drawing.Color.Transparent
		Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.button1.Font = New System.Drawing.Font("Arial", 13.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.button1.Location = New System.Drawing.Point(0, 1)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(227, 45)
		Me.button1.TabIndex = 1
		Me.button1.Text = "Choose File"
		Me.button1.UseVisualStyleBackColor = False
		AddHandler Me.button1.Click, AddressOf Me.Button1Click
		'
		'button2
		'
		Me.button2.BackColor = System.Drawing.Color.Transparent
		Me.button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.button2.Font = New System.Drawing.Font("Arial", 13.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.button2.Location = New System.Drawing.Point(0, 45)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(227, 45)
		Me.button2.TabIndex = 2
		Me.button2.Text = "Choose Folder"
		Me.button2.UseVisualStyleBackColor = False
		AddHandler Me.button2.Click, AddressOf Me.Button2Click
		'
		'CloseChoose
		'
		Me.CloseChoose.BackColor = System.Drawing.Color.Transparent
		Me.CloseChoose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.CloseChoose.Font = New System.Drawing.Font("Arial", 13.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CloseChoose.Location = New System.Drawing.Point(0, 89)
		Me.CloseChoose.Name = "CloseChoose"
		Me.CloseChoose.Size = New System.Drawing.Size(227, 45)
		Me.CloseChoose.TabIndex = 3
		Me.CloseChoose.Text = "WebSite Url"
		Me.CloseChoose.UseVisualStyleBackColor = False
		AddHandler Me.CloseChoose.Click, AddressOf Me.CloseChooseClick
		'
		'pictureBox1
		'
		Me.pictureBox1.BackColor = System.Drawing.Color.Transparent
		Me.pictureBox1.Location = New System.Drawing.Point(-8, -6)
		Me.pictureBox1.Name = "pictureBox1"
		Me.pictureBox1.Size = New System.Drawing.Size(10, 151)
		Me.pictureBox1.TabIndex = 4
		Me.pictureBox1.TabStop = False
		'
		'pictureBox2
		'
		Me.pictureBox2.BackColor = System.Drawing.Color.Transparent
		Me.pictureBox2.Location = New System.Drawing.Point(225, -6)
		Me.pictureBox2.Name = "pictureBox2"
		Me.pictureBox2.Size = New System.Drawing.Size(13, 151)
		Me.pictureBox2.TabIndex = 5
		Me.pictureBox2.TabStop = False
		'
		'pictureBox3
		'
		Me.pictureBox3.BackColor = System.Drawing.Color.Transparent
		Me.pictureBox3.Location = New System.Drawing.Point(-1, 88)
		Me.pictureBox3.Name = "pictureBox3"
		Me.pictureBox3.Size = New System.Drawing.Size(239, 3)
		Me.pictureBox3.TabIndex = 6
		Me.pictureBox3.TabStop = False
		'
		'pictureBox4
		'
		Me.pictureBox4.BackColor = System.Drawing.Color.Transparent
		Me.pictureBox4.Location = New System.Drawing.Point(-6, 44)
		Me.pictureBox4.Name = "pictureBox4"
		Me.pictureBox4.Size = New System.Drawing.Size(239, 3)
		Me.pictureBox4.TabIndex = 7
		Me.pictureBox4.TabStop = False
		'
		'Fade
		'
		Me.Fade.Enabled = True
		Me.Fade.Interval = 1
		AddHandler Me.Fade.Tick, AddressOf Me.FadeTick
		'
		'pictureBox6
		'
		Me.pictureBox6.BackColor = System.Drawing.Color.Transparent
		Me.pictureBox6.Location = New System.Drawing.Point(-6, 131)
		Me.pictureBox6.Name = "pictureBox6"
		Me.pictureBox6.Size = New System.Drawing.Size(239, 3)
		Me.pictureBox6.TabIndex = 9
		Me.pictureBox6.TabStop = False
		'
		'pictureBox5
		'
		Me.pictureBox5.BackColor = System.Drawing.Color.Transparent
		Me.pictureBox5.Location = New System.Drawing.Point(-6, -7)
		Me.pictureBox5.Name = "pictureBox5"
		Me.pictureBox5.Size = New System.Drawing.Size(239, 10)
		Me.pictureBox5.TabIndex = 8
		Me.pictureBox5.TabStop = False
		'
		'ChooseDialog
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(227, 135)
		Me.ControlBox = False
		Me.Controls.Add(Me.pictureBox6)
		Me.Controls.Add(Me.pictureBox5)
		Me.Controls.Add(Me.pictureBox4)
		Me.Controls.Add(Me.pictureBox3)
		Me.Controls.Add(Me.pictureBox2)
		Me.Controls.Add(Me.pictureBox1)
		Me.Controls.Add(Me.CloseChoose)
		Me.Controls.Add(Me.button2)
		Me.Controls.Add(Me.button1)
		Me.DoubleBuffered = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.MaximumSize = New System.Drawing.Size(227, 135)
		Me.MinimumSize = New System.Drawing.Size(227, 135)
		Me.Name = "ChooseDialog"
		Me.Opacity = 0R
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "ValleDor Sub Menu"
		AddHandler Me.Deactivate, AddressOf Me.ChooseDialogDeactivate
		AddHandler Me.Load, AddressOf Me.ChooseDialogLoad
		CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.pictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.pictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.pictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
	Private pictureBox6 As System.Windows.Forms.PictureBox
	Private Fade As System.Windows.Forms.Timer
	Private pictureBox5 As System.Windows.Forms.PictureBox
	Private pictureBox4 As System.Windows.Forms.PictureBox
	Private pictureBox3 As System.Windows.Forms.PictureBox
	Private pictureBox2 As System.Windows.Forms.PictureBox
	Private pictureBox1 As System.Windows.Forms.PictureBox
	Private CloseChoose As System.Windows.Forms.Button
	Private button2 As System.Windows.Forms.Button
	Private button1 As System.Windows.Forms.Button
End Class
