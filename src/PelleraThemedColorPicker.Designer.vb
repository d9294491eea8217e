Partial Class PelleraThemedColorPicker
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PelleraThemedColorPicker))
		Me.pictureBox1 = New System.Windows.Forms.PictureBox()
		Me.pictureBox4 = New System.Windows.Forms.PictureBox()
		Me.pictureBox2 = New System.Windows.Forms.PictureBox()
		Me.label1 = New System.Windows.Forms.Label()
		Me.textBox1 = New System.Windows.Forms.TextBox()
		Me.Fade = New System.Windows.Forms.Timer(Me.components)
		Me.textBox2 = New System.Windows.Forms.TextBox()
		Me.label2 = New System.Windows.Forms.Label()
		Me.textBox3 = New System.Windows.Forms.TextBox()
		Me.label3 = New System.Windows.Forms.Label()
		Me.textBox4 = New System.Windows.Forms.TextBox()
		Me.label5 = New System.Windows.Forms.Label()
		Me.button3 = New System.Windows.Forms.Button()
		CType(Me.pictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox4,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox2,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'pictureBox1
		'
		Me.pictureBox1.BackColor = System.Drawing.Color.Transparent
		Me.pictureBox1.Image = CType(resources.GetObject("pictureBox1.Image"),System.Drawing.Image)
		Me.pictureBox1.Location = New System.Drawing.Point(15, 173)
		Me.pictureBox1.Name = "pictureBox1"
		Me.pictureBox1.Size = New System.Drawing.Size(150, 17)
		Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.pictureBox1.TabIndex = 0
		Me.pictureBox1.TabStop = false
		AddHandler Me.pictureBox1.Click, AddressOf Me.PictureBox1Click
		AddHandler Me.pictureBox1.MouseMove, AddressOf Me.PictureBox1MouseMove
		'
		'pictureBox4
		'
		Me.pictureBox4.Location = New System.Drawing.Point(182, 14)
		Me.pictureBox4.Name = "pictureBox4"
		Me.pictureBox4.Size = New System.Drawing.Size(76, 17)
		Me.pictureBox4.TabIndex = 5
		Me.pictureBox4.TabStop = false
		'
		'pictureBox2
		'
		Me.pictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.pictureBox2.Image = CType(resources.GetObject("pictureBox2.Image"),System.Drawing.Image)
		Me.pictureBox2.Location = New System.Drawing.Point(15, 14)
		Me.pictureBox2.Name = "pictureBox2"
		Me.pictureBox2.Size = New System.Drawing.Size(150, 150)
		Me.pictureBox2.TabIndex = 6
		Me.pictureBox2.TabStop = false
		AddHandler Me.pictureBox2.Click, AddressOf Me.PictureBox2Click
		AddHandler Me.pictureBox2.MouseMove, AddressOf Me.PictureBox2MouseMove
		'
		'label1
		'
		Me.label1.AutoSize = true
		Me.label1.BackColor = System.Drawing.Color.Transparent
		Me.label1.Font = New System.Drawing.Font("Arial", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label1.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label1.Image = CType(resources.GetObject("label1.Image"),System.Drawing.Image)
		Me.label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label1.Location = New System.Drawing.Point(180, 44)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(23, 17)
		Me.label1.TabIndex = 22
		Me.label1.Text = "R:"
		'
		'textBox1
		'
		Me.textBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.textBox1.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.textBox1.Location = New System.Drawing.Point(209, 43)
		Me.textBox1.MaxLength = 3
		Me.textBox1.Name = "textBox1"
		Me.textBox1.Size = New System.Drawing.Size(46, 20)
		Me.textBox1.TabIndex = 23
		Me.textBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.textBox1.WordWrap = false
		AddHandler Me.textBox1.TextChanged, AddressOf Me.TextBox1TextChanged
		'
		'Fade
		'
		Me.Fade.Enabled = true
		Me.Fade.Interval = 1
		AddHandler Me.Fade.Tick, AddressOf Me.FadeTick
		'
		'textBox2
		'
		Me.textBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.textBox2.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.textBox2.Location = New System.Drawing.Point(209, 69)
		Me.textBox2.MaxLength = 3
		Me.textBox2.Name = "textBox2"
		Me.textBox2.Size = New System.Drawing.Size(46, 20)
		Me.textBox2.TabIndex = 25
		Me.textBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.textBox2.WordWrap = false
		AddHandler Me.textBox2.TextChanged, AddressOf Me.TextBox2TextChanged
		'
		'label2
		'
		Me.label2.AutoSize = true
		Me.label2.BackColor = System.Drawing.Color.Transparent
		Me.label2.Font = New System.Drawing.Font("Arial", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label2.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label2.Image = CType(resources.GetObject("label2.Image"),System.Drawing.Image)
		Me.label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label2.Location = New System.Drawing.Point(180, 70)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(23, 17)
		Me.label2.TabIndex = 24
		Me.label2.Text = "G:"
		'
		'textBox3
		'
		Me.textBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.textBox3.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.textBox3.Location = New System.Drawing.Point(209, 95)
		Me.textBox3.MaxLength = 3
		Me.textBox3.Name = "textBox3"
		Me.textBox3.Size = New System.Drawing.Size(46, 20)
		Me.textBox3.TabIndex = 27
		Me.textBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.textBox3.WordWrap = false
		AddHandler Me.textBox3.TextChanged, AddressOf Me.TextBox3TextChanged
		'
		'label3
		'
		Me.label3.AutoSize = true
		Me.label3.BackColor = System.Drawing.Color.Transparent
		Me.label3.Font = New System.Drawing.Font("Arial", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label3.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label3.Image = CType(resources.GetObject("label3.Image"),System.Drawing.Image)
		Me.label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label3.Location = New System.Drawing.Point(180, 96)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(22, 17)
		Me.label3.TabIndex = 26
		Me.label3.Text = "B:"
		'
		'textBox4
		'
		Me.textBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.textBox4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.textBox4.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.textBox4.Location = New System.Drawing.Point(195, 130)
		Me.textBox4.MaxLength = 6
		Me.textBox4.Name = "textBox4"
		Me.textBox4.Size = New System.Drawing.Size(60, 20)
		Me.textBox4.TabIndex = 30
		Me.textBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.textBox4.WordWrap = false
		AddHandler Me.textBox4.TextChanged, AddressOf Me.TextBox4TextChanged
		'
		'label5
		'
		Me.label5.AutoSize = true
		Me.label5.BackColor = System.Drawing.Color.Transparent
		Me.label5.Font = New System.Drawing.Font("Arial", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label5.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label5.Image = CType(resources.GetObject("label5.Image"),System.Drawing.Image)
		Me.label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label5.Location = New System.Drawing.Point(180, 131)
		Me.label5.Name = "label5"
		Me.label5.Size = New System.Drawing.Size(16, 17)
		Me.label5.TabIndex = 29
		Me.label5.Text = "#"
		'
		'button3
		'
		Me.button3.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.button3.BackgroundImage = CType(resources.GetObject("button3.BackgroundImage"),System.Drawing.Image)
		Me.button3.FlatAppearance.BorderColor = System.Drawing.Color.Black
		Me.button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.button3.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.button3.Location = New System.Drawing.Point(182, 169)
		Me.button3.Name = "button3"
		Me.button3.Size = New System.Drawing.Size(76, 21)
		Me.button3.TabIndex = 40
		Me.button3.Text = "Apply"
		Me.button3.UseVisualStyleBackColor = false
		AddHandler Me.button3.Click, AddressOf Me.Button3Click
		'
		'PelleraThemedColorPicker
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"),System.Drawing.Image)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(275, 204)
		Me.ControlBox = false
		Me.Controls.Add(Me.button3)
		Me.Controls.Add(Me.textBox4)
		Me.Controls.Add(Me.label5)
		Me.Controls.Add(Me.textBox3)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.textBox2)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.textBox1)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.pictureBox2)
		Me.Controls.Add(Me.pictureBox4)
		Me.Controls.Add(Me.pictureBox1)
		Me.DoubleBuffered = true
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.MaximizeBox = false
		Me.MaximumSize = New System.Drawing.Size(275, 204)
		Me.MinimizeBox = false
		Me.MinimumSize = New System.Drawing.Size(275, 204)
		Me.Name = "PelleraThemedColorPicker"
		Me.Opacity = 0R
		Me.ShowIcon = false
		Me.ShowInTaskbar = false
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "PelleraThemedColorPicker"
		AddHandler Deactivate, AddressOf Me.PelleraThemedColorPickerDeactivate
		AddHandler Load, AddressOf Me.PelleraThemedColorPickerLoad
		CType(Me.pictureBox1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox2,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
	Private button3 As System.Windows.Forms.Button
	Private label5 As System.Windows.Forms.Label
	Private textBox4 As System.Windows.Forms.TextBox
	Private label3 As System.Windows.Forms.Label
	Private textBox3 As System.Windows.Forms.TextBox
	Private label2 As System.Windows.Forms.Label
	Private textBox2 As System.Windows.Forms.TextBox
	Private Fade As System.Windows.Forms.Timer
	Private textBox1 As System.Windows.Forms.TextBox
	Private label1 As System.Windows.Forms.Label
	Private pictureBox2 As System.Windows.Forms.PictureBox
	Private pictureBox4 As System.Windows.Forms.PictureBox
	Private pictureBox1 As System.Windows.Forms.PictureBox
End Class
