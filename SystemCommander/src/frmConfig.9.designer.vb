Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'TabPage12
        '
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage12.TabIndex = 0
        Me.TabPage12.Text = "I/O"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.ForeColor = System.Drawing.Color.Black
        Me.Label125.Location = New System.Drawing.Point(762, 475)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(119, 13)
        Me.Label125.TabIndex = 185
        Me.Label125.Text = "- Video Sense Input"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.ForeColor = System.Drawing.Color.Blue
        Me.Label126.Location = New System.Drawing.Point(747, 475)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(15, 13)
        Me.Label126.TabIndex = 184
        Me.Label126.Text = "S"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.Black
        Me.Label127.Location = New System.Drawing.Point(762, 456)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(81, 13)
        Me.Label127.TabIndex = 183
        Me.Label127.Text = "- LED Output"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Blue
        Me.Label128.Location = New System.Drawing.Point(747, 456)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(14, 13)
        Me.Label128.TabIndex = 182
        Me.Label128.Text = "L"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.ForeColor = System.Drawing.Color.Black
        Me.Label129.Location = New System.Drawing.Point(762, 438)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(139, 13)
        Me.Label129.TabIndex = 181
        Me.Label129.Text = "- External Relay Output"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.ForeColor = System.Drawing.Color.Blue
        Me.Label130.Location = New System.Drawing.Point(747, 438)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(15, 13)
        Me.Label130.TabIndex = 180
        Me.Label130.Text = "E"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.ForeColor = System.Drawing.Color.Black
        Me.Label131.Location = New System.Drawing.Point(762, 419)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(131, 13)
        Me.Label131.TabIndex = 179
        Me.Label131.Text = "- Digital Voltage Input"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.ForeColor = System.Drawing.Color.Blue
        Me.Label132.Location = New System.Drawing.Point(747, 419)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(15, 13)
        Me.Label132.TabIndex = 178
        Me.Label132.Text = "V"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.ForeColor = System.Drawing.Color.Black
        Me.Label133.Location = New System.Drawing.Point(762, 400)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(185, 13)
        Me.Label133.TabIndex = 177
        Me.Label133.Text = "- Analog Voltage Reading Input"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.ForeColor = System.Drawing.Color.Blue
        Me.Label134.Location = New System.Drawing.Point(747, 400)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(15, 13)
        Me.Label134.TabIndex = 176
        Me.Label134.Text = "A"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.ForeColor = System.Drawing.Color.Black
        Me.Label135.Location = New System.Drawing.Point(762, 381)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(162, 13)
        Me.Label135.TabIndex = 175
        Me.Label135.Text = "- Resistance Reading Input"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.ForeColor = System.Drawing.Color.Blue
        Me.Label136.Location = New System.Drawing.Point(747, 381)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(16, 13)
        Me.Label136.TabIndex = 174
        Me.Label136.Text = "R"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.Black
        Me.Label137.Location = New System.Drawing.Point(762, 362)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(115, 13)
        Me.Label137.TabIndex = 173
        Me.Label137.Text = "- Dry Contact Input"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.Blue
        Me.Label138.Location = New System.Drawing.Point(747, 362)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(16, 13)
        Me.Label138.TabIndex = 172
        Me.Label138.Text = "D"
        Me.Label138.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label139
        '
        Me.Label139.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label139.AutoSize = True
        Me.Label139.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label139.Location = New System.Drawing.Point(10, 326)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(0, 20)
        Me.Label139.TabIndex = 163
        Me.Label139.Text = "Port Testing"
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 1
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown1.Location = New System.Drawing.Point(355, 51)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(72, 20)
        Me.NumericUpDown1.TabIndex = 162
        '
        'Button53
        '
        Me.Button53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button53.ForeColor = System.Drawing.Color.Green
        Me.Button53.Location = New System.Drawing.Point(637, 8)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(99, 29)
        Me.Button53.TabIndex = 161
        Me.Button53.Text = "Refresh"
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button54.ForeColor = System.Drawing.Color.Blue
        Me.Button54.Location = New System.Drawing.Point(637, 44)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(99, 29)
        Me.Button54.TabIndex = 160
        Me.Button54.Text = "Save"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label140.Location = New System.Drawing.Point(236, 54)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(113, 16)
        Me.Label140.TabIndex = 159
        Me.Label140.Text = "Report Interval (s)"
        Me.Label140.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.CheckBox5.Location = New System.Drawing.Point(13, 50)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(138, 20)
        Me.CheckBox5.TabIndex = 158
        Me.CheckBox5.Text = "Report On Change"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.ForeColor = System.Drawing.Color.Black
        Me.CheckBox6.Location = New System.Drawing.Point(12, 16)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(85, 20)
        Me.CheckBox6.TabIndex = 157
        Me.CheckBox6.Text = "Enabled"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Button55
        '
        Me.Button55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button55.ForeColor = System.Drawing.Color.Green
        Me.Button55.Location = New System.Drawing.Point(637, 225)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(99, 29)
        Me.Button55.TabIndex = 155
        Me.Button55.Text = "Refresh"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'DataGridView6
        '
        Me.DataGridView6.AllowUserToAddRows = False
        Me.DataGridView6.AllowUserToDeleteRows = False
        Me.DataGridView6.AllowUserToResizeRows = False
        Me.DataGridView6.BackgroundColor = System.Drawing.Color.DarkGray
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn22, Me.DataGridViewComboBoxColumn8, Me.DataGridViewTextBoxColumn23, Me.DataGridViewComboBoxColumn9})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView6.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView6.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView6.Enabled = False
        Me.DataGridView6.Location = New System.Drawing.Point(13, 111)
        Me.DataGridView6.MultiSelect = False
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.RowHeadersVisible = False
        Me.DataGridView6.RowTemplate.Height = 24
        Me.DataGridView6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView6.Size = New System.Drawing.Size(564, 199)
        Me.DataGridView6.TabIndex = 154
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn22.HeaderText = "Port"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Width = 80
        '
        'DataGridViewComboBoxColumn8
        '
        Me.DataGridViewComboBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewComboBoxColumn8.HeaderText = "I/O Mode"
        Me.DataGridViewComboBoxColumn8.Name = "DataGridViewComboBoxColumn8"
        Me.DataGridViewComboBoxColumn8.Width = 200
        '
        'DataGridViewTextBoxColumn23
        '
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn23.HeaderText = "Min. Change"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Width = 120
        '
        'DataGridViewComboBoxColumn9
        '
        Me.DataGridViewComboBoxColumn9.HeaderText = "Power-On State"
        Me.DataGridViewComboBoxColumn9.Name = "DataGridViewComboBoxColumn9"
        Me.DataGridViewComboBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn9.Width = 120
        '
        'Label141
        '
        Me.Label141.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label141.AutoSize = True
        Me.Label141.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label141.Location = New System.Drawing.Point(13, 86)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(0, 20)
        Me.Label141.TabIndex = 153
        Me.Label141.Text = "I/O Port Settings"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button56
        '
        Me.Button56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button56.ForeColor = System.Drawing.Color.Blue
        Me.Button56.Location = New System.Drawing.Point(637, 260)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(99, 29)
        Me.Button56.TabIndex = 152
        Me.Button56.Text = "Save"
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Status_IO9
        '
        Me.Status_IO9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO9.Location = New System.Drawing.Point(534, 350)
        Me.Status_IO9.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO9.Name = "Status_IO9"
        Me.Status_IO9.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO9.TabIndex = 171
        '
        'Status_IO10
        '
        Me.Status_IO10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO10.Location = New System.Drawing.Point(460, 350)
        Me.Status_IO10.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO10.Name = "Status_IO10"
        Me.Status_IO10.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO10.TabIndex = 170
        '
        'Status_IO11
        '
        Me.Status_IO11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO11.Location = New System.Drawing.Point(387, 350)
        Me.Status_IO11.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO11.Name = "Status_IO11"
        Me.Status_IO11.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO11.TabIndex = 169
        '
        'Status_IO12
        '
        Me.Status_IO12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO12.Location = New System.Drawing.Point(313, 350)
        Me.Status_IO12.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO12.Name = "Status_IO12"
        Me.Status_IO12.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO12.TabIndex = 168
        '
        'Status_IO13
        '
        Me.Status_IO13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO13.Location = New System.Drawing.Point(239, 350)
        Me.Status_IO13.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO13.Name = "Status_IO13"
        Me.Status_IO13.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO13.TabIndex = 167
        '
        'Status_IO14
        '
        Me.Status_IO14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO14.Location = New System.Drawing.Point(165, 350)
        Me.Status_IO14.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO14.Name = "Status_IO14"
        Me.Status_IO14.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO14.TabIndex = 166
        '
        'Status_IO15
        '
        Me.Status_IO15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO15.Location = New System.Drawing.Point(91, 350)
        Me.Status_IO15.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO15.Name = "Status_IO15"
        Me.Status_IO15.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO15.TabIndex = 165
        '
        'Status_IO16
        '
        Me.Status_IO16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO16.Location = New System.Drawing.Point(17, 350)
        Me.Status_IO16.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO16.Name = "Status_IO16"
        Me.Status_IO16.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO16.TabIndex = 164
        '
        'TabPage13
        '
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.Controls.Add(Me.Panel4)
        Me.TabPage13.Controls.Add(Me.Label143)
        Me.TabPage13.Controls.Add(Me.Label144)
        Me.TabPage13.Controls.Add(Me.Button57)
        Me.TabPage13.Controls.Add(Me.Button58)
        Me.TabPage13.Controls.Add(Me.DataGridView7)
        Me.TabPage13.Controls.Add(Me.Status_Relay9)
        Me.TabPage13.Controls.Add(Me.Status_Relay10)
        Me.TabPage13.Controls.Add(Me.Status_Relay11)
        Me.TabPage13.Controls.Add(Me.Status_Relay12)
        Me.TabPage13.Controls.Add(Me.Status_Relay13)
        Me.TabPage13.Controls.Add(Me.Status_Relay14)
        Me.TabPage13.Controls.Add(Me.Status_Relay15)
        Me.TabPage13.Controls.Add(Me.Status_Relay16)
        Me.TabPage13.Location = New System.Drawing.Point(4, 25)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage13.TabIndex = 1
        Me.TabPage13.Text = "Relay"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.Controls.Add(Me.NumericUpDown2)
        Me.Panel4.Controls.Add(Me.Label142)
        Me.Panel4.Location = New System.Drawing.Point(615, 469)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(234, 37)
        Me.Panel4.TabIndex = 151
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 1
        Me.NumericUpDown2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown2.Location = New System.Drawing.Point(162, 5)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown2.TabIndex = 134
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label142.Location = New System.Drawing.Point(85, 7)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(60, 16)
        Me.Label142.TabIndex = 133
        Me.Label142.Text = "Pulse (s)"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label143
        '
        Me.Label143.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label143.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label143.Location = New System.Drawing.Point(6, 277)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(840, 20)
        Me.Label143.TabIndex = 143
        Me.Label143.Text = "Port Testing"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label144
        '
        Me.Label144.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label144.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label144.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label144.Location = New System.Drawing.Point(6, 17)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(840, 20)
        Me.Label144.TabIndex = 138
        Me.Label144.Text = "Relay Port Settings"
        Me.Label144.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button57
        '
        Me.Button57.BackColor = System.Drawing.SystemColors.Control
        Me.Button57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button57.ForeColor = System.Drawing.Color.Green
        Me.Button57.Location = New System.Drawing.Point(278, 179)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(99, 29)
        Me.Button57.TabIndex = 140
        Me.Button57.Text = "Refresh"
        Me.Button57.UseVisualStyleBackColor = False
        '
        'Button58
        '
        Me.Button58.BackColor = System.Drawing.SystemColors.Control
        Me.Button58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button58.ForeColor = System.Drawing.Color.Blue
        Me.Button58.Location = New System.Drawing.Point(280, 214)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(99, 29)
        Me.Button58.TabIndex = 137
        Me.Button58.Text = "Save"
        Me.Button58.UseVisualStyleBackColor = False
        '
        'DataGridView7
        '
        Me.DataGridView7.AllowUserToAddRows = False
        Me.DataGridView7.AllowUserToDeleteRows = False
        Me.DataGridView7.AllowUserToResizeRows = False
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView7.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn24, Me.DataGridViewComboBoxColumn10})
        Me.DataGridView7.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView7.Location = New System.Drawing.Point(6, 43)
        Me.DataGridView7.MultiSelect = False
        Me.DataGridView7.Name = "DataGridView7"
        Me.DataGridView7.RowHeadersVisible = False
        Me.DataGridView7.RowTemplate.Height = 24
        Me.DataGridView7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView7.Size = New System.Drawing.Size(251, 210)
        Me.DataGridView7.TabIndex = 139
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn24.HeaderText = "Port"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        '
        'DataGridViewComboBoxColumn10
        '
        Me.DataGridViewComboBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewComboBoxColumn10.HeaderText = "Power-On State"
        Me.DataGridViewComboBoxColumn10.Name = "DataGridViewComboBoxColumn10"
        Me.DataGridViewComboBoxColumn10.Width = 120
        '
        'Status_Relay9
        '
        Me.Status_Relay9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay9.Location = New System.Drawing.Point(521, 318)
        Me.Status_Relay9.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay9.Name = "Status_Relay9"
        Me.Status_Relay9.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay9.TabIndex = 150
        Me.Status_Relay9.Visible = False
        '
        'Status_Relay10
        '
        Me.Status_Relay10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay10.Location = New System.Drawing.Point(447, 318)
        Me.Status_Relay10.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay10.Name = "Status_Relay10"
        Me.Status_Relay10.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay10.TabIndex = 149
        Me.Status_Relay10.Visible = False
        '
        'Status_Relay11
        '
        Me.Status_Relay11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay11.Location = New System.Drawing.Point(373, 318)
        Me.Status_Relay11.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay11.Name = "Status_Relay11"
        Me.Status_Relay11.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay11.TabIndex = 148
        Me.Status_Relay11.Visible = False
        '
        'Status_Relay12
        '
        Me.Status_Relay12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay12.Location = New System.Drawing.Point(299, 318)
        Me.Status_Relay12.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay12.Name = "Status_Relay12"
        Me.Status_Relay12.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay12.TabIndex = 147
        Me.Status_Relay12.Visible = False
        '
        'Status_Relay13
        '
        Me.Status_Relay13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay13.Location = New System.Drawing.Point(225, 318)
        Me.Status_Relay13.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay13.Name = "Status_Relay13"
        Me.Status_Relay13.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay13.TabIndex = 146
        Me.Status_Relay13.Visible = False
        '
        'Status_Relay14
        '
        Me.Status_Relay14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay14.Location = New System.Drawing.Point(151, 318)
        Me.Status_Relay14.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay14.Name = "Status_Relay14"
        Me.Status_Relay14.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay14.TabIndex = 145
        Me.Status_Relay14.Visible = False
        '
        'Status_Relay15
        '
        Me.Status_Relay15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay15.Location = New System.Drawing.Point(77, 318)
        Me.Status_Relay15.Margin = New System.Windows.Forms.Padding(5)
        Me.Status_Relay15.Name = "Status_Relay15"
        Me.Status_Relay15.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay15.TabIndex = 144
        Me.Status_Relay15.Visible = False
        '
        'Status_Relay16
        '
        Me.Status_Relay16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay16.Location = New System.Drawing.Point(3, 318)
        Me.Status_Relay16.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_Relay16.Name = "Status_Relay16"
        Me.Status_Relay16.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay16.TabIndex = 142
        Me.Status_Relay16.Visible = False
        '
        'TabPage14
        '
        Me.TabPage14.AutoScroll = True
        Me.TabPage14.Controls.Add(Me.Label145)
        Me.TabPage14.Controls.Add(Me.LinkLabel1)
        Me.TabPage14.Controls.Add(Me.Label146)
        Me.TabPage14.Controls.Add(Me.Label147)
        Me.TabPage14.Controls.Add(Me.Label148)
        Me.TabPage14.Controls.Add(Me.Label149)
        Me.TabPage14.Controls.Add(Me.Label150)
        Me.TabPage14.Controls.Add(Me.Label151)
        Me.TabPage14.Controls.Add(Me.Button59)
        Me.TabPage14.Controls.Add(Me.Button60)
        Me.TabPage14.Controls.Add(Me.DataGridView8)
        Me.TabPage14.Location = New System.Drawing.Point(4, 25)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage14.TabIndex = 9
        Me.TabPage14.Text = "Target Notification"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label145.Location = New System.Drawing.Point(20, 369)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(272, 16)
        Me.Label145.TabIndex = 238
        Me.Label145.Text = "For documentation on notification types, click"
        Me.Label145.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(292, 369)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(31, 13)
        Me.LinkLabel1.TabIndex = 237
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "here."
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.ForeColor = System.Drawing.Color.Black
        Me.Label146.Location = New System.Drawing.Point(38, 87)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(44, 13)
        Me.Label146.TabIndex = 236
        Me.Label146.Text = "- Clear"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.ForeColor = System.Drawing.Color.Blue
        Me.Label147.Location = New System.Drawing.Point(17, 87)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(21, 13)
        Me.Label147.TabIndex = 235
        Me.Label147.Text = "00"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.ForeColor = System.Drawing.Color.Black
        Me.Label148.Location = New System.Drawing.Point(38, 68)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(78, 13)
        Me.Label148.TabIndex = 234
        Me.Label148.Text = "- No Change"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.ForeColor = System.Drawing.Color.Blue
        Me.Label149.Location = New System.Drawing.Point(17, 68)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(23, 13)
        Me.Label149.TabIndex = 233
        Me.Label149.Text = "XX"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.ForeColor = System.Drawing.Color.Black
        Me.Label150.Location = New System.Drawing.Point(38, 49)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(72, 13)
        Me.Label150.TabIndex = 232
        Me.Label150.Text = "- Broadcast"
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.ForeColor = System.Drawing.Color.Blue
        Me.Label151.Location = New System.Drawing.Point(17, 49)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(21, 13)
        Me.Label151.TabIndex = 231
        Me.Label151.Text = "FF"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button59
        '
        Me.Button59.BackColor = System.Drawing.SystemColors.Control
        Me.Button59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button59.ForeColor = System.Drawing.Color.Green
        Me.Button59.Location = New System.Drawing.Point(650, 249)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(99, 29)
        Me.Button59.TabIndex = 230
        Me.Button59.Text = "Refresh"
        Me.Button59.UseVisualStyleBackColor = False
        '
        'Button60
        '
        Me.Button60.BackColor = System.Drawing.SystemColors.Control
        Me.Button60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button60.ForeColor = System.Drawing.Color.Blue
        Me.Button60.Location = New System.Drawing.Point(652, 284)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(99, 29)
        Me.Button60.TabIndex = 229
        Me.Button60.Text = "Save"
        Me.Button60.UseVisualStyleBackColor = False
        '
        'DataGridView8
        '
        Me.DataGridView8.AllowUserToAddRows = False
        Me.DataGridView8.AllowUserToDeleteRows = False
        Me.DataGridView8.AllowUserToResizeRows = False
        Me.DataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView8.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30})
        Me.DataGridView8.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView8.Location = New System.Drawing.Point(23, 133)
        Me.DataGridView8.MultiSelect = False
        Me.DataGridView8.Name = "DataGridView8"
        Me.DataGridView8.RowHeadersVisible = False
        Me.DataGridView8.RowTemplate.Height = 24
        Me.DataGridView8.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView8.Size = New System.Drawing.Size(602, 190)
        Me.DataGridView8.TabIndex = 228
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn25.HeaderText = "TGT Type"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Width = 80
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "CFLink ID 1"
        Me.DataGridViewTextBoxColumn26.MaxInputLength = 2
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "CFLink ID 2"
        Me.DataGridViewTextBoxColumn27.MaxInputLength = 2
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "CFLink ID 3"
        Me.DataGridViewTextBoxColumn28.MaxInputLength = 2
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "CFLink ID 4"
        Me.DataGridViewTextBoxColumn29.MaxInputLength = 2
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "CFLink ID 5"
        Me.DataGridViewTextBoxColumn30.MaxInputLength = 2
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        '
        'TabPage15
        '
        Me.TabPage15.AutoScroll = True
        Me.TabPage15.Controls.Add(Me.GroupBox15)
        Me.TabPage15.Controls.Add(Me.Label158)
        Me.TabPage15.Controls.Add(Me.TextBox17)
        Me.TabPage15.Controls.Add(Me.Button61)
        Me.TabPage15.Controls.Add(Me.Button62)
        Me.TabPage15.Controls.Add(Me.Label159)
        Me.TabPage15.Controls.Add(Me.Label160)
        Me.TabPage15.Controls.Add(Me.TextBox18)
        Me.TabPage15.Controls.Add(Me.Button63)
        Me.TabPage15.Controls.Add(Me.Button64)
        Me.TabPage15.Controls.Add(Me.MyNumeric2)
        Me.TabPage15.Location = New System.Drawing.Point(4, 25)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage15.TabIndex = 3
        Me.TabPage15.Text = "MOD"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.ComboBox10)
        Me.GroupBox15.Controls.Add(Me.Panel5)
        Me.GroupBox15.Controls.Add(Me.Label152)
        Me.GroupBox15.Controls.Add(Me.Label153)
        Me.GroupBox15.Controls.Add(Me.Label154)
        Me.GroupBox15.Controls.Add(Me.Label155)
        Me.GroupBox15.Controls.Add(Me.Label156)
        Me.GroupBox15.Controls.Add(Me.Label157)
        Me.GroupBox15.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox15.Location = New System.Drawing.Point(14, 124)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(245, 217)
        Me.GroupBox15.TabIndex = 226
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "RS-232"
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"OFF", "PGM", "232"})
        Me.ComboBox10.Location = New System.Drawing.Point(111, 33)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox10.TabIndex = 132
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.ComboBox11)
        Me.Panel5.Controls.Add(Me.TextBox16)
        Me.Panel5.Controls.Add(Me.ComboBox12)
        Me.Panel5.Controls.Add(Me.ComboBox13)
        Me.Panel5.Controls.Add(Me.ComboBox14)
        Me.Panel5.Location = New System.Drawing.Point(108, 61)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(99, 144)
        Me.Panel5.TabIndex = 222
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"100", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000", "256000"})
        Me.ComboBox11.Location = New System.Drawing.Point(3, 3)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox11.TabIndex = 139
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(3, 30)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(92, 20)
        Me.TextBox16.TabIndex = 134
        Me.TextBox16.Text = "8"
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"0", "1"})
        Me.ComboBox12.Location = New System.Drawing.Point(3, 110)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox12.TabIndex = 142
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Items.AddRange(New Object() {"N", "O", "E"})
        Me.ComboBox13.Location = New System.Drawing.Point(3, 55)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox13.TabIndex = 140
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Items.AddRange(New Object() {"1", "2"})
        Me.ComboBox14.Location = New System.Drawing.Point(3, 82)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox14.TabIndex = 141
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label152.Location = New System.Drawing.Point(30, 36)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(70, 15)
        Me.Label152.TabIndex = 131
        Me.Label152.Text = "COM Mode"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label153.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label153.Location = New System.Drawing.Point(24, 175)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(75, 15)
        Me.Label153.TabIndex = 138
        Me.Label153.Text = "Flow Control"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label154.Location = New System.Drawing.Point(59, 120)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(37, 15)
        Me.Label154.TabIndex = 135
        Me.Label154.Text = "Parity"
        Me.Label154.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label155.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label155.Location = New System.Drawing.Point(35, 67)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(65, 15)
        Me.Label155.TabIndex = 137
        Me.Label155.Text = "Baud Rate"
    End Sub

End Class
