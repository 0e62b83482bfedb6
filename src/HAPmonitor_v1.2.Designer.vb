Partial Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button_AT1ON.Name = "Button_AT1ON"
        Me.Button_AT1ON.Size = New System.Drawing.Size(62, 38)
        Me.Button_AT1ON.TabIndex = 105
        Me.Button_AT1ON.Text = "実行"
        Me.Button_AT1ON.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.Location = New System.Drawing.Point(6, 99)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(153, 16)
        Me.Label52.TabIndex = 111
        Me.Label52.Text = "・中温ゾーンＡＴ2"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.Location = New System.Drawing.Point(6, 10)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(153, 16)
        Me.Label57.TabIndex = 110
        Me.Label57.Text = "・低温ゾーンＡＴ1"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(97, 234)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(25, 16)
        Me.Label55.TabIndex = 108
        Me.Label55.Text = "℃"
        '
        'Label53
        '
        Me.Label53.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(97, 136)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(25, 16)
        Me.Label53.TabIndex = 105
        Me.Label53.Text = "℃"
        '
        'Label51
        '
        Me.Label51.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(97, 46)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(25, 16)
        Me.Label51.TabIndex = 102
        Me.Label51.Text = "℃"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox9)
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(850, 485)
        Me.TabPage4.TabIndex = 6
        Me.TabPage4.Text = "プログラム運転画面"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label56)
        Me.GroupBox9.Controls.Add(Me.Label_pro_SV)
        Me.GroupBox9.Controls.Add(Me.Label58)
        Me.GroupBox9.Controls.Add(Me.CheckBox_re_pro)
        Me.GroupBox9.Controls.Add(Me.Label_re_pro)
        Me.GroupBox9.Controls.Add(Me.CheckBox_MV_prog)
        Me.GroupBox9.Controls.Add(Me.Label_output_prog)
        Me.GroupBox9.Controls.Add(Me.CheckBox_step_m)
        Me.GroupBox9.Controls.Add(Me.CheckBox_step_n)
        Me.GroupBox9.Controls.Add(Me.CheckBox_pro_con)
        Me.GroupBox9.Controls.Add(Me.CheckBox_opMode_prog)
        Me.GroupBox9.Controls.Add(Me.Label_step_m)
        Me.GroupBox9.Controls.Add(Me.Label_step_n)
        Me.GroupBox9.Controls.Add(Me.Label_pro_con)
        Me.GroupBox9.Controls.Add(Me.Label_opMode_prog)
        Me.GroupBox9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(15, 314)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(807, 162)
        Me.GroupBox9.TabIndex = 95
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "運転状態"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(608, 44)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(190, 16)
        Me.Label56.TabIndex = 105
        Me.Label56.Text = "実行中ステップの目標温度"
        '
        'Label_pro_SV
        '
        Me.Label_pro_SV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_pro_SV.AutoSize = True
        Me.Label_pro_SV.Font = New System.Drawing.Font("Lucida Sans Unicode", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_pro_SV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_pro_SV.Location = New System.Drawing.Point(690, 71)
        Me.Label_pro_SV.Name = "Label_pro_SV"
        Me.Label_pro_SV.Size = New System.Drawing.Size(84, 25)
        Me.Label_pro_SV.TabIndex = 104
        Me.Label_pro_SV.Text = "----℃"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.Location = New System.Drawing.Point(642, 75)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(42, 16)
        Me.Label58.TabIndex = 103
        Me.Label58.Text = "ＳＶ："
        '
        'CheckBox_re_pro
        '
        Me.CheckBox_re_pro.AutoSize = True
        Me.CheckBox_re_pro.Location = New System.Drawing.Point(342, 122)
        Me.CheckBox_re_pro.Name = "CheckBox_re_pro"
        Me.CheckBox_re_pro.Size = New System.Drawing.Size(189, 20)
        Me.CheckBox_re_pro.TabIndex = 92
        Me.CheckBox_re_pro.Text = "繰り返し回数　　 ："
        Me.CheckBox_re_pro.UseVisualStyleBackColor = True
        '
        'Label_re_pro
        '
        Me.Label_re_pro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_re_pro.AutoSize = True
        Me.Label_re_pro.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_re_pro.Location = New System.Drawing.Point(534, 124)
        Me.Label_re_pro.Name = "Label_re_pro"
        Me.Label_re_pro.Size = New System.Drawing.Size(40, 16)
        Me.Label_re_pro.TabIndex = 91
        Me.Label_re_pro.Text = "----"
        '
        'CheckBox_MV_prog
        '
        Me.CheckBox_MV_prog.AutoSize = True
        Me.CheckBox_MV_prog.Location = New System.Drawing.Point(15, 122)
        Me.CheckBox_MV_prog.Name = "CheckBox_MV_prog"
        Me.CheckBox_MV_prog.Size = New System.Drawing.Size(129, 20)
        Me.CheckBox_MV_prog.TabIndex = 90
        Me.CheckBox_MV_prog.Text = "制御出力値："
        Me.CheckBox_MV_prog.UseVisualStyleBackColor = True
        '
        'Label_output_prog
        '
        Me.Label_output_prog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_output_prog.AutoSize = True
        Me.Label_output_prog.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_output_prog.Location = New System.Drawing.Point(141, 124)
        Me.Label_output_prog.Name = "Label_output_prog"
        Me.Label_output_prog.Size = New System.Drawing.Size(40, 16)
        Me.Label_output_prog.TabIndex = 89
        Me.Label_output_prog.Text = "----"
        '
        'CheckBox_step_m
        '
        Me.CheckBox_step_m.AutoSize = True
        Me.CheckBox_step_m.Location = New System.Drawing.Point(342, 82)
        Me.CheckBox_step_m.Name = "CheckBox_step_m"
        Me.CheckBox_step_m.Size = New System.Drawing.Size(189, 20)
        Me.CheckBox_step_m.TabIndex = 88
        Me.CheckBox_step_m.Text = "ステップ残時間 　："
        Me.CheckBox_step_m.UseVisualStyleBackColor = True
        '
        'CheckBox_step_n
        '
        Me.CheckBox_step_n.AutoSize = True
        Me.CheckBox_step_n.Location = New System.Drawing.Point(342, 42)
        Me.CheckBox_step_n.Name = "CheckBox_step_n"
        Me.CheckBox_step_n.Size = New System.Drawing.Size(190, 20)
        Me.CheckBox_step_n.TabIndex = 87
        Me.CheckBox_step_n.Text = "実行中ステップNo.："
        Me.CheckBox_step_n.UseVisualStyleBackColor = True
        '
        'CheckBox_pro_con
        '
        Me.CheckBox_pro_con.AutoSize = True
        Me.CheckBox_pro_con.Location = New System.Drawing.Point(15, 82)
        Me.CheckBox_pro_con.Name = "CheckBox_pro_con"
        Me.CheckBox_pro_con.Size = New System.Drawing.Size(163, 20)
        Me.CheckBox_pro_con.TabIndex = 86
        Me.CheckBox_pro_con.Text = "プログラム運転："
        Me.CheckBox_pro_con.UseVisualStyleBackColor = True
        '
        'CheckBox_opMode_prog
        '
        Me.CheckBox_opMode_prog.AutoSize = True
        Me.CheckBox_opMode_prog.Location = New System.Drawing.Point(15, 42)
        Me.CheckBox_opMode_prog.Name = "CheckBox_opMode_prog"
        Me.CheckBox_opMode_prog.Size = New System.Drawing.Size(129, 20)
        Me.CheckBox_opMode_prog.TabIndex = 85
        Me.CheckBox_opMode_prog.Text = "運転状態　："
        Me.CheckBox_opMode_prog.UseVisualStyleBackColor = True
        '
        'Label_step_m
        '
        Me.Label_step_m.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_step_m.AutoSize = True
        Me.Label_step_m.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_step_m.Location = New System.Drawing.Point(534, 84)
        Me.Label_step_m.Name = "Label_step_m"
        Me.Label_step_m.Size = New System.Drawing.Size(40, 16)
        Me.Label_step_m.TabIndex = 83
        Me.Label_step_m.Text = "----"
        '
        'Label_step_n
        '
        Me.Label_step_n.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_step_n.AutoSize = True
        Me.Label_step_n.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_step_n.Location = New System.Drawing.Point(534, 44)
        Me.Label_step_n.Name = "Label_step_n"
        Me.Label_step_n.Size = New System.Drawing.Size(40, 16)
        Me.Label_step_n.TabIndex = 82
        Me.Label_step_n.Text = "----"
        '
        'Label_pro_con
        '
        Me.Label_pro_con.AutoSize = True
        Me.Label_pro_con.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_pro_con.Location = New System.Drawing.Point(181, 84)
        Me.Label_pro_con.Name = "Label_pro_con"
        Me.Label_pro_con.Size = New System.Drawing.Size(40, 16)
        Me.Label_pro_con.TabIndex = 80
        Me.Label_pro_con.Text = "----"
        '
        'Label_opMode_prog
        '
        Me.Label_opMode_prog.AutoSize = True
        Me.Label_opMode_prog.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_opMode_prog.Location = New System.Drawing.Point(143, 44)
        Me.Label_opMode_prog.Name = "Label_opMode_prog"
        Me.Label_opMode_prog.Size = New System.Drawing.Size(40, 16)
        Me.Label_opMode_prog.TabIndex = 78
        Me.Label_opMode_prog.Text = "----"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label66)
        Me.GroupBox8.Controls.Add(Me.Button_stopAll_prog)
        Me.GroupBox8.Controls.Add(Me.Button_hotair_prog)
        Me.GroupBox8.Controls.Add(Me.Button_blower_prog)
        Me.GroupBox8.Controls.Add(Me.Button_run_prog)
        Me.GroupBox8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(424, 24)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(398, 271)
        Me.GroupBox8.TabIndex = 94
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "運転操作"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(138, 19)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(196, 16)
        Me.Label66.TabIndex = 118
        Me.Label66.Text = "外部制御有効設定［ON］"
        Me.Label66.Visible = False
        '
        'Button_stopAll_prog
        '
        Me.Button_stopAll_prog.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_stopAll_prog.Location = New System.Drawing.Point(71, 215)
        Me.Button_stopAll_prog.Name = "Button_stopAll_prog"
        Me.Button_stopAll_prog.Size = New System.Drawing.Size(264, 32)
        Me.Button_stopAll_prog.TabIndex = 37
        Me.Button_stopAll_prog.Text = "停止"
        Me.Button_stopAll_prog.UseVisualStyleBackColor = True
        '
        'Button_hotair_prog
        '
        Me.Button_hotair_prog.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_hotair_prog.Location = New System.Drawing.Point(72, 162)
        Me.Button_hotair_prog.Name = "Button_hotair_prog"
        Me.Button_hotair_prog.Size = New System.Drawing.Size(262, 30)
        Me.Button_hotair_prog.TabIndex = 36
        Me.Button_hotair_prog.Text = "熱風運転"
        Me.Button_hotair_prog.UseVisualStyleBackColor = True
        '
        'Button_blower_prog
        '
        Me.Button_blower_prog.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_blower_prog.Location = New System.Drawing.Point(71, 106)
        Me.Button_blower_prog.Name = "Button_blower_prog"
        Me.Button_blower_prog.Size = New System.Drawing.Size(263, 30)
        Me.Button_blower_prog.TabIndex = 35
        Me.Button_blower_prog.Text = "送風運転"
        Me.Button_blower_prog.UseVisualStyleBackColor = True
        '
        'Button_run_prog
        '
        Me.Button_run_prog.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_run_prog.Location = New System.Drawing.Point(72, 51)
        Me.Button_run_prog.Name = "Button_run_prog"
        Me.Button_run_prog.Size = New System.Drawing.Size(263, 30)
        Me.Button_run_prog.TabIndex = 33
        Me.Button_run_prog.Text = "プログラム運転"
        Me.Button_run_prog.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CheckBox_isel_prog)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.CheckBox_ALPV_prog)
        Me.GroupBox7.Controls.Add(Me.Label_measureTemp_ALPV_prog)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.Label_ISEL_prog)
        Me.GroupBox7.Controls.Add(Me.Label_measureTemp_prog)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(15, 23)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(381, 272)
        Me.GroupBox7.TabIndex = 91
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "測定温度"
        '
        'CheckBox_isel_prog
        '
        Me.CheckBox_isel_prog.AutoSize = True
        Me.CheckBox_isel_prog.Location = New System.Drawing.Point(52, 181)
        Me.CheckBox_isel_prog.Name = "CheckBox_isel_prog"
        Me.CheckBox_isel_prog.Size = New System.Drawing.Size(129, 20)
        Me.CheckBox_isel_prog.TabIndex = 99
        Me.CheckBox_isel_prog.Text = "センサー設定"
        Me.CheckBox_isel_prog.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(31, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 16)
        Me.Label4.TabIndex = 98
        Me.Label4.Text = "制御用センサー温度"
        '
        'CheckBox_ALPV_prog
        '
        Me.CheckBox_ALPV_prog.AutoSize = True
        Me.CheckBox_ALPV_prog.Location = New System.Drawing.Point(52, 136)
        Me.CheckBox_ALPV_prog.Name = "CheckBox_ALPV_prog"
        Me.CheckBox_ALPV_prog.Size = New System.Drawing.Size(112, 20)
        Me.CheckBox_ALPV_prog.TabIndex = 97
        Me.CheckBox_ALPV_prog.Text = "ＡＬＰＶ："
        Me.CheckBox_ALPV_prog.UseVisualStyleBackColor = True
        '
        'Label_measureTemp_ALPV_prog
        '
        Me.Label_measureTemp_ALPV_prog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_measureTemp_ALPV_prog.AutoSize = True
        Me.Label_measureTemp_ALPV_prog.Font = New System.Drawing.Font("Lucida Sans Unicode", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_measureTemp_ALPV_prog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_measureTemp_ALPV_prog.Location = New System.Drawing.Point(157, 131)
        Me.Label_measureTemp_ALPV_prog.Name = "Label_measureTemp_ALPV_prog"
        Me.Label_measureTemp_ALPV_prog.Size = New System.Drawing.Size(84, 25)
        Me.Label_measureTemp_ALPV_prog.TabIndex = 96
        Me.Label_measureTemp_ALPV_prog.Text = "----℃"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(31, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 16)
        Me.Label13.TabIndex = 95
        Me.Label13.Text = "警報用センサー温度"
        '
        'Label_ISEL_prog
        '
        Me.Label_ISEL_prog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_ISEL_prog.AutoSize = True
        Me.Label_ISEL_prog.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ISEL_prog.Location = New System.Drawing.Point(97, 204)
        Me.Label_ISEL_prog.Name = "Label_ISEL_prog"
        Me.Label_ISEL_prog.Size = New System.Drawing.Size(44, 16)
        Me.Label_ISEL_prog.TabIndex = 93
        Me.Label_ISEL_prog.Text = "----"
        '
        'Label_measureTemp_prog
        '
        Me.Label_measureTemp_prog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_measureTemp_prog.AutoSize = True
        Me.Label_measureTemp_prog.Font = New System.Drawing.Font("Lucida Sans Unicode", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_measureTemp_prog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_measureTemp_prog.Location = New System.Drawing.Point(115, 62)
        Me.Label_measureTemp_prog.Name = "Label_measureTemp_prog"
        Me.Label_measureTemp_prog.Size = New System.Drawing.Size(84, 25)
        Me.Label_measureTemp_prog.TabIndex = 90
        Me.Label_measureTemp_prog.Text = "----℃"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(67, 68)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 16)
        Me.Label17.TabIndex = 89
        Me.Label17.Text = "ＰＶ："
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TabControl_parameter_prg)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(850, 485)
        Me.TabPage7.TabIndex = 4
        Me.TabPage7.Text = "プログラム運転のパラメータ"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabControl_parameter_prg
        '
        Me.TabControl_parameter_prg.AllowDrop = True
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_opdisp_prg)
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_SETP)
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_STP0)
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_STP1)
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_STP2)
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_STP3)
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_STP4)
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_STP5)
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_STP6)
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_STP7)
        Me.TabControl_parameter_prg.Controls.Add(Me.TabPage_STP8)
        Me.TabControl_parameter_prg.Location = New System.Drawing.Point(6, 4)
        Me.TabControl_parameter_prg.Multiline = True
        Me.TabControl_parameter_prg.Name = "TabControl_parameter_prg"
        Me.TabControl_parameter_prg.SelectedIndex = 0
        Me.TabControl_parameter_prg.Size = New System.Drawing.Size(842, 478)
        Me.TabControl_parameter_prg.TabIndex = 2
        '
        'TabPage_opdisp_prg
        '
        Me.TabPage_opdisp_prg.Controls.Add(Me.Label27)
        Me.TabPage_opdisp_prg.Controls.Add(Me.Button_read_all_prg)
        Me.TabPage_opdisp_prg.Controls.Add(Me.Button_write_opdisp_prg)
        Me.TabPage_opdisp_prg.Controls.Add(Me.Button_read_opdisp_prg)
        Me.TabPage_opdisp_prg.Controls.Add(Me.DataGridView_opdisp_prg)
        Me.TabPage_opdisp_prg.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_opdisp_prg.Name = "TabPage_opdisp_prg"
        Me.TabPage_opdisp_prg.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_opdisp_prg.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_opdisp_prg.TabIndex = 5
        Me.TabPage_opdisp_prg.Text = "運転画面"
        Me.TabPage_opdisp_prg.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(17, 17)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(355, 21)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "プログラム運転有効時の運転画面"
        '
        'Button_read_all_prg
        '
        Me.Button_read_all_prg.Location = New System.Drawing.Point(390, 7)
        Me.Button_read_all_prg.Name = "Button_read_all_prg"
        Me.Button_read_all_prg.Size = New System.Drawing.Size(146, 37)
        Me.Button_read_all_prg.TabIndex = 7
        Me.Button_read_all_prg.Text = "全パラメータ 現在値" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "一括読み込み"
        Me.Button_read_all_prg.UseVisualStyleBackColor = True
        '
        'Button_write_opdisp_prg
        '
        Me.Button_write_opdisp_prg.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_opdisp_prg.Name = "Button_write_opdisp_prg"
        Me.Button_write_opdisp_prg.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_opdisp_prg.TabIndex = 6
        Me.Button_write_opdisp_prg.Text = "設定値 書き込み"
        Me.Button_write_opdisp_prg.UseVisualStyleBackColor = True
        '
        'Button_read_opdisp_prg
        '
        Me.Button_read_opdisp_prg.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_opdisp_prg.Name = "Button_read_opdisp_prg"
        Me.Button_read_opdisp_prg.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_opdisp_prg.TabIndex = 5
        Me.Button_read_opdisp_prg.Text = "現在値 読み込み"
        Me.Button_read_opdisp_prg.UseVisualStyleBackColor = True
        '
        'DataGridView_opdisp_prg
        '
        Me.DataGridView_opdisp_prg.AllowDrop = True
        Me.DataGridView_opdisp_prg.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.DataGridView_opdisp_prg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView_opdisp_prg.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_opdisp_prg.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_opdisp_prg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView_opdisp_prg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_opdisp_prg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_opdisp_prg.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView_opdisp_prg.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_opdisp_prg.Name = "DataGridView_opdisp_prg"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_opdisp_prg.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView_opdisp_prg.RowHeadersVisible = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_opdisp_prg.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView_opdisp_prg.RowTemplate.Height = 21
        Me.DataGridView_opdisp_prg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_opdisp_prg.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_opdisp_prg.TabIndex = 4
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn39.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn39.Frozen = True
        Me.DataGridViewTextBoxColumn39.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn39.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn39.Width = 74
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn40.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn40.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn40.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn40.Width = 82
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn41.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn41.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn41.Width = 54
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn42.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn42.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn42.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn42.Width = 66
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn43.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn43.HeaderText = "設定値　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn43.Width = 178
        '
        'TabPage_SETP
        '
        Me.TabPage_SETP.Controls.Add(Me.Label28)
        Me.TabPage_SETP.Controls.Add(Me.DataGridView_SETP)
        Me.TabPage_SETP.Controls.Add(Me.Button_write_SETP)
        Me.TabPage_SETP.Controls.Add(Me.Button_read_SETP)
        Me.TabPage_SETP.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_SETP.Name = "TabPage_SETP"
        Me.TabPage_SETP.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_SETP.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_SETP.TabIndex = 0
        Me.TabPage_SETP.Text = "SET.P プログラム基本設定"
        Me.TabPage_SETP.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(17, 17)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(289, 21)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "SET.P プログラム基本設定"
        '
        'DataGridView_SETP
        '
        Me.DataGridView_SETP.AllowDrop = True
        Me.DataGridView_SETP.AllowUserToAddRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        Me.DataGridView_SETP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView_SETP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_SETP.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SETP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView_SETP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_SETP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_SETP.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView_SETP.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_SETP.Name = "DataGridView_SETP"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SETP.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView_SETP.RowHeadersVisible = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_SETP.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView_SETP.RowTemplate.Height = 21
        Me.DataGridView_SETP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_SETP.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_SETP.TabIndex = 9
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn46.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn46.Frozen = True
        Me.DataGridViewTextBoxColumn46.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        Me.DataGridViewTextBoxColumn46.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn46.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn46.Width = 74
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn47.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn47.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn47.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn47.Width = 82
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn48.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn48.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        Me.DataGridViewTextBoxColumn48.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn48.Width = 54
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn49.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn49.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        Me.DataGridViewTextBoxColumn49.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn49.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn49.Width = 66
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn50.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn50.HeaderText = "設定値　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn50.Width = 178
        '
        'Button_write_SETP
        '
        Me.Button_write_SETP.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_SETP.Name = "Button_write_SETP"
        Me.Button_write_SETP.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_SETP.TabIndex = 3
        Me.Button_write_SETP.Text = "設定値 書き込み"
        Me.Button_write_SETP.UseVisualStyleBackColor = True
        '
        'Button_read_SETP
        '
        Me.Button_read_SETP.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_SETP.Name = "Button_read_SETP"
        Me.Button_read_SETP.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_SETP.TabIndex = 2
        Me.Button_read_SETP.Text = "現在値 読み込み"
        Me.Button_read_SETP.UseVisualStyleBackColor = True
        '
        'TabPage_STP0
        '
        Me.TabPage_STP0.Controls.Add(Me.Label30)
        Me.TabPage_STP0.Controls.Add(Me.DataGridView_STP0)
        Me.TabPage_STP0.Controls.Add(Me.Button_write_STP0)
        Me.TabPage_STP0.Controls.Add(Me.Button_read_STP0)
        Me.TabPage_STP0.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_STP0.Name = "TabPage_STP0"
        Me.TabPage_STP0.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_STP0.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_STP0.TabIndex = 1
        Me.TabPage_STP0.Text = "STP.0 ステップ0設定"
        Me.TabPage_STP0.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(17, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(232, 21)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "STP.0 ステップ0設定"
        '
        'DataGridView_STP0
        '
        Me.DataGridView_STP0.AllowDrop = True
        Me.DataGridView_STP0.AllowUserToAddRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        Me.DataGridView_STP0.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridView_STP0.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_STP0.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP0.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridView_STP0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_STP0.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn53, Me.DataGridViewTextBoxColumn54, Me.DataGridViewTextBoxColumn55, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_STP0.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridView_STP0.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_STP0.Name = "DataGridView_STP0"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP0.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridView_STP0.RowHeadersVisible = False
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_STP0.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridView_STP0.RowTemplate.Height = 21
        Me.DataGridView_STP0.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_STP0.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_STP0.TabIndex = 10
        '
        'DataGridViewTextBoxColumn53
        '
        Me.DataGridViewTextBoxColumn53.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn53.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn53.Frozen = True
        Me.DataGridViewTextBoxColumn53.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.ReadOnly = True
        Me.DataGridViewTextBoxColumn53.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn53.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn53.Width = 74
        '
        'DataGridViewTextBoxColumn54
        '
        Me.DataGridViewTextBoxColumn54.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn54.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn54.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        Me.DataGridViewTextBoxColumn54.ReadOnly = True
        Me.DataGridViewTextBoxColumn54.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn54.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn54.Width = 82
        '
        'DataGridViewTextBoxColumn55
        '
        Me.DataGridViewTextBoxColumn55.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn55.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn55.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.ReadOnly = True
        Me.DataGridViewTextBoxColumn55.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn55.Width = 54
        '
        'DataGridViewTextBoxColumn56
        '
        Me.DataGridViewTextBoxColumn56.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn56.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn56.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.ReadOnly = True
        Me.DataGridViewTextBoxColumn56.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn56.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn56.Width = 66
        '
        'DataGridViewTextBoxColumn57
        '
        Me.DataGridViewTextBoxColumn57.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn57.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn57.HeaderText = "設定値　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn57.Width = 178
        '
        'Button_write_STP0
        '
        Me.Button_write_STP0.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_STP0.Name = "Button_write_STP0"
        Me.Button_write_STP0.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_STP0.TabIndex = 5
        Me.Button_write_STP0.Text = "設定値 書き込み"
        Me.Button_write_STP0.UseVisualStyleBackColor = True
        '
        'Button_read_STP0
        '
        Me.Button_read_STP0.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_STP0.Name = "Button_read_STP0"
        Me.Button_read_STP0.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_STP0.TabIndex = 4
        Me.Button_read_STP0.Text = "現在値 読み込み"
        Me.Button_read_STP0.UseVisualStyleBackColor = True
        '
        'TabPage_STP1
        '
        Me.TabPage_STP1.Controls.Add(Me.Label32)
        Me.TabPage_STP1.Controls.Add(Me.DataGridView_STP1)
        Me.TabPage_STP1.Controls.Add(Me.Button_write_STP1)
        Me.TabPage_STP1.Controls.Add(Me.Button_read_STP1)
        Me.TabPage_STP1.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_STP1.Name = "TabPage_STP1"
        Me.TabPage_STP1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_STP1.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_STP1.TabIndex = 2
        Me.TabPage_STP1.Text = "STP.1 ステップ1設定"
        Me.TabPage_STP1.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(17, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(232, 21)
        Me.Label32.TabIndex = 12
        Me.Label32.Text = "STP.1 ステップ1設定"
        '
        'DataGridView_STP1
        '
        Me.DataGridView_STP1.AllowDrop = True
        Me.DataGridView_STP1.AllowUserToAddRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.White
        Me.DataGridView_STP1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridView_STP1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_STP1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridView_STP1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_STP1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn60, Me.DataGridViewTextBoxColumn61, Me.DataGridViewTextBoxColumn62, Me.DataGridViewTextBoxColumn63, Me.DataGridViewTextBoxColumn64})
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_STP1.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridView_STP1.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_STP1.Name = "DataGridView_STP1"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP1.RowHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridView_STP1.RowHeadersVisible = False
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_STP1.RowsDefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridView_STP1.RowTemplate.Height = 21
        Me.DataGridView_STP1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_STP1.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_STP1.TabIndex = 11
        '
        'DataGridViewTextBoxColumn60
        '
        Me.DataGridViewTextBoxColumn60.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
    End Sub
End Class
