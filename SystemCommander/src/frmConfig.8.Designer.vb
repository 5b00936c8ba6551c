Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(318, 206)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(231, 198)
        Me.GroupBox12.TabIndex = 225
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "RS-232"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"OFF", "PGM", "232"})
        Me.ComboBox3.Location = New System.Drawing.Point(106, 28)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox3.TabIndex = 12
        '
        'Label100
        '
        Me.Label100.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label100.Location = New System.Drawing.Point(98, 54)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(0, 15)
        Me.Label100.TabIndex = 195
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label101.Location = New System.Drawing.Point(25, 29)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(70, 15)
        Me.Label101.TabIndex = 173
        Me.Label101.Text = "COM Mode"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TextBox8)
        Me.Panel2.Controls.Add(Me.ComboBox4)
        Me.Panel2.Controls.Add(Me.ComboBox5)
        Me.Panel2.Controls.Add(Me.ComboBox6)
        Me.Panel2.Controls.Add(Me.ComboBox7)
        Me.Panel2.Location = New System.Drawing.Point(104, 54)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(99, 136)
        Me.Panel2.TabIndex = 222
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(2, 30)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(92, 20)
        Me.TextBox8.TabIndex = 14
        Me.TextBox8.Text = "8"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"N", "O", "E"})
        Me.ComboBox4.Location = New System.Drawing.Point(2, 55)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox4.TabIndex = 15
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"0", "1"})
        Me.ComboBox5.Location = New System.Drawing.Point(2, 110)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox5.TabIndex = 17
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"100", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000", "256000"})
        Me.ComboBox6.Location = New System.Drawing.Point(2, 3)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox6.TabIndex = 13
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"1", "2"})
        Me.ComboBox7.Location = New System.Drawing.Point(2, 82)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox7.TabIndex = 16
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label102.Location = New System.Drawing.Point(30, 57)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(65, 15)
        Me.Label102.TabIndex = 187
        Me.Label102.Text = "Baud Rate"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label103.Location = New System.Drawing.Point(16, 166)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(75, 15)
        Me.Label103.TabIndex = 188
        Me.Label103.Text = "Flow Control"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label104.Location = New System.Drawing.Point(39, 136)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(55, 15)
        Me.Label104.TabIndex = 186
        Me.Label104.Text = "Stop Bits"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label105.Location = New System.Drawing.Point(37, 83)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(56, 15)
        Me.Label105.TabIndex = 183
        Me.Label105.Text = "Data Bits"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label106.Location = New System.Drawing.Point(54, 110)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(37, 15)
        Me.Label106.TabIndex = 185
        Me.Label106.Text = "Parity"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button45
        '
        Me.Button45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.ForeColor = System.Drawing.Color.Green
        Me.Button45.Location = New System.Drawing.Point(647, 327)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(99, 29)
        Me.Button45.TabIndex = 199
        Me.Button45.Text = "Refresh"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Panel3)
        Me.GroupBox13.Controls.Add(Me.Label107)
        Me.GroupBox13.Controls.Add(Me.Label108)
        Me.GroupBox13.Controls.Add(Me.Label109)
        Me.GroupBox13.Controls.Add(Me.CheckBox1)
        Me.GroupBox13.Controls.Add(Me.Label110)
        Me.GroupBox13.Controls.Add(Me.Label111)
        Me.GroupBox13.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox13.Location = New System.Drawing.Point(12, 206)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(256, 198)
        Me.GroupBox13.TabIndex = 224
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Local Area Network (LAN)"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TextBox9)
        Me.Panel3.Controls.Add(Me.TextBox10)
        Me.Panel3.Controls.Add(Me.TextBox11)
        Me.Panel3.Controls.Add(Me.TextBox12)
        Me.Panel3.Location = New System.Drawing.Point(105, 54)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(113, 118)
        Me.Panel3.TabIndex = 212
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(2, 9)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(107, 20)
        Me.TextBox9.TabIndex = 7
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(2, 35)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(107, 20)
        Me.TextBox10.TabIndex = 8
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(2, 61)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(107, 20)
        Me.TextBox11.TabIndex = 9
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(2, 87)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(107, 20)
        Me.TextBox12.TabIndex = 10
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label107.Location = New System.Drawing.Point(52, 33)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(41, 15)
        Me.Label107.TabIndex = 167
        Me.Label107.Text = "DHCP"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label108.Location = New System.Drawing.Point(23, 145)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(71, 15)
        Me.Label108.TabIndex = 211
        Me.Label108.Text = "DNS Server"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label109.Location = New System.Drawing.Point(30, 66)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(65, 15)
        Me.Label109.TabIndex = 165
        Me.Label109.Text = "IP Address"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(106, 34)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label110.Location = New System.Drawing.Point(40, 118)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(54, 15)
        Me.Label110.TabIndex = 170
        Me.Label110.Text = "Gateway"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label111.Location = New System.Drawing.Point(16, 92)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(79, 15)
        Me.Label111.TabIndex = 168
        Me.Label111.Text = "Subnet Mask"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button46
        '
        Me.Button46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button46.ForeColor = System.Drawing.Color.Blue
        Me.Button46.Location = New System.Drawing.Point(156, 26)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(76, 23)
        Me.Button46.TabIndex = 207
        Me.Button46.Text = "Set ID"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox2.Location = New System.Drawing.Point(66, 112)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 11
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(86, 80)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(166, 20)
        Me.TextBox13.TabIndex = 2
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox14.Controls.Add(Me.Label112)
        Me.GroupBox14.Controls.Add(Me.Label113)
        Me.GroupBox14.Controls.Add(Me.Label114)
        Me.GroupBox14.Controls.Add(Me.CheckBox3)
        Me.GroupBox14.Controls.Add(Me.CheckBox4)
        Me.GroupBox14.Controls.Add(Me.ComboBox8)
        Me.GroupBox14.Controls.Add(Me.ComboBox9)
        Me.GroupBox14.Controls.Add(Me.Label115)
        Me.GroupBox14.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox14.Location = New System.Drawing.Point(318, 16)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(342, 147)
        Me.GroupBox14.TabIndex = 223
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Real Time Clock"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DateTimePicker1.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(101, 33)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(164, 20)
        Me.DateTimePicker1.TabIndex = 1
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label112.Location = New System.Drawing.Point(13, 33)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(64, 15)
        Me.Label112.TabIndex = 204
        Me.Label112.Text = "Date/Time"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label113.Location = New System.Drawing.Point(13, 59)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(66, 15)
        Me.Label113.TabIndex = 205
        Me.Label113.Text = "Time Zone"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label114.Location = New System.Drawing.Point(14, 87)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(60, 15)
        Me.Label114.TabIndex = 217
        Me.Label114.Text = "Sync NTP"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckBox3
        '
        Me.CheckBox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox3.Location = New System.Drawing.Point(103, 91)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox4.Location = New System.Drawing.Point(16, 118)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 5
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'ComboBox8
        '
        Me.ComboBox8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"pool.ntp.org", "europe.pool.ntp.org", "asia.pool.ntp.org", "oceania.pool.ntp.org", "north-america.pool.ntp.org", "south-america.pool.ntp.org", "africa.pool.ntp.org"})
        Me.ComboBox8.Location = New System.Drawing.Point(119, 86)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(198, 21)
        Me.ComboBox8.TabIndex = 4
        '
        'ComboBox9
        '
        Me.ComboBox9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"PGM", "232"})
        Me.ComboBox9.Location = New System.Drawing.Point(101, 59)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(164, 21)
        Me.ComboBox9.TabIndex = 2
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label115.Location = New System.Drawing.Point(32, 117)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(159, 15)
        Me.Label115.TabIndex = 221
        Me.Label115.Text = "Sync to PC Time when Save"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(86, 54)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(70, 20)
        Me.TextBox14.TabIndex = 1
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label116.Location = New System.Drawing.Point(87, 109)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(129, 15)
        Me.Label116.TabIndex = 189
        Me.Label116.Text = "UDP 10207 Broadcast"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label117.Location = New System.Drawing.Point(44, 83)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(33, 15)
        Me.Label117.TabIndex = 180
        Me.Label117.Text = "MAC"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label118.Location = New System.Drawing.Point(50, 56)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(27, 15)
        Me.Label118.TabIndex = 208
        Me.Label118.Text = "S/N"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label119.Location = New System.Drawing.Point(19, 28)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(60, 15)
        Me.Label119.TabIndex = 179
        Me.Label119.Text = "CFLink ID"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label120.Location = New System.Drawing.Point(160, 56)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(28, 15)
        Me.Label120.TabIndex = 219
        Me.Label120.Text = "F/W"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(195, 53)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(57, 20)
        Me.TextBox15.TabIndex = 218
        '
        'MyNumeric1
        '
        Me.MyNumeric1.Hexadecimal = True
        Me.MyNumeric1.Location = New System.Drawing.Point(86, 26)
        Me.MyNumeric1.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.MyNumeric1.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.MyNumeric1.Name = "MyNumeric1"
        Me.MyNumeric1.Size = New System.Drawing.Size(64, 20)
        Me.MyNumeric1.TabIndex = 1
        Me.MyNumeric1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Button47)
        Me.TabPage9.Controls.Add(Me.Button48)
        Me.TabPage9.Controls.Add(Me.DataGridView3)
        Me.TabPage9.Controls.Add(Me.Button49)
        Me.TabPage9.Controls.Add(Me.Label121)
        Me.TabPage9.Controls.Add(Me.Button50)
        Me.TabPage9.Controls.Add(Me.DataGridView4)
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage9.TabIndex = 10
        Me.TabPage9.Text = "Slots"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button47.ForeColor = System.Drawing.Color.Green
        Me.Button47.Location = New System.Drawing.Point(780, 453)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(99, 29)
        Me.Button47.TabIndex = 209
        Me.Button47.Text = "Refresh"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button48
        '
        Me.Button48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.ForeColor = System.Drawing.Color.Green
        Me.Button48.Location = New System.Drawing.Point(780, 197)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(99, 29)
        Me.Button48.TabIndex = 208
        Me.Button48.Text = "Refresh"
        Me.Button48.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.AllowUserToResizeRows = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewComboBoxColumn1, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewCheckBoxColumn2})
        Me.DataGridView3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView3.Location = New System.Drawing.Point(13, 28)
        Me.DataGridView3.MultiSelect = False
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.RowTemplate.Height = 24
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView3.Size = New System.Drawing.Size(751, 248)
        Me.DataGridView3.TabIndex = 204
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn10.HeaderText = "Slot"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewComboBoxColumn1.HeaderText = "Mode"
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Width = 150
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn11.HeaderText = "IP Address"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn12.HeaderText = "Port"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn13.HeaderText = "Timeout (ms)"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 80
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn14.HeaderText = "Max Conn."
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 90
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Echo"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn2.Width = 60
        '
        'Button49
        '
        Me.Button49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button49.ForeColor = System.Drawing.Color.Blue
        Me.Button49.Location = New System.Drawing.Point(780, 494)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(99, 29)
        Me.Button49.TabIndex = 207
        Me.Button49.Text = "Save"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Label121
        '
        Me.Label121.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label121.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label121.Location = New System.Drawing.Point(13, 283)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(941, 20)
        Me.Label121.TabIndex = 203
        Me.Label121.Text = "Slot Bridging (Subscriptions)"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button50
        '
        Me.Button50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button50.ForeColor = System.Drawing.Color.Blue
        Me.Button50.Location = New System.Drawing.Point(780, 241)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(99, 29)
        Me.Button50.TabIndex = 206
        Me.Button50.Text = "Save"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.AllowUserToResizeRows = False
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewComboBoxColumn2, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19})
        Me.DataGridView4.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView4.Location = New System.Drawing.Point(13, 306)
        Me.DataGridView4.MultiSelect = False
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.RowHeadersVisible = False
        Me.DataGridView4.RowTemplate.Height = 24
        Me.DataGridView4.Size = New System.Drawing.Size(751, 230)
        Me.DataGridView4.TabIndex = 205
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Slot"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewComboBoxColumn2
        '
        Me.DataGridViewComboBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewComboBoxColumn2.HeaderText = "Destination Slot"
        Me.DataGridViewComboBoxColumn2.Items.AddRange(New Object() {"CFLink", "RS232", "Slot 1", "Slot 2", "Slot 3", "Slot 4", "Slot 5", "Slot 6", "Slot 7", "Slot 8", "Slot 9", "Slot 10"})
        Me.DataGridViewComboBoxColumn2.Name = "DataGridViewComboBoxColumn2"
        Me.DataGridViewComboBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn16.HeaderText = "CFLink ID"
        Me.DataGridViewTextBoxColumn16.MaxInputLength = 2
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Module"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn18.HeaderText = "TX Command"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 150
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn19.HeaderText = "RX Command"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Status_IR9)
        Me.TabPage10.Controls.Add(Me.Status_IR10)
        Me.TabPage10.Controls.Add(Me.Status_IR11)
        Me.TabPage10.Controls.Add(Me.Status_IR12)
        Me.TabPage10.Controls.Add(Me.Status_IR13)
        Me.TabPage10.Controls.Add(Me.Status_IR14)
        Me.TabPage10.Controls.Add(Me.Status_IR15)
        Me.TabPage10.Controls.Add(Me.Status_IR16)
        Me.TabPage10.Controls.Add(Me.Label122)
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage10.TabIndex = 2
        Me.TabPage10.Text = "IR"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Status_IR9
        '
        Me.Status_IR9.Location = New System.Drawing.Point(7, 258)
        Me.Status_IR9.Name = "Status_IR9"
        Me.Status_IR9.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR9.TabIndex = 134
        '
        'Status_IR10
        '
        Me.Status_IR10.Location = New System.Drawing.Point(7, 232)
        Me.Status_IR10.Name = "Status_IR10"
        Me.Status_IR10.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR10.TabIndex = 133
        '
        'Status_IR11
        '
        Me.Status_IR11.Location = New System.Drawing.Point(7, 206)
        Me.Status_IR11.Name = "Status_IR11"
        Me.Status_IR11.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR11.TabIndex = 132
        '
        'Status_IR12
        '
        Me.Status_IR12.Location = New System.Drawing.Point(7, 179)
        Me.Status_IR12.Name = "Status_IR12"
        Me.Status_IR12.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR12.TabIndex = 131
        '
        'Status_IR13
        '
        Me.Status_IR13.Location = New System.Drawing.Point(7, 153)
        Me.Status_IR13.Name = "Status_IR13"
        Me.Status_IR13.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR13.TabIndex = 130
        '
        'Status_IR14
        '
        Me.Status_IR14.Location = New System.Drawing.Point(7, 127)
        Me.Status_IR14.Name = "Status_IR14"
        Me.Status_IR14.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR14.TabIndex = 129
        '
        'Status_IR15
        '
        Me.Status_IR15.Location = New System.Drawing.Point(7, 101)
        Me.Status_IR15.Name = "Status_IR15"
        Me.Status_IR15.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR15.TabIndex = 128
        '
        'Status_IR16
        '
        Me.Status_IR16.Location = New System.Drawing.Point(7, 74)
        Me.Status_IR16.Name = "Status_IR16"
        Me.Status_IR16.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR16.TabIndex = 127
        '
        'Label122
        '
        Me.Label122.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label122.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label122.Location = New System.Drawing.Point(4, 38)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(65535, 20)
        Me.Label122.TabIndex = 121
        Me.Label122.Text = "IR Port Testing"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Status_COM5)
        Me.TabPage11.Controls.Add(Me.Status_COM6)
        Me.TabPage11.Controls.Add(Me.Status_COM7)
        Me.TabPage11.Controls.Add(Me.Status_COM8)
        Me.TabPage11.Controls.Add(Me.Label123)
        Me.TabPage11.Controls.Add(Me.Button51)
        Me.TabPage11.Controls.Add(Me.DataGridView5)
        Me.TabPage11.Controls.Add(Me.Label124)
        Me.TabPage11.Controls.Add(Me.Button52)
        Me.TabPage11.Location = New System.Drawing.Point(4, 25)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage11.TabIndex = 5
        Me.TabPage11.Text = "COM4"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Status_COM5
        '
        Me.Status_COM5.Location = New System.Drawing.Point(19, 443)
        Me.Status_COM5.Name = "Status_COM5"
        Me.Status_COM5.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM5.TabIndex = 133
        '
        'Status_COM6
        '
        Me.Status_COM6.Location = New System.Drawing.Point(19, 413)
        Me.Status_COM6.Name = "Status_COM6"
        Me.Status_COM6.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM6.TabIndex = 132
        '
        'Status_COM7
        '
        Me.Status_COM7.Location = New System.Drawing.Point(19, 383)
        Me.Status_COM7.Name = "Status_COM7"
        Me.Status_COM7.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM7.TabIndex = 131
        '
        'Status_COM8
        '
        Me.Status_COM8.Location = New System.Drawing.Point(19, 353)
        Me.Status_COM8.Name = "Status_COM8"
        Me.Status_COM8.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM8.TabIndex = 130
        '
        'Label123
        '
        Me.Label123.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label123.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label123.Location = New System.Drawing.Point(6, 315)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(1027, 20)
        Me.Label123.TabIndex = 129
        Me.Label123.Text = "COM Port Testing"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button51
        '
        Me.Button51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button51.ForeColor = System.Drawing.Color.Green
        Me.Button51.Location = New System.Drawing.Point(783, 189)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(99, 29)
        Me.Button51.TabIndex = 128
        Me.Button51.Text = "Refresh"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'DataGridView5
        '
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AllowUserToDeleteRows = False
        Me.DataGridView5.AllowUserToResizeRows = False
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn20, Me.DataGridViewComboBoxColumn3, Me.DataGridViewComboBoxColumn4, Me.DataGridViewTextBoxColumn21, Me.DataGridViewComboBoxColumn5, Me.DataGridViewComboBoxColumn6, Me.DataGridViewComboBoxColumn7})
        Me.DataGridView5.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView5.Location = New System.Drawing.Point(7, 49)
        Me.DataGridView5.MultiSelect = False
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.RowHeadersVisible = False
        Me.DataGridView5.RowTemplate.Height = 24
        Me.DataGridView5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView5.Size = New System.Drawing.Size(726, 213)
        Me.DataGridView5.TabIndex = 127
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn20.HeaderText = "Port"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 80
        '
        'DataGridViewComboBoxColumn3
        '
        Me.DataGridViewComboBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewComboBoxColumn3.HeaderText = "COM Mode"
        Me.DataGridViewComboBoxColumn3.Name = "DataGridViewComboBoxColumn3"
        Me.DataGridViewComboBoxColumn3.Width = 220
        '
        'DataGridViewComboBoxColumn4
        '
        Me.DataGridViewComboBoxColumn4.HeaderText = "Baud Rate"
        Me.DataGridViewComboBoxColumn4.Items.AddRange(New Object() {"100", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000", "256000"})
        Me.DataGridViewComboBoxColumn4.Name = "DataGridViewComboBoxColumn4"
        Me.DataGridViewComboBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "DataBits"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 70
        '
        'DataGridViewComboBoxColumn5
        '
        Me.DataGridViewComboBoxColumn5.HeaderText = "Parity"
        Me.DataGridViewComboBoxColumn5.Items.AddRange(New Object() {"N", "O", "E"})
        Me.DataGridViewComboBoxColumn5.Name = "DataGridViewComboBoxColumn5"
        Me.DataGridViewComboBoxColumn5.Width = 70
        '
        'DataGridViewComboBoxColumn6
        '
        Me.DataGridViewComboBoxColumn6.HeaderText = "Stop Bits"
        Me.DataGridViewComboBoxColumn6.Items.AddRange(New Object() {"1", "2"})
        Me.DataGridViewComboBoxColumn6.Name = "DataGridViewComboBoxColumn6"
        Me.DataGridViewComboBoxColumn6.Width = 70
        '
        'DataGridViewComboBoxColumn7
        '
        Me.DataGridViewComboBoxColumn7.HeaderText = "Flow Control"
        Me.DataGridViewComboBoxColumn7.Items.AddRange(New Object() {"0", "1"})
        Me.DataGridViewComboBoxColumn7.Name = "DataGridViewComboBoxColumn7"
        '
        'Label124
        '
        Me.Label124.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label124.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label124.Location = New System.Drawing.Point(7, 23)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(1026, 20)
        Me.Label124.TabIndex = 126
        Me.Label124.Text = "COM Port Settings"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button52
        '
        Me.Button52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.ForeColor = System.Drawing.Color.Blue
        Me.Button52.Location = New System.Drawing.Point(783, 224)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(99, 29)
        Me.Button52.TabIndex = 125
        Me.Button52.Text = "Save"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.Controls.Add(Me.Label125)
        Me.TabPage12.Controls.Add(Me.Label126)
        Me.TabPage12.Controls.Add(Me.Label127)
        Me.TabPage12.Controls.Add(Me.Label128)
        Me.TabPage12.Controls.Add(Me.Label129)
        Me.TabPage12.Controls.Add(Me.Label130)
        Me.TabPage12.Controls.Add(Me.Label131)
        Me.TabPage12.Controls.Add(Me.Label132)
        Me.TabPage12.Controls.Add(Me.Label133)
        Me.TabPage12.Controls.Add(Me.Label134)
        Me.TabPage12.Controls.Add(Me.Label135)
        Me.TabPage12.Controls.Add(Me.Label136)
        Me.TabPage12.Controls.Add(Me.Label137)
        Me.TabPage12.Controls.Add(Me.Label138)
        Me.TabPage12.Controls.Add(Me.Label139)
        Me.TabPage12.Controls.Add(Me.NumericUpDown1)
        Me.TabPage12.Controls.Add(Me.Button53)
        Me.TabPage12.Controls.Add(Me.Button54)
        Me.TabPage12.Controls.Add(Me.Label140)
        Me.TabPage12.Controls.Add(Me.CheckBox5)
        Me.TabPage12.Controls.Add(Me.CheckBox6)
        Me.TabPage12.Controls.Add(Me.Button55)
        Me.TabPage12.Controls.Add(Me.DataGridView6)
        Me.TabPage12.Controls.Add(Me.Label141)
        Me.TabPage12.Controls.Add(Me.Button56)
        Me.TabPage12.Controls.Add(Me.Status_IO9)
        Me.TabPage12.Controls.Add(Me.Status_IO10)
        Me.TabPage12.Controls.Add(Me.Status_IO11)
        Me.TabPage12.Controls.Add(Me.Status_IO12)
        Me.TabPage12.Controls.Add(Me.Status_IO13)
        Me.TabPage12.Controls.Add(Me.Status_IO14)
        Me.TabPage12.Controls.Add(Me.Status_IO15)
        Me.TabPage12.Controls.Add(Me.Status_IO16)
        Me.TabPage12.Location = New System.Drawing.Point(4, 25)

    End Sub

End Class
