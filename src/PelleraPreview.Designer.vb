partial class PelleraPreview
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PelleraPreview))
		Me.Fade = New System.Windows.Forms.Timer(Me.components)
		Me.pictureBox1 = New System.Windows.Forms.PictureBox
		Me.pictureBox2 = New System.Windows.Forms.PictureBox
		Me.pictureBox3 = New System.Windows.Forms.PictureBox
		Me.label1 = New System.Windows.Forms.Label
		Me.FadeOut = New System.Windows.Forms.Timer(Me.components)
		Me.BottoneIndietro = New System.Windows.Forms.PictureBox
		Me.BottoneOpacita = New System.Windows.Forms.PictureBox
		CType(Me.pictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox2,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox3,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BottoneIndietro,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BottoneOpacita,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'Fade
		'
		Me.Fade.Enabled = true
		Me.Fade.Interval = 1
		'
		'pictureBox1
		'
		Me.pictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.pictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox1.Location = New System.Drawing.Point(59, 13)
		Me.pictureBox1.Margin = New System.Windows.Forms.Padding(0)
		Me.pictureBox1.Name = "pictureBox1"
		Me.pictureBox1.Size = New System.Drawing.Size(120, 118)
		Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.pictureBox1.TabIndex = 0
		Me.pictureBox1.TabStop = false
		'
		'pictureBox2
		'
		Me.pictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.pictureBox2.Location = New System.Drawing.Point(16, 96)
		Me.pictureBox2.Name = "pictureBox2"
		Me.pictureBox2.Size = New System.Drawing.Size(30, 30)
		Me.pictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.pictureBox2.TabIndex = 1
		Me.pictureBox2.TabStop = false
		'
		'pictureBox3
		'
		Me.pictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox3.Location = New System.Drawing.Point(11, 91)
		Me.pictureBox3.Name = "pictureBox3"
		Me.pictureBox3.Size = New System.Drawing.Size(40, 40)
		Me.pictureBox3.TabIndex = 2
		Me.pictureBox3.TabStop = false
		'
		'label1
		'
		Me.label1.AutoEllipsis = true
		Me.label1.BackColor = System.Drawing.Color.Transparent
		Me.label1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label1.Location = New System.Drawing.Point(52, 90)
		Me.label1.Margin = New System.Windows.Forms.Padding(0)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(78, 20)
		Me.label1.TabIndex = 3
		Me.label1.Text = "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa"
		Me.label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'FadeOut
		'
		Me.FadeOut.Interval = 1
		'
		'BottoneIndietro
		'
		Me.BottoneIndietro.BackColor = System.Drawing.Color.Transparent
		Me.BottoneIndietro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BottoneIndietro.Location = New System.Drawing.Point(16, 13)
		Me.BottoneIndietro.Name = "BottoneIndietro"
		Me.BottoneIndietro.Size = New System.Drawing.Size(30, 30)
		Me.BottoneIndietro.TabIndex = 53
		Me.BottoneIndietro.TabStop = false
		'
		'BottoneOpacita
		'
		Me.BottoneOpacita.BackColor = System.Drawing.Color.Transparent
		Me.BottoneOpacita.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BottoneOpacita.Location = New System.Drawing.Point(16, 51)
		Me.BottoneOpacita.Name = "BottoneOpacita"
		Me.BottoneOpacita.Size = New System.Drawing.Size(30, 30)
		Me.BottoneOpacita.TabIndex = 54
		Me.BottoneOpacita.TabStop = false
		'
		'PelleraPreview
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"),System.Drawing.Image)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(191, 144)
		Me.ControlBox = false
		Me.Controls.Add(Me.BottoneOpacita)
		Me.Controls.Add(Me.BottoneIndietro)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.pictureBox2)
		Me.Controls.Add(Me.pictureBox1)
		Me.Controls.Add(Me.pictureBox3)
		Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.MaximizeBox = false
		Me.MaximumSize = New System.Drawing.Size(191, 144)
		Me.MinimizeBox = false
		Me.MinimumSize = New System.Drawing.Size(191, 144)
		Me.Name = "PelleraPreview"
		Me.Opacity = 0R
		Me.ShowIcon = false
		Me.ShowInTaskbar = false
		Me.Text = "PelleraPreview"
		CType(Me.pictureBox1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BottoneIndietro,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BottoneOpacita,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
	End Sub
	Friend WithEvents BottoneOpacita As System.Windows.Forms.PictureBox
	Friend WithEvents BottoneIndietro As System.Windows.Forms.PictureBox
	Private WithEvents FadeOut As System.Windows.Forms.Timer
	Private WithEvents label1 As System.Windows.Forms.Label
	Private WithEvents pictureBox3 As System.Windows.Forms.PictureBox
	Public pictureBox2 As System.Windows.Forms.PictureBox
	Public pictureBox1 As System.Windows.Forms.PictureBox
	Private WithEvents Fade As System.Windows.Forms.Timer
End Class
