Partial Class Form61
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''デザイナー サポートに必要なメソッドです。このメソッドの内容を
    '''コード エディターで変更しないでください。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton39 = New System.Windows.Forms.RadioButton()
        Me.RadioButton40 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButton38 = New System.Windows.Forms.RadioButton()
        Me.RadioButton37 = New System.Windows.Forms.RadioButton()
        Me.RadioButton32 = New System.Windows.Forms.RadioButton()
        Me.RadioButton33 = New System.Windows.Forms.RadioButton()
        Me.RadioButton34 = New System.Windows.Forms.RadioButton()
        Me.RadioButton35 = New System.Windows.Forms.RadioButton()
        Me.RadioButton36 = New System.Windows.Forms.RadioButton()
        Me.RadioButton31 = New System.Windows.Forms.RadioButton()
        Me.RadioButton30 = New System.Windows.Forms.RadioButton()
        Me.RadioButton29 = New System.Windows.Forms.RadioButton()
        Me.RadioButton28 = New System.Windows.Forms.RadioButton()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(1240, 138)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(39, 26)
        Me.Button20.TabIndex = 522
        Me.Button20.Text = "ヒント"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(1239, 138)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(39, 26)
        Me.Button19.TabIndex = 521
        Me.Button19.Text = "ヒント"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(1239, 137)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(39, 26)
        Me.Button18.TabIndex = 520
        Me.Button18.Text = "ヒント"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(1240, 138)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(39, 26)
        Me.Button17.TabIndex = 519
        Me.Button17.Text = "ヒント"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(1285, 137)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(39, 26)
        Me.Button16.TabIndex = 518
        Me.Button16.Text = "表示"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton39)
        Me.GroupBox3.Controls.Add(Me.RadioButton40)
        Me.GroupBox3.Location = New System.Drawing.Point(1246, 82)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(64, 51)
        Me.GroupBox3.TabIndex = 517
        Me.GroupBox3.TabStop = False
        '
        'RadioButton39
        '
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.Location = New System.Drawing.Point(6, 33)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(39, 16)
        Me.RadioButton39.TabIndex = 279
        Me.RadioButton39.TabStop = True
        Me.RadioButton39.Text = " 無"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'RadioButton40
        '
        Me.RadioButton40.AutoSize = True
        Me.RadioButton40.Checked = True
        Me.RadioButton40.Location = New System.Drawing.Point(6, 14)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton40.TabIndex = 278
        Me.RadioButton40.TabStop = True
        Me.RadioButton40.Text = "穴埋"
        Me.RadioButton40.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Honeydew
        Me.GroupBox5.Controls.Add(Me.RadioButton38)
        Me.GroupBox5.Controls.Add(Me.RadioButton37)
        Me.GroupBox5.Controls.Add(Me.RadioButton32)
        Me.GroupBox5.Controls.Add(Me.RadioButton33)
        Me.GroupBox5.Controls.Add(Me.RadioButton34)
        Me.GroupBox5.Controls.Add(Me.RadioButton35)
        Me.GroupBox5.Controls.Add(Me.RadioButton36)
        Me.GroupBox5.Controls.Add(Me.RadioButton31)
        Me.GroupBox5.Controls.Add(Me.RadioButton30)
        Me.GroupBox5.Controls.Add(Me.RadioButton29)
        Me.GroupBox5.Controls.Add(Me.RadioButton28)
        Me.GroupBox5.Controls.Add(Me.RadioButton27)
        Me.GroupBox5.Location = New System.Drawing.Point(825, 154)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(405, 41)
        Me.GroupBox5.TabIndex = 516
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "問題3"
        '
        'RadioButton38
        '
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.BackColor = System.Drawing.Color.LavenderBlush
        Me.RadioButton38.Location = New System.Drawing.Point(363, 18)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(31, 16)
        Me.RadioButton38.TabIndex = 294
        Me.RadioButton38.TabStop = True
        Me.RadioButton38.Text = "C"
        Me.RadioButton38.UseVisualStyleBackColor = False
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.BackColor = System.Drawing.Color.PaleTurquoise
        Me.RadioButton37.Location = New System.Drawing.Point(329, 18)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(31, 16)
        Me.RadioButton37.TabIndex = 294
        Me.RadioButton37.TabStop = True
        Me.RadioButton37.Text = "B"
        Me.RadioButton37.UseVisualStyleBackColor = False
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.BackColor = System.Drawing.Color.Thistle
        Me.RadioButton32.Location = New System.Drawing.Point(163, 18)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton32.TabIndex = 9
        Me.RadioButton32.TabStop = True
        Me.RadioButton32.Text = "6"
        Me.RadioButton32.UseVisualStyleBackColor = False
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.BackColor = System.Drawing.Color.LavenderBlush
        Me.RadioButton33.Location = New System.Drawing.Point(196, 18)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton33.TabIndex = 8
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Text = "7"
        Me.RadioButton33.UseVisualStyleBackColor = False
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton34.Location = New System.Drawing.Point(229, 18)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton34.TabIndex = 7
        Me.RadioButton34.TabStop = True
        Me.RadioButton34.Text = "8"
        Me.RadioButton34.UseVisualStyleBackColor = False
        '
        'RadioButton35
        '
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.BackColor = System.Drawing.Color.MintCream
        Me.RadioButton35.Location = New System.Drawing.Point(261, 18)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton35.TabIndex = 6
        Me.RadioButton35.TabStop = True
        Me.RadioButton35.Text = "9"
        Me.RadioButton35.UseVisualStyleBackColor = False
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.BackColor = System.Drawing.Color.LightYellow
        Me.RadioButton36.Location = New System.Drawing.Point(295, 18)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(31, 16)
        Me.RadioButton36.TabIndex = 5
        Me.RadioButton36.TabStop = True
        Me.RadioButton36.Text = "A"
        Me.RadioButton36.UseVisualStyleBackColor = False
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton31.Location = New System.Drawing.Point(131, 18)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton31.TabIndex = 4
        Me.RadioButton31.TabStop = True
        Me.RadioButton31.Text = "5"
        Me.RadioButton31.UseVisualStyleBackColor = False
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.BackColor = System.Drawing.Color.PowderBlue
        Me.RadioButton30.Location = New System.Drawing.Point(99, 18)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton30.TabIndex = 3
        Me.RadioButton30.TabStop = True
        Me.RadioButton30.Text = "4"
        Me.RadioButton30.UseVisualStyleBackColor = False
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.BackColor = System.Drawing.Color.LightCyan
        Me.RadioButton29.Checked = True
        Me.RadioButton29.Location = New System.Drawing.Point(68, 18)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton29.TabIndex = 2
        Me.RadioButton29.TabStop = True
        Me.RadioButton29.Text = "3"
        Me.RadioButton29.UseVisualStyleBackColor = False
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.BackColor = System.Drawing.Color.Aquamarine
        Me.RadioButton28.Location = New System.Drawing.Point(38, 18)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton28.TabIndex = 1
        Me.RadioButton28.TabStop = True
        Me.RadioButton28.Text = "2"
        Me.RadioButton28.UseVisualStyleBackColor = False
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.BackColor = System.Drawing.Color.MistyRose
        Me.RadioButton27.Location = New System.Drawing.Point(6, 18)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton27.TabIndex = 0
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Text = "1"
        Me.RadioButton27.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Honeydew
        Me.GroupBox4.Controls.Add(Me.RadioButton26)
        Me.GroupBox4.Controls.Add(Me.RadioButton25)
        Me.GroupBox4.Controls.Add(Me.RadioButton20)
        Me.GroupBox4.Controls.Add(Me.RadioButton21)
        Me.GroupBox4.Controls.Add(Me.RadioButton22)
        Me.GroupBox4.Controls.Add(Me.RadioButton23)
        Me.GroupBox4.Controls.Add(Me.RadioButton24)
        Me.GroupBox4.Controls.Add(Me.RadioButton19)
        Me.GroupBox4.Controls.Add(Me.RadioButton18)
        Me.GroupBox4.Controls.Add(Me.RadioButton17)
        Me.GroupBox4.Controls.Add(Me.RadioButton16)
        Me.GroupBox4.Controls.Add(Me.RadioButton15)
        Me.GroupBox4.Location = New System.Drawing.Point(419, 155)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(405, 41)
        Me.GroupBox4.TabIndex = 515
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "問題2"
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.BackColor = System.Drawing.Color.LavenderBlush
        Me.RadioButton26.Location = New System.Drawing.Point(363, 18)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(31, 16)
        Me.RadioButton26.TabIndex = 294
        Me.RadioButton26.TabStop = True
        Me.RadioButton26.Text = "C"
        Me.RadioButton26.UseVisualStyleBackColor = False
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.BackColor = System.Drawing.Color.PaleTurquoise
        Me.RadioButton25.Location = New System.Drawing.Point(329, 18)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(31, 16)
        Me.RadioButton25.TabIndex = 294
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Text = "B"
        Me.RadioButton25.UseVisualStyleBackColor = False
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.BackColor = System.Drawing.Color.Thistle
        Me.RadioButton20.Location = New System.Drawing.Point(163, 18)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton20.TabIndex = 9
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "6"
        Me.RadioButton20.UseVisualStyleBackColor = False
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.BackColor = System.Drawing.Color.LavenderBlush
        Me.RadioButton21.Location = New System.Drawing.Point(196, 18)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton21.TabIndex = 8
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Text = "7"
        Me.RadioButton21.UseVisualStyleBackColor = False
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton22.Location = New System.Drawing.Point(229, 18)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton22.TabIndex = 7
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "8"
        Me.RadioButton22.UseVisualStyleBackColor = False
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.BackColor = System.Drawing.Color.MintCream
        Me.RadioButton23.Location = New System.Drawing.Point(261, 18)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton23.TabIndex = 6
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Text = "9"
        Me.RadioButton23.UseVisualStyleBackColor = False
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.BackColor = System.Drawing.Color.LightYellow
        Me.RadioButton24.Location = New System.Drawing.Point(295, 18)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(31, 16)
        Me.RadioButton24.TabIndex = 5
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Text = "A"
        Me.RadioButton24.UseVisualStyleBackColor = False
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton19.Location = New System.Drawing.Point(131, 18)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton19.TabIndex = 4
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "5"
        Me.RadioButton19.UseVisualStyleBackColor = False
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.BackColor = System.Drawing.Color.PowderBlue
        Me.RadioButton18.Location = New System.Drawing.Point(99, 18)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton18.TabIndex = 3
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "4"
        Me.RadioButton18.UseVisualStyleBackColor = False
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.BackColor = System.Drawing.Color.LightCyan
        Me.RadioButton17.Location = New System.Drawing.Point(68, 18)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton17.TabIndex = 2
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "3"
        Me.RadioButton17.UseVisualStyleBackColor = False
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.BackColor = System.Drawing.Color.Aquamarine
        Me.RadioButton16.Checked = True
        Me.RadioButton16.Location = New System.Drawing.Point(38, 18)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton16.TabIndex = 1
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "2"
        Me.RadioButton16.UseVisualStyleBackColor = False
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.BackColor = System.Drawing.Color.MistyRose
        Me.RadioButton15.Location = New System.Drawing.Point(6, 18)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton15.TabIndex = 0
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "1"
        Me.RadioButton15.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(89, 107)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(34, 26)
        Me.Button13.TabIndex = 514
        Me.Button13.Text = "問C"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(49, 107)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(34, 26)
        Me.Button14.TabIndex = 513
        Me.Button14.Text = "問B"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(9, 107)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(34, 26)
        Me.Button15.TabIndex = 512
        Me.Button15.Text = "問A"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(89, 75)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(34, 26)
        Me.Button10.TabIndex = 511
        Me.Button10.Text = "問9"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(49, 75)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(34, 26)
        Me.Button11.TabIndex = 510
        Me.Button11.Text = "問8"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(9, 75)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(34, 26)
        Me.Button12.TabIndex = 509
        Me.Button12.Text = "問7"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(89, 43)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(34, 26)
        Me.Button4.TabIndex = 508
        Me.Button4.Text = "問6"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(49, 43)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(34, 26)
        Me.Button5.TabIndex = 507
        Me.Button5.Text = "問5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(9, 43)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(34, 26)
        Me.Button6.TabIndex = 506
        Me.Button6.Text = "問4"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.MintCream
        Me.Label1.Location = New System.Drawing.Point(7, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 505
        Me.Label1.Text = "印刷選択"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Honeydew
        Me.GroupBox2.Controls.Add(Me.RadioButton14)
        Me.GroupBox2.Controls.Add(Me.RadioButton13)
        Me.GroupBox2.Controls.Add(Me.RadioButton8)
        Me.GroupBox2.Controls.Add(Me.RadioButton9)
        Me.GroupBox2.Controls.Add(Me.RadioButton10)
        Me.GroupBox2.Controls.Add(Me.RadioButton11)
        Me.GroupBox2.Controls.Add(Me.RadioButton12)
        Me.GroupBox2.Controls.Add(Me.RadioButton7)
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 156)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(405, 41)
        Me.GroupBox2.TabIndex = 504
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "問題1"
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.BackColor = System.Drawing.Color.LavenderBlush
        Me.RadioButton14.Location = New System.Drawing.Point(363, 18)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(31, 16)
        Me.RadioButton14.TabIndex = 294
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "C"
        Me.RadioButton14.UseVisualStyleBackColor = False
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.BackColor = System.Drawing.Color.PaleTurquoise
        Me.RadioButton13.Location = New System.Drawing.Point(329, 18)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(31, 16)
        Me.RadioButton13.TabIndex = 294
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "B"
        Me.RadioButton13.UseVisualStyleBackColor = False
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.BackColor = System.Drawing.Color.Thistle
        Me.RadioButton8.Location = New System.Drawing.Point(163, 18)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton8.TabIndex = 9
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "6"
        Me.RadioButton8.UseVisualStyleBackColor = False
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.BackColor = System.Drawing.Color.LavenderBlush
        Me.RadioButton9.Location = New System.Drawing.Point(196, 18)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton9.TabIndex = 8
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "7"
        Me.RadioButton9.UseVisualStyleBackColor = False
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton10.Location = New System.Drawing.Point(229, 18)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton10.TabIndex = 7
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "8"
        Me.RadioButton10.UseVisualStyleBackColor = False
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.BackColor = System.Drawing.Color.MintCream
        Me.RadioButton11.Location = New System.Drawing.Point(261, 18)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton11.TabIndex = 6
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "9"
        Me.RadioButton11.UseVisualStyleBackColor = False
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.BackColor = System.Drawing.Color.LightYellow
        Me.RadioButton12.Location = New System.Drawing.Point(295, 18)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(31, 16)
        Me.RadioButton12.TabIndex = 5
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "A"
        Me.RadioButton12.UseVisualStyleBackColor = False
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton7.Location = New System.Drawing.Point(131, 18)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton7.TabIndex = 4
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "5"
        Me.RadioButton7.UseVisualStyleBackColor = False
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.BackColor = System.Drawing.Color.PowderBlue
        Me.RadioButton6.Location = New System.Drawing.Point(99, 18)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton6.TabIndex = 3
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "4"
        Me.RadioButton6.UseVisualStyleBackColor = False
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.BackColor = System.Drawing.Color.LightCyan
        Me.RadioButton5.Location = New System.Drawing.Point(68, 18)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton5.TabIndex = 2
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "3"
        Me.RadioButton5.UseVisualStyleBackColor = False
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.BackColor = System.Drawing.Color.Aquamarine
        Me.RadioButton4.Location = New System.Drawing.Point(38, 18)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "2"
        Me.RadioButton4.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.BackColor = System.Drawing.Color.MistyRose
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 18)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "1"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox3.Location = New System.Drawing.Point(135, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1090, 140)
        Me.PictureBox3.TabIndex = 502
        Me.PictureBox3.TabStop = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(1240, 137)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(39, 26)
        Me.Button9.TabIndex = 501
        Me.Button9.Text = "ヒント"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(1240, 11)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(85, 26)
        Me.Button8.TabIndex = 500
        Me.Button8.Text = "3題印刷"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(1239, 167)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(86, 26)
        Me.Button7.TabIndex = 499
        Me.Button7.Text = "答え"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(89, 10)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(34, 26)
        Me.Button3.TabIndex = 498
        Me.Button3.Text = "問3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(49, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 26)
        Me.Button2.TabIndex = 497
        Me.Button2.Text = "問2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(9, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(34, 26)
        Me.Button1.TabIndex = 496
        Me.Button1.Text = "問1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(1247, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(64, 51)
        Me.GroupBox1.TabIndex = 503
        Me.GroupBox1.TabStop = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(6, 33)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton2.TabIndex = 279
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "細字"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 14)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton1.TabIndex = 278
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "太字"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(17, 203)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1300, 600)
        Me.PictureBox1.TabIndex = 495
        Me.PictureBox1.TabStop = False
        '
        'Form61
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1351, 812)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "Form61"
        Me.Text = "Form61"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
