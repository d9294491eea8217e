Partial Class CommandLineHelp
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
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CommandLineHelp))
		Me.button2 = New System.Windows.Forms.Button
		Me.textBox8 = New System.Windows.Forms.TextBox
		Me.Fade = New System.Windows.Forms.Timer(Me.components)
		Me.SuspendLayout()
		'
		'button2
		'
		Me.button2.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.button2.BackgroundImage = CType(resources.GetObject("button2.BackgroundImage"), System.Drawing.Image)
		Me.button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
		Me.button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.button2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.button2.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.button2.Location = New System.Drawing.Point(458, 331)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(135, 34)
		Me.button2.TabIndex = 11
		Me.button2.Text = "Close"
		Me.button2.UseVisualStyleBackColor = False
		AddHandler Me.button2.Click, AddressOf Me.Button2Click
		'
		'textBox8
		'
		Me.textBox8.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.textBox8.Location = New System.Drawing.Point(12, 12)
		Me.textBox8.Multiline = True
		Me.textBox8.Name = "textBox8"
		Me.textBox8.ReadOnly = True
		Me.textBox8.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.textBox8.Size = New System.Drawing.Size(581, 307)
		Me.textBox8.TabIndex = 48
		Me.textBox8.Text = resources.GetString("textBox8.Text")
		Me.textBox8.WordWrap = False
		'
		'Fade
		'
		Me.Fade.Enabled = True
		Me.Fade.Interval = 1
		AddHandler Me.Fade.Tick, AddressOf Me.FadeTick
		'
		'CommandLineHelp
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(605, 377)
		Me.Controls.Add(Me.textBox8)
		Me.Controls.Add(Me.button2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.MaximumSize = New System.Drawing.Size(605, 377)
		Me.MinimumSize = New System.Drawing.Size(605, 377)
		Me.Name = "CommandLineHelp"
		Me.Opacity = 0.0R
		Me.ShowIcon = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "ValleDor Command Line"
		AddHandler Load, AddressOf Me.CommandLineHelpLoad
		Me.ResumeLayout(False)
		Me.PerformLayout
	End Sub
    Private Fade As System.Windows.Forms.Timer
    Private textBox8 As System.Windows.Forms.TextBox
    Friend button2 As System.Windows.Forms.Button
End Class
