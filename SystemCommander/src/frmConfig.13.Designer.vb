Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart15()
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Button120.Size = New System.Drawing.Size(99, 29)
    Button120.TabIndex = 125
    Button120.Text = "Save"
    Button120.UseVisualStyleBackColor = True
    '
    'TabPage27
    '
    TabPage27.AutoScroll = True
    TabPage27.Controls.Add(Label215)
    TabPage27.Controls.Add(Label216)
    TabPage27.Controls.Add(Label217)
    TabPage27.Controls.Add(Label218)
    TabPage27.Controls.Add(Label219)
    TabPage27.Controls.Add(Label220)
    TabPage27.Controls.Add(Label221)
    TabPage27.Controls.Add(Label222)
    TabPage27.Controls.Add(Label223)
    TabPage27.Controls.Add(Label224)
    TabPage27.Controls.Add(Label225)
    TabPage27.Controls.Add(Label226)
    TabPage27.Controls.Add(Label227)
    TabPage27.Controls.Add(Label228)
    TabPage27.Controls.Add(Label229)
    TabPage27.Controls.Add(NumericUpDown16)
    TabPage27.Controls.Add(Button121)
    TabPage27.Controls.Add(Button122)
    TabPage27.Controls.Add(Label230)
    TabPage27.Controls.Add(CheckBox11)
    TabPage27.Controls.Add(CheckBox12)
    TabPage27.Controls.Add(Button123)
    TabPage27.Controls.Add(DataGridView14)
    TabPage27.Controls.Add(Label231)
    TabPage27.Controls.Add(Button124)
    TabPage27.Controls.Add(Status_IO17)
    TabPage27.Controls.Add(Status_IO18)
    TabPage27.Controls.Add(Status_IO19)
    TabPage27.Controls.Add(Status_IO20)
    TabPage27.Controls.Add(Status_IO21)
    TabPage27.Controls.Add(Status_IO22)
    TabPage27.Controls.Add(Status_IO23)
    TabPage27.Controls.Add(Status_IO24)
    TabPage27.Location = New System.Drawing.Point(4, 25)
    TabPage27.Name = "TabPage27"
    TabPage27.Padding = New System.Windows.Forms.Padding(3)
    TabPage27.Size = New System.Drawing.Size(1036, 541)
    TabPage27.TabIndex = 0
    TabPage27.Text = "I/O"
    TabPage27.UseVisualStyleBackColor = True
    '
    'Label215
    '
    Label215.AutoSize = True
    Label215.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label215.ForeColor = System.Drawing.Color.Black
    Label215.Location = New System.Drawing.Point(762, 475)
    Label215.Name = "Label215"
    Label215.Size = New System.Drawing.Size(119, 13)
    Label215.TabIndex = 185
    Label215.Text = "- Video Sense Input"
    Label215.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label216
    '
    Label216.AutoSize = True
    Label216.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label216.ForeColor = System.Drawing.Color.Blue
    Label216.Location = New System.Drawing.Point(747, 475)
    Label216.Name = "Label216"
    Label216.Size = New System.Drawing.Size(15, 13)
    Label216.TabIndex = 184
    Label216.Text = "S"
    Label216.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label217
    '
    Label217.AutoSize = True
    Label217.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label217.ForeColor = System.Drawing.Color.Black
    Label217.Location = New System.Drawing.Point(762, 456)
    Label217.Name = "Label217"
    Label217.Size = New System.Drawing.Size(81, 13)
    Label217.TabIndex = 183
    Label217.Text = "- LED Output"
    Label217.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label218
    '
    Label218.AutoSize = True
    Label218.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label218.ForeColor = System.Drawing.Color.Blue
    Label218.Location = New System.Drawing.Point(747, 456)
    Label218.Name = "Label218"
    Label218.Size = New System.Drawing.Size(14, 13)
    Label218.TabIndex = 182
    Label218.Text = "L"
    Label218.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label219
    '
    Label219.AutoSize = True
    Label219.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label219.ForeColor = System.Drawing.Color.Black
    Label219.Location = New System.Drawing.Point(762, 438)
    Label219.Name = "Label219"
    Label219.Size = New System.Drawing.Size(139, 13)
    Label219.TabIndex = 181
    Label219.Text = "- External Relay Output"
    Label219.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label220
    '
    Label220.AutoSize = True
    Label220.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label220.ForeColor = System.Drawing.Color.Blue
    Label220.Location = New System.Drawing.Point(747, 438)
    Label220.Name = "Label220"
    Label220.Size = New System.Drawing.Size(15, 13)
    Label220.TabIndex = 180
    Label220.Text = "E"
    Label220.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label221
    '
    Label221.AutoSize = True
    Label221.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label221.ForeColor = System.Drawing.Color.Black
    Label221.Location = New System.Drawing.Point(762, 419)
    Label221.Name = "Label221"
    Label221.Size = New System.Drawing.Size(131, 13)
    Label221.TabIndex = 179
    Label221.Text = "- Digital Voltage Input"
    Label221.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label222
    '
    Label222.AutoSize = True
    Label222.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label222.ForeColor = System.Drawing.Color.Blue
    Label222.Location = New System.Drawing.Point(747, 419)
    Label222.Name = "Label222"
    Label222.Size = New System.Drawing.Size(15, 13)
    Label222.TabIndex = 178
    Label222.Text = "V"
    Label222.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label223
    '
    Label223.AutoSize = True
    Label223.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label223.ForeColor = System.Drawing.Color.Black
    Label223.Location = New System.Drawing.Point(762, 400)
    Label223.Name = "Label223"
    Label223.Size = New System.Drawing.Size(185, 13)
    Label223.TabIndex = 177
    Label223.Text = "- Analog Voltage Reading Input"
    Label223.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label224
    '
    Label224.AutoSize = True
    Label224.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label224.ForeColor = System.Drawing.Color.Blue
    Label224.Location = New System.Drawing.Point(747, 400)
    Label224.Name = "Label224"
    Label224.Size = New System.Drawing.Size(15, 13)
    Label224.TabIndex = 176
    Label224.Text = "A"
    Label224.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label225
    '
    Label225.AutoSize = True
    Label225.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label225.ForeColor = System.Drawing.Color.Black
    Label225.Location = New System.Drawing.Point(762, 381)
    Label225.Name = "Label225"
    Label225.Size = New System.Drawing.Size(162, 13)
    Label225.TabIndex = 175
    Label225.Text = "- Resistance Reading Input"
    Label225.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label226
    '
    Label226.AutoSize = True
    Label226.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label226.ForeColor = System.Drawing.Color.Blue
    Label226.Location = New System.Drawing.Point(747, 381)
    Label226.Name = "Label226"
    Label226.Size = New System.Drawing.Size(16, 13)
    Label226.TabIndex = 174
    Label226.Text = "R"
    Label226.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label227
    '
    Label227.AutoSize = True
    Label227.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label227.ForeColor = System.Drawing.Color.Black
    Label227.Location = New System.Drawing.Point(762, 362)
    Label227.Name = "Label227"
    Label227.Size = New System.Drawing.Size(115, 13)
    Label227.TabIndex = 173
    Label227.Text = "- Dry Contact Input"
    Label227.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label228
    '
    Label228.AutoSize = True
    Label228.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label228.ForeColor = System.Drawing.Color.Blue
    Label228.Location = New System.Drawing.Point(747, 362)
    Label228.Name = "Label228"
    Label228.Size = New System.Drawing.Size(16, 13)
    Label228.TabIndex = 172
    Label228.Text = "D"
    Label228.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label229
    '
    Label229.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Label229.AutoSize = True
    Label229.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Label229.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label229.ForeColor = System.Drawing.SystemColors.ControlText
    Label229.Location = New System.Drawing.Point(10, 326)
    Label229.Name = "Label229"
    Label229.Size = New System.Drawing.Size(0, 20)
    Label229.TabIndex = 163
    Label229.Text = "Port Testing"
    Label229.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NumericUpDown16
    '
    NumericUpDown16.DecimalPlaces = 1
    NumericUpDown16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    NumericUpDown16.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    NumericUpDown16.Location = New System.Drawing.Point(355, 51)
    NumericUpDown16.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
    NumericUpDown16.Name = "NumericUpDown16"
    NumericUpDown16.Size = New System.Drawing.Size(72, 20)
    NumericUpDown16.TabIndex = 162
    '
    'Button121
    '
    Button121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Button121.ForeColor = System.Drawing.Color.Green
    Button121.Location = New System.Drawing.Point(637, 8)
    Button121.Name = "Button121"
    Button121.Size = New System.Drawing.Size(99, 29)
    Button121.TabIndex = 161
    Button121.Text = "Refresh"
    Button121.UseVisualStyleBackColor = True
    '
    'Button122
    '
    Button122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Button122.ForeColor = System.Drawing.Color.Blue
    Button122.Location = New System.Drawing.Point(637, 44)
    Button122.Name = "Button122"
    Button122.Size = New System.Drawing.Size(99, 29)
    Button122.TabIndex = 160
    Button122.Text = "Save"
    Button122.UseVisualStyleBackColor = True
    '
    'Label230
    '
    Label230.AutoSize = True
    Label230.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label230.ForeColor = System.Drawing.SystemColors.ControlText
    Label230.Location = New System.Drawing.Point(236, 54)
    Label230.Name = "Label230"
    Label230.Size = New System.Drawing.Size(113, 16)
    Label230.TabIndex = 159
    Label230.Text = "Report Interval (s)"
    Label230.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'CheckBox11
    '
    CheckBox11.AutoSize = True
    CheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    CheckBox11.ForeColor = System.Drawing.Color.Black
    CheckBox11.Location = New System.Drawing.Point(13, 50)
    CheckBox11.Name = "CheckBox11"
    CheckBox11.Size = New System.Drawing.Size(138, 20)
    CheckBox11.TabIndex = 158
    CheckBox11.Text = "Report On Change"
    CheckBox11.UseVisualStyleBackColor = True
    '
    'CheckBox12
    '
    CheckBox12.AutoSize = True
    CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    CheckBox12.ForeColor = System.Drawing.Color.Black
    CheckBox12.Location = New System.Drawing.Point(12, 16)
    CheckBox12.Name = "CheckBox12"
    CheckBox12.Size = New System.Drawing.Size(85, 20)
    CheckBox12.TabIndex = 157
    CheckBox12.Text = "Enabled"
    CheckBox12.UseVisualStyleBackColor = True
    '
    'Button123
    '
    Button123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Button123.ForeColor = System.Drawing.Color.Green
    Button123.Location = New System.Drawing.Point(637, 225)
    Button123.Name = "Button123"
    Button123.Size = New System.Drawing.Size(99, 29)
    Button123.TabIndex = 155
    Button123.Text = "Refresh"
    Button123.UseVisualStyleBackColor = True
    '
    'DataGridView14
    '
    DataGridView14.AllowUserToAddRows = False
    DataGridView14.AllowUserToDeleteRows = False
    DataGridView14.AllowUserToResizeRows = False
    DataGridView14.BackgroundColor = System.Drawing.Color.DarkGray
    DataGridView14.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    DataGridView14.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn52, DataGridViewComboBoxColumn18, DataGridViewTextBoxColumn53, DataGridViewComboBoxColumn19})
    DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle9.BackColor = System.Drawing.Color.DarkGray
    DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    DataGridView14.DefaultCellStyle = DataGridViewCellStyle9
    DataGridView14.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    DataGridView14.Enabled = False
    DataGridView14.Location = New System.Drawing.Point(13, 111)
    DataGridView14.MultiSelect = False
    DataGridView14.Name = "DataGridView14"
    DataGridView14.RowHeadersVisible = False
    DataGridView14.RowTemplate.Height = 24
    DataGridView14.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    DataGridView14.Size = New System.Drawing.Size(564, 199)
    DataGridView14.TabIndex = 154
    '
    'DataGridViewTextBoxColumn52
    '
    DataGridViewTextBoxColumn52.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewTextBoxColumn52.HeaderText = "Port"
    DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
    DataGridViewTextBoxColumn52.ReadOnly = True
    DataGridViewTextBoxColumn52.Width = 80
    '
    'DataGridViewComboBoxColumn18
    '
    DataGridViewComboBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewComboBoxColumn18.HeaderText = "I/O Mode"
    DataGridViewComboBoxColumn18.Name = "DataGridViewComboBoxColumn18"
    DataGridViewComboBoxColumn18.Width = 200
    '
    'DataGridViewTextBoxColumn53
    '
    DataGridViewCellStyle7.NullValue = Nothing
    DataGridViewTextBoxColumn53.DefaultCellStyle = DataGridViewCellStyle7
    DataGridViewTextBoxColumn53.HeaderText = "Min. Change"
    DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
    DataGridViewTextBoxColumn53.Width = 120
    '
    'DataGridViewComboBoxColumn19
    '
    DataGridViewComboBoxColumn19.HeaderText = "Power-On State"
    DataGridViewComboBoxColumn19.Name = "DataGridViewComboBoxColumn19"
    DataGridViewComboBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    DataGridViewComboBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    DataGridViewComboBoxColumn19.Width = 120
    '
    'Label231
    '
    Label231.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Label231.AutoSize = True
    Label231.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Label231.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label231.ForeColor = System.Drawing.SystemColors.ControlText
    Label231.Location = New System.Drawing.Point(13, 86)
    Label231.Name = "Label231"
    Label231.Size = New System.Drawing.Size(0, 20)
    Label231.TabIndex = 153
    Label231.Text = "I/O Port Settings"
    Label231.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Button124
    '
    Button124.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Button124.ForeColor = System.Drawing.Color.Blue
    Button124.Location = New System.Drawing.Point(637, 260)
    Button124.Name = "Button124"
    Button124.Size = New System.Drawing.Size(99, 29)
    Button124.TabIndex = 152
    Button124.Text = "Save"
    Button124.UseVisualStyleBackColor = True
    '
    'Status_IO17
    '
    Status_IO17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_IO17.Location = New System.Drawing.Point(534, 350)
    Status_IO17.Margin = New System.Windows.Forms.Padding(4)
    Status_IO17.Name = "Status_IO17"
    Status_IO17.Size = New System.Drawing.Size(66, 192)
    Status_IO17.TabIndex = 171
    '
    'Status_IO18
    '
    Status_IO18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_IO18.Location = New System.Drawing.Point(460, 350)
    Status_IO18.Margin = New System.Windows.Forms.Padding(4)
    Status_IO18.Name = "Status_IO18"
    Status_IO18.Size = New System.Drawing.Size(66, 192)
    Status_IO18.TabIndex = 170
    '
    'Status_IO19
    '
    Status_IO19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_IO19.Location = New System.Drawing.Point(387, 350)
    Status_IO19.Margin = New System.Windows.Forms.Padding(4)
    Status_IO19.Name = "Status_IO19"
    Status_IO19.Size = New System.Drawing.Size(66, 192)
    Status_IO19.TabIndex = 169
    '
    'Status_IO20
    '
    Status_IO20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_IO20.Location = New System.Drawing.Point(313, 350)
    Status_IO20.Margin = New System.Windows.Forms.Padding(4)
    Status_IO20.Name = "Status_IO20"
    Status_IO20.Size = New System.Drawing.Size(66, 192)
    Status_IO20.TabIndex = 168
    '
    'Status_IO21
    '
    Status_IO21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_IO21.Location = New System.Drawing.Point(239, 350)
    Status_IO21.Margin = New System.Windows.Forms.Padding(4)
    Status_IO21.Name = "Status_IO21"
    Status_IO21.Size = New System.Drawing.Size(66, 192)
    Status_IO21.TabIndex = 167
    '
    'Status_IO22
    '
    Status_IO22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_IO22.Location = New System.Drawing.Point(165, 350)
    Status_IO22.Margin = New System.Windows.Forms.Padding(4)
    Status_IO22.Name = "Status_IO22"
    Status_IO22.Size = New System.Drawing.Size(66, 192)
    Status_IO22.TabIndex = 166
    '
    'Status_IO23
    '
    Status_IO23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_IO23.Location = New System.Drawing.Point(91, 350)
    Status_IO23.Margin = New System.Windows.Forms.Padding(4)
    Status_IO23.Name = "Status_IO23"
    Status_IO23.Size = New System.Drawing.Size(66, 192)
    Status_IO23.TabIndex = 165
    '
    'Status_IO24
    '
    Status_IO24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_IO24.Location = New System.Drawing.Point(17, 350)
    Status_IO24.Margin = New System.Windows.Forms.Padding(4)
    Status_IO24.Name = "Status_IO24"
    Status_IO24.Size = New System.Drawing.Size(66, 192)
    Status_IO24.TabIndex = 164
    '
    'TabPage28
    '
    TabPage28.AutoScroll = True
    TabPage28.Controls.Add(Panel9)
    TabPage28.Controls.Add(Label233)
    TabPage28.Controls.Add(Label234)
    TabPage28.Controls.Add(Button125)
    TabPage28.Controls.Add(Button126)
    TabPage28.Controls.Add(DataGridView15)
    TabPage28.Controls.Add(Status_Relay17)
    TabPage28.Controls.Add(Status_Relay18)
    TabPage28.Controls.Add(Status_Relay19)
    TabPage28.Controls.Add(Status_Relay20)
    TabPage28.Controls.Add(Status_Relay21)
    TabPage28.Controls.Add(Status_Relay22)
    TabPage28.Controls.Add(Status_Relay23)
    TabPage28.Controls.Add(Status_Relay24)
    TabPage28.Location = New System.Drawing.Point(4, 25)
    TabPage28.Name = "TabPage28"
    TabPage28.Padding = New System.Windows.Forms.Padding(3)
    TabPage28.Size = New System.Drawing.Size(1036, 541)
    TabPage28.TabIndex = 1
    TabPage28.Text = "Relay"
    TabPage28.UseVisualStyleBackColor = True
    '
    'Panel9
    '
    Panel9.AutoSize = True
    Panel9.Controls.Add(NumericUpDown17)
    Panel9.Controls.Add(Label232)
    Panel9.Location = New System.Drawing.Point(615, 469)
    Panel9.Name = "Panel9"
    Panel9.Size = New System.Drawing.Size(234, 37)
    Panel9.TabIndex = 151
    '
    'NumericUpDown17
    '
    NumericUpDown17.DecimalPlaces = 1
    NumericUpDown17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    NumericUpDown17.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    NumericUpDown17.Location = New System.Drawing.Point(162, 5)
    NumericUpDown17.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
    NumericUpDown17.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
    NumericUpDown17.Name = "NumericUpDown17"
    NumericUpDown17.Size = New System.Drawing.Size(69, 20)
    NumericUpDown17.TabIndex = 134
    NumericUpDown17.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'Label232
    '
    Label232.AutoSize = True
    Label232.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label232.ForeColor = System.Drawing.SystemColors.ControlText
    Label232.Location = New System.Drawing.Point(85, 7)
    Label232.Name = "Label232"
    Label232.Size = New System.Drawing.Size(60, 16)
    Label232.TabIndex = 133
    Label232.Text = "Pulse (s)"
    Label232.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label233
    '
    Label233.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Label233.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Label233.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label233.ForeColor = System.Drawing.SystemColors.ControlText
    Label233.Location = New System.Drawing.Point(6, 277)
    Label233.Name = "Label233"
    Label233.Size = New System.Drawing.Size(840, 20)
    Label233.TabIndex = 143
    Label233.Text = "Port Testing"
    Label233.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label234
    '
    Label234.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Label234.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Label234.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label234.ForeColor = System.Drawing.SystemColors.ControlText
    Label234.Location = New System.Drawing.Point(6, 17)
    Label234.Name = "Label234"
    Label234.Size = New System.Drawing.Size(840, 20)
    Label234.TabIndex = 138
    Label234.Text = "Relay Port Settings"
    Label234.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Button125
    '
    Button125.BackColor = System.Drawing.SystemColors.Control
    Button125.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Button125.ForeColor = System.Drawing.Color.Green
    Button125.Location = New System.Drawing.Point(278, 179)
    Button125.Name = "Button125"
    Button125.Size = New System.Drawing.Size(99, 29)
    Button125.TabIndex = 140
    Button125.Text = "Refresh"
    Button125.UseVisualStyleBackColor = False
    '
    'Button126
    '
    Button126.BackColor = System.Drawing.SystemColors.Control
    Button126.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Button126.ForeColor = System.Drawing.Color.Blue
    Button126.Location = New System.Drawing.Point(280, 214)
    Button126.Name = "Button126"
    Button126.Size = New System.Drawing.Size(99, 29)
    Button126.TabIndex = 137
    Button126.Text = "Save"
    Button126.UseVisualStyleBackColor = False
    '
    'DataGridView15
    '
    DataGridView15.AllowUserToAddRows = False
    DataGridView15.AllowUserToDeleteRows = False
    DataGridView15.AllowUserToResizeRows = False
    DataGridView15.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    DataGridView15.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn54, DataGridViewComboBoxColumn20})
    DataGridView15.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    DataGridView15.Location = New System.Drawing.Point(6, 43)
    DataGridView15.MultiSelect = False
    DataGridView15.Name = "DataGridView15"
    DataGridView15.RowHeadersVisible = False
    DataGridView15.RowTemplate.Height = 24
    DataGridView15.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    DataGridView15.Size = New System.Drawing.Size(251, 210)
    DataGridView15.TabIndex = 139
    '
    'DataGridViewTextBoxColumn54
    '
    DataGridViewTextBoxColumn54.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewTextBoxColumn54.HeaderText = "Port"
    DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
    DataGridViewTextBoxColumn54.ReadOnly = True
    '
    'DataGridViewComboBoxColumn20
    '
    DataGridViewComboBoxColumn20.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewComboBoxColumn20.HeaderText = "Power-On State"
    DataGridViewComboBoxColumn20.Name = "DataGridViewComboBoxColumn20"
    DataGridViewComboBoxColumn20.Width = 120
    '
    'Status_Relay17
    '
    Status_Relay17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_Relay17.Location = New System.Drawing.Point(521, 318)
    Status_Relay17.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
    Status_Relay17.Name = "Status_Relay17"
    Status_Relay17.Size = New System.Drawing.Size(75, 206)
    Status_Relay17.TabIndex = 150
    Status_Relay17.Visible = False
    '
    'Status_Relay18
    '
    Status_Relay18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_Relay18.Location = New System.Drawing.Point(447, 318)
    Status_Relay18.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
    Status_Relay18.Name = "Status_Relay18"
    Status_Relay18.Size = New System.Drawing.Size(75, 206)
    Status_Relay18.TabIndex = 149
    Status_Relay18.Visible = False
    '
    'Status_Relay19
    '
    Status_Relay19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_Relay19.Location = New System.Drawing.Point(373, 318)
    Status_Relay19.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
    Status_Relay19.Name = "Status_Relay19"
    Status_Relay19.Size = New System.Drawing.Size(75, 206)
    Status_Relay19.TabIndex = 148
    Status_Relay19.Visible = False
    '
    'Status_Relay20
    '
    Status_Relay20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_Relay20.Location = New System.Drawing.Point(299, 318)
    Status_Relay20.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
    Status_Relay20.Name = "Status_Relay20"
    Status_Relay20.Size = New System.Drawing.Size(75, 206)
    Status_Relay20.TabIndex = 147
    Status_Relay20.Visible = False
    '
    'Status_Relay21
    '
    Status_Relay21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_Relay21.Location = New System.Drawing.Point(225, 318)
    Status_Relay21.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
    Status_Relay21.Name = "Status_Relay21"
    Status_Relay21.Size = New System.Drawing.Size(75, 206)
    Status_Relay21.TabIndex = 146
    Status_Relay21.Visible = False
    '
    'Status_Relay22
    '
    Status_Relay22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_Relay22.Location = New System.Drawing.Point(151, 318)
    Status_Relay22.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
    Status_Relay22.Name = "Status_Relay22"
    Status_Relay22.Size = New System.Drawing.Size(75, 206)
    Status_Relay22.TabIndex = 145
    Status_Relay22.Visible = False
    '
    'Status_Relay23
    '
    Status_Relay23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_Relay23.Location = New System.Drawing.Point(77, 318)
    Status_Relay23.Margin = New System.Windows.Forms.Padding(5)
    Status_Relay23.Name = "Status_Relay23"
    Status_Relay23.Size = New System.Drawing.Size(75, 206)
    Status_Relay23.TabIndex = 144
    Status_Relay23.Visible = False
    '
    'Status_Relay24
    '
    Status_Relay24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Status_Relay24.Location = New System.Drawing.Point(3, 318)
    Status_Relay24.Margin = New System.Windows.Forms.Padding(4)
    Status_Relay24.Name = "Status_Relay24"
    Status_Relay24.Size = New System.Drawing.Size(75, 206)
    Status_Relay24.TabIndex = 142
    Status_Relay24.Visible = False
    '
    'TabPage29
    '
    TabPage29.AutoScroll = True
    TabPage29.Controls.Add(Label235)
    TabPage29.Controls.Add(LinkLabel2)
    TabPage29.Controls.Add(Label236)
    TabPage29.Controls.Add(Label237)
    TabPage29.Controls.Add(Label238)
    TabPage29.Controls.Add(Label239)
    TabPage29.Controls.Add(Label240)
    TabPage29.Controls.Add(Label241)
    TabPage29.Controls.Add(Button127)
    TabPage29.Controls.Add(Button128)
    TabPage29.Controls.Add(DataGridView16)
    TabPage29.Location = New System.Drawing.Point(4, 25)
    TabPage29.Name = "TabPage29"
    TabPage29.Size = New System.Drawing.Size(1036, 541)
    TabPage29.TabIndex = 9
    TabPage29.Text = "Target Notification"
    TabPage29.UseVisualStyleBackColor = True
    '
    'Label235
    '
    Label235.AutoSize = True
    Label235.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label235.ForeColor = System.Drawing.SystemColors.ControlText
    Label235.Location = New System.Drawing.Point(20, 369)
    Label235.Name = "Label235"
    Label235.Size = New System.Drawing.Size(272, 16)
    Label235.TabIndex = 238
    Label235.Text = "For documentation on notification types, click"
    Label235.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'LinkLabel2
    '
    LinkLabel2.AutoSize = True
    LinkLabel2.Location = New System.Drawing.Point(292, 369)
    LinkLabel2.Name = "LinkLabel2"
    LinkLabel2.Size = New System.Drawing.Size(31, 13)
    LinkLabel2.TabIndex = 237
    LinkLabel2.TabStop = True
    LinkLabel2.Text = "here."
    '
    'Label236
    '
    Label236.AutoSize = True
    Label236.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label236.ForeColor = System.Drawing.Color.Black
    Label236.Location = New System.Drawing.Point(38, 87)
    Label236.Name = "Label236"
    Label236.Size = New System.Drawing.Size(44, 13)
    Label236.TabIndex = 236
    Label236.Text = "- Clear"
    Label236.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label237
    '
    Label237.AutoSize = True
    Label237.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label237.ForeColor = System.Drawing.Color.Blue
    Label237.Location = New System.Drawing.Point(17, 87)
    Label237.Name = "Label237"
    Label237.Size = New System.Drawing.Size(21, 13)
    Label237.TabIndex = 235
    Label237.Text = "00"
    Label237.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label238
    '
    Label238.AutoSize = True
    Label238.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label238.ForeColor = System.Drawing.Color.Black
    Label238.Location = New System.Drawing.Point(38, 68)
    Label238.Name = "Label238"
    Label238.Size = New System.Drawing.Size(78, 13)
    Label238.TabIndex = 234
    Label238.Text = "- No Change"
    Label238.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label239
    '
    Label239.AutoSize = True
    Label239.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label239.ForeColor = System.Drawing.Color.Blue
    Label239.Location = New System.Drawing.Point(17, 68)
    Label239.Name = "Label239"
    Label239.Size = New System.Drawing.Size(23, 13)
    Label239.TabIndex = 233
    Label239.Text = "XX"
    Label239.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label240
    '
    Label240.AutoSize = True
    Label240.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label240.ForeColor = System.Drawing.Color.Black
    Label240.Location = New System.Drawing.Point(38, 49)
    Label240.Name = "Label240"
    Label240.Size = New System.Drawing.Size(72, 13)
    Label240.TabIndex = 232
    Label240.Text = "- Broadcast"
    Label240.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label241
    '
    Label241.AutoSize = True
    Label241.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label241.ForeColor = System.Drawing.Color.Blue
    Label241.Location = New System.Drawing.Point(17, 49)
    Label241.Name = "Label241"
    Label241.Size = New System.Drawing.Size(21, 13)
    Label241.TabIndex = 231
    Label241.Text = "FF"
    Label241.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Button127
    '
    Button127.BackColor = System.Drawing.SystemColors.Control
    Button127.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Button127.ForeColor = System.Drawing.Color.Green
    Button127.Location = New System.Drawing.Point(650, 249)
    Button127.Name = "Button127"
    Button127.Size = New System.Drawing.Size(99, 29)
    Button127.TabIndex = 230
    Button127.Text = "Refresh"
    Button127.UseVisualStyleBackColor = False
    '
    'Button128
    '
    Button128.BackColor = System.Drawing.SystemColors.Control
    Button128.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Button128.ForeColor = System.Drawing.Color.Blue
    Button128.Location = New System.Drawing.Point(652, 284)
    Button128.Name = "Button128"
    Button128.Size = New System.Drawing.Size(99, 29)
    Button128.TabIndex = 229
    Button128.Text = "Save"
    Button128.UseVisualStyleBackColor = False
    '
    'DataGridView16
    '
    DataGridView16.AllowUserToAddRows = False
    DataGridView16.AllowUserToDeleteRows = False
    DataGridView16.AllowUserToResizeRows = False
    DataGridView16.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    DataGridView16.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn55, DataGridViewTextBoxColumn56, DataGridViewTextBoxColumn57, DataGridViewTextBoxColumn58, DataGridViewTextBoxColumn59, DataGridViewTextBoxColumn60})
    DataGridView16.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    DataGridView16.Location = New System.Drawing.Point(23, 133)
    DataGridView16.MultiSelect = False
    DataGridView16.Name = "DataGridView16"
    DataGridView16.RowHeadersVisible = False
    DataGridView16.RowTemplate.Height = 24
    DataGridView16.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    DataGridView16.Size = New System.Drawing.Size(602, 190)
    DataGridView16.TabIndex = 228
    '
    'DataGridViewTextBoxColumn55
    '
    DataGridViewTextBoxColumn55.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewTextBoxColumn55.HeaderText = "TGT Type"
    DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
    DataGridViewTextBoxColumn55.ReadOnly = True
    DataGridViewTextBoxColumn55.Width = 80
    '
    'DataGridViewTextBoxColumn56
    '
    DataGridViewTextBoxColumn56.HeaderText = "CFLink ID 1"
    DataGridViewTextBoxColumn56.MaxInputLength = 2
    DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
    '
    'DataGridViewTextBoxColumn57
    '
    DataGridViewTextBoxColumn57.HeaderText = "CFLink ID 2"
    DataGridViewTextBoxColumn57.MaxInputLength = 2
    DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
    '
    'DataGridViewTextBoxColumn58
    '
    DataGridViewTextBoxColumn58.HeaderText = "CFLink ID 3"
    DataGridViewTextBoxColumn58.MaxInputLength = 2
    DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
    '
    'DataGridViewTextBoxColumn59
    '
    DataGridViewTextBoxColumn59.HeaderText = "CFLink ID 4"
    DataGridViewTextBoxColumn59.MaxInputLength = 2
    DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
    '
    'DataGridViewTextBoxColumn60
    '
    DataGridViewTextBoxColumn60.HeaderText = "CFLink ID 5"
    DataGridViewTextBoxColumn60.MaxInputLength = 2
    DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
    '
    'TabPage30
    '
    TabPage30.AutoScroll = True
    TabPage30.Controls.Add(GroupBox25)
    TabPage30.Controls.Add(Label248)
    TabPage30.Controls.Add(TextBox39)
    TabPage30.Controls.Add(Button129)
    TabPage30.Controls.Add(Button130)
    TabPage30.Controls.Add(Label249)
    TabPage30.Controls.Add(Label250)
    TabPage30.Controls.Add(TextBox40)
    TabPage30.Controls.Add(Button131)
    TabPage30.Controls.Add(Button132)
    TabPage30.Controls.Add(MyNumeric6)
    TabPage30.Location = New System.Drawing.Point(4, 25)
    TabPage30.Name = "TabPage30"
    TabPage30.Size = New System.Drawing.Size(1036, 541)
    TabPage30.TabIndex = 3
    TabPage30.Text = "MOD"
    TabPage30.UseVisualStyleBackColor = True
    '
    'GroupBox25
    '
    GroupBox25.Controls.Add(ComboBox24)
    GroupBox25.Controls.Add(Panel10)
    GroupBox25.Controls.Add(Label242)
    GroupBox25.Controls.Add(Label243)
    GroupBox25.Controls.Add(Label244)
    GroupBox25.Controls.Add(Label245)
    GroupBox25.Controls.Add(Label246)
    GroupBox25.Controls.Add(Label247)
    GroupBox25.ForeColor = System.Drawing.Color.Blue
    GroupBox25.Location = New System.Drawing.Point(14, 124)
    GroupBox25.Name = "GroupBox25"
    GroupBox25.Size = New System.Drawing.Size(245, 217)
    GroupBox25.TabIndex = 226
    GroupBox25.TabStop = False
    GroupBox25.Text = "RS-232"
    '
    'ComboBox24
    '
    ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    ComboBox24.FormattingEnabled = True
    ComboBox24.Items.AddRange(New Object() {"OFF", "PGM", "232"})
    ComboBox24.Location = New System.Drawing.Point(111, 33)
    ComboBox24.Name = "ComboBox24"
    ComboBox24.Size = New System.Drawing.Size(92, 21)
    ComboBox24.TabIndex = 132
    '
    'Panel10
    '
    Panel10.Controls.Add(ComboBox25)
    Panel10.Controls.Add(TextBox38)
    Panel10.Controls.Add(ComboBox26)
    Panel10.Controls.Add(ComboBox27)
    Panel10.Controls.Add(ComboBox28)
    Panel10.Location = New System.Drawing.Point(108, 61)
    Panel10.Name = "Panel10"
    Panel10.Size = New System.Drawing.Size(99, 144)
    Panel10.TabIndex = 222
    '
    'ComboBox25
    '
    ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    ComboBox25.FormattingEnabled = True
    ComboBox25.Items.AddRange(New Object() {"100", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000", "256000"})
    ComboBox25.Location = New System.Drawing.Point(3, 3)
    ComboBox25.Name = "ComboBox25"
    ComboBox25.Size = New System.Drawing.Size(92, 21)
    ComboBox25.TabIndex = 139
    '
    'TextBox38
    '
    TextBox38.Location = New System.Drawing.Point(3, 30)
    TextBox38.Name = "TextBox38"
    TextBox38.ReadOnly = True
    TextBox38.Size = New System.Drawing.Size(92, 20)
    TextBox38.TabIndex = 134
    TextBox38.Text = "8"
    '
    'ComboBox26
    '
    ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    ComboBox26.FormattingEnabled = True
    ComboBox26.Items.AddRange(New Object() {"0", "1"})
    ComboBox26.Location = New System.Drawing.Point(3, 110)
    ComboBox26.Name = "ComboBox26"
    ComboBox26.Size = New System.Drawing.Size(92, 21)
    ComboBox26.TabIndex = 142
    '
    'ComboBox27
    '
    ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    ComboBox27.FormattingEnabled = True
    ComboBox27.Items.AddRange(New Object() {"N", "O", "E"})
    ComboBox27.Location = New System.Drawing.Point(3, 55)
    ComboBox27.Name = "ComboBox27"
    ComboBox27.Size = New System.Drawing.Size(92, 21)
    ComboBox27.TabIndex = 140
    '
    'ComboBox28
    '
    ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    ComboBox28.FormattingEnabled = True
    ComboBox28.Items.AddRange(New Object() {"1", "2"})
    End Sub
End Class
