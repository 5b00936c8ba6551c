<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNetworkSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNetworkSettings))
        Me.lblMode = New System.Windows.Forms.Label()
        Me.radEthernet = New System.Windows.Forms.RadioButton()
        Me.radCOMPort = New System.Windows.Forms.RadioButton()
        Me.grpEthernet = New System.Windows.Forms.GroupBox()
        Me.lblEthernetMode = New System.Windows.Forms.Label()
        Me.cboIPAddress = New System.Windows.Forms.ComboBox()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.lblPortTCP = New System.Windows.Forms.Label()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.radTCP = New System.Windows.Forms.RadioButton()
        Me.radUDP = New System.Windows.Forms.RadioButton()
        Me.grpCOMSettings = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.cboPorts = New System.Windows.Forms.ComboBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkShowAllLogs = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.grpEthernet.SuspendLayout()
        Me.grpCOMSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMode
        '
        Me.lblMode.Location = New System.Drawing.Point(13, 13)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(112, 13)
        Me.lblMode.TabIndex = 0
        Me.lblMode.Text = "Communication Mode:"
        '
        'radEthernet
        '
        Me.radEthernet.Checked = True
        Me.radEthernet.Location = New System.Drawing.Point(131, 11)
        Me.radEthernet.Name = "radEthernet"
        Me.radEthernet.Size = New System.Drawing.Size(65, 17)
        Me.radEthernet.TabIndex = 1
        Me.radEthernet.TabStop = True
        Me.radEthernet.Text = "Ethernet"
        Me.radEthernet.UseVisualStyleBackColor = True
        '
        'radCOMPort
        '
        Me.radCOMPort.AutoSize = True
        Me.radCOMPort.Location = New System.Drawing.Point(131, 34)
        Me.radCOMPort.Name = "radCOMPort"
        Me.radCOMPort.Size = New System.Drawing.Size(106, 17)
        Me.radCOMPort.TabIndex = 2
        Me.radCOMPort.Text = "COM Port (Serial)"
        Me.radCOMPort.UseVisualStyleBackColor = True
        '
        'grpEthernet
        '
        Me.grpEthernet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEthernet.Controls.Add(Me.Button1)
        Me.grpEthernet.Controls.Add(Me.lblEthernetMode)
        Me.grpEthernet.Controls.Add(Me.cboIPAddress)
        Me.grpEthernet.Controls.Add(Me.txtPort)
        Me.grpEthernet.Controls.Add(Me.lblPortTCP)
        Me.grpEthernet.Controls.Add(Me.lblIP)
        Me.grpEthernet.Controls.Add(Me.radTCP)
        Me.grpEthernet.Controls.Add(Me.radUDP)
        Me.grpEthernet.ForeColor = System.Drawing.Color.Blue
        Me.grpEthernet.Location = New System.Drawing.Point(12, 57)
        Me.grpEthernet.Name = "grpEthernet"
        Me.grpEthernet.Size = New System.Drawing.Size(246, 124)
        Me.grpEthernet.TabIndex = 3
        Me.grpEthernet.TabStop = False
        Me.grpEthernet.Text = "Ethernet Settings"
        '
        'lblEthernetMode
        '
        Me.lblEthernetMode.AutoSize = True
        Me.lblEthernetMode.ForeColor = System.Drawing.Color.Black
        Me.lblEthernetMode.Location = New System.Drawing.Point(11, 21)
        Me.lblEthernetMode.Name = "lblEthernetMode"
        Me.lblEthernetMode.Size = New System.Drawing.Size(80, 13)
        Me.lblEthernetMode.TabIndex = 10
        Me.lblEthernetMode.Text = "Ethernet Mode:"
        '
        'cboIPAddress
        '
        Me.cboIPAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboIPAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIPAddress.FormattingEnabled = True
        Me.cboIPAddress.Location = New System.Drawing.Point(97, 65)
        Me.cboIPAddress.Name = "cboIPAddress"
        Me.cboIPAddress.Size = New System.Drawing.Size(143, 21)
        Me.cboIPAddress.TabIndex = 9
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(97, 94)
        Me.txtPort.MaxLength = 5
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(64, 20)
        Me.txtPort.TabIndex = 8
        Me.txtPort.Text = "10207"
        '
        'lblPortTCP
        '
        Me.lblPortTCP.AutoSize = True
        Me.lblPortTCP.ForeColor = System.Drawing.Color.Black
        Me.lblPortTCP.Location = New System.Drawing.Point(62, 97)
        Me.lblPortTCP.Name = "lblPortTCP"
        Me.lblPortTCP.Size = New System.Drawing.Size(29, 13)
        Me.lblPortTCP.TabIndex = 7
        Me.lblPortTCP.Text = "Port:"
        '
        'lblIP
        '
        Me.lblIP.AutoSize = True
        Me.lblIP.ForeColor = System.Drawing.Color.Black
        Me.lblIP.Location = New System.Drawing.Point(11, 68)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(80, 13)
        Me.lblIP.TabIndex = 5
        Me.lblIP.Text = "Select Adapter:"
        '
        'radTCP
        '
        Me.radTCP.AutoSize = True
        Me.radTCP.ForeColor = System.Drawing.Color.Black
        Me.radTCP.Location = New System.Drawing.Point(97, 42)
        Me.radTCP.Name = "radTCP"
        Me.radTCP.Size = New System.Drawing.Size(143, 17)
        Me.radTCP.TabIndex = 4
        Me.radTCP.Text = "TCP (UDP for Discovery)"
        Me.radTCP.UseVisualStyleBackColor = True
        '
        'radUDP
        '
        Me.radUDP.AutoSize = True
        Me.radUDP.Checked = True
        Me.radUDP.ForeColor = System.Drawing.Color.Black
        Me.radUDP.Location = New System.Drawing.Point(97, 19)
        Me.radUDP.Name = "radUDP"
        Me.radUDP.Size = New System.Drawing.Size(70, 17)
        Me.radUDP.TabIndex = 3
        Me.radUDP.TabStop = True
        Me.radUDP.Text = "UDP only"
        Me.radUDP.UseVisualStyleBackColor = True
        '
        'grpCOMSettings
        '
        Me.grpCOMSettings.Controls.Add(Me.btnRefresh)
        Me.grpCOMSettings.Controls.Add(Me.cboPorts)
        Me.grpCOMSettings.Controls.Add(Me.lblPort)
        Me.grpCOMSettings.ForeColor = System.Drawing.Color.Blue
        Me.grpCOMSettings.Location = New System.Drawing.Point(12, 187)
        Me.grpCOMSettings.Name = "grpCOMSettings"
        Me.grpCOMSettings.Size = New System.Drawing.Size(246, 75)
        Me.grpCOMSettings.TabIndex = 4
        Me.grpCOMSettings.TabStop = False
        Me.grpCOMSettings.Text = "COM Port Settings"
        '
        'btnRefresh
        '
        Me.btnRefresh.AutoSize = True
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefresh.Location = New System.Drawing.Point(154, 44)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(86, 23)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Refresh Ports"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'cboPorts
        '
        Me.cboPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPorts.FormattingEnabled = True
        Me.cboPorts.Location = New System.Drawing.Point(97, 17)
        Me.cboPorts.Name = "cboPorts"
        Me.cboPorts.Size = New System.Drawing.Size(143, 21)
        Me.cboPorts.Sorted = True
        Me.cboPorts.TabIndex = 1
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPort.Location = New System.Drawing.Point(62, 20)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(29, 13)
        Me.lblPort.TabIndex = 0
        Me.lblPort.Text = "Port:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(102, 296)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(183, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkShowAllLogs
        '
        Me.chkShowAllLogs.AutoSize = True
        Me.chkShowAllLogs.Location = New System.Drawing.Point(125, 268)
        Me.chkShowAllLogs.Name = "chkShowAllLogs"
        Me.chkShowAllLogs.Size = New System.Drawing.Size(127, 17)
        Me.chkShowAllLogs.TabIndex = 5
        Me.chkShowAllLogs.Text = "Log All CFLink Traffic"
        Me.chkShowAllLogs.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(167, 92)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Refresh List"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmNetworkSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 331)
        Me.Controls.Add(Me.chkShowAllLogs)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpCOMSettings)
        Me.Controls.Add(Me.grpEthernet)
        Me.Controls.Add(Me.radCOMPort)
        Me.Controls.Add(Me.radEthernet)
        Me.Controls.Add(Me.lblMode)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNetworkSettings"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Network Settings"
        Me.grpEthernet.ResumeLayout(False)
        Me.grpEthernet.PerformLayout()
        Me.grpCOMSettings.ResumeLayout(False)
        Me.grpCOMSettings.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents radEthernet As System.Windows.Forms.RadioButton
    Friend WithEvents radCOMPort As System.Windows.Forms.RadioButton
    Friend WithEvents grpEthernet As System.Windows.Forms.GroupBox
    Friend WithEvents grpCOMSettings As System.Windows.Forms.GroupBox
    Friend WithEvents cboPorts As System.Windows.Forms.ComboBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents radTCP As System.Windows.Forms.RadioButton
    Friend WithEvents radUDP As System.Windows.Forms.RadioButton
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents lblPortTCP As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkShowAllLogs As System.Windows.Forms.CheckBox
    Friend WithEvents cboIPAddress As System.Windows.Forms.ComboBox
    Friend WithEvents lblEthernetMode As System.Windows.Forms.Label
    Friend WithEvents Button1 As Button
End Class
