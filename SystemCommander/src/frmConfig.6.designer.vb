Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.GroupBox26.Controls.Add(Me.Label278)
        Me.GroupBox26.Controls.Add(Me.Label279)
        Me.GroupBox26.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox26.Location = New System.Drawing.Point(318, 206)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(231, 198)
        Me.GroupBox26.TabIndex = 225
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "RS-232 via USB"
        '
        'cboCFSoloCOM
        '
        Me.cboCFSoloCOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFSoloCOM.FormattingEnabled = True
        Me.cboCFSoloCOM.Items.AddRange(New Object() {"OFF", "PGM", "232"})
        Me.cboCFSoloCOM.Location = New System.Drawing.Point(106, 28)
        Me.cboCFSoloCOM.Name = "cboCFSoloCOM"
        Me.cboCFSoloCOM.Size = New System.Drawing.Size(92, 24)
        Me.cboCFSoloCOM.TabIndex = 12
        '
        'Label273
        '
        Me.Label273.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label273.AutoSize = True
        Me.Label273.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label273.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label273.Location = New System.Drawing.Point(98, 54)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(0, 15)
        Me.Label273.TabIndex = 195
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label274.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label274.Location = New System.Drawing.Point(25, 29)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(70, 15)
        Me.Label274.TabIndex = 173
        Me.Label274.Text = "COM Mode"
        Me.Label274.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlCFSoloCOM
        '
        Me.pnlCFSoloCOM.Controls.Add(Me.txtCFSoloDataBits)
        Me.pnlCFSoloCOM.Controls.Add(Me.cboCFSoloParity)
        Me.pnlCFSoloCOM.Controls.Add(Me.cboCFSoloFlowControl)
        Me.pnlCFSoloCOM.Controls.Add(Me.cboCFSoloBaudRate)
        Me.pnlCFSoloCOM.Controls.Add(Me.cboCFSoloStopBits)
        Me.pnlCFSoloCOM.Location = New System.Drawing.Point(104, 54)
        Me.pnlCFSoloCOM.Name = "pnlCFSoloCOM"
        Me.pnlCFSoloCOM.Size = New System.Drawing.Size(99, 136)
        Me.pnlCFSoloCOM.TabIndex = 222
        '
        'txtCFSoloDataBits
        '
        Me.txtCFSoloDataBits.Location = New System.Drawing.Point(2, 30)
        Me.txtCFSoloDataBits.Name = "txtCFSoloDataBits"
        Me.txtCFSoloDataBits.ReadOnly = True
        Me.txtCFSoloDataBits.Size = New System.Drawing.Size(92, 22)
        Me.txtCFSoloDataBits.TabIndex = 14
        Me.txtCFSoloDataBits.Text = "8"
        '
        'cboCFSoloParity
        '
        Me.cboCFSoloParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFSoloParity.FormattingEnabled = True
        Me.cboCFSoloParity.Items.AddRange(New Object() {"N", "O", "E"})
        Me.cboCFSoloParity.Location = New System.Drawing.Point(2, 55)
        Me.cboCFSoloParity.Name = "cboCFSoloParity"
        Me.cboCFSoloParity.Size = New System.Drawing.Size(92, 24)
        Me.cboCFSoloParity.TabIndex = 15
        '
        'cboCFSoloFlowControl
        '
        Me.cboCFSoloFlowControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFSoloFlowControl.FormattingEnabled = True
        Me.cboCFSoloFlowControl.Items.AddRange(New Object() {"0", "1"})
        Me.cboCFSoloFlowControl.Location = New System.Drawing.Point(2, 110)
        Me.cboCFSoloFlowControl.Name = "cboCFSoloFlowControl"
        Me.cboCFSoloFlowControl.Size = New System.Drawing.Size(92, 24)
        Me.cboCFSoloFlowControl.TabIndex = 17
        '
        'cboCFSoloBaudRate
        '
        Me.cboCFSoloBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFSoloBaudRate.FormattingEnabled = True
        Me.cboCFSoloBaudRate.Items.AddRange(New Object() {"100", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000", "256000"})
        Me.cboCFSoloBaudRate.Location = New System.Drawing.Point(2, 3)
        Me.cboCFSoloBaudRate.Name = "cboCFSoloBaudRate"
        Me.cboCFSoloBaudRate.Size = New System.Drawing.Size(92, 24)
        Me.cboCFSoloBaudRate.TabIndex = 13
        '
        'cboCFSoloStopBits
        '
        Me.cboCFSoloStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFSoloStopBits.FormattingEnabled = True
        Me.cboCFSoloStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.cboCFSoloStopBits.Location = New System.Drawing.Point(2, 82)
        Me.cboCFSoloStopBits.Name = "cboCFSoloStopBits"
        Me.cboCFSoloStopBits.Size = New System.Drawing.Size(92, 24)
        Me.cboCFSoloStopBits.TabIndex = 16
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label275.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label275.Location = New System.Drawing.Point(30, 57)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(65, 15)
        Me.Label275.TabIndex = 187
        Me.Label275.Text = "Baud Rate"
        Me.Label275.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label276.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label276.Location = New System.Drawing.Point(16, 166)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(75, 15)
        Me.Label276.TabIndex = 188
        Me.Label276.Text = "Flow Control"
        Me.Label276.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label277.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label277.Location = New System.Drawing.Point(39, 136)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(55, 15)
        Me.Label277.TabIndex = 186
        Me.Label277.Text = "Stop Bits"
        Me.Label277.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label278.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label278.Location = New System.Drawing.Point(37, 83)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(56, 15)
        Me.Label278.TabIndex = 183
        Me.Label278.Text = "Data Bits"
        Me.Label278.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label279.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label279.Location = New System.Drawing.Point(54, 110)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(37, 15)
        Me.Label279.TabIndex = 185
        Me.Label279.Text = "Parity"
        Me.Label279.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCFSoloRefresh
        '
        Me.btnCFSoloRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCFSoloRefresh.ForeColor = System.Drawing.Color.Green
        Me.btnCFSoloRefresh.Location = New System.Drawing.Point(647, 327)
        Me.btnCFSoloRefresh.Name = "btnCFSoloRefresh"
        Me.btnCFSoloRefresh.Size = New System.Drawing.Size(99, 29)
        Me.btnCFSoloRefresh.TabIndex = 199
        Me.btnCFSoloRefresh.Text = "Refresh"
        Me.btnCFSoloRefresh.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.pnlCFSoloLAN)
        Me.GroupBox27.Controls.Add(Me.Label280)
        Me.GroupBox27.Controls.Add(Me.Label281)
        Me.GroupBox27.Controls.Add(Me.Label282)
        Me.GroupBox27.Controls.Add(Me.chkCFSoloDHCP)
        Me.GroupBox27.Controls.Add(Me.Label283)
        Me.GroupBox27.Controls.Add(Me.Label284)
        Me.GroupBox27.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox27.Location = New System.Drawing.Point(12, 206)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(256, 198)
        Me.GroupBox27.TabIndex = 224
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Local Area Network (LAN)"
        '
        'pnlCFSoloLAN
        '
        Me.pnlCFSoloLAN.Controls.Add(Me.txtCFSoloIPAddress)
        Me.pnlCFSoloLAN.Controls.Add(Me.txtCFSoloSubnetMask)
        Me.pnlCFSoloLAN.Controls.Add(Me.txtCFSoloGateway)
        Me.pnlCFSoloLAN.Controls.Add(Me.txtCFSoloDNS)
        Me.pnlCFSoloLAN.Location = New System.Drawing.Point(105, 54)
        Me.pnlCFSoloLAN.Name = "pnlCFSoloLAN"
        Me.pnlCFSoloLAN.Size = New System.Drawing.Size(113, 118)
        Me.pnlCFSoloLAN.TabIndex = 212
        '
        'txtCFSoloIPAddress
        '
        Me.txtCFSoloIPAddress.Location = New System.Drawing.Point(2, 9)
        Me.txtCFSoloIPAddress.Name = "txtCFSoloIPAddress"
        Me.txtCFSoloIPAddress.Size = New System.Drawing.Size(107, 22)
        Me.txtCFSoloIPAddress.TabIndex = 7
        '
        'txtCFSoloSubnetMask
        '
        Me.txtCFSoloSubnetMask.Location = New System.Drawing.Point(2, 35)
        Me.txtCFSoloSubnetMask.Name = "txtCFSoloSubnetMask"
        Me.txtCFSoloSubnetMask.Size = New System.Drawing.Size(107, 22)
        Me.txtCFSoloSubnetMask.TabIndex = 8
        '
        'txtCFSoloGateway
        '
        Me.txtCFSoloGateway.Location = New System.Drawing.Point(2, 61)
        Me.txtCFSoloGateway.Name = "txtCFSoloGateway"
        Me.txtCFSoloGateway.Size = New System.Drawing.Size(107, 22)
        Me.txtCFSoloGateway.TabIndex = 9
        '
        'txtCFSoloDNS
        '
        Me.txtCFSoloDNS.Location = New System.Drawing.Point(2, 87)
        Me.txtCFSoloDNS.Name = "txtCFSoloDNS"
        Me.txtCFSoloDNS.Size = New System.Drawing.Size(107, 22)
        Me.txtCFSoloDNS.TabIndex = 10
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label280.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label280.Location = New System.Drawing.Point(52, 33)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(41, 15)
        Me.Label280.TabIndex = 167
        Me.Label280.Text = "DHCP"
        Me.Label280.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label281.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label281.Location = New System.Drawing.Point(23, 145)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(71, 15)
        Me.Label281.TabIndex = 211
        Me.Label281.Text = "DNS Server"
        Me.Label281.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label282.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label282.Location = New System.Drawing.Point(30, 66)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(65, 15)
        Me.Label282.TabIndex = 165
        Me.Label282.Text = "IP Address"
        Me.Label282.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkCFSoloDHCP
        '
        Me.chkCFSoloDHCP.AutoSize = True
        Me.chkCFSoloDHCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCFSoloDHCP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCFSoloDHCP.Location = New System.Drawing.Point(106, 34)
        Me.chkCFSoloDHCP.Name = "chkCFSoloDHCP"
        Me.chkCFSoloDHCP.Size = New System.Drawing.Size(15, 14)
        Me.chkCFSoloDHCP.TabIndex = 6
        Me.chkCFSoloDHCP.UseVisualStyleBackColor = True
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label283.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label283.Location = New System.Drawing.Point(40, 118)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(54, 15)
        Me.Label283.TabIndex = 170
        Me.Label283.Text = "Gateway"
        Me.Label283.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label284.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label284.Location = New System.Drawing.Point(16, 92)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(79, 15)
        Me.Label284.TabIndex = 168
        Me.Label284.Text = "Subnet Mask"
        Me.Label284.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCFSoloSetID
        '
        Me.btnCFSoloSetID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCFSoloSetID.ForeColor = System.Drawing.Color.Blue
        Me.btnCFSoloSetID.Location = New System.Drawing.Point(156, 26)
        Me.btnCFSoloSetID.Name = "btnCFSoloSetID"
        Me.btnCFSoloSetID.Size = New System.Drawing.Size(76, 23)
        Me.btnCFSoloSetID.TabIndex = 207
        Me.btnCFSoloSetID.Text = "Set ID"
        Me.btnCFSoloSetID.UseVisualStyleBackColor = True
        '
        'txtCFSoloMAC
        '
        Me.txtCFSoloMAC.Location = New System.Drawing.Point(86, 80)
        Me.txtCFSoloMAC.Name = "txtCFSoloMAC"
        Me.txtCFSoloMAC.ReadOnly = True
        Me.txtCFSoloMAC.Size = New System.Drawing.Size(166, 22)
        Me.txtCFSoloMAC.TabIndex = 2
        '
        'GroupBox28
        '
        ' The clock controls are anchored Top Left, not None: Mono moves None-anchored controls off their places.
        Me.GroupBox28.Controls.Add(Me.dtCFSoloTMETime)
        Me.GroupBox28.Controls.Add(Me.Label285)
        Me.GroupBox28.Controls.Add(Me.Label286)
        Me.GroupBox28.Controls.Add(Me.Label287)
        Me.GroupBox28.Controls.Add(Me.chkCFSoloSyncNTP)
        Me.GroupBox28.Controls.Add(Me.chkCFSoloSyncPCTime)
        Me.GroupBox28.Controls.Add(Me.cboCFSoloNTPServer)
        Me.GroupBox28.Controls.Add(Me.cboCFSoloTimeZone)
        Me.GroupBox28.Controls.Add(Me.Label288)
        Me.GroupBox28.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox28.Location = New System.Drawing.Point(318, 16)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(342, 147)
        Me.GroupBox28.TabIndex = 223
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Real Time Clock"
        '
        'dtCFSoloTMETime
        '
        Me.dtCFSoloTMETime.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.dtCFSoloTMETime.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtCFSoloTMETime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtCFSoloTMETime.Location = New System.Drawing.Point(101, 33)
        Me.dtCFSoloTMETime.Name = "dtCFSoloTMETime"
        Me.dtCFSoloTMETime.Size = New System.Drawing.Size(164, 22)
        Me.dtCFSoloTMETime.TabIndex = 1
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label285.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label285.Location = New System.Drawing.Point(13, 33)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(64, 15)
        Me.Label285.TabIndex = 204
        Me.Label285.Text = "Date/Time"
        Me.Label285.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label286.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label286.Location = New System.Drawing.Point(13, 59)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(66, 15)
        Me.Label286.TabIndex = 205
        Me.Label286.Text = "Time Zone"
        Me.Label286.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label287.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label287.Location = New System.Drawing.Point(14, 87)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(60, 15)
        Me.Label287.TabIndex = 217
        Me.Label287.Text = "Sync NTP"
        Me.Label287.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkCFSoloSyncNTP
        '
        Me.chkCFSoloSyncNTP.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.chkCFSoloSyncNTP.AutoSize = True
        Me.chkCFSoloSyncNTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCFSoloSyncNTP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCFSoloSyncNTP.Location = New System.Drawing.Point(103, 91)
        Me.chkCFSoloSyncNTP.Name = "chkCFSoloSyncNTP"
        Me.chkCFSoloSyncNTP.Size = New System.Drawing.Size(15, 14)
        Me.chkCFSoloSyncNTP.TabIndex = 3
        Me.chkCFSoloSyncNTP.UseVisualStyleBackColor = True
        '
        'chkCFSoloSyncPCTime
        '
        Me.chkCFSoloSyncPCTime.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.chkCFSoloSyncPCTime.AutoSize = True
        Me.chkCFSoloSyncPCTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCFSoloSyncPCTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCFSoloSyncPCTime.Location = New System.Drawing.Point(16, 118)
        Me.chkCFSoloSyncPCTime.Name = "chkCFSoloSyncPCTime"
        Me.chkCFSoloSyncPCTime.Size = New System.Drawing.Size(15, 14)
        Me.chkCFSoloSyncPCTime.TabIndex = 5
        Me.chkCFSoloSyncPCTime.UseVisualStyleBackColor = True
        '
        'cboCFSoloNTPServer
        '
        Me.cboCFSoloNTPServer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.cboCFSoloNTPServer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFSoloNTPServer.FormattingEnabled = True
        Me.cboCFSoloNTPServer.Items.AddRange(New Object() {"pool.ntp.org", "europe.pool.ntp.org", "asia.pool.ntp.org", "oceania.pool.ntp.org", "north-america.pool.ntp.org", "south-america.pool.ntp.org", "africa.pool.ntp.org"})
        Me.cboCFSoloNTPServer.Location = New System.Drawing.Point(119, 86)
        Me.cboCFSoloNTPServer.Name = "cboCFSoloNTPServer"
        Me.cboCFSoloNTPServer.Size = New System.Drawing.Size(198, 24)
        Me.cboCFSoloNTPServer.TabIndex = 4
        '
        'cboCFSoloTimeZone
        '
        Me.cboCFSoloTimeZone.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.cboCFSoloTimeZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFSoloTimeZone.FormattingEnabled = True
        Me.cboCFSoloTimeZone.Items.AddRange(New Object() {"PGM", "232"})
        Me.cboCFSoloTimeZone.Location = New System.Drawing.Point(101, 59)
        Me.cboCFSoloTimeZone.Name = "cboCFSoloTimeZone"
        Me.cboCFSoloTimeZone.Size = New System.Drawing.Size(164, 24)
        Me.cboCFSoloTimeZone.TabIndex = 2
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label288.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label288.Location = New System.Drawing.Point(32, 117)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(159, 15)
        Me.Label288.TabIndex = 221
        Me.Label288.Text = "Sync to PC Time when Save"
        Me.Label288.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCFSoloSerialNo
        '
        Me.txtCFSoloSerialNo.Location = New System.Drawing.Point(86, 54)
        Me.txtCFSoloSerialNo.Name = "txtCFSoloSerialNo"
        Me.txtCFSoloSerialNo.ReadOnly = True
        Me.txtCFSoloSerialNo.Size = New System.Drawing.Size(70, 22)
        Me.txtCFSoloSerialNo.TabIndex = 1
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label290.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label290.Location = New System.Drawing.Point(44, 83)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(33, 15)
        Me.Label290.TabIndex = 180
        Me.Label290.Text = "MAC"
        Me.Label290.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label291.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label291.Location = New System.Drawing.Point(50, 56)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(27, 15)
        Me.Label291.TabIndex = 208
        Me.Label291.Text = "S/N"
        Me.Label291.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label292.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label292.Location = New System.Drawing.Point(19, 28)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(60, 15)
        Me.Label292.TabIndex = 179
        Me.Label292.Text = "CFLink ID"
        Me.Label292.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label293.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label293.Location = New System.Drawing.Point(160, 56)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(28, 15)
        Me.Label293.TabIndex = 219
        Me.Label293.Text = "F/W"
        '
        'txtCFSoloVer
        '
        Me.txtCFSoloVer.Location = New System.Drawing.Point(195, 53)
        Me.txtCFSoloVer.Name = "txtCFSoloVer"
        Me.txtCFSoloVer.ReadOnly = True
        Me.txtCFSoloVer.Size = New System.Drawing.Size(57, 22)
        Me.txtCFSoloVer.TabIndex = 218
        '
        'txtCFSoloCFLinkID
        '
        Me.txtCFSoloCFLinkID.Hexadecimal = True
        Me.txtCFSoloCFLinkID.Location = New System.Drawing.Point(86, 26)
        Me.txtCFSoloCFLinkID.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.txtCFSoloCFLinkID.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtCFSoloCFLinkID.Name = "txtCFSoloCFLinkID"
        Me.txtCFSoloCFLinkID.Size = New System.Drawing.Size(64, 22)
        Me.txtCFSoloCFLinkID.TabIndex = 1
        Me.txtCFSoloCFLinkID.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'imgTabs
        '
        Me.imgTabs.ImageStream = CType(resources.GetObject("imgTabs.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTabs.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTabs.Images.SetKeyName(0, "16x16_warning.png")
        Me.imgTabs.Images.SetKeyName(1, "16x16_tick.png")
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(41, 63)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(89, 20)
        Me.lblMessage.TabIndex = 1
        Me.lblMessage.Text = "lblMessage"
        Me.lblMessage.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblDeviceModel, Me.lblDeviceDesc})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1077, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'lblDeviceModel
        '
        Me.lblDeviceModel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeviceModel.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblDeviceModel.Name = "lblDeviceModel"
        Me.lblDeviceModel.Size = New System.Drawing.Size(97, 22)
        Me.lblDeviceModel.Text = "lblDeviceModel"
        '
        'lblDeviceDesc
        '
        Me.lblDeviceDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeviceDesc.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceDesc.Name = "lblDeviceDesc"
        Me.lblDeviceDesc.Size = New System.Drawing.Size(80, 22)
        Me.lblDeviceDesc.Text = "lblDeviceDesc"
        '
        'txtLog
        '
        Me.txtLog.AllowDrop = True
        Me.txtLog.AllowSeveralTextStyleDrawing = True
        Me.txtLog.AutoScrollMinSize = New System.Drawing.Size(0, 15)
        Me.txtLog.BackBrush = Nothing
        Me.txtLog.ContextMenuStrip = Me.cmsLog
        Me.txtLog.CurrentLineColor = System.Drawing.Color.Black
        Me.txtLog.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLog.DelayedTextChangedInterval = 1
        Me.txtLog.DisabledColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLog.LineInterval = 1
        Me.txtLog.Location = New System.Drawing.Point(0, 0)
        Me.txtLog.Name = "txtLog"
        Me.txtLog.Paddings = New System.Windows.Forms.Padding(0)
        Me.txtLog.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLog.Size = New System.Drawing.Size(1077, 121)
        Me.txtLog.TabIndex = 0
        Me.txtLog.WordWrap = True
        Me.txtLog.WordWrapMode = FastColoredTextBoxNS.WordWrapMode.CharWrapControlWidth
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.DefaultExt = "hex"
        '
        'cmsIRM
        '
        Me.cmsIRM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIRMRemove, Me.mnuIRMSaveCFIR, Me.mnuIRMEditFile})
        Me.cmsIRM.Name = "cmsOfflineDevice"
        Me.cmsIRM.Size = New System.Drawing.Size(177, 70)
        '
        'mnuIRMRemove
        '
        Me.mnuIRMRemove.Name = "mnuIRMRemove"
        Me.mnuIRMRemove.Size = New System.Drawing.Size(176, 22)
        Me.mnuIRMRemove.Text = "Remove"
        '
        'mnuIRMSaveCFIR
        '
        Me.mnuIRMSaveCFIR.Name = "mnuIRMSaveCFIR"
        Me.mnuIRMSaveCFIR.Size = New System.Drawing.Size(176, 22)
        Me.mnuIRMSaveCFIR.Text = "Save To File (.cfir)..."
        '
        'mnuIRMEditFile
        '
        Me.mnuIRMEditFile.Name = "mnuIRMEditFile"
        Me.mnuIRMEditFile.Size = New System.Drawing.Size(176, 22)
        Me.mnuIRMEditFile.Text = "Edit IR File..."
        '
        'cmsMacro
        '
        Me.cmsMacro.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditMacro, Me.mnuRemoveMacro, Me.mnuDuplicateMacro, Me.ToolStripSeparator5, Me.mnuAddAction, Me.mnuClearAction, Me.mnuTestMacro})
        Me.cmsMacro.Name = "cmnuNetworkNode"
        Me.cmsMacro.Size = New System.Drawing.Size(145, 142)
        '
        'mnuEditMacro
        '
        Me.mnuEditMacro.Name = "mnuEditMacro"
        Me.mnuEditMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuEditMacro.Text = "Edit"
        '
        'mnuRemoveMacro
        '
        Me.mnuRemoveMacro.Name = "mnuRemoveMacro"
        Me.mnuRemoveMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuRemoveMacro.Text = "Remove"
        '
        'mnuDuplicateMacro
        '
        Me.mnuDuplicateMacro.Name = "mnuDuplicateMacro"
        Me.mnuDuplicateMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuDuplicateMacro.Text = "Duplicate"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(141, 6)
        '
        'mnuAddAction
        '
        Me.mnuAddAction.Name = "mnuAddAction"
        Me.mnuAddAction.Size = New System.Drawing.Size(144, 22)
        Me.mnuAddAction.Text = "Add Action"
        '
        'mnuClearAction
        '
        Me.mnuClearAction.Name = "mnuClearAction"
        Me.mnuClearAction.Size = New System.Drawing.Size(144, 22)
        Me.mnuClearAction.Text = "Clear Actions"
        '
        'mnuTestMacro
        '
        Me.mnuTestMacro.Name = "mnuTestMacro"
        Me.mnuTestMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuTestMacro.Text = "Test Macro"
        '
        'cmsAction
        '
        Me.cmsAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditAction, Me.mnuRemoveAction, Me.mnuDuplicateAction, Me.ToolStripSeparator6, Me.mnuMoveUpAction, Me.mnuMoveDownAction, Me.ToolStripSeparator13, Me.mnuTestAction})
        Me.cmsAction.Name = "cmnuNetworkNode"
        Me.cmsAction.Size = New System.Drawing.Size(157, 148)
        '
        'mnuEditAction
        '
        Me.mnuEditAction.Name = "mnuEditAction"
        Me.mnuEditAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuEditAction.Text = "Edit"
        '
        'mnuRemoveAction
        '
        Me.mnuRemoveAction.Name = "mnuRemoveAction"
        Me.mnuRemoveAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuRemoveAction.Text = "Remove"
        '
        'mnuDuplicateAction
        '
        Me.mnuDuplicateAction.Name = "mnuDuplicateAction"
        Me.mnuDuplicateAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuDuplicateAction.Text = "Duplicate"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(153, 6)
        '
        'mnuMoveUpAction
        '
        Me.mnuMoveUpAction.Name = "mnuMoveUpAction"
        Me.mnuMoveUpAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuMoveUpAction.Text = "Move Up"
        '
        'mnuMoveDownAction
        '
        Me.mnuMoveDownAction.Name = "mnuMoveDownAction"
        Me.mnuMoveDownAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuMoveDownAction.Text = "Move Down"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(153, 6)
        '
        'mnuTestAction
        '
        Me.mnuTestAction.Name = "mnuTestAction"
        Me.mnuTestAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuTestAction.Text = "Test Command"
        '
        'cmsHolMacro
        '
        Me.cmsHolMacro.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditHolMacro, Me.mnuRemoveHolMacro, Me.mnuDuplicateHolMacro, Me.ToolStripSeparator7, Me.mnuAddHolAction, Me.mnuClearHolAction})
        Me.cmsHolMacro.Name = "cmnuNetworkNode"
        Me.cmsHolMacro.Size = New System.Drawing.Size(145, 120)
        '
        'mnuEditHolMacro
        '
        Me.mnuEditHolMacro.Name = "mnuEditHolMacro"
        Me.mnuEditHolMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuEditHolMacro.Text = "Edit"
        '
        'mnuRemoveHolMacro
        '
        Me.mnuRemoveHolMacro.Name = "mnuRemoveHolMacro"
        Me.mnuRemoveHolMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuRemoveHolMacro.Text = "Remove"
        '
        'mnuDuplicateHolMacro
        '
        Me.mnuDuplicateHolMacro.Name = "mnuDuplicateHolMacro"
        Me.mnuDuplicateHolMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuDuplicateHolMacro.Text = "Duplicate"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(141, 6)
        '
        'mnuAddHolAction
        '
        Me.mnuAddHolAction.Name = "mnuAddHolAction"
        Me.mnuAddHolAction.Size = New System.Drawing.Size(144, 22)
        Me.mnuAddHolAction.Text = "Add Action"
        '
        'mnuClearHolAction
        '
        Me.mnuClearHolAction.Name = "mnuClearHolAction"
        Me.mnuClearHolAction.Size = New System.Drawing.Size(144, 22)
        Me.mnuClearHolAction.Text = "Clear Actions"
        '
        'cmsHolAction
        '
        Me.cmsHolAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditHolAction, Me.mnuRemoveHolAction, Me.mnuDuplicateHolAction, Me.ToolStripSeparator16, Me.mnuTestHolAction})
        Me.cmsHolAction.Name = "cmnuNetworkNode"
        Me.cmsHolAction.Size = New System.Drawing.Size(157, 98)
        '
        'mnuEditHolAction
        '
        Me.mnuEditHolAction.Name = "mnuEditHolAction"
        Me.mnuEditHolAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuEditHolAction.Text = "Edit"
        '
        'mnuRemoveHolAction
        '
        Me.mnuRemoveHolAction.Name = "mnuRemoveHolAction"
        Me.mnuRemoveHolAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuRemoveHolAction.Text = "Remove"
        '
        'mnuDuplicateHolAction
        '
        Me.mnuDuplicateHolAction.Name = "mnuDuplicateHolAction"
        Me.mnuDuplicateHolAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuDuplicateHolAction.Text = "Duplicate"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(153, 6)
        '
        'mnuTestHolAction
        '
        Me.mnuTestHolAction.Name = "mnuTestHolAction"
        Me.mnuTestHolAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuTestHolAction.Text = "Test Command"
        '
        'cmsSchAction
        '
        Me.cmsSchAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditSchAction, Me.mnuRemoveSchAction, Me.mnuDuplicateSchAction, Me.ToolStripSeparator8, Me.mnuSchMoveUpAction, Me.mnuSchMoveDownAction, Me.ToolStripSeparator15, Me.mnuTestSchAction})
        Me.cmsSchAction.Name = "cmnuNetworkNode"
        Me.cmsSchAction.Size = New System.Drawing.Size(157, 148)
        '
        'mnuEditSchAction
        '
        Me.mnuEditSchAction.Name = "mnuEditSchAction"
        Me.mnuEditSchAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuEditSchAction.Text = "Edit"
        '
        'mnuRemoveSchAction
        '
        Me.mnuRemoveSchAction.Name = "mnuRemoveSchAction"
        Me.mnuRemoveSchAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuRemoveSchAction.Text = "Remove"
        '
        'mnuDuplicateSchAction
        '
        Me.mnuDuplicateSchAction.Name = "mnuDuplicateSchAction"
        Me.mnuDuplicateSchAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuDuplicateSchAction.Text = "Duplicate"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(153, 6)
        '
        'mnuSchMoveUpAction
        '
        Me.mnuSchMoveUpAction.Name = "mnuSchMoveUpAction"
        Me.mnuSchMoveUpAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuSchMoveUpAction.Text = "Move Up"
        '
        'mnuSchMoveDownAction
        '
        Me.mnuSchMoveDownAction.Name = "mnuSchMoveDownAction"
        Me.mnuSchMoveDownAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuSchMoveDownAction.Text = "Move Down"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(153, 6)
        '
        'mnuTestSchAction
        '
        Me.mnuTestSchAction.Name = "mnuTestSchAction"
        Me.mnuTestSchAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuTestSchAction.Text = "Test Command"
        '
        'cmsSchMacro
        '
        Me.cmsSchMacro.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditSchMacro, Me.mnuRemoveSchMacro, Me.mnuDuplicateSchMacro, Me.ToolStripSeparator9, Me.mnuAddSchAction, Me.mnuClearSchAction})
        Me.cmsSchMacro.Name = "cmnuNetworkNode"
        Me.cmsSchMacro.Size = New System.Drawing.Size(145, 120)
        '
        'mnuEditSchMacro
        '
        Me.mnuEditSchMacro.Name = "mnuEditSchMacro"
        Me.mnuEditSchMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuEditSchMacro.Text = "Edit"
        '
        'mnuRemoveSchMacro
        '
        Me.mnuRemoveSchMacro.Name = "mnuRemoveSchMacro"
        Me.mnuRemoveSchMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuRemoveSchMacro.Text = "Remove"
        '
        'mnuDuplicateSchMacro
        '
        Me.mnuDuplicateSchMacro.Name = "mnuDuplicateSchMacro"
        Me.mnuDuplicateSchMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuDuplicateSchMacro.Text = "Duplicate"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(141, 6)
        '
        'mnuAddSchAction
        '
        Me.mnuAddSchAction.Name = "mnuAddSchAction"
        Me.mnuAddSchAction.Size = New System.Drawing.Size(144, 22)
        Me.mnuAddSchAction.Text = "Add Action"
        '
        'mnuClearSchAction
        '
        Me.mnuClearSchAction.Name = "mnuClearSchAction"
        Me.mnuClearSchAction.Size = New System.Drawing.Size(144, 22)
        Me.mnuClearSchAction.Text = "Clear Actions"
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuNetwork, Me.mnuLog, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1302, 24)
        Me.mnuMain.TabIndex = 50
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExportProject, Me.ToolStripSeparator2, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuExportProject
        '
        Me.mnuExportProject.Name = "mnuExportProject"
        Me.mnuExportProject.Size = New System.Drawing.Size(220, 22)
        Me.mnuExportProject.Text = "Export Discovered Devices..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(217, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(220, 22)
        Me.mnuExit.Text = "&Exit"
        '
        'mnuNetwork
        '
        Me.mnuNetwork.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettings, Me.mnuGoOnline, Me.mnuGoOffline, Me.ToolStripSeparator12, Me.mnuFirmwareCheck, Me.mnuUpdateFirmwareMulti, Me.mnuUpdateFirmwareSingle})
        Me.mnuNetwork.Name = "mnuNetwork"
        Me.mnuNetwork.Size = New System.Drawing.Size(111, 20)
        Me.mnuNetwork.Text = "&Communications"
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuSettings.Size = New System.Drawing.Size(228, 22)
        Me.mnuSettings.Text = "&Settings..."
        '
        'mnuGoOnline
        '
        Me.mnuGoOnline.Name = "mnuGoOnline"
        Me.mnuGoOnline.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuGoOnline.Size = New System.Drawing.Size(228, 22)
        Me.mnuGoOnline.Text = "&Go Online"
        '
        'mnuGoOffline
        '
        Me.mnuGoOffline.Enabled = False
        Me.mnuGoOffline.Name = "mnuGoOffline"
        Me.mnuGoOffline.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuGoOffline.Size = New System.Drawing.Size(228, 22)
        Me.mnuGoOffline.Text = "Go Offline"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(225, 6)
        '
        'mnuFirmwareCheck
        '
        Me.mnuFirmwareCheck.Name = "mnuFirmwareCheck"
        Me.mnuFirmwareCheck.Size = New System.Drawing.Size(228, 22)
        Me.mnuFirmwareCheck.Text = "Check for Latest Firmware..."
        '
        'mnuUpdateFirmwareMulti
        '
        Me.mnuUpdateFirmwareMulti.Enabled = False
        Me.mnuUpdateFirmwareMulti.Name = "mnuUpdateFirmwareMulti"
        Me.mnuUpdateFirmwareMulti.Size = New System.Drawing.Size(228, 22)
        Me.mnuUpdateFirmwareMulti.Text = "Update Firmware (Multiple)..."
        '
        'mnuUpdateFirmwareSingle
        '
        Me.mnuUpdateFirmwareSingle.Enabled = False
        Me.mnuUpdateFirmwareSingle.Name = "mnuUpdateFirmwareSingle"
        Me.mnuUpdateFirmwareSingle.Size = New System.Drawing.Size(228, 22)
        Me.mnuUpdateFirmwareSingle.Text = "Update Firmware (Single)..."
        '
        'mnuLog
        '
        Me.mnuLog.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainClearLog, Me.mnuMainSaveLog, Me.mnuMainGoToEnd})
        Me.mnuLog.Name = "mnuLog"
        Me.mnuLog.Size = New System.Drawing.Size(39, 20)
        Me.mnuLog.Text = "&Log"
        '
        'mnuMainClearLog
        '
        Me.mnuMainClearLog.Name = "mnuMainClearLog"
        Me.mnuMainClearLog.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuMainClearLog.Size = New System.Drawing.Size(161, 22)
        Me.mnuMainClearLog.Text = "Clear Log"
        '
        'mnuMainSaveLog
        '
        Me.mnuMainSaveLog.Name = "mnuMainSaveLog"
        Me.mnuMainSaveLog.Size = New System.Drawing.Size(161, 22)
        Me.mnuMainSaveLog.Text = "Save Log As..."
        '
        'mnuMainGoToEnd
        '
        Me.mnuMainGoToEnd.Name = "mnuMainGoToEnd"
        Me.mnuMainGoToEnd.Size = New System.Drawing.Size(161, 22)
        Me.mnuMainGoToEnd.Text = "Go To End"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout, Me.mnuWhatDoesThisDo})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(193, 22)
        Me.mnuAbout.Text = "&About..."
        '
        'mnuWhatDoesThisDo
        '
        Me.mnuWhatDoesThisDo.Name = "mnuWhatDoesThisDo"
        Me.mnuWhatDoesThisDo.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuWhatDoesThisDo.Size = New System.Drawing.Size(193, 22)
        Me.mnuWhatDoesThisDo.Text = "What does this do?"
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.ProgressBar1)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.Button7)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage3.TabIndex = 11
        Me.TabPage3.Text = "Rules"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.ForeColor = System.Drawing.Color.LawnGreen
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 524)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(1036, 17)
        Me.ProgressBar1.TabIndex = 225
        Me.ProgressBar1.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(833, 407)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(158, 29)
        Me.Button1.TabIndex = 226
        Me.Button1.Text = "Clear Device"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Button2)
        Me.GroupBox6.Controls.Add(Me.Button3)
        Me.GroupBox6.Controls.Add(Me.DataGridView1)
        Me.GroupBox6.Controls.Add(Me.Button4)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.Button6)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(816, 219)
        Me.GroupBox6.TabIndex = 224
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Rules"
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(283, 25)
        Me.Button2.Name = "Button2"
    End Sub
End Class
