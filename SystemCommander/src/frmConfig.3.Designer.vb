Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        txtDNS.Location = New System.Drawing.Point(2, 87)
        txtDNS.Name = "txtDNS"
        txtDNS.Size = New System.Drawing.Size(107, 22)
        txtDNS.TabIndex = 10
        '
        'lblDHCP
        '
        lblDHCP.AutoSize = True
        lblDHCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDHCP.ForeColor = System.Drawing.SystemColors.ControlText
        lblDHCP.Location = New System.Drawing.Point(52, 33)
        lblDHCP.Name = "lblDHCP"
        lblDHCP.Size = New System.Drawing.Size(41, 15)
        lblDHCP.TabIndex = 167
        lblDHCP.Text = "DHCP"
        lblDHCP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label64
        '
        Label64.AutoSize = True
        Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Label64.Location = New System.Drawing.Point(23, 145)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(71, 15)
        Label64.TabIndex = 211
        Label64.Text = "DNS Server"
        Label64.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIP
        '
        lblIP.AutoSize = True
        lblIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblIP.ForeColor = System.Drawing.SystemColors.ControlText
        lblIP.Location = New System.Drawing.Point(30, 66)
        lblIP.Name = "lblIP"
        lblIP.Size = New System.Drawing.Size(65, 15)
        lblIP.TabIndex = 165
        lblIP.Text = "IP Address"
        lblIP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkDHCP
        '
        chkDHCP.AutoSize = True
        chkDHCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkDHCP.ForeColor = System.Drawing.SystemColors.ControlText
        chkDHCP.Location = New System.Drawing.Point(106, 34)
        chkDHCP.Name = "chkDHCP"
        chkDHCP.Size = New System.Drawing.Size(15, 14)
        chkDHCP.TabIndex = 6
        chkDHCP.UseVisualStyleBackColor = True
        '
        'lblGateway
        '
        lblGateway.AutoSize = True
        lblGateway.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblGateway.ForeColor = System.Drawing.SystemColors.ControlText
        lblGateway.Location = New System.Drawing.Point(40, 118)
        lblGateway.Name = "lblGateway"
        lblGateway.Size = New System.Drawing.Size(54, 15)
        lblGateway.TabIndex = 170
        lblGateway.Text = "Gateway"
        lblGateway.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSubnet
        '
        lblSubnet.AutoSize = True
        lblSubnet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSubnet.ForeColor = System.Drawing.SystemColors.ControlText
        lblSubnet.Location = New System.Drawing.Point(16, 92)
        lblSubnet.Name = "lblSubnet"
        lblSubnet.Size = New System.Drawing.Size(79, 15)
        lblSubnet.TabIndex = 168
        lblSubnet.Text = "Subnet Mask"
        lblSubnet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnSetLanBridgeID
        '
        btnSetLanBridgeID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnSetLanBridgeID.ForeColor = System.Drawing.Color.Blue
        btnSetLanBridgeID.Location = New System.Drawing.Point(156, 26)
        btnSetLanBridgeID.Name = "btnSetLanBridgeID"
        btnSetLanBridgeID.Size = New System.Drawing.Size(76, 23)
        btnSetLanBridgeID.TabIndex = 207
        btnSetLanBridgeID.Text = "Set ID"
        btnSetLanBridgeID.UseVisualStyleBackColor = True
        '
        'chkUDPBroadcast
        '
        chkUDPBroadcast.AutoSize = True
        chkUDPBroadcast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkUDPBroadcast.ForeColor = System.Drawing.SystemColors.ControlText
        chkUDPBroadcast.Location = New System.Drawing.Point(66, 112)
        chkUDPBroadcast.Name = "chkUDPBroadcast"
        chkUDPBroadcast.Size = New System.Drawing.Size(15, 14)
        chkUDPBroadcast.TabIndex = 11
        chkUDPBroadcast.UseVisualStyleBackColor = True
        '
        'txtMAC
        '
        txtMAC.Location = New System.Drawing.Point(86, 80)
        txtMAC.Name = "txtMAC"
        txtMAC.ReadOnly = True
        txtMAC.Size = New System.Drawing.Size(166, 22)
        txtMAC.TabIndex = 2
        '
        'GroupBox1
        '
        ' The clock controls are anchored Top Left, not None: Mono moves None-anchored controls off their places.
        GroupBox1.Controls.Add(Me.dtTMETime)
        GroupBox1.Controls.Add(Me.Label17)
        GroupBox1.Controls.Add(Me.Label16)
        GroupBox1.Controls.Add(Me.Label65)
        GroupBox1.Controls.Add(Me.chkSyncNTP)
        GroupBox1.Controls.Add(Me.chkSyncSYS)
        GroupBox1.Controls.Add(Me.cboNTPServer)
        GroupBox1.Controls.Add(Me.cboTimeZone)
        GroupBox1.Controls.Add(Me.Label70)
        GroupBox1.ForeColor = System.Drawing.Color.Blue
        GroupBox1.Location = New System.Drawing.Point(318, 16)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(342, 147)
        GroupBox1.TabIndex = 223
        GroupBox1.TabStop = False
        GroupBox1.Text = "Real Time Clock"
        '
        'dtTMETime
        '
        Me.dtTMETime.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.dtTMETime.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtTMETime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTMETime.Location = New System.Drawing.Point(101, 33)
        Me.dtTMETime.Name = "dtTMETime"
        Me.dtTMETime.Size = New System.Drawing.Size(164, 22)
        Me.dtTMETime.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(13, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 15)
        Me.Label17.TabIndex = 204
        Me.Label17.Text = "Date/Time"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(13, 59)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 15)
        Me.Label16.TabIndex = 205
        Me.Label16.Text = "Time Zone"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(14, 87)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(60, 15)
        Me.Label65.TabIndex = 217
        Me.Label65.Text = "Sync NTP"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkSyncNTP
        '
        Me.chkSyncNTP.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.chkSyncNTP.AutoSize = True
        Me.chkSyncNTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSyncNTP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSyncNTP.Location = New System.Drawing.Point(103, 91)
        Me.chkSyncNTP.Name = "chkSyncNTP"
        Me.chkSyncNTP.Size = New System.Drawing.Size(15, 14)
        Me.chkSyncNTP.TabIndex = 3
        Me.chkSyncNTP.UseVisualStyleBackColor = True
        '
        'chkSyncSYS
        '
        Me.chkSyncSYS.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.chkSyncSYS.AutoSize = True
        Me.chkSyncSYS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSyncSYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSyncSYS.Location = New System.Drawing.Point(16, 118)
        Me.chkSyncSYS.Name = "chkSyncSYS"
        Me.chkSyncSYS.Size = New System.Drawing.Size(15, 14)
        Me.chkSyncSYS.TabIndex = 5
        Me.chkSyncSYS.UseVisualStyleBackColor = True
        '
        'cboNTPServer
        '
        Me.cboNTPServer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.cboNTPServer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNTPServer.FormattingEnabled = True
        Me.cboNTPServer.Items.AddRange(New Object() {"pool.ntp.org", "europe.pool.ntp.org", "asia.pool.ntp.org", "oceania.pool.ntp.org", "north-america.pool.ntp.org", "south-america.pool.ntp.org", "africa.pool.ntp.org"})
        Me.cboNTPServer.Location = New System.Drawing.Point(119, 86)
        Me.cboNTPServer.Name = "cboNTPServer"
        Me.cboNTPServer.Size = New System.Drawing.Size(198, 24)
        Me.cboNTPServer.TabIndex = 4
        '
        'cboTimeZone
        '
        Me.cboTimeZone.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.cboTimeZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeZone.FormattingEnabled = True
        Me.cboTimeZone.Items.AddRange(New Object() {"PGM", "232"})
        Me.cboTimeZone.Location = New System.Drawing.Point(101, 59)
        Me.cboTimeZone.Name = "cboTimeZone"
        Me.cboTimeZone.Size = New System.Drawing.Size(164, 24)
        Me.cboTimeZone.TabIndex = 2
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(32, 117)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(159, 15)
        Me.Label70.TabIndex = 221
        Me.Label70.Text = "Sync to PC Time when Save"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLanBridgeSerialNo
        '
        txtLanBridgeSerialNo.Location = New System.Drawing.Point(86, 54)
        txtLanBridgeSerialNo.Name = "txtLanBridgeSerialNo"
        txtLanBridgeSerialNo.ReadOnly = True
        txtLanBridgeSerialNo.Size = New System.Drawing.Size(70, 22)
        txtLanBridgeSerialNo.TabIndex = 1
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Label10.Location = New System.Drawing.Point(87, 109)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(129, 15)
        Label10.TabIndex = 189
        Label10.Text = "UDP 10207 Broadcast"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Label4.Location = New System.Drawing.Point(44, 83)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(33, 15)
        Label4.TabIndex = 180
        Label4.Text = "MAC"
        Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Label35.AutoSize = True
        Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Label35.Location = New System.Drawing.Point(50, 56)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(27, 15)
        Label35.TabIndex = 208
        Label35.Text = "S/N"
        Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Label3.Location = New System.Drawing.Point(19, 28)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(60, 15)
        Label3.TabIndex = 179
        Label3.Text = "CFLink ID"
        Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label66
        '
        Label66.AutoSize = True
        Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Label66.Location = New System.Drawing.Point(160, 56)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(28, 15)
        Label66.TabIndex = 219
        Label66.Text = "F/W"
        '
        'txtLanBridgeVer
        '
        txtLanBridgeVer.Location = New System.Drawing.Point(195, 53)
        txtLanBridgeVer.Name = "txtLanBridgeVer"
        txtLanBridgeVer.ReadOnly = True
        txtLanBridgeVer.Size = New System.Drawing.Size(57, 22)
        txtLanBridgeVer.TabIndex = 218
        '
        'txtLanBridgeCFLinkID
        '
        txtLanBridgeCFLinkID.Hexadecimal = True
        txtLanBridgeCFLinkID.Location = New System.Drawing.Point(86, 26)
        txtLanBridgeCFLinkID.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        txtLanBridgeCFLinkID.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        txtLanBridgeCFLinkID.Name = "txtLanBridgeCFLinkID"
        txtLanBridgeCFLinkID.Size = New System.Drawing.Size(64, 22)
        txtLanBridgeCFLinkID.TabIndex = 1
        txtLanBridgeCFLinkID.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'tabLANBridgeSlots
        '
        tabLANBridgeSlots.AutoScroll = True
        tabLANBridgeSlots.Controls.Add(Me.btnRefreshStartup)
        tabLANBridgeSlots.Controls.Add(Me.btnSaveStartup)
        tabLANBridgeSlots.Controls.Add(Me.Label24)
        tabLANBridgeSlots.Controls.Add(Me.dgvStartup)
        tabLANBridgeSlots.Controls.Add(Me.btnRefreshSubs)
        tabLANBridgeSlots.Controls.Add(Me.btnRefreshSlots)
        tabLANBridgeSlots.Controls.Add(Me.dgvSlots)
        tabLANBridgeSlots.Controls.Add(Me.btnSaveSubs)
        tabLANBridgeSlots.Controls.Add(Me.lblSlotSubs)
        tabLANBridgeSlots.Controls.Add(Me.btnSaveSlots)
        tabLANBridgeSlots.Controls.Add(Me.dgvSubs)
        tabLANBridgeSlots.Location = New System.Drawing.Point(4, 25)
        tabLANBridgeSlots.Name = "tabLANBridgeSlots"
        tabLANBridgeSlots.Size = New System.Drawing.Size(1069, 534)
        tabLANBridgeSlots.TabIndex = 10
        tabLANBridgeSlots.Text = "Slots"
        tabLANBridgeSlots.UseVisualStyleBackColor = True
        '
        'btnRefreshStartup
        '
        Me.btnRefreshStartup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshStartup.ForeColor = System.Drawing.Color.Green
        Me.btnRefreshStartup.Location = New System.Drawing.Point(762, 840)
        Me.btnRefreshStartup.Name = "btnRefreshStartup"
        Me.btnRefreshStartup.Size = New System.Drawing.Size(99, 29)
        Me.btnRefreshStartup.TabIndex = 213
        Me.btnRefreshStartup.Text = "Refresh"
        Me.btnRefreshStartup.UseVisualStyleBackColor = True
        '
        'btnSaveStartup
        '
        Me.btnSaveStartup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveStartup.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveStartup.Location = New System.Drawing.Point(762, 875)
        Me.btnSaveStartup.Name = "btnSaveStartup"
        Me.btnSaveStartup.Size = New System.Drawing.Size(99, 29)
        Me.btnSaveStartup.TabIndex = 212
        Me.btnSaveStartup.Text = "Save"
        Me.btnSaveStartup.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(5, 605)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(856, 20)
        Me.Label24.TabIndex = 210
        Me.Label24.Text = "Slot Startup Commands"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvStartup
        '
        Me.dgvStartup.AllowUserToAddRows = False
        Me.dgvStartup.AllowUserToDeleteRows = False
        Me.dgvStartup.AllowUserToResizeRows = False
        Me.dgvStartup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvStartup.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn61, Me.DataGridViewTextBoxColumn62, Me.DataGridViewTextBoxColumn64, Me.colDelete})
        Me.dgvStartup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvStartup.Location = New System.Drawing.Point(5, 628)
        Me.dgvStartup.MultiSelect = False
        Me.dgvStartup.Name = "dgvStartup"
        Me.dgvStartup.RowHeadersVisible = False
        Me.dgvStartup.RowTemplate.Height = 24
        Me.dgvStartup.Size = New System.Drawing.Size(751, 276)
        Me.dgvStartup.TabIndex = 211
        '
        'DataGridViewTextBoxColumn61
        '
        Me.DataGridViewTextBoxColumn61.HeaderText = "Slot"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True
        Me.DataGridViewTextBoxColumn61.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn62
        '
        Me.DataGridViewTextBoxColumn62.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn62.HeaderText = "Delay (s)"
        Me.DataGridViewTextBoxColumn62.MaxInputLength = 8
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn64
        '
        Me.DataGridViewTextBoxColumn64.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn64.HeaderText = "Command Data"
        Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        Me.DataGridViewTextBoxColumn64.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDelete
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Red
        Me.colDelete.DefaultCellStyle = DataGridViewCellStyle3
        Me.colDelete.HeaderText = "Delete"
        Me.colDelete.Name = "colDelete"
        '
        'btnRefreshSubs
        '
        Me.btnRefreshSubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSubs.ForeColor = System.Drawing.Color.Green
        Me.btnRefreshSubs.Location = New System.Drawing.Point(762, 538)
        Me.btnRefreshSubs.Name = "btnRefreshSubs"
        Me.btnRefreshSubs.Size = New System.Drawing.Size(99, 29)
        Me.btnRefreshSubs.TabIndex = 209
        Me.btnRefreshSubs.Text = "Refresh"
        Me.btnRefreshSubs.UseVisualStyleBackColor = True
        '
        'btnRefreshSlots
        '
        Me.btnRefreshSlots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSlots.ForeColor = System.Drawing.Color.Green
        Me.btnRefreshSlots.Location = New System.Drawing.Point(762, 212)
        Me.btnRefreshSlots.Name = "btnRefreshSlots"
        Me.btnRefreshSlots.Size = New System.Drawing.Size(99, 29)
        Me.btnRefreshSlots.TabIndex = 208
        Me.btnRefreshSlots.Text = "Refresh"
        Me.btnRefreshSlots.UseVisualStyleBackColor = True
        '
        'dgvSlots
        '
        Me.dgvSlots.AllowUserToAddRows = False
        Me.dgvSlots.AllowUserToDeleteRows = False
        Me.dgvSlots.AllowUserToResizeRows = False
        Me.dgvSlots.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSlots.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSlot, Me.colMode, Me.colIP, Me.colPort, Me.colTimeout, Me.colMaxConn, Me.colEcho})
        Me.dgvSlots.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvSlots.Location = New System.Drawing.Point(5, 6)
        Me.dgvSlots.MultiSelect = False
        Me.dgvSlots.Name = "dgvSlots"
        Me.dgvSlots.RowHeadersVisible = False
        Me.dgvSlots.RowTemplate.Height = 24
        Me.dgvSlots.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvSlots.Size = New System.Drawing.Size(751, 270)
        Me.dgvSlots.TabIndex = 204
        '
        'colSlot
        '
        Me.colSlot.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colSlot.HeaderText = "Slot"
        Me.colSlot.Name = "colSlot"
        Me.colSlot.ReadOnly = True
        Me.colSlot.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colMode
        '
        Me.colMode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colMode.HeaderText = "Mode"
        Me.colMode.Name = "colMode"
        Me.colMode.Width = 150
        '
        'colIP
        '
        Me.colIP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colIP.HeaderText = "IP Address"
        Me.colIP.Name = "colIP"
        Me.colIP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colPort
        '
        Me.colPort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colPort.HeaderText = "Port"
        Me.colPort.Name = "colPort"
        Me.colPort.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colTimeout
        '
        Me.colTimeout.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colTimeout.HeaderText = "Timeout (ms)"
        Me.colTimeout.Name = "colTimeout"
        Me.colTimeout.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTimeout.Width = 80
        '
        'colMaxConn
        '
        Me.colMaxConn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colMaxConn.HeaderText = "Max Conn."
        Me.colMaxConn.Name = "colMaxConn"
        Me.colMaxConn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMaxConn.Width = 90
        '
        'colEcho
        '
        Me.colEcho.HeaderText = "Echo"
        Me.colEcho.Name = "colEcho"
        Me.colEcho.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEcho.Width = 60
        '
        'btnSaveSubs
        '
        Me.btnSaveSubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveSubs.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveSubs.Location = New System.Drawing.Point(762, 573)
        Me.btnSaveSubs.Name = "btnSaveSubs"
        Me.btnSaveSubs.Size = New System.Drawing.Size(99, 29)
        Me.btnSaveSubs.TabIndex = 207
        Me.btnSaveSubs.Text = "Save"
        Me.btnSaveSubs.UseVisualStyleBackColor = True
        '
        'lblSlotSubs
        '
        Me.lblSlotSubs.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSlotSubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlotSubs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSlotSubs.Location = New System.Drawing.Point(5, 279)
        Me.lblSlotSubs.Name = "lblSlotSubs"
        Me.lblSlotSubs.Size = New System.Drawing.Size(856, 20)
        Me.lblSlotSubs.TabIndex = 203
        Me.lblSlotSubs.Text = "Slot Bridging (Subscriptions)"
        Me.lblSlotSubs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveSlots
        '
        Me.btnSaveSlots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveSlots.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveSlots.Location = New System.Drawing.Point(762, 247)
        Me.btnSaveSlots.Name = "btnSaveSlots"
        Me.btnSaveSlots.Size = New System.Drawing.Size(99, 29)
        Me.btnSaveSlots.TabIndex = 206
        Me.btnSaveSlots.Text = "Save"
        Me.btnSaveSlots.UseVisualStyleBackColor = True
        '
        'dgvSubs
        '
        Me.dgvSubs.AllowUserToAddRows = False
        Me.dgvSubs.AllowUserToDeleteRows = False
        Me.dgvSubs.AllowUserToResizeRows = False
        Me.dgvSubs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSubs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSlotA, Me.colSlotB, Me.colCFLinkID, Me.colModule, Me.colCommandTX, Me.colCommandRX})
        Me.dgvSubs.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvSubs.Location = New System.Drawing.Point(5, 302)
        Me.dgvSubs.MultiSelect = False
        Me.dgvSubs.Name = "dgvSubs"
        Me.dgvSubs.RowHeadersVisible = False
        Me.dgvSubs.RowTemplate.Height = 24
        Me.dgvSubs.Size = New System.Drawing.Size(751, 300)
        Me.dgvSubs.TabIndex = 205
        '
        'colSlotA
        '
        Me.colSlotA.HeaderText = "Slot"
        Me.colSlotA.Name = "colSlotA"
        Me.colSlotA.ReadOnly = True
        Me.colSlotA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colSlotB
        '
        Me.colSlotB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colSlotB.HeaderText = "Destination Slot"
        Me.colSlotB.Items.AddRange(New Object() {"CFLink", "RS232", "Slot 1", "Slot 2", "Slot 3", "Slot 4", "Slot 5", "Slot 6", "Slot 7", "Slot 8", "Slot 9", "Slot 10"})
        Me.colSlotB.Name = "colSlotB"
        Me.colSlotB.Width = 150
        '
        'colCFLinkID
        '
        Me.colCFLinkID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colCFLinkID.HeaderText = "CFLink ID"
        Me.colCFLinkID.MaxInputLength = 2
        Me.colCFLinkID.Name = "colCFLinkID"
        Me.colCFLinkID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colModule
        '
        Me.colModule.HeaderText = "Module"
        Me.colModule.Name = "colModule"
        Me.colModule.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colCommandTX
        '
        Me.colCommandTX.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colCommandTX.HeaderText = "TX Command"
        Me.colCommandTX.Name = "colCommandTX"
        Me.colCommandTX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCommandTX.Width = 150
        '
        'colCommandRX
        '
        Me.colCommandRX.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colCommandRX.HeaderText = "RX Command"
        Me.colCommandRX.Name = "colCommandRX"
        Me.colCommandRX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabIR
        '
        tabIR.Controls.Add(Me.Status_IR8)
        tabIR.Controls.Add(Me.Status_IR7)
        tabIR.Controls.Add(Me.Status_IR6)
        tabIR.Controls.Add(Me.Status_IR5)
        tabIR.Controls.Add(Me.Status_IR4)
        tabIR.Controls.Add(Me.Status_IR3)
        tabIR.Controls.Add(Me.Status_IR2)
        tabIR.Controls.Add(Me.Status_IR1)
        tabIR.Controls.Add(Me.Label32)
        tabIR.Location = New System.Drawing.Point(4, 25)
        tabIR.Name = "tabIR"
        tabIR.Size = New System.Drawing.Size(1069, 534)
        tabIR.TabIndex = 2
        tabIR.Text = "IR"
        tabIR.UseVisualStyleBackColor = True
        '
        'Status_IR8
        '
        Me.Status_IR8.Location = New System.Drawing.Point(7, 272)
        Me.Status_IR8.Name = "Status_IR8"
        Me.Status_IR8.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR8.TabIndex = 134
        '
        'Status_IR7
        '
        Me.Status_IR7.Location = New System.Drawing.Point(7, 244)
        Me.Status_IR7.Name = "Status_IR7"
        Me.Status_IR7.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR7.TabIndex = 133
        '
        'Status_IR6
        '
        Me.Status_IR6.Location = New System.Drawing.Point(7, 216)
        Me.Status_IR6.Name = "Status_IR6"
        Me.Status_IR6.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR6.TabIndex = 132
        '
        'Status_IR5
        '
        Me.Status_IR5.Location = New System.Drawing.Point(7, 187)
        Me.Status_IR5.Name = "Status_IR5"
        Me.Status_IR5.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR5.TabIndex = 131
        '
        'Status_IR4
        '
        Me.Status_IR4.Location = New System.Drawing.Point(7, 159)
        Me.Status_IR4.Name = "Status_IR4"
        Me.Status_IR4.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR4.TabIndex = 130
        '
        'Status_IR3
        '
        Me.Status_IR3.Location = New System.Drawing.Point(7, 131)
        Me.Status_IR3.Name = "Status_IR3"
        Me.Status_IR3.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR3.TabIndex = 129
        '
        'Status_IR2
        '
        Me.Status_IR2.Location = New System.Drawing.Point(7, 103)
        Me.Status_IR2.Name = "Status_IR2"
        Me.Status_IR2.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR2.TabIndex = 128
        '
        'Status_IR1
        '
        Me.Status_IR1.Location = New System.Drawing.Point(7, 74)
        Me.Status_IR1.Name = "Status_IR1"
        Me.Status_IR1.Size = New System.Drawing.Size(886, 29)
        Me.Status_IR1.TabIndex = 127
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(4, 38)
        Me.Label32.Name = "Label32"
        ' Mono can't draw a label 65535 wide (the X server refuses its buffer); the rows below are 886.
        Me.Label32.Size = New System.Drawing.Size(886, 20)
        Me.Label32.TabIndex = 121
        Me.Label32.Text = "IR Port Testing"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabCOM
        '
        tabCOM.Controls.Add(Me.Status_COM4)
        tabCOM.Controls.Add(Me.Status_COM3)
        tabCOM.Controls.Add(Me.Status_COM2)
        tabCOM.Controls.Add(Me.Status_COM1)
        tabCOM.Controls.Add(Me.Label49)
        tabCOM.Controls.Add(Me.btnRefreshCOM)
        tabCOM.Controls.Add(Me.dgvModuleCOM)
        tabCOM.Controls.Add(Me.Label25)
        tabCOM.Controls.Add(Me.btnSaveCOM)
        tabCOM.Location = New System.Drawing.Point(4, 25)
        tabCOM.Name = "tabCOM"
        tabCOM.Size = New System.Drawing.Size(1069, 534)
        tabCOM.TabIndex = 5
        tabCOM.Text = "COM4"
        tabCOM.UseVisualStyleBackColor = True
        '
        'Status_COM4
        '
        Me.Status_COM4.Location = New System.Drawing.Point(19, 443)
        Me.Status_COM4.Name = "Status_COM4"
        Me.Status_COM4.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM4.TabIndex = 133
        '
        'Status_COM3
        '
        Me.Status_COM3.Location = New System.Drawing.Point(19, 413)
        Me.Status_COM3.Name = "Status_COM3"
        Me.Status_COM3.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM3.TabIndex = 132
        '
        'Status_COM2
        '
        Me.Status_COM2.Location = New System.Drawing.Point(19, 383)
        Me.Status_COM2.Name = "Status_COM2"
        Me.Status_COM2.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM2.TabIndex = 131
        '
        'Status_COM1
        '
        Me.Status_COM1.Location = New System.Drawing.Point(19, 353)
        Me.Status_COM1.Name = "Status_COM1"
        Me.Status_COM1.Size = New System.Drawing.Size(886, 30)
        Me.Status_COM1.TabIndex = 130
        '
        'Label49
        '
        Me.Label49.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(6, 315)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(1060, 20)
        Me.Label49.TabIndex = 129
        Me.Label49.Text = "COM Port Testing"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefreshCOM
        '
        Me.btnRefreshCOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshCOM.ForeColor = System.Drawing.Color.Green
        Me.btnRefreshCOM.Location = New System.Drawing.Point(783, 189)
        Me.btnRefreshCOM.Name = "btnRefreshCOM"
        Me.btnRefreshCOM.Size = New System.Drawing.Size(99, 29)
        Me.btnRefreshCOM.TabIndex = 128
        Me.btnRefreshCOM.Text = "Refresh"
        Me.btnRefreshCOM.UseVisualStyleBackColor = True
        '
        'dgvModuleCOM
        '
        Me.dgvModuleCOM.AllowUserToAddRows = False
        Me.dgvModuleCOM.AllowUserToDeleteRows = False
        Me.dgvModuleCOM.AllowUserToResizeRows = False
        Me.dgvModuleCOM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvModuleCOM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCOMPort, Me.colCOMMode, Me.colCOMBaud, Me.colCOMDataBits, Me.colCOMParity, Me.colCOMStopBits, Me.colCOMFlowControl})
        Me.dgvModuleCOM.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvModuleCOM.Location = New System.Drawing.Point(7, 49)
        Me.dgvModuleCOM.MultiSelect = False
        Me.dgvModuleCOM.Name = "dgvModuleCOM"
        Me.dgvModuleCOM.RowHeadersVisible = False
        Me.dgvModuleCOM.RowTemplate.Height = 24
        Me.dgvModuleCOM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvModuleCOM.Size = New System.Drawing.Size(726, 213)
        Me.dgvModuleCOM.TabIndex = 127
        '
        'colCOMPort
        '
        Me.colCOMPort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colCOMPort.HeaderText = "Port"
        Me.colCOMPort.Name = "colCOMPort"
        Me.colCOMPort.ReadOnly = True
        Me.colCOMPort.Width = 80
        '
        'colCOMMode
        '
        Me.colCOMMode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colCOMMode.HeaderText = "COM Mode"
        Me.colCOMMode.Name = "colCOMMode"
        Me.colCOMMode.Width = 220
        '
        'colCOMBaud
        '
        Me.colCOMBaud.HeaderText = "Baud Rate"
        Me.colCOMBaud.Items.AddRange(New Object() {"100", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000", "256000"})
        Me.colCOMBaud.Name = "colCOMBaud"
        Me.colCOMBaud.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCOMBaud.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colCOMDataBits
        '
        Me.colCOMDataBits.HeaderText = "DataBits"
        Me.colCOMDataBits.Name = "colCOMDataBits"
        Me.colCOMDataBits.ReadOnly = True
        Me.colCOMDataBits.Width = 70
        '
        'colCOMParity
        '
        Me.colCOMParity.HeaderText = "Parity"
        Me.colCOMParity.Items.AddRange(New Object() {"N", "O", "E"})
        Me.colCOMParity.Name = "colCOMParity"
        Me.colCOMParity.Width = 70
        '
        'colCOMStopBits
        '
        Me.colCOMStopBits.HeaderText = "Stop Bits"
        Me.colCOMStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.colCOMStopBits.Name = "colCOMStopBits"
        Me.colCOMStopBits.Width = 70
        '
        'colCOMFlowControl
        '
        Me.colCOMFlowControl.HeaderText = "Flow Control"
        Me.colCOMFlowControl.Items.AddRange(New Object() {"0", "1"})
        Me.colCOMFlowControl.Name = "colCOMFlowControl"
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(7, 23)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(1059, 20)
        Me.Label25.TabIndex = 126
        Me.Label25.Text = "COM Port Settings"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveCOM
        '
        Me.btnSaveCOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveCOM.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveCOM.Location = New System.Drawing.Point(783, 224)
        Me.btnSaveCOM.Name = "btnSaveCOM"
        Me.btnSaveCOM.Size = New System.Drawing.Size(99, 29)
        Me.btnSaveCOM.TabIndex = 125
        Me.btnSaveCOM.Text = "Save"
        Me.btnSaveCOM.UseVisualStyleBackColor = True
        '
        'tabIO
        '
        tabIO.AutoScroll = True
        tabIO.Controls.Add(Me.Label80)
        tabIO.Controls.Add(Me.Label81)
        tabIO.Controls.Add(Me.Label82)
        tabIO.Controls.Add(Me.Label89)
        tabIO.Controls.Add(Me.Label44)
        tabIO.Controls.Add(Me.Label46)
        tabIO.Controls.Add(Me.Label42)
        tabIO.Controls.Add(Me.Label43)
        tabIO.Controls.Add(Me.Label40)
        tabIO.Controls.Add(Me.Label41)
        tabIO.Controls.Add(Me.Label38)
        tabIO.Controls.Add(Me.Label39)
        tabIO.Controls.Add(Me.Label37)
        tabIO.Controls.Add(Me.Label45)
        tabIO.Controls.Add(Me.Label36)
        tabIO.Controls.Add(Me.txtIOReportInterval)
        tabIO.Controls.Add(Me.btnRefreshIO)
        tabIO.Controls.Add(Me.btnSaveIO)
        tabIO.Controls.Add(Me.Label14)
        tabIO.Controls.Add(Me.chkIOReportOnChange)
        tabIO.Controls.Add(Me.chkIOEnabled)
        tabIO.Controls.Add(Me.btnRefreshIOPorts)
        tabIO.Controls.Add(Me.dgvModuleIO)
        tabIO.Controls.Add(Me.Label13)
        tabIO.Controls.Add(Me.btnSaveIOPorts)
        tabIO.Controls.Add(Me.Status_IO8)
        tabIO.Controls.Add(Me.Status_IO7)
        tabIO.Controls.Add(Me.Status_IO6)
        tabIO.Controls.Add(Me.Status_IO5)
        tabIO.Controls.Add(Me.Status_IO4)
        tabIO.Controls.Add(Me.Status_IO3)
        tabIO.Controls.Add(Me.Status_IO2)
        tabIO.Controls.Add(Me.Status_IO1)
        tabIO.Location = New System.Drawing.Point(4, 25)
        tabIO.Name = "tabIO"
        tabIO.Padding = New System.Windows.Forms.Padding(3)
        tabIO.Size = New System.Drawing.Size(1069, 534)
        tabIO.TabIndex = 0
        tabIO.Text = "I/O"
        tabIO.UseVisualStyleBackColor = True
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(651, 475)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(119, 13)
        Me.Label80.TabIndex = 185
        Me.Label80.Text = "- Video Sense Input"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Blue
        Me.Label81.Location = New System.Drawing.Point(636, 475)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(15, 13)
        Me.Label81.TabIndex = 184
        Me.Label81.Text = "S"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(651, 456)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(81, 13)
        Me.Label82.TabIndex = 183
        Me.Label82.Text = "- LED Output"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Blue
        Me.Label89.Location = New System.Drawing.Point(636, 456)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(14, 13)
        Me.Label89.TabIndex = 182
        Me.Label89.Text = "L"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(651, 438)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(139, 13)
        Me.Label44.TabIndex = 181
        Me.Label44.Text = "- External Relay Output"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Blue
        Me.Label46.Location = New System.Drawing.Point(636, 438)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(15, 13)
        Me.Label46.TabIndex = 180
        Me.Label46.Text = "E"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(651, 419)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(131, 13)
        Me.Label42.TabIndex = 179
        Me.Label42.Text = "- Digital Voltage Input"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(636, 419)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(15, 13)
        Me.Label43.TabIndex = 178
        Me.Label43.Text = "V"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(651, 400)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(185, 13)
        Me.Label40.TabIndex = 177
        Me.Label40.Text = "- Analog Voltage Reading Input"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(636, 400)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(15, 13)
        Me.Label41.TabIndex = 176
        Me.Label41.Text = "A"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(651, 381)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(162, 13)
        Me.Label38.TabIndex = 175
        Me.Label38.Text = "- Resistance Reading Input"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(636, 381)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(16, 13)
        Me.Label39.TabIndex = 174
        Me.Label39.Text = "R"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(651, 362)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(115, 13)
        Me.Label37.TabIndex = 173
        Me.Label37.Text = "- Dry Contact Input"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(636, 362)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(16, 13)
        Me.Label45.TabIndex = 172
        Me.Label45.Text = "D"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(10, 326)
    End Sub

End Class
