Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label156.Location = New System.Drawing.Point(44, 146)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(55, 15)
        Me.Label156.TabIndex = 136
        Me.Label156.Text = "Stop Bits"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label157.Location = New System.Drawing.Point(43, 94)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(56, 15)
        Me.Label157.TabIndex = 133
        Me.Label157.Text = "Data Bits"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label158.Location = New System.Drawing.Point(170, 76)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(28, 15)
        Me.Label158.TabIndex = 221
        Me.Label158.Text = "F/W"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(206, 73)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(53, 20)
        Me.TextBox17.TabIndex = 220
        '
        'Button61
        '
        Me.Button61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button61.ForeColor = System.Drawing.Color.Red
        Me.Button61.Location = New System.Drawing.Point(301, 191)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(99, 29)
        Me.Button61.TabIndex = 129
        Me.Button61.Text = "Reset"
        Me.Button61.UseVisualStyleBackColor = True
        '
        'Button62
        '
        Me.Button62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button62.ForeColor = System.Drawing.Color.Blue
        Me.Button62.Location = New System.Drawing.Point(153, 31)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(83, 23)
        Me.Button62.TabIndex = 144
        Me.Button62.Text = "Set ID"
        Me.Button62.UseVisualStyleBackColor = True
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label159.Location = New System.Drawing.Point(18, 35)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(60, 15)
        Me.Label159.TabIndex = 125
        Me.Label159.Text = "CFLink ID"
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label160.Location = New System.Drawing.Point(51, 76)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(27, 15)
        Me.Label160.TabIndex = 126
        Me.Label160.Text = "S/N"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(84, 73)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.Size = New System.Drawing.Size(70, 20)
        Me.TextBox18.TabIndex = 127
        '
        'Button63
        '
        Me.Button63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button63.ForeColor = System.Drawing.Color.Blue
        Me.Button63.Location = New System.Drawing.Point(301, 293)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(99, 29)
        Me.Button63.TabIndex = 128
        Me.Button63.Text = "Save"
        Me.Button63.UseVisualStyleBackColor = True
        '
        'Button64
        '
        Me.Button64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button64.ForeColor = System.Drawing.Color.Green
        Me.Button64.Location = New System.Drawing.Point(301, 244)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(99, 29)
        Me.Button64.TabIndex = 130
        Me.Button64.Text = "Refresh"
        Me.Button64.UseVisualStyleBackColor = True
        '
        'MyNumeric2
        '
        Me.MyNumeric2.Hexadecimal = True
        Me.MyNumeric2.Location = New System.Drawing.Point(83, 31)
        Me.MyNumeric2.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.MyNumeric2.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.MyNumeric2.Name = "MyNumeric2"
        Me.MyNumeric2.Size = New System.Drawing.Size(64, 20)
        Me.MyNumeric2.TabIndex = 211
        Me.MyNumeric2.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'TabPage16
        '
        Me.TabPage16.AutoScroll = True
        Me.TabPage16.Controls.Add(Me.Button65)
        Me.TabPage16.Controls.Add(Me.Label161)
        Me.TabPage16.Controls.Add(Me.TextBox19)
        Me.TabPage16.Controls.Add(Me.Button66)
        Me.TabPage16.Controls.Add(Me.Label162)
        Me.TabPage16.Controls.Add(Me.Label163)
        Me.TabPage16.Controls.Add(Me.TextBox20)
        Me.TabPage16.Controls.Add(Me.Label164)
        Me.TabPage16.Controls.Add(Me.MyNumeric3)
        Me.TabPage16.Controls.Add(Me.Status_IR17)
        Me.TabPage16.Controls.Add(Me.Status_IR18)
        Me.TabPage16.Location = New System.Drawing.Point(4, 25)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage16.TabIndex = 6
        Me.TabPage16.Text = "IR Blaster"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Button65
        '
        Me.Button65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button65.ForeColor = System.Drawing.Color.Red
        Me.Button65.Location = New System.Drawing.Point(298, 20)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(99, 29)
        Me.Button65.TabIndex = 224
        Me.Button65.Text = "Reset"
        Me.Button65.UseVisualStyleBackColor = True
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label161.Location = New System.Drawing.Point(163, 71)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(31, 15)
        Me.Label161.TabIndex = 223
        Me.Label161.Text = "F/W:"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(209, 68)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(56, 20)
        Me.TextBox19.TabIndex = 222
        '
        'Button66
        '
        Me.Button66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button66.ForeColor = System.Drawing.Color.Blue
        Me.Button66.Location = New System.Drawing.Point(165, 26)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(86, 23)
        Me.Button66.TabIndex = 149
        Me.Button66.Text = "Set ID"
        Me.Button66.UseVisualStyleBackColor = True
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label162.Location = New System.Drawing.Point(9, 31)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(63, 15)
        Me.Label162.TabIndex = 145
        Me.Label162.Text = "CFLink ID:"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label163.Location = New System.Drawing.Point(48, 71)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(30, 15)
        Me.Label163.TabIndex = 146
        Me.Label163.Text = "S/N:"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(91, 68)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(70, 20)
        Me.TextBox20.TabIndex = 147
        '
        'Label164
        '
        Me.Label164.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label164.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label164.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label164.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label164.Location = New System.Drawing.Point(11, 133)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(2698, 20)
        Me.Label164.TabIndex = 131
        Me.Label164.Text = "IR Port Testing"
        Me.Label164.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MyNumeric3
        '
        Me.MyNumeric3.Hexadecimal = True
        Me.MyNumeric3.Location = New System.Drawing.Point(91, 27)
        Me.MyNumeric3.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.MyNumeric3.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.MyNumeric3.Name = "MyNumeric3"
        Me.MyNumeric3.Size = New System.Drawing.Size(64, 20)
        Me.MyNumeric3.TabIndex = 212
        Me.MyNumeric3.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Status_IR17
        '
        Me.Status_IR17.Location = New System.Drawing.Point(14, 195)
        Me.Status_IR17.Name = "Status_IR17"
        Me.Status_IR17.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR17.TabIndex = 130
        '
        'Status_IR18
        '
        Me.Status_IR18.Location = New System.Drawing.Point(14, 168)
        Me.Status_IR18.Name = "Status_IR18"
        Me.Status_IR18.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR18.TabIndex = 129
        '
        'TabPage17
        '
        Me.TabPage17.AutoScroll = True
        Me.TabPage17.Controls.Add(Me.Button67)
        Me.TabPage17.Controls.Add(Me.Label165)
        Me.TabPage17.Controls.Add(Me.TextBox21)
        Me.TabPage17.Controls.Add(Me.Panel6)
        Me.TabPage17.Controls.Add(Me.Label176)
        Me.TabPage17.Controls.Add(Me.Button68)
        Me.TabPage17.Controls.Add(Me.Label177)
        Me.TabPage17.Controls.Add(Me.Label178)
        Me.TabPage17.Controls.Add(Me.TextBox22)
        Me.TabPage17.Controls.Add(Me.Label179)
        Me.TabPage17.Controls.Add(Me.MyNumeric4)
        Me.TabPage17.Controls.Add(Me.Status_SW1)
        Me.TabPage17.Controls.Add(Me.Status_SW2)
        Me.TabPage17.Controls.Add(Me.Status_SW3)
        Me.TabPage17.Controls.Add(Me.Status_SW4)
        Me.TabPage17.Controls.Add(Me.Status_SW5)
        Me.TabPage17.Controls.Add(Me.Status_SW6)
        Me.TabPage17.Controls.Add(Me.Status_SW7)
        Me.TabPage17.Controls.Add(Me.Status_SW8)
        Me.TabPage17.Controls.Add(Me.Status_SW9)
        Me.TabPage17.Controls.Add(Me.Status_SW10)
        Me.TabPage17.Controls.Add(Me.Status_SW11)
        Me.TabPage17.Controls.Add(Me.Status_SW12)
        Me.TabPage17.Controls.Add(Me.Status_SW13)
        Me.TabPage17.Controls.Add(Me.Status_SW14)
        Me.TabPage17.Controls.Add(Me.Status_SW15)
        Me.TabPage17.Controls.Add(Me.Status_SW16)
        Me.TabPage17.Controls.Add(Me.Status_SW17)
        Me.TabPage17.Controls.Add(Me.Status_SW18)
        Me.TabPage17.Controls.Add(Me.Status_SW19)
        Me.TabPage17.Controls.Add(Me.Status_SW20)
        Me.TabPage17.Location = New System.Drawing.Point(4, 25)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage17.TabIndex = 7
        Me.TabPage17.Text = "SW16"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Button67
        '
        Me.Button67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button67.ForeColor = System.Drawing.Color.Red
        Me.Button67.Location = New System.Drawing.Point(296, 12)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(99, 29)
        Me.Button67.TabIndex = 226
        Me.Button67.Text = "Reset"
        Me.Button67.UseVisualStyleBackColor = True
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label165.Location = New System.Drawing.Point(171, 51)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(28, 15)
        Me.Label165.TabIndex = 225
        Me.Label165.Text = "F/W"
        Me.Label165.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(205, 48)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.Size = New System.Drawing.Size(58, 20)
        Me.TextBox21.TabIndex = 224
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.NumericUpDown3)
        Me.Panel6.Controls.Add(Me.Label166)
        Me.Panel6.Controls.Add(Me.NumericUpDown4)
        Me.Panel6.Controls.Add(Me.Label167)
        Me.Panel6.Controls.Add(Me.NumericUpDown5)
        Me.Panel6.Controls.Add(Me.NumericUpDown6)
        Me.Panel6.Controls.Add(Me.Label168)
        Me.Panel6.Controls.Add(Me.NumericUpDown7)
        Me.Panel6.Controls.Add(Me.NumericUpDown8)
        Me.Panel6.Controls.Add(Me.NumericUpDown9)
        Me.Panel6.Controls.Add(Me.NumericUpDown10)
        Me.Panel6.Controls.Add(Me.Label169)
        Me.Panel6.Controls.Add(Me.Label170)
        Me.Panel6.Controls.Add(Me.NumericUpDown11)
        Me.Panel6.Controls.Add(Me.Label171)
        Me.Panel6.Controls.Add(Me.NumericUpDown12)
        Me.Panel6.Controls.Add(Me.Label172)
        Me.Panel6.Controls.Add(Me.NumericUpDown13)
        Me.Panel6.Controls.Add(Me.Label173)
        Me.Panel6.Controls.Add(Me.NumericUpDown14)
        Me.Panel6.Controls.Add(Me.Label174)
        Me.Panel6.Controls.Add(Me.NumericUpDown15)
        Me.Panel6.Controls.Add(Me.Label175)
        Me.Panel6.Location = New System.Drawing.Point(12, 109)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(496, 138)
        Me.Panel6.TabIndex = 178
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown3.Location = New System.Drawing.Point(360, 110)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown3.TabIndex = 155
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label166.Location = New System.Drawing.Point(357, 65)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(49, 15)
        Me.Label166.TabIndex = 154
        Me.Label166.Text = "COUNT"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown4.Location = New System.Drawing.Point(360, 84)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown4.TabIndex = 153
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label167.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label167.Location = New System.Drawing.Point(189, 32)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(89, 15)
        Me.Label167.TabIndex = 152
        Me.Label167.Text = "Ramp Time (s)"
        Me.Label167.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.DecimalPlaces = 1
        Me.NumericUpDown5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown5.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown5.Location = New System.Drawing.Point(284, 30)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown5.TabIndex = 151
        Me.NumericUpDown5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown6.Location = New System.Drawing.Point(87, 32)
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown6.TabIndex = 150
        Me.NumericUpDown6.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label168.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label168.Location = New System.Drawing.Point(5, 32)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(73, 15)
        Me.Label168.TabIndex = 149
        Me.Label168.Text = "Ramp Level"
        Me.Label168.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.DecimalPlaces = 1
        Me.NumericUpDown7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown7.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown7.Location = New System.Drawing.Point(267, 110)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown7.TabIndex = 148
        Me.NumericUpDown7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.DecimalPlaces = 1
        Me.NumericUpDown8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown8.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown8.Location = New System.Drawing.Point(174, 110)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown8.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown8.TabIndex = 147
        Me.NumericUpDown8.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown9.Location = New System.Drawing.Point(111, 110)
        Me.NumericUpDown9.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown9.TabIndex = 146
        Me.NumericUpDown9.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown10.Location = New System.Drawing.Point(51, 110)
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown10.TabIndex = 145
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label169.Location = New System.Drawing.Point(11, 110)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(30, 15)
        Me.Label169.TabIndex = 144
        Me.Label169.Text = "Dim"
        Me.Label169.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label170.Location = New System.Drawing.Point(264, 65)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(70, 15)
        Me.Label170.TabIndex = 143
        Me.Label170.Text = "Time Off (s)"
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.DecimalPlaces = 1
        Me.NumericUpDown11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown11.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown11.Location = New System.Drawing.Point(267, 84)
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown11.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown11.TabIndex = 142
        Me.NumericUpDown11.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label171.Location = New System.Drawing.Point(171, 65)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(71, 15)
        Me.Label171.TabIndex = 141
        Me.Label171.Text = "Time On (s)"
        '
        'NumericUpDown12
        '
        Me.NumericUpDown12.DecimalPlaces = 1
        Me.NumericUpDown12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown12.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown12.Location = New System.Drawing.Point(174, 84)
        Me.NumericUpDown12.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown12.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown12.Name = "NumericUpDown12"
        Me.NumericUpDown12.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown12.TabIndex = 140
        Me.NumericUpDown12.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label172.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label172.Location = New System.Drawing.Point(108, 65)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(33, 15)
        Me.Label172.TabIndex = 139
        Me.Label172.Text = "MAX"
        '
        'NumericUpDown13
        '
        Me.NumericUpDown13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown13.Location = New System.Drawing.Point(111, 84)
        Me.NumericUpDown13.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown13.TabIndex = 138
        Me.NumericUpDown13.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label173.Location = New System.Drawing.Point(48, 65)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(30, 15)
        Me.Label173.TabIndex = 137
        Me.Label173.Text = "MIN"
        '
        'NumericUpDown14
        '
        Me.NumericUpDown14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown14.Location = New System.Drawing.Point(51, 84)
        Me.NumericUpDown14.Name = "NumericUpDown14"
        Me.NumericUpDown14.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown14.TabIndex = 136
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label174.Location = New System.Drawing.Point(11, 84)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(34, 15)
        Me.Label174.TabIndex = 135
        Me.Label174.Text = "Blink"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NumericUpDown15
        '
        Me.NumericUpDown15.DecimalPlaces = 1
        Me.NumericUpDown15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown15.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown15.Location = New System.Drawing.Point(87, 3)
        Me.NumericUpDown15.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.NumericUpDown15.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown15.Name = "NumericUpDown15"
        Me.NumericUpDown15.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown15.TabIndex = 134
        Me.NumericUpDown15.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label175.Location = New System.Drawing.Point(23, 8)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(55, 15)
        Me.Label175.TabIndex = 133
        Me.Label175.Text = "Pulse (s)"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label176
        '
        Me.Label176.ForeColor = System.Drawing.Color.Blue
        Me.Label176.Location = New System.Drawing.Point(640, 133)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(83, 42)
        Me.Label176.TabIndex = 176
        Me.Label176.Text = "Backlight LED"
        '
        'Button68
        '
        Me.Button68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button68.ForeColor = System.Drawing.Color.Blue
        Me.Button68.Location = New System.Drawing.Point(161, 15)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(88, 23)
        Me.Button68.TabIndex = 155
        Me.Button68.Text = "Set ID"
        Me.Button68.UseVisualStyleBackColor = True
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label177.Location = New System.Drawing.Point(21, 19)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(60, 15)
        Me.Label177.TabIndex = 151
        Me.Label177.Text = "CFLink ID"
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label178.Location = New System.Drawing.Point(54, 48)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(27, 15)
        Me.Label178.TabIndex = 152
        Me.Label178.Text = "S/N"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(87, 48)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(70, 20)
        Me.TextBox22.TabIndex = 153
        '
        'Label179
        '
        Me.Label179.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label179.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label179.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label179.Location = New System.Drawing.Point(9, 82)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(499, 20)
        Me.Label179.TabIndex = 150
        Me.Label179.Text = "Port Testing"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MyNumeric4
        '
        Me.MyNumeric4.Hexadecimal = True
        Me.MyNumeric4.Location = New System.Drawing.Point(87, 16)
        Me.MyNumeric4.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.MyNumeric4.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.MyNumeric4.Name = "MyNumeric4"
        Me.MyNumeric4.Size = New System.Drawing.Size(64, 20)
        Me.MyNumeric4.TabIndex = 213
        Me.MyNumeric4.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Status_SW1
        '
        Me.Status_SW1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW1.Location = New System.Drawing.Point(729, 7)
        Me.Status_SW1.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW1.Name = "Status_SW1"
        Me.Status_SW1.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW1.TabIndex = 175
        '
        'Status_SW2
        '
        Me.Status_SW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW2.Location = New System.Drawing.Point(790, 7)
        Me.Status_SW2.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW2.Name = "Status_SW2"
        Me.Status_SW2.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW2.TabIndex = 174
        '
        'Status_SW3
        '
        Me.Status_SW3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW3.Location = New System.Drawing.Point(912, 7)
        Me.Status_SW3.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW3.Name = "Status_SW3"
        Me.Status_SW3.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW3.TabIndex = 173
        '
        'Status_SW4
        '
        Me.Status_SW4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW4.Location = New System.Drawing.Point(851, 7)
        Me.Status_SW4.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW4.Name = "Status_SW4"
        Me.Status_SW4.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW4.TabIndex = 172
        '
        'Status_SW5
        '
        Me.Status_SW5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW5.Location = New System.Drawing.Point(912, 264)
        Me.Status_SW5.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW5.Name = "Status_SW5"
        Me.Status_SW5.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW5.TabIndex = 171
        '
        'Status_SW6
        '
        Me.Status_SW6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW6.Location = New System.Drawing.Point(852, 264)
        Me.Status_SW6.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW6.Name = "Status_SW6"
        Me.Status_SW6.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW6.TabIndex = 170
        '
        'Status_SW7
        '
        Me.Status_SW7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW7.Location = New System.Drawing.Point(792, 264)
        Me.Status_SW7.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW7.Name = "Status_SW7"
        Me.Status_SW7.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW7.TabIndex = 169
        '
        'Status_SW8
        '
        Me.Status_SW8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW8.Location = New System.Drawing.Point(732, 264)
        Me.Status_SW8.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW8.Name = "Status_SW8"
        Me.Status_SW8.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW8.TabIndex = 168
        '
        'Status_SW9
        '
        Me.Status_SW9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW9.Location = New System.Drawing.Point(672, 264)
        Me.Status_SW9.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW9.Name = "Status_SW9"
        Me.Status_SW9.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW9.TabIndex = 167
        '
        'Status_SW10
        '
        Me.Status_SW10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW10.Location = New System.Drawing.Point(612, 264)
        Me.Status_SW10.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW10.Name = "Status_SW10"
        Me.Status_SW10.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW10.TabIndex = 166
        '
        'Status_SW11
        '
        Me.Status_SW11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW11.Location = New System.Drawing.Point(552, 264)
        Me.Status_SW11.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW11.Name = "Status_SW11"
        Me.Status_SW11.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW11.TabIndex = 165
        '
        'Status_SW12
        '
        Me.Status_SW12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW12.Location = New System.Drawing.Point(492, 264)
        Me.Status_SW12.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW12.Name = "Status_SW12"
        Me.Status_SW12.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW12.TabIndex = 164
        '
        'Status_SW13
        '
        Me.Status_SW13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW13.Location = New System.Drawing.Point(432, 264)
        Me.Status_SW13.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW13.Name = "Status_SW13"
        Me.Status_SW13.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW13.TabIndex = 163
        '
        'Status_SW14
        '
        Me.Status_SW14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW14.Location = New System.Drawing.Point(372, 264)
        Me.Status_SW14.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW14.Name = "Status_SW14"
        Me.Status_SW14.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW14.TabIndex = 162
        '
        'Status_SW15
        '
        Me.Status_SW15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW15.Location = New System.Drawing.Point(312, 264)
        Me.Status_SW15.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW15.Name = "Status_SW15"
        Me.Status_SW15.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW15.TabIndex = 161
        '
        'Status_SW16
        '
        Me.Status_SW16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW16.Location = New System.Drawing.Point(252, 264)
        Me.Status_SW16.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW16.Name = "Status_SW16"
        Me.Status_SW16.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW16.TabIndex = 160
        '
        'Status_SW17
        '
        Me.Status_SW17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW17.Location = New System.Drawing.Point(192, 264)
        Me.Status_SW17.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW17.Name = "Status_SW17"
        Me.Status_SW17.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW17.TabIndex = 159
        '
        'Status_SW18
        '
        Me.Status_SW18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW18.Location = New System.Drawing.Point(132, 264)
        Me.Status_SW18.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW18.Name = "Status_SW18"
        Me.Status_SW18.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW18.TabIndex = 158
        '
        'Status_SW19
        '
        Me.Status_SW19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW19.Location = New System.Drawing.Point(72, 264)
        Me.Status_SW19.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW19.Name = "Status_SW19"
        Me.Status_SW19.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW19.TabIndex = 157
        '
        'Status_SW20
        '
        Me.Status_SW20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW20.Location = New System.Drawing.Point(12, 264)
        Me.Status_SW20.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW20.Name = "Status_SW20"
        Me.Status_SW20.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW20.TabIndex = 156
        '
        'TabPage18
        '
        Me.TabPage18.AutoScroll = True
        Me.TabPage18.Controls.Add(Me.ProgressBar4)
        Me.TabPage18.Controls.Add(Me.Button69)
        Me.TabPage18.Controls.Add(Me.GroupBox16)
        Me.TabPage18.Controls.Add(Me.Button75)
        Me.TabPage18.Controls.Add(Me.Button76)
        Me.TabPage18.Controls.Add(Me.GroupBox17)
        Me.TabPage18.Location = New System.Drawing.Point(4, 25)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage18.TabIndex = 11
        Me.TabPage18.Text = "Rules"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'ProgressBar4
        '
        Me.ProgressBar4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar4.ForeColor = System.Drawing.Color.LawnGreen
        Me.ProgressBar4.Location = New System.Drawing.Point(0, 524)
        Me.ProgressBar4.Name = "ProgressBar4"
        Me.ProgressBar4.Size = New System.Drawing.Size(1036, 17)
        Me.ProgressBar4.TabIndex = 225
        Me.ProgressBar4.Visible = False
    End Sub

End Class
