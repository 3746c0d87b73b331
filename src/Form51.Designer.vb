Partial Class Form51
    Inherits Kumi

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(7, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(34, 26)
        Me.Button1.TabIndex = 407
        Me.Button1.Text = "問1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(47, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 26)
        Me.Button2.TabIndex = 408
        Me.Button2.Text = "問2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(87, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(34, 26)
        Me.Button3.TabIndex = 409
        Me.Button3.Text = "問3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(7, 39)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(34, 26)
        Me.Button6.TabIndex = 417
        Me.Button6.Text = "問4"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(47, 39)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(34, 26)
        Me.Button5.TabIndex = 418
        Me.Button5.Text = "問5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(87, 39)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(34, 26)
        Me.Button4.TabIndex = 419
        Me.Button4.Text = "問6"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(7, 71)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(34, 26)
        Me.Button12.TabIndex = 420
        Me.Button12.Text = "問7"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(47, 71)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(34, 26)
        Me.Button11.TabIndex = 421
        Me.Button11.Text = "問8"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(87, 71)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(34, 26)
        Me.Button10.TabIndex = 422
        Me.Button10.Text = "問9"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(7, 103)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(34, 26)
        Me.Button15.TabIndex = 423
        Me.Button15.Text = "問A"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(47, 103)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(34, 26)
        Me.Button14.TabIndex = 424
        Me.Button14.Text = "問B"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(87, 103)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(34, 26)
        Me.Button13.TabIndex = 425
        Me.Button13.Text = "問C"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(1237, 163)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(86, 26)
        Me.Button7.TabIndex = 410
        Me.Button7.Text = "答え"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(1283, 133)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(39, 26)
        Me.Button16.TabIndex = 429
        Me.Button16.Text = "表示"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(1238, 133)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(39, 26)
        Me.Button9.TabIndex = 412
        Me.Button9.Text = "ヒント"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(1238, 133)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(39, 26)
        Me.Button17.TabIndex = 437
        Me.Button17.Text = "ヒント"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(1238, 133)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(39, 26)
        Me.Button18.TabIndex = 438
        Me.Button18.Text = "ヒント"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(1238, 133)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(39, 26)
        Me.Button19.TabIndex = 439
        Me.Button19.Text = "ヒント"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(1238, 133)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(39, 26)
        Me.Button20.TabIndex = 440
        Me.Button20.Text = "ヒント"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(15, 199)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1300, 600)
        Me.PictureBox1.TabIndex = 406
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox3.Location = New System.Drawing.Point(133, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1090, 140)
        Me.PictureBox3.TabIndex = 413
        Me.PictureBox3.TabStop = False
        '
        'Form51
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1341, 805)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "Form51"
        Me.Text = "Form51"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
