<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConnectionSettings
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.tabModes = New System.Windows.Forms.TabControl()
        Me.tabEthernet = New System.Windows.Forms.TabPage()
        Me.btnRefreshAdapters = New System.Windows.Forms.Button()
        Me.cboAdapter = New System.Windows.Forms.ComboBox()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.lblPortTCP = New System.Windows.Forms.Label()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.tabDirectTCP = New System.Windows.Forms.TabPage()
        Me.lblTest = New System.Windows.Forms.Label()
        Me.btnTestTCP = New System.Windows.Forms.Button()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.txtTCPPort = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabSerial = New System.Windows.Forms.TabPage()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.cboPorts = New System.Windows.Forms.ComboBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.chkShowAllLogs = New System.Windows.Forms.CheckBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tabModes.SuspendLayout()
        Me.tabEthernet.SuspendLayout()
        Me.tabDirectTCP.SuspendLayout()
        Me.tabSerial.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(127, 190)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'tabModes
        '
        Me.tabModes.Controls.Add(Me.tabEthernet)
        Me.tabModes.Controls.Add(Me.tabDirectTCP)
        Me.tabModes.Controls.Add(Me.tabSerial)
        Me.tabModes.Location = New System.Drawing.Point(12, 33)
        Me.tabModes.Name = "tabModes"
        Me.tabModes.SelectedIndex = 0
        Me.tabModes.Size = New System.Drawing.Size(263, 131)
        Me.tabModes.TabIndex = 1
        '
        'tabEthernet
        '
        Me.tabEthernet.Controls.Add(Me.btnRefreshAdapters)
        Me.tabEthernet.Controls.Add(Me.cboAdapter)
        Me.tabEthernet.Controls.Add(Me.txtPort)
        Me.tabEthernet.Controls.Add(Me.lblPortTCP)
        Me.tabEthernet.Controls.Add(Me.lblIP)
        Me.tabEthernet.Location = New System.Drawing.Point(4, 22)
        Me.tabEthernet.Name = "tabEthernet"
        Me.tabEthernet.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEthernet.Size = New System.Drawing.Size(255, 105)
        Me.tabEthernet.TabIndex = 0
        Me.tabEthernet.Text = "UDP"
        Me.tabEthernet.UseVisualStyleBackColor = True
        '
        'btnRefreshAdapters
        '
        Me.btnRefreshAdapters.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshAdapters.AutoSize = True
        Me.btnRefreshAdapters.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefreshAdapters.Location = New System.Drawing.Point(179, 38)
        Me.btnRefreshAdapters.Name = "btnRefreshAdapters"
        Me.btnRefreshAdapters.Size = New System.Drawing.Size(73, 23)
        Me.btnRefreshAdapters.TabIndex = 4
        Me.btnRefreshAdapters.Text = "Refresh List"
        Me.btnRefreshAdapters.UseVisualStyleBackColor = True
        '
        'cboAdapter
        '
        Me.cboAdapter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAdapter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdapter.FormattingEnabled = True
        Me.cboAdapter.Location = New System.Drawing.Point(89, 11)
        Me.cboAdapter.Name = "cboAdapter"
        Me.cboAdapter.Size = New System.Drawing.Size(163, 21)
        Me.cboAdapter.TabIndex = 1
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(89, 40)
        Me.txtPort.MaxLength = 5
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(64, 20)
        Me.txtPort.TabIndex = 3
        Me.txtPort.Text = "10207"
        '
        'lblPortTCP
        '
        Me.lblPortTCP.AutoSize = True
        Me.lblPortTCP.ForeColor = System.Drawing.Color.Black
        Me.lblPortTCP.Location = New System.Drawing.Point(54, 43)
        Me.lblPortTCP.Name = "lblPortTCP"
        Me.lblPortTCP.Size = New System.Drawing.Size(29, 13)
        Me.lblPortTCP.TabIndex = 2
        Me.lblPortTCP.Text = "Port:"
        '
        'lblIP
        '
        Me.lblIP.AutoSize = True
        Me.lblIP.ForeColor = System.Drawing.Color.Black
        Me.lblIP.Location = New System.Drawing.Point(3, 14)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(80, 13)
        Me.lblIP.TabIndex = 0
        Me.lblIP.Text = "Select Adapter:"
        '
        'tabDirectTCP
        '
        Me.tabDirectTCP.Controls.Add(Me.lblTest)
        Me.tabDirectTCP.Controls.Add(Me.btnTestTCP)
        Me.tabDirectTCP.Controls.Add(Me.txtIPAddress)
        Me.tabDirectTCP.Controls.Add(Me.txtTCPPort)
        Me.tabDirectTCP.Controls.Add(Me.Label1)
        Me.tabDirectTCP.Controls.Add(Me.Label2)
        Me.tabDirectTCP.Location = New System.Drawing.Point(4, 22)
        Me.tabDirectTCP.Name = "tabDirectTCP"
        Me.tabDirectTCP.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDirectTCP.Size = New System.Drawing.Size(255, 105)
        Me.tabDirectTCP.TabIndex = 1
        Me.tabDirectTCP.Text = "Direct TCP"
        Me.tabDirectTCP.UseVisualStyleBackColor = True
        '
        'lblTest
        '
        Me.lblTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTest.Location = New System.Drawing.Point(9, 67)
        Me.lblTest.Name = "lblTest"
        Me.lblTest.Size = New System.Drawing.Size(127, 13)
        Me.lblTest.TabIndex = 5
        Me.lblTest.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnTestTCP
        '
        Me.btnTestTCP.AutoSize = True
        Me.btnTestTCP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTestTCP.Location = New System.Drawing.Point(142, 62)
        Me.btnTestTCP.Name = "btnTestTCP"
        Me.btnTestTCP.Size = New System.Drawing.Size(95, 23)
        Me.btnTestTCP.TabIndex = 0
        Me.btnTestTCP.Text = "Test Connection"
        Me.btnTestTCP.UseVisualStyleBackColor = True
        '
        'txtIPAddress
        '
        Me.txtIPAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIPAddress.Location = New System.Drawing.Point(142, 10)
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.Size = New System.Drawing.Size(110, 20)
        Me.txtIPAddress.TabIndex = 2
        Me.txtIPAddress.Text = "192.168.0.100"
        '
        'txtTCPPort
        '
        Me.txtTCPPort.Location = New System.Drawing.Point(142, 36)
        Me.txtTCPPort.MaxLength = 5
        Me.txtTCPPort.Name = "txtTCPPort"
        Me.txtTCPPort.Size = New System.Drawing.Size(47, 20)
        Me.txtTCPPort.TabIndex = 4
        Me.txtTCPPort.Text = "10207"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(107, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Port:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "LAN Bridge IP/Hostname:"
        '
        'tabSerial
        '
        Me.tabSerial.Controls.Add(Me.btnRefresh)
        Me.tabSerial.Controls.Add(Me.cboPorts)
        Me.tabSerial.Controls.Add(Me.lblPort)
        Me.tabSerial.Location = New System.Drawing.Point(4, 22)
        Me.tabSerial.Name = "tabSerial"
        Me.tabSerial.Size = New System.Drawing.Size(255, 105)
        Me.tabSerial.TabIndex = 3
        Me.tabSerial.Text = "Serial (RS232)"
        Me.tabSerial.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.AutoSize = True
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefresh.Location = New System.Drawing.Point(70, 38)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(86, 23)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Refresh Ports"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'cboPorts
        '
        Me.cboPorts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPorts.FormattingEnabled = True
        Me.cboPorts.Location = New System.Drawing.Point(70, 11)
        Me.cboPorts.Name = "cboPorts"
        Me.cboPorts.Size = New System.Drawing.Size(86, 21)
        Me.cboPorts.Sorted = True
        Me.cboPorts.TabIndex = 1
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPort.Location = New System.Drawing.Point(8, 14)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(56, 13)
        Me.lblPort.TabIndex = 0
        Me.lblPort.Text = "COM Port:"
        '
        'chkShowAllLogs
        '
        Me.chkShowAllLogs.AutoSize = True
        Me.chkShowAllLogs.Location = New System.Drawing.Point(12, 170)
        Me.chkShowAllLogs.Name = "chkShowAllLogs"
        Me.chkShowAllLogs.Size = New System.Drawing.Size(127, 17)
        Me.chkShowAllLogs.TabIndex = 2
        Me.chkShowAllLogs.Text = "Log All CFLink Traffic"
        Me.chkShowAllLogs.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(12, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(202, 13)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Select the communication method to use:"
        '
        'frmConnectionSettings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(285, 231)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.chkShowAllLogs)
        Me.Controls.Add(Me.tabModes)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConnectionSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Connection Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tabModes.ResumeLayout(False)
        Me.tabEthernet.ResumeLayout(False)
        Me.tabEthernet.PerformLayout()
        Me.tabDirectTCP.ResumeLayout(False)
        Me.tabDirectTCP.PerformLayout()
        Me.tabSerial.ResumeLayout(False)
        Me.tabSerial.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents tabModes As System.Windows.Forms.TabControl
    Friend WithEvents tabEthernet As System.Windows.Forms.TabPage
    Friend WithEvents tabDirectTCP As System.Windows.Forms.TabPage
    Friend WithEvents tabSerial As System.Windows.Forms.TabPage
    Friend WithEvents btnRefreshAdapters As System.Windows.Forms.Button
    Friend WithEvents cboAdapter As System.Windows.Forms.ComboBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents lblPortTCP As System.Windows.Forms.Label
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents cboPorts As System.Windows.Forms.ComboBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents txtIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtTCPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnTestTCP As System.Windows.Forms.Button
    Friend WithEvents chkShowAllLogs As System.Windows.Forms.CheckBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblTest As System.Windows.Forms.Label

End Class
