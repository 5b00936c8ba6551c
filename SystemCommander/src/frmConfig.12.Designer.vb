Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart14()
        Me.TabPage23.Controls.Add(Me.MyNumeric5)
        '
        'TabPage23
        '
        Me.TabPage23.Location = New System.Drawing.Point(4, 25)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage23.TabIndex = 4
        Me.TabPage23.Text = "LAN Bridge"
        Me.TabPage23.UseVisualStyleBackColor = True
        '
        'Button111
        '
        Me.Button111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button111.ForeColor = System.Drawing.Color.Red
        Me.Button111.Location = New System.Drawing.Point(647, 282)
        Me.Button111.Name = "Button111"
        Me.Button111.Size = New System.Drawing.Size(99, 29)
        Me.Button111.TabIndex = 196
        Me.Button111.Text = "Reset"
        Me.Button111.UseVisualStyleBackColor = True
        '
        'Button112
        '
        Me.Button112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button112.ForeColor = System.Drawing.Color.Blue
        Me.Button112.Location = New System.Drawing.Point(647, 371)
        Me.Button112.Name = "Button112"
        Me.Button112.Size = New System.Drawing.Size(99, 29)
        Me.Button112.TabIndex = 216
        Me.Button112.Text = "Save"
        Me.Button112.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.ComboBox17)
        Me.GroupBox22.Controls.Add(Me.Label190)
        Me.GroupBox22.Controls.Add(Me.Label191)
        Me.GroupBox22.Controls.Add(Me.Panel7)
        Me.GroupBox22.Controls.Add(Me.Label192)
        Me.GroupBox22.Controls.Add(Me.Label193)
        Me.GroupBox22.Controls.Add(Me.Label194)
        Me.GroupBox22.Controls.Add(Me.Label195)
        Me.GroupBox22.Controls.Add(Me.Label196)
        Me.GroupBox22.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox22.Location = New System.Drawing.Point(318, 206)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(231, 198)
        Me.GroupBox22.TabIndex = 225
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "RS-232"
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Items.AddRange(New Object() {"OFF", "PGM", "232"})
        Me.ComboBox17.Location = New System.Drawing.Point(106, 28)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox17.TabIndex = 12
        '
        'Label190
        '
        Me.Label190.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label190.AutoSize = True
        Me.Label190.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label190.Location = New System.Drawing.Point(98, 54)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(0, 15)
        Me.Label190.TabIndex = 195
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label191.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label191.Location = New System.Drawing.Point(25, 29)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(70, 15)
        Me.Label191.TabIndex = 173
        Me.Label191.Text = "COM Mode"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.TextBox30)
        Me.Panel7.Controls.Add(Me.ComboBox18)
        Me.Panel7.Controls.Add(Me.ComboBox19)
        Me.Panel7.Controls.Add(Me.ComboBox20)
        Me.Panel7.Controls.Add(Me.ComboBox21)
        Me.Panel7.Location = New System.Drawing.Point(104, 54)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(99, 136)
        Me.Panel7.TabIndex = 222
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(2, 30)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(92, 20)
        Me.TextBox30.TabIndex = 14
        Me.TextBox30.Text = "8"
        '
        'ComboBox18
        '
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Items.AddRange(New Object() {"N", "O", "E"})
        Me.ComboBox18.Location = New System.Drawing.Point(2, 55)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox18.TabIndex = 15
        '
        'ComboBox19
        '
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Items.AddRange(New Object() {"0", "1"})
        Me.ComboBox19.Location = New System.Drawing.Point(2, 110)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox19.TabIndex = 17
        '
        'ComboBox20
        '
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Items.AddRange(New Object() {"100", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000", "256000"})
        Me.ComboBox20.Location = New System.Drawing.Point(2, 3)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox20.TabIndex = 13
        '
        'ComboBox21
        '
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Items.AddRange(New Object() {"1", "2"})
        Me.ComboBox21.Location = New System.Drawing.Point(2, 82)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox21.TabIndex = 16
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label192.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label192.Location = New System.Drawing.Point(30, 57)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(65, 15)
        Me.Label192.TabIndex = 187
        Me.Label192.Text = "Baud Rate"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label193.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label193.Location = New System.Drawing.Point(16, 166)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(75, 15)
        Me.Label193.TabIndex = 188
        Me.Label193.Text = "Flow Control"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label194.Location = New System.Drawing.Point(39, 136)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(55, 15)
        Me.Label194.TabIndex = 186
        Me.Label194.Text = "Stop Bits"
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label195.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label195.Location = New System.Drawing.Point(37, 83)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(56, 15)
        Me.Label195.TabIndex = 183
        Me.Label195.Text = "Data Bits"
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label196.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label196.Location = New System.Drawing.Point(54, 110)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(37, 15)
        Me.Label196.TabIndex = 185
        Me.Label196.Text = "Parity"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button113
        '
        Me.Button113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button113.ForeColor = System.Drawing.Color.Green
        Me.Button113.Location = New System.Drawing.Point(647, 327)
        Me.Button113.Name = "Button113"
        Me.Button113.Size = New System.Drawing.Size(99, 29)
        Me.Button113.TabIndex = 199
        Me.Button113.Text = "Refresh"
        Me.Button113.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Panel8)
        Me.GroupBox23.Controls.Add(Me.Label197)
        Me.GroupBox23.Controls.Add(Me.Label198)
        Me.GroupBox23.Controls.Add(Me.Label199)
        Me.GroupBox23.Controls.Add(Me.CheckBox7)
        Me.GroupBox23.Controls.Add(Me.Label200)
        Me.GroupBox23.Controls.Add(Me.Label201)
        Me.GroupBox23.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox23.Location = New System.Drawing.Point(12, 206)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(256, 198)
        Me.GroupBox23.TabIndex = 224
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Local Area Network (LAN)"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.TextBox31)
        Me.Panel8.Controls.Add(Me.TextBox32)
        Me.Panel8.Controls.Add(Me.TextBox33)
        Me.Panel8.Controls.Add(Me.TextBox34)
        Me.Panel8.Location = New System.Drawing.Point(105, 54)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(113, 118)
        Me.Panel8.TabIndex = 212
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(2, 9)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(107, 20)
        Me.TextBox31.TabIndex = 7
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(2, 35)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(107, 20)
        Me.TextBox32.TabIndex = 8
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(2, 61)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(107, 20)
        Me.TextBox33.TabIndex = 9
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(2, 87)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(107, 20)
        Me.TextBox34.TabIndex = 10
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label197.Location = New System.Drawing.Point(52, 33)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(41, 15)
        Me.Label197.TabIndex = 167
        Me.Label197.Text = "DHCP"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label198.Location = New System.Drawing.Point(23, 145)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(71, 15)
        Me.Label198.TabIndex = 211
        Me.Label198.Text = "DNS Server"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label199.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label199.Location = New System.Drawing.Point(30, 66)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(65, 15)
        Me.Label199.TabIndex = 165
        Me.Label199.Text = "IP Address"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox7.Location = New System.Drawing.Point(106, 34)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 6
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label200.Location = New System.Drawing.Point(40, 118)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(54, 15)
        Me.Label200.TabIndex = 170
        Me.Label200.Text = "Gateway"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label201.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label201.Location = New System.Drawing.Point(16, 92)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(79, 15)
        Me.Label201.TabIndex = 168
        Me.Label201.Text = "Subnet Mask"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button114
        '
        Me.Button114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button114.ForeColor = System.Drawing.Color.Blue
        Me.Button114.Location = New System.Drawing.Point(156, 26)
        Me.Button114.Name = "Button114"
        Me.Button114.Size = New System.Drawing.Size(76, 23)
        Me.Button114.TabIndex = 207
        Me.Button114.Text = "Set ID"
        Me.Button114.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox8.Location = New System.Drawing.Point(66, 112)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 11
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(86, 80)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.ReadOnly = True
        Me.TextBox35.Size = New System.Drawing.Size(166, 20)
        Me.TextBox35.TabIndex = 2
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox24.Controls.Add(Me.Label202)
        Me.GroupBox24.Controls.Add(Me.Label203)
        Me.GroupBox24.Controls.Add(Me.Label204)
        Me.GroupBox24.Controls.Add(Me.CheckBox9)
        Me.GroupBox24.Controls.Add(Me.CheckBox10)
        Me.GroupBox24.Controls.Add(Me.ComboBox22)
        Me.GroupBox24.Controls.Add(Me.ComboBox23)
        Me.GroupBox24.Controls.Add(Me.Label205)
        Me.GroupBox24.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox24.Location = New System.Drawing.Point(318, 16)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(342, 147)
        Me.GroupBox24.TabIndex = 223
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Real Time Clock"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DateTimePicker2.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(101, 33)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(164, 20)
        Me.DateTimePicker2.TabIndex = 1
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label202.Location = New System.Drawing.Point(13, 33)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(64, 15)
        Me.Label202.TabIndex = 204
        Me.Label202.Text = "Date/Time"
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label203.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label203.Location = New System.Drawing.Point(13, 59)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(66, 15)
        Me.Label203.TabIndex = 205
        Me.Label203.Text = "Time Zone"
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label204.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label204.Location = New System.Drawing.Point(14, 87)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(60, 15)
        Me.Label204.TabIndex = 217
        Me.Label204.Text = "Sync NTP"
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckBox9
        '
        Me.CheckBox9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox9.Location = New System.Drawing.Point(103, 91)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 3
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox10.Location = New System.Drawing.Point(16, 118)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 5
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'ComboBox22
        '
        Me.ComboBox22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Items.AddRange(New Object() {"pool.ntp.org", "europe.pool.ntp.org", "asia.pool.ntp.org", "oceania.pool.ntp.org", "north-america.pool.ntp.org", "south-america.pool.ntp.org", "africa.pool.ntp.org"})
        Me.ComboBox22.Location = New System.Drawing.Point(119, 86)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(198, 21)
        Me.ComboBox22.TabIndex = 4
        '
        'ComboBox23
        '
        Me.ComboBox23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Items.AddRange(New Object() {"PGM", "232"})
        Me.ComboBox23.Location = New System.Drawing.Point(101, 59)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(164, 21)
        Me.ComboBox23.TabIndex = 2
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label205.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label205.Location = New System.Drawing.Point(32, 117)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(159, 15)
        Me.Label205.TabIndex = 221
        Me.Label205.Text = "Sync to PC Time when Save"
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(86, 54)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(70, 20)
        Me.TextBox36.TabIndex = 1
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label206.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label206.Location = New System.Drawing.Point(87, 109)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(129, 15)
        Me.Label206.TabIndex = 189
        Me.Label206.Text = "UDP 10207 Broadcast"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label207.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label207.Location = New System.Drawing.Point(44, 83)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(33, 15)
        Me.Label207.TabIndex = 180
        Me.Label207.Text = "MAC"
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label208.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label208.Location = New System.Drawing.Point(50, 56)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(27, 15)
        Me.Label208.TabIndex = 208
        Me.Label208.Text = "S/N"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label209.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label209.Location = New System.Drawing.Point(19, 28)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(60, 15)
        Me.Label209.TabIndex = 179
        Me.Label209.Text = "CFLink ID"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label210.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label210.Location = New System.Drawing.Point(160, 56)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(28, 15)
        Me.Label210.TabIndex = 219
        Me.Label210.Text = "F/W"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(195, 53)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(57, 20)
        Me.TextBox37.TabIndex = 218
        '
        'MyNumeric5
        '
        Me.MyNumeric5.Hexadecimal = True
        Me.MyNumeric5.Location = New System.Drawing.Point(86, 26)
        Me.MyNumeric5.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.MyNumeric5.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.MyNumeric5.Name = "MyNumeric5"
        Me.MyNumeric5.Size = New System.Drawing.Size(64, 20)
        Me.MyNumeric5.TabIndex = 1
        Me.MyNumeric5.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'TabPage24
        '
        Me.TabPage24.Controls.Add(Me.Button115)
        Me.TabPage24.Controls.Add(Me.Button116)
        Me.TabPage24.Controls.Add(Me.DataGridView11)
        Me.TabPage24.Controls.Add(Me.Button117)
        Me.TabPage24.Controls.Add(Me.Label211)
        Me.TabPage24.Controls.Add(Me.Button118)
        Me.TabPage24.Controls.Add(Me.DataGridView12)
        Me.TabPage24.Location = New System.Drawing.Point(4, 25)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage24.TabIndex = 10
        Me.TabPage24.Text = "Slots"
        Me.TabPage24.UseVisualStyleBackColor = True
        '
        'Button115
        '
        Me.Button115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button115.ForeColor = System.Drawing.Color.Green
        Me.Button115.Location = New System.Drawing.Point(780, 453)
        Me.Button115.Name = "Button115"
        Me.Button115.Size = New System.Drawing.Size(99, 29)
        Me.Button115.TabIndex = 209
        Me.Button115.Text = "Refresh"
        Me.Button115.UseVisualStyleBackColor = True
        '
        'Button116
        '
        Me.Button116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button116.ForeColor = System.Drawing.Color.Green
        Me.Button116.Location = New System.Drawing.Point(780, 197)
        Me.Button116.Name = "Button116"
        Me.Button116.Size = New System.Drawing.Size(99, 29)
        Me.Button116.TabIndex = 208
        Me.Button116.Text = "Refresh"
        Me.Button116.UseVisualStyleBackColor = True
        '
        'DataGridView11
        '
        Me.DataGridView11.AllowUserToAddRows = False
        Me.DataGridView11.AllowUserToDeleteRows = False
        Me.DataGridView11.AllowUserToResizeRows = False
        Me.DataGridView11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView11.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn40, Me.DataGridViewComboBoxColumn11, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewCheckBoxColumn4})
        Me.DataGridView11.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView11.Location = New System.Drawing.Point(13, 28)
        Me.DataGridView11.MultiSelect = False
        Me.DataGridView11.Name = "DataGridView11"
        Me.DataGridView11.RowHeadersVisible = False
        Me.DataGridView11.RowTemplate.Height = 24
        Me.DataGridView11.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView11.Size = New System.Drawing.Size(751, 248)
        Me.DataGridView11.TabIndex = 204
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn40.HeaderText = "Slot"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewComboBoxColumn11
        '
        Me.DataGridViewComboBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewComboBoxColumn11.HeaderText = "Mode"
        Me.DataGridViewComboBoxColumn11.Name = "DataGridViewComboBoxColumn11"
        Me.DataGridViewComboBoxColumn11.Width = 150
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn41.HeaderText = "IP Address"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn42.HeaderText = "Port"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn43.HeaderText = "Timeout (ms)"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn43.Width = 80
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn44.HeaderText = "Max Conn."
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn44.Width = 90
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.HeaderText = "Echo"
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn4.Width = 60
        '
        'Button117
        '
        Me.Button117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button117.ForeColor = System.Drawing.Color.Blue
        Me.Button117.Location = New System.Drawing.Point(780, 494)
        Me.Button117.Name = "Button117"
        Me.Button117.Size = New System.Drawing.Size(99, 29)
        Me.Button117.TabIndex = 207
        Me.Button117.Text = "Save"
        Me.Button117.UseVisualStyleBackColor = True
        '
        'Label211
        '
        Me.Label211.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label211.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label211.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label211.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label211.Location = New System.Drawing.Point(13, 283)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(941, 20)
        Me.Label211.TabIndex = 203
        Me.Label211.Text = "Slot Bridging (Subscriptions)"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button118
        '
        Me.Button118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button118.ForeColor = System.Drawing.Color.Blue
        Me.Button118.Location = New System.Drawing.Point(780, 241)
        Me.Button118.Name = "Button118"
        Me.Button118.Size = New System.Drawing.Size(99, 29)
        Me.Button118.TabIndex = 206
        Me.Button118.Text = "Save"
        Me.Button118.UseVisualStyleBackColor = True
        '
        'DataGridView12
        '
        Me.DataGridView12.AllowUserToAddRows = False
        Me.DataGridView12.AllowUserToDeleteRows = False
        Me.DataGridView12.AllowUserToResizeRows = False
        Me.DataGridView12.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView12.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn45, Me.DataGridViewComboBoxColumn12, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49})
        Me.DataGridView12.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView12.Location = New System.Drawing.Point(13, 306)
        Me.DataGridView12.MultiSelect = False
        Me.DataGridView12.Name = "DataGridView12"
        Me.DataGridView12.RowHeadersVisible = False
        Me.DataGridView12.RowTemplate.Height = 24
        Me.DataGridView12.Size = New System.Drawing.Size(751, 230)
        Me.DataGridView12.TabIndex = 205
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "Slot"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewComboBoxColumn12
        '
        Me.DataGridViewComboBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewComboBoxColumn12.HeaderText = "Destination Slot"
        Me.DataGridViewComboBoxColumn12.Items.AddRange(New Object() {"CFLink", "RS232", "Slot 1", "Slot 2", "Slot 3", "Slot 4", "Slot 5", "Slot 6", "Slot 7", "Slot 8", "Slot 9", "Slot 10"})
        Me.DataGridViewComboBoxColumn12.Name = "DataGridViewComboBoxColumn12"
        Me.DataGridViewComboBoxColumn12.Width = 150
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn46.HeaderText = "CFLink ID"
        Me.DataGridViewTextBoxColumn46.MaxInputLength = 2
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "Module"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn48.HeaderText = "TX Command"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn48.Width = 150
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn49.HeaderText = "RX Command"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabPage25
        '
        Me.TabPage25.Controls.Add(Me.Status_IR19)
        Me.TabPage25.Controls.Add(Me.Status_IR20)
        Me.TabPage25.Controls.Add(Me.Status_IR21)
        Me.TabPage25.Controls.Add(Me.Status_IR22)
        Me.TabPage25.Controls.Add(Me.Status_IR23)
        Me.TabPage25.Controls.Add(Me.Status_IR24)
        Me.TabPage25.Controls.Add(Me.Status_IR25)
        Me.TabPage25.Controls.Add(Me.Status_IR26)
        Me.TabPage25.Controls.Add(Me.Label212)
        Me.TabPage25.Location = New System.Drawing.Point(4, 25)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage25.TabIndex = 2
        Me.TabPage25.Text = "IR"
        Me.TabPage25.UseVisualStyleBackColor = True
        '
        'Status_IR19
        '
        Me.Status_IR19.Location = New System.Drawing.Point(7, 258)
        Me.Status_IR19.Name = "Status_IR19"
        Me.Status_IR19.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR19.TabIndex = 134
        '
        'Status_IR20
        '
        Me.Status_IR20.Location = New System.Drawing.Point(7, 232)
        Me.Status_IR20.Name = "Status_IR20"
        Me.Status_IR20.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR20.TabIndex = 133
        '
        'Status_IR21
        '
        Me.Status_IR21.Location = New System.Drawing.Point(7, 206)
        Me.Status_IR21.Name = "Status_IR21"
        Me.Status_IR21.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR21.TabIndex = 132
        '
        'Status_IR22
        '
        Me.Status_IR22.Location = New System.Drawing.Point(7, 179)
        Me.Status_IR22.Name = "Status_IR22"
        Me.Status_IR22.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR22.TabIndex = 131
        '
        'Status_IR23
        '
        Me.Status_IR23.Location = New System.Drawing.Point(7, 153)
        Me.Status_IR23.Name = "Status_IR23"
        Me.Status_IR23.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR23.TabIndex = 130
        '
        'Status_IR24
        '
        Me.Status_IR24.Location = New System.Drawing.Point(7, 127)
        Me.Status_IR24.Name = "Status_IR24"
        Me.Status_IR24.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR24.TabIndex = 129
        '
        'Status_IR25
        '
        Me.Status_IR25.Location = New System.Drawing.Point(7, 101)
        Me.Status_IR25.Name = "Status_IR25"
        Me.Status_IR25.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR25.TabIndex = 128
        '
        'Status_IR26
        '
        Me.Status_IR26.Location = New System.Drawing.Point(7, 74)
        Me.Status_IR26.Name = "Status_IR26"
        Me.Status_IR26.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR26.TabIndex = 127
        '
        'Label212
        '
        Me.Label212.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label212.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label212.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label212.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label212.Location = New System.Drawing.Point(4, 38)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(65535, 20)
        Me.Label212.TabIndex = 121
        Me.Label212.Text = "IR Port Testing"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage26
        '
        Me.TabPage26.Controls.Add(Me.Status_COM9)
        Me.TabPage26.Controls.Add(Me.Status_COM10)
        Me.TabPage26.Controls.Add(Me.Status_COM11)
        Me.TabPage26.Controls.Add(Me.Status_COM12)
        Me.TabPage26.Controls.Add(Me.Label213)
        Me.TabPage26.Controls.Add(Me.Button119)
        Me.TabPage26.Controls.Add(Me.DataGridView13)
        Me.TabPage26.Controls.Add(Me.Label214)
        Me.TabPage26.Controls.Add(Me.Button120)
        Me.TabPage26.Location = New System.Drawing.Point(4, 25)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage26.TabIndex = 5
        Me.TabPage26.Text = "COM4"
        Me.TabPage26.UseVisualStyleBackColor = True
        '
        'Status_COM9
        '
        Me.Status_COM9.Location = New System.Drawing.Point(19, 443)
        Me.Status_COM9.Name = "Status_COM9"
        Me.Status_COM9.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM9.TabIndex = 133
        '
        'Status_COM10
        '
        Me.Status_COM10.Location = New System.Drawing.Point(19, 413)
        Me.Status_COM10.Name = "Status_COM10"
        Me.Status_COM10.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM10.TabIndex = 132
        '
        'Status_COM11
        '
        Me.Status_COM11.Location = New System.Drawing.Point(19, 383)
        Me.Status_COM11.Name = "Status_COM11"
        Me.Status_COM11.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM11.TabIndex = 131
        '
        'Status_COM12
        '
        Me.Status_COM12.Location = New System.Drawing.Point(19, 353)
        Me.Status_COM12.Name = "Status_COM12"
        Me.Status_COM12.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM12.TabIndex = 130
        '
        'Label213
        '
        Me.Label213.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label213.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label213.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label213.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label213.Location = New System.Drawing.Point(6, 315)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(1027, 20)
        Me.Label213.TabIndex = 129
        Me.Label213.Text = "COM Port Testing"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button119
        '
        Me.Button119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button119.ForeColor = System.Drawing.Color.Green
        Me.Button119.Location = New System.Drawing.Point(783, 189)
        Me.Button119.Name = "Button119"
        Me.Button119.Size = New System.Drawing.Size(99, 29)
        Me.Button119.TabIndex = 128
        Me.Button119.Text = "Refresh"
        Me.Button119.UseVisualStyleBackColor = True
        '
        'DataGridView13
        '
        Me.DataGridView13.AllowUserToAddRows = False
        Me.DataGridView13.AllowUserToDeleteRows = False
        Me.DataGridView13.AllowUserToResizeRows = False
        Me.DataGridView13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView13.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn50, Me.DataGridViewComboBoxColumn13, Me.DataGridViewComboBoxColumn14, Me.DataGridViewTextBoxColumn51, Me.DataGridViewComboBoxColumn15, Me.DataGridViewComboBoxColumn16, Me.DataGridViewComboBoxColumn17})
        Me.DataGridView13.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView13.Location = New System.Drawing.Point(7, 49)
        Me.DataGridView13.MultiSelect = False
        Me.DataGridView13.Name = "DataGridView13"
        Me.DataGridView13.RowHeadersVisible = False
        Me.DataGridView13.RowTemplate.Height = 24
        Me.DataGridView13.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView13.Size = New System.Drawing.Size(726, 213)
        Me.DataGridView13.TabIndex = 127
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn50.HeaderText = "Port"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        Me.DataGridViewTextBoxColumn50.Width = 80
        '
        'DataGridViewComboBoxColumn13
        '
        Me.DataGridViewComboBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewComboBoxColumn13.HeaderText = "COM Mode"
        Me.DataGridViewComboBoxColumn13.Name = "DataGridViewComboBoxColumn13"
        Me.DataGridViewComboBoxColumn13.Width = 220
        '
        'DataGridViewComboBoxColumn14
        '
        Me.DataGridViewComboBoxColumn14.HeaderText = "Baud Rate"
        Me.DataGridViewComboBoxColumn14.Items.AddRange(New Object() {"100", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000", "256000"})
        Me.DataGridViewComboBoxColumn14.Name = "DataGridViewComboBoxColumn14"
        Me.DataGridViewComboBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn51
        '
        Me.DataGridViewTextBoxColumn51.HeaderText = "DataBits"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.ReadOnly = True
        Me.DataGridViewTextBoxColumn51.Width = 70
        '
        'DataGridViewComboBoxColumn15
        '
        Me.DataGridViewComboBoxColumn15.HeaderText = "Parity"
        Me.DataGridViewComboBoxColumn15.Items.AddRange(New Object() {"N", "O", "E"})
        Me.DataGridViewComboBoxColumn15.Name = "DataGridViewComboBoxColumn15"
        Me.DataGridViewComboBoxColumn15.Width = 70
        '
        'DataGridViewComboBoxColumn16
        '
        Me.DataGridViewComboBoxColumn16.HeaderText = "Stop Bits"
        Me.DataGridViewComboBoxColumn16.Items.AddRange(New Object() {"1", "2"})
        Me.DataGridViewComboBoxColumn16.Name = "DataGridViewComboBoxColumn16"
        Me.DataGridViewComboBoxColumn16.Width = 70
        '
        'DataGridViewComboBoxColumn17
        '
        Me.DataGridViewComboBoxColumn17.HeaderText = "Flow Control"
        Me.DataGridViewComboBoxColumn17.Items.AddRange(New Object() {"0", "1"})
        Me.DataGridViewComboBoxColumn17.Name = "DataGridViewComboBoxColumn17"
        '
        'Label214
        '
        Me.Label214.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label214.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label214.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label214.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label214.Location = New System.Drawing.Point(7, 23)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(1026, 20)
        Me.Label214.TabIndex = 126
        Me.Label214.Text = "COM Port Settings"
        Me.Label214.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button120
        '
        Me.Button120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button120.ForeColor = System.Drawing.Color.Blue
        Me.Button120.Location = New System.Drawing.Point(783, 224)
        Me.Button120.Name = "Button120"
    End Sub

End Class
