Partial Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridView_STP7.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_STP7.TabIndex = 22
        Me.DataGridViewTextBoxColumn102.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle61.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn102.DefaultCellStyle = DataGridViewCellStyle61
        Me.DataGridViewTextBoxColumn102.Frozen = True
        Me.DataGridViewTextBoxColumn102.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn102.Name = "DataGridViewTextBoxColumn102"
        Me.DataGridViewTextBoxColumn102.ReadOnly = True
        Me.DataGridViewTextBoxColumn102.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn102.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn102.Width = 74
        Me.DataGridViewTextBoxColumn103.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn103.DefaultCellStyle = DataGridViewCellStyle62
        Me.DataGridViewTextBoxColumn103.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn103.Name = "DataGridViewTextBoxColumn103"
        Me.DataGridViewTextBoxColumn103.ReadOnly = True
        Me.DataGridViewTextBoxColumn103.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn103.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn103.Width = 82
        Me.DataGridViewTextBoxColumn104.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn104.DefaultCellStyle = DataGridViewCellStyle63
        Me.DataGridViewTextBoxColumn104.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn104.Name = "DataGridViewTextBoxColumn104"
        Me.DataGridViewTextBoxColumn104.ReadOnly = True
        Me.DataGridViewTextBoxColumn104.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn104.Width = 54
        Me.DataGridViewTextBoxColumn105.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn105.DefaultCellStyle = DataGridViewCellStyle64
        Me.DataGridViewTextBoxColumn105.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn105.Name = "DataGridViewTextBoxColumn105"
        Me.DataGridViewTextBoxColumn105.ReadOnly = True
        Me.DataGridViewTextBoxColumn105.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn105.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn105.Width = 66
        Me.DataGridViewTextBoxColumn106.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle65.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn106.DefaultCellStyle = DataGridViewCellStyle65
        Me.DataGridViewTextBoxColumn106.HeaderText = "設定値" & New String(ChrW(&H3000), 14)
        Me.DataGridViewTextBoxColumn106.Name = "DataGridViewTextBoxColumn106"
        Me.DataGridViewTextBoxColumn106.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn106.Width = 178
        '
        'Button_write_STP7
        '
        Me.Button_write_STP7.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_STP7.Name = "Button_write_STP7"
        Me.Button_write_STP7.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_STP7.TabIndex = 21
        Me.Button_write_STP7.Text = "設定値 書き込み"
        Me.Button_write_STP7.UseVisualStyleBackColor = True
        '
        'Button_read_STP7
        '
        Me.Button_read_STP7.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_STP7.Name = "Button_read_STP7"
        Me.Button_read_STP7.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_STP7.TabIndex = 20
        Me.Button_read_STP7.Text = "現在値 読み込み"
        Me.Button_read_STP7.UseVisualStyleBackColor = True
        '
        'TabPage_STP8
        '
        Me.TabPage_STP8.Controls.Add(Me.Label_total_rese_on)
        Me.TabPage_STP8.Controls.Add(Me.Label41)
        Me.TabPage_STP8.Controls.Add(Me.DataGridView_STP8)
        Me.TabPage_STP8.Controls.Add(Me.Button_write_STP8)
        Me.TabPage_STP8.Controls.Add(Me.Button_read_STP8)
        Me.TabPage_STP8.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_STP8.Name = "TabPage_STP8"
        Me.TabPage_STP8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_STP8.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_STP8.TabIndex = 10
        Me.TabPage_STP8.Text = "STP.8 ステップ8設定"
        Me.TabPage_STP8.UseVisualStyleBackColor = True
        '
        'Label_total_rese_on
        '
        Me.Label_total_rese_on.AutoSize = True
        Me.Label_total_rese_on.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label_total_rese_on.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_total_rese_on.Location = New System.Drawing.Point(797, 412)
        Me.Label_total_rese_on.Name = "Label_total_rese_on"
        Me.Label_total_rese_on.Size = New System.Drawing.Size(11, 11)
        Me.Label_total_rese_on.TabIndex = 26
        Me.Label_total_rese_on.Text = "  "
        Me.Label_total_rese_on.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(17, 17)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(232, 21)
        Me.Label41.TabIndex = 25
        Me.Label41.Text = "STP.8 ステップ8設定"
        '
        'DataGridView_STP8
        '
        Me.DataGridView_STP8.AllowDrop = True
        Me.DataGridView_STP8.AllowUserToAddRows = False
        DataGridViewCellStyle66.BackColor = System.Drawing.Color.White
        Me.DataGridView_STP8.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle66
        Me.DataGridView_STP8.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_STP8.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle67.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle67.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle67.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle67.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle67.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle67.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP8.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle67
        Me.DataGridView_STP8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_STP8.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn109, Me.DataGridViewTextBoxColumn110, Me.DataGridViewTextBoxColumn111, Me.DataGridViewTextBoxColumn112, Me.DataGridViewTextBoxColumn113})
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle68.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle68.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle68.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle68.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle68.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle68.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_STP8.DefaultCellStyle = DataGridViewCellStyle68
        Me.DataGridView_STP8.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_STP8.Name = "DataGridView_STP8"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle69.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle69.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle69.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle69.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle69.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle69.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP8.RowHeadersDefaultCellStyle = DataGridViewCellStyle69
        Me.DataGridView_STP8.RowHeadersVisible = False
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_STP8.RowsDefaultCellStyle = DataGridViewCellStyle70
        Me.DataGridView_STP8.RowTemplate.Height = 21
        Me.DataGridView_STP8.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_STP8.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_STP8.TabIndex = 22
        '
        'DataGridViewTextBoxColumn109
        '
        Me.DataGridViewTextBoxColumn109.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle71.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn109.DefaultCellStyle = DataGridViewCellStyle71
        Me.DataGridViewTextBoxColumn109.Frozen = True
        Me.DataGridViewTextBoxColumn109.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn109.Name = "DataGridViewTextBoxColumn109"
        Me.DataGridViewTextBoxColumn109.ReadOnly = True
        Me.DataGridViewTextBoxColumn109.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn109.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn109.Width = 74
        '
        'DataGridViewTextBoxColumn110
        '
        Me.DataGridViewTextBoxColumn110.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle72.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn110.DefaultCellStyle = DataGridViewCellStyle72
        Me.DataGridViewTextBoxColumn110.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn110.Name = "DataGridViewTextBoxColumn110"
        Me.DataGridViewTextBoxColumn110.ReadOnly = True
        Me.DataGridViewTextBoxColumn110.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn110.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn110.Width = 82
        '
        'DataGridViewTextBoxColumn111
        '
        Me.DataGridViewTextBoxColumn111.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn111.DefaultCellStyle = DataGridViewCellStyle73
        Me.DataGridViewTextBoxColumn111.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn111.Name = "DataGridViewTextBoxColumn111"
        Me.DataGridViewTextBoxColumn111.ReadOnly = True
        Me.DataGridViewTextBoxColumn111.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn111.Width = 54
        '
        'DataGridViewTextBoxColumn112
        '
        Me.DataGridViewTextBoxColumn112.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle74.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn112.DefaultCellStyle = DataGridViewCellStyle74
        Me.DataGridViewTextBoxColumn112.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn112.Name = "DataGridViewTextBoxColumn112"
        Me.DataGridViewTextBoxColumn112.ReadOnly = True
        Me.DataGridViewTextBoxColumn112.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn112.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn112.Width = 66
        '
        'DataGridViewTextBoxColumn113
        '
        Me.DataGridViewTextBoxColumn113.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn113.DefaultCellStyle = DataGridViewCellStyle75
        Me.DataGridViewTextBoxColumn113.HeaderText = "設定値" & New String(ChrW(&H3000), 14)
        Me.DataGridViewTextBoxColumn113.Name = "DataGridViewTextBoxColumn113"
        Me.DataGridViewTextBoxColumn113.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn113.Width = 178
        '
        'Button_write_STP8
        '
        Me.Button_write_STP8.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_STP8.Name = "Button_write_STP8"
        Me.Button_write_STP8.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_STP8.TabIndex = 21
        Me.Button_write_STP8.Text = "設定値 書き込み"
        Me.Button_write_STP8.UseVisualStyleBackColor = True
        '
        'Button_read_STP8
        '
        Me.Button_read_STP8.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_STP8.Name = "Button_read_STP8"
        Me.Button_read_STP8.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_STP8.TabIndex = 20
        Me.Button_read_STP8.Text = "現在値 読み込み"
        Me.Button_read_STP8.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(850, 485)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "運転画面"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label65)
        Me.GroupBox4.Controls.Add(Me.Button_stopAll)
        Me.GroupBox4.Controls.Add(Me.Button_hotair)
        Me.GroupBox4.Controls.Add(Me.Button_blower)
        Me.GroupBox4.Controls.Add(Me.Button_stopTimer)
        Me.GroupBox4.Controls.Add(Me.Button_startTimer)
        Me.GroupBox4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(424, 297)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(398, 179)
        Me.GroupBox4.TabIndex = 93
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "運転操作"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(139, 19)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(196, 16)
        Me.Label65.TabIndex = 117
        Me.Label65.Text = "外部制御有効設定［ON］"
        Me.Label65.Visible = False
        '
        'Button_stopAll
        '
        Me.Button_stopAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_stopAll.Location = New System.Drawing.Point(71, 139)
        Me.Button_stopAll.Name = "Button_stopAll"
        Me.Button_stopAll.Size = New System.Drawing.Size(264, 32)
        Me.Button_stopAll.TabIndex = 37
        Me.Button_stopAll.Text = "停止"
        Me.Button_stopAll.UseVisualStyleBackColor = True
        '
        'Button_hotair
        '
        Me.Button_hotair.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_hotair.Location = New System.Drawing.Point(213, 92)
        Me.Button_hotair.Name = "Button_hotair"
        Me.Button_hotair.Size = New System.Drawing.Size(122, 30)
        Me.Button_hotair.TabIndex = 36
        Me.Button_hotair.Text = "熱風"
        Me.Button_hotair.UseVisualStyleBackColor = True
        '
        'Button_blower
        '
        Me.Button_blower.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_blower.Location = New System.Drawing.Point(213, 45)
        Me.Button_blower.Name = "Button_blower"
        Me.Button_blower.Size = New System.Drawing.Size(122, 30)
        Me.Button_blower.TabIndex = 35
        Me.Button_blower.Text = "送風"
        Me.Button_blower.UseVisualStyleBackColor = True
        '
        'Button_stopTimer
        '
        Me.Button_stopTimer.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_stopTimer.Location = New System.Drawing.Point(72, 92)
        Me.Button_stopTimer.Name = "Button_stopTimer"
        Me.Button_stopTimer.Size = New System.Drawing.Size(122, 30)
        Me.Button_stopTimer.TabIndex = 34
        Me.Button_stopTimer.Text = "タイマー停止"
        Me.Button_stopTimer.UseVisualStyleBackColor = True
        '
        'Button_startTimer
        '
        Me.Button_startTimer.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_startTimer.Location = New System.Drawing.Point(72, 45)
        Me.Button_startTimer.Name = "Button_startTimer"
        Me.Button_startTimer.Size = New System.Drawing.Size(122, 30)
        Me.Button_startTimer.TabIndex = 33
        Me.Button_startTimer.Text = "タイマー運転"
        Me.Button_startTimer.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label62)
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.Label59)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.Label43)
        Me.GroupBox3.Controls.Add(Me.TextBox_tM)
        Me.GroupBox3.Controls.Add(Me.TextBox_Fr)
        Me.GroupBox3.Controls.Add(Me.TextBox_SV)
        Me.GroupBox3.Controls.Add(Me.Label_tm)
        Me.GroupBox3.Controls.Add(Me.Label_Fr)
        Me.GroupBox3.Controls.Add(Me.Label_SV)
        Me.GroupBox3.Controls.Add(Me.Button_tM)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Controls.Add(Me.Button_Fr)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Button_SV)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(424, 23)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(398, 260)
        Me.GroupBox3.TabIndex = 92
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "設定"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.Location = New System.Drawing.Point(8, 174)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(383, 11)
        Me.Label62.TabIndex = 118
        Me.Label62.Text = "------------------------------------------------------"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label61.Location = New System.Drawing.Point(8, 88)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(383, 11)
        Me.Label61.TabIndex = 117
        Me.Label61.Text = "------------------------------------------------------"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(29, 227)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(43, 16)
        Me.Label60.TabIndex = 116
        Me.Label60.Text = "tM："
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(29, 142)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(43, 16)
        Me.Label59.TabIndex = 115
        Me.Label59.Text = "Fr："
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(29, 59)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(43, 16)
        Me.Label49.TabIndex = 114
        Me.Label49.Text = "SV："
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(13, 187)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(144, 16)
        Me.Label46.TabIndex = 113
        Me.Label46.Text = "タイマー時間設定"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.Location = New System.Drawing.Point(13, 109)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(93, 16)
        Me.Label45.TabIndex = 112
        Me.Label45.Text = "周波数設定"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(13, 27)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(76, 16)
        Me.Label43.TabIndex = 111
        Me.Label43.Text = "設定温度"
        '
        'TextBox_tM
        '
        Me.TextBox_tM.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_tM.Location = New System.Drawing.Point(155, 222)
        Me.TextBox_tM.Name = "TextBox_tM"
        Me.TextBox_tM.Size = New System.Drawing.Size(75, 26)
        Me.TextBox_tM.TabIndex = 110
        Me.TextBox_tM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Fr
        '
        Me.TextBox_Fr.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_Fr.Location = New System.Drawing.Point(155, 137)
        Me.TextBox_Fr.Name = "TextBox_Fr"
        Me.TextBox_Fr.Size = New System.Drawing.Size(75, 26)
        Me.TextBox_Fr.TabIndex = 109
        Me.TextBox_Fr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_SV
        '
        Me.TextBox_SV.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_SV.Location = New System.Drawing.Point(155, 54)
        Me.TextBox_SV.Name = "TextBox_SV"
        Me.TextBox_SV.Size = New System.Drawing.Size(75, 26)
        Me.TextBox_SV.TabIndex = 108
        Me.TextBox_SV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_tm
        '
        Me.Label_tm.AutoSize = True
        Me.Label_tm.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_tm.Location = New System.Drawing.Point(69, 227)
        Me.Label_tm.Name = "Label_tm"
        Me.Label_tm.Size = New System.Drawing.Size(44, 16)
        Me.Label_tm.TabIndex = 104
        Me.Label_tm.Text = "----"
        Me.Label_tm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_Fr
        '
        Me.Label_Fr.AutoSize = True
        Me.Label_Fr.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Fr.Location = New System.Drawing.Point(69, 142)
        Me.Label_Fr.Name = "Label_Fr"
        Me.Label_Fr.Size = New System.Drawing.Size(44, 16)
        Me.Label_Fr.TabIndex = 103
        Me.Label_Fr.Text = "----"
        Me.Label_Fr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_SV
        '
        Me.Label_SV.AutoSize = True
        Me.Label_SV.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SV.Location = New System.Drawing.Point(69, 59)
        Me.Label_SV.Name = "Label_SV"
        Me.Label_SV.Size = New System.Drawing.Size(44, 16)
        Me.Label_SV.TabIndex = 102
        Me.Label_SV.Text = "----"
        Me.Label_SV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button_tM
        '
        Me.Button_tM.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_tM.Location = New System.Drawing.Point(282, 220)
        Me.Button_tM.Name = "Button_tM"
        Me.Button_tM.Size = New System.Drawing.Size(85, 30)
        Me.Button_tM.TabIndex = 98
        Me.Button_tM.Text = "tM 設定"
        Me.Button_tM.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(238, 227)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(25, 16)
        Me.Label42.TabIndex = 97
        Me.Label42.Text = "分"
        '
        'Button_Fr
        '
        Me.Button_Fr.Location = New System.Drawing.Point(282, 135)
        Me.Button_Fr.Name = "Button_Fr"
        Me.Button_Fr.Size = New System.Drawing.Size(85, 30)
        Me.Button_Fr.TabIndex = 94
        Me.Button_Fr.Text = "Fr 設定"
        Me.Button_Fr.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(238, 142)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(26, 16)
        Me.Label20.TabIndex = 93
        Me.Label20.Text = "Hz"
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(238, 59)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 16)
        Me.Label19.TabIndex = 92
        Me.Label19.Text = "℃"
        '
        'Button_SV
        '
        Me.Button_SV.Location = New System.Drawing.Point(282, 52)
        Me.Button_SV.Name = "Button_SV"
        Me.Button_SV.Size = New System.Drawing.Size(85, 30)
        Me.Button_SV.TabIndex = 89
        Me.Button_SV.Text = "SV 設定"
        Me.Button_SV.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox_tm_m)
        Me.GroupBox2.Controls.Add(Me.CheckBox_tmcon)
        Me.GroupBox2.Controls.Add(Me.CheckBox_MV)
        Me.GroupBox2.Controls.Add(Me.CheckBox_con)
        Me.GroupBox2.Controls.Add(Me.Label_tm_m)
        Me.GroupBox2.Controls.Add(Me.Label_tmMode)
        Me.GroupBox2.Controls.Add(Me.Label_output)
        Me.GroupBox2.Controls.Add(Me.Label_opMode)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(15, 297)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(381, 179)
        Me.GroupBox2.TabIndex = 91
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "運転状態"
        '
        'CheckBox_tm_m
        '
        Me.CheckBox_tm_m.AutoSize = True
        Me.CheckBox_tm_m.Location = New System.Drawing.Point(36, 144)
        Me.CheckBox_tm_m.Name = "CheckBox_tm_m"
        Me.CheckBox_tm_m.Size = New System.Drawing.Size(180, 20)
        Me.CheckBox_tm_m.TabIndex = 88
        Me.CheckBox_tm_m.Text = "タイマー残時間" & ChrW(&H3000) & "："
        Me.CheckBox_tm_m.UseVisualStyleBackColor = True
        '
        'CheckBox_tmcon
        '
        Me.CheckBox_tmcon.AutoSize = True
        Me.CheckBox_tmcon.Location = New System.Drawing.Point(36, 109)
        Me.CheckBox_tmcon.Name = "CheckBox_tmcon"
        Me.CheckBox_tmcon.Size = New System.Drawing.Size(180, 20)
        Me.CheckBox_tmcon.TabIndex = 87
        Me.CheckBox_tmcon.Text = "タイマー運転状態："
        Me.CheckBox_tmcon.UseVisualStyleBackColor = True
        '
        'CheckBox_MV
        '
        Me.CheckBox_MV.AutoSize = True
        Me.CheckBox_MV.Location = New System.Drawing.Point(36, 74)
        Me.CheckBox_MV.Name = "CheckBox_MV"
        Me.CheckBox_MV.Size = New System.Drawing.Size(129, 20)
        Me.CheckBox_MV.TabIndex = 86
        Me.CheckBox_MV.Text = "制御出力値："
        Me.CheckBox_MV.UseVisualStyleBackColor = True
        '
        'CheckBox_con
        '
        Me.CheckBox_con.AutoSize = True
        Me.CheckBox_con.Location = New System.Drawing.Point(36, 39)
        Me.CheckBox_con.Name = "CheckBox_con"
        Me.CheckBox_con.Size = New System.Drawing.Size(129, 20)
        Me.CheckBox_con.TabIndex = 85
        Me.CheckBox_con.Text = "運転状態" & ChrW(&H3000) & "："
        Me.CheckBox_con.UseVisualStyleBackColor = True
        '
        'Label_tm_m
        '
        Me.Label_tm_m.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_tm_m.AutoSize = True
        Me.Label_tm_m.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_tm_m.Location = New System.Drawing.Point(231, 146)
        Me.Label_tm_m.Name = "Label_tm_m"
        Me.Label_tm_m.Size = New System.Drawing.Size(40, 16)
        Me.Label_tm_m.TabIndex = 83
        Me.Label_tm_m.Text = "----"
        '
        'Label_tmMode
        '
        Me.Label_tmMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_tmMode.AutoSize = True
        Me.Label_tmMode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_tmMode.Location = New System.Drawing.Point(231, 111)
        Me.Label_tmMode.Name = "Label_tmMode"
        Me.Label_tmMode.Size = New System.Drawing.Size(40, 16)
        Me.Label_tmMode.TabIndex = 82
        Me.Label_tmMode.Text = "----"
        '
        'Label_output
        '
        Me.Label_output.AutoSize = True
        Me.Label_output.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_output.Location = New System.Drawing.Point(177, 76)
        Me.Label_output.Name = "Label_output"
        Me.Label_output.Size = New System.Drawing.Size(40, 16)
        Me.Label_output.TabIndex = 80
        Me.Label_output.Text = "----"
        '
        'Label_opMode
        '
        Me.Label_opMode.AutoSize = True
        Me.Label_opMode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_opMode.Location = New System.Drawing.Point(177, 41)
        Me.Label_opMode.Name = "Label_opMode"
        Me.Label_opMode.Size = New System.Drawing.Size(40, 16)
        Me.Label_opMode.TabIndex = 78
        Me.Label_opMode.Text = "----"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox_isel)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.CheckBox_ALPV)
        Me.GroupBox1.Controls.Add(Me.Label_measureTemp_ALPV)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label_ISEL)
        Me.GroupBox1.Controls.Add(Me.Label_measureTemp)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 23)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(381, 261)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "測定温度"
        '
        'CheckBox_isel
        '
        Me.CheckBox_isel.AutoSize = True
        Me.CheckBox_isel.Location = New System.Drawing.Point(52, 181)
        Me.CheckBox_isel.Name = "CheckBox_isel"
        Me.CheckBox_isel.Size = New System.Drawing.Size(129, 20)
        Me.CheckBox_isel.TabIndex = 99
        Me.CheckBox_isel.Text = "センサー設定"
        Me.CheckBox_isel.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(31, 37)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(148, 16)
        Me.Label44.TabIndex = 98
        Me.Label44.Text = "制御用センサー温度"
        '
        'CheckBox_ALPV
        '
        Me.CheckBox_ALPV.AutoSize = True
        Me.CheckBox_ALPV.Location = New System.Drawing.Point(52, 136)
        Me.CheckBox_ALPV.Name = "CheckBox_ALPV"
        Me.CheckBox_ALPV.Size = New System.Drawing.Size(112, 20)
        Me.CheckBox_ALPV.TabIndex = 97
        Me.CheckBox_ALPV.Text = "ＡＬＰＶ："
        Me.CheckBox_ALPV.UseVisualStyleBackColor = True
        '
        'Label_measureTemp_ALPV
        '
        Me.Label_measureTemp_ALPV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_measureTemp_ALPV.AutoSize = True
        Me.Label_measureTemp_ALPV.Font = New System.Drawing.Font("Lucida Sans Unicode", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_measureTemp_ALPV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_measureTemp_ALPV.Location = New System.Drawing.Point(157, 131)
        Me.Label_measureTemp_ALPV.Name = "Label_measureTemp_ALPV"
        Me.Label_measureTemp_ALPV.Size = New System.Drawing.Size(84, 25)
        Me.Label_measureTemp_ALPV.TabIndex = 96
        Me.Label_measureTemp_ALPV.Text = "----℃"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(31, 109)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(148, 16)
        Me.Label22.TabIndex = 95
        Me.Label22.Text = "警報用センサー温度"
        '
        'Label_ISEL
        '
        Me.Label_ISEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_ISEL.AutoSize = True
        Me.Label_ISEL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ISEL.Location = New System.Drawing.Point(97, 204)
        Me.Label_ISEL.Name = "Label_ISEL"
        Me.Label_ISEL.Size = New System.Drawing.Size(44, 16)
        Me.Label_ISEL.TabIndex = 93
        Me.Label_ISEL.Text = "----"
        '
        'Label_measureTemp
        '
        Me.Label_measureTemp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_measureTemp.AutoSize = True
        Me.Label_measureTemp.Font = New System.Drawing.Font("Lucida Sans Unicode", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_measureTemp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_measureTemp.Location = New System.Drawing.Point(115, 62)
        Me.Label_measureTemp.Name = "Label_measureTemp"
        Me.Label_measureTemp.Size = New System.Drawing.Size(84, 25)
        Me.Label_measureTemp.TabIndex = 90
        Me.Label_measureTemp.Text = "----℃"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(67, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 16)
        Me.Label5.TabIndex = 89
        Me.Label5.Text = "ＰＶ："
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TabControl_parameter)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(850, 485)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "パラメータ"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabControl_parameter
        '
        Me.TabControl_parameter.AllowDrop = True
        Me.TabControl_parameter.Controls.Add(Me.TabPage_opdisp)
        Me.TabControl_parameter.Controls.Add(Me.TabPage_SET1)
        Me.TabControl_parameter.Controls.Add(Me.TabPage_SET2)
        Me.TabControl_parameter.Controls.Add(Me.TabPage_SET3)
        Me.TabControl_parameter.Controls.Add(Me.TabPage_SET4)
        Me.TabControl_parameter.Controls.Add(Me.TabPage_SET5)
        Me.TabControl_parameter.Location = New System.Drawing.Point(6, 4)
        Me.TabControl_parameter.Multiline = True
        Me.TabControl_parameter.Name = "TabControl_parameter"
        Me.TabControl_parameter.SelectedIndex = 0
        Me.TabControl_parameter.Size = New System.Drawing.Size(842, 475)
        Me.TabControl_parameter.TabIndex = 1
        '
        'TabPage_opdisp
        '
        Me.TabPage_opdisp.Controls.Add(Me.Label8)
        Me.TabPage_opdisp.Controls.Add(Me.Button_read_all)
        Me.TabPage_opdisp.Controls.Add(Me.Button_write_opdisp)
        Me.TabPage_opdisp.Controls.Add(Me.Button_read_opdisp)
        Me.TabPage_opdisp.Controls.Add(Me.DataGridView_opdisp)
        Me.TabPage_opdisp.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_opdisp.Name = "TabPage_opdisp"
        Me.TabPage_opdisp.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_opdisp.Size = New System.Drawing.Size(834, 449)
        Me.TabPage_opdisp.TabIndex = 5
        Me.TabPage_opdisp.Text = "運転画面"
        Me.TabPage_opdisp.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 21)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "運転画面"
        '
        'Button_read_all
        '
        Me.Button_read_all.Location = New System.Drawing.Point(390, 7)
        Me.Button_read_all.Name = "Button_read_all"
        Me.Button_read_all.Size = New System.Drawing.Size(146, 37)
        Me.Button_read_all.TabIndex = 7
        Me.Button_read_all.Text = "全パラメータ 現在値" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "一括読み込み"
        Me.Button_read_all.UseVisualStyleBackColor = True
        '
        'Button_write_opdisp
        '
        Me.Button_write_opdisp.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_opdisp.Name = "Button_write_opdisp"
        Me.Button_write_opdisp.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_opdisp.TabIndex = 6
        Me.Button_write_opdisp.Text = "設定値 書き込み"
        Me.Button_write_opdisp.UseVisualStyleBackColor = True
        '
        'Button_read_opdisp
        '
        Me.Button_read_opdisp.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_opdisp.Name = "Button_read_opdisp"
        Me.Button_read_opdisp.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_opdisp.TabIndex = 5
        Me.Button_read_opdisp.Text = "現在値 読み込み"
        Me.Button_read_opdisp.UseVisualStyleBackColor = True
        '
        'DataGridView_opdisp
        '
        Me.DataGridView_opdisp.AllowDrop = True
        Me.DataGridView_opdisp.AllowUserToAddRows = False
        DataGridViewCellStyle76.BackColor = System.Drawing.Color.White
        Me.DataGridView_opdisp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle76
        Me.DataGridView_opdisp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_opdisp.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle77.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle77.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_opdisp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle77
        Me.DataGridView_opdisp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_opdisp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.Column6, Me.DataGridViewTextBoxColumn25, Me.Column12, Me.Column25, Me.Column13})
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle78.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_opdisp.DefaultCellStyle = DataGridViewCellStyle78
        Me.DataGridView_opdisp.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_opdisp.Name = "DataGridView_opdisp"
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle79.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle79.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle79.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle79.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle79.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle79.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_opdisp.RowHeadersDefaultCellStyle = DataGridViewCellStyle79
        Me.DataGridView_opdisp.RowHeadersVisible = False
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_opdisp.RowsDefaultCellStyle = DataGridViewCellStyle80
        Me.DataGridView_opdisp.RowTemplate.Height = 21
        Me.DataGridView_opdisp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_opdisp.Size = New System.Drawing.Size(822, 394)
        Me.DataGridView_opdisp.TabIndex = 4
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle81.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle81
        Me.DataGridViewTextBoxColumn21.Frozen = True
        Me.DataGridViewTextBoxColumn21.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn21.Width = 74
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle82.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle82
        Me.DataGridViewTextBoxColumn22.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn22.Width = 82
        '
        'Column6
        '
        Me.Column6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle83
        Me.Column6.HeaderText = "単位"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column6.Width = 54
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle84.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle84
        Me.DataGridViewTextBoxColumn25.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn25.Width = 66
        '
        'Column12
        '
        Me.Column12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle85.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle85
        Me.Column12.HeaderText = "設定値" & New String(ChrW(&H3000), 14)
        Me.Column12.Name = "Column12"
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column12.Width = 178
        '
        'Column25
        '
        Me.Column25.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle86.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column25.DefaultCellStyle = DataGridViewCellStyle86
        Me.Column25.HeaderText = "ブラインド状態"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        Me.Column25.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column25.Width = 98
        '
        'Column13
        '
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle87.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle87
        Me.Column13.HeaderText = "ブラインド設定"
        Me.Column13.Name = "Column13"
        Me.Column13.Width = 98
        '
        'TabPage_SET1
        '
        Me.TabPage_SET1.Controls.Add(Me.Label16)
        Me.TabPage_SET1.Controls.Add(Me.DataGridView_SET1)
        Me.TabPage_SET1.Controls.Add(Me.Button_write_SET1)
        Me.TabPage_SET1.Controls.Add(Me.Button_read_SET1)
        Me.TabPage_SET1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_SET1.Name = "TabPage_SET1"
        Me.TabPage_SET1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_SET1.Size = New System.Drawing.Size(834, 449)
        Me.TabPage_SET1.TabIndex = 0
        Me.TabPage_SET1.Text = "SET.1 共通設定"
        Me.TabPage_SET1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(17, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(174, 21)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "SET.1 共通設定"
        '
        'DataGridView_SET1
        '
        Me.DataGridView_SET1.AllowDrop = True
        Me.DataGridView_SET1.AllowUserToAddRows = False
        DataGridViewCellStyle88.BackColor = System.Drawing.Color.White
        Me.DataGridView_SET1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle88
        Me.DataGridView_SET1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_SET1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle89.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle89.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle89.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle89.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle89.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle89.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SET1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle89
        Me.DataGridView_SET1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_SET1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24})
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle90.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle90.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle90.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle90.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle90.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle90.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_SET1.DefaultCellStyle = DataGridViewCellStyle90
        Me.DataGridView_SET1.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_SET1.Name = "DataGridView_SET1"
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle91.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle91.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle91.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle91.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle91.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle91.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SET1.RowHeadersDefaultCellStyle = DataGridViewCellStyle91
        Me.DataGridView_SET1.RowHeadersVisible = False
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_SET1.RowsDefaultCellStyle = DataGridViewCellStyle92
        Me.DataGridView_SET1.RowTemplate.Height = 21
        Me.DataGridView_SET1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_SET1.Size = New System.Drawing.Size(822, 394)
        Me.DataGridView_SET1.TabIndex = 9
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle93.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle93
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn1.Width = 74
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
    End Sub

End Class
