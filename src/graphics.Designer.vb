<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class graphics
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(graphics))
        Me.pctzwart = New System.Windows.Forms.PictureBox()
        Me.pctwit = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.wit_op_wit_1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.zwart_op_wit_1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.vlakwit = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.vlakzwart = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.wit_op_wit_2 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.wit_op_wit_3 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.fire_on_white = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cloud_on_white = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.zwart_op_wit_2 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.zwart_op_wit_3 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.zwart_op_zwart_3 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.zwart_op_zwart_2 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cloud_on_black = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.fire_on_black = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.wit_op_zwart_3 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.wit_op_zwart_2 = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.zwart_op_zwart_1 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.wit_op_zwart_1 = New System.Windows.Forms.PictureBox()
        Me.vlam_wit_op_wit = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.vlam_wit_op_zwart = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.vlam_zwart_op_zwart = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.vlam_zwart_op_wit = New System.Windows.Forms.PictureBox()
        Me.white_cursor = New System.Windows.Forms.PictureBox()
        Me.black_cursor = New System.Windows.Forms.PictureBox()
        Me.lbl_white_cursor = New System.Windows.Forms.Label()
        Me.lbl_black_cursor = New System.Windows.Forms.Label()
        Me.white_cursor_small = New System.Windows.Forms.PictureBox()
        Me.black_cursor_small = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        CType(Me.pctzwart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctwit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wit_op_wit_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zwart_op_wit_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vlakwit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vlakzwart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wit_op_wit_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wit_op_wit_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fire_on_white, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cloud_on_white, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zwart_op_wit_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zwart_op_wit_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zwart_op_zwart_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zwart_op_zwart_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cloud_on_black, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fire_on_black, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wit_op_zwart_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wit_op_zwart_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zwart_op_zwart_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wit_op_zwart_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vlam_wit_op_wit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vlam_wit_op_zwart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vlam_zwart_op_zwart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vlam_zwart_op_wit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.white_cursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.black_cursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.white_cursor_small, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.black_cursor_small, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pctzwart
        '
        Me.pctzwart.Image = CType(resources.GetObject("pctzwart.Image"), System.Drawing.Image)
        Me.pctzwart.Location = New System.Drawing.Point(107, 12)
        Me.pctzwart.Name = "pctzwart"
        Me.pctzwart.Size = New System.Drawing.Size(61, 58)
        Me.pctzwart.TabIndex = 5
        Me.pctzwart.TabStop = False
        Me.pctzwart.Visible = False
        '
        'pctwit
        '
        Me.pctwit.Image = CType(resources.GetObject("pctwit.Image"), System.Drawing.Image)
        Me.pctwit.Location = New System.Drawing.Point(12, 12)
        Me.pctwit.Name = "pctwit"
        Me.pctwit.Size = New System.Drawing.Size(61, 58)
        Me.pctwit.TabIndex = 4
        Me.pctwit.TabStop = False
        Me.pctwit.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "pctwit"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(122, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "pctzwart"
        '
        'wit_op_wit_1
        '
        Me.wit_op_wit_1.Image = CType(resources.GetObject("wit_op_wit_1.Image"), System.Drawing.Image)
        Me.wit_op_wit_1.Location = New System.Drawing.Point(12, 119)
        Me.wit_op_wit_1.Name = "wit_op_wit_1"
        Me.wit_op_wit_1.Size = New System.Drawing.Size(75, 75)
        Me.wit_op_wit_1.TabIndex = 8
        Me.wit_op_wit_1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "wit_op_wit_1"
        '
        'zwart_op_wit_1
        '
        Me.zwart_op_wit_1.Image = CType(resources.GetObject("zwart_op_wit_1.Image"), System.Drawing.Image)
        Me.zwart_op_wit_1.Location = New System.Drawing.Point(465, 119)
        Me.zwart_op_wit_1.Name = "zwart_op_wit_1"
        Me.zwart_op_wit_1.Size = New System.Drawing.Size(75, 75)
        Me.zwart_op_wit_1.TabIndex = 12
        Me.zwart_op_wit_1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(462, 199)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "zwart_op_wit_1"
        '
        'vlakwit
        '
        Me.vlakwit.Image = CType(resources.GetObject("vlakwit.Image"), System.Drawing.Image)
        Me.vlakwit.Location = New System.Drawing.Point(197, 12)
        Me.vlakwit.Name = "vlakwit"
        Me.vlakwit.Size = New System.Drawing.Size(77, 76)
        Me.vlakwit.TabIndex = 14
        Me.vlakwit.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(219, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "vlakwit"
        '
        'vlakzwart
        '
        Me.vlakzwart.Image = CType(resources.GetObject("vlakzwart.Image"), System.Drawing.Image)
        Me.vlakzwart.Location = New System.Drawing.Point(316, 12)
        Me.vlakzwart.Name = "vlakzwart"
        Me.vlakzwart.Size = New System.Drawing.Size(77, 75)
        Me.vlakzwart.TabIndex = 16
        Me.vlakzwart.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(331, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "vlakzwart"
        '
        'wit_op_wit_2
        '
        Me.wit_op_wit_2.Image = CType(resources.GetObject("wit_op_wit_2.Image"), System.Drawing.Image)
        Me.wit_op_wit_2.Location = New System.Drawing.Point(107, 119)
        Me.wit_op_wit_2.Name = "wit_op_wit_2"
        Me.wit_op_wit_2.Size = New System.Drawing.Size(75, 75)
        Me.wit_op_wit_2.TabIndex = 24
        Me.wit_op_wit_2.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(113, 199)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "wit_op_wit_2"
        '
        'wit_op_wit_3
        '
        Me.wit_op_wit_3.Image = CType(resources.GetObject("wit_op_wit_3.Image"), System.Drawing.Image)
        Me.wit_op_wit_3.Location = New System.Drawing.Point(197, 119)
        Me.wit_op_wit_3.Name = "wit_op_wit_3"
        Me.wit_op_wit_3.Size = New System.Drawing.Size(75, 75)
        Me.wit_op_wit_3.TabIndex = 26
        Me.wit_op_wit_3.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(203, 199)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "wit_op_wit_3"
        '
        'fire_on_white
        '
        Me.fire_on_white.Image = CType(resources.GetObject("fire_on_white.Image"), System.Drawing.Image)
        Me.fire_on_white.Location = New System.Drawing.Point(289, 119)
        Me.fire_on_white.Name = "fire_on_white"
        Me.fire_on_white.Size = New System.Drawing.Size(75, 75)
        Me.fire_on_white.TabIndex = 28
        Me.fire_on_white.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(293, 199)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "fire_on_white"
        '
        'cloud_on_white
        '
        Me.cloud_on_white.Image = CType(resources.GetObject("cloud_on_white.Image"), System.Drawing.Image)
        Me.cloud_on_white.Location = New System.Drawing.Point(370, 119)
        Me.cloud_on_white.Name = "cloud_on_white"
        Me.cloud_on_white.Size = New System.Drawing.Size(75, 75)
        Me.cloud_on_white.TabIndex = 30
        Me.cloud_on_white.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(369, 199)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "cloud_on_white"
        '
        'zwart_op_wit_2
        '
        Me.zwart_op_wit_2.Image = CType(resources.GetObject("zwart_op_wit_2.Image"), System.Drawing.Image)
        Me.zwart_op_wit_2.Location = New System.Drawing.Point(562, 119)
        Me.zwart_op_wit_2.Name = "zwart_op_wit_2"
        Me.zwart_op_wit_2.Size = New System.Drawing.Size(75, 75)
        Me.zwart_op_wit_2.TabIndex = 32
        Me.zwart_op_wit_2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(559, 199)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "zwart_op_wit_2"
        '
        'zwart_op_wit_3
        '
        Me.zwart_op_wit_3.Image = CType(resources.GetObject("zwart_op_wit_3.Image"), System.Drawing.Image)
        Me.zwart_op_wit_3.Location = New System.Drawing.Point(652, 119)
        Me.zwart_op_wit_3.Name = "zwart_op_wit_3"
        Me.zwart_op_wit_3.Size = New System.Drawing.Size(75, 75)
        Me.zwart_op_wit_3.TabIndex = 34
        Me.zwart_op_wit_3.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(649, 199)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "zwart_op_wit_3"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(649, 328)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "zwart_op_zwart_3"
        '
        'zwart_op_zwart_3
        '
        Me.zwart_op_zwart_3.Image = CType(resources.GetObject("zwart_op_zwart_3.Image"), System.Drawing.Image)
        Me.zwart_op_zwart_3.Location = New System.Drawing.Point(652, 248)
        Me.zwart_op_zwart_3.Name = "zwart_op_zwart_3"
        Me.zwart_op_zwart_3.Size = New System.Drawing.Size(75, 75)
        Me.zwart_op_zwart_3.TabIndex = 52
        Me.zwart_op_zwart_3.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(559, 328)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "zwart_op_zwart_2"
        '
        'zwart_op_zwart_2
        '
        Me.zwart_op_zwart_2.Image = CType(resources.GetObject("zwart_op_zwart_2.Image"), System.Drawing.Image)
        Me.zwart_op_zwart_2.Location = New System.Drawing.Point(562, 248)
        Me.zwart_op_zwart_2.Name = "zwart_op_zwart_2"
        Me.zwart_op_zwart_2.Size = New System.Drawing.Size(75, 75)
        Me.zwart_op_zwart_2.TabIndex = 50
        Me.zwart_op_zwart_2.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(373, 328)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 13)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "cloud_on_black"
        '
        'cloud_on_black
        '
        Me.cloud_on_black.Image = CType(resources.GetObject("cloud_on_black.Image"), System.Drawing.Image)
        Me.cloud_on_black.Location = New System.Drawing.Point(372, 248)
        Me.cloud_on_black.Name = "cloud_on_black"
        Me.cloud_on_black.Size = New System.Drawing.Size(75, 75)
        Me.cloud_on_black.TabIndex = 48
        Me.cloud_on_black.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(295, 328)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 13)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "fire_on_black"
        '
        'fire_on_black
        '
        Me.fire_on_black.Image = CType(resources.GetObject("fire_on_black.Image"), System.Drawing.Image)
        Me.fire_on_black.Location = New System.Drawing.Point(291, 248)
        Me.fire_on_black.Name = "fire_on_black"
        Me.fire_on_black.Size = New System.Drawing.Size(75, 75)
        Me.fire_on_black.TabIndex = 46
        Me.fire_on_black.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(205, 328)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 13)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "wit_op_zwart_3"
        '
        'wit_op_zwart_3
        '
        Me.wit_op_zwart_3.Image = CType(resources.GetObject("wit_op_zwart_3.Image"), System.Drawing.Image)
        Me.wit_op_zwart_3.Location = New System.Drawing.Point(199, 248)
        Me.wit_op_zwart_3.Name = "wit_op_zwart_3"
        Me.wit_op_zwart_3.Size = New System.Drawing.Size(75, 75)
        Me.wit_op_zwart_3.TabIndex = 44
        Me.wit_op_zwart_3.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(115, 328)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 13)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "wit_op_zwart_2"
        '
        'wit_op_zwart_2
        '
        Me.wit_op_zwart_2.Image = CType(resources.GetObject("wit_op_zwart_2.Image"), System.Drawing.Image)
        Me.wit_op_zwart_2.Location = New System.Drawing.Point(109, 248)
        Me.wit_op_zwart_2.Name = "wit_op_zwart_2"
        Me.wit_op_zwart_2.Size = New System.Drawing.Size(75, 75)
        Me.wit_op_zwart_2.TabIndex = 42
        Me.wit_op_zwart_2.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(333, 219)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 13)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "vlakzwart"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(221, 220)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 13)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "vlakwit"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(462, 328)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(93, 13)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "zwart_op_zwart_1"
        '
        'zwart_op_zwart_1
        '
        Me.zwart_op_zwart_1.Image = CType(resources.GetObject("zwart_op_zwart_1.Image"), System.Drawing.Image)
        Me.zwart_op_zwart_1.Location = New System.Drawing.Point(465, 248)
        Me.zwart_op_zwart_1.Name = "zwart_op_zwart_1"
        Me.zwart_op_zwart_1.Size = New System.Drawing.Size(75, 75)
        Me.zwart_op_zwart_1.TabIndex = 38
        Me.zwart_op_zwart_1.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(18, 328)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(81, 13)
        Me.Label22.TabIndex = 37
        Me.Label22.Text = "wit_op_zwart_1"
        '
        'wit_op_zwart_1
        '
        Me.wit_op_zwart_1.Image = CType(resources.GetObject("wit_op_zwart_1.Image"), System.Drawing.Image)
        Me.wit_op_zwart_1.Location = New System.Drawing.Point(14, 248)
        Me.wit_op_zwart_1.Name = "wit_op_zwart_1"
        Me.wit_op_zwart_1.Size = New System.Drawing.Size(75, 75)
        Me.wit_op_zwart_1.TabIndex = 36
        Me.wit_op_zwart_1.TabStop = False
        '
        'vlam_wit_op_wit
        '
        Me.vlam_wit_op_wit.Image = CType(resources.GetObject("vlam_wit_op_wit.Image"), System.Drawing.Image)
        Me.vlam_wit_op_wit.Location = New System.Drawing.Point(741, 119)
        Me.vlam_wit_op_wit.Name = "vlam_wit_op_wit"
        Me.vlam_wit_op_wit.Size = New System.Drawing.Size(75, 75)
        Me.vlam_wit_op_wit.TabIndex = 54
        Me.vlam_wit_op_wit.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(731, 199)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(85, 13)
        Me.Label23.TabIndex = 55
        Me.Label23.Text = "vlam_wit_op_wit"
        '
        'vlam_wit_op_zwart
        '
        Me.vlam_wit_op_zwart.Image = CType(resources.GetObject("vlam_wit_op_zwart.Image"), System.Drawing.Image)
        Me.vlam_wit_op_zwart.Location = New System.Drawing.Point(845, 119)
        Me.vlam_wit_op_zwart.Name = "vlam_wit_op_zwart"
        Me.vlam_wit_op_zwart.Size = New System.Drawing.Size(75, 75)
        Me.vlam_wit_op_zwart.TabIndex = 56
        Me.vlam_wit_op_zwart.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(834, 199)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(97, 13)
        Me.Label24.TabIndex = 57
        Me.Label24.Text = "vlam_wit_op_zwart"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(846, 328)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(109, 13)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "vlam_zwart_op_zwart"
        '
        'vlam_zwart_op_zwart
        '
        Me.vlam_zwart_op_zwart.Image = CType(resources.GetObject("vlam_zwart_op_zwart.Image"), System.Drawing.Image)
        Me.vlam_zwart_op_zwart.Location = New System.Drawing.Point(845, 248)
        Me.vlam_zwart_op_zwart.Name = "vlam_zwart_op_zwart"
        Me.vlam_zwart_op_zwart.Size = New System.Drawing.Size(75, 75)
        Me.vlam_zwart_op_zwart.TabIndex = 60
        Me.vlam_zwart_op_zwart.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(743, 328)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(97, 13)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "vlam_zwart_op_wit"
        '
        'vlam_zwart_op_wit
        '
        Me.vlam_zwart_op_wit.Image = CType(resources.GetObject("vlam_zwart_op_wit.Image"), System.Drawing.Image)
        Me.vlam_zwart_op_wit.Location = New System.Drawing.Point(741, 248)
        Me.vlam_zwart_op_wit.Name = "vlam_zwart_op_wit"
        Me.vlam_zwart_op_wit.Size = New System.Drawing.Size(75, 75)
        Me.vlam_zwart_op_wit.TabIndex = 58
        Me.vlam_zwart_op_wit.TabStop = False
        '
        'white_cursor
        '
        Me.white_cursor.Image = CType(resources.GetObject("white_cursor.Image"), System.Drawing.Image)
        Me.white_cursor.Location = New System.Drawing.Point(427, 24)
        Me.white_cursor.Name = "white_cursor"
        Me.white_cursor.Size = New System.Drawing.Size(60, 64)
        Me.white_cursor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.white_cursor.TabIndex = 62
        Me.white_cursor.TabStop = False
        '
        'black_cursor
        '
        Me.black_cursor.Image = CType(resources.GetObject("black_cursor.Image"), System.Drawing.Image)
        Me.black_cursor.Location = New System.Drawing.Point(505, 23)
        Me.black_cursor.Name = "black_cursor"
        Me.black_cursor.Size = New System.Drawing.Size(60, 64)
        Me.black_cursor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.black_cursor.TabIndex = 63
        Me.black_cursor.TabStop = False
        '
        'lbl_white_cursor
        '
        Me.lbl_white_cursor.AutoSize = True
        Me.lbl_white_cursor.Location = New System.Drawing.Point(424, 90)
        Me.lbl_white_cursor.Name = "lbl_white_cursor"
        Me.lbl_white_cursor.Size = New System.Drawing.Size(67, 13)
        Me.lbl_white_cursor.TabIndex = 64
        Me.lbl_white_cursor.Text = "white_cursor"
        '
        'lbl_black_cursor
        '
        Me.lbl_black_cursor.AutoSize = True
        Me.lbl_black_cursor.Location = New System.Drawing.Point(497, 91)
        Me.lbl_black_cursor.Name = "lbl_black_cursor"
        Me.lbl_black_cursor.Size = New System.Drawing.Size(68, 13)
        Me.lbl_black_cursor.TabIndex = 65
        Me.lbl_black_cursor.Text = "black_cursor"
        '
        'white_cursor_small
        '
        Me.white_cursor_small.Image = CType(resources.GetObject("white_cursor_small.Image"), System.Drawing.Image)
        Me.white_cursor_small.Location = New System.Drawing.Point(605, 24)
        Me.white_cursor_small.Name = "white_cursor_small"
        Me.white_cursor_small.Size = New System.Drawing.Size(30, 37)
        Me.white_cursor_small.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.white_cursor_small.TabIndex = 66
        Me.white_cursor_small.TabStop = False
        '
        'black_cursor_small
        '
        Me.black_cursor_small.Image = CType(resources.GetObject("black_cursor_small.Image"), System.Drawing.Image)
        Me.black_cursor_small.Location = New System.Drawing.Point(687, 24)
        Me.black_cursor_small.Name = "black_cursor_small"
        Me.black_cursor_small.Size = New System.Drawing.Size(30, 37)
        Me.black_cursor_small.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.black_cursor_small.TabIndex = 67
        Me.black_cursor_small.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(683, 66)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(97, 13)
        Me.Label27.TabIndex = 68
        Me.Label27.Text = "black_cursor_small"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(580, 66)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 13)
        Me.Label28.TabIndex = 69
        Me.Label28.Text = "white_cursor_small"
        '
        'graphics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1056, 590)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.black_cursor_small)
        Me.Controls.Add(Me.white_cursor_small)
        Me.Controls.Add(Me.lbl_black_cursor)
        Me.Controls.Add(Me.lbl_white_cursor)
        Me.Controls.Add(Me.black_cursor)
        Me.Controls.Add(Me.white_cursor)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.vlam_zwart_op_zwart)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.vlam_zwart_op_wit)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.vlam_wit_op_zwart)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.vlam_wit_op_wit)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.zwart_op_zwart_3)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.zwart_op_zwart_2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cloud_on_black)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.fire_on_black)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.wit_op_zwart_3)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.wit_op_zwart_2)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.zwart_op_zwart_1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.wit_op_zwart_1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.zwart_op_wit_3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.zwart_op_wit_2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cloud_on_white)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.fire_on_white)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.wit_op_wit_3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.wit_op_wit_2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.vlakzwart)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.vlakwit)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.zwart_op_wit_1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.wit_op_wit_1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pctzwart)
        Me.Controls.Add(Me.pctwit)
        Me.Name = "graphics"
        Me.Text = "graphics"
        CType(Me.pctzwart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctwit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wit_op_wit_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zwart_op_wit_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vlakwit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vlakzwart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wit_op_wit_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wit_op_wit_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fire_on_white, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cloud_on_white, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zwart_op_wit_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zwart_op_wit_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zwart_op_zwart_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zwart_op_zwart_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cloud_on_black, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fire_on_black, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wit_op_zwart_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wit_op_zwart_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zwart_op_zwart_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wit_op_zwart_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vlam_wit_op_wit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vlam_wit_op_zwart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vlam_zwart_op_zwart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vlam_zwart_op_wit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.white_cursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.black_cursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.white_cursor_small, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.black_cursor_small, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pctzwart As PictureBox
    Friend WithEvents pctwit As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents wit_op_wit_1 As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents zwart_op_wit_1 As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents vlakwit As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents vlakzwart As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents wit_op_wit_2 As PictureBox
    Friend WithEvents Label10 As Label
    Friend WithEvents wit_op_wit_3 As PictureBox
    Friend WithEvents Label11 As Label
    Friend WithEvents fire_on_white As PictureBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cloud_on_white As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents zwart_op_wit_2 As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents zwart_op_wit_3 As PictureBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents zwart_op_zwart_3 As PictureBox
    Friend WithEvents Label14 As Label
    Friend WithEvents zwart_op_zwart_2 As PictureBox
    Friend WithEvents Label15 As Label
    Friend WithEvents cloud_on_black As PictureBox
    Friend WithEvents Label16 As Label
    Friend WithEvents fire_on_black As PictureBox
    Friend WithEvents Label17 As Label
    Friend WithEvents wit_op_zwart_3 As PictureBox
    Friend WithEvents Label18 As Label
    Friend WithEvents wit_op_zwart_2 As PictureBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents zwart_op_zwart_1 As PictureBox
    Friend WithEvents Label22 As Label
    Friend WithEvents wit_op_zwart_1 As PictureBox
    Friend WithEvents vlam_wit_op_wit As PictureBox
    Friend WithEvents Label23 As Label
    Friend WithEvents vlam_wit_op_zwart As PictureBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents vlam_zwart_op_zwart As PictureBox
    Friend WithEvents Label26 As Label
    Friend WithEvents vlam_zwart_op_wit As PictureBox
    Friend WithEvents white_cursor As PictureBox
    Friend WithEvents black_cursor As PictureBox
    Friend WithEvents lbl_white_cursor As Label
    Friend WithEvents lbl_black_cursor As Label
    Friend WithEvents white_cursor_small As PictureBox
    Friend WithEvents black_cursor_small As PictureBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
End Class
