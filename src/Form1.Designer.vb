Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Box24 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Box23 As System.Windows.Forms.PictureBox
    Friend WithEvents Box22 As System.Windows.Forms.PictureBox
    Friend WithEvents Box21 As System.Windows.Forms.PictureBox
    Friend WithEvents Box20 As System.Windows.Forms.PictureBox
    Friend WithEvents Box19 As System.Windows.Forms.PictureBox
    Friend WithEvents Box18 As System.Windows.Forms.PictureBox
    Friend WithEvents Box17 As System.Windows.Forms.PictureBox
    Friend WithEvents Box16 As System.Windows.Forms.PictureBox
    Friend WithEvents Box15 As System.Windows.Forms.PictureBox
    Friend WithEvents Box14 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Box13 As System.Windows.Forms.PictureBox
    Friend WithEvents Box12 As System.Windows.Forms.PictureBox
    Friend WithEvents Box11 As System.Windows.Forms.PictureBox
    Friend WithEvents Box10 As System.Windows.Forms.PictureBox
    Friend WithEvents Box9 As System.Windows.Forms.PictureBox
    Friend WithEvents Box8 As System.Windows.Forms.PictureBox
    Friend WithEvents Box7 As System.Windows.Forms.PictureBox
    Friend WithEvents Box6 As System.Windows.Forms.PictureBox
    Friend WithEvents Box5 As System.Windows.Forms.PictureBox
    Friend WithEvents Box4 As System.Windows.Forms.PictureBox
    Friend WithEvents Box3 As System.Windows.Forms.PictureBox
    Friend WithEvents Box2 As System.Windows.Forms.PictureBox
    Friend WithEvents Box1 As System.Windows.Forms.PictureBox
    Friend WithEvents Box0 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Button3 As System.Windows.Forms.Button

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Box24 = New System.Windows.Forms.PictureBox()
        Me.Box23 = New System.Windows.Forms.PictureBox()
        Me.Box22 = New System.Windows.Forms.PictureBox()
        Me.Box21 = New System.Windows.Forms.PictureBox()
        Me.Box20 = New System.Windows.Forms.PictureBox()
        Me.Box19 = New System.Windows.Forms.PictureBox()
        Me.Box18 = New System.Windows.Forms.PictureBox()
        Me.Box17 = New System.Windows.Forms.PictureBox()
        Me.Box16 = New System.Windows.Forms.PictureBox()
        Me.Box15 = New System.Windows.Forms.PictureBox()
        Me.Box14 = New System.Windows.Forms.PictureBox()
        Me.Box13 = New System.Windows.Forms.PictureBox()
        Me.Box12 = New System.Windows.Forms.PictureBox()
        Me.Box11 = New System.Windows.Forms.PictureBox()
        Me.Box10 = New System.Windows.Forms.PictureBox()
        Me.Box9 = New System.Windows.Forms.PictureBox()
        Me.Box8 = New System.Windows.Forms.PictureBox()
        Me.Box7 = New System.Windows.Forms.PictureBox()
        Me.Box6 = New System.Windows.Forms.PictureBox()
        Me.Box5 = New System.Windows.Forms.PictureBox()
        Me.Box4 = New System.Windows.Forms.PictureBox()
        Me.Box3 = New System.Windows.Forms.PictureBox()
        Me.Box2 = New System.Windows.Forms.PictureBox()
        Me.Box1 = New System.Windows.Forms.PictureBox()
        Me.Box0 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "設定"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "移動にかかる時間"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "ヘルプ"
        '
        'PictureBox13
        '
        Me.PictureBox13.AllowDrop = True
        Me.PictureBox13.Image = Global.sotu.My.Resources.Resources.o_r
        Me.PictureBox13.Location = New System.Drawing.Point(522, 140)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 86
        Me.PictureBox13.TabStop = False
        Me.PictureBox13.Tag = "r4"
        '
        'PictureBox12
        '
        Me.PictureBox12.AllowDrop = True
        Me.PictureBox12.Image = Global.sotu.My.Resources.Resources.u_r
        Me.PictureBox12.Location = New System.Drawing.Point(522, 74)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 85
        Me.PictureBox12.TabStop = False
        Me.PictureBox12.Tag = "r3"
        '
        'PictureBox11
        '
        Me.PictureBox11.AllowDrop = True
        Me.PictureBox11.Image = Global.sotu.My.Resources.Resources.i_r
        Me.PictureBox11.Location = New System.Drawing.Point(522, 8)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 84
        Me.PictureBox11.TabStop = False
        Me.PictureBox11.Tag = "r2"
        '
        'PictureBox10
        '
        Me.PictureBox10.AllowDrop = True
        Me.PictureBox10.Image = Global.sotu.My.Resources.Resources.m_r
        Me.PictureBox10.Location = New System.Drawing.Point(456, 140)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 83
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Tag = "r1"
        '
        'PictureBox9
        '
        Me.PictureBox9.AllowDrop = True
        Me.PictureBox9.Image = Global.sotu.My.Resources.Resources.e_r
        Me.PictureBox9.Location = New System.Drawing.Point(456, 74)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 82
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Tag = "r1"
        '
        'PictureBox8
        '
        Me.PictureBox8.AllowDrop = True
        Me.PictureBox8.Image = Global.sotu.My.Resources.Resources.a_r
        Me.PictureBox8.Location = New System.Drawing.Point(456, 8)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 81
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Tag = "r1"
        '
        'PictureBox7
        '
        Me.PictureBox7.AllowDrop = True
        Me.PictureBox7.Image = Global.sotu.My.Resources.Resources.o_l
        Me.PictureBox7.Location = New System.Drawing.Point(390, 206)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 80
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Tag = "l4"
        '
        'PictureBox6
        '
        Me.PictureBox6.AllowDrop = True
        Me.PictureBox6.Image = Global.sotu.My.Resources.Resources.u_l
        Me.PictureBox6.Location = New System.Drawing.Point(390, 140)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 79
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Tag = "l3"
        '
        'PictureBox5
        '
        Me.PictureBox5.AllowDrop = True
        Me.PictureBox5.Image = Global.sotu.My.Resources.Resources.i_l
        Me.PictureBox5.Location = New System.Drawing.Point(390, 74)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 78
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Tag = "l2"
        '
        'PictureBox4
        '
        Me.PictureBox4.AllowDrop = True
        Me.PictureBox4.Image = Global.sotu.My.Resources.Resources.m_l
        Me.PictureBox4.Location = New System.Drawing.Point(390, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 77
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Tag = "l1"
        '
        'Box24
        '
        Me.Box24.AllowDrop = True
        Me.Box24.Location = New System.Drawing.Point(248, 248)
        Me.Box24.Name = "Box24"
        Me.Box24.Size = New System.Drawing.Size(60, 60)
        Me.Box24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box24.TabIndex = 76
        Me.Box24.TabStop = False
        '
        'Box23
        '
        Me.Box23.AllowDrop = True
        Me.Box23.Location = New System.Drawing.Point(188, 248)
        Me.Box23.Name = "Box23"
        Me.Box23.Size = New System.Drawing.Size(60, 60)
        Me.Box23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box23.TabIndex = 75
        Me.Box23.TabStop = False
        '
        'Box22
        '
        Me.Box22.AllowDrop = True
        Me.Box22.Location = New System.Drawing.Point(128, 248)
        Me.Box22.Name = "Box22"
        Me.Box22.Size = New System.Drawing.Size(60, 60)
        Me.Box22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box22.TabIndex = 74
        Me.Box22.TabStop = False
        '
        'Box21
        '
        Me.Box21.AllowDrop = True
        Me.Box21.Location = New System.Drawing.Point(68, 248)
        Me.Box21.Name = "Box21"
        Me.Box21.Size = New System.Drawing.Size(60, 60)
        Me.Box21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box21.TabIndex = 73
        Me.Box21.TabStop = False
        '
        'Box20
        '
        Me.Box20.AllowDrop = True
        Me.Box20.Location = New System.Drawing.Point(8, 248)
        Me.Box20.Name = "Box20"
        Me.Box20.Size = New System.Drawing.Size(60, 60)
        Me.Box20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box20.TabIndex = 72
        Me.Box20.TabStop = False
        '
        'Box19
        '
        Me.Box19.AllowDrop = True
        Me.Box19.Location = New System.Drawing.Point(248, 188)
        Me.Box19.Name = "Box19"
        Me.Box19.Size = New System.Drawing.Size(60, 60)
        Me.Box19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box19.TabIndex = 71
        Me.Box19.TabStop = False
        '
        'Box18
        '
        Me.Box18.AllowDrop = True
        Me.Box18.Location = New System.Drawing.Point(188, 188)
        Me.Box18.Name = "Box18"
        Me.Box18.Size = New System.Drawing.Size(60, 60)
        Me.Box18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box18.TabIndex = 70
        Me.Box18.TabStop = False
        '
        'Box17
        '
        Me.Box17.AllowDrop = True
        Me.Box17.Location = New System.Drawing.Point(128, 188)
        Me.Box17.Name = "Box17"
        Me.Box17.Size = New System.Drawing.Size(60, 60)
        Me.Box17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box17.TabIndex = 69
        Me.Box17.TabStop = False
        '
        'Box16
        '
        Me.Box16.AllowDrop = True
        Me.Box16.Location = New System.Drawing.Point(68, 188)
        Me.Box16.Name = "Box16"
        Me.Box16.Size = New System.Drawing.Size(60, 60)
        Me.Box16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box16.TabIndex = 68
        Me.Box16.TabStop = False
        '
        'Box15
        '
        Me.Box15.AllowDrop = True
        Me.Box15.Location = New System.Drawing.Point(8, 188)
        Me.Box15.Name = "Box15"
        Me.Box15.Size = New System.Drawing.Size(60, 60)
        Me.Box15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box15.TabIndex = 67
        Me.Box15.TabStop = False
        '
        'Box14
        '
        Me.Box14.AllowDrop = True
        Me.Box14.Location = New System.Drawing.Point(248, 128)
        Me.Box14.Name = "Box14"
        Me.Box14.Size = New System.Drawing.Size(60, 60)
        Me.Box14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box14.TabIndex = 66
        Me.Box14.TabStop = False
        '
        'Box13
        '
        Me.Box13.AllowDrop = True
        Me.Box13.Location = New System.Drawing.Point(188, 128)
        Me.Box13.Name = "Box13"
        Me.Box13.Size = New System.Drawing.Size(60, 60)
        Me.Box13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box13.TabIndex = 65
        Me.Box13.TabStop = False
        '
        'Box12
        '
        Me.Box12.AllowDrop = True
        Me.Box12.Location = New System.Drawing.Point(128, 128)
        Me.Box12.Name = "Box12"
        Me.Box12.Size = New System.Drawing.Size(60, 60)
        Me.Box12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box12.TabIndex = 64
        Me.Box12.TabStop = False
        '
        'Box11
        '
        Me.Box11.AllowDrop = True
        Me.Box11.Location = New System.Drawing.Point(68, 128)
        Me.Box11.Name = "Box11"
        Me.Box11.Size = New System.Drawing.Size(60, 60)
        Me.Box11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box11.TabIndex = 63
        Me.Box11.TabStop = False
        '
        'Box10
        '
        Me.Box10.AllowDrop = True
        Me.Box10.Location = New System.Drawing.Point(8, 128)
        Me.Box10.Name = "Box10"
        Me.Box10.Size = New System.Drawing.Size(60, 60)
        Me.Box10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box10.TabIndex = 62
        Me.Box10.TabStop = False
        '
        'Box9
        '
        Me.Box9.AllowDrop = True
        Me.Box9.Location = New System.Drawing.Point(248, 68)
        Me.Box9.Name = "Box9"
        Me.Box9.Size = New System.Drawing.Size(60, 60)
        Me.Box9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box9.TabIndex = 61
        Me.Box9.TabStop = False
        '
        'Box8
        '
        Me.Box8.AllowDrop = True
        Me.Box8.Location = New System.Drawing.Point(188, 68)
        Me.Box8.Name = "Box8"
        Me.Box8.Size = New System.Drawing.Size(60, 60)
        Me.Box8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box8.TabIndex = 60
        Me.Box8.TabStop = False
        '
        'Box7
        '
        Me.Box7.AllowDrop = True
        Me.Box7.Location = New System.Drawing.Point(128, 68)
        Me.Box7.Name = "Box7"
        Me.Box7.Size = New System.Drawing.Size(60, 60)
        Me.Box7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box7.TabIndex = 59
        Me.Box7.TabStop = False
        '
        'Box6
        '
        Me.Box6.AllowDrop = True
        Me.Box6.Location = New System.Drawing.Point(68, 68)
        Me.Box6.Name = "Box6"
        Me.Box6.Size = New System.Drawing.Size(60, 60)
        Me.Box6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box6.TabIndex = 58
        Me.Box6.TabStop = False
        '
        'Box5
        '
        Me.Box5.AllowDrop = True
        Me.Box5.Location = New System.Drawing.Point(8, 68)
        Me.Box5.Name = "Box5"
        Me.Box5.Size = New System.Drawing.Size(60, 60)
        Me.Box5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box5.TabIndex = 57
        Me.Box5.TabStop = False
        '
        'Box4
        '
        Me.Box4.AllowDrop = True
        Me.Box4.Location = New System.Drawing.Point(248, 8)
        Me.Box4.Name = "Box4"
        Me.Box4.Size = New System.Drawing.Size(60, 60)
        Me.Box4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box4.TabIndex = 56
        Me.Box4.TabStop = False
        '
        'Box3
        '
        Me.Box3.AllowDrop = True
        Me.Box3.Location = New System.Drawing.Point(188, 8)
        Me.Box3.Name = "Box3"
        Me.Box3.Size = New System.Drawing.Size(60, 60)
        Me.Box3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box3.TabIndex = 55
        Me.Box3.TabStop = False
        '
        'Box2
        '
        Me.Box2.AllowDrop = True
        Me.Box2.Location = New System.Drawing.Point(128, 8)
        Me.Box2.Name = "Box2"
        Me.Box2.Size = New System.Drawing.Size(60, 60)
        Me.Box2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box2.TabIndex = 54
        Me.Box2.TabStop = False
        '
        'Box1
        '
        Me.Box1.AllowDrop = True
        Me.Box1.BackColor = System.Drawing.Color.Gray
        Me.Box1.Location = New System.Drawing.Point(68, 8)
        Me.Box1.Name = "Box1"
        Me.Box1.Size = New System.Drawing.Size(60, 60)
        Me.Box1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box1.TabIndex = 53
        Me.Box1.TabStop = False
        '
        'Box0
        '
        Me.Box0.AllowDrop = True
        Me.Box0.Location = New System.Drawing.Point(8, 8)
        Me.Box0.Name = "Box0"
        Me.Box0.Size = New System.Drawing.Size(60, 60)
        Me.Box0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Box0.TabIndex = 52
        Me.Box0.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(112, 316)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 32)
        Me.Button1.TabIndex = 51
        Me.Button1.Text = "スタート"
        '
        'PictureBox3
        '
        Me.PictureBox3.AllowDrop = True
        Me.PictureBox3.Image = Global.sotu.My.Resources.Resources.o_c
        Me.PictureBox3.Location = New System.Drawing.Point(324, 140)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 47
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = "c"
        '
        'PictureBox2
        '
        Me.PictureBox2.AllowDrop = True
        Me.PictureBox2.Image = Global.sotu.My.Resources.Resources.u_c
        Me.PictureBox2.Location = New System.Drawing.Point(324, 74)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 46
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = "c"
        '
        'PictureBox1
        '
        Me.PictureBox1.AllowDrop = True
        Me.PictureBox1.Image = Global.sotu.My.Resources.Resources.i_c
        Me.PictureBox1.Location = New System.Drawing.Point(324, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 45
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = "c"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 356)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 24)
        Me.Label1.TabIndex = 50
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(216, 316)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 32)
        Me.Button2.TabIndex = 53
        Me.Button2.Text = "クリア"
        '
        'Timer1
        '
        '
        'Timer2
        '
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 320)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 23)
        Me.Button3.TabIndex = 54
        Me.Button3.Text = "テスト"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(590, 388)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.Box15)
        Me.Controls.Add(Me.Box16)
        Me.Controls.Add(Me.Box24)
        Me.Controls.Add(Me.Box17)
        Me.Controls.Add(Me.Box18)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Box14)
        Me.Controls.Add(Me.Box23)
        Me.Controls.Add(Me.Box22)
        Me.Controls.Add(Me.Box21)
        Me.Controls.Add(Me.Box20)
        Me.Controls.Add(Me.Box19)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.Box13)
        Me.Controls.Add(Me.Box12)
        Me.Controls.Add(Me.Box11)
        Me.Controls.Add(Me.Box10)
        Me.Controls.Add(Me.Box9)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.Box8)
        Me.Controls.Add(Me.Box7)
        Me.Controls.Add(Me.Box6)
        Me.Controls.Add(Me.Box5)
        Me.Controls.Add(Me.Box4)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Box3)
        Me.Controls.Add(Me.Box2)
        Me.Controls.Add(Me.Box1)
        Me.Controls.Add(Me.Box0)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button2)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "実験装置"
        Me.ResumeLayout(False)

    End Sub

End Class
