Partial Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle154 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle155 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle156 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle157 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle158 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle171 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle172 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle185 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle186 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle211 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle212 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle213 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle154.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle154.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn60.DefaultCellStyle = DataGridViewCellStyle154
        Me.DataGridViewTextBoxColumn60.Frozen = True
        Me.DataGridViewTextBoxColumn60.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.ReadOnly = True
        Me.DataGridViewTextBoxColumn60.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn60.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn60.Width = 74
        '
        'DataGridViewTextBoxColumn61
        '
        Me.DataGridViewTextBoxColumn61.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle155.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle155.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn61.DefaultCellStyle = DataGridViewCellStyle155
        Me.DataGridViewTextBoxColumn61.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True
        Me.DataGridViewTextBoxColumn61.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn61.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn61.Width = 82
        '
        'DataGridViewTextBoxColumn62
        '
        Me.DataGridViewTextBoxColumn62.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle156.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn62.DefaultCellStyle = DataGridViewCellStyle156
        Me.DataGridViewTextBoxColumn62.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.ReadOnly = True
        Me.DataGridViewTextBoxColumn62.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn62.Width = 54
        '
        'DataGridViewTextBoxColumn63
        '
        Me.DataGridViewTextBoxColumn63.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle157.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle157.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn63.DefaultCellStyle = DataGridViewCellStyle157
        Me.DataGridViewTextBoxColumn63.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        Me.DataGridViewTextBoxColumn63.ReadOnly = True
        Me.DataGridViewTextBoxColumn63.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn63.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn63.Width = 66
        '
        'DataGridViewTextBoxColumn64
        '
        Me.DataGridViewTextBoxColumn64.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle158.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle158.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn64.DefaultCellStyle = DataGridViewCellStyle158
        Me.DataGridViewTextBoxColumn64.HeaderText = "設定値" &
    "　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        Me.DataGridViewTextBoxColumn64.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn64.Width = 178
        '
        'Button_write_STP1
        '
        Me.Button_write_STP1.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_STP1.Name = "Button_write_STP1"
        Me.Button_write_STP1.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_STP1.TabIndex = 7
        Me.Button_write_STP1.Text = "設定値 書き込み"
        Me.Button_write_STP1.UseVisualStyleBackColor = True
        '
        'Button_read_STP1
        '
        Me.Button_read_STP1.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_STP1.Name = "Button_read_STP1"
        Me.Button_read_STP1.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_STP1.TabIndex = 6
        Me.Button_read_STP1.Text = "現在値 読み込み"
        Me.Button_read_STP1.UseVisualStyleBackColor = True
        '
        'TabPage_STP2
        '
        Me.TabPage_STP2.Controls.Add(Me.Label33)
        Me.TabPage_STP2.Controls.Add(Me.DataGridView_STP2)
        Me.TabPage_STP2.Controls.Add(Me.Button_write_STP2)
        Me.TabPage_STP2.Controls.Add(Me.Button_read_STP2)
        Me.TabPage_STP2.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_STP2.Name = "TabPage_STP2"
        Me.TabPage_STP2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_STP2.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_STP2.TabIndex = 3
        Me.TabPage_STP2.Text = "STP.2 ステップ2設定"
        Me.TabPage_STP2.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(17, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(232, 21)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "STP.2 ステップ2設定"
        '
        'DataGridView_STP2
        '
        Me.DataGridView_STP2.AllowDrop = True
        Me.DataGridView_STP2.AllowUserToAddRows = False
        DataGridViewCellStyle159.BackColor = System.Drawing.Color.White
        Me.DataGridView_STP2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle159
        Me.DataGridView_STP2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_STP2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle160.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle160.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle160.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle160.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle160.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle160.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle160.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle160
        Me.DataGridView_STP2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_STP2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn67, Me.DataGridViewTextBoxColumn68, Me.DataGridViewTextBoxColumn69, Me.DataGridViewTextBoxColumn70, Me.DataGridViewTextBoxColumn71})
        DataGridViewCellStyle161.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle161.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle161.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle161.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle161.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle161.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle161.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_STP2.DefaultCellStyle = DataGridViewCellStyle161
        Me.DataGridView_STP2.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_STP2.Name = "DataGridView_STP2"
        DataGridViewCellStyle162.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle162.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle162.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle162.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle162.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle162.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle162.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP2.RowHeadersDefaultCellStyle = DataGridViewCellStyle162
        Me.DataGridView_STP2.RowHeadersVisible = False
        DataGridViewCellStyle163.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_STP2.RowsDefaultCellStyle = DataGridViewCellStyle163
        Me.DataGridView_STP2.RowTemplate.Height = 21
        Me.DataGridView_STP2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_STP2.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_STP2.TabIndex = 12
        '
        'DataGridViewTextBoxColumn67
        '
        Me.DataGridViewTextBoxColumn67.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle164.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle164.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn67.DefaultCellStyle = DataGridViewCellStyle164
        Me.DataGridViewTextBoxColumn67.Frozen = True
        Me.DataGridViewTextBoxColumn67.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
        Me.DataGridViewTextBoxColumn67.ReadOnly = True
        Me.DataGridViewTextBoxColumn67.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn67.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn67.Width = 74
        '
        'DataGridViewTextBoxColumn68
        '
        Me.DataGridViewTextBoxColumn68.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle165.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle165.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn68.DefaultCellStyle = DataGridViewCellStyle165
        Me.DataGridViewTextBoxColumn68.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn68.Name = "DataGridViewTextBoxColumn68"
        Me.DataGridViewTextBoxColumn68.ReadOnly = True
        Me.DataGridViewTextBoxColumn68.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn68.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn68.Width = 82
        '
        'DataGridViewTextBoxColumn69
        '
        Me.DataGridViewTextBoxColumn69.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle166.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn69.DefaultCellStyle = DataGridViewCellStyle166
        Me.DataGridViewTextBoxColumn69.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn69.Name = "DataGridViewTextBoxColumn69"
        Me.DataGridViewTextBoxColumn69.ReadOnly = True
        Me.DataGridViewTextBoxColumn69.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn69.Width = 54
        '
        'DataGridViewTextBoxColumn70
        '
        Me.DataGridViewTextBoxColumn70.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle167.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle167.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn70.DefaultCellStyle = DataGridViewCellStyle167
        Me.DataGridViewTextBoxColumn70.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn70.Name = "DataGridViewTextBoxColumn70"
        Me.DataGridViewTextBoxColumn70.ReadOnly = True
        Me.DataGridViewTextBoxColumn70.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn70.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn70.Width = 66
        '
        'DataGridViewTextBoxColumn71
        '
        Me.DataGridViewTextBoxColumn71.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle168.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle168.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn71.DefaultCellStyle = DataGridViewCellStyle168
        Me.DataGridViewTextBoxColumn71.HeaderText = "設定値" &
    "　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn71.Name = "DataGridViewTextBoxColumn71"
        Me.DataGridViewTextBoxColumn71.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn71.Width = 178
        '
        'Button_write_STP2
        '
        Me.Button_write_STP2.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_STP2.Name = "Button_write_STP2"
        Me.Button_write_STP2.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_STP2.TabIndex = 9
        Me.Button_write_STP2.Text = "設定値 書き込み"
        Me.Button_write_STP2.UseVisualStyleBackColor = True
        '
        'Button_read_STP2
        '
        Me.Button_read_STP2.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_STP2.Name = "Button_read_STP2"
        Me.Button_read_STP2.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_STP2.TabIndex = 8
        Me.Button_read_STP2.Text = "現在値 読み込み"
        Me.Button_read_STP2.UseVisualStyleBackColor = True
        '
        'TabPage_STP3
        '
        Me.TabPage_STP3.Controls.Add(Me.Label34)
        Me.TabPage_STP3.Controls.Add(Me.DataGridView_STP3)
        Me.TabPage_STP3.Controls.Add(Me.Button_write_STP3)
        Me.TabPage_STP3.Controls.Add(Me.Button_read_STP3)
        Me.TabPage_STP3.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_STP3.Name = "TabPage_STP3"
        Me.TabPage_STP3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_STP3.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_STP3.TabIndex = 4
        Me.TabPage_STP3.Text = "STP.3 ステップ3設定"
        Me.TabPage_STP3.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(17, 17)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(232, 21)
        Me.Label34.TabIndex = 14
        Me.Label34.Text = "STP.3 ステップ3設定"
        '
        'DataGridView_STP3
        '
        Me.DataGridView_STP3.AllowDrop = True
        Me.DataGridView_STP3.AllowUserToAddRows = False
        DataGridViewCellStyle169.BackColor = System.Drawing.Color.White
        Me.DataGridView_STP3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle169
        Me.DataGridView_STP3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_STP3.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle170.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle170.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle170.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle170.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle170.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle170.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle170.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle170
        Me.DataGridView_STP3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_STP3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn74, Me.DataGridViewTextBoxColumn75, Me.DataGridViewTextBoxColumn76, Me.DataGridViewTextBoxColumn77, Me.DataGridViewTextBoxColumn78})
        DataGridViewCellStyle171.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle171.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle171.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle171.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle171.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle171.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle171.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_STP3.DefaultCellStyle = DataGridViewCellStyle171
        Me.DataGridView_STP3.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_STP3.Name = "DataGridView_STP3"
        DataGridViewCellStyle172.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle172.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle172.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle172.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle172.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle172.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle172.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP3.RowHeadersDefaultCellStyle = DataGridViewCellStyle172
        Me.DataGridView_STP3.RowHeadersVisible = False
        DataGridViewCellStyle173.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_STP3.RowsDefaultCellStyle = DataGridViewCellStyle173
        Me.DataGridView_STP3.RowTemplate.Height = 21
        Me.DataGridView_STP3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_STP3.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_STP3.TabIndex = 13
        '
        'DataGridViewTextBoxColumn74
        '
        Me.DataGridViewTextBoxColumn74.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle174.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle174.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn74.DefaultCellStyle = DataGridViewCellStyle174
        Me.DataGridViewTextBoxColumn74.Frozen = True
        Me.DataGridViewTextBoxColumn74.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn74.Name = "DataGridViewTextBoxColumn74"
        Me.DataGridViewTextBoxColumn74.ReadOnly = True
        Me.DataGridViewTextBoxColumn74.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn74.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn74.Width = 74
        '
        'DataGridViewTextBoxColumn75
        '
        Me.DataGridViewTextBoxColumn75.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle175.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle175.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn75.DefaultCellStyle = DataGridViewCellStyle175
        Me.DataGridViewTextBoxColumn75.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn75.Name = "DataGridViewTextBoxColumn75"
        Me.DataGridViewTextBoxColumn75.ReadOnly = True
        Me.DataGridViewTextBoxColumn75.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn75.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn75.Width = 82
        '
        'DataGridViewTextBoxColumn76
        '
        Me.DataGridViewTextBoxColumn76.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle176.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn76.DefaultCellStyle = DataGridViewCellStyle176
        Me.DataGridViewTextBoxColumn76.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn76.Name = "DataGridViewTextBoxColumn76"
        Me.DataGridViewTextBoxColumn76.ReadOnly = True
        Me.DataGridViewTextBoxColumn76.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn76.Width = 54
        '
        'DataGridViewTextBoxColumn77
        '
        Me.DataGridViewTextBoxColumn77.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle177.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle177.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn77.DefaultCellStyle = DataGridViewCellStyle177
        Me.DataGridViewTextBoxColumn77.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn77.Name = "DataGridViewTextBoxColumn77"
        Me.DataGridViewTextBoxColumn77.ReadOnly = True
        Me.DataGridViewTextBoxColumn77.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn77.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn77.Width = 66
        '
        'DataGridViewTextBoxColumn78
        '
        Me.DataGridViewTextBoxColumn78.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle178.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle178.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn78.DefaultCellStyle = DataGridViewCellStyle178
        Me.DataGridViewTextBoxColumn78.HeaderText = "設定値" &
    "　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn78.Name = "DataGridViewTextBoxColumn78"
        Me.DataGridViewTextBoxColumn78.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn78.Width = 178
        '
        'Button_write_STP3
        '
        Me.Button_write_STP3.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_STP3.Name = "Button_write_STP3"
        Me.Button_write_STP3.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_STP3.TabIndex = 11
        Me.Button_write_STP3.Text = "設定値 書き込み"
        Me.Button_write_STP3.UseVisualStyleBackColor = True
        '
        'Button_read_STP3
        '
        Me.Button_read_STP3.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_STP3.Name = "Button_read_STP3"
        Me.Button_read_STP3.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_STP3.TabIndex = 10
        Me.Button_read_STP3.Text = "現在値 読み込み"
        Me.Button_read_STP3.UseVisualStyleBackColor = True
        '
        'TabPage_STP4
        '
        Me.TabPage_STP4.Controls.Add(Me.Label37)
        Me.TabPage_STP4.Controls.Add(Me.DataGridView_STP4)
        Me.TabPage_STP4.Controls.Add(Me.Button_write_STP4)
        Me.TabPage_STP4.Controls.Add(Me.Button_read_STP4)
        Me.TabPage_STP4.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_STP4.Name = "TabPage_STP4"
        Me.TabPage_STP4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_STP4.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_STP4.TabIndex = 6
        Me.TabPage_STP4.Text = "STP.4 ステップ4設定"
        Me.TabPage_STP4.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(17, 17)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(232, 21)
        Me.Label37.TabIndex = 17
        Me.Label37.Text = "STP.4 ステップ4設定"
        '
        'DataGridView_STP4
        '
        Me.DataGridView_STP4.AllowDrop = True
        Me.DataGridView_STP4.AllowUserToAddRows = False
        DataGridViewCellStyle179.BackColor = System.Drawing.Color.White
        Me.DataGridView_STP4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle179
        Me.DataGridView_STP4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_STP4.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle180.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle180.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle180.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle180.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle180.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle180.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle180.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle180
        Me.DataGridView_STP4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_STP4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn81, Me.DataGridViewTextBoxColumn82, Me.DataGridViewTextBoxColumn83, Me.DataGridViewTextBoxColumn84, Me.DataGridViewTextBoxColumn85})
        DataGridViewCellStyle181.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle181.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle181.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle181.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle181.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle181.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle181.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_STP4.DefaultCellStyle = DataGridViewCellStyle181
        Me.DataGridView_STP4.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_STP4.Name = "DataGridView_STP4"
        DataGridViewCellStyle182.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle182.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle182.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle182.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle182.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle182.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle182.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP4.RowHeadersDefaultCellStyle = DataGridViewCellStyle182
        Me.DataGridView_STP4.RowHeadersVisible = False
        DataGridViewCellStyle183.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_STP4.RowsDefaultCellStyle = DataGridViewCellStyle183
        Me.DataGridView_STP4.RowTemplate.Height = 21
        Me.DataGridView_STP4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_STP4.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_STP4.TabIndex = 16
        '
        'DataGridViewTextBoxColumn81
        '
        Me.DataGridViewTextBoxColumn81.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle184.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle184.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn81.DefaultCellStyle = DataGridViewCellStyle184
        Me.DataGridViewTextBoxColumn81.Frozen = True
        Me.DataGridViewTextBoxColumn81.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn81.Name = "DataGridViewTextBoxColumn81"
        Me.DataGridViewTextBoxColumn81.ReadOnly = True
        Me.DataGridViewTextBoxColumn81.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn81.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn81.Width = 74
        '
        'DataGridViewTextBoxColumn82
        '
        Me.DataGridViewTextBoxColumn82.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle185.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle185.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn82.DefaultCellStyle = DataGridViewCellStyle185
        Me.DataGridViewTextBoxColumn82.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn82.Name = "DataGridViewTextBoxColumn82"
        Me.DataGridViewTextBoxColumn82.ReadOnly = True
        Me.DataGridViewTextBoxColumn82.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn82.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn82.Width = 82
        '
        'DataGridViewTextBoxColumn83
        '
        Me.DataGridViewTextBoxColumn83.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle186.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn83.DefaultCellStyle = DataGridViewCellStyle186
        Me.DataGridViewTextBoxColumn83.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn83.Name = "DataGridViewTextBoxColumn83"
        Me.DataGridViewTextBoxColumn83.ReadOnly = True
        Me.DataGridViewTextBoxColumn83.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn83.Width = 54
        '
        'DataGridViewTextBoxColumn84
        '
        Me.DataGridViewTextBoxColumn84.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle187.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle187.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn84.DefaultCellStyle = DataGridViewCellStyle187
        Me.DataGridViewTextBoxColumn84.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn84.Name = "DataGridViewTextBoxColumn84"
        Me.DataGridViewTextBoxColumn84.ReadOnly = True
        Me.DataGridViewTextBoxColumn84.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn84.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn84.Width = 66
        '
        'DataGridViewTextBoxColumn85
        '
        Me.DataGridViewTextBoxColumn85.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle188.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle188.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn85.DefaultCellStyle = DataGridViewCellStyle188
        Me.DataGridViewTextBoxColumn85.HeaderText = "設定値" &
    "　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn85.Name = "DataGridViewTextBoxColumn85"
        Me.DataGridViewTextBoxColumn85.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn85.Width = 178
        '
        'Button_write_STP4
        '
        Me.Button_write_STP4.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_STP4.Name = "Button_write_STP4"
        Me.Button_write_STP4.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_STP4.TabIndex = 15
        Me.Button_write_STP4.Text = "設定値 書き込み"
        Me.Button_write_STP4.UseVisualStyleBackColor = True
        '
        'Button_read_STP4
        '
        Me.Button_read_STP4.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_STP4.Name = "Button_read_STP4"
        Me.Button_read_STP4.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_STP4.TabIndex = 14
        Me.Button_read_STP4.Text = "現在値 読み込み"
        Me.Button_read_STP4.UseVisualStyleBackColor = True
        '
        'TabPage_STP5
        '
        Me.TabPage_STP5.Controls.Add(Me.Label38)
        Me.TabPage_STP5.Controls.Add(Me.DataGridView_STP5)
        Me.TabPage_STP5.Controls.Add(Me.Button_write_STP5)
        Me.TabPage_STP5.Controls.Add(Me.Button_read_STP5)
        Me.TabPage_STP5.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_STP5.Name = "TabPage_STP5"
        Me.TabPage_STP5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_STP5.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_STP5.TabIndex = 7
        Me.TabPage_STP5.Text = "STP.5 ステップ5設定"
        Me.TabPage_STP5.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(17, 17)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(232, 21)
        Me.Label38.TabIndex = 20
        Me.Label38.Text = "STP.5 ステップ5設定"
        '
        'DataGridView_STP5
        '
        Me.DataGridView_STP5.AllowDrop = True
        Me.DataGridView_STP5.AllowUserToAddRows = False
        DataGridViewCellStyle189.BackColor = System.Drawing.Color.White
        Me.DataGridView_STP5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle189
        Me.DataGridView_STP5.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_STP5.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle190.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle190.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle190.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle190.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle190.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle190.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle190.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle190
        Me.DataGridView_STP5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_STP5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn88, Me.DataGridViewTextBoxColumn89, Me.DataGridViewTextBoxColumn90, Me.DataGridViewTextBoxColumn91, Me.DataGridViewTextBoxColumn92})
        DataGridViewCellStyle191.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle191.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle191.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle191.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle191.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle191.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle191.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_STP5.DefaultCellStyle = DataGridViewCellStyle191
        Me.DataGridView_STP5.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_STP5.Name = "DataGridView_STP5"
        DataGridViewCellStyle192.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle192.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle192.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle192.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle192.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle192.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle192.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP5.RowHeadersDefaultCellStyle = DataGridViewCellStyle192
        Me.DataGridView_STP5.RowHeadersVisible = False
        DataGridViewCellStyle193.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_STP5.RowsDefaultCellStyle = DataGridViewCellStyle193
        Me.DataGridView_STP5.RowTemplate.Height = 21
        Me.DataGridView_STP5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_STP5.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_STP5.TabIndex = 19
        '
        'DataGridViewTextBoxColumn88
        '
        Me.DataGridViewTextBoxColumn88.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle194.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle194.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn88.DefaultCellStyle = DataGridViewCellStyle194
        Me.DataGridViewTextBoxColumn88.Frozen = True
        Me.DataGridViewTextBoxColumn88.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn88.Name = "DataGridViewTextBoxColumn88"
        Me.DataGridViewTextBoxColumn88.ReadOnly = True
        Me.DataGridViewTextBoxColumn88.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn88.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn88.Width = 74
        '
        'DataGridViewTextBoxColumn89
        '
        Me.DataGridViewTextBoxColumn89.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle195.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle195.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn89.DefaultCellStyle = DataGridViewCellStyle195
        Me.DataGridViewTextBoxColumn89.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn89.Name = "DataGridViewTextBoxColumn89"
        Me.DataGridViewTextBoxColumn89.ReadOnly = True
        Me.DataGridViewTextBoxColumn89.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn89.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn89.Width = 82
        '
        'DataGridViewTextBoxColumn90
        '
        Me.DataGridViewTextBoxColumn90.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle196.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn90.DefaultCellStyle = DataGridViewCellStyle196
        Me.DataGridViewTextBoxColumn90.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn90.Name = "DataGridViewTextBoxColumn90"
        Me.DataGridViewTextBoxColumn90.ReadOnly = True
        Me.DataGridViewTextBoxColumn90.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn90.Width = 54
        '
        'DataGridViewTextBoxColumn91
        '
        Me.DataGridViewTextBoxColumn91.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle197.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle197.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn91.DefaultCellStyle = DataGridViewCellStyle197
        Me.DataGridViewTextBoxColumn91.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn91.Name = "DataGridViewTextBoxColumn91"
        Me.DataGridViewTextBoxColumn91.ReadOnly = True
        Me.DataGridViewTextBoxColumn91.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn91.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn91.Width = 66
        '
        'DataGridViewTextBoxColumn92
        '
        Me.DataGridViewTextBoxColumn92.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle198.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle198.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn92.DefaultCellStyle = DataGridViewCellStyle198
        Me.DataGridViewTextBoxColumn92.HeaderText = "設定値" &
    "　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn92.Name = "DataGridViewTextBoxColumn92"
        Me.DataGridViewTextBoxColumn92.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn92.Width = 178
        '
        'Button_write_STP5
        '
        Me.Button_write_STP5.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_STP5.Name = "Button_write_STP5"
        Me.Button_write_STP5.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_STP5.TabIndex = 18
        Me.Button_write_STP5.Text = "設定値 書き込み"
        Me.Button_write_STP5.UseVisualStyleBackColor = True
        '
        'Button_read_STP5
        '
        Me.Button_read_STP5.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_STP5.Name = "Button_read_STP5"
        Me.Button_read_STP5.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_STP5.TabIndex = 17
        Me.Button_read_STP5.Text = "現在値 読み込み"
        Me.Button_read_STP5.UseVisualStyleBackColor = True
        '
        'TabPage_STP6
        '
        Me.TabPage_STP6.Controls.Add(Me.Label39)
        Me.TabPage_STP6.Controls.Add(Me.DataGridView_STP6)
        Me.TabPage_STP6.Controls.Add(Me.Button_write_STP6)
        Me.TabPage_STP6.Controls.Add(Me.Button_read_STP6)
        Me.TabPage_STP6.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_STP6.Name = "TabPage_STP6"
        Me.TabPage_STP6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_STP6.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_STP6.TabIndex = 8
        Me.TabPage_STP6.Text = "STP.6 ステップ6設定"
        Me.TabPage_STP6.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.Location = New System.Drawing.Point(17, 17)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(232, 21)
        Me.Label39.TabIndex = 23
        Me.Label39.Text = "STP.6 ステップ6設定"
        '
        'DataGridView_STP6
        '
        Me.DataGridView_STP6.AllowDrop = True
        Me.DataGridView_STP6.AllowUserToAddRows = False
        DataGridViewCellStyle199.BackColor = System.Drawing.Color.White
        Me.DataGridView_STP6.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle199
        Me.DataGridView_STP6.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_STP6.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle200.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle200.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle200.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle200.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle200.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle200.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle200.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP6.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle200
        Me.DataGridView_STP6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_STP6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn95, Me.DataGridViewTextBoxColumn96, Me.DataGridViewTextBoxColumn97, Me.DataGridViewTextBoxColumn98, Me.DataGridViewTextBoxColumn99})
        DataGridViewCellStyle201.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle201.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle201.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle201.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle201.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle201.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle201.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_STP6.DefaultCellStyle = DataGridViewCellStyle201
        Me.DataGridView_STP6.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_STP6.Name = "DataGridView_STP6"
        DataGridViewCellStyle202.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle202.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle202.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle202.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle202.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle202.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle202.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP6.RowHeadersDefaultCellStyle = DataGridViewCellStyle202
        Me.DataGridView_STP6.RowHeadersVisible = False
        DataGridViewCellStyle203.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_STP6.RowsDefaultCellStyle = DataGridViewCellStyle203
        Me.DataGridView_STP6.RowTemplate.Height = 21
        Me.DataGridView_STP6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView_STP6.Size = New System.Drawing.Size(822, 376)
        Me.DataGridView_STP6.TabIndex = 22
        '
        'DataGridViewTextBoxColumn95
        '
        Me.DataGridViewTextBoxColumn95.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle204.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle204.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn95.DefaultCellStyle = DataGridViewCellStyle204
        Me.DataGridViewTextBoxColumn95.Frozen = True
        Me.DataGridViewTextBoxColumn95.HeaderText = "パラメータ"
        Me.DataGridViewTextBoxColumn95.Name = "DataGridViewTextBoxColumn95"
        Me.DataGridViewTextBoxColumn95.ReadOnly = True
        Me.DataGridViewTextBoxColumn95.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn95.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn95.Width = 74
        '
        'DataGridViewTextBoxColumn96
        '
        Me.DataGridViewTextBoxColumn96.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle205.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle205.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn96.DefaultCellStyle = DataGridViewCellStyle205
        Me.DataGridViewTextBoxColumn96.HeaderText = "キャラクター"
        Me.DataGridViewTextBoxColumn96.Name = "DataGridViewTextBoxColumn96"
        Me.DataGridViewTextBoxColumn96.ReadOnly = True
        Me.DataGridViewTextBoxColumn96.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn96.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn96.Width = 82
        '
        'DataGridViewTextBoxColumn97
        '
        Me.DataGridViewTextBoxColumn97.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle206.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn97.DefaultCellStyle = DataGridViewCellStyle206
        Me.DataGridViewTextBoxColumn97.HeaderText = "単位"
        Me.DataGridViewTextBoxColumn97.Name = "DataGridViewTextBoxColumn97"
        Me.DataGridViewTextBoxColumn97.ReadOnly = True
        Me.DataGridViewTextBoxColumn97.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn97.Width = 54
        '
        'DataGridViewTextBoxColumn98
        '
        Me.DataGridViewTextBoxColumn98.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle207.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle207.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn98.DefaultCellStyle = DataGridViewCellStyle207
        Me.DataGridViewTextBoxColumn98.HeaderText = "現在値"
        Me.DataGridViewTextBoxColumn98.Name = "DataGridViewTextBoxColumn98"
        Me.DataGridViewTextBoxColumn98.ReadOnly = True
        Me.DataGridViewTextBoxColumn98.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn98.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn98.Width = 66
        '
        'DataGridViewTextBoxColumn99
        '
        Me.DataGridViewTextBoxColumn99.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle208.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle208.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn99.DefaultCellStyle = DataGridViewCellStyle208
        Me.DataGridViewTextBoxColumn99.HeaderText = "設定値" &
    "　　　　　　　　　　　　　　"
        Me.DataGridViewTextBoxColumn99.Name = "DataGridViewTextBoxColumn99"
        Me.DataGridViewTextBoxColumn99.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn99.Width = 178
        '
        'Button_write_STP6
        '
        Me.Button_write_STP6.Location = New System.Drawing.Point(695, 13)
        Me.Button_write_STP6.Name = "Button_write_STP6"
        Me.Button_write_STP6.Size = New System.Drawing.Size(113, 25)
        Me.Button_write_STP6.TabIndex = 21
        Me.Button_write_STP6.Text = "設定値 書き込み"
        Me.Button_write_STP6.UseVisualStyleBackColor = True
        '
        'Button_read_STP6
        '
        Me.Button_read_STP6.Location = New System.Drawing.Point(558, 13)
        Me.Button_read_STP6.Name = "Button_read_STP6"
        Me.Button_read_STP6.Size = New System.Drawing.Size(113, 25)
        Me.Button_read_STP6.TabIndex = 20
        Me.Button_read_STP6.Text = "現在値 読み込み"
        Me.Button_read_STP6.UseVisualStyleBackColor = True
        '
        'TabPage_STP7
        '
        Me.TabPage_STP7.Controls.Add(Me.Label40)
        Me.TabPage_STP7.Controls.Add(Me.DataGridView_STP7)
        Me.TabPage_STP7.Controls.Add(Me.Button_write_STP7)
        Me.TabPage_STP7.Controls.Add(Me.Button_read_STP7)
        Me.TabPage_STP7.Location = New System.Drawing.Point(4, 40)
        Me.TabPage_STP7.Name = "TabPage_STP7"
        Me.TabPage_STP7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_STP7.Size = New System.Drawing.Size(834, 434)
        Me.TabPage_STP7.TabIndex = 9
        Me.TabPage_STP7.Text = "STP.7 ステップ7設定"
        Me.TabPage_STP7.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(17, 17)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(232, 21)
        Me.Label40.TabIndex = 24
        Me.Label40.Text = "STP.7 ステップ7設定"
        '
        'DataGridView_STP7
        '
        Me.DataGridView_STP7.AllowDrop = True
        Me.DataGridView_STP7.AllowUserToAddRows = False
        DataGridViewCellStyle209.BackColor = System.Drawing.Color.White
        Me.DataGridView_STP7.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle209
        Me.DataGridView_STP7.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_STP7.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle210.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle210.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle210.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle210.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle210.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle210.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle210.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP7.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle210
        Me.DataGridView_STP7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_STP7.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn102, Me.DataGridViewTextBoxColumn103, Me.DataGridViewTextBoxColumn104, Me.DataGridViewTextBoxColumn105, Me.DataGridViewTextBoxColumn106})
        DataGridViewCellStyle211.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle211.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle211.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle211.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle211.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle211.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle211.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_STP7.DefaultCellStyle = DataGridViewCellStyle211
        Me.DataGridView_STP7.Location = New System.Drawing.Point(6, 49)
        Me.DataGridView_STP7.Name = "DataGridView_STP7"
        DataGridViewCellStyle212.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle212.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle212.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle212.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle212.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle212.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle212.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_STP7.RowHeadersDefaultCellStyle = DataGridViewCellStyle212
        Me.DataGridView_STP7.RowHeadersVisible = False
        DataGridViewCellStyle213.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView_STP7.RowsDefaultCellStyle = DataGridViewCellStyle213
        Me.DataGridView_STP7.RowTemplate.Height = 21
        Me.DataGridView_STP7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    End Sub
End Class
