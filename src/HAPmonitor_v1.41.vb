Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle150 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle151 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle152 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle153 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle154 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle155 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle159 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle160 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle161 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle162 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle163 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle164 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle165 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle166 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle167 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle168 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle169 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle170 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle173 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle174 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle175 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle176 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle177 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle178 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle179 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle180 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle181 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle182 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle183 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle184 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle187 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle188 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle189 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle190 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle191 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle192 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle193 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle194 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle195 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle196 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle197 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle198 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle199 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle200 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle201 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle202 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle203 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle204 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle205 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle206 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle207 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle208 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle209 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle210 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle150.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle150.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle150
        DataGridViewTextBoxColumn2.HeaderText = "キャラクター"
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        DataGridViewTextBoxColumn2.Width = 82
        DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle151.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle151
        DataGridViewTextBoxColumn3.HeaderText = "単位"
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        DataGridViewTextBoxColumn3.ReadOnly = True
        DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        DataGridViewTextBoxColumn3.Width = 54
        DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle152.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle152.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle152
        DataGridViewTextBoxColumn4.HeaderText = "現在値"
        DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        DataGridViewTextBoxColumn4.ReadOnly = True
        DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        DataGridViewTextBoxColumn4.Width = 66
        DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle153.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle153.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle153
        DataGridViewTextBoxColumn5.HeaderText = "設定値　　　　　　　　　　　　　　"
        DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        DataGridViewTextBoxColumn5.Width = 178
        DataGridViewTextBoxColumn23.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle154.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle154.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle154
        DataGridViewTextBoxColumn23.HeaderText = "ブラインド状態"
        DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        DataGridViewTextBoxColumn23.ReadOnly = True
        DataGridViewTextBoxColumn23.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        DataGridViewTextBoxColumn23.Width = 98
        DataGridViewCellStyle155.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle155.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle155
        DataGridViewTextBoxColumn24.HeaderText = "ブラインド設定"
        DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        DataGridViewTextBoxColumn24.Width = 98
        Me.Button_write_SET1.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_SET1.Name = "Button_write_SET1"
        Me.Button_write_SET1.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_SET1.TabIndex = 3
        Me.Button_write_SET1.Text = "設定値 書き込み"
        Me.Button_write_SET1.UseVisualStyleBackColor = True
        '
        'Button_read_SET1
        '
        Me.Button_read_SET1.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_SET1.Name = "Button_read_SET1"
        Me.Button_read_SET1.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_SET1.TabIndex = 2
        Me.Button_read_SET1.Text = "現在値 読み込み"
        Me.Button_read_SET1.UseVisualStyleBackColor = True
        '
        'TabPage_SET2
        '
        Me.TabPage_SET2.Controls.Add(Me.Label23)
        Me.TabPage_SET2.Controls.Add(Me.DataGridView_SET2)
        Me.TabPage_SET2.Controls.Add(Me.Button_write_SET2)
        Me.TabPage_SET2.Controls.Add(Me.Button_read_SET2)
        Me.TabPage_SET2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_SET2.Name = "TabPage_SET2"
        Me.TabPage_SET2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_SET2.Size = New System.Drawing.Size(834, 449)
        Me.TabPage_SET2.TabIndex = 1
        Me.TabPage_SET2.Text = "SET.2 センサー1設定"
        Me.TabPage_SET2.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(17, 17)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(232, 21)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "SET.2 センサー1設定"
        '
        'DataGridView_SET2
        '
        Me.DataGridView_SET2.AllowDrop = True
        Me.DataGridView_SET2.AllowUserToAddRows = False
        DataGridViewCellStyle159.BackColor = System.Drawing.Color.White
        Me.DataGridView_SET2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle159
        Me.DataGridView_SET2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_SET2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle160.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle160.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle160.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle160.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle160.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle160.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle160.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SET2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle160
        Me.DataGridView_SET2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_SET2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32})
        DataGridViewCellStyle161.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle161.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle161.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle161.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle161.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle161.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle161.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_SET2.DefaultCellStyle = DataGridViewCellStyle161
        Me.DataGridView_SET2.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_SET2.Name = "DataGridView_SET2"
        DataGridViewCellStyle162.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle162.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle162.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle162.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle162.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle162.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle162.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SET2.RowHeadersDefaultCellStyle = DataGridViewCellStyle162
        Me.DataGridView_SET2.RowHeadersVisible = False
        DataGridViewCellStyle163.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_SET2.RowsDefaultCellStyle = DataGridViewCellStyle163
        Me.DataGridView_SET2.RowTemplate.Height = 21
        Me.DataGridView_SET2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_SET2.Size = New System.Drawing.Size(822, 394)
        Me.DataGridView_SET2.TabIndex = 10
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle164.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle164.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle164
        Me.DataGridViewTextBoxColumn26.Frozen = True
        Me.DataGridViewTextBoxColumn26.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn26.Width = 74
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle165.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle165.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn27.DefaultCellStyle = DataGridViewCellStyle165
        Me.DataGridViewTextBoxColumn27.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn27.Width = 82
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle166.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle166
        Me.DataGridViewTextBoxColumn28.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn28.Width = 54
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle167.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle167.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn29.DefaultCellStyle = DataGridViewCellStyle167
        Me.DataGridViewTextBoxColumn29.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn29.Width = 66
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle168.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle168.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle168
        Me.DataGridViewTextBoxColumn30.HeaderText = "設定値　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn30.Width = 178
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle169.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle169.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle169
        Me.DataGridViewTextBoxColumn31.HeaderText = "ブラインド状態"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn31.Width = 98
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle170.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle170.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle170
        Me.DataGridViewTextBoxColumn32.HeaderText = "ブラインド設定"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn32.Width = 98
        '
        'Button_write_SET2
        '
        Me.Button_write_SET2.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_SET2.Name = "Button_write_SET2"
        Me.Button_write_SET2.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_SET2.TabIndex = 5
        Me.Button_write_SET2.Text = "設定値 書き込み"
        Me.Button_write_SET2.UseVisualStyleBackColor = True
        '
        'Button_read_SET2
        '
        Me.Button_read_SET2.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_SET2.Name = "Button_read_SET2"
        Me.Button_read_SET2.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_SET2.TabIndex = 4
        Me.Button_read_SET2.Text = "現在値 読み込み"
        Me.Button_read_SET2.UseVisualStyleBackColor = True
        '
        'TabPage_SET3
        '
        Me.TabPage_SET3.Controls.Add(Me.Label24)
        Me.TabPage_SET3.Controls.Add(Me.DataGridView_SET3)
        Me.TabPage_SET3.Controls.Add(Me.Button_write_SET3)
        Me.TabPage_SET3.Controls.Add(Me.Button_read_SET3)
        Me.TabPage_SET3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_SET3.Name = "TabPage_SET3"
        Me.TabPage_SET3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_SET3.Size = New System.Drawing.Size(834, 449)
        Me.TabPage_SET3.TabIndex = 2
        Me.TabPage_SET3.Text = "SET.3 センサー2設定"
        Me.TabPage_SET3.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(17, 17)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(232, 21)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "SET.3 センサー2設定"
        '
        'DataGridView_SET3
        '
        Me.DataGridView_SET3.AllowDrop = True
        Me.DataGridView_SET3.AllowUserToAddRows = False
        DataGridViewCellStyle173.BackColor = System.Drawing.Color.White
        Me.DataGridView_SET3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle173
        Me.DataGridView_SET3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_SET3.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle174.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle174.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle174.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle174.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle174.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle174.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle174.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SET3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle174
        Me.DataGridView_SET3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_SET3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34})
        DataGridViewCellStyle175.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle175.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle175.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle175.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle175.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle175.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle175.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_SET3.DefaultCellStyle = DataGridViewCellStyle175
        Me.DataGridView_SET3.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_SET3.Name = "DataGridView_SET3"
        DataGridViewCellStyle176.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle176.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle176.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle176.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle176.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle176.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle176.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SET3.RowHeadersDefaultCellStyle = DataGridViewCellStyle176
        Me.DataGridView_SET3.RowHeadersVisible = False
        DataGridViewCellStyle177.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_SET3.RowsDefaultCellStyle = DataGridViewCellStyle177
        Me.DataGridView_SET3.RowTemplate.Height = 21
        Me.DataGridView_SET3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_SET3.Size = New System.Drawing.Size(822, 394)
        Me.DataGridView_SET3.TabIndex = 11
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle178.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle178.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle178
        Me.DataGridViewTextBoxColumn6.Frozen = True
        Me.DataGridViewTextBoxColumn6.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn6.Width = 74
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle179.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle179.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle179
        Me.DataGridViewTextBoxColumn7.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn7.Width = 82
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle180.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle180
        Me.DataGridViewTextBoxColumn8.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn8.Width = 54
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle181.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle181.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle181
        Me.DataGridViewTextBoxColumn9.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn9.Width = 66
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle182.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle182.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle182
        Me.DataGridViewTextBoxColumn10.HeaderText = "設定値　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn10.Width = 178
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle183.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle183.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle183
        Me.DataGridViewTextBoxColumn33.HeaderText = "ブラインド状態"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn33.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn33.Width = 98
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle184.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle184.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle184
        Me.DataGridViewTextBoxColumn34.HeaderText = "ブラインド設定"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn34.Width = 98
        '
        'Button_write_SET3
        '
        Me.Button_write_SET3.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_SET3.Name = "Button_write_SET3"
        Me.Button_write_SET3.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_SET3.TabIndex = 7
        Me.Button_write_SET3.Text = "設定値 書き込み"
        Me.Button_write_SET3.UseVisualStyleBackColor = True
        '
        'Button_read_SET3
        '
        Me.Button_read_SET3.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_SET3.Name = "Button_read_SET3"
        Me.Button_read_SET3.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_SET3.TabIndex = 6
        Me.Button_read_SET3.Text = "現在値 読み込み"
        Me.Button_read_SET3.UseVisualStyleBackColor = True
        '
        'TabPage_SET4
        '
        Me.TabPage_SET4.Controls.Add(Me.Label25)
        Me.TabPage_SET4.Controls.Add(Me.DataGridView_SET4)
        Me.TabPage_SET4.Controls.Add(Me.Button_write_SET4)
        Me.TabPage_SET4.Controls.Add(Me.Button_read_SET4)
        Me.TabPage_SET4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_SET4.Name = "TabPage_SET4"
        Me.TabPage_SET4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_SET4.Size = New System.Drawing.Size(834, 449)
        Me.TabPage_SET4.TabIndex = 3
        Me.TabPage_SET4.Text = "SET.4 センサー・レンジ設定"
        Me.TabPage_SET4.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(17, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(312, 21)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "SET.4 センサー・レンジ設定"
        '
        'DataGridView_SET4
        '
        Me.DataGridView_SET4.AllowDrop = True
        Me.DataGridView_SET4.AllowUserToAddRows = False
        DataGridViewCellStyle187.BackColor = System.Drawing.Color.White
        Me.DataGridView_SET4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle187
        Me.DataGridView_SET4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_SET4.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle188.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle188.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle188.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle188.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle188.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle188.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle188.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SET4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle188
        Me.DataGridView_SET4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_SET4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36})
        DataGridViewCellStyle189.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle189.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle189.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle189.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle189.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle189.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle189.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_SET4.DefaultCellStyle = DataGridViewCellStyle189
        Me.DataGridView_SET4.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_SET4.Name = "DataGridView_SET4"
        DataGridViewCellStyle190.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle190.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle190.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle190.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle190.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle190.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle190.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SET4.RowHeadersDefaultCellStyle = DataGridViewCellStyle190
        Me.DataGridView_SET4.RowHeadersVisible = False
        DataGridViewCellStyle191.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_SET4.RowsDefaultCellStyle = DataGridViewCellStyle191
        Me.DataGridView_SET4.RowTemplate.Height = 21
        Me.DataGridView_SET4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_SET4.Size = New System.Drawing.Size(822, 394)
        Me.DataGridView_SET4.TabIndex = 12
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle192.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle192.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle192
        Me.DataGridViewTextBoxColumn11.Frozen = True
        Me.DataGridViewTextBoxColumn11.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn11.Width = 74
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle193.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle193.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle193
        Me.DataGridViewTextBoxColumn12.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn12.Width = 82
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle194.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle194
        Me.DataGridViewTextBoxColumn13.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn13.Width = 54
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle195.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle195.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle195
        Me.DataGridViewTextBoxColumn14.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn14.Width = 66
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle196.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle196.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle196
        Me.DataGridViewTextBoxColumn15.HeaderText = "設定値　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn15.Width = 178
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle197.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle197.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle197
        Me.DataGridViewTextBoxColumn35.HeaderText = "ブラインド状態"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn35.Width = 98
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle198.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle198.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle198
        Me.DataGridViewTextBoxColumn36.HeaderText = "ブラインド設定"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn36.Width = 98
        '
        'Button_write_SET4
        '
        Me.Button_write_SET4.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_SET4.Name = "Button_write_SET4"
        Me.Button_write_SET4.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_SET4.TabIndex = 9
        Me.Button_write_SET4.Text = "設定値 書き込み"
        Me.Button_write_SET4.UseVisualStyleBackColor = True
        '
        'Button_read_SET4
        '
        Me.Button_read_SET4.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_SET4.Name = "Button_read_SET4"
        Me.Button_read_SET4.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_SET4.TabIndex = 8
        Me.Button_read_SET4.Text = "現在値 読み込み"
        Me.Button_read_SET4.UseVisualStyleBackColor = True
        '
        'TabPage_SET5
        '
        Me.TabPage_SET5.Controls.Add(Me.Label26)
        Me.TabPage_SET5.Controls.Add(Me.DataGridView_SET5)
        Me.TabPage_SET5.Controls.Add(Me.Button_write_SET5)
        Me.TabPage_SET5.Controls.Add(Me.Button_read_SET5)
        Me.TabPage_SET5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_SET5.Name = "TabPage_SET5"
        Me.TabPage_SET5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_SET5.Size = New System.Drawing.Size(834, 449)
        Me.TabPage_SET5.TabIndex = 4
        Me.TabPage_SET5.Text = "SET.5 制御設定"
        Me.TabPage_SET5.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(17, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(174, 21)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "SET.5 制御設定"
        '
        'DataGridView_SET5
        '
        Me.DataGridView_SET5.AllowDrop = True
        Me.DataGridView_SET5.AllowUserToAddRows = False
        DataGridViewCellStyle199.BackColor = System.Drawing.Color.White
        Me.DataGridView_SET5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle199
        Me.DataGridView_SET5.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_SET5.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle200.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle200.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle200.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle200.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle200.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle200.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle200.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SET5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle200
        Me.DataGridView_SET5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_SET5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38})
        DataGridViewCellStyle201.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle201.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle201.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle201.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle201.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle201.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle201.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_SET5.DefaultCellStyle = DataGridViewCellStyle201
        Me.DataGridView_SET5.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_SET5.Name = "DataGridView_SET5"
        DataGridViewCellStyle202.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle202.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle202.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle202.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle202.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle202.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle202.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_SET5.RowHeadersDefaultCellStyle = DataGridViewCellStyle202
        Me.DataGridView_SET5.RowHeadersVisible = False
        DataGridViewCellStyle203.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_SET5.RowsDefaultCellStyle = DataGridViewCellStyle203
        Me.DataGridView_SET5.RowTemplate.Height = 21
        Me.DataGridView_SET5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_SET5.Size = New System.Drawing.Size(822, 394)
        Me.DataGridView_SET5.TabIndex = 13
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle204.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle204.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle204
        Me.DataGridViewTextBoxColumn16.Frozen = True
        Me.DataGridViewTextBoxColumn16.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn16.Width = 74
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle205.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle205.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle205
        Me.DataGridViewTextBoxColumn17.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn17.Width = 82
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle206.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle206
        Me.DataGridViewTextBoxColumn18.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn18.Width = 54
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle207.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle207.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle207
        Me.DataGridViewTextBoxColumn19.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn19.Width = 66
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle208.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle208.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle208
        Me.DataGridViewTextBoxColumn20.HeaderText = "設定値　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn20.Width = 178
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle209.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle209.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle209
        Me.DataGridViewTextBoxColumn37.HeaderText = "ブラインド状態"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn37.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn37.Width = 98
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle210.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle210.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle210
        Me.DataGridViewTextBoxColumn38.HeaderText = "ブラインド設定"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn38.Width = 98
        '
        'Button_write_SET5
        '
        Me.Button_write_SET5.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_SET5.Name = "Button_write_SET5"
        Me.Button_write_SET5.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_SET5.TabIndex = 11
        Me.Button_write_SET5.Text = "設定値 書き込み"
        Me.Button_write_SET5.UseVisualStyleBackColor = True
        '
        'Button_read_SET5
        '
        Me.Button_read_SET5.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_SET5.Name = "Button_read_SET5"
        Me.Button_read_SET5.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_SET5.TabIndex = 10
        Me.Button_read_SET5.Text = "現在値 読み込み"
        Me.Button_read_SET5.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label67)
        Me.TabPage1.Controls.Add(Me.Button_title)
        Me.TabPage1.Controls.Add(Me.TextBox_title)
        Me.TabPage1.Controls.Add(Me.Label64)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.lbl_serial_stat)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Button_port_update)
        Me.TabPage1.Controls.Add(Me.Label_EMS_off)
        Me.TabPage1.Controls.Add(Me.Label_EMS_on)
        Me.TabPage1.Controls.Add(Me.ComboBox_comport)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.NumericUpDown_slaveAdr)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Button_COMconnect)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ComboBox_COMports)
        Me.TabPage1.Controls.Add(Me.NumericUpDown_ReadTimeout)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.ComboBox_StopBits)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.ComboBox_Parity)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.ComboBox_DataBits)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.ComboBox_BaudRate)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(850, 485)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "通信設定"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label67.Location = New System.Drawing.Point(441, 180)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(110, 16)
        Me.Label67.TabIndex = 105
        Me.Label67.Text = "〇タイトル編集"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button_title
        '
        Me.Button_title.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_title.Location = New System.Drawing.Point(682, 208)
        Me.Button_title.Name = "Button_title"
        Me.Button_title.Size = New System.Drawing.Size(86, 42)
        Me.Button_title.TabIndex = 104
        Me.Button_title.Text = "編集"
        Me.Button_title.UseVisualStyleBackColor = True
        '
        'TextBox_title
        '
        Me.TextBox_title.AcceptsReturn = True
        Me.TextBox_title.AllowDrop = True
        Me.TextBox_title.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_title.HideSelection = False
        Me.TextBox_title.Location = New System.Drawing.Point(481, 208)
        Me.TextBox_title.MaxLength = 24
        Me.TextBox_title.Multiline = True
        Me.TextBox_title.Name = "TextBox_title"
        Me.TextBox_title.Size = New System.Drawing.Size(183, 42)
        Me.TextBox_title.TabIndex = 103
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label64.Location = New System.Drawing.Point(28, 63)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(123, 16)
        Me.Label64.TabIndex = 98
        Me.Label64.Text = "〇通信パラメータ"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 459)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 16)
        Me.Label11.TabIndex = 88
        Me.Label11.Text = "通信状態 ："
        '
        'lbl_serial_stat
        '
        Me.lbl_serial_stat.AutoSize = True
        Me.lbl_serial_stat.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_serial_stat.Location = New System.Drawing.Point(94, 459)
        Me.lbl_serial_stat.Name = "lbl_serial_stat"
        Me.lbl_serial_stat.Size = New System.Drawing.Size(16, 16)
        Me.lbl_serial_stat.TabIndex = 84
        Me.lbl_serial_stat.Text = "-"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(223, 94)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(151, 16)
        Me.Label21.TabIndex = 97
        Me.Label21.Text = "Modbus ASCII（固定）"
        '
        'Button_port_update
        '
        Me.Button_port_update.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_port_update.Location = New System.Drawing.Point(682, 88)
        Me.Button_port_update.Name = "Button_port_update"
        Me.Button_port_update.Size = New System.Drawing.Size(53, 31)
        Me.Button_port_update.TabIndex = 95
        Me.Button_port_update.Text = "更新"
        Me.Button_port_update.UseVisualStyleBackColor = True
        '
        'Label_EMS_off
        '
        Me.Label_EMS_off.AutoSize = True
        Me.Label_EMS_off.BackColor = System.Drawing.Color.Transparent
        Me.Label_EMS_off.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_EMS_off.Location = New System.Drawing.Point(833, 474)
        Me.Label_EMS_off.Name = "Label_EMS_off"
        Me.Label_EMS_off.Size = New System.Drawing.Size(11, 11)
        Me.Label_EMS_off.TabIndex = 94
        Me.Label_EMS_off.Text = "  "
        '
        'Label_EMS_on
        '
        Me.Label_EMS_on.AutoSize = True
        Me.Label_EMS_on.BackColor = System.Drawing.Color.Transparent
        Me.Label_EMS_on.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_EMS_on.Location = New System.Drawing.Point(833, 3)
        Me.Label_EMS_on.Name = "Label_EMS_on"
        Me.Label_EMS_on.Size = New System.Drawing.Size(11, 11)
        Me.Label_EMS_on.TabIndex = 93
    End Sub

End Class
