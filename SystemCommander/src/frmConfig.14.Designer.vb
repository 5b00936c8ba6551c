Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart16()
        '
        'ComboBox28
        '
        Me.ComboBox28.Location = New System.Drawing.Point(3, 82)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox28.TabIndex = 141
        '
        'Label242
        '
        Me.Label242.AutoSize = True
        Me.Label242.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label242.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label242.Location = New System.Drawing.Point(30, 36)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(70, 15)
        Me.Label242.TabIndex = 131
        Me.Label242.Text = "COM Mode"
        Me.Label242.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label243
        '
        Me.Label243.AutoSize = True
        Me.Label243.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label243.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label243.Location = New System.Drawing.Point(24, 175)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(75, 15)
        Me.Label243.TabIndex = 138
        Me.Label243.Text = "Flow Control"
        Me.Label243.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label244
        '
        Me.Label244.AutoSize = True
        Me.Label244.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label244.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label244.Location = New System.Drawing.Point(59, 120)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(37, 15)
        Me.Label244.TabIndex = 135
        Me.Label244.Text = "Parity"
        Me.Label244.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label245
        '
        Me.Label245.AutoSize = True
        Me.Label245.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label245.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label245.Location = New System.Drawing.Point(35, 67)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(65, 15)
        Me.Label245.TabIndex = 137
        Me.Label245.Text = "Baud Rate"
        Me.Label245.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label246.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label246.Location = New System.Drawing.Point(44, 146)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(55, 15)
        Me.Label246.TabIndex = 136
        Me.Label246.Text = "Stop Bits"
        Me.Label246.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label247.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label247.Location = New System.Drawing.Point(43, 94)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(56, 15)
        Me.Label247.TabIndex = 133
        Me.Label247.Text = "Data Bits"
        Me.Label247.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label248
        '
        Me.Label248.AutoSize = True
        Me.Label248.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label248.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label248.Location = New System.Drawing.Point(170, 76)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(28, 15)
        Me.Label248.TabIndex = 221
        Me.Label248.Text = "F/W"
        Me.Label248.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(206, 73)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.ReadOnly = True
        Me.TextBox39.Size = New System.Drawing.Size(53, 20)
        Me.TextBox39.TabIndex = 220
        '
        'Button129
        '
        Me.Button129.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button129.ForeColor = System.Drawing.Color.Red
        Me.Button129.Location = New System.Drawing.Point(301, 191)
        Me.Button129.Name = "Button129"
        Me.Button129.Size = New System.Drawing.Size(99, 29)
        Me.Button129.TabIndex = 129
        Me.Button129.Text = "Reset"
        Me.Button129.UseVisualStyleBackColor = True
        '
        'Button130
        '
        Me.Button130.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button130.ForeColor = System.Drawing.Color.Blue
        Me.Button130.Location = New System.Drawing.Point(153, 31)
        Me.Button130.Name = "Button130"
        Me.Button130.Size = New System.Drawing.Size(83, 23)
        Me.Button130.TabIndex = 144
        Me.Button130.Text = "Set ID"
        Me.Button130.UseVisualStyleBackColor = True
        '
        'Label249
        '
        Me.Label249.AutoSize = True
        Me.Label249.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label249.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label249.Location = New System.Drawing.Point(18, 35)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(60, 15)
        Me.Label249.TabIndex = 125
        Me.Label249.Text = "CFLink ID"
        Me.Label249.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label250.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label250.Location = New System.Drawing.Point(51, 76)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(27, 15)
        Me.Label250.TabIndex = 126
        Me.Label250.Text = "S/N"
        Me.Label250.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(84, 73)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.ReadOnly = True
        Me.TextBox40.Size = New System.Drawing.Size(70, 20)
        Me.TextBox40.TabIndex = 127
        '
        'Button131
        '
        Me.Button131.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button131.ForeColor = System.Drawing.Color.Blue
        Me.Button131.Location = New System.Drawing.Point(301, 293)
        Me.Button131.Name = "Button131"
        Me.Button131.Size = New System.Drawing.Size(99, 29)
        Me.Button131.TabIndex = 128
        Me.Button131.Text = "Save"
        Me.Button131.UseVisualStyleBackColor = True
        '
        'Button132
        '
        Me.Button132.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button132.ForeColor = System.Drawing.Color.Green
        Me.Button132.Location = New System.Drawing.Point(301, 244)
        Me.Button132.Name = "Button132"
        Me.Button132.Size = New System.Drawing.Size(99, 29)
        Me.Button132.TabIndex = 130
        Me.Button132.Text = "Refresh"
        Me.Button132.UseVisualStyleBackColor = True
        '
        'MyNumeric6
        '
        Me.MyNumeric6.Hexadecimal = True
        Me.MyNumeric6.Location = New System.Drawing.Point(83, 31)
        Me.MyNumeric6.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.MyNumeric6.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.MyNumeric6.Name = "MyNumeric6"
        Me.MyNumeric6.Size = New System.Drawing.Size(64, 20)
        Me.MyNumeric6.TabIndex = 211
        Me.MyNumeric6.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'TabPage31
        '
        Me.TabPage31.AutoScroll = True
        Me.TabPage31.Controls.Add(Me.Button133)
        Me.TabPage31.Controls.Add(Me.Label251)
        Me.TabPage31.Controls.Add(Me.TextBox41)
        Me.TabPage31.Controls.Add(Me.Button134)
        Me.TabPage31.Controls.Add(Me.Label252)
        Me.TabPage31.Controls.Add(Me.Label253)
        Me.TabPage31.Controls.Add(Me.TextBox42)
        Me.TabPage31.Controls.Add(Me.Label254)
        Me.TabPage31.Controls.Add(Me.MyNumeric7)
        Me.TabPage31.Controls.Add(Me.Status_IR27)
        Me.TabPage31.Controls.Add(Me.Status_IR28)
        Me.TabPage31.Location = New System.Drawing.Point(4, 25)
        Me.TabPage31.Name = "TabPage31"
        Me.TabPage31.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage31.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage31.TabIndex = 6
        Me.TabPage31.Text = "IR Blaster"
        Me.TabPage31.UseVisualStyleBackColor = True
        '
        'Button133
        '
        Me.Button133.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button133.ForeColor = System.Drawing.Color.Red
        Me.Button133.Location = New System.Drawing.Point(298, 20)
        Me.Button133.Name = "Button133"
        Me.Button133.Size = New System.Drawing.Size(99, 29)
        Me.Button133.TabIndex = 224
        Me.Button133.Text = "Reset"
        Me.Button133.UseVisualStyleBackColor = True
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label251.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label251.Location = New System.Drawing.Point(163, 71)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(31, 15)
        Me.Label251.TabIndex = 223
        Me.Label251.Text = "F/W:"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(209, 68)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.ReadOnly = True
        Me.TextBox41.Size = New System.Drawing.Size(56, 20)
        Me.TextBox41.TabIndex = 222
        '
        'Button134
        '
        Me.Button134.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button134.ForeColor = System.Drawing.Color.Blue
        Me.Button134.Location = New System.Drawing.Point(165, 26)
        Me.Button134.Name = "Button134"
        Me.Button134.Size = New System.Drawing.Size(86, 23)
        Me.Button134.TabIndex = 149
        Me.Button134.Text = "Set ID"
        Me.Button134.UseVisualStyleBackColor = True
        '
        'Label252
        '
        Me.Label252.AutoSize = True
        Me.Label252.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label252.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label252.Location = New System.Drawing.Point(9, 31)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(63, 15)
        Me.Label252.TabIndex = 145
        Me.Label252.Text = "CFLink ID:"
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label253.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label253.Location = New System.Drawing.Point(48, 71)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(30, 15)
        Me.Label253.TabIndex = 146
        Me.Label253.Text = "S/N:"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(91, 68)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.ReadOnly = True
        Me.TextBox42.Size = New System.Drawing.Size(70, 20)
        Me.TextBox42.TabIndex = 147
        '
        'Label254
        '
        Me.Label254.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label254.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label254.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label254.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label254.Location = New System.Drawing.Point(11, 133)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(2698, 20)
        Me.Label254.TabIndex = 131
        Me.Label254.Text = "IR Port Testing"
        Me.Label254.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MyNumeric7
        '
        Me.MyNumeric7.Hexadecimal = True
        Me.MyNumeric7.Location = New System.Drawing.Point(91, 27)
        Me.MyNumeric7.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.MyNumeric7.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.MyNumeric7.Name = "MyNumeric7"
        Me.MyNumeric7.Size = New System.Drawing.Size(64, 20)
        Me.MyNumeric7.TabIndex = 212
        Me.MyNumeric7.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Status_IR27
        '
        Me.Status_IR27.Location = New System.Drawing.Point(14, 195)
        Me.Status_IR27.Name = "Status_IR27"
        Me.Status_IR27.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR27.TabIndex = 130
        '
        'Status_IR28
        '
        Me.Status_IR28.Location = New System.Drawing.Point(14, 168)
        Me.Status_IR28.Name = "Status_IR28"
        Me.Status_IR28.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR28.TabIndex = 129
        '
        'TabPage32
        '
        Me.TabPage32.AutoScroll = True
        Me.TabPage32.Controls.Add(Me.Button135)
        Me.TabPage32.Controls.Add(Me.Label255)
        Me.TabPage32.Controls.Add(Me.TextBox43)
        Me.TabPage32.Controls.Add(Me.Panel11)
        Me.TabPage32.Controls.Add(Me.Label266)
        Me.TabPage32.Controls.Add(Me.Button136)
        Me.TabPage32.Controls.Add(Me.Label267)
        Me.TabPage32.Controls.Add(Me.Label268)
        Me.TabPage32.Controls.Add(Me.TextBox44)
        Me.TabPage32.Controls.Add(Me.Label269)
        Me.TabPage32.Controls.Add(Me.MyNumeric8)
        Me.TabPage32.Controls.Add(Me.Status_SW21)
        Me.TabPage32.Controls.Add(Me.Status_SW22)
        Me.TabPage32.Controls.Add(Me.Status_SW23)
        Me.TabPage32.Controls.Add(Me.Status_SW24)
        Me.TabPage32.Controls.Add(Me.Status_SW25)
        Me.TabPage32.Controls.Add(Me.Status_SW26)
        Me.TabPage32.Controls.Add(Me.Status_SW27)
        Me.TabPage32.Controls.Add(Me.Status_SW28)
        Me.TabPage32.Controls.Add(Me.Status_SW29)
        Me.TabPage32.Controls.Add(Me.Status_SW30)
        Me.TabPage32.Controls.Add(Me.Status_SW31)
        Me.TabPage32.Controls.Add(Me.Status_SW32)
        Me.TabPage32.Controls.Add(Me.Status_SW33)
        Me.TabPage32.Controls.Add(Me.Status_SW34)
        Me.TabPage32.Controls.Add(Me.Status_SW35)
        Me.TabPage32.Controls.Add(Me.Status_SW36)
        Me.TabPage32.Controls.Add(Me.Status_SW37)
        Me.TabPage32.Controls.Add(Me.Status_SW38)
        Me.TabPage32.Controls.Add(Me.Status_SW39)
        Me.TabPage32.Controls.Add(Me.Status_SW40)
        Me.TabPage32.Location = New System.Drawing.Point(4, 25)
        Me.TabPage32.Name = "TabPage32"
        Me.TabPage32.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage32.TabIndex = 7
        Me.TabPage32.Text = "SW16"
        Me.TabPage32.UseVisualStyleBackColor = True
        '
        'Button135
        '
        Me.Button135.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button135.ForeColor = System.Drawing.Color.Red
        Me.Button135.Location = New System.Drawing.Point(296, 12)
        Me.Button135.Name = "Button135"
        Me.Button135.Size = New System.Drawing.Size(99, 29)
        Me.Button135.TabIndex = 226
        Me.Button135.Text = "Reset"
        Me.Button135.UseVisualStyleBackColor = True
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label255.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label255.Location = New System.Drawing.Point(171, 51)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(28, 15)
        Me.Label255.TabIndex = 225
        Me.Label255.Text = "F/W"
        Me.Label255.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(205, 48)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.ReadOnly = True
        Me.TextBox43.Size = New System.Drawing.Size(58, 20)
        Me.TextBox43.TabIndex = 224
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.NumericUpDown18)
        Me.Panel11.Controls.Add(Me.Label256)
        Me.Panel11.Controls.Add(Me.NumericUpDown19)
        Me.Panel11.Controls.Add(Me.Label257)
        Me.Panel11.Controls.Add(Me.NumericUpDown20)
        Me.Panel11.Controls.Add(Me.NumericUpDown21)
        Me.Panel11.Controls.Add(Me.Label258)
        Me.Panel11.Controls.Add(Me.NumericUpDown22)
        Me.Panel11.Controls.Add(Me.NumericUpDown23)
        Me.Panel11.Controls.Add(Me.NumericUpDown24)
        Me.Panel11.Controls.Add(Me.NumericUpDown25)
        Me.Panel11.Controls.Add(Me.Label259)
        Me.Panel11.Controls.Add(Me.Label260)
        Me.Panel11.Controls.Add(Me.NumericUpDown26)
        Me.Panel11.Controls.Add(Me.Label261)
        Me.Panel11.Controls.Add(Me.NumericUpDown27)
        Me.Panel11.Controls.Add(Me.Label262)
        Me.Panel11.Controls.Add(Me.NumericUpDown28)
        Me.Panel11.Controls.Add(Me.Label263)
        Me.Panel11.Controls.Add(Me.NumericUpDown29)
        Me.Panel11.Controls.Add(Me.Label264)
        Me.Panel11.Controls.Add(Me.NumericUpDown30)
        Me.Panel11.Controls.Add(Me.Label265)
        Me.Panel11.Location = New System.Drawing.Point(12, 109)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(496, 138)
        Me.Panel11.TabIndex = 178
        '
        'NumericUpDown18
        '
        Me.NumericUpDown18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown18.Location = New System.Drawing.Point(360, 110)
        Me.NumericUpDown18.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDown18.Name = "NumericUpDown18"
        Me.NumericUpDown18.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown18.TabIndex = 155
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label256.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label256.Location = New System.Drawing.Point(357, 65)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(49, 15)
        Me.Label256.TabIndex = 154
        Me.Label256.Text = "COUNT"
        '
        'NumericUpDown19
        '
        Me.NumericUpDown19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown19.Location = New System.Drawing.Point(360, 84)
        Me.NumericUpDown19.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDown19.Name = "NumericUpDown19"
        Me.NumericUpDown19.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown19.TabIndex = 153
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label257.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label257.Location = New System.Drawing.Point(189, 32)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(89, 15)
        Me.Label257.TabIndex = 152
        Me.Label257.Text = "Ramp Time (s)"
        Me.Label257.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NumericUpDown20
        '
        Me.NumericUpDown20.DecimalPlaces = 1
        Me.NumericUpDown20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown20.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown20.Location = New System.Drawing.Point(284, 30)
        Me.NumericUpDown20.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown20.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown20.Name = "NumericUpDown20"
        Me.NumericUpDown20.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown20.TabIndex = 151
        Me.NumericUpDown20.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown21
        '
        Me.NumericUpDown21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown21.Location = New System.Drawing.Point(87, 32)
        Me.NumericUpDown21.Name = "NumericUpDown21"
        Me.NumericUpDown21.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown21.TabIndex = 150
        Me.NumericUpDown21.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label258.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label258.Location = New System.Drawing.Point(5, 32)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(73, 15)
        Me.Label258.TabIndex = 149
        Me.Label258.Text = "Ramp Level"
        Me.Label258.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NumericUpDown22
        '
        Me.NumericUpDown22.DecimalPlaces = 1
        Me.NumericUpDown22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown22.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown22.Location = New System.Drawing.Point(267, 110)
        Me.NumericUpDown22.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown22.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown22.TabIndex = 148
        Me.NumericUpDown22.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown23
        '
        Me.NumericUpDown23.DecimalPlaces = 1
        Me.NumericUpDown23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown23.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown23.Location = New System.Drawing.Point(174, 110)
        Me.NumericUpDown23.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown23.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown23.Name = "NumericUpDown23"
        Me.NumericUpDown23.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown23.TabIndex = 147
        Me.NumericUpDown23.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown24
        '
        Me.NumericUpDown24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown24.Location = New System.Drawing.Point(111, 110)
        Me.NumericUpDown24.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown24.Name = "NumericUpDown24"
        Me.NumericUpDown24.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown24.TabIndex = 146
        Me.NumericUpDown24.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown25
        '
        Me.NumericUpDown25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown25.Location = New System.Drawing.Point(51, 110)
        Me.NumericUpDown25.Name = "NumericUpDown25"
        Me.NumericUpDown25.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown25.TabIndex = 145
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label259.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label259.Location = New System.Drawing.Point(11, 110)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(30, 15)
        Me.Label259.TabIndex = 144
        Me.Label259.Text = "Dim"
        Me.Label259.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label260.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label260.Location = New System.Drawing.Point(264, 65)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(70, 15)
        Me.Label260.TabIndex = 143
        Me.Label260.Text = "Time Off (s)"
        '
        'NumericUpDown26
        '
        Me.NumericUpDown26.DecimalPlaces = 1
        Me.NumericUpDown26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown26.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown26.Location = New System.Drawing.Point(267, 84)
        Me.NumericUpDown26.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown26.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown26.Name = "NumericUpDown26"
        Me.NumericUpDown26.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown26.TabIndex = 142
        Me.NumericUpDown26.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label261.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label261.Location = New System.Drawing.Point(171, 65)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(71, 15)
        Me.Label261.TabIndex = 141
        Me.Label261.Text = "Time On (s)"
        '
        'NumericUpDown27
        '
        Me.NumericUpDown27.DecimalPlaces = 1
        Me.NumericUpDown27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown27.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown27.Location = New System.Drawing.Point(174, 84)
        Me.NumericUpDown27.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown27.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown27.Name = "NumericUpDown27"
        Me.NumericUpDown27.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown27.TabIndex = 140
        Me.NumericUpDown27.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label262.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label262.Location = New System.Drawing.Point(108, 65)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(33, 15)
        Me.Label262.TabIndex = 139
        Me.Label262.Text = "MAX"
        '
        'NumericUpDown28
        '
        Me.NumericUpDown28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown28.Location = New System.Drawing.Point(111, 84)
        Me.NumericUpDown28.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown28.Name = "NumericUpDown28"
        Me.NumericUpDown28.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown28.TabIndex = 138
        Me.NumericUpDown28.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label263.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label263.Location = New System.Drawing.Point(48, 65)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(30, 15)
        Me.Label263.TabIndex = 137
        Me.Label263.Text = "MIN"
        '
        'NumericUpDown29
        '
        Me.NumericUpDown29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown29.Location = New System.Drawing.Point(51, 84)
        Me.NumericUpDown29.Name = "NumericUpDown29"
        Me.NumericUpDown29.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown29.TabIndex = 136
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label264.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label264.Location = New System.Drawing.Point(11, 84)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(34, 15)
        Me.Label264.TabIndex = 135
        Me.Label264.Text = "Blink"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NumericUpDown30
        '
        Me.NumericUpDown30.DecimalPlaces = 1
        Me.NumericUpDown30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown30.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown30.Location = New System.Drawing.Point(87, 3)
        Me.NumericUpDown30.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown30.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown30.Name = "NumericUpDown30"
        Me.NumericUpDown30.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown30.TabIndex = 134
        Me.NumericUpDown30.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label265.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label265.Location = New System.Drawing.Point(23, 8)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(55, 15)
        Me.Label265.TabIndex = 133
        Me.Label265.Text = "Pulse (s)"
        Me.Label265.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label266
        '
        Me.Label266.ForeColor = System.Drawing.Color.Blue
        Me.Label266.Location = New System.Drawing.Point(640, 133)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(83, 42)
        Me.Label266.TabIndex = 176
        Me.Label266.Text = "Backlight LED"
        '
        'Button136
        '
        Me.Button136.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button136.ForeColor = System.Drawing.Color.Blue
        Me.Button136.Location = New System.Drawing.Point(161, 15)
        Me.Button136.Name = "Button136"
        Me.Button136.Size = New System.Drawing.Size(88, 23)
        Me.Button136.TabIndex = 155
        Me.Button136.Text = "Set ID"
        Me.Button136.UseVisualStyleBackColor = True
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label267.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label267.Location = New System.Drawing.Point(21, 19)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(60, 15)
        Me.Label267.TabIndex = 151
        Me.Label267.Text = "CFLink ID"
        Me.Label267.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label268.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label268.Location = New System.Drawing.Point(54, 48)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(27, 15)
        Me.Label268.TabIndex = 152
        Me.Label268.Text = "S/N"
        Me.Label268.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(87, 48)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.ReadOnly = True
        Me.TextBox44.Size = New System.Drawing.Size(70, 20)
        Me.TextBox44.TabIndex = 153
        '
        'Label269
        '
        Me.Label269.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label269.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label269.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label269.Location = New System.Drawing.Point(9, 82)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(499, 20)
        Me.Label269.TabIndex = 150
        Me.Label269.Text = "Port Testing"
        Me.Label269.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MyNumeric8
        '
        Me.MyNumeric8.Hexadecimal = True
        Me.MyNumeric8.Location = New System.Drawing.Point(87, 16)
        Me.MyNumeric8.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.MyNumeric8.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.MyNumeric8.Name = "MyNumeric8"
        Me.MyNumeric8.Size = New System.Drawing.Size(64, 20)
        Me.MyNumeric8.TabIndex = 213
        Me.MyNumeric8.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Status_SW21
        '
        Me.Status_SW21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW21.Location = New System.Drawing.Point(729, 7)
        Me.Status_SW21.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW21.Name = "Status_SW21"
        Me.Status_SW21.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW21.TabIndex = 175
        '
        'Status_SW22
        '
        Me.Status_SW22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW22.Location = New System.Drawing.Point(790, 7)
        Me.Status_SW22.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW22.Name = "Status_SW22"
        Me.Status_SW22.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW22.TabIndex = 174
        '
        'Status_SW23
        '
        Me.Status_SW23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW23.Location = New System.Drawing.Point(912, 7)
        Me.Status_SW23.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW23.Name = "Status_SW23"
        Me.Status_SW23.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW23.TabIndex = 173
        '
        'Status_SW24
        '
        Me.Status_SW24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW24.Location = New System.Drawing.Point(851, 7)
        Me.Status_SW24.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW24.Name = "Status_SW24"
        Me.Status_SW24.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW24.TabIndex = 172
        '
        'Status_SW25
        '
        Me.Status_SW25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW25.Location = New System.Drawing.Point(912, 264)
        Me.Status_SW25.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW25.Name = "Status_SW25"
        Me.Status_SW25.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW25.TabIndex = 171
        '
        'Status_SW26
        '
        Me.Status_SW26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW26.Location = New System.Drawing.Point(852, 264)
        Me.Status_SW26.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW26.Name = "Status_SW26"
        Me.Status_SW26.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW26.TabIndex = 170
        '
        'Status_SW27
        '
        Me.Status_SW27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW27.Location = New System.Drawing.Point(792, 264)
        Me.Status_SW27.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW27.Name = "Status_SW27"
        Me.Status_SW27.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW27.TabIndex = 169
        '
        'Status_SW28
        '
        Me.Status_SW28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW28.Location = New System.Drawing.Point(732, 264)
        Me.Status_SW28.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW28.Name = "Status_SW28"
        Me.Status_SW28.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW28.TabIndex = 168
        '
        'Status_SW29
        '
        Me.Status_SW29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW29.Location = New System.Drawing.Point(672, 264)
        Me.Status_SW29.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW29.Name = "Status_SW29"
        Me.Status_SW29.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW29.TabIndex = 167
        '
        'Status_SW30
        '
        Me.Status_SW30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW30.Location = New System.Drawing.Point(612, 264)
        Me.Status_SW30.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW30.Name = "Status_SW30"
        Me.Status_SW30.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW30.TabIndex = 166
        '
        'Status_SW31
        '
        Me.Status_SW31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW31.Location = New System.Drawing.Point(552, 264)
        Me.Status_SW31.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW31.Name = "Status_SW31"
        Me.Status_SW31.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW31.TabIndex = 165
        '
        'Status_SW32
        '
        Me.Status_SW32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW32.Location = New System.Drawing.Point(492, 264)
        Me.Status_SW32.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW32.Name = "Status_SW32"
        Me.Status_SW32.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW32.TabIndex = 164
        '
        'Status_SW33
        '
        Me.Status_SW33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW33.Location = New System.Drawing.Point(432, 264)
        Me.Status_SW33.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW33.Name = "Status_SW33"
        Me.Status_SW33.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW33.TabIndex = 163
        '
        'Status_SW34
        '
        Me.Status_SW34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW34.Location = New System.Drawing.Point(372, 264)
        Me.Status_SW34.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW34.Name = "Status_SW34"
        Me.Status_SW34.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW34.TabIndex = 162
        '
        'Status_SW35
        '
        Me.Status_SW35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW35.Location = New System.Drawing.Point(312, 264)
        Me.Status_SW35.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW35.Name = "Status_SW35"
        Me.Status_SW35.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW35.TabIndex = 161
        '
        'Status_SW36
        '
        Me.Status_SW36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW36.Location = New System.Drawing.Point(252, 264)
        Me.Status_SW36.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW36.Name = "Status_SW36"
        Me.Status_SW36.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW36.TabIndex = 160
        '
        'Status_SW37
        '
        Me.Status_SW37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW37.Location = New System.Drawing.Point(192, 264)
        Me.Status_SW37.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW37.Name = "Status_SW37"
    End Sub

End Class
