Partial Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Me.label3 = New System.Windows.Forms.Label()
		Me.textBox2 = New System.Windows.Forms.TextBox()
		Me.textBox3 = New System.Windows.Forms.TextBox()
		Me.textBox4 = New System.Windows.Forms.TextBox()
		Me.textBox5 = New System.Windows.Forms.TextBox()
		Me.label7 = New System.Windows.Forms.Label()
		Me.label4 = New System.Windows.Forms.Label()
		Me.textBox6 = New System.Windows.Forms.TextBox()
		Me.label5 = New System.Windows.Forms.Label()
		Me.label8 = New System.Windows.Forms.Label()
		Me.button1 = New System.Windows.Forms.Button()
		Me.label1 = New System.Windows.Forms.Label()
		Me.textBox1 = New System.Windows.Forms.TextBox()
		Me.button2 = New System.Windows.Forms.Button()
		Me.Fade = New System.Windows.Forms.Timer(Me.components)
		Me.FadeOut = New System.Windows.Forms.Timer(Me.components)
		Me.label2 = New System.Windows.Forms.Label()
		Me.pictureBox1 = New System.Windows.Forms.PictureBox()
		Me.pictureBox2 = New System.Windows.Forms.PictureBox()
		Me.pictureBox4 = New System.Windows.Forms.PictureBox()
		Me.pictureBox5 = New System.Windows.Forms.PictureBox()
		Me.checkBox1 = New System.Windows.Forms.CheckBox()
		Me.button3 = New System.Windows.Forms.Button()
		Me.label6 = New System.Windows.Forms.Label()
		Me.pictureBox3 = New System.Windows.Forms.PictureBox()
		Me.pictureBox6 = New System.Windows.Forms.PictureBox()
		Me.pictureBox7 = New System.Windows.Forms.PictureBox()
		Me.pictureBox8 = New System.Windows.Forms.PictureBox()
		Me.pictureBox9 = New System.Windows.Forms.PictureBox()
		Me.label9 = New System.Windows.Forms.Label()
		Me.checkBox2 = New System.Windows.Forms.CheckBox()
		Me.label11 = New System.Windows.Forms.Label()
		Me.BottoneNuovo = New System.Windows.Forms.PictureBox()
		Me.BottoneRefresh = New System.Windows.Forms.PictureBox()
		Me.BottoneBackUp = New System.Windows.Forms.PictureBox()
		Me.BottoneManage = New System.Windows.Forms.PictureBox()
		Me.checkBox3 = New System.Windows.Forms.CheckBox()
		Me.AnimResize = New System.Windows.Forms.Timer(Me.components)
		Me.AnimResize2 = New System.Windows.Forms.Timer(Me.components)
		Me.BottoneIndietro = New System.Windows.Forms.PictureBox()
		Me.TileList = New System.Windows.Forms.ListBox()
		Me.Delimitatore = New System.Windows.Forms.TextBox()
		Me.panel1 = New System.Windows.Forms.Panel()
		Me.label12 = New System.Windows.Forms.Label()
		Me.TileListTemp = New System.Windows.Forms.ListBox()
		Me.ShortcutList = New System.Windows.Forms.ListBox()
		Me.ShortcutListTemp = New System.Windows.Forms.ListBox()
		Me.DeleteCheckbox = New System.Windows.Forms.CheckBox()
		Me.button7 = New System.Windows.Forms.Button()
		Me.button8 = New System.Windows.Forms.Button()
		Me.HelpLabel = New System.Windows.Forms.Label()
		Me.BrowsePath = New System.Windows.Forms.PictureBox()
		Me.TileImageBrowse = New System.Windows.Forms.PictureBox()
		Me.SmallTileImageBrowse = New System.Windows.Forms.PictureBox()
		Me.label13 = New System.Windows.Forms.Label()
		Me.label14 = New System.Windows.Forms.Label()
		Me.pictureBox10 = New System.Windows.Forms.PictureBox()
		Me.pictureBox11 = New System.Windows.Forms.PictureBox()
		Me.pictureBox12 = New System.Windows.Forms.PictureBox()
		Me.pictureBox13 = New System.Windows.Forms.PictureBox()
		Me.pictureBox14 = New System.Windows.Forms.PictureBox()
		Me.button4 = New System.Windows.Forms.Button()
		Me.pictureBox15 = New System.Windows.Forms.PictureBox()
		Me.pictureBox16 = New System.Windows.Forms.PictureBox()
		Me.pictureBox17 = New System.Windows.Forms.PictureBox()
		Me.pictureBox18 = New System.Windows.Forms.PictureBox()
		Me.label15 = New System.Windows.Forms.Label()
		Me.label16 = New System.Windows.Forms.Label()
		Me.PelleraCPVariable = New System.Windows.Forms.Label()
		Me.BEditTile = New System.Windows.Forms.PictureBox()
		Me.BConvShort = New System.Windows.Forms.PictureBox()
		Me.PelleraMMenu = New System.Windows.Forms.Label()
		Me.QuickListManager = New System.Windows.Forms.PictureBox()
		Me.BtnElimina = New System.Windows.Forms.PictureBox()
		Me.HelpLabel2 = New System.Windows.Forms.Label()
		Me.SpecialItemsList = New System.Windows.Forms.ListBox()
		Me.SpecialItemsListTemp = New System.Windows.Forms.ListBox()
		Me.DonateButton = New System.Windows.Forms.PictureBox()
		Me.BottoneWinApp = New System.Windows.Forms.PictureBox()
		Me.WindowsAppList = New System.Windows.Forms.ListBox()
		Me.CreateShortcutWinApp = New System.Windows.Forms.Button()
		Me.WindowsAppListTemp = New System.Windows.Forms.ListBox()
		Me.textBox12 = New System.Windows.Forms.TextBox()
		Me.PreviewButton = New System.Windows.Forms.PictureBox()
		Me.checkBox4 = New System.Windows.Forms.CheckBox()
		Me.button5 = New System.Windows.Forms.Button()
		Me.Virgoletta = New System.Windows.Forms.TextBox()
		Me.WinAppDefault = New System.Windows.Forms.TextBox()
		Me.PelleraSingleInstanceResources = New System.Windows.Forms.TextBox()
		Me.LauncherResources = New System.Windows.Forms.TextBox()
		Me.RunAsAdmin2 = New System.Windows.Forms.TextBox()
		Me.RunAsAdmin3 = New System.Windows.Forms.TextBox()
		Me.SingleInstance2 = New System.Windows.Forms.TextBox()
		Me.SingleInstance3 = New System.Windows.Forms.TextBox()
		Me.BackToStart1 = New System.Windows.Forms.TextBox()
		Me.RunAsAdmin1 = New System.Windows.Forms.TextBox()
		Me.SingleInstance1 = New System.Windows.Forms.TextBox()
		Me.checkBox5 = New System.Windows.Forms.CheckBox()
		Me.HideProgram1 = New System.Windows.Forms.TextBox()
		Me.BottoneSettings = New System.Windows.Forms.PictureBox()
		Me.AfterLoad = New System.Windows.Forms.Timer(Me.components)
		Me.ARM_LauncherRES = New System.Windows.Forms.TextBox()
		Me.backgroundWorker1 = New System.ComponentModel.BackgroundWorker()
		Me.CreateTaskBarApp = New System.Windows.Forms.Button()
		Me.AutoRefresh = New System.Windows.Forms.Timer(Me.components)
		Me.pictureBox19 = New System.Windows.Forms.PictureBox()
		Me.pictureBox20 = New System.Windows.Forms.PictureBox()
		CType(Me.pictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox2,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox4,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox5,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox3,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox6,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox7,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox8,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox9,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BottoneNuovo,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BottoneRefresh,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BottoneBackUp,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BottoneManage,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BottoneIndietro,System.ComponentModel.ISupportInitialize).BeginInit
		Me.panel1.SuspendLayout
		CType(Me.BrowsePath,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.TileImageBrowse,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.SmallTileImageBrowse,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox10,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox11,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox12,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox13,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox14,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox15,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox16,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox17,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox18,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BEditTile,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BConvShort,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.QuickListManager,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BtnElimina,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.DonateButton,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BottoneWinApp,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.PreviewButton,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.BottoneSettings,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox19,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.pictureBox20,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'label3
		'
		Me.label3.AutoSize = true
		Me.label3.BackColor = System.Drawing.Color.Transparent
		Me.label3.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label3.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label3.Image = CType(resources.GetObject("label3.Image"),System.Drawing.Image)
		Me.label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label3.Location = New System.Drawing.Point(27, 97)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(82, 18)
		Me.label3.TabIndex = 9
		Me.label3.Text = "Tile Name:"
		'
		'textBox2
		'
		Me.textBox2.Location = New System.Drawing.Point(30, 120)
		Me.textBox2.MaxLength = 20
		Me.textBox2.Name = "textBox2"
		Me.textBox2.Size = New System.Drawing.Size(206, 20)
		Me.textBox2.TabIndex = 0
		AddHandler Me.textBox2.TextChanged, AddressOf Me.TextBox2TextChanged
		'
		'textBox3
		'
		Me.textBox3.Location = New System.Drawing.Point(30, 172)
		Me.textBox3.Name = "textBox3"
		Me.textBox3.Size = New System.Drawing.Size(293, 20)
		Me.textBox3.TabIndex = 1
		AddHandler Me.textBox3.TextChanged, AddressOf Me.TextBox3TextChanged
		'
		'textBox4
		'
		Me.textBox4.Location = New System.Drawing.Point(30, 249)
		Me.textBox4.Name = "textBox4"
		Me.textBox4.Size = New System.Drawing.Size(293, 20)
		Me.textBox4.TabIndex = 5
		AddHandler Me.textBox4.TextChanged, AddressOf Me.TextBox4TextChanged
		'
		'textBox5
		'
		Me.textBox5.Location = New System.Drawing.Point(30, 295)
		Me.textBox5.Name = "textBox5"
		Me.textBox5.Size = New System.Drawing.Size(293, 20)
		Me.textBox5.TabIndex = 7
		AddHandler Me.textBox5.TextChanged, AddressOf Me.TextBox5TextChanged
		'
		'label7
		'
		Me.label7.AutoSize = true
		Me.label7.BackColor = System.Drawing.Color.Transparent
		Me.label7.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label7.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label7.Image = CType(resources.GetObject("label7.Image"),System.Drawing.Image)
		Me.label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label7.Location = New System.Drawing.Point(27, 149)
		Me.label7.Name = "label7"
		Me.label7.Size = New System.Drawing.Size(109, 18)
		Me.label7.TabIndex = 20
		Me.label7.Text = "Program Path:"
		'
		'label4
		'
		Me.label4.AutoSize = true
		Me.label4.BackColor = System.Drawing.Color.Transparent
		Me.label4.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label4.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label4.Image = CType(resources.GetObject("label4.Image"),System.Drawing.Image)
		Me.label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label4.Location = New System.Drawing.Point(27, 226)
		Me.label4.Name = "label4"
		Me.label4.Size = New System.Drawing.Size(79, 18)
		Me.label4.TabIndex = 21
		Me.label4.Text = "Tile Image"
		'
		'textBox6
		'
		Me.textBox6.Location = New System.Drawing.Point(30, 198)
		Me.textBox6.Name = "textBox6"
		Me.textBox6.Size = New System.Drawing.Size(170, 20)
		Me.textBox6.TabIndex = 4
		'
		'label5
		'
		Me.label5.AutoSize = true
		Me.label5.BackColor = System.Drawing.Color.Transparent
		Me.label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label5.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label5.Image = CType(resources.GetObject("label5.Image"),System.Drawing.Image)
		Me.label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label5.Location = New System.Drawing.Point(206, 201)
		Me.label5.Name = "label5"
		Me.label5.Size = New System.Drawing.Size(152, 14)
		Me.label5.TabIndex = 23
		Me.label5.Text = "Program Arguments (Optional)"
		'
		'label8
		'
		Me.label8.AutoSize = true
		Me.label8.BackColor = System.Drawing.Color.Transparent
		Me.label8.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label8.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label8.Image = CType(resources.GetObject("label8.Image"),System.Drawing.Image)
		Me.label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label8.Location = New System.Drawing.Point(27, 272)
		Me.label8.Name = "label8"
		Me.label8.Size = New System.Drawing.Size(122, 18)
		Me.label8.TabIndex = 24
		Me.label8.Text = "Tile Small Image"
		'
		'button1
		'
		Me.button1.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.button1.BackgroundImage = CType(resources.GetObject("button1.BackgroundImage"),System.Drawing.Image)
		Me.button1.FlatAppearance.BorderColor = System.Drawing.Color.Black
		Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.button1.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.button1.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.button1.Location = New System.Drawing.Point(30, 482)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(135, 34)
		Me.button1.TabIndex = 9
		Me.button1.Text = "Create Tile"
		Me.button1.UseVisualStyleBackColor = false
		AddHandler Me.button1.Click, AddressOf Me.Button1Click
		'
		'label1
		'
		Me.label1.AutoSize = true
		Me.label1.BackColor = System.Drawing.Color.Transparent
		Me.label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label1.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label1.Image = CType(resources.GetObject("label1.Image"),System.Drawing.Image)
		Me.label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label1.Location = New System.Drawing.Point(109, 101)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(111, 14)
		Me.label1.TabIndex = 27
		Me.label1.Text = "(Limit: 20 Characters)"
		'
		'textBox1
		'
		Me.textBox1.Location = New System.Drawing.Point(12, 542)
		Me.textBox1.Multiline = true
		Me.textBox1.Name = "textBox1"
		Me.textBox1.ReadOnly = true
		Me.textBox1.Size = New System.Drawing.Size(256, 20)
		Me.textBox1.TabIndex = 28
		Me.textBox1.Text = resources.GetString("textBox1.Text")
		Me.textBox1.Visible = false
		Me.textBox1.WordWrap = false
		'
		'button2
		'
		Me.button2.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.button2.BackgroundImage = CType(resources.GetObject("button2.BackgroundImage"),System.Drawing.Image)
		Me.button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
		Me.button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.button2.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.button2.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.button2.Location = New System.Drawing.Point(224, 482)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(135, 34)
		Me.button2.TabIndex = 10
		Me.button2.Text = "Exit"
		Me.button2.UseVisualStyleBackColor = false
		AddHandler Me.button2.Click, AddressOf Me.Button2Click
		'
		'Fade
		'
		Me.Fade.Interval = 1
		AddHandler Me.Fade.Tick, AddressOf Me.FadeTick
		'
		'FadeOut
		'
		Me.FadeOut.Interval = 1
		AddHandler Me.FadeOut.Tick, AddressOf Me.FadeOutTick
		'
		'label2
		'
		Me.label2.AutoSize = true
		Me.label2.BackColor = System.Drawing.Color.Transparent
		Me.label2.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label2.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label2.Image = CType(resources.GetObject("label2.Image"),System.Drawing.Image)
		Me.label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label2.Location = New System.Drawing.Point(27, 319)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(162, 18)
		Me.label2.TabIndex = 31
		Me.label2.Text = "Tile Background Color"
		'
		'pictureBox1
		'
		Me.pictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.pictureBox1.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox1.Location = New System.Drawing.Point(30, 343)
		Me.pictureBox1.Name = "pictureBox1"
		Me.pictureBox1.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox1.TabIndex = 32
		Me.pictureBox1.TabStop = false
		AddHandler Me.pictureBox1.Click, AddressOf Me.PictureBox1Click
		'
		'pictureBox2
		'
		Me.pictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox2.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox2.Location = New System.Drawing.Point(58, 343)
		Me.pictureBox2.Name = "pictureBox2"
		Me.pictureBox2.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox2.TabIndex = 33
		Me.pictureBox2.TabStop = false
		AddHandler Me.pictureBox2.Click, AddressOf Me.PictureBox2Click
		'
		'pictureBox4
		'
		Me.pictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox4.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox4.Location = New System.Drawing.Point(114, 343)
		Me.pictureBox4.Name = "pictureBox4"
		Me.pictureBox4.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox4.TabIndex = 35
		Me.pictureBox4.TabStop = false
		AddHandler Me.pictureBox4.Click, AddressOf Me.PictureBox4Click
		'
		'pictureBox5
		'
		Me.pictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox5.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox5.Location = New System.Drawing.Point(142, 343)
		Me.pictureBox5.Name = "pictureBox5"
		Me.pictureBox5.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox5.TabIndex = 36
		Me.pictureBox5.TabStop = false
		AddHandler Me.pictureBox5.Click, AddressOf Me.PictureBox5Click
		'
		'checkBox1
		'
		Me.checkBox1.AutoSize = true
		Me.checkBox1.BackColor = System.Drawing.Color.Transparent
		Me.checkBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.checkBox1.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.checkBox1.Location = New System.Drawing.Point(246, 121)
		Me.checkBox1.Name = "checkBox1"
		Me.checkBox1.Size = New System.Drawing.Size(122, 20)
		Me.checkBox1.TabIndex = 38
		Me.checkBox1.Text = "Hide Tile Name"
		Me.checkBox1.UseVisualStyleBackColor = false
		AddHandler Me.checkBox1.CheckedChanged, AddressOf Me.CheckBox1CheckedChanged
		'
		'button3
		'
		Me.button3.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.button3.BackgroundImage = CType(resources.GetObject("button3.BackgroundImage"),System.Drawing.Image)
		Me.button3.FlatAppearance.BorderColor = System.Drawing.Color.Black
		Me.button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.button3.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.button3.Location = New System.Drawing.Point(283, 339)
		Me.button3.Name = "button3"
		Me.button3.Size = New System.Drawing.Size(76, 26)
		Me.button3.TabIndex = 39
		Me.button3.Text = "More colors"
		Me.button3.UseVisualStyleBackColor = false
		AddHandler Me.button3.Click, AddressOf Me.Button3Click
		'
		'label6
		'
		Me.label6.AutoSize = true
		Me.label6.BackColor = System.Drawing.Color.Transparent
		Me.label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label6.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label6.Image = CType(resources.GetObject("label6.Image"),System.Drawing.Image)
		Me.label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label6.Location = New System.Drawing.Point(233, 322)
		Me.label6.Name = "label6"
		Me.label6.Size = New System.Drawing.Size(77, 14)
		Me.label6.TabIndex = 40
		Me.label6.Text = "Current Color: "
		'
		'pictureBox3
		'
		Me.pictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox3.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox3.Location = New System.Drawing.Point(86, 343)
		Me.pictureBox3.Name = "pictureBox3"
		Me.pictureBox3.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox3.TabIndex = 41
		Me.pictureBox3.TabStop = false
		AddHandler Me.pictureBox3.Click, AddressOf Me.PictureBox3Click
		'
		'pictureBox6
		'
		Me.pictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox6.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox6.Location = New System.Drawing.Point(170, 343)
		Me.pictureBox6.Name = "pictureBox6"
		Me.pictureBox6.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox6.TabIndex = 42
		Me.pictureBox6.TabStop = false
		AddHandler Me.pictureBox6.Click, AddressOf Me.PictureBox6Click
		'
		'pictureBox7
		'
		Me.pictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox7.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox7.Location = New System.Drawing.Point(198, 343)
		Me.pictureBox7.Name = "pictureBox7"
		Me.pictureBox7.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox7.TabIndex = 43
		Me.pictureBox7.TabStop = false
		AddHandler Me.pictureBox7.Click, AddressOf Me.PictureBox7Click
		'
		'pictureBox8
		'
		Me.pictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox8.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox8.Location = New System.Drawing.Point(226, 343)
		Me.pictureBox8.Name = "pictureBox8"
		Me.pictureBox8.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox8.TabIndex = 44
		Me.pictureBox8.TabStop = false
		AddHandler Me.pictureBox8.Click, AddressOf Me.PictureBox8Click
		'
		'pictureBox9
		'
		Me.pictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox9.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox9.Location = New System.Drawing.Point(254, 343)
		Me.pictureBox9.Name = "pictureBox9"
		Me.pictureBox9.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox9.TabIndex = 45
		Me.pictureBox9.TabStop = false
		AddHandler Me.pictureBox9.Click, AddressOf Me.PictureBox9Click
		'
		'label9
		'
		Me.label9.AutoSize = true
		Me.label9.BackColor = System.Drawing.Color.Transparent
		Me.label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label9.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label9.Image = CType(resources.GetObject("label9.Image"),System.Drawing.Image)
		Me.label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label9.Location = New System.Drawing.Point(304, 322)
		Me.label9.Name = "label9"
		Me.label9.Size = New System.Drawing.Size(52, 14)
		Me.label9.TabIndex = 46
		Me.label9.Text = "#2D8AEF"
		AddHandler Me.label9.TextChanged, AddressOf Me.Label9TextChanged
		'
		'checkBox2
		'
		Me.checkBox2.AutoSize = true
		Me.checkBox2.BackColor = System.Drawing.Color.Transparent
		Me.checkBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.checkBox2.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.checkBox2.Location = New System.Drawing.Point(30, 435)
		Me.checkBox2.Name = "checkBox2"
		Me.checkBox2.Size = New System.Drawing.Size(149, 20)
		Me.checkBox2.TabIndex = 50
		Me.checkBox2.Text = "Run as administrator"
		Me.checkBox2.UseVisualStyleBackColor = false
		'
		'label11
		'
		Me.label11.AutoSize = true
		Me.label11.BackColor = System.Drawing.Color.Transparent
		Me.label11.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label11.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label11.Image = CType(resources.GetObject("label11.Image"),System.Drawing.Image)
		Me.label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label11.Location = New System.Drawing.Point(27, 413)
		Me.label11.Name = "label11"
		Me.label11.Size = New System.Drawing.Size(97, 18)
		Me.label11.TabIndex = 51
		Me.label11.Text = "Tile Settings:"
		'
		'BottoneNuovo
		'
		Me.BottoneNuovo.BackColor = System.Drawing.Color.Transparent
		Me.BottoneNuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BottoneNuovo.Location = New System.Drawing.Point(229, 12)
		Me.BottoneNuovo.Name = "BottoneNuovo"
		Me.BottoneNuovo.Size = New System.Drawing.Size(28, 28)
		Me.BottoneNuovo.TabIndex = 52
		Me.BottoneNuovo.TabStop = false
		AddHandler Me.BottoneNuovo.Click, AddressOf Me.BottoneNuovoClick
		AddHandler Me.BottoneNuovo.MouseEnter, AddressOf Me.BottoneNuovoMouseEnter
		AddHandler Me.BottoneNuovo.MouseLeave, AddressOf Me.BottoneNuovoMouseLeave
		AddHandler Me.BottoneNuovo.MouseHover, AddressOf Me.BottoneNuovoMouseHover
		'
		'BottoneRefresh
		'
		Me.BottoneRefresh.BackColor = System.Drawing.Color.Transparent
		Me.BottoneRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BottoneRefresh.Location = New System.Drawing.Point(263, 12)
		Me.BottoneRefresh.Name = "BottoneRefresh"
		Me.BottoneRefresh.Size = New System.Drawing.Size(28, 28)
		Me.BottoneRefresh.TabIndex = 53
		Me.BottoneRefresh.TabStop = false
		AddHandler Me.BottoneRefresh.Click, AddressOf Me.BottoneRefreshClick
		AddHandler Me.BottoneRefresh.MouseEnter, AddressOf Me.BottoneRefreshMouseEnter
		AddHandler Me.BottoneRefresh.MouseLeave, AddressOf Me.BottoneRefreshMouseLeave
		AddHandler Me.BottoneRefresh.MouseHover, AddressOf Me.BottoneRefreshMouseHover
		'
		'BottoneBackUp
		'
		Me.BottoneBackUp.BackColor = System.Drawing.Color.Transparent
		Me.BottoneBackUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BottoneBackUp.Location = New System.Drawing.Point(550, 73)
		Me.BottoneBackUp.Name = "BottoneBackUp"
		Me.BottoneBackUp.Size = New System.Drawing.Size(28, 28)
		Me.BottoneBackUp.TabIndex = 54
		Me.BottoneBackUp.TabStop = false
		AddHandler Me.BottoneBackUp.Click, AddressOf Me.BottoneBackUpClick
		AddHandler Me.BottoneBackUp.MouseEnter, AddressOf Me.BottoneBackUpMouseEnter
		AddHandler Me.BottoneBackUp.MouseLeave, AddressOf Me.BottoneBackUpMouseLeave
		AddHandler Me.BottoneBackUp.MouseHover, AddressOf Me.BottoneBackUpMouseHover
		'
		'BottoneManage
		'
		Me.BottoneManage.BackColor = System.Drawing.Color.Transparent
		Me.BottoneManage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BottoneManage.Location = New System.Drawing.Point(331, 12)
		Me.BottoneManage.Name = "BottoneManage"
		Me.BottoneManage.Size = New System.Drawing.Size(28, 28)
		Me.BottoneManage.TabIndex = 55
		Me.BottoneManage.TabStop = false
		AddHandler Me.BottoneManage.Click, AddressOf Me.BottoneManageClick
		AddHandler Me.BottoneManage.MouseEnter, AddressOf Me.BottoneManageMouseEnter
		AddHandler Me.BottoneManage.MouseLeave, AddressOf Me.BottoneManageMouseLeave
		AddHandler Me.BottoneManage.MouseHover, AddressOf Me.BottoneManageMouseHover
		'
		'checkBox3
		'
		Me.checkBox3.AutoSize = true
		Me.checkBox3.BackColor = System.Drawing.Color.Transparent
		Me.checkBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.checkBox3.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.checkBox3.Location = New System.Drawing.Point(245, 435)
		Me.checkBox3.Name = "checkBox3"
		Me.checkBox3.Size = New System.Drawing.Size(118, 20)
		Me.checkBox3.TabIndex = 56
		Me.checkBox3.Text = "Single Instance"
		Me.checkBox3.UseVisualStyleBackColor = false
		'
		'AnimResize
		'
		Me.AnimResize.Interval = 1
		AddHandler Me.AnimResize.Tick, AddressOf Me.AnimResizeTick
		'
		'AnimResize2
		'
		Me.AnimResize2.Interval = 1
		AddHandler Me.AnimResize2.Tick, AddressOf Me.AnimResize2Tick
		'
		'BottoneIndietro
		'
		Me.BottoneIndietro.BackColor = System.Drawing.Color.Transparent
		Me.BottoneIndietro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BottoneIndietro.Location = New System.Drawing.Point(413, 22)
		Me.BottoneIndietro.Name = "BottoneIndietro"
		Me.BottoneIndietro.Size = New System.Drawing.Size(32, 32)
		Me.BottoneIndietro.TabIndex = 58
		Me.BottoneIndietro.TabStop = false
		AddHandler Me.BottoneIndietro.Click, AddressOf Me.BottoneIndietroClick
		AddHandler Me.BottoneIndietro.MouseEnter, AddressOf Me.BottoneIndietroMouseEnter
		AddHandler Me.BottoneIndietro.MouseLeave, AddressOf Me.BottoneIndietroMouseLeave
		AddHandler Me.BottoneIndietro.MouseHover, AddressOf Me.BottoneIndietroMouseHover
		'
		'TileList
		'
		Me.TileList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TileList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.TileList.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.TileList.FormattingEnabled = true
		Me.TileList.Location = New System.Drawing.Point(413, 110)
		Me.TileList.Name = "TileList"
		Me.TileList.ScrollAlwaysVisible = true
		Me.TileList.Size = New System.Drawing.Size(291, 366)
		Me.TileList.TabIndex = 59
		AddHandler Me.TileList.SelectedValueChanged, AddressOf Me.TileListSelectedValueChanged
		'
		'Delimitatore
		'
		Me.Delimitatore.Location = New System.Drawing.Point(274, 748)
		Me.Delimitatore.Name = "Delimitatore"
		Me.Delimitatore.ReadOnly = true
		Me.Delimitatore.Size = New System.Drawing.Size(55, 20)
		Me.Delimitatore.TabIndex = 63
		Me.Delimitatore.Text = """"""" & """
		Me.Delimitatore.Visible = false
		'
		'panel1
		'
		Me.panel1.Controls.Add(Me.label12)
		Me.panel1.Location = New System.Drawing.Point(406, 73)
		Me.panel1.Name = "panel1"
		Me.panel1.Size = New System.Drawing.Size(305, 452)
		Me.panel1.TabIndex = 64
		'
		'label12
		'
		Me.label12.AutoSize = true
		Me.label12.BackColor = System.Drawing.Color.Transparent
		Me.label12.Font = New System.Drawing.Font("Arial", 25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label12.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label12.Location = New System.Drawing.Point(97, 171)
		Me.label12.Name = "label12"
		Me.label12.Size = New System.Drawing.Size(111, 39)
		Me.label12.TabIndex = 73
		Me.label12.Text = "Wait..."
		'
		'TileListTemp
		'
		Me.TileListTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TileListTemp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.TileListTemp.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.TileListTemp.FormattingEnabled = true
		Me.TileListTemp.Location = New System.Drawing.Point(759, 12)
		Me.TileListTemp.Name = "TileListTemp"
		Me.TileListTemp.ScrollAlwaysVisible = true
		Me.TileListTemp.Size = New System.Drawing.Size(247, 54)
		Me.TileListTemp.TabIndex = 65
		Me.TileListTemp.Visible = false
		'
		'ShortcutList
		'
		Me.ShortcutList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.ShortcutList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ShortcutList.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.ShortcutList.FormattingEnabled = true
		Me.ShortcutList.Location = New System.Drawing.Point(413, 110)
		Me.ShortcutList.Name = "ShortcutList"
		Me.ShortcutList.ScrollAlwaysVisible = true
		Me.ShortcutList.Size = New System.Drawing.Size(291, 366)
		Me.ShortcutList.TabIndex = 66
		Me.ShortcutList.Visible = false
		AddHandler Me.ShortcutList.SelectedValueChanged, AddressOf Me.ShortcutListSelectedValueChanged
		'
		'ShortcutListTemp
		'
		Me.ShortcutListTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.ShortcutListTemp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ShortcutListTemp.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.ShortcutListTemp.FormattingEnabled = true
		Me.ShortcutListTemp.Location = New System.Drawing.Point(759, 72)
		Me.ShortcutListTemp.Name = "ShortcutListTemp"
		Me.ShortcutListTemp.ScrollAlwaysVisible = true
		Me.ShortcutListTemp.Size = New System.Drawing.Size(247, 54)
		Me.ShortcutListTemp.TabIndex = 67
		Me.ShortcutListTemp.Visible = false
		'
		'DeleteCheckbox
		'
		Me.DeleteCheckbox.AutoSize = true
		Me.DeleteCheckbox.BackColor = System.Drawing.Color.Transparent
		Me.DeleteCheckbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.DeleteCheckbox.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.DeleteCheckbox.Location = New System.Drawing.Point(413, 486)
		Me.DeleteCheckbox.Name = "DeleteCheckbox"
		Me.DeleteCheckbox.Size = New System.Drawing.Size(205, 19)
		Me.DeleteCheckbox.TabIndex = 71
		Me.DeleteCheckbox.Text = "Delete Shortcuts after conversion"
		Me.DeleteCheckbox.UseVisualStyleBackColor = false
		Me.DeleteCheckbox.Visible = false
		'
		'button7
		'
		Me.button7.Location = New System.Drawing.Point(274, 646)
		Me.button7.Name = "button7"
		Me.button7.Size = New System.Drawing.Size(158, 23)
		Me.button7.TabIndex = 73
		Me.button7.Text = "Open File Browser"
		Me.button7.UseVisualStyleBackColor = true
		AddHandler Me.button7.Click, AddressOf Me.Button7Click
		'
		'button8
		'
		Me.button8.Location = New System.Drawing.Point(274, 675)
		Me.button8.Name = "button8"
		Me.button8.Size = New System.Drawing.Size(158, 23)
		Me.button8.TabIndex = 74
		Me.button8.Text = "Open Folder Browser"
		Me.button8.UseVisualStyleBackColor = true
		AddHandler Me.button8.Click, AddressOf Me.Button8Click
		'
		'HelpLabel
		'
		Me.HelpLabel.BackColor = System.Drawing.Color.Transparent
		Me.HelpLabel.Font = New System.Drawing.Font("Arial", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.HelpLabel.ForeColor = System.Drawing.SystemColors.ButtonFace
		Me.HelpLabel.Image = CType(resources.GetObject("HelpLabel.Image"),System.Drawing.Image)
		Me.HelpLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.HelpLabel.Location = New System.Drawing.Point(12, 7)
		Me.HelpLabel.Name = "HelpLabel"
		Me.HelpLabel.Size = New System.Drawing.Size(211, 19)
		Me.HelpLabel.TabIndex = 75
		Me.HelpLabel.Text = "ValleDor By Peldenex-OT"
		Me.HelpLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.HelpLabel.Visible = false
		'
		'BrowsePath
		'
		Me.BrowsePath.BackColor = System.Drawing.Color.Transparent
		Me.BrowsePath.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BrowsePath.Location = New System.Drawing.Point(329, 167)
		Me.BrowsePath.Name = "BrowsePath"
		Me.BrowsePath.Size = New System.Drawing.Size(28, 28)
		Me.BrowsePath.TabIndex = 76
		Me.BrowsePath.TabStop = false
		AddHandler Me.BrowsePath.Click, AddressOf Me.BrowsePathClick
		AddHandler Me.BrowsePath.MouseEnter, AddressOf Me.BrowsePathMouseEnter
		AddHandler Me.BrowsePath.MouseLeave, AddressOf Me.BrowsePathMouseLeave
		AddHandler Me.BrowsePath.MouseHover, AddressOf Me.BrowsePathMouseHover
		'
		'TileImageBrowse
		'
		Me.TileImageBrowse.BackColor = System.Drawing.Color.Transparent
		Me.TileImageBrowse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.TileImageBrowse.Location = New System.Drawing.Point(329, 244)
		Me.TileImageBrowse.Name = "TileImageBrowse"
		Me.TileImageBrowse.Size = New System.Drawing.Size(28, 28)
		Me.TileImageBrowse.TabIndex = 77
		Me.TileImageBrowse.TabStop = false
		AddHandler Me.TileImageBrowse.Click, AddressOf Me.TileImageBrowseClick
		AddHandler Me.TileImageBrowse.MouseEnter, AddressOf Me.TileImageBrowseMouseEnter
		AddHandler Me.TileImageBrowse.MouseLeave, AddressOf Me.TileImageBrowseMouseLeave
		AddHandler Me.TileImageBrowse.MouseHover, AddressOf Me.TileImageBrowseMouseHover
		'
		'SmallTileImageBrowse
		'
		Me.SmallTileImageBrowse.BackColor = System.Drawing.Color.Transparent
		Me.SmallTileImageBrowse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.SmallTileImageBrowse.Location = New System.Drawing.Point(329, 290)
		Me.SmallTileImageBrowse.Name = "SmallTileImageBrowse"
		Me.SmallTileImageBrowse.Size = New System.Drawing.Size(28, 28)
		Me.SmallTileImageBrowse.TabIndex = 78
		Me.SmallTileImageBrowse.TabStop = false
		AddHandler Me.SmallTileImageBrowse.Click, AddressOf Me.SmallTileImageBrowseClick
		AddHandler Me.SmallTileImageBrowse.MouseEnter, AddressOf Me.SmallTileImageBrowseMouseEnter
		AddHandler Me.SmallTileImageBrowse.MouseLeave, AddressOf Me.SmallTileImageBrowseMouseLeave
		AddHandler Me.SmallTileImageBrowse.MouseHover, AddressOf Me.SmallTileImageBrowseMouseHover
		'
		'label13
		'
		Me.label13.AutoSize = true
		Me.label13.BackColor = System.Drawing.Color.Transparent
		Me.label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label13.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label13.Image = CType(resources.GetObject("label13.Image"),System.Drawing.Image)
		Me.label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label13.Location = New System.Drawing.Point(146, 276)
		Me.label13.Name = "label13"
		Me.label13.Size = New System.Drawing.Size(54, 14)
		Me.label13.TabIndex = 79
		Me.label13.Text = "(Optional)"
		'
		'label14
		'
		Me.label14.AutoSize = true
		Me.label14.BackColor = System.Drawing.Color.Transparent
		Me.label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label14.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label14.Image = CType(resources.GetObject("label14.Image"),System.Drawing.Image)
		Me.label14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label14.Location = New System.Drawing.Point(304, 367)
		Me.label14.Name = "label14"
		Me.label14.Size = New System.Drawing.Size(49, 14)
		Me.label14.TabIndex = 92
		Me.label14.Text = "#FFFFFF"
		AddHandler Me.label14.TextChanged, AddressOf Me.Label14TextChanged
		'
		'pictureBox10
		'
		Me.pictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox10.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox10.Location = New System.Drawing.Point(254, 388)
		Me.pictureBox10.Name = "pictureBox10"
		Me.pictureBox10.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox10.TabIndex = 91
		Me.pictureBox10.TabStop = false
		AddHandler Me.pictureBox10.Click, AddressOf Me.PictureBox10Click
		'
		'pictureBox11
		'
		Me.pictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox11.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox11.Location = New System.Drawing.Point(226, 388)
		Me.pictureBox11.Name = "pictureBox11"
		Me.pictureBox11.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox11.TabIndex = 90
		Me.pictureBox11.TabStop = false
		AddHandler Me.pictureBox11.Click, AddressOf Me.PictureBox11Click
		'
		'pictureBox12
		'
		Me.pictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox12.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox12.Location = New System.Drawing.Point(198, 388)
		Me.pictureBox12.Name = "pictureBox12"
		Me.pictureBox12.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox12.TabIndex = 89
		Me.pictureBox12.TabStop = false
		AddHandler Me.pictureBox12.Click, AddressOf Me.PictureBox12Click
		'
		'pictureBox13
		'
		Me.pictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox13.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox13.Location = New System.Drawing.Point(170, 388)
		Me.pictureBox13.Name = "pictureBox13"
		Me.pictureBox13.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox13.TabIndex = 88
		Me.pictureBox13.TabStop = false
		AddHandler Me.pictureBox13.Click, AddressOf Me.PictureBox13Click
		'
		'pictureBox14
		'
		Me.pictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox14.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox14.Location = New System.Drawing.Point(86, 388)
		Me.pictureBox14.Name = "pictureBox14"
		Me.pictureBox14.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox14.TabIndex = 87
		Me.pictureBox14.TabStop = false
		AddHandler Me.pictureBox14.Click, AddressOf Me.PictureBox14Click
		'
		'button4
		'
		Me.button4.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.button4.BackgroundImage = CType(resources.GetObject("button4.BackgroundImage"),System.Drawing.Image)
		Me.button4.FlatAppearance.BorderColor = System.Drawing.Color.Black
		Me.button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.button4.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.button4.Location = New System.Drawing.Point(283, 384)
		Me.button4.Name = "button4"
		Me.button4.Size = New System.Drawing.Size(76, 26)
		Me.button4.TabIndex = 85
		Me.button4.Text = "More colors"
		Me.button4.UseVisualStyleBackColor = false
		AddHandler Me.button4.Click, AddressOf Me.Button4Click
		'
		'pictureBox15
		'
		Me.pictureBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox15.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox15.Location = New System.Drawing.Point(142, 388)
		Me.pictureBox15.Name = "pictureBox15"
		Me.pictureBox15.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox15.TabIndex = 84
		Me.pictureBox15.TabStop = false
		AddHandler Me.pictureBox15.Click, AddressOf Me.PictureBox15Click
		'
		'pictureBox16
		'
		Me.pictureBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox16.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox16.Location = New System.Drawing.Point(114, 388)
		Me.pictureBox16.Name = "pictureBox16"
		Me.pictureBox16.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox16.TabIndex = 83
		Me.pictureBox16.TabStop = false
		AddHandler Me.pictureBox16.Click, AddressOf Me.PictureBox16Click
		'
		'pictureBox17
		'
		Me.pictureBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox17.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox17.Location = New System.Drawing.Point(58, 388)
		Me.pictureBox17.Name = "pictureBox17"
		Me.pictureBox17.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox17.TabIndex = 82
		Me.pictureBox17.TabStop = false
		AddHandler Me.pictureBox17.Click, AddressOf Me.PictureBox17Click
		'
		'pictureBox18
		'
		Me.pictureBox18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.pictureBox18.Cursor = System.Windows.Forms.Cursors.Default
		Me.pictureBox18.Location = New System.Drawing.Point(30, 388)
		Me.pictureBox18.Name = "pictureBox18"
		Me.pictureBox18.Size = New System.Drawing.Size(22, 17)
		Me.pictureBox18.TabIndex = 81
		Me.pictureBox18.TabStop = false
		AddHandler Me.pictureBox18.Click, AddressOf Me.PictureBox18Click
		'
		'label15
		'
		Me.label15.AutoSize = true
		Me.label15.BackColor = System.Drawing.Color.Transparent
		Me.label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label15.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label15.Image = CType(resources.GetObject("label15.Image"),System.Drawing.Image)
		Me.label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label15.Location = New System.Drawing.Point(233, 367)
		Me.label15.Name = "label15"
		Me.label15.Size = New System.Drawing.Size(77, 14)
		Me.label15.TabIndex = 86
		Me.label15.Text = "Current Color: "
		'
		'label16
		'
		Me.label16.AutoSize = true
		Me.label16.BackColor = System.Drawing.Color.Transparent
		Me.label16.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.label16.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.label16.Image = CType(resources.GetObject("label16.Image"),System.Drawing.Image)
		Me.label16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.label16.Location = New System.Drawing.Point(27, 364)
		Me.label16.Name = "label16"
		Me.label16.Size = New System.Drawing.Size(105, 18)
		Me.label16.TabIndex = 80
		Me.label16.Text = "Tile Text Color"
		'
		'PelleraCPVariable
		'
		Me.PelleraCPVariable.Location = New System.Drawing.Point(274, 701)
		Me.PelleraCPVariable.Name = "PelleraCPVariable"
		Me.PelleraCPVariable.Size = New System.Drawing.Size(158, 22)
		Me.PelleraCPVariable.TabIndex = 93
		Me.PelleraCPVariable.Text = "PelleraCPV"
		'
		'BEditTile
		'
		Me.BEditTile.BackColor = System.Drawing.Color.Transparent
		Me.BEditTile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BEditTile.Location = New System.Drawing.Point(414, 73)
		Me.BEditTile.Name = "BEditTile"
		Me.BEditTile.Size = New System.Drawing.Size(28, 28)
		Me.BEditTile.TabIndex = 94
		Me.BEditTile.TabStop = false
		AddHandler Me.BEditTile.Click, AddressOf Me.BEditTileClick
		AddHandler Me.BEditTile.MouseEnter, AddressOf Me.BEditTileMouseEnter
		AddHandler Me.BEditTile.MouseLeave, AddressOf Me.BEditTileMouseLeave
		AddHandler Me.BEditTile.MouseHover, AddressOf Me.BEditTileMouseHover
		'
		'BConvShort
		'
		Me.BConvShort.BackColor = System.Drawing.Color.Transparent
		Me.BConvShort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BConvShort.Location = New System.Drawing.Point(448, 73)
		Me.BConvShort.Name = "BConvShort"
		Me.BConvShort.Size = New System.Drawing.Size(28, 28)
		Me.BConvShort.TabIndex = 95
		Me.BConvShort.TabStop = false
		AddHandler Me.BConvShort.Click, AddressOf Me.BConvShortClick
		AddHandler Me.BConvShort.MouseEnter, AddressOf Me.BConvShortMouseEnter
		AddHandler Me.BConvShort.MouseLeave, AddressOf Me.BConvShortMouseLeave
		AddHandler Me.BConvShort.MouseHover, AddressOf Me.BConvShortMouseHover
		'
		'PelleraMMenu
		'
		Me.PelleraMMenu.Location = New System.Drawing.Point(274, 723)
		Me.PelleraMMenu.Name = "PelleraMMenu"
		Me.PelleraMMenu.Size = New System.Drawing.Size(158, 22)
		Me.PelleraMMenu.TabIndex = 96
		Me.PelleraMMenu.Text = "1"
		AddHandler Me.PelleraMMenu.TextChanged, AddressOf Me.PelleraMMenuTextChanged
		'
		'QuickListManager
		'
		Me.QuickListManager.BackColor = System.Drawing.Color.Transparent
		Me.QuickListManager.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.QuickListManager.Location = New System.Drawing.Point(482, 73)
		Me.QuickListManager.Name = "QuickListManager"
		Me.QuickListManager.Size = New System.Drawing.Size(28, 28)
		Me.QuickListManager.TabIndex = 97
		Me.QuickListManager.TabStop = false
		AddHandler Me.QuickListManager.Click, AddressOf Me.QuickListManagerClick
		AddHandler Me.QuickListManager.MouseEnter, AddressOf Me.QuickListManagerMouseEnter
		AddHandler Me.QuickListManager.MouseLeave, AddressOf Me.QuickListManagerMouseLeave
		AddHandler Me.QuickListManager.MouseHover, AddressOf Me.QuickListManagerMouseHover
		'
		'BtnElimina
		'
		Me.BtnElimina.BackColor = System.Drawing.Color.Transparent
		Me.BtnElimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BtnElimina.Location = New System.Drawing.Point(672, 482)
		Me.BtnElimina.Name = "BtnElimina"
		Me.BtnElimina.Size = New System.Drawing.Size(32, 32)
		Me.BtnElimina.TabIndex = 98
		Me.BtnElimina.TabStop = false
		AddHandler Me.BtnElimina.Click, AddressOf Me.BtnEliminaClick
		AddHandler Me.BtnElimina.MouseEnter, AddressOf Me.BtnEliminaMouseEnter
		AddHandler Me.BtnElimina.MouseLeave, AddressOf Me.BtnEliminaMouseLeave
		AddHandler Me.BtnElimina.MouseHover, AddressOf Me.BtnEliminaMouseHover
		'
		'HelpLabel2
		'
		Me.HelpLabel2.BackColor = System.Drawing.Color.Transparent
		Me.HelpLabel2.Font = New System.Drawing.Font("Arial", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.HelpLabel2.ForeColor = System.Drawing.SystemColors.ButtonFace
		Me.HelpLabel2.Image = CType(resources.GetObject("HelpLabel2.Image"),System.Drawing.Image)
		Me.HelpLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.HelpLabel2.Location = New System.Drawing.Point(460, 9)
		Me.HelpLabel2.Name = "HelpLabel2"
		Me.HelpLabel2.Size = New System.Drawing.Size(254, 19)
		Me.HelpLabel2.TabIndex = 99
		Me.HelpLabel2.Text = "ValleDor By Peldenex-OT"
		Me.HelpLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.HelpLabel2.Visible = false
		'
		'SpecialItemsList
		'
		Me.SpecialItemsList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.SpecialItemsList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SpecialItemsList.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.SpecialItemsList.FormattingEnabled = true
		Me.SpecialItemsList.Items.AddRange(New Object() {"Action Center",
			"All Apps (Search)",
			"Calculator",
			"Command Prompt",
			"Computer",
			"Control Panel",
			"Control Panel (Icons View)",
			"Disk Defragmenter",
			"Games",
			"Libraries",
			"Libraries - Downloads",
			"Libraries - Music",
			"Libraries - Picture",
			"Libraries - Videos",
			"Notepad",
			"ValleDor",
			"Paint",
			"Programs",
			"Recycle Bin",
			"Regedit",
			"Run Dialog",
			"Task Manager",
			"Windows Defender",
			"Windows Firewall",
			"Windows Update",
			"Power - Hibernate",
			"Power - Lock",
			"Power - Restart",
			"Power - Shut Down",
			"Power - Shut Down (Hybrid)",
			"Power - Sleep"})
		Me.SpecialItemsList.Location = New System.Drawing.Point(413, 110)
		Me.SpecialItemsList.Name = "SpecialItemsList"
		Me.SpecialItemsList.ScrollAlwaysVisible = true
		Me.SpecialItemsList.Size = New System.Drawing.Size(291, 405)
		Me.SpecialItemsList.TabIndex = 100
		Me.SpecialItemsList.Visible = false
		AddHandler Me.SpecialItemsList.SelectedValueChanged, AddressOf Me.SpecialItemsListSelectedValueChanged
		'
		'SpecialItemsListTemp
		'
		Me.SpecialItemsListTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.SpecialItemsListTemp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SpecialItemsListTemp.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.SpecialItemsListTemp.FormattingEnabled = true
		Me.SpecialItemsListTemp.Items.AddRange(New Object() {"Action Center.._ValleDor.._shell:::{BB64F8A7-BEE7-4E1A-AB8D-7D8273F7FDB6}.._ValleDor.._.._ValleDor.._#3447B8.._ValleDor.._Action_Center.._ValleDor.._#FFFFFF",
			"All Apps.._ValleDor.._shell:::{2559a1f8-21d7-11d4-bdaf-00c04f60b9f0}.._ValleDor.._.._ValleDor.._#00A9EC.._ValleDor.._All_Apps.._ValleDor.._#FFFFFF",
			"Calculator.._ValleDor.._SYS32\calc.exe.._ValleDor.._.._ValleDor.._#2594E9.._ValleDor.._Calculator.._ValleDor.._#FFFFFF",
			"Command Prompt.._ValleDor.._SYS32\cmd.exe.._ValleDor.._.._ValleDor.._#424041.._ValleDor.._CommandPrompt.._ValleDor.._#FFFFFF",
			"Computer.._ValleDor.._shell:::{20D04FE0-3AEA-1069-A2D8-08002B30309D}.._ValleDor.._.._ValleDor.._#00A9EC.._ValleDor.._Computer.._ValleDor.._#FFFFFF",
			"Control Panel.._ValleDor.._shell:::{26EE0668-A00A-44D7-9371-BEB064C98683}.._ValleDor.._.._ValleDor.._#1F9EFF.._ValleDor.._ControlPanel.._ValleDor.._#FFFFFF",
			"Control Panel.._ValleDor.._shell:::{21EC2020-3AEA-1069-A2DD-08002B30309D}.._ValleDor.._.._ValleDor.._#1F9EFF.._ValleDor.._ControlPanel.._ValleDor.._#FFFFFF",
			"Disk Defragmenter.._ValleDor.._SYS32\dfrgui.exe.._ValleDor.._.._ValleDor.._#E4696A.._ValleDor.._DiskDefragmenter.._ValleDor.._#FFFFFF",
			"Games.._ValleDor.._shell:games.._ValleDor.._.._ValleDor.._#00A9EC.._ValleDor.._Games.._ValleDor.._#FFFFFF",
			"Libraries.._ValleDor.._shell:::{031E4825-7B94-4dc3-B131-E946B44C8DD5}.._ValleDor.._.._ValleDor.._#F4BF2F.._ValleDor.._Libraries.._ValleDor.._#424242",
			"Downloads.._ValleDor.._shell:Downloads.._ValleDor.._.._ValleDor.._#00A9EC.._ValleDor.._Downloads.._ValleDor.._#FFFFFF",
			"Music.._ValleDor.._shell:My Music.._ValleDor.._.._ValleDor.._#D24826.._ValleDor.._Musica.._ValleDor.._#FFFFFF",
			"Picture.._ValleDor.._shell:My Pictures.._ValleDor.._.._ValleDor.._#0A59C2.._ValleDor.._Pictures.._ValleDor.._#FFFFFF",
			"Videos.._ValleDor.._shell:My Video.._ValleDor.._.._ValleDor.._#AD193E.._ValleDor.._Videos.._ValleDor.._#FFFFFF",
			"Notepad.._ValleDor.._SYS32\notepad.exe.._ValleDor.._.._ValleDor.._#03AEDA.._ValleDor.._Notepad.._ValleDor.._#FFFFFF",
			"ValleDor.._ValleDor.._CURRPOSITION.._ValleDor.._.._ValleDor.._#222222.._ValleDor.._ValleDor.._ValleDor.._#FFFFFF",
			"Paint.._ValleDor.._SYS32\mspaint.exe.._ValleDor.._.._ValleDor.._#00A8EC.._ValleDor.._Paint.._ValleDor.._#FFFFFF",
			"Programs.._ValleDor.._shell:::{7b81be6a-ce2b-4676-a29e-eb907a5126c5}.._ValleDor.._.._ValleDor.._#1D86EA.._ValleDor.._Programs.._ValleDor.._#FFFFFF",
			"Recycle Bin.._ValleDor.._shell:RecycleBinFolder.._ValleDor.._.._ValleDor.._#00A9EC.._ValleDor.._Recycle.._ValleDor.._#FFFFFF",
			"Regedit.._ValleDor.._WIN\regedit.exe.._ValleDor.._.._ValleDor.._#008B8E.._ValleDor.._RegEdit.._ValleDor.._#FFFFFF",
			"Run Dialog.._ValleDor.._shell:::{2559a1f3-21d7-11d4-bdaf-00c04f60b9f0}.._ValleDor.._.._ValleDor.._#457BE5.._ValleDor.._Run.._ValleDor.._#FFFFFF",
			"Task Manager.._ValleDor.._SYS32\taskmgr.exe.._ValleDor.._.._ValleDor.._#00A9EC.._ValleDor.._TaskManager.._ValleDor.._#FFFFFF",
			"Windows Defender.._ValleDor.._shell:::{D8559EB9-20C0-410E-BEDA-7ED416AECC2A}.._ValleDor.._.._ValleDor.._#7B8086.._ValleDor.._WindowsDefender.._ValleDor.._#FFFFFF",
			"Windows Firewall.._ValleDor.._shell:::{4026492F-2F69-46B8-B9BF-5654FC07E423}.._ValleDor.._.._ValleDor.._#B44427.._ValleDor.._WindowsFirewall.._ValleDor.._#FFFFFF",
			"Windows Update.._ValleDor.._shell:::{36eef7db-88ad-4e81-ad49-0e313f0c35f8}.._ValleDor.._.._ValleDor.._#03AEDA.._ValleDor.._WindowsUpdate.._ValleDor.._#FFFFFF",
			"Hibernate.._ValleDor.._SYS32\rundll32.exe.._ValleDor.._PowrProf.dll,SetSuspendState.._ValleDor.._#3C0F7B.._ValleDor.._Hibernate.._ValleDor.._#FFFFFF",
			"Lock.._ValleDor.._SYS32\rundll32.exe.._ValleDor.._user32.dll,LockWorkStation.._ValleDor.._#FFC500.._ValleDor.._Lock.._ValleDor.._#424242",
			"Restart.._ValleDor.._SYS32\shutdown.exe.._ValleDor.._-R -t 00.._ValleDor.._#009F3C.._ValleDor.._Restart.._ValleDor.._#FFFFFF",
			"Shut Down.._ValleDor.._SYS32\shutdown.exe.._ValleDor.._-s -t 00.._ValleDor.._#DF0024.._ValleDor.._ShutDown.._ValleDor.._#FFFFFF",
			"Shut Down.._ValleDor.._SYS32\shutdown.exe.._ValleDor.._-S -hybrid -F -T 00 -C ""Hybrid Shut Down made with ValleDor"".._ValleDor.._#DF0024.._ValleDor.._ShutDown.._ValleDor.._#FFFFFF",
			"Sleep.._ValleDor.._SYS32\rundll32.exe.._ValleDor.._powrprof.dll,SetSuspendState 0,1,0.._ValleDor.._#4C09A6.._ValleDor.._Sleep.._ValleDor.._#FFFFFF"})
		Me.SpecialItemsListTemp.Location = New System.Drawing.Point(759, 132)
		Me.SpecialItemsListTemp.Name = "SpecialItemsListTemp"
		Me.SpecialItemsListTemp.ScrollAlwaysVisible = true
		Me.SpecialItemsListTemp.Size = New System.Drawing.Size(247, 54)
		Me.SpecialItemsListTemp.TabIndex = 102
		Me.SpecialItemsListTemp.Visible = false
		'
		'DonateButton
		'
		Me.DonateButton.BackColor = System.Drawing.Color.Transparent
		Me.DonateButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.DonateButton.Location = New System.Drawing.Point(676, 73)
		Me.DonateButton.Name = "DonateButton"
		Me.DonateButton.Size = New System.Drawing.Size(28, 28)
		Me.DonateButton.TabIndex = 105
		Me.DonateButton.TabStop = false
		AddHandler Me.DonateButton.Click, AddressOf Me.DonateButtonClick
		AddHandler Me.DonateButton.MouseEnter, AddressOf Me.DonateButtonMouseEnter
		AddHandler Me.DonateButton.MouseLeave, AddressOf Me.DonateButtonMouseLeave
		AddHandler Me.DonateButton.MouseHover, AddressOf Me.DonateButtonMouseHover
		'
		'BottoneWinApp
		'
		Me.BottoneWinApp.BackColor = System.Drawing.Color.Transparent
		Me.BottoneWinApp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BottoneWinApp.Location = New System.Drawing.Point(516, 73)
		Me.BottoneWinApp.Name = "BottoneWinApp"
		Me.BottoneWinApp.Size = New System.Drawing.Size(28, 28)
		Me.BottoneWinApp.TabIndex = 106
		Me.BottoneWinApp.TabStop = false
		AddHandler Me.BottoneWinApp.Click, AddressOf Me.BottoneWinAppClick
		AddHandler Me.BottoneWinApp.MouseEnter, AddressOf Me.BottoneWinAppMouseEnter
		AddHandler Me.BottoneWinApp.MouseLeave, AddressOf Me.BottoneWinAppMouseLeave
		AddHandler Me.BottoneWinApp.MouseHover, AddressOf Me.BottoneWinAppMouseHover
		'
		'WindowsAppList
		'
		Me.WindowsAppList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.WindowsAppList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.WindowsAppList.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.WindowsAppList.FormattingEnabled = true
		Me.WindowsAppList.Location = New System.Drawing.Point(413, 110)
		Me.WindowsAppList.Name = "WindowsAppList"
		Me.WindowsAppList.ScrollAlwaysVisible = true
		Me.WindowsAppList.Size = New System.Drawing.Size(291, 327)
		Me.WindowsAppList.TabIndex = 107
		Me.WindowsAppList.Visible = false
		AddHandler Me.WindowsAppList.SelectedIndexChanged, AddressOf Me.WindowsAppListSelectedIndexChanged
		'
		'CreateShortcutWinApp
		'
		Me.CreateShortcutWinApp.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.CreateShortcutWinApp.BackgroundImage = CType(resources.GetObject("CreateShortcutWinApp.BackgroundImage"),System.Drawing.Image)
		Me.CreateShortcutWinApp.FlatAppearance.BorderColor = System.Drawing.Color.Black
		Me.CreateShortcutWinApp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.CreateShortcutWinApp.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CreateShortcutWinApp.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.CreateShortcutWinApp.Location = New System.Drawing.Point(413, 442)
		Me.CreateShortcutWinApp.Name = "CreateShortcutWinApp"
		Me.CreateShortcutWinApp.Size = New System.Drawing.Size(291, 34)
		Me.CreateShortcutWinApp.TabIndex = 108
		Me.CreateShortcutWinApp.Text = "Create shortcut on desktop"
		Me.CreateShortcutWinApp.UseVisualStyleBackColor = false
		Me.CreateShortcutWinApp.Visible = false
		AddHandler Me.CreateShortcutWinApp.Click, AddressOf Me.CreateShortcutWinAppClick
		'
		'WindowsAppListTemp
		'
		Me.WindowsAppListTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.WindowsAppListTemp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.WindowsAppListTemp.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.WindowsAppListTemp.FormattingEnabled = true
		Me.WindowsAppListTemp.Location = New System.Drawing.Point(759, 192)
		Me.WindowsAppListTemp.Name = "WindowsAppListTemp"
		Me.WindowsAppListTemp.ScrollAlwaysVisible = true
		Me.WindowsAppListTemp.Size = New System.Drawing.Size(247, 54)
		Me.WindowsAppListTemp.TabIndex = 109
		Me.WindowsAppListTemp.Visible = false
		'
		'textBox12
		'
		Me.textBox12.Location = New System.Drawing.Point(274, 543)
		Me.textBox12.Multiline = true
		Me.textBox12.Name = "textBox12"
		Me.textBox12.ReadOnly = true
		Me.textBox12.Size = New System.Drawing.Size(256, 20)
		Me.textBox12.TabIndex = 110
		Me.textBox12.Text = resources.GetString("textBox12.Text")
		Me.textBox12.Visible = false
		Me.textBox12.WordWrap = false
		'
		'PreviewButton
		'
		Me.PreviewButton.BackColor = System.Drawing.Color.Transparent
		Me.PreviewButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.PreviewButton.Location = New System.Drawing.Point(181, 486)
		Me.PreviewButton.Name = "PreviewButton"
		Me.PreviewButton.Size = New System.Drawing.Size(28, 28)
		Me.PreviewButton.TabIndex = 111
		Me.PreviewButton.TabStop = false
		AddHandler Me.PreviewButton.Click, AddressOf Me.PreviewButtonClick
		AddHandler Me.PreviewButton.MouseEnter, AddressOf Me.PreviewButtonMouseEnter
		AddHandler Me.PreviewButton.MouseLeave, AddressOf Me.PreviewButtonMouseLeave
		AddHandler Me.PreviewButton.MouseHover, AddressOf Me.PreviewButtonMouseHover
		'
		'checkBox4
		'
		Me.checkBox4.AutoSize = true
		Me.checkBox4.BackColor = System.Drawing.Color.Transparent
		Me.checkBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.checkBox4.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.checkBox4.Location = New System.Drawing.Point(30, 457)
		Me.checkBox4.Name = "checkBox4"
		Me.checkBox4.Size = New System.Drawing.Size(102, 20)
		Me.checkBox4.TabIndex = 112
		Me.checkBox4.Text = "Back to Start"
		Me.checkBox4.UseVisualStyleBackColor = false
		'
		'button5
		'
		Me.button5.Location = New System.Drawing.Point(274, 780)
		Me.button5.Name = "button5"
		Me.button5.Size = New System.Drawing.Size(158, 23)
		Me.button5.TabIndex = 113
		Me.button5.Text = "PeldenexOT"
		Me.button5.UseVisualStyleBackColor = true
		AddHandler Me.button5.Click, AddressOf Me.Button5Click
		'
		'Virgoletta
		'
		Me.Virgoletta.Location = New System.Drawing.Point(335, 748)
		Me.Virgoletta.Name = "Virgoletta"
		Me.Virgoletta.ReadOnly = true
		Me.Virgoletta.Size = New System.Drawing.Size(22, 20)
		Me.Virgoletta.TabIndex = 114
		Me.Virgoletta.Text = """"
		Me.Virgoletta.Visible = false
		'
		'WinAppDefault
		'
		Me.WinAppDefault.Location = New System.Drawing.Point(274, 621)
		Me.WinAppDefault.Multiline = true
		Me.WinAppDefault.Name = "WinAppDefault"
		Me.WinAppDefault.ReadOnly = true
		Me.WinAppDefault.Size = New System.Drawing.Size(158, 19)
		Me.WinAppDefault.TabIndex = 115
		Me.WinAppDefault.Text = "Args = WScript.Arguments.Count"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"If Args < 1 then"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  WScript.Quit"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"end If"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Set objShe"& _ 
    "ll = CreateObject(""Wscript.Shell"")"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"objShell.Run WScript.Arguments.Item"& _ 
    "(0)"
		Me.WinAppDefault.Visible = false
		Me.WinAppDefault.WordWrap = false
		'
		'PelleraSingleInstanceResources
		'
		Me.PelleraSingleInstanceResources.Location = New System.Drawing.Point(274, 569)
		Me.PelleraSingleInstanceResources.Multiline = true
		Me.PelleraSingleInstanceResources.Name = "PelleraSingleInstanceResources"
		Me.PelleraSingleInstanceResources.ReadOnly = true
		Me.PelleraSingleInstanceResources.Size = New System.Drawing.Size(256, 20)
		Me.PelleraSingleInstanceResources.TabIndex = 116
		Me.PelleraSingleInstanceResources.Text = resources.GetString("PelleraSingleInstanceResources.Text")
		Me.PelleraSingleInstanceResources.Visible = false
		Me.PelleraSingleInstanceResources.WordWrap = false
		'
		'LauncherResources
		'
		Me.LauncherResources.Location = New System.Drawing.Point(12, 569)
		Me.LauncherResources.Multiline = true
		Me.LauncherResources.Name = "LauncherResources"
		Me.LauncherResources.ReadOnly = true
		Me.LauncherResources.Size = New System.Drawing.Size(256, 114)
		Me.LauncherResources.TabIndex = 117
		Me.LauncherResources.Text = resources.GetString("LauncherResources.Text")
		Me.LauncherResources.Visible = false
		Me.LauncherResources.WordWrap = false
		'
		'RunAsAdmin2
		'
		Me.RunAsAdmin2.Location = New System.Drawing.Point(12, 727)
		Me.RunAsAdmin2.Multiline = true
		Me.RunAsAdmin2.Name = "RunAsAdmin2"
		Me.RunAsAdmin2.ReadOnly = true
		Me.RunAsAdmin2.Size = New System.Drawing.Size(81, 37)
		Me.RunAsAdmin2.TabIndex = 118
		Me.RunAsAdmin2.Text = resources.GetString("RunAsAdmin2.Text")
		Me.RunAsAdmin2.Visible = false
		Me.RunAsAdmin2.WordWrap = false
		'
		'RunAsAdmin3
		'
		Me.RunAsAdmin3.Location = New System.Drawing.Point(12, 770)
		Me.RunAsAdmin3.Multiline = true
		Me.RunAsAdmin3.Name = "RunAsAdmin3"
		Me.RunAsAdmin3.ReadOnly = true
		Me.RunAsAdmin3.Size = New System.Drawing.Size(81, 33)
		Me.RunAsAdmin3.TabIndex = 119
		Me.RunAsAdmin3.Text = resources.GetString("RunAsAdmin3.Text")
		Me.RunAsAdmin3.Visible = false
		Me.RunAsAdmin3.WordWrap = false
		'
		'SingleInstance2
		'
		Me.SingleInstance2.Location = New System.Drawing.Point(99, 727)
		Me.SingleInstance2.Multiline = true
		Me.SingleInstance2.Name = "SingleInstance2"
		Me.SingleInstance2.ReadOnly = true
		Me.SingleInstance2.Size = New System.Drawing.Size(81, 37)
		Me.SingleInstance2.TabIndex = 120
		Me.SingleInstance2.Text = resources.GetString("SingleInstance2.Text")
		Me.SingleInstance2.Visible = false
		Me.SingleInstance2.WordWrap = false
		'
		'SingleInstance3
		'
		Me.SingleInstance3.Location = New System.Drawing.Point(99, 770)
		Me.SingleInstance3.Multiline = true
		Me.SingleInstance3.Name = "SingleInstance3"
		Me.SingleInstance3.ReadOnly = true
		Me.SingleInstance3.Size = New System.Drawing.Size(81, 33)
		Me.SingleInstance3.TabIndex = 121
		Me.SingleInstance3.Text = "End If"
		Me.SingleInstance3.Visible = false
		Me.SingleInstance3.WordWrap = false
		'
		'BackToStart1
		'
		Me.BackToStart1.Location = New System.Drawing.Point(187, 689)
		Me.BackToStart1.Multiline = true
		Me.BackToStart1.Name = "BackToStart1"
		Me.BackToStart1.ReadOnly = true
		Me.BackToStart1.Size = New System.Drawing.Size(81, 55)
		Me.BackToStart1.TabIndex = 122
		Me.BackToStart1.Text = ", 1, True"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"objShell.AppActivate ""Program Manage"""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"objShell.SendK"& _ 
    "eys ""^{ESCAPE}"""
		Me.BackToStart1.Visible = false
		Me.BackToStart1.WordWrap = false
		'
		'RunAsAdmin1
		'
		Me.RunAsAdmin1.Location = New System.Drawing.Point(12, 689)
		Me.RunAsAdmin1.Multiline = true
		Me.RunAsAdmin1.Name = "RunAsAdmin1"
		Me.RunAsAdmin1.ReadOnly = true
		Me.RunAsAdmin1.Size = New System.Drawing.Size(81, 31)
		Me.RunAsAdmin1.TabIndex = 123
		Me.RunAsAdmin1.Text = "sCurPathLauncher = WScript.ScriptFullName"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
		Me.RunAsAdmin1.Visible = false
		Me.RunAsAdmin1.WordWrap = false
		'
		'SingleInstance1
		'
		Me.SingleInstance1.Location = New System.Drawing.Point(99, 689)
		Me.SingleInstance1.Multiline = true
		Me.SingleInstance1.Name = "SingleInstance1"
		Me.SingleInstance1.ReadOnly = true
		Me.SingleInstance1.Size = New System.Drawing.Size(81, 31)
		Me.SingleInstance1.TabIndex = 124
		Me.SingleInstance1.Text = "Set objNet = CreateObject(""WScript.NetWork"") "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Set colProcessList = GetObject(""Wi"& _ 
    "nmgmts:"").ExecQuery (""Select * from Win32_Process"")"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)
		Me.SingleInstance1.Visible = false
		Me.SingleInstance1.WordWrap = false
		'
		'checkBox5
		'
		Me.checkBox5.AutoSize = true
		Me.checkBox5.BackColor = System.Drawing.Color.Transparent
		Me.checkBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.checkBox5.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.checkBox5.Location = New System.Drawing.Point(245, 457)
		Me.checkBox5.Name = "checkBox5"
		Me.checkBox5.Size = New System.Drawing.Size(110, 20)
		Me.checkBox5.TabIndex = 125
		Me.checkBox5.Text = "Hide program"
		Me.checkBox5.UseVisualStyleBackColor = false
		'
		'HideProgram1
		'
		Me.HideProgram1.Location = New System.Drawing.Point(187, 750)
		Me.HideProgram1.Multiline = true
		Me.HideProgram1.Name = "HideProgram1"
		Me.HideProgram1.ReadOnly = true
		Me.HideProgram1.Size = New System.Drawing.Size(81, 53)
		Me.HideProgram1.TabIndex = 126
		Me.HideProgram1.Text = ", 0, False"
		Me.HideProgram1.Visible = false
		Me.HideProgram1.WordWrap = false
		'
		'BottoneSettings
		'
		Me.BottoneSettings.BackColor = System.Drawing.Color.Transparent
		Me.BottoneSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BottoneSettings.Location = New System.Drawing.Point(297, 12)
		Me.BottoneSettings.Name = "BottoneSettings"
		Me.BottoneSettings.Size = New System.Drawing.Size(28, 28)
		Me.BottoneSettings.TabIndex = 127
		Me.BottoneSettings.TabStop = false
		AddHandler Me.BottoneSettings.Click, AddressOf Me.BottoneSettingsClick
		AddHandler Me.BottoneSettings.MouseEnter, AddressOf Me.BottoneSettingsMouseEnter
		AddHandler Me.BottoneSettings.MouseLeave, AddressOf Me.BottoneSettingsMouseLeave
		AddHandler Me.BottoneSettings.MouseHover, AddressOf Me.BottoneSettingsMouseHover
		'
		'AfterLoad
		'
		Me.AfterLoad.Interval = 1
		AddHandler Me.AfterLoad.Tick, AddressOf Me.AfterLoadTick
		'
		'ARM_LauncherRES
		'
		Me.ARM_LauncherRES.Location = New System.Drawing.Point(274, 595)
		Me.ARM_LauncherRES.Multiline = true
		Me.ARM_LauncherRES.Name = "ARM_LauncherRES"
		Me.ARM_LauncherRES.ReadOnly = true
		Me.ARM_LauncherRES.Size = New System.Drawing.Size(256, 20)
		Me.ARM_LauncherRES.TabIndex = 128
		Me.ARM_LauncherRES.Text = resources.GetString("ARM_LauncherRES.Text")
		Me.ARM_LauncherRES.Visible = false
		Me.ARM_LauncherRES.WordWrap = false
		'
		'backgroundWorker1
		'
		AddHandler Me.backgroundWorker1.DoWork, AddressOf Me.BackgroundWorker1DoWork
		AddHandler Me.backgroundWorker1.RunWorkerCompleted, AddressOf Me.BackgroundWorker1RunWorkerCompleted
		'
		'CreateTaskBarApp
		'
		Me.CreateTaskBarApp.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.CreateTaskBarApp.BackgroundImage = CType(resources.GetObject("CreateTaskBarApp.BackgroundImage"),System.Drawing.Image)
		Me.CreateTaskBarApp.FlatAppearance.BorderColor = System.Drawing.Color.Black
		Me.CreateTaskBarApp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.CreateTaskBarApp.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CreateTaskBarApp.ForeColor = System.Drawing.SystemColors.ButtonShadow
		Me.CreateTaskBarApp.Location = New System.Drawing.Point(413, 482)
		Me.CreateTaskBarApp.Name = "CreateTaskBarApp"
		Me.CreateTaskBarApp.Size = New System.Drawing.Size(291, 34)
		Me.CreateTaskBarApp.TabIndex = 129
		Me.CreateTaskBarApp.Text = "Create shortcut on taskbar"
		Me.CreateTaskBarApp.UseVisualStyleBackColor = false
		Me.CreateTaskBarApp.Visible = false
		AddHandler Me.CreateTaskBarApp.Click, AddressOf Me.CreateTaskBarAppClick
		'
		'AutoRefresh
		'
		Me.AutoRefresh.Interval = 1
		AddHandler Me.AutoRefresh.Tick, AddressOf Me.AutoRefreshTick
		'
		'pictureBox19
		'
		Me.pictureBox19.BackColor = System.Drawing.Color.Transparent
		Me.pictureBox19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.pictureBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox19.Location = New System.Drawing.Point(12, 809)
		Me.pictureBox19.Name = "pictureBox19"
		Me.pictureBox19.Size = New System.Drawing.Size(120, 120)
		Me.pictureBox19.TabIndex = 130
		Me.pictureBox19.TabStop = false
		Me.pictureBox19.Visible = false
		'
		'pictureBox20
		'
		Me.pictureBox20.BackColor = System.Drawing.Color.Transparent
		Me.pictureBox20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.pictureBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pictureBox20.Location = New System.Drawing.Point(138, 809)
		Me.pictureBox20.Name = "pictureBox20"
		Me.pictureBox20.Size = New System.Drawing.Size(30, 30)
		Me.pictureBox20.TabIndex = 131
		Me.pictureBox20.TabStop = false
		Me.pictureBox20.Visible = false
		'
		'MainForm
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"),System.Drawing.Image)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(391, 529)
		Me.Controls.Add(Me.label8)
		Me.Controls.Add(Me.pictureBox20)
		Me.Controls.Add(Me.pictureBox19)
		Me.Controls.Add(Me.ARM_LauncherRES)
		Me.Controls.Add(Me.BottoneSettings)
		Me.Controls.Add(Me.HideProgram1)
		Me.Controls.Add(Me.checkBox5)
		Me.Controls.Add(Me.SingleInstance1)
		Me.Controls.Add(Me.RunAsAdmin1)
		Me.Controls.Add(Me.BackToStart1)
		Me.Controls.Add(Me.SingleInstance3)
		Me.Controls.Add(Me.SingleInstance2)
		Me.Controls.Add(Me.RunAsAdmin3)
		Me.Controls.Add(Me.RunAsAdmin2)
		Me.Controls.Add(Me.LauncherResources)
		Me.Controls.Add(Me.PelleraSingleInstanceResources)
		Me.Controls.Add(Me.WinAppDefault)
		Me.Controls.Add(Me.Virgoletta)
		Me.Controls.Add(Me.button5)
		Me.Controls.Add(Me.checkBox4)
		Me.Controls.Add(Me.PreviewButton)
		Me.Controls.Add(Me.textBox12)
		Me.Controls.Add(Me.panel1)
		Me.Controls.Add(Me.WindowsAppListTemp)
		Me.Controls.Add(Me.CreateShortcutWinApp)
		Me.Controls.Add(Me.WindowsAppList)
		Me.Controls.Add(Me.BottoneWinApp)
		Me.Controls.Add(Me.DonateButton)
		Me.Controls.Add(Me.SpecialItemsListTemp)
		Me.Controls.Add(Me.SpecialItemsList)
		Me.Controls.Add(Me.HelpLabel2)
		Me.Controls.Add(Me.BtnElimina)
		Me.Controls.Add(Me.QuickListManager)
		Me.Controls.Add(Me.PelleraMMenu)
		Me.Controls.Add(Me.BConvShort)
		Me.Controls.Add(Me.BEditTile)
		Me.Controls.Add(Me.PelleraCPVariable)
		Me.Controls.Add(Me.label14)
		Me.Controls.Add(Me.pictureBox10)
		Me.Controls.Add(Me.pictureBox11)
		Me.Controls.Add(Me.pictureBox12)
		Me.Controls.Add(Me.pictureBox13)
		Me.Controls.Add(Me.pictureBox14)
		Me.Controls.Add(Me.button4)
		Me.Controls.Add(Me.pictureBox15)
		Me.Controls.Add(Me.pictureBox16)
		Me.Controls.Add(Me.pictureBox17)
		Me.Controls.Add(Me.pictureBox18)
		Me.Controls.Add(Me.label15)
		Me.Controls.Add(Me.label16)
		Me.Controls.Add(Me.label13)
		Me.Controls.Add(Me.SmallTileImageBrowse)
		Me.Controls.Add(Me.TileImageBrowse)
		Me.Controls.Add(Me.BrowsePath)
		Me.Controls.Add(Me.HelpLabel)
		Me.Controls.Add(Me.button8)
		Me.Controls.Add(Me.button7)
		Me.Controls.Add(Me.ShortcutListTemp)
		Me.Controls.Add(Me.TileListTemp)
		Me.Controls.Add(Me.Delimitatore)
		Me.Controls.Add(Me.TileList)
		Me.Controls.Add(Me.BottoneIndietro)
		Me.Controls.Add(Me.checkBox3)
		Me.Controls.Add(Me.BottoneManage)
		Me.Controls.Add(Me.BottoneBackUp)
		Me.Controls.Add(Me.BottoneRefresh)
		Me.Controls.Add(Me.BottoneNuovo)
		Me.Controls.Add(Me.label11)
		Me.Controls.Add(Me.checkBox2)
		Me.Controls.Add(Me.label9)
		Me.Controls.Add(Me.pictureBox9)
		Me.Controls.Add(Me.pictureBox8)
		Me.Controls.Add(Me.pictureBox7)
		Me.Controls.Add(Me.pictureBox6)
		Me.Controls.Add(Me.pictureBox3)
		Me.Controls.Add(Me.button3)
		Me.Controls.Add(Me.checkBox1)
		Me.Controls.Add(Me.pictureBox5)
		Me.Controls.Add(Me.pictureBox4)
		Me.Controls.Add(Me.pictureBox2)
		Me.Controls.Add(Me.pictureBox1)
		Me.Controls.Add(Me.button2)
		Me.Controls.Add(Me.textBox1)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.button1)
		Me.Controls.Add(Me.textBox6)
		Me.Controls.Add(Me.label4)
		Me.Controls.Add(Me.label7)
		Me.Controls.Add(Me.textBox5)
		Me.Controls.Add(Me.textBox4)
		Me.Controls.Add(Me.textBox3)
		Me.Controls.Add(Me.textBox2)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.label5)
		Me.Controls.Add(Me.label6)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.DeleteCheckbox)
		Me.Controls.Add(Me.CreateTaskBarApp)
		Me.Controls.Add(Me.ShortcutList)
		Me.DoubleBuffered = true
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.MinimumSize = New System.Drawing.Size(391, 529)
		Me.Name = "MainForm"
		Me.Opacity = 0
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "ValleDor v0.9.1"
		AddHandler Load, AddressOf Me.MainFormLoad
		CType(Me.pictureBox1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BottoneNuovo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BottoneRefresh,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BottoneBackUp,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BottoneManage,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BottoneIndietro,System.ComponentModel.ISupportInitialize).EndInit
		Me.panel1.ResumeLayout(false)
		Me.panel1.PerformLayout
		CType(Me.BrowsePath,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.TileImageBrowse,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.SmallTileImageBrowse,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox10,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox11,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox12,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox13,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox14,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox15,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox16,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox17,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox18,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BEditTile,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BConvShort,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.QuickListManager,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BtnElimina,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.DonateButton,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BottoneWinApp,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.PreviewButton,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.BottoneSettings,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox19,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.pictureBox20,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
End Class
