Partial Public Class Xplosion
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Xplosion))
        Me.Stenen = New System.Windows.Forms.ImageList(Me.components)
        Me.Velden = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureA1 = New System.Windows.Forms.PictureBox()
        Me.PictureA2 = New System.Windows.Forms.PictureBox()
        Me.PictureA3 = New System.Windows.Forms.PictureBox()
        Me.PictureA4 = New System.Windows.Forms.PictureBox()
        Me.PictureA5 = New System.Windows.Forms.PictureBox()
        Me.PictureA6 = New System.Windows.Forms.PictureBox()
        Me.PictureA7 = New System.Windows.Forms.PictureBox()
        Me.PictureA8 = New System.Windows.Forms.PictureBox()
        Me.PictureB7 = New System.Windows.Forms.PictureBox()
        Me.PictureB6 = New System.Windows.Forms.PictureBox()
        Me.PictureB5 = New System.Windows.Forms.PictureBox()
        Me.PictureB4 = New System.Windows.Forms.PictureBox()
        Me.PictureB3 = New System.Windows.Forms.PictureBox()
        Me.PictureB2 = New System.Windows.Forms.PictureBox()
        Me.PictureB1 = New System.Windows.Forms.PictureBox()
        Me.PictureB8 = New System.Windows.Forms.PictureBox()
        Me.PictureC8 = New System.Windows.Forms.PictureBox()
        Me.PictureC7 = New System.Windows.Forms.PictureBox()
        Me.PictureC6 = New System.Windows.Forms.PictureBox()
        Me.PictureC5 = New System.Windows.Forms.PictureBox()
        Me.PictureC4 = New System.Windows.Forms.PictureBox()
        Me.PictureC3 = New System.Windows.Forms.PictureBox()
        Me.PictureC2 = New System.Windows.Forms.PictureBox()
        Me.PictureC1 = New System.Windows.Forms.PictureBox()
        Me.PictureD7 = New System.Windows.Forms.PictureBox()
        Me.PictureD6 = New System.Windows.Forms.PictureBox()
        Me.PictureD5 = New System.Windows.Forms.PictureBox()
        Me.PictureD4 = New System.Windows.Forms.PictureBox()
        Me.PictureD3 = New System.Windows.Forms.PictureBox()
        Me.PictureD2 = New System.Windows.Forms.PictureBox()
        Me.PictureD1 = New System.Windows.Forms.PictureBox()
        Me.PictureD8 = New System.Windows.Forms.PictureBox()
        Me.PictureH7 = New System.Windows.Forms.PictureBox()
        Me.PictureH6 = New System.Windows.Forms.PictureBox()
        Me.PictureH5 = New System.Windows.Forms.PictureBox()
        Me.PictureH4 = New System.Windows.Forms.PictureBox()
        Me.PictureH3 = New System.Windows.Forms.PictureBox()
        Me.PictureH2 = New System.Windows.Forms.PictureBox()
        Me.PictureH1 = New System.Windows.Forms.PictureBox()
        Me.PictureH8 = New System.Windows.Forms.PictureBox()
        Me.PictureG8 = New System.Windows.Forms.PictureBox()
        Me.PictureG7 = New System.Windows.Forms.PictureBox()
        Me.PictureG6 = New System.Windows.Forms.PictureBox()
        Me.PictureG5 = New System.Windows.Forms.PictureBox()
        Me.PictureG4 = New System.Windows.Forms.PictureBox()
        Me.PictureG3 = New System.Windows.Forms.PictureBox()
        Me.PictureG2 = New System.Windows.Forms.PictureBox()
        Me.PictureG1 = New System.Windows.Forms.PictureBox()
        Me.PictureF7 = New System.Windows.Forms.PictureBox()
        Me.PictureF6 = New System.Windows.Forms.PictureBox()
        Me.PictureF5 = New System.Windows.Forms.PictureBox()
        Me.PictureF4 = New System.Windows.Forms.PictureBox()
        Me.PictureF3 = New System.Windows.Forms.PictureBox()
        Me.PictureF2 = New System.Windows.Forms.PictureBox()
        Me.PictureF1 = New System.Windows.Forms.PictureBox()
        Me.PictureF8 = New System.Windows.Forms.PictureBox()
        Me.PictureE8 = New System.Windows.Forms.PictureBox()
        Me.PictureE7 = New System.Windows.Forms.PictureBox()
        Me.PictureE6 = New System.Windows.Forms.PictureBox()
        Me.PictureE5 = New System.Windows.Forms.PictureBox()
        Me.PictureE4 = New System.Windows.Forms.PictureBox()
        Me.PictureE3 = New System.Windows.Forms.PictureBox()
        Me.PictureE2 = New System.Windows.Forms.PictureBox()
        Me.PictureE1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutExplosionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_status = New System.Windows.Forms.StatusStrip()
        Me.status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.lbl6 = New System.Windows.Forms.Label()
        Me.lbl7 = New System.Windows.Forms.Label()
        Me.lbl8 = New System.Windows.Forms.Label()
        Me.lblA = New System.Windows.Forms.Label()
        Me.lblB = New System.Windows.Forms.Label()
        Me.lblC = New System.Windows.Forms.Label()
        Me.lblD = New System.Windows.Forms.Label()
        Me.lblE = New System.Windows.Forms.Label()
        Me.lblF = New System.Windows.Forms.Label()
        Me.lblG = New System.Windows.Forms.Label()
        Me.lblH = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_undo = New System.Windows.Forms.Button()
        Me.group_last_moves = New System.Windows.Forms.GroupBox()
        Me.txt_black_count = New System.Windows.Forms.TextBox()
        Me.txt_white_count = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_black = New System.Windows.Forms.Label()
        Me.lbl_white = New System.Windows.Forms.Label()
        Me.txt_black = New System.Windows.Forms.TextBox()
        Me.txt_white = New System.Windows.Forms.TextBox()
        Me.group_speed = New System.Windows.Forms.GroupBox()
        Me.focuskader = New System.Windows.Forms.PictureBox()
        Me.rb_immediate = New System.Windows.Forms.RadioButton()
        Me.rb_very_slow = New System.Windows.Forms.RadioButton()
        Me.rb_fast = New System.Windows.Forms.RadioButton()
        Me.rb_slow = New System.Windows.Forms.RadioButton()
        Me.btn_new_game = New System.Windows.Forms.Button()
        Me.group_opponent = New System.Windows.Forms.GroupBox()
        Me.btn_demo = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.group_response = New System.Windows.Forms.GroupBox()
        Me.rb_immediate_response = New System.Windows.Forms.RadioButton()
        Me.rb_noticable_delay = New System.Windows.Forms.RadioButton()
        Me.rb_very_noticable_delay = New System.Windows.Forms.RadioButton()
        Me.rb_mister_random = New System.Windows.Forms.RadioButton()
        Me.rb_mister_cheat = New System.Windows.Forms.RadioButton()
        Me.rb_mister_tactics = New System.Windows.Forms.RadioButton()
        Me.rb_man_to_man = New System.Windows.Forms.RadioButton()
        Me.play_group = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_make_move = New System.Windows.Forms.Button()
        Me.pctCurrKleur = New System.Windows.Forms.PictureBox()
        Me.cmbselectveld = New System.Windows.Forms.ComboBox()
        Me.Tip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.PictureA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureA5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureA6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureA7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureA8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureB7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureB6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureB8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureD7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureD6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureD5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureD4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureD8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureH7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureH6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureH5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureH4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureH3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureH2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureH1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureH8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureG8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureG7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureG6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureG5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureG4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureG3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureG2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureG1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureF7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureF6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureF5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureF4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureF3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureF2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureF1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureF8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureE8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureE7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureE6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureE5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureE4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureE3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureE2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureE1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.lbl_status.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.group_last_moves.SuspendLayout()
        Me.group_speed.SuspendLayout()
        CType(Me.focuskader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.group_opponent.SuspendLayout()
        Me.group_response.SuspendLayout()
        Me.play_group.SuspendLayout()
        CType(Me.pctCurrKleur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Stenen
        '
        Me.Stenen.ImageStream = CType(resources.GetObject("Stenen.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Stenen.TransparentColor = System.Drawing.Color.Black
        Me.Stenen.Images.SetKeyName(0, "white")
        Me.Stenen.Images.SetKeyName(1, "black")
        '
        'Velden
        '
        Me.Velden.ImageStream = CType(resources.GetObject("Velden.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Velden.TransparentColor = System.Drawing.Color.Transparent
        Me.Velden.Images.SetKeyName(0, "vlakwit.jpg")
        Me.Velden.Images.SetKeyName(1, "vlakzwart.jpg")
        '
        'PictureA1
        '
        Me.PictureA1.Image = CType(resources.GetObject("vA1.Image"), System.Drawing.Image)
        Me.PictureA1.Location = New System.Drawing.Point(37, 51)
        Me.PictureA1.Name = "vA1"
        Me.PictureA1.Size = New System.Drawing.Size(75, 75)
        Me.PictureA1.TabIndex = 1
        Me.PictureA1.TabStop = False
        Me.PictureA1.Tag = "A1"
        '
        'PictureA2
        '
        Me.PictureA2.Image = CType(resources.GetObject("vA2.Image"), System.Drawing.Image)
        Me.PictureA2.Location = New System.Drawing.Point(111, 51)
        Me.PictureA2.Name = "vA2"
        Me.PictureA2.Size = New System.Drawing.Size(75, 75)
        Me.PictureA2.TabIndex = 2
        Me.PictureA2.TabStop = False
        Me.PictureA2.Tag = "A2"
        '
        'PictureA3
        '
        Me.PictureA3.Image = CType(resources.GetObject("vA3.Image"), System.Drawing.Image)
        Me.PictureA3.Location = New System.Drawing.Point(186, 51)
        Me.PictureA3.Name = "vA3"
        Me.PictureA3.Size = New System.Drawing.Size(75, 75)
        Me.PictureA3.TabIndex = 3
        Me.PictureA3.TabStop = False
        Me.PictureA3.Tag = "A3"
        '
        'PictureA4
        '
        Me.PictureA4.Image = CType(resources.GetObject("vA4.Image"), System.Drawing.Image)
        Me.PictureA4.Location = New System.Drawing.Point(261, 51)
        Me.PictureA4.Name = "vA4"
        Me.PictureA4.Size = New System.Drawing.Size(75, 75)
        Me.PictureA4.TabIndex = 4
        Me.PictureA4.TabStop = False
        Me.PictureA4.Tag = "A4"
        '
        'PictureA5
        '
        Me.PictureA5.Image = CType(resources.GetObject("vA5.Image"), System.Drawing.Image)
        Me.PictureA5.Location = New System.Drawing.Point(336, 51)
        Me.PictureA5.Name = "vA5"
        Me.PictureA5.Size = New System.Drawing.Size(75, 75)
        Me.PictureA5.TabIndex = 5
        Me.PictureA5.TabStop = False
        Me.PictureA5.Tag = "A5"
        '
        'PictureA6
        '
        Me.PictureA6.Image = CType(resources.GetObject("vA6.Image"), System.Drawing.Image)
        Me.PictureA6.Location = New System.Drawing.Point(410, 51)
        Me.PictureA6.Name = "vA6"
        Me.PictureA6.Size = New System.Drawing.Size(75, 75)
        Me.PictureA6.TabIndex = 6
        Me.PictureA6.TabStop = False
        Me.PictureA6.Tag = "A6"
        '
        'PictureA7
        '
        Me.PictureA7.Image = CType(resources.GetObject("vA7.Image"), System.Drawing.Image)
        Me.PictureA7.Location = New System.Drawing.Point(485, 51)
        Me.PictureA7.Name = "vA7"
        Me.PictureA7.Size = New System.Drawing.Size(75, 75)
        Me.PictureA7.TabIndex = 7
        Me.PictureA7.TabStop = False
        Me.PictureA7.Tag = "A7"
        '
        'PictureA8
        '
        Me.PictureA8.Image = CType(resources.GetObject("vA8.Image"), System.Drawing.Image)
        Me.PictureA8.Location = New System.Drawing.Point(559, 51)
        Me.PictureA8.Name = "vA8"
        Me.PictureA8.Size = New System.Drawing.Size(75, 75)
        Me.PictureA8.TabIndex = 8
        Me.PictureA8.TabStop = False
        Me.PictureA8.Tag = "A8"
        '
        'PictureB7
        '
        Me.PictureB7.Image = CType(resources.GetObject("vB7.Image"), System.Drawing.Image)
        Me.PictureB7.Location = New System.Drawing.Point(485, 125)
        Me.PictureB7.Name = "vB7"
        Me.PictureB7.Size = New System.Drawing.Size(75, 75)
        Me.PictureB7.TabIndex = 16
        Me.PictureB7.TabStop = False
        Me.PictureB7.Tag = "B7"
        '
        'PictureB6
        '
        Me.PictureB6.Image = CType(resources.GetObject("vB6.Image"), System.Drawing.Image)
        Me.PictureB6.Location = New System.Drawing.Point(411, 125)
        Me.PictureB6.Name = "vB6"
        Me.PictureB6.Size = New System.Drawing.Size(75, 75)
        Me.PictureB6.TabIndex = 15
        Me.PictureB6.TabStop = False
        Me.PictureB6.Tag = "B6"
        '
        'PictureB5
        '
        Me.PictureB5.Image = CType(resources.GetObject("vB5.Image"), System.Drawing.Image)
        Me.PictureB5.Location = New System.Drawing.Point(336, 125)
        Me.PictureB5.Name = "vB5"
        Me.PictureB5.Size = New System.Drawing.Size(75, 75)
        Me.PictureB5.TabIndex = 14
        Me.PictureB5.TabStop = False
        Me.PictureB5.Tag = "B5"
        '
        'PictureB4
        '
        Me.PictureB4.Image = CType(resources.GetObject("vB4.Image"), System.Drawing.Image)
        Me.PictureB4.Location = New System.Drawing.Point(262, 125)
        Me.PictureB4.Name = "vB4"
        Me.PictureB4.Size = New System.Drawing.Size(75, 75)
        Me.PictureB4.TabIndex = 13
        Me.PictureB4.TabStop = False
        Me.PictureB4.Tag = "B4"
        '
        'PictureB3
        '
        Me.PictureB3.Image = CType(resources.GetObject("vB3.Image"), System.Drawing.Image)
        Me.PictureB3.Location = New System.Drawing.Point(187, 125)
        Me.PictureB3.Name = "vB3"
        Me.PictureB3.Size = New System.Drawing.Size(75, 75)
        Me.PictureB3.TabIndex = 12
        Me.PictureB3.TabStop = False
        Me.PictureB3.Tag = "B3"
        '
        'PictureB2
        '
        Me.PictureB2.Image = CType(resources.GetObject("vB2.Image"), System.Drawing.Image)
        Me.PictureB2.Location = New System.Drawing.Point(112, 125)
        Me.PictureB2.Name = "vB2"
        Me.PictureB2.Size = New System.Drawing.Size(75, 75)
        Me.PictureB2.TabIndex = 11
        Me.PictureB2.TabStop = False
        Me.PictureB2.Tag = "B2"
        '
        'PictureB1
        '
        Me.PictureB1.Image = CType(resources.GetObject("vB1.Image"), System.Drawing.Image)
        Me.PictureB1.Location = New System.Drawing.Point(37, 125)
        Me.PictureB1.Name = "vB1"
        Me.PictureB1.Size = New System.Drawing.Size(76, 75)
        Me.PictureB1.TabIndex = 10
        Me.PictureB1.TabStop = False
        Me.PictureB1.Tag = "B1"
        '
        'PictureB8
        '
        Me.PictureB8.Image = CType(resources.GetObject("vB8.Image"), System.Drawing.Image)
        Me.PictureB8.Location = New System.Drawing.Point(559, 125)
        Me.PictureB8.Name = "vB8"
        Me.PictureB8.Size = New System.Drawing.Size(75, 75)
        Me.PictureB8.TabIndex = 9
        Me.PictureB8.TabStop = False
        Me.PictureB8.Tag = "B8"
        '
        'PictureC8
        '
        Me.PictureC8.Image = CType(resources.GetObject("vC8.Image"), System.Drawing.Image)
        Me.PictureC8.Location = New System.Drawing.Point(559, 200)
        Me.PictureC8.Name = "vC8"
        Me.PictureC8.Size = New System.Drawing.Size(75, 75)
        Me.PictureC8.TabIndex = 24
        Me.PictureC8.TabStop = False
        Me.PictureC8.Tag = "C8"
        '
        'PictureC7
        '
        Me.PictureC7.Image = CType(resources.GetObject("vC7.Image"), System.Drawing.Image)
        Me.PictureC7.Location = New System.Drawing.Point(485, 200)
        Me.PictureC7.Name = "vC7"
        Me.PictureC7.Size = New System.Drawing.Size(75, 75)
        Me.PictureC7.TabIndex = 23
        Me.PictureC7.TabStop = False
        Me.PictureC7.Tag = "C7"
        '
        'PictureC6
        '
        Me.PictureC6.Image = CType(resources.GetObject("vC6.Image"), System.Drawing.Image)
        Me.PictureC6.Location = New System.Drawing.Point(410, 200)
        Me.PictureC6.Name = "vC6"
        Me.PictureC6.Size = New System.Drawing.Size(75, 75)
        Me.PictureC6.TabIndex = 22
        Me.PictureC6.TabStop = False
        Me.PictureC6.Tag = "C6"
        '
        'PictureC5
        '
        Me.PictureC5.Image = CType(resources.GetObject("vC5.Image"), System.Drawing.Image)
        Me.PictureC5.Location = New System.Drawing.Point(336, 200)
        Me.PictureC5.Name = "vC5"
        Me.PictureC5.Size = New System.Drawing.Size(75, 75)
        Me.PictureC5.TabIndex = 21
        Me.PictureC5.TabStop = False
        Me.PictureC5.Tag = "C5"
        '
        'PictureC4
        '
        Me.PictureC4.Image = CType(resources.GetObject("vC4.Image"), System.Drawing.Image)
        Me.PictureC4.Location = New System.Drawing.Point(261, 200)
        Me.PictureC4.Name = "vC4"
        Me.PictureC4.Size = New System.Drawing.Size(75, 75)
        Me.PictureC4.TabIndex = 20
        Me.PictureC4.TabStop = False
        Me.PictureC4.Tag = "C4"
        '
        'PictureC3
        '
        Me.PictureC3.Image = CType(resources.GetObject("vC3.Image"), System.Drawing.Image)
        Me.PictureC3.Location = New System.Drawing.Point(186, 200)
        Me.PictureC3.Name = "vC3"
        Me.PictureC3.Size = New System.Drawing.Size(75, 75)
        Me.PictureC3.TabIndex = 19
        Me.PictureC3.TabStop = False
        Me.PictureC3.Tag = "C3"
        '
        'PictureC2
        '
        Me.PictureC2.Image = CType(resources.GetObject("vC2.Image"), System.Drawing.Image)
        Me.PictureC2.Location = New System.Drawing.Point(111, 200)
        Me.PictureC2.Name = "vC2"
        Me.PictureC2.Size = New System.Drawing.Size(75, 75)
        Me.PictureC2.TabIndex = 18
        Me.PictureC2.TabStop = False
        Me.PictureC2.Tag = "C2"
        '
        'PictureC1
        '
        Me.PictureC1.Image = CType(resources.GetObject("vC1.Image"), System.Drawing.Image)
        Me.PictureC1.Location = New System.Drawing.Point(37, 200)
        Me.PictureC1.Name = "vC1"
        Me.PictureC1.Size = New System.Drawing.Size(75, 75)
        Me.PictureC1.TabIndex = 17
        Me.PictureC1.TabStop = False
        Me.PictureC1.Tag = "C1"
        '
        'PictureD7
        '
        Me.PictureD7.Image = CType(resources.GetObject("vD7.Image"), System.Drawing.Image)
        Me.PictureD7.Location = New System.Drawing.Point(484, 275)
        Me.PictureD7.Name = "vD7"
        Me.PictureD7.Size = New System.Drawing.Size(75, 75)
        Me.PictureD7.TabIndex = 32
        Me.PictureD7.TabStop = False
        Me.PictureD7.Tag = "D7"
        '
        'PictureD6
        '
        Me.PictureD6.Image = CType(resources.GetObject("vD6.Image"), System.Drawing.Image)
        Me.PictureD6.Location = New System.Drawing.Point(410, 275)
        Me.PictureD6.Name = "vD6"
        Me.PictureD6.Size = New System.Drawing.Size(75, 75)
        Me.PictureD6.TabIndex = 31
        Me.PictureD6.TabStop = False
        Me.PictureD6.Tag = "D6"
        '
        'PictureD5
        '
        Me.PictureD5.Image = CType(resources.GetObject("vD5.Image"), System.Drawing.Image)
        Me.PictureD5.Location = New System.Drawing.Point(335, 275)
        Me.PictureD5.Name = "vD5"
        Me.PictureD5.Size = New System.Drawing.Size(75, 75)
        Me.PictureD5.TabIndex = 30
        Me.PictureD5.TabStop = False
        Me.PictureD5.Tag = "D5"
        '
        'PictureD4
        '
        Me.PictureD4.Image = CType(resources.GetObject("vD4.Image"), System.Drawing.Image)
        Me.PictureD4.Location = New System.Drawing.Point(261, 275)
        Me.PictureD4.Name = "vD4"
        Me.PictureD4.Size = New System.Drawing.Size(75, 75)
        Me.PictureD4.TabIndex = 29
        Me.PictureD4.TabStop = False
        Me.PictureD4.Tag = "D4"
        '
        'PictureD3
        '
        Me.PictureD3.Image = CType(resources.GetObject("vD3.Image"), System.Drawing.Image)
        Me.PictureD3.Location = New System.Drawing.Point(186, 275)
        Me.PictureD3.Name = "vD3"
        Me.PictureD3.Size = New System.Drawing.Size(75, 75)
        Me.PictureD3.TabIndex = 28
        Me.PictureD3.TabStop = False
        Me.PictureD3.Tag = "D3"
        '
        'PictureD2
        '
        Me.PictureD2.Image = CType(resources.GetObject("vD2.Image"), System.Drawing.Image)
        Me.PictureD2.Location = New System.Drawing.Point(111, 275)
        Me.PictureD2.Name = "vD2"
        Me.PictureD2.Size = New System.Drawing.Size(75, 75)
        Me.PictureD2.TabIndex = 27
        Me.PictureD2.TabStop = False
        Me.PictureD2.Tag = "D2"
        '
        'PictureD1
        '
        Me.PictureD1.Image = CType(resources.GetObject("vD1.Image"), System.Drawing.Image)
        Me.PictureD1.Location = New System.Drawing.Point(36, 275)
        Me.PictureD1.Name = "vD1"
        Me.PictureD1.Size = New System.Drawing.Size(76, 75)
        Me.PictureD1.TabIndex = 26
        Me.PictureD1.TabStop = False
        Me.PictureD1.Tag = "D1"
        '
        'PictureD8
        '
        Me.PictureD8.Image = CType(resources.GetObject("vD8.Image"), System.Drawing.Image)
        Me.PictureD8.Location = New System.Drawing.Point(558, 275)
        Me.PictureD8.Name = "vD8"
        Me.PictureD8.Size = New System.Drawing.Size(75, 75)
        Me.PictureD8.TabIndex = 25
        Me.PictureD8.TabStop = False
        Me.PictureD8.Tag = "D8"
        '
        'PictureH7
        '
        Me.PictureH7.Image = CType(resources.GetObject("vH7.Image"), System.Drawing.Image)
        Me.PictureH7.Location = New System.Drawing.Point(484, 574)
        Me.PictureH7.Name = "vH7"
        Me.PictureH7.Size = New System.Drawing.Size(75, 75)
        Me.PictureH7.TabIndex = 64
        Me.PictureH7.TabStop = False
        Me.PictureH7.Tag = "H7"
        '
        'PictureH6
        '
        Me.PictureH6.Image = CType(resources.GetObject("vH6.Image"), System.Drawing.Image)
        Me.PictureH6.Location = New System.Drawing.Point(410, 574)
        Me.PictureH6.Name = "vH6"
        Me.PictureH6.Size = New System.Drawing.Size(75, 75)
        Me.PictureH6.TabIndex = 63
        Me.PictureH6.TabStop = False
        Me.PictureH6.Tag = "H6"
        '
        'PictureH5
        '
        Me.PictureH5.Image = CType(resources.GetObject("vH5.Image"), System.Drawing.Image)
        Me.PictureH5.Location = New System.Drawing.Point(335, 574)
        Me.PictureH5.Name = "vH5"
        Me.PictureH5.Size = New System.Drawing.Size(75, 75)
        Me.PictureH5.TabIndex = 62
        Me.PictureH5.TabStop = False
        Me.PictureH5.Tag = "H5"
        '
        'PictureH4
        '
        Me.PictureH4.Image = CType(resources.GetObject("vH4.Image"), System.Drawing.Image)
        Me.PictureH4.Location = New System.Drawing.Point(261, 574)
        Me.PictureH4.Name = "vH4"
        Me.PictureH4.Size = New System.Drawing.Size(75, 75)
        Me.PictureH4.TabIndex = 61
        Me.PictureH4.TabStop = False
        Me.PictureH4.Tag = "H4"
        '
        'PictureH3
        '
        Me.PictureH3.Image = CType(resources.GetObject("vH3.Image"), System.Drawing.Image)
        Me.PictureH3.Location = New System.Drawing.Point(186, 574)
        Me.PictureH3.Name = "vH3"
        Me.PictureH3.Size = New System.Drawing.Size(75, 75)
        Me.PictureH3.TabIndex = 60
        Me.PictureH3.TabStop = False
        Me.PictureH3.Tag = "H3"
        '
        'PictureH2
        '
        Me.PictureH2.Image = CType(resources.GetObject("vH2.Image"), System.Drawing.Image)
        Me.PictureH2.Location = New System.Drawing.Point(111, 574)
        Me.PictureH2.Name = "vH2"
        Me.PictureH2.Size = New System.Drawing.Size(75, 75)
        Me.PictureH2.TabIndex = 59
        Me.PictureH2.TabStop = False
        Me.PictureH2.Tag = "H2"
        '
        'PictureH1
        '
        Me.PictureH1.Image = CType(resources.GetObject("vH1.Image"), System.Drawing.Image)
        Me.PictureH1.Location = New System.Drawing.Point(36, 574)
        Me.PictureH1.Name = "vH1"
        Me.PictureH1.Size = New System.Drawing.Size(76, 75)
        Me.PictureH1.TabIndex = 58
        Me.PictureH1.TabStop = False
        Me.PictureH1.Tag = "H1"
        '
        'PictureH8
        '
        Me.PictureH8.Image = CType(resources.GetObject("vH8.Image"), System.Drawing.Image)
        Me.PictureH8.Location = New System.Drawing.Point(558, 574)
        Me.PictureH8.Name = "vH8"
        Me.PictureH8.Size = New System.Drawing.Size(75, 75)
        Me.PictureH8.TabIndex = 57
        Me.PictureH8.TabStop = False
        Me.PictureH8.Tag = "H8"
        '
        'PictureG8
        '
        Me.PictureG8.Image = CType(resources.GetObject("vG8.Image"), System.Drawing.Image)
        Me.PictureG8.Location = New System.Drawing.Point(559, 499)
        Me.PictureG8.Name = "vG8"
        Me.PictureG8.Size = New System.Drawing.Size(75, 75)
        Me.PictureG8.TabIndex = 56
        Me.PictureG8.TabStop = False
        Me.PictureG8.Tag = "G8"
        '
        'PictureG7
        '
        Me.PictureG7.Image = CType(resources.GetObject("vG7.Image"), System.Drawing.Image)
        Me.PictureG7.Location = New System.Drawing.Point(485, 499)
        Me.PictureG7.Name = "vG7"
        Me.PictureG7.Size = New System.Drawing.Size(75, 75)
        Me.PictureG7.TabIndex = 55
        Me.PictureG7.TabStop = False
        Me.PictureG7.Tag = "G7"
        '
        'PictureG6
        '
        Me.PictureG6.Image = CType(resources.GetObject("vG6.Image"), System.Drawing.Image)
        Me.PictureG6.Location = New System.Drawing.Point(410, 499)
        Me.PictureG6.Name = "vG6"
        Me.PictureG6.Size = New System.Drawing.Size(75, 75)
        Me.PictureG6.TabIndex = 54
        Me.PictureG6.TabStop = False
        Me.PictureG6.Tag = "G6"
        '
        'PictureG5
        '
        Me.PictureG5.Image = CType(resources.GetObject("vG5.Image"), System.Drawing.Image)
        Me.PictureG5.Location = New System.Drawing.Point(336, 499)
        Me.PictureG5.Name = "vG5"
        Me.PictureG5.Size = New System.Drawing.Size(75, 75)
        Me.PictureG5.TabIndex = 53
        Me.PictureG5.TabStop = False
        Me.PictureG5.Tag = "G5"
        '
        'PictureG4
        '
        Me.PictureG4.Image = CType(resources.GetObject("vG4.Image"), System.Drawing.Image)
        Me.PictureG4.Location = New System.Drawing.Point(261, 499)
        Me.PictureG4.Name = "vG4"
        Me.PictureG4.Size = New System.Drawing.Size(75, 75)
        Me.PictureG4.TabIndex = 52
        Me.PictureG4.TabStop = False
        Me.PictureG4.Tag = "G4"
        '
        'PictureG3
        '
        Me.PictureG3.Image = CType(resources.GetObject("vG3.Image"), System.Drawing.Image)
        Me.PictureG3.Location = New System.Drawing.Point(186, 499)
        Me.PictureG3.Name = "vG3"
        Me.PictureG3.Size = New System.Drawing.Size(75, 75)
        Me.PictureG3.TabIndex = 51
        Me.PictureG3.TabStop = False
        Me.PictureG3.Tag = "G3"
        '
        'PictureG2
        '
        Me.PictureG2.Image = CType(resources.GetObject("vG2.Image"), System.Drawing.Image)
        Me.PictureG2.Location = New System.Drawing.Point(111, 499)
        Me.PictureG2.Name = "vG2"
        Me.PictureG2.Size = New System.Drawing.Size(75, 75)
        Me.PictureG2.TabIndex = 50
        Me.PictureG2.TabStop = False
        Me.PictureG2.Tag = "G2"
        '
        'PictureG1
        '
        Me.PictureG1.Image = CType(resources.GetObject("vG1.Image"), System.Drawing.Image)
        Me.PictureG1.Location = New System.Drawing.Point(37, 499)
        Me.PictureG1.Name = "vG1"
        Me.PictureG1.Size = New System.Drawing.Size(75, 75)
        Me.PictureG1.TabIndex = 49
        Me.PictureG1.TabStop = False
        Me.PictureG1.Tag = "G1"
        '
        'PictureF7
        '
        Me.PictureF7.Image = CType(resources.GetObject("vF7.Image"), System.Drawing.Image)
        Me.PictureF7.Location = New System.Drawing.Point(485, 424)
        Me.PictureF7.Name = "vF7"
        Me.PictureF7.Size = New System.Drawing.Size(75, 75)
        Me.PictureF7.TabIndex = 48
        Me.PictureF7.TabStop = False
        Me.PictureF7.Tag = "F7"
        '
        'PictureF6
        '
        Me.PictureF6.Image = CType(resources.GetObject("vF6.Image"), System.Drawing.Image)
        Me.PictureF6.Location = New System.Drawing.Point(411, 424)
        Me.PictureF6.Name = "vF6"
        Me.PictureF6.Size = New System.Drawing.Size(75, 75)
        Me.PictureF6.TabIndex = 47
        Me.PictureF6.TabStop = False
        Me.PictureF6.Tag = "F6"
        '
        'PictureF5
        '
        Me.PictureF5.Image = CType(resources.GetObject("vF5.Image"), System.Drawing.Image)
        Me.PictureF5.Location = New System.Drawing.Point(336, 424)
        Me.PictureF5.Name = "vF5"
        Me.PictureF5.Size = New System.Drawing.Size(75, 75)
        Me.PictureF5.TabIndex = 46
        Me.PictureF5.TabStop = False
        Me.PictureF5.Tag = "F5"
        '
        'PictureF4
        '
        Me.PictureF4.Image = CType(resources.GetObject("vF4.Image"), System.Drawing.Image)
        Me.PictureF4.Location = New System.Drawing.Point(262, 424)
        Me.PictureF4.Name = "vF4"
        Me.PictureF4.Size = New System.Drawing.Size(75, 75)
        Me.PictureF4.TabIndex = 45
        Me.PictureF4.TabStop = False
        Me.PictureF4.Tag = "F4"
        '
        'PictureF3
        '
        Me.PictureF3.Image = CType(resources.GetObject("vF3.Image"), System.Drawing.Image)
        Me.PictureF3.Location = New System.Drawing.Point(187, 424)
        Me.PictureF3.Name = "vF3"
        Me.PictureF3.Size = New System.Drawing.Size(75, 75)
        Me.PictureF3.TabIndex = 44
        Me.PictureF3.TabStop = False
        Me.PictureF3.Tag = "F3"
        '
        'PictureF2
        '
        Me.PictureF2.Image = CType(resources.GetObject("vF2.Image"), System.Drawing.Image)
        Me.PictureF2.Location = New System.Drawing.Point(112, 424)
        Me.PictureF2.Name = "vF2"
        Me.PictureF2.Size = New System.Drawing.Size(75, 75)
        Me.PictureF2.TabIndex = 43
        Me.PictureF2.TabStop = False
        Me.PictureF2.Tag = "F2"
        '
        'PictureF1
        '
        Me.PictureF1.Image = CType(resources.GetObject("vF1.Image"), System.Drawing.Image)
        Me.PictureF1.Location = New System.Drawing.Point(37, 424)
        Me.PictureF1.Name = "vF1"
        Me.PictureF1.Size = New System.Drawing.Size(76, 75)
        Me.PictureF1.TabIndex = 42
        Me.PictureF1.TabStop = False
        Me.PictureF1.Tag = "F1"
        '
        'PictureF8
        '
        Me.PictureF8.Image = CType(resources.GetObject("vF8.Image"), System.Drawing.Image)
        Me.PictureF8.Location = New System.Drawing.Point(559, 424)
        Me.PictureF8.Name = "vF8"
        Me.PictureF8.Size = New System.Drawing.Size(75, 75)
        Me.PictureF8.TabIndex = 41
        Me.PictureF8.TabStop = False
        Me.PictureF8.Tag = "F8"
        '
        'PictureE8
        '
        Me.PictureE8.Image = CType(resources.GetObject("vE8.Image"), System.Drawing.Image)
        Me.PictureE8.Location = New System.Drawing.Point(559, 350)
        Me.PictureE8.Name = "vE8"
        Me.PictureE8.Size = New System.Drawing.Size(75, 75)
        Me.PictureE8.TabIndex = 40
        Me.PictureE8.TabStop = False
        Me.PictureE8.Tag = "E8"
        '
        'PictureE7
        '
        Me.PictureE7.Image = CType(resources.GetObject("vE7.Image"), System.Drawing.Image)
        Me.PictureE7.Location = New System.Drawing.Point(485, 350)
        Me.PictureE7.Name = "vE7"
        Me.PictureE7.Size = New System.Drawing.Size(75, 75)
        Me.PictureE7.TabIndex = 39
        Me.PictureE7.TabStop = False
        Me.PictureE7.Tag = "E7"
        '
        'PictureE6
        '
        Me.PictureE6.Image = CType(resources.GetObject("vE6.Image"), System.Drawing.Image)
        Me.PictureE6.Location = New System.Drawing.Point(410, 350)
        Me.PictureE6.Name = "vE6"
        Me.PictureE6.Size = New System.Drawing.Size(75, 75)
        Me.PictureE6.TabIndex = 38
        Me.PictureE6.TabStop = False
        Me.PictureE6.Tag = "E6"
        '
        'PictureE5
        '
        Me.PictureE5.Image = CType(resources.GetObject("vE5.Image"), System.Drawing.Image)
        Me.PictureE5.Location = New System.Drawing.Point(336, 350)
        Me.PictureE5.Name = "vE5"
        Me.PictureE5.Size = New System.Drawing.Size(75, 75)
        Me.PictureE5.TabIndex = 37
        Me.PictureE5.TabStop = False
        Me.PictureE5.Tag = "E5"
        '
        'PictureE4
        '
        Me.PictureE4.Image = CType(resources.GetObject("vE4.Image"), System.Drawing.Image)
        Me.PictureE4.Location = New System.Drawing.Point(261, 350)
        Me.PictureE4.Name = "vE4"
        Me.PictureE4.Size = New System.Drawing.Size(75, 75)
        Me.PictureE4.TabIndex = 36
        Me.PictureE4.TabStop = False
        Me.PictureE4.Tag = "E4"
        '
        'PictureE3
        '
        Me.PictureE3.Image = CType(resources.GetObject("vE3.Image"), System.Drawing.Image)
        Me.PictureE3.Location = New System.Drawing.Point(186, 350)
        Me.PictureE3.Name = "vE3"
        Me.PictureE3.Size = New System.Drawing.Size(75, 75)
        Me.PictureE3.TabIndex = 35
        Me.PictureE3.TabStop = False
        Me.PictureE3.Tag = "E3"
        '
        'PictureE2
        '
        Me.PictureE2.Image = CType(resources.GetObject("vE2.Image"), System.Drawing.Image)
        Me.PictureE2.Location = New System.Drawing.Point(111, 350)
        Me.PictureE2.Name = "vE2"
        Me.PictureE2.Size = New System.Drawing.Size(75, 75)
        Me.PictureE2.TabIndex = 34
        Me.PictureE2.TabStop = False
        Me.PictureE2.Tag = "E2"
        '
        'PictureE1
        '
        Me.PictureE1.Image = CType(resources.GetObject("vE1.Image"), System.Drawing.Image)
        Me.PictureE1.Location = New System.Drawing.Point(37, 350)
        Me.PictureE1.Name = "vE1"
        Me.PictureE1.Size = New System.Drawing.Size(75, 75)
        Me.PictureE1.TabIndex = 33
        Me.PictureE1.TabStop = False
        Me.PictureE1.Tag = "E1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(948, 24)
        Me.MenuStrip1.TabIndex = 65
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem1})
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.ExitToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(93, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewHelpToolStripMenuItem, Me.ToolStripMenuItem1, Me.AboutExplosionToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ViewHelpToolStripMenuItem
        '
        Me.ViewHelpToolStripMenuItem.Name = "ViewHelpToolStripMenuItem"
        Me.ViewHelpToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ViewHelpToolStripMenuItem.Text = "View Help                Ctrl + F1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(217, 6)
        '
        'AboutExplosionToolStripMenuItem
        '
        Me.AboutExplosionToolStripMenuItem.Name = "AboutExplosionToolStripMenuItem"
        Me.AboutExplosionToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AboutExplosionToolStripMenuItem.Text = "About Explosion!"
        '
        'lbl_status
        '
        Me.lbl_status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.status})
        Me.lbl_status.Location = New System.Drawing.Point(0, 651)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(948, 22)
        Me.lbl_status.TabIndex = 66
        Me.lbl_status.Text = "New Game"
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(0, 17)
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(65, 28)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(18, 20)
        Me.lbl1.TabIndex = 67
        Me.lbl1.Text = "1"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(137, 28)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(18, 20)
        Me.lbl2.TabIndex = 68
        Me.lbl2.Text = "2"
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(214, 28)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(18, 20)
        Me.lbl3.TabIndex = 69
        Me.lbl3.Text = "3"
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.Location = New System.Drawing.Point(289, 28)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(18, 20)
        Me.lbl4.TabIndex = 70
        Me.lbl4.Text = "4"
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5.Location = New System.Drawing.Point(365, 28)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(18, 20)
        Me.lbl5.TabIndex = 71
        Me.lbl5.Text = "5"
        '
        'lbl6
        '
        Me.lbl6.AutoSize = True
        Me.lbl6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl6.Location = New System.Drawing.Point(438, 28)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(18, 20)
        Me.lbl6.TabIndex = 72
        Me.lbl6.Text = "6"
        '
        'lbl7
        '
        Me.lbl7.AutoSize = True
        Me.lbl7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl7.Location = New System.Drawing.Point(512, 28)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Size = New System.Drawing.Size(18, 20)
        Me.lbl7.TabIndex = 73
        Me.lbl7.Text = "7"
        '
        'lbl8
        '
        Me.lbl8.AutoSize = True
        Me.lbl8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl8.Location = New System.Drawing.Point(586, 28)
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Size = New System.Drawing.Size(18, 20)
        Me.lbl8.TabIndex = 74
        Me.lbl8.Text = "8"
        '
        'lblA
        '
        Me.lblA.AutoSize = True
        Me.lblA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA.Location = New System.Drawing.Point(12, 76)
        Me.lblA.Name = "lblA"
        Me.lblA.Size = New System.Drawing.Size(20, 20)
        Me.lblA.TabIndex = 75
        Me.lblA.Text = "A"
        '
        'lblB
        '
        Me.lblB.AutoSize = True
        Me.lblB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB.Location = New System.Drawing.Point(12, 146)
        Me.lblB.Name = "lblB"
        Me.lblB.Size = New System.Drawing.Size(20, 20)
        Me.lblB.TabIndex = 76
        Me.lblB.Text = "B"
        '
        'lblC
        '
        Me.lblC.AutoSize = True
        Me.lblC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC.Location = New System.Drawing.Point(12, 224)
        Me.lblC.Name = "lblC"
        Me.lblC.Size = New System.Drawing.Size(20, 20)
        Me.lblC.TabIndex = 77
        Me.lblC.Text = "C"
        '
        'lblD
        '
        Me.lblD.AutoSize = True
        Me.lblD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD.Location = New System.Drawing.Point(12, 300)
        Me.lblD.Name = "lblD"
        Me.lblD.Size = New System.Drawing.Size(21, 20)
        Me.lblD.TabIndex = 78
        Me.lblD.Text = "D"
        '
        'lblE
        '
        Me.lblE.AutoSize = True
        Me.lblE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE.Location = New System.Drawing.Point(12, 372)
        Me.lblE.Name = "lblE"
        Me.lblE.Size = New System.Drawing.Size(20, 20)
        Me.lblE.TabIndex = 79
        Me.lblE.Text = "E"
        '
        'lblF
        '
        Me.lblF.AutoSize = True
        Me.lblF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF.Location = New System.Drawing.Point(12, 446)
        Me.lblF.Name = "lblF"
        Me.lblF.Size = New System.Drawing.Size(19, 20)
        Me.lblF.TabIndex = 80
        Me.lblF.Text = "F"
        '
        'lblG
        '
        Me.lblG.AutoSize = True
        Me.lblG.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG.Location = New System.Drawing.Point(13, 521)
        Me.lblG.Name = "lblG"
        Me.lblG.Size = New System.Drawing.Size(22, 20)
        Me.lblG.TabIndex = 81
        Me.lblG.Text = "G"
        '
        'lblH
        '
        Me.lblH.AutoSize = True
        Me.lblH.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH.Location = New System.Drawing.Point(13, 597)
        Me.lblH.Name = "lblH"
        Me.lblH.Size = New System.Drawing.Size(21, 20)
        Me.lblH.TabIndex = 82
        Me.lblH.Text = "H"
        '
        'Panel1
        '
        Me.Panel1.AllowDrop = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btn_undo)
        Me.Panel1.Controls.Add(Me.group_last_moves)
        Me.Panel1.Controls.Add(Me.group_speed)
        Me.Panel1.Controls.Add(Me.btn_new_game)
        Me.Panel1.Controls.Add(Me.group_opponent)
        Me.Panel1.Controls.Add(Me.play_group)
        Me.Panel1.Location = New System.Drawing.Point(652, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(284, 596)
        Me.Panel1.TabIndex = 83
        '
        'btn_undo
        '
        Me.btn_undo.Image = CType(resources.GetObject("btn_undo.Image"), System.Drawing.Image)
        Me.btn_undo.Location = New System.Drawing.Point(234, 7)
        Me.btn_undo.Name = "btn_undo"
        Me.btn_undo.Size = New System.Drawing.Size(37, 30)
        Me.btn_undo.TabIndex = 4
        Me.Tip.SetToolTip(Me.btn_undo, "Rollback Moves and Restore previous position")
        Me.btn_undo.UseVisualStyleBackColor = True
        '
        'group_last_moves
        '
        Me.group_last_moves.Controls.Add(Me.txt_black_count)
        Me.group_last_moves.Controls.Add(Me.txt_white_count)
        Me.group_last_moves.Controls.Add(Me.Label3)
        Me.group_last_moves.Controls.Add(Me.lbl_black)
        Me.group_last_moves.Controls.Add(Me.lbl_white)
        Me.group_last_moves.Controls.Add(Me.txt_black)
        Me.group_last_moves.Controls.Add(Me.txt_white)
        Me.group_last_moves.Location = New System.Drawing.Point(10, 230)
        Me.group_last_moves.Name = "group_last_moves"
        Me.group_last_moves.Size = New System.Drawing.Size(267, 69)
        Me.group_last_moves.TabIndex = 6
        Me.group_last_moves.TabStop = False
        Me.group_last_moves.Text = "Last Moves:"
        '
        'txt_black_count
        '
        Me.txt_black_count.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txt_black_count.Location = New System.Drawing.Point(192, 42)
        Me.txt_black_count.MaxLength = 2
        Me.txt_black_count.Name = "txt_black_count"
        Me.txt_black_count.ReadOnly = True
        Me.txt_black_count.Size = New System.Drawing.Size(49, 20)
        Me.txt_black_count.TabIndex = 6
        '
        'txt_white_count
        '
        Me.txt_white_count.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txt_white_count.Location = New System.Drawing.Point(192, 17)
        Me.txt_white_count.MaxLength = 2
        Me.txt_white_count.Name = "txt_white_count"
        Me.txt_white_count.ReadOnly = True
        Me.txt_white_count.Size = New System.Drawing.Size(49, 20)
        Me.txt_white_count.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(167, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Total Moves:"
        '
        'lbl_black
        '
        Me.lbl_black.AutoSize = True
        Me.lbl_black.Location = New System.Drawing.Point(51, 45)
        Me.lbl_black.Name = "lbl_black"
        Me.lbl_black.Size = New System.Drawing.Size(34, 13)
        Me.lbl_black.TabIndex = 3
        Me.lbl_black.Text = "Black"
        '
        'lbl_white
        '
        Me.lbl_white.AutoSize = True
        Me.lbl_white.Location = New System.Drawing.Point(51, 20)
        Me.lbl_white.Name = "lbl_white"
        Me.lbl_white.Size = New System.Drawing.Size(35, 13)
        Me.lbl_white.TabIndex = 2
        Me.lbl_white.Text = "White"
        '
        'txt_black
        '
        Me.txt_black.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txt_black.Location = New System.Drawing.Point(94, 42)
        Me.txt_black.MaxLength = 2
        Me.txt_black.Name = "txt_black"
        Me.txt_black.ReadOnly = True
        Me.txt_black.Size = New System.Drawing.Size(49, 20)
        Me.txt_black.TabIndex = 1
        '
        'txt_white
        '
        Me.txt_white.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txt_white.Location = New System.Drawing.Point(94, 17)
        Me.txt_white.MaxLength = 2
        Me.txt_white.Name = "txt_white"
        Me.txt_white.ReadOnly = True
        Me.txt_white.Size = New System.Drawing.Size(49, 20)
        Me.txt_white.TabIndex = 0
        '
        'group_speed
        '
        Me.group_speed.Controls.Add(Me.focuskader)
        Me.group_speed.Controls.Add(Me.rb_immediate)
        Me.group_speed.Controls.Add(Me.rb_very_slow)
        Me.group_speed.Controls.Add(Me.rb_fast)
        Me.group_speed.Controls.Add(Me.rb_slow)
        Me.group_speed.Location = New System.Drawing.Point(10, 320)
        Me.group_speed.Name = "group_speed"
        Me.group_speed.Size = New System.Drawing.Size(267, 124)
        Me.group_speed.TabIndex = 5
        Me.group_speed.TabStop = False
        Me.group_speed.Text = "Xplosion delay:"
        '
        'focuskader
        '
        Me.focuskader.Image = CType(resources.GetObject("focuskader.Image"), System.Drawing.Image)
        Me.focuskader.Location = New System.Drawing.Point(186, -24)
        Me.focuskader.Name = "focuskader"
        Me.focuskader.Size = New System.Drawing.Size(75, 75)
        Me.focuskader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.focuskader.TabIndex = 7
        Me.focuskader.TabStop = False
        Me.focuskader.Visible = False
        '
        'rb_immediate
        '
        Me.rb_immediate.AutoSize = True
        Me.rb_immediate.Location = New System.Drawing.Point(28, 92)
        Me.rb_immediate.Name = "rb_immediate"
        Me.rb_immediate.Size = New System.Drawing.Size(111, 17)
        Me.rb_immediate.TabIndex = 3
        Me.rb_immediate.Text = "Immediately (0 ms)"
        Me.Tip.SetToolTip(Me.rb_immediate, "Shows ultrafast chain reactions")
        Me.rb_immediate.UseVisualStyleBackColor = True
        '
        'rb_very_slow
        '
        Me.rb_very_slow.AutoSize = True
        Me.rb_very_slow.Location = New System.Drawing.Point(28, 17)
        Me.rb_very_slow.Name = "rb_very_slow"
        Me.rb_very_slow.Size = New System.Drawing.Size(115, 17)
        Me.rb_very_slow.TabIndex = 2
        Me.rb_very_slow.Text = "Very Slow (500 ms)"
        Me.Tip.SetToolTip(Me.rb_very_slow, "Shows easy to follow chain reactions")
        Me.rb_very_slow.UseVisualStyleBackColor = True
        '
        'rb_fast
        '
        Me.rb_fast.AutoSize = True
        Me.rb_fast.Location = New System.Drawing.Point(28, 67)
        Me.rb_fast.Name = "rb_fast"
        Me.rb_fast.Size = New System.Drawing.Size(138, 17)
        Me.rb_fast.TabIndex = 1
        Me.rb_fast.Text = "Blink of an eye (125 ms)"
        Me.Tip.SetToolTip(Me.rb_fast, "Shows chain reactions with minimal delay")
        Me.rb_fast.UseVisualStyleBackColor = True
        '
        'rb_slow
        '
        Me.rb_slow.AutoSize = True
        Me.rb_slow.Location = New System.Drawing.Point(28, 42)
        Me.rb_slow.Name = "rb_slow"
        Me.rb_slow.Size = New System.Drawing.Size(91, 17)
        Me.rb_slow.TabIndex = 0
        Me.rb_slow.Text = "Slow (250 ms)"
        Me.Tip.SetToolTip(Me.rb_slow, "Shows chain reactions with short delay")
        Me.rb_slow.UseVisualStyleBackColor = True
        '
        'btn_new_game
        '
        Me.btn_new_game.Location = New System.Drawing.Point(10, 6)
        Me.btn_new_game.Name = "btn_new_game"
        Me.btn_new_game.Size = New System.Drawing.Size(125, 31)
        Me.btn_new_game.TabIndex = 2
        Me.btn_new_game.Text = "New Game"
        Me.btn_new_game.UseVisualStyleBackColor = True
        '
        'group_opponent
        '
        Me.group_opponent.BackColor = System.Drawing.SystemColors.Control
        Me.group_opponent.Controls.Add(Me.btn_demo)
        Me.group_opponent.Controls.Add(Me.Label2)
        Me.group_opponent.Controls.Add(Me.group_response)
        Me.group_opponent.Controls.Add(Me.rb_mister_random)
        Me.group_opponent.Controls.Add(Me.rb_mister_cheat)
        Me.group_opponent.Controls.Add(Me.rb_mister_tactics)
        Me.group_opponent.Controls.Add(Me.rb_man_to_man)
        Me.group_opponent.Location = New System.Drawing.Point(10, 51)
        Me.group_opponent.Name = "group_opponent"
        Me.group_opponent.Size = New System.Drawing.Size(267, 170)
        Me.group_opponent.TabIndex = 4
        Me.group_opponent.TabStop = False
        Me.group_opponent.Text = "Play Against:"
        '
        'btn_demo
        '
        Me.btn_demo.Location = New System.Drawing.Point(192, 142)
        Me.btn_demo.Name = "btn_demo"
        Me.btn_demo.Size = New System.Drawing.Size(69, 22)
        Me.btn_demo.TabIndex = 4
        Me.btn_demo.Text = "Auto play"
        Me.Tip.SetToolTip(Me.btn_demo, "Play demo game without the user")
        Me.btn_demo.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(14, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(237, 2)
        Me.Label2.TabIndex = 5
        '
        'group_response
        '
        Me.group_response.Controls.Add(Me.rb_immediate_response)
        Me.group_response.Controls.Add(Me.rb_noticable_delay)
        Me.group_response.Controls.Add(Me.rb_very_noticable_delay)
        Me.group_response.Location = New System.Drawing.Point(111, 52)
        Me.group_response.Name = "group_response"
        Me.group_response.Size = New System.Drawing.Size(150, 87)
        Me.group_response.TabIndex = 4
        Me.group_response.TabStop = False
        Me.group_response.Text = "Response delay:"
        '
        'rb_immediate_response
        '
        Me.rb_immediate_response.AutoSize = True
        Me.rb_immediate_response.Location = New System.Drawing.Point(17, 65)
        Me.rb_immediate_response.Name = "rb_immediate_response"
        Me.rb_immediate_response.Size = New System.Drawing.Size(123, 17)
        Me.rb_immediate_response.TabIndex = 2
        Me.rb_immediate_response.TabStop = True
        Me.rb_immediate_response.Text = "Immediately    ( 0 ms)"
        Me.Tip.SetToolTip(Me.rb_immediate_response, "Time to pass before any Mister makes a move")
        Me.rb_immediate_response.UseVisualStyleBackColor = True
        '
        'rb_noticable_delay
        '
        Me.rb_noticable_delay.AutoSize = True
        Me.rb_noticable_delay.Location = New System.Drawing.Point(17, 40)
        Me.rb_noticable_delay.Name = "rb_noticable_delay"
        Me.rb_noticable_delay.Size = New System.Drawing.Size(123, 17)
        Me.rb_noticable_delay.TabIndex = 1
        Me.rb_noticable_delay.TabStop = True
        Me.rb_noticable_delay.Text = "Short           (500 ms)"
        Me.Tip.SetToolTip(Me.rb_noticable_delay, "Time to pass before any Mister makes a move")
        Me.rb_noticable_delay.UseVisualStyleBackColor = True
        '
        'rb_very_noticable_delay
        '
        Me.rb_very_noticable_delay.AutoSize = True
        Me.rb_very_noticable_delay.Location = New System.Drawing.Point(17, 18)
        Me.rb_very_noticable_delay.Name = "rb_very_noticable_delay"
        Me.rb_very_noticable_delay.Size = New System.Drawing.Size(123, 17)
        Me.rb_very_noticable_delay.TabIndex = 0
        Me.rb_very_noticable_delay.TabStop = True
        Me.rb_very_noticable_delay.Text = "Long              (1 sec)"
        Me.Tip.SetToolTip(Me.rb_very_noticable_delay, "Time to pass before any Mister makes a move")
        Me.rb_very_noticable_delay.UseVisualStyleBackColor = True
        '
        'rb_mister_random
        '
        Me.rb_mister_random.AutoSize = True
        Me.rb_mister_random.Location = New System.Drawing.Point(13, 120)
        Me.rb_mister_random.Name = "rb_mister_random"
        Me.rb_mister_random.Size = New System.Drawing.Size(96, 17)
        Me.rb_mister_random.TabIndex = 3
        Me.rb_mister_random.Text = "Mister Random"
        Me.Tip.SetToolTip(Me.rb_mister_random, "Computer Opponent that makes random moves")
        Me.rb_mister_random.UseVisualStyleBackColor = True
        '
        'rb_mister_cheat
        '
        Me.rb_mister_cheat.AutoSize = True
        Me.rb_mister_cheat.Location = New System.Drawing.Point(13, 93)
        Me.rb_mister_cheat.Name = "rb_mister_cheat"
        Me.rb_mister_cheat.Size = New System.Drawing.Size(84, 17)
        Me.rb_mister_cheat.TabIndex = 2
        Me.rb_mister_cheat.Text = "Mister Cheat"
        Me.Tip.SetToolTip(Me.rb_mister_cheat, "Computer Opponent that cheats")
        Me.rb_mister_cheat.UseVisualStyleBackColor = True
        '
        'rb_mister_tactics
        '
        Me.rb_mister_tactics.AutoSize = True
        Me.rb_mister_tactics.Location = New System.Drawing.Point(13, 66)
        Me.rb_mister_tactics.Name = "rb_mister_tactics"
        Me.rb_mister_tactics.Size = New System.Drawing.Size(95, 17)
        Me.rb_mister_tactics.TabIndex = 1
        Me.rb_mister_tactics.Text = "Mister TacTics"
        Me.Tip.SetToolTip(Me.rb_mister_tactics, "Computer Opponent aware of your moves")
        Me.rb_mister_tactics.UseVisualStyleBackColor = True
        '
        'rb_man_to_man
        '
        Me.rb_man_to_man.AutoSize = True
        Me.rb_man_to_man.Location = New System.Drawing.Point(13, 22)
        Me.rb_man_to_man.Name = "rb_man_to_man"
        Me.rb_man_to_man.Size = New System.Drawing.Size(106, 17)
        Me.rb_man_to_man.TabIndex = 0
        Me.rb_man_to_man.Text = "Person to Person"
        Me.Tip.SetToolTip(Me.rb_man_to_man, "Play against one another")
        Me.rb_man_to_man.UseVisualStyleBackColor = True
        '
        'play_group
        '
        Me.play_group.Controls.Add(Me.Label1)
        Me.play_group.Controls.Add(Me.btn_make_move)
        Me.play_group.Controls.Add(Me.pctCurrKleur)
        Me.play_group.Controls.Add(Me.cmbselectveld)
        Me.play_group.Location = New System.Drawing.Point(10, 457)
        Me.play_group.Name = "play_group"
        Me.play_group.Size = New System.Drawing.Size(267, 126)
        Me.play_group.TabIndex = 3
        Me.play_group.TabStop = False
        Me.play_group.Text = "Player White select and make your move:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(97, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Available moves:"
        '
        'btn_make_move
        '
        Me.btn_make_move.Location = New System.Drawing.Point(100, 72)
        Me.btn_make_move.Name = "btn_make_move"
        Me.btn_make_move.Size = New System.Drawing.Size(111, 25)
        Me.btn_make_move.TabIndex = 2
        Me.btn_make_move.Text = "btn_make_move"
        Me.btn_make_move.UseVisualStyleBackColor = True
        '
        'pctCurrKleur
        '
        Me.pctCurrKleur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctCurrKleur.Image = CType(resources.GetObject("pctCurrKleur.Image"), System.Drawing.Image)
        Me.pctCurrKleur.InitialImage = CType(resources.GetObject("pctCurrKleur.InitialImage"), System.Drawing.Image)
        Me.pctCurrKleur.Location = New System.Drawing.Point(21, 37)
        Me.pctCurrKleur.Name = "pctCurrKleur"
        Me.pctCurrKleur.Size = New System.Drawing.Size(60, 60)
        Me.pctCurrKleur.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctCurrKleur.TabIndex = 1
        Me.pctCurrKleur.TabStop = False
        '
        'cmbselectveld
        '
        Me.cmbselectveld.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbselectveld.FormattingEnabled = True
        Me.cmbselectveld.Location = New System.Drawing.Point(100, 38)
        Me.cmbselectveld.Name = "cmbselectveld"
        Me.cmbselectveld.Size = New System.Drawing.Size(111, 21)
        Me.cmbselectveld.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(782, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 17)
        Me.Button1.TabIndex = 84
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Xplosion
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 673)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblH)
        Me.Controls.Add(Me.lblG)
        Me.Controls.Add(Me.lblF)
        Me.Controls.Add(Me.lblE)
        Me.Controls.Add(Me.lblD)
        Me.Controls.Add(Me.lblC)
        Me.Controls.Add(Me.lblB)
        Me.Controls.Add(Me.lblA)
        Me.Controls.Add(Me.lbl8)
        Me.Controls.Add(Me.lbl7)
        Me.Controls.Add(Me.lbl6)
        Me.Controls.Add(Me.lbl5)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.PictureH7)
        Me.Controls.Add(Me.PictureH6)
        Me.Controls.Add(Me.PictureH5)
        Me.Controls.Add(Me.PictureH4)
        Me.Controls.Add(Me.PictureH3)
        Me.Controls.Add(Me.PictureH2)
        Me.Controls.Add(Me.PictureH1)
        Me.Controls.Add(Me.PictureH8)
        Me.Controls.Add(Me.PictureG8)
        Me.Controls.Add(Me.PictureG7)
        Me.Controls.Add(Me.PictureG6)
        Me.Controls.Add(Me.PictureG5)
        Me.Controls.Add(Me.PictureG4)
        Me.Controls.Add(Me.PictureG3)
        Me.Controls.Add(Me.PictureG2)
        Me.Controls.Add(Me.PictureG1)
        Me.Controls.Add(Me.PictureF7)
        Me.Controls.Add(Me.PictureF6)
        Me.Controls.Add(Me.PictureF5)
        Me.Controls.Add(Me.PictureF4)
        Me.Controls.Add(Me.PictureF3)
        Me.Controls.Add(Me.PictureF2)
        Me.Controls.Add(Me.PictureF1)
        Me.Controls.Add(Me.PictureF8)
        Me.Controls.Add(Me.PictureE8)
        Me.Controls.Add(Me.PictureE7)
        Me.Controls.Add(Me.PictureE6)
        Me.Controls.Add(Me.PictureE5)
        Me.Controls.Add(Me.PictureE4)
        Me.Controls.Add(Me.PictureE3)
        Me.Controls.Add(Me.PictureE2)
        Me.Controls.Add(Me.PictureE1)
        Me.Controls.Add(Me.PictureD7)
        Me.Controls.Add(Me.PictureD6)
        Me.Controls.Add(Me.PictureD5)
        Me.Controls.Add(Me.PictureD4)
        Me.Controls.Add(Me.PictureD3)
        Me.Controls.Add(Me.PictureD2)
        Me.Controls.Add(Me.PictureD1)
        Me.Controls.Add(Me.PictureD8)
        Me.Controls.Add(Me.PictureC8)
        Me.Controls.Add(Me.PictureC7)
        Me.Controls.Add(Me.PictureC6)
        Me.Controls.Add(Me.PictureC5)
        Me.Controls.Add(Me.PictureC4)
        Me.Controls.Add(Me.PictureC3)
        Me.Controls.Add(Me.PictureC2)
        Me.Controls.Add(Me.PictureC1)
        Me.Controls.Add(Me.PictureB7)
        Me.Controls.Add(Me.PictureB6)
        Me.Controls.Add(Me.PictureB5)
        Me.Controls.Add(Me.PictureB4)
        Me.Controls.Add(Me.PictureB3)
        Me.Controls.Add(Me.PictureB2)
        Me.Controls.Add(Me.PictureB1)
        Me.Controls.Add(Me.PictureB8)
        Me.Controls.Add(Me.PictureA8)
        Me.Controls.Add(Me.PictureA7)
        Me.Controls.Add(Me.PictureA6)
        Me.Controls.Add(Me.PictureA5)
        Me.Controls.Add(Me.PictureA4)
        Me.Controls.Add(Me.PictureA3)
        Me.Controls.Add(Me.PictureA2)
        Me.Controls.Add(Me.PictureA1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Xplosion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Xplosion!"
        CType(Me.PictureA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureA5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureA6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureA7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureA8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureB7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureB6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureB8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureD7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureD6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureD5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureD4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureD3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureD8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureH7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureH6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureH5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureH4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureH3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureH2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureH1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureH8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureG8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureG7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureG6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureG5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureG4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureG3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureG2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureG1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureF7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureF6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureF5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureF4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureF3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureF2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureF1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureF8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureE8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureE7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureE6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureE5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureE4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureE3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureE2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureE1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.lbl_status.ResumeLayout(False)
        Me.lbl_status.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.group_last_moves.ResumeLayout(False)
        Me.group_last_moves.PerformLayout()
        Me.group_speed.ResumeLayout(False)
        Me.group_speed.PerformLayout()
        CType(Me.focuskader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.group_opponent.ResumeLayout(False)
        Me.group_opponent.PerformLayout()
        Me.group_response.ResumeLayout(False)
        Me.group_response.PerformLayout()
        Me.play_group.ResumeLayout(False)
        Me.play_group.PerformLayout()
        CType(Me.pctCurrKleur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
