<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PelleraSettings
    Inherits System.Windows.Forms.Form
    
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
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
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.radioButton1 = New System.Windows.Forms.RadioButton()
        Me.radioButton2 = New System.Windows.Forms.RadioButton()
        Me.button1 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.Fade = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.label1.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.label1.Location = New System.Drawing.Point(12, 12)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(150, 20)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Settings"
        '
        'label2
        '
        Me.label2.AutoSize = true
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.label2.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.label2.Location = New System.Drawing.Point(12, 48)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(115, 16)
        Me.label2.TabIndex = 1
        Me.label2.Text = "Create tiles for:"
        '
        'radioButton1
        '
        Me.radioButton1.AutoSize = true
        Me.radioButton1.BackColor = System.Drawing.Color.Transparent
        Me.radioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.radioButton1.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.radioButton1.Location = New System.Drawing.Point(30, 72)
        Me.radioButton1.Name = "radioButton1"
        Me.radioButton1.Size = New System.Drawing.Size(105, 20)
        Me.radioButton1.TabIndex = 2
        Me.radioButton1.Text = "Current user"
        Me.radioButton1.UseVisualStyleBackColor = false
        AddHandler Me.radioButton1.Click, AddressOf Me.RadioButton1Click
        '
        'radioButton2
        '
        Me.radioButton2.AutoSize = true
        Me.radioButton2.BackColor = System.Drawing.Color.Transparent
        Me.radioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.radioButton2.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.radioButton2.Location = New System.Drawing.Point(160, 72)
        Me.radioButton2.Name = "radioButton2"
        Me.radioButton2.Size = New System.Drawing.Size(80, 20)
        Me.radioButton2.TabIndex = 3
        Me.radioButton2.Text = "All users"
        Me.radioButton2.UseVisualStyleBackColor = false
        AddHandler Me.radioButton2.Click, AddressOf Me.RadioButton2Click
        '
        'button1
        '
        Me.button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.button1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.button1.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.button1.Location = New System.Drawing.Point(12, 110)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(140, 26)
        Me.button1.TabIndex = 4
        Me.button1.Text = "Remove tiles"
        Me.button1.UseVisualStyleBackColor = false
        AddHandler Me.button1.Click, AddressOf Me.Button1Click
        '
        'button2
        '
        Me.button2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.button2.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.button2.Location = New System.Drawing.Point(164, 110)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(140, 26)
        Me.button2.TabIndex = 5
        Me.button2.Text = "Command line help"
        Me.button2.UseVisualStyleBackColor = false
        AddHandler Me.button2.Click, AddressOf Me.Button2Click
        '
        'button3
        '
        Me.button3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.button3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.button3.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.button3.Location = New System.Drawing.Point(228, 160)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(76, 26)
        Me.button3.TabIndex = 6
        Me.button3.Text = "Close"
        Me.button3.UseVisualStyleBackColor = false
        AddHandler Me.button3.Click, AddressOf Me.Button3Click
        '
        'Fade
        '
        Me.Fade.Enabled = true
        Me.Fade.Interval = 1
        AddHandler Me.Fade.Tick, AddressOf Me.FadeTick
        '
        'PelleraSettings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(45,Byte),Integer), CType(CType(45,Byte),Integer), CType(CType(48,Byte),Integer))
        Me.ClientSize = New System.Drawing.Size(316, 198)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.radioButton2)
        Me.Controls.Add(Me.radioButton1)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(316, 198)
        Me.Name = "PelleraSettings"
        Me.Opacity = 0R
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ValleDor Settings"
        AddHandler Load, AddressOf Me.PelleraSettingsLoad
        Me.ResumeLayout(false)
        Me.PerformLayout
    End Sub
    Friend label1 As System.Windows.Forms.Label
    Friend label2 As System.Windows.Forms.Label
    Friend radioButton1 As System.Windows.Forms.RadioButton
    Friend radioButton2 As System.Windows.Forms.RadioButton
    Friend button1 As System.Windows.Forms.Button
    Friend button2 As System.Windows.Forms.Button
    Friend button3 As System.Windows.Forms.Button
    Private Fade As System.Windows.Forms.Timer
End Class
