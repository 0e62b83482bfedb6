Partial Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HAPmonitor_v1))
        Me.Label_EMS_on.Text = "  "
        Me.ComboBox_comport.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_comport.FormattingEnabled = True
        Me.ComboBox_comport.Location = New System.Drawing.Point(519, 91)
        Me.ComboBox_comport.Name = "ComboBox_comport"
        Me.ComboBox_comport.Size = New System.Drawing.Size(145, 24)
        Me.ComboBox_comport.Sorted = True
        Me.ComboBox_comport.TabIndex = 92
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(42, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(166, 16)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "1. 通信プロトコル（Prt）： "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NumericUpDown_slaveAdr.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_slaveAdr.Location = New System.Drawing.Point(229, 134)
        Me.NumericUpDown_slaveAdr.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.NumericUpDown_slaveAdr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_slaveAdr.Name = "NumericUpDown_slaveAdr"
        Me.NumericUpDown_slaveAdr.Size = New System.Drawing.Size(145, 23)
        Me.NumericUpDown_slaveAdr.TabIndex = 87
        Me.NumericUpDown_slaveAdr.Tag = ""
        Me.NumericUpDown_slaveAdr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown_slaveAdr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(42, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 16)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "2. スレーブアドレス（Adr）："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_COMconnect.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_COMconnect.Location = New System.Drawing.Point(578, 127)
        Me.Button_COMconnect.Name = "Button_COMconnect"
        Me.Button_COMconnect.Size = New System.Drawing.Size(86, 31)
        Me.Button_COMconnect.TabIndex = 83
        Me.Button_COMconnect.Text = "接続"
        Me.Button_COMconnect.UseVisualStyleBackColor = True
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(442, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 16)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "〇USB通信ポート 選択"
        Me.ComboBox_COMports.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_COMports.FormattingEnabled = True
        Me.ComboBox_COMports.Location = New System.Drawing.Point(249, 453)
        Me.ComboBox_COMports.Name = "ComboBox_COMports"
        Me.ComboBox_COMports.Size = New System.Drawing.Size(39, 24)
        Me.ComboBox_COMports.TabIndex = 81
        Me.ComboBox_COMports.Visible = False
        Me.NumericUpDown_ReadTimeout.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_ReadTimeout.Location = New System.Drawing.Point(229, 349)
        Me.NumericUpDown_ReadTimeout.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumericUpDown_ReadTimeout.Name = "NumericUpDown_ReadTimeout"
        Me.NumericUpDown_ReadTimeout.Size = New System.Drawing.Size(145, 23)
        Me.NumericUpDown_ReadTimeout.TabIndex = 80
        Me.NumericUpDown_ReadTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(376, 357)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(27, 16)
        Me.Label36.TabIndex = 79
        Me.Label36.Text = "ms"
        Me.Label35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(42, 352)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(170, 16)
        Me.Label35.TabIndex = 77
        Me.Label35.Text = "7. 応答遅延時間（Awt）："
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ComboBox_StopBits.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_StopBits.FormattingEnabled = True
        Me.ComboBox_StopBits.Items.AddRange(New Object() {"1bit", "2bit"})
        Me.ComboBox_StopBits.Location = New System.Drawing.Point(229, 305)
        Me.ComboBox_StopBits.Name = "ComboBox_StopBits"
        Me.ComboBox_StopBits.Size = New System.Drawing.Size(145, 24)
        Me.ComboBox_StopBits.TabIndex = 73
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(42, 309)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(163, 16)
        Me.Label10.TabIndex = 72
        Me.Label10.Text = "6. ストップビット長（Stb）："
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ComboBox_Parity.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_Parity.FormattingEnabled = True
        Me.ComboBox_Parity.Items.AddRange(New Object() {"none：機能なし", "even：偶数パリティ", "odd：奇数パリティ"})
        Me.ComboBox_Parity.Location = New System.Drawing.Point(229, 262)
        Me.ComboBox_Parity.Name = "ComboBox_Parity"
        Me.ComboBox_Parity.Size = New System.Drawing.Size(145, 24)
        Me.ComboBox_Parity.TabIndex = 71
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(42, 266)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(158, 16)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "5. パリティチェック（Pry）："
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ComboBox_DataBits.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_DataBits.FormattingEnabled = True
        Me.ComboBox_DataBits.Items.AddRange(New Object() {"7bit", "8bit"})
        Me.ComboBox_DataBits.Location = New System.Drawing.Point(229, 219)
        Me.ComboBox_DataBits.Name = "ComboBox_DataBits"
        Me.ComboBox_DataBits.Size = New System.Drawing.Size(145, 24)
        Me.ComboBox_DataBits.TabIndex = 69
        Me.Label31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(42, 223)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(125, 16)
        Me.Label31.TabIndex = 68
        Me.Label31.Text = "4. データ長（dAt）："
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ComboBox_BaudRate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_BaudRate.FormattingEnabled = True
        Me.ComboBox_BaudRate.Items.AddRange(New Object() {"4800bps", "9600bps", "19200bps", "38400bps"})
        Me.ComboBox_BaudRate.Location = New System.Drawing.Point(229, 176)
        Me.ComboBox_BaudRate.Name = "ComboBox_BaudRate"
        Me.ComboBox_BaudRate.Size = New System.Drawing.Size(145, 24)
        Me.ComboBox_BaudRate.TabIndex = 67
        Me.Label29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(42, 180)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(140, 16)
        Me.Label29.TabIndex = 66
        Me.Label29.Text = "3. 通信速度（bPS）："
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(50, Byte))
        Me.Label63.Location = New System.Drawing.Point(436, 288)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(408, 187)
        Me.Label63.TabIndex = 96
        Me.Label63.Text = resources.GetString("Label63.Text")
        Me.TabControl1.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Location = New System.Drawing.Point(12, 14)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(858, 511)
        Me.TabControl1.TabIndex = 40
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(850, 485)
        Me.TabPage10.TabIndex = 7
        Me.TabPage10.Text = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        Me.Button_EMS.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_EMS.Location = New System.Drawing.Point(876, 533)
        Me.Button_EMS.Name = "Button_EMS"
        Me.Button_EMS.Size = New System.Drawing.Size(82, 28)
        Me.Button_EMS.TabIndex = 99
        Me.Button_EMS.Text = "エラー解除"
        Me.Button_EMS.UseVisualStyleBackColor = True
        Me.Button_EMS.Visible = False
        Me.Button_re.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_re.Location = New System.Drawing.Point(869, 630)
        Me.Button_re.Name = "Button_re"
        Me.Button_re.Size = New System.Drawing.Size(24, 17)
        Me.Button_re.TabIndex = 100
        Me.Button_re.Text = "再読込"
        Me.Button_re.UseVisualStyleBackColor = True
        Me.Button_re.Visible = False
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(990, 135)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 20)
        Me.Label14.TabIndex = 101
        Me.Label14.Text = "ver.02.00"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Timer_log.Interval = 500
        Me.GroupBox10.Controls.Add(Me.Label_er_an2)
        Me.GroupBox10.Controls.Add(Me.Label_er_an)
        Me.GroupBox10.Controls.Add(Me.Label_er7)
        Me.GroupBox10.Controls.Add(Me.Label_er6)
        Me.GroupBox10.Controls.Add(Me.Label_er5)
        Me.GroupBox10.Controls.Add(Me.Label_er4)
        Me.GroupBox10.Controls.Add(Me.Label_er3)
        Me.GroupBox10.Controls.Add(Me.Label_er2)
        Me.GroupBox10.Controls.Add(Me.Label_er1)
        Me.GroupBox10.Controls.Add(Me.Label_er0)
        Me.GroupBox10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(876, 169)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(190, 355)
        Me.GroupBox10.TabIndex = 112
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "エラー情報"
        Me.Label_er_an2.AutoSize = True
        Me.Label_er_an2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_er_an2.Location = New System.Drawing.Point(13, 317)
        Me.Label_er_an2.Name = "Label_er_an2"
        Me.Label_er_an2.Size = New System.Drawing.Size(11, 13)
        Me.Label_er_an2.TabIndex = 121
        Me.Label_er_an2.Text = "."
        Me.Label_er_an2.Visible = False
        Me.Label_er_an.AutoSize = True
        Me.Label_er_an.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_er_an.Location = New System.Drawing.Point(13, 317)
        Me.Label_er_an.Name = "Label_er_an"
        Me.Label_er_an.Size = New System.Drawing.Size(11, 13)
        Me.Label_er_an.TabIndex = 120
        Me.Label_er_an.Text = "."
        Me.Label_er7.AutoSize = True
        Me.Label_er7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_er7.Location = New System.Drawing.Point(13, 281)
        Me.Label_er7.Name = "Label_er7"
        Me.Label_er7.Size = New System.Drawing.Size(11, 13)
        Me.Label_er7.TabIndex = 119
        Me.Label_er7.Text = "."
        Me.Label_er6.AutoSize = True
        Me.Label_er6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_er6.Location = New System.Drawing.Point(13, 245)
        Me.Label_er6.Name = "Label_er6"
        Me.Label_er6.Size = New System.Drawing.Size(11, 13)
        Me.Label_er6.TabIndex = 118
        Me.Label_er6.Text = "."
        Me.Label_er5.AutoSize = True
        Me.Label_er5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_er5.Location = New System.Drawing.Point(13, 209)
        Me.Label_er5.Name = "Label_er5"
        Me.Label_er5.Size = New System.Drawing.Size(11, 13)
        Me.Label_er5.TabIndex = 117
        Me.Label_er5.Text = "."
        Me.Label_er4.AutoSize = True
        Me.Label_er4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_er4.Location = New System.Drawing.Point(13, 173)
        Me.Label_er4.Name = "Label_er4"
        Me.Label_er4.Size = New System.Drawing.Size(11, 13)
        Me.Label_er4.TabIndex = 116
        Me.Label_er4.Text = "."
        Me.Label_er3.AutoSize = True
        Me.Label_er3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_er3.Location = New System.Drawing.Point(13, 137)
        Me.Label_er3.Name = "Label_er3"
        Me.Label_er3.Size = New System.Drawing.Size(11, 13)
        Me.Label_er3.TabIndex = 115
        Me.Label_er3.Text = "."
        Me.Label_er2.AutoSize = True
        Me.Label_er2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_er2.Location = New System.Drawing.Point(13, 101)
        Me.Label_er2.Name = "Label_er2"
        Me.Label_er2.Size = New System.Drawing.Size(11, 13)
        Me.Label_er2.TabIndex = 114
        Me.Label_er2.Text = "."
        Me.Label_er1.AutoSize = True
        Me.Label_er1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_er1.Location = New System.Drawing.Point(13, 65)
        Me.Label_er1.Name = "Label_er1"
        Me.Label_er1.Size = New System.Drawing.Size(11, 13)
        Me.Label_er1.TabIndex = 113
        Me.Label_er1.Text = "."
        Me.Label_er0.AutoSize = True
        Me.Label_er0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_er0.Location = New System.Drawing.Point(13, 29)
        Me.Label_er0.Name = "Label_er0"
        Me.Label_er0.Size = New System.Drawing.Size(11, 13)
        Me.Label_er0.TabIndex = 112
        Me.Label_er0.Text = "."
        Me.Label68.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label68.Location = New System.Drawing.Point(878, 633)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(190, 20)
        Me.Label68.TabIndex = 119
        Me.Label68.Text = "© 2022 Daltelio Electric Co.,Ltd"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PictureBox_startup.Image = CType(resources.GetObject("PictureBox_startup.Image"), System.Drawing.Image)
        Me.PictureBox_startup.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_startup.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_startup.Name = "PictureBox_startup"
        Me.PictureBox_startup.Size = New System.Drawing.Size(484, 291)
        Me.PictureBox_startup.TabIndex = 118
        Me.PictureBox_startup.TabStop = False
        Me.PictureBox_logo.Image = My.Resources.Resources.D3logo
        Me.PictureBox_logo.Location = New System.Drawing.Point(876, 37)
        Me.PictureBox_logo.Name = "PictureBox_logo"
        Me.PictureBox_logo.Size = New System.Drawing.Size(190, 100)
        Me.PictureBox_logo.TabIndex = 113
        Me.PictureBox_logo.TabStop = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 291)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.PictureBox_startup)
        Me.Controls.Add(Me.PictureBox_logo)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Button_re)
        Me.Controls.Add(Me.Button_EMS)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label_time)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label_setSV_result)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HAPmonitor_v1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.Chart_temp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabControl_parameter_prg.ResumeLayout(False)
        Me.TabPage_opdisp_prg.ResumeLayout(False)
        Me.TabPage_opdisp_prg.PerformLayout()
        CType(Me.DataGridView_opdisp_prg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_SETP.ResumeLayout(False)
        Me.TabPage_SETP.PerformLayout()
        CType(Me.DataGridView_SETP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_STP0.ResumeLayout(False)
        Me.TabPage_STP0.PerformLayout()
        CType(Me.DataGridView_STP0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_STP1.ResumeLayout(False)
        Me.TabPage_STP1.PerformLayout()
        CType(Me.DataGridView_STP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_STP2.ResumeLayout(False)
        Me.TabPage_STP2.PerformLayout()
        CType(Me.DataGridView_STP2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_STP3.ResumeLayout(False)
        Me.TabPage_STP3.PerformLayout()
        CType(Me.DataGridView_STP3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_STP4.ResumeLayout(False)
        Me.TabPage_STP4.PerformLayout()
        CType(Me.DataGridView_STP4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_STP5.ResumeLayout(False)
        Me.TabPage_STP5.PerformLayout()
        CType(Me.DataGridView_STP5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_STP6.ResumeLayout(False)
        Me.TabPage_STP6.PerformLayout()
        CType(Me.DataGridView_STP6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_STP7.ResumeLayout(False)
        Me.TabPage_STP7.PerformLayout()
        CType(Me.DataGridView_STP7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_STP8.ResumeLayout(False)
        Me.TabPage_STP8.PerformLayout()
        CType(Me.DataGridView_STP8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl_parameter.ResumeLayout(False)
        Me.TabPage_opdisp.ResumeLayout(False)
        Me.TabPage_opdisp.PerformLayout()
        CType(Me.DataGridView_opdisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_SET1.ResumeLayout(False)
        Me.TabPage_SET1.PerformLayout()
        CType(Me.DataGridView_SET1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_SET2.ResumeLayout(False)
        Me.TabPage_SET2.PerformLayout()
        CType(Me.DataGridView_SET2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_SET3.ResumeLayout(False)
        Me.TabPage_SET3.PerformLayout()
        CType(Me.DataGridView_SET3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_SET4.ResumeLayout(False)
        Me.TabPage_SET4.PerformLayout()
        CType(Me.DataGridView_SET4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_SET5.ResumeLayout(False)
        Me.TabPage_SET5.PerformLayout()
        CType(Me.DataGridView_SET5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NumericUpDown_slaveAdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ReadTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.PictureBox_startup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
