Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'Label36
        '
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(216, 20)
        Me.Label36.TabIndex = 163
        Me.Label36.Text = "Port Testing"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIOReportInterval
        '
        Me.txtIOReportInterval.DecimalPlaces = 1
        Me.txtIOReportInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIOReportInterval.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtIOReportInterval.Location = New System.Drawing.Point(355, 51)
        Me.txtIOReportInterval.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.txtIOReportInterval.Name = "txtIOReportInterval"
        Me.txtIOReportInterval.Size = New System.Drawing.Size(72, 20)
        Me.txtIOReportInterval.TabIndex = 162
        '
        'btnRefreshIO
        '
        Me.btnRefreshIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshIO.ForeColor = System.Drawing.Color.Green
        Me.btnRefreshIO.Location = New System.Drawing.Point(637, 8)
        Me.btnRefreshIO.Name = "btnRefreshIO"
        Me.btnRefreshIO.Size = New System.Drawing.Size(99, 29)
        Me.btnRefreshIO.TabIndex = 161
        Me.btnRefreshIO.Text = "Refresh"
        Me.btnRefreshIO.UseVisualStyleBackColor = True
        '
        'btnSaveIO
        '
        Me.btnSaveIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveIO.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveIO.Location = New System.Drawing.Point(637, 44)
        Me.btnSaveIO.Name = "btnSaveIO"
        Me.btnSaveIO.Size = New System.Drawing.Size(99, 29)
        Me.btnSaveIO.TabIndex = 160
        Me.btnSaveIO.Text = "Save"
        Me.btnSaveIO.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(236, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(113, 16)
        Me.Label14.TabIndex = 159
        Me.Label14.Text = "Report Interval (s)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkIOReportOnChange
        '
        Me.chkIOReportOnChange.AutoSize = True
        Me.chkIOReportOnChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIOReportOnChange.ForeColor = System.Drawing.Color.Black
        Me.chkIOReportOnChange.Location = New System.Drawing.Point(13, 50)
        Me.chkIOReportOnChange.Name = "chkIOReportOnChange"
        Me.chkIOReportOnChange.Size = New System.Drawing.Size(138, 20)
        Me.chkIOReportOnChange.TabIndex = 158
        Me.chkIOReportOnChange.Text = "Report On Change"
        Me.chkIOReportOnChange.UseVisualStyleBackColor = True
        '
        'chkIOEnabled
        '
        Me.chkIOEnabled.AutoSize = True
        Me.chkIOEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIOEnabled.ForeColor = System.Drawing.Color.Black
        Me.chkIOEnabled.Location = New System.Drawing.Point(12, 16)
        Me.chkIOEnabled.Name = "chkIOEnabled"
        Me.chkIOEnabled.Size = New System.Drawing.Size(85, 20)
        Me.chkIOEnabled.TabIndex = 157
        Me.chkIOEnabled.Text = "Enabled"
        Me.chkIOEnabled.UseVisualStyleBackColor = True
        '
        'btnRefreshIOPorts
        '
        Me.btnRefreshIOPorts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshIOPorts.ForeColor = System.Drawing.Color.Green
        Me.btnRefreshIOPorts.Location = New System.Drawing.Point(637, 225)
        Me.btnRefreshIOPorts.Name = "btnRefreshIOPorts"
        Me.btnRefreshIOPorts.Size = New System.Drawing.Size(99, 29)
        Me.btnRefreshIOPorts.TabIndex = 155
        Me.btnRefreshIOPorts.Text = "Refresh"
        Me.btnRefreshIOPorts.UseVisualStyleBackColor = True
        '
        'dgvModuleIO
        '
        Me.dgvModuleIO.AllowUserToAddRows = False
        Me.dgvModuleIO.AllowUserToDeleteRows = False
        Me.dgvModuleIO.AllowUserToResizeRows = False
        Me.dgvModuleIO.BackgroundColor = System.Drawing.Color.DarkGray
        Me.dgvModuleIO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvModuleIO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIOPort, Me.colIOMode, Me.colIOMinChange, Me.colIOPOS})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvModuleIO.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgvModuleIO.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvModuleIO.Enabled = False
        Me.dgvModuleIO.Location = New System.Drawing.Point(13, 111)
        Me.dgvModuleIO.MultiSelect = False
        Me.dgvModuleIO.Name = "dgvModuleIO"
        Me.dgvModuleIO.RowHeadersVisible = False
        Me.dgvModuleIO.RowTemplate.Height = 24
        Me.dgvModuleIO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvModuleIO.Size = New System.Drawing.Size(564, 199)
        Me.dgvModuleIO.TabIndex = 154
        '
        'colIOPort
        '
        Me.colIOPort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colIOPort.HeaderText = "Port"
        Me.colIOPort.Name = "colIOPort"
        Me.colIOPort.ReadOnly = True
        Me.colIOPort.Width = 80
        '
        'colIOMode
        '
        Me.colIOMode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colIOMode.HeaderText = "I/O Mode"
        Me.colIOMode.Name = "colIOMode"
        Me.colIOMode.Width = 200
        '
        'colIOMinChange
        '
        DataGridViewCellStyle17.NullValue = Nothing
        Me.colIOMinChange.DefaultCellStyle = DataGridViewCellStyle17
        Me.colIOMinChange.HeaderText = "Min. Change"
        Me.colIOMinChange.Name = "colIOMinChange"
        Me.colIOMinChange.Width = 120
        '
        'colIOPOS
        '
        Me.colIOPOS.HeaderText = "Power-On State"
        Me.colIOPOS.Name = "colIOPOS"
        Me.colIOPOS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colIOPOS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colIOPOS.Width = 120
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(13, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(216, 20)
        Me.Label13.TabIndex = 153
        Me.Label13.Text = "I/O Port Settings"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveIOPorts
        '
        Me.btnSaveIOPorts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveIOPorts.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveIOPorts.Location = New System.Drawing.Point(637, 260)
        Me.btnSaveIOPorts.Name = "btnSaveIOPorts"
        Me.btnSaveIOPorts.Size = New System.Drawing.Size(99, 29)
        Me.btnSaveIOPorts.TabIndex = 152
        Me.btnSaveIOPorts.Text = "Save"
        Me.btnSaveIOPorts.UseVisualStyleBackColor = True
        '
        'Status_IO8
        '
        Me.Status_IO8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO8.Location = New System.Drawing.Point(534, 350)
        Me.Status_IO8.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO8.Name = "Status_IO8"
        Me.Status_IO8.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO8.TabIndex = 171
        '
        'Status_IO7
        '
        Me.Status_IO7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO7.Location = New System.Drawing.Point(460, 350)
        Me.Status_IO7.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO7.Name = "Status_IO7"
        Me.Status_IO7.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO7.TabIndex = 170
        '
        'Status_IO6
        '
        Me.Status_IO6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO6.Location = New System.Drawing.Point(387, 350)
        Me.Status_IO6.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO6.Name = "Status_IO6"
        Me.Status_IO6.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO6.TabIndex = 169
        '
        'Status_IO5
        '
        Me.Status_IO5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO5.Location = New System.Drawing.Point(313, 350)
        Me.Status_IO5.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO5.Name = "Status_IO5"
        Me.Status_IO5.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO5.TabIndex = 168
        '
        'Status_IO4
        '
        Me.Status_IO4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO4.Location = New System.Drawing.Point(239, 350)
        Me.Status_IO4.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO4.Name = "Status_IO4"
        Me.Status_IO4.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO4.TabIndex = 167
        '
        'Status_IO3
        '
        Me.Status_IO3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO3.Location = New System.Drawing.Point(165, 350)
        Me.Status_IO3.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO3.Name = "Status_IO3"
        Me.Status_IO3.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO3.TabIndex = 166
        '
        'Status_IO2
        '
        Me.Status_IO2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO2.Location = New System.Drawing.Point(91, 350)
        Me.Status_IO2.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO2.Name = "Status_IO2"
        Me.Status_IO2.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO2.TabIndex = 165
        '
        'Status_IO1
        '
        Me.Status_IO1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_IO1.Location = New System.Drawing.Point(17, 350)
        Me.Status_IO1.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_IO1.Name = "Status_IO1"
        Me.Status_IO1.Size = New System.Drawing.Size(66, 192)
        Me.Status_IO1.TabIndex = 164
        '
        'tabRelay
        '
        Me.tabRelay.AutoScroll = True
        Me.tabRelay.Controls.Add(Me.pnlPulseLength)
        Me.tabRelay.Controls.Add(Me.Label26)
        Me.tabRelay.Controls.Add(Me.Label15)
        Me.tabRelay.Controls.Add(Me.btnRefreshRelays)
        Me.tabRelay.Controls.Add(Me.btnSaveRelay)
        Me.tabRelay.Controls.Add(Me.dgvModuleRelay)
        Me.tabRelay.Controls.Add(Me.Status_Relay8)
        Me.tabRelay.Controls.Add(Me.Status_Relay7)
        Me.tabRelay.Controls.Add(Me.Status_Relay6)
        Me.tabRelay.Controls.Add(Me.Status_Relay5)
        Me.tabRelay.Controls.Add(Me.Status_Relay4)
        Me.tabRelay.Controls.Add(Me.Status_Relay3)
        Me.tabRelay.Controls.Add(Me.Status_Relay2)
        Me.tabRelay.Controls.Add(Me.Status_Relay1)
        Me.tabRelay.Location = New System.Drawing.Point(4, 25)
        Me.tabRelay.Name = "tabRelay"
        Me.tabRelay.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelay.Size = New System.Drawing.Size(1069, 534)
        Me.tabRelay.TabIndex = 1
        Me.tabRelay.Text = "Relay"
        Me.tabRelay.UseVisualStyleBackColor = True
        '
        'pnlPulseLength
        '
        Me.pnlPulseLength.AutoSize = True
        Me.pnlPulseLength.Controls.Add(Me.txtPulseLength)
        Me.pnlPulseLength.Controls.Add(Me.Label31)
        Me.pnlPulseLength.Location = New System.Drawing.Point(615, 469)
        Me.pnlPulseLength.Name = "pnlPulseLength"
        Me.pnlPulseLength.Size = New System.Drawing.Size(234, 37)
        Me.pnlPulseLength.TabIndex = 151
        '
        'txtPulseLength
        '
        Me.txtPulseLength.DecimalPlaces = 1
        Me.txtPulseLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPulseLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtPulseLength.Location = New System.Drawing.Point(162, 5)
        Me.txtPulseLength.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.txtPulseLength.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtPulseLength.Name = "txtPulseLength"
        Me.txtPulseLength.Size = New System.Drawing.Size(69, 20)
        Me.txtPulseLength.TabIndex = 134
        Me.txtPulseLength.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(85, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(60, 16)
        Me.Label31.TabIndex = 133
        Me.Label31.Text = "Pulse (s)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label26
        '
        Me.Label26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(6, 277)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(873, 20)
        Me.Label26.TabIndex = 143
        Me.Label26.Text = "Port Testing"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(873, 20)
        Me.Label15.TabIndex = 138
        Me.Label15.Text = "Relay Port Settings"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefreshRelays
        '
        Me.btnRefreshRelays.BackColor = System.Drawing.SystemColors.Control
        Me.btnRefreshRelays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshRelays.ForeColor = System.Drawing.Color.Green
        Me.btnRefreshRelays.Location = New System.Drawing.Point(263, 189)
        Me.btnRefreshRelays.Name = "btnRefreshRelays"
        Me.btnRefreshRelays.Size = New System.Drawing.Size(99, 29)
        Me.btnRefreshRelays.TabIndex = 140
        Me.btnRefreshRelays.Text = "Refresh"
        Me.btnRefreshRelays.UseVisualStyleBackColor = False
        '
        'btnSaveRelay
        '
        Me.btnSaveRelay.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveRelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveRelay.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveRelay.Location = New System.Drawing.Point(263, 224)
        Me.btnSaveRelay.Name = "btnSaveRelay"
        Me.btnSaveRelay.Size = New System.Drawing.Size(99, 29)
        Me.btnSaveRelay.TabIndex = 137
        Me.btnSaveRelay.Text = "Save"
        Me.btnSaveRelay.UseVisualStyleBackColor = False
        '
        'dgvModuleRelay
        '
        Me.dgvModuleRelay.AllowUserToAddRows = False
        Me.dgvModuleRelay.AllowUserToDeleteRows = False
        Me.dgvModuleRelay.AllowUserToResizeRows = False
        Me.dgvModuleRelay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvModuleRelay.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRelayPort, Me.colRelayPOS})
        Me.dgvModuleRelay.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvModuleRelay.Location = New System.Drawing.Point(6, 43)
        Me.dgvModuleRelay.MultiSelect = False
        Me.dgvModuleRelay.Name = "dgvModuleRelay"
        Me.dgvModuleRelay.RowHeadersVisible = False
        Me.dgvModuleRelay.RowTemplate.Height = 24
        Me.dgvModuleRelay.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvModuleRelay.Size = New System.Drawing.Size(251, 210)
        Me.dgvModuleRelay.TabIndex = 139
        '
        'colRelayPort
        '
        Me.colRelayPort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRelayPort.HeaderText = "Port"
        Me.colRelayPort.Name = "colRelayPort"
        Me.colRelayPort.ReadOnly = True
        '
        'colRelayPOS
        '
        Me.colRelayPOS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRelayPOS.HeaderText = "Power-On State"
        Me.colRelayPOS.Name = "colRelayPOS"
        Me.colRelayPOS.Width = 120
        '
        'Status_Relay8
        '
        Me.Status_Relay8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay8.Location = New System.Drawing.Point(521, 318)
        Me.Status_Relay8.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay8.Name = "Status_Relay8"
        Me.Status_Relay8.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay8.TabIndex = 150
        Me.Status_Relay8.Visible = False
        '
        'Status_Relay7
        '
        Me.Status_Relay7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay7.Location = New System.Drawing.Point(447, 318)
        Me.Status_Relay7.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay7.Name = "Status_Relay7"
        Me.Status_Relay7.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay7.TabIndex = 149
        Me.Status_Relay7.Visible = False
        '
        'Status_Relay6
        '
        Me.Status_Relay6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay6.Location = New System.Drawing.Point(373, 318)
        Me.Status_Relay6.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay6.Name = "Status_Relay6"
        Me.Status_Relay6.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay6.TabIndex = 148
        Me.Status_Relay6.Visible = False
        '
        'Status_Relay5
        '
        Me.Status_Relay5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay5.Location = New System.Drawing.Point(299, 318)
        Me.Status_Relay5.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay5.Name = "Status_Relay5"
        Me.Status_Relay5.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay5.TabIndex = 147
        Me.Status_Relay5.Visible = False
        '
        'Status_Relay4
        '
        Me.Status_Relay4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay4.Location = New System.Drawing.Point(225, 318)
        Me.Status_Relay4.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay4.Name = "Status_Relay4"
        Me.Status_Relay4.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay4.TabIndex = 146
        Me.Status_Relay4.Visible = False
        '
        'Status_Relay3
        '
        Me.Status_Relay3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay3.Location = New System.Drawing.Point(151, 318)
        Me.Status_Relay3.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Status_Relay3.Name = "Status_Relay3"
        Me.Status_Relay3.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay3.TabIndex = 145
        Me.Status_Relay3.Visible = False
        '
        'Status_Relay2
        '
        Me.Status_Relay2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay2.Location = New System.Drawing.Point(77, 318)
        Me.Status_Relay2.Margin = New System.Windows.Forms.Padding(5)
        Me.Status_Relay2.Name = "Status_Relay2"
        Me.Status_Relay2.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay2.TabIndex = 144
        Me.Status_Relay2.Visible = False
        '
        'Status_Relay1
        '
        Me.Status_Relay1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Relay1.Location = New System.Drawing.Point(3, 318)
        Me.Status_Relay1.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_Relay1.Name = "Status_Relay1"
        Me.Status_Relay1.Size = New System.Drawing.Size(75, 206)
        Me.Status_Relay1.TabIndex = 142
        Me.Status_Relay1.Visible = False
        '
        'tabTGT
        '
        Me.tabTGT.AutoScroll = True
        Me.tabTGT.Controls.Add(Me.Label79)
        Me.tabTGT.Controls.Add(Me.LinkTGT)
        Me.tabTGT.Controls.Add(Me.Label83)
        Me.tabTGT.Controls.Add(Me.Label84)
        Me.tabTGT.Controls.Add(Me.Label85)
        Me.tabTGT.Controls.Add(Me.Label86)
        Me.tabTGT.Controls.Add(Me.Label87)
        Me.tabTGT.Controls.Add(Me.Label88)
        Me.tabTGT.Controls.Add(Me.btnRefreshTGT)
        Me.tabTGT.Controls.Add(Me.btnSaveTGT)
        Me.tabTGT.Controls.Add(Me.dgvTGT)
        Me.tabTGT.Location = New System.Drawing.Point(4, 25)
        Me.tabTGT.Name = "tabTGT"
        Me.tabTGT.Size = New System.Drawing.Size(1069, 534)
        Me.tabTGT.TabIndex = 9
        Me.tabTGT.Text = "Target Notification"
        Me.tabTGT.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label79.Location = New System.Drawing.Point(20, 369)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(272, 16)
        Me.Label79.TabIndex = 238
        Me.Label79.Text = "For documentation on notification types, click"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LinkTGT
        '
        Me.LinkTGT.AutoSize = True
        Me.LinkTGT.Location = New System.Drawing.Point(292, 369)
        Me.LinkTGT.Name = "LinkTGT"
        Me.LinkTGT.Size = New System.Drawing.Size(41, 16)
        Me.LinkTGT.TabIndex = 237
        Me.LinkTGT.TabStop = True
        Me.LinkTGT.Text = "here."
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(41, 51)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(44, 13)
        Me.Label83.TabIndex = 236
        Me.Label83.Text = "- Clear"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Blue
        Me.Label84.Location = New System.Drawing.Point(20, 51)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(21, 13)
        Me.Label84.TabIndex = 235
        Me.Label84.Text = "00"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Location = New System.Drawing.Point(41, 32)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(78, 13)
        Me.Label85.TabIndex = 234
        Me.Label85.Text = "- No Change"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Blue
        Me.Label86.Location = New System.Drawing.Point(20, 32)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(23, 13)
        Me.Label86.TabIndex = 233
        Me.Label86.Text = "XX"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(41, 13)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(72, 13)
        Me.Label87.TabIndex = 232
        Me.Label87.Text = "- Broadcast"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Blue
        Me.Label88.Location = New System.Drawing.Point(20, 13)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(21, 13)
        Me.Label88.TabIndex = 231
        Me.Label88.Text = "FF"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRefreshTGT
        '
        Me.btnRefreshTGT.BackColor = System.Drawing.SystemColors.Control
        Me.btnRefreshTGT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshTGT.ForeColor = System.Drawing.Color.Green
        Me.btnRefreshTGT.Location = New System.Drawing.Point(631, 198)
        Me.btnRefreshTGT.Name = "btnRefreshTGT"
        Me.btnRefreshTGT.Size = New System.Drawing.Size(99, 29)
        Me.btnRefreshTGT.TabIndex = 230
        Me.btnRefreshTGT.Text = "Refresh"
        Me.btnRefreshTGT.UseVisualStyleBackColor = False
        '
        'btnSaveTGT
        '
        Me.btnSaveTGT.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveTGT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveTGT.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveTGT.Location = New System.Drawing.Point(631, 233)
        Me.btnSaveTGT.Name = "btnSaveTGT"
        Me.btnSaveTGT.Size = New System.Drawing.Size(99, 29)
        Me.btnSaveTGT.TabIndex = 229
        Me.btnSaveTGT.Text = "Save"
        Me.btnSaveTGT.UseVisualStyleBackColor = False
        '
        'dgvTGT
        '
        Me.dgvTGT.AllowUserToAddRows = False
        Me.dgvTGT.AllowUserToDeleteRows = False
        Me.dgvTGT.AllowUserToResizeRows = False
        Me.dgvTGT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTGT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTGTType, Me.colTGTID1, Me.colTGTID2, Me.colTGTID3, Me.colTGTID4, Me.colTGTID5})
        Me.dgvTGT.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTGT.Location = New System.Drawing.Point(23, 72)
        Me.dgvTGT.MultiSelect = False
        Me.dgvTGT.Name = "dgvTGT"
        Me.dgvTGT.RowHeadersVisible = False
        Me.dgvTGT.RowTemplate.Height = 24
        Me.dgvTGT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTGT.Size = New System.Drawing.Size(602, 190)
        Me.dgvTGT.TabIndex = 228
        '
        'colTGTType
        '
        Me.colTGTType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colTGTType.HeaderText = "TGT Type"
        Me.colTGTType.Name = "colTGTType"
        Me.colTGTType.ReadOnly = True
        Me.colTGTType.Width = 80
        '
        'colTGTID1
        '
        Me.colTGTID1.HeaderText = "CFLink ID 1"
        Me.colTGTID1.MaxInputLength = 2
        Me.colTGTID1.Name = "colTGTID1"
        '
        'colTGTID2
        '
        Me.colTGTID2.HeaderText = "CFLink ID 2"
        Me.colTGTID2.MaxInputLength = 2
        Me.colTGTID2.Name = "colTGTID2"
        '
        'colTGTID3
        '
        Me.colTGTID3.HeaderText = "CFLink ID 3"
        Me.colTGTID3.MaxInputLength = 2
        Me.colTGTID3.Name = "colTGTID3"
        '
        'colTGTID4
        '
        Me.colTGTID4.HeaderText = "CFLink ID 4"
        Me.colTGTID4.MaxInputLength = 2
        Me.colTGTID4.Name = "colTGTID4"
        '
        'colTGTID5
        '
        Me.colTGTID5.HeaderText = "CFLink ID 5"
        Me.colTGTID5.MaxInputLength = 2
        Me.colTGTID5.Name = "colTGTID5"
        '
        'tabMOD
        '
        Me.tabMOD.AutoScroll = True
        Me.tabMOD.Controls.Add(Me.GroupBox4)
        Me.tabMOD.Controls.Add(Me.Label67)
        Me.tabMOD.Controls.Add(Me.txtMOD4Ver)
        Me.tabMOD.Controls.Add(Me.btnResetMOD4)
        Me.tabMOD.Controls.Add(Me.btnSetMOD4ID)
        Me.tabMOD.Controls.Add(Me.Label11)
        Me.tabMOD.Controls.Add(Me.Label12)
        Me.tabMOD.Controls.Add(Me.txtMOD4SerialNo)
        Me.tabMOD.Controls.Add(Me.btnSaveMOD4)
        Me.tabMOD.Controls.Add(Me.btnRefreshMOD4)
        Me.tabMOD.Controls.Add(Me.txtMOD4CFLinkID)
        Me.tabMOD.Location = New System.Drawing.Point(4, 25)
        Me.tabMOD.Name = "tabMOD"
        Me.tabMOD.Size = New System.Drawing.Size(1069, 534)
        Me.tabMOD.TabIndex = 3
        Me.tabMOD.Text = "MOD"
        Me.tabMOD.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboComMOD4)
        Me.GroupBox4.Controls.Add(Me.pnlMODCOM)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(14, 124)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(245, 217)
        Me.GroupBox4.TabIndex = 226
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "RS-232"
        '
        'cboComMOD4
        '
        Me.cboComMOD4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComMOD4.FormattingEnabled = True
        Me.cboComMOD4.Items.AddRange(New Object() {"OFF", "PGM", "232"})
        Me.cboComMOD4.Location = New System.Drawing.Point(111, 33)
        Me.cboComMOD4.Name = "cboComMOD4"
        Me.cboComMOD4.Size = New System.Drawing.Size(92, 24)
        Me.cboComMOD4.TabIndex = 132
        '
        'pnlMODCOM
        '
        Me.pnlMODCOM.Controls.Add(Me.cboBaudRateMOD4)
        Me.pnlMODCOM.Controls.Add(Me.txtDataBitsMOD4)
        Me.pnlMODCOM.Controls.Add(Me.cboFlowControlMOD4)
        Me.pnlMODCOM.Controls.Add(Me.cboParityMOD4)
        Me.pnlMODCOM.Controls.Add(Me.cboStopBitsMOD4)
        Me.pnlMODCOM.Location = New System.Drawing.Point(108, 61)
        Me.pnlMODCOM.Name = "pnlMODCOM"
        Me.pnlMODCOM.Size = New System.Drawing.Size(99, 144)
        Me.pnlMODCOM.TabIndex = 222
        '
        'cboBaudRateMOD4
        '
        Me.cboBaudRateMOD4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaudRateMOD4.FormattingEnabled = True
        Me.cboBaudRateMOD4.Items.AddRange(New Object() {"100", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000", "256000"})
        Me.cboBaudRateMOD4.Location = New System.Drawing.Point(3, 3)
        Me.cboBaudRateMOD4.Name = "cboBaudRateMOD4"
        Me.cboBaudRateMOD4.Size = New System.Drawing.Size(92, 24)
        Me.cboBaudRateMOD4.TabIndex = 139
        '
        'txtDataBitsMOD4
        '
        Me.txtDataBitsMOD4.Location = New System.Drawing.Point(3, 30)
        Me.txtDataBitsMOD4.Name = "txtDataBitsMOD4"
        Me.txtDataBitsMOD4.ReadOnly = True
        Me.txtDataBitsMOD4.Size = New System.Drawing.Size(92, 22)
        Me.txtDataBitsMOD4.TabIndex = 134
        Me.txtDataBitsMOD4.Text = "8"
        '
        'cboFlowControlMOD4
        '
        Me.cboFlowControlMOD4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlowControlMOD4.FormattingEnabled = True
        Me.cboFlowControlMOD4.Items.AddRange(New Object() {"0", "1"})
        Me.cboFlowControlMOD4.Location = New System.Drawing.Point(3, 110)
        Me.cboFlowControlMOD4.Name = "cboFlowControlMOD4"
        Me.cboFlowControlMOD4.Size = New System.Drawing.Size(92, 24)
        Me.cboFlowControlMOD4.TabIndex = 142
        '
        'cboParityMOD4
        '
        Me.cboParityMOD4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParityMOD4.FormattingEnabled = True
        Me.cboParityMOD4.Items.AddRange(New Object() {"N", "O", "E"})
        Me.cboParityMOD4.Location = New System.Drawing.Point(3, 55)
        Me.cboParityMOD4.Name = "cboParityMOD4"
        Me.cboParityMOD4.Size = New System.Drawing.Size(92, 24)
        Me.cboParityMOD4.TabIndex = 140
        '
        'cboStopBitsMOD4
        '
        Me.cboStopBitsMOD4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStopBitsMOD4.FormattingEnabled = True
        Me.cboStopBitsMOD4.Items.AddRange(New Object() {"1", "2"})
        Me.cboStopBitsMOD4.Location = New System.Drawing.Point(3, 82)
        Me.cboStopBitsMOD4.Name = "cboStopBitsMOD4"
        Me.cboStopBitsMOD4.Size = New System.Drawing.Size(92, 24)
        Me.cboStopBitsMOD4.TabIndex = 141
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(30, 36)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 15)
        Me.Label23.TabIndex = 131
        Me.Label23.Text = "COM Mode"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(24, 175)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 15)
        Me.Label18.TabIndex = 138
        Me.Label18.Text = "Flow Control"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(59, 120)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 15)
        Me.Label21.TabIndex = 135
        Me.Label21.Text = "Parity"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(35, 67)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 15)
        Me.Label19.TabIndex = 137
        Me.Label19.Text = "Baud Rate"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(44, 146)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 15)
        Me.Label20.TabIndex = 136
        Me.Label20.Text = "Stop Bits"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(43, 94)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 15)
        Me.Label22.TabIndex = 133
        Me.Label22.Text = "Data Bits"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(170, 76)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(28, 15)
        Me.Label67.TabIndex = 221
        Me.Label67.Text = "F/W"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMOD4Ver
        '
        Me.txtMOD4Ver.Location = New System.Drawing.Point(206, 73)
        Me.txtMOD4Ver.Name = "txtMOD4Ver"
        Me.txtMOD4Ver.ReadOnly = True
        Me.txtMOD4Ver.Size = New System.Drawing.Size(53, 22)
        Me.txtMOD4Ver.TabIndex = 220
        '
        'btnResetMOD4
        '
        Me.btnResetMOD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetMOD4.ForeColor = System.Drawing.Color.Red
        Me.btnResetMOD4.Location = New System.Drawing.Point(301, 191)
        Me.btnResetMOD4.Name = "btnResetMOD4"
        Me.btnResetMOD4.Size = New System.Drawing.Size(99, 29)
        Me.btnResetMOD4.TabIndex = 129
        Me.btnResetMOD4.Text = "Reset"
        Me.btnResetMOD4.UseVisualStyleBackColor = True
        '
        'btnSetMOD4ID
        '
        Me.btnSetMOD4ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetMOD4ID.ForeColor = System.Drawing.Color.Blue
        Me.btnSetMOD4ID.Location = New System.Drawing.Point(153, 31)
        Me.btnSetMOD4ID.Name = "btnSetMOD4ID"
        Me.btnSetMOD4ID.Size = New System.Drawing.Size(83, 23)
        Me.btnSetMOD4ID.TabIndex = 144
        Me.btnSetMOD4ID.Text = "Set ID"
        Me.btnSetMOD4ID.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(18, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 15)
        Me.Label11.TabIndex = 125
        Me.Label11.Text = "CFLink ID"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(51, 76)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 15)
        Me.Label12.TabIndex = 126
        Me.Label12.Text = "S/N"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMOD4SerialNo
        '
        Me.txtMOD4SerialNo.Location = New System.Drawing.Point(84, 73)
        Me.txtMOD4SerialNo.Name = "txtMOD4SerialNo"
        Me.txtMOD4SerialNo.ReadOnly = True
        Me.txtMOD4SerialNo.Size = New System.Drawing.Size(70, 22)
        Me.txtMOD4SerialNo.TabIndex = 127
        '
        'btnSaveMOD4
        '
        Me.btnSaveMOD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveMOD4.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveMOD4.Location = New System.Drawing.Point(301, 293)
        Me.btnSaveMOD4.Name = "btnSaveMOD4"
        Me.btnSaveMOD4.Size = New System.Drawing.Size(99, 29)
        Me.btnSaveMOD4.TabIndex = 128
        Me.btnSaveMOD4.Text = "Save"
        Me.btnSaveMOD4.UseVisualStyleBackColor = True
        '
        'btnRefreshMOD4
        '
        Me.btnRefreshMOD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshMOD4.ForeColor = System.Drawing.Color.Green
        Me.btnRefreshMOD4.Location = New System.Drawing.Point(301, 244)
        Me.btnRefreshMOD4.Name = "btnRefreshMOD4"
        Me.btnRefreshMOD4.Size = New System.Drawing.Size(99, 29)
        Me.btnRefreshMOD4.TabIndex = 130
        Me.btnRefreshMOD4.Text = "Refresh"
        Me.btnRefreshMOD4.UseVisualStyleBackColor = True
        '
        'txtMOD4CFLinkID
        '
        Me.txtMOD4CFLinkID.Hexadecimal = True
        Me.txtMOD4CFLinkID.Location = New System.Drawing.Point(83, 31)
        Me.txtMOD4CFLinkID.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.txtMOD4CFLinkID.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtMOD4CFLinkID.Name = "txtMOD4CFLinkID"
        Me.txtMOD4CFLinkID.Size = New System.Drawing.Size(64, 22)
        Me.txtMOD4CFLinkID.TabIndex = 211
        Me.txtMOD4CFLinkID.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'tabIRBlaster
        '
        Me.tabIRBlaster.AutoScroll = True
        Me.tabIRBlaster.Controls.Add(Me.btnResetIRB)
        Me.tabIRBlaster.Controls.Add(Me.Label68)
        Me.tabIRBlaster.Controls.Add(Me.txtIRBVer)
        Me.tabIRBlaster.Controls.Add(Me.btnSetIRBID)
        Me.tabIRBlaster.Controls.Add(Me.Label34)
        Me.tabIRBlaster.Controls.Add(Me.Label47)
        Me.tabIRBlaster.Controls.Add(Me.txtIRBSerialNo)
        Me.tabIRBlaster.Controls.Add(Me.Label33)
        Me.tabIRBlaster.Controls.Add(Me.txtIRBCFLinkID)
        Me.tabIRBlaster.Controls.Add(Me.Status_IRB2)
        Me.tabIRBlaster.Controls.Add(Me.Status_IRB1)
        Me.tabIRBlaster.Location = New System.Drawing.Point(4, 25)
        Me.tabIRBlaster.Name = "tabIRBlaster"
        Me.tabIRBlaster.Padding = New System.Windows.Forms.Padding(3)
        Me.tabIRBlaster.Size = New System.Drawing.Size(1069, 534)
        Me.tabIRBlaster.TabIndex = 6
        Me.tabIRBlaster.Text = "IR Blaster"
        Me.tabIRBlaster.UseVisualStyleBackColor = True
        '
        'btnResetIRB
        '
        Me.btnResetIRB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetIRB.ForeColor = System.Drawing.Color.Red
        Me.btnResetIRB.Location = New System.Drawing.Point(298, 20)
        Me.btnResetIRB.Name = "btnResetIRB"
        Me.btnResetIRB.Size = New System.Drawing.Size(99, 29)
        Me.btnResetIRB.TabIndex = 224
        Me.btnResetIRB.Text = "Reset"
        Me.btnResetIRB.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(163, 71)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(31, 15)
        Me.Label68.TabIndex = 223
        Me.Label68.Text = "F/W:"
        '
        'txtIRBVer
        '
        Me.txtIRBVer.Location = New System.Drawing.Point(209, 68)
        Me.txtIRBVer.Name = "txtIRBVer"
        Me.txtIRBVer.ReadOnly = True
        Me.txtIRBVer.Size = New System.Drawing.Size(56, 22)
        Me.txtIRBVer.TabIndex = 222
        '
        'btnSetIRBID
        '
        Me.btnSetIRBID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetIRBID.ForeColor = System.Drawing.Color.Blue
        Me.btnSetIRBID.Location = New System.Drawing.Point(165, 26)
        Me.btnSetIRBID.Name = "btnSetIRBID"
        Me.btnSetIRBID.Size = New System.Drawing.Size(86, 23)
        Me.btnSetIRBID.TabIndex = 149
        Me.btnSetIRBID.Text = "Set ID"
        Me.btnSetIRBID.UseVisualStyleBackColor = True
    End Sub
End Class
