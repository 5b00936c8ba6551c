<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirmwareUpdSingle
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirmwareUpdSingle))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.timerScanning = New System.Windows.Forms.Timer(Me.components)
        Me.taskList = New System.Windows.Forms.ListBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.gbOption = New System.Windows.Forms.GroupBox()
        Me.chkModel = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.txtCFLinkID = New SystemCommander.MyNumeric()
        Me.rbManual = New System.Windows.Forms.RadioButton()
        Me.cboCFDevice = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblCFLInkID = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbAuto = New System.Windows.Forms.RadioButton()
        Me.cboCFNetwork = New System.Windows.Forms.ComboBox()
        Me.cboModel = New System.Windows.Forms.ComboBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtFirmware = New System.Windows.Forms.TextBox()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.pgbStatus = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1.SuspendLayout()
        Me.gbOption.SuspendLayout()
        CType(Me.txtCFLinkID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(612, 490)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(99, 29)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Close"
        '
        'timerScanning
        '
        Me.timerScanning.Interval = 5000
        '
        'taskList
        '
        Me.taskList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.taskList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.taskList.ItemHeight = 15
        Me.taskList.Location = New System.Drawing.Point(12, 241)
        Me.taskList.Name = "taskList"
        Me.taskList.Size = New System.Drawing.Size(705, 214)
        Me.taskList.TabIndex = 4
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(23, 490)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(99, 29)
        Me.btnClear.TabIndex = 6
        Me.btnClear.Text = "Clear"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblVersion)
        Me.GroupBox1.Controls.Add(Me.gbOption)
        Me.GroupBox1.Controls.Add(Me.cboModel)
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Controls.Add(Me.txtFirmware)
        Me.GroupBox1.Controls.Add(Me.btnUpload)
        Me.GroupBox1.Controls.Add(Me.lblFile)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(705, 208)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Red
        Me.lblVersion.Location = New System.Drawing.Point(409, 43)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(0, 16)
        Me.lblVersion.TabIndex = 142
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbOption
        '
        Me.gbOption.Controls.Add(Me.chkModel)
        Me.gbOption.Controls.Add(Me.Label3)
        Me.gbOption.Controls.Add(Me.txtIPAddress)
        Me.gbOption.Controls.Add(Me.txtCFLinkID)
        Me.gbOption.Controls.Add(Me.rbManual)
        Me.gbOption.Controls.Add(Me.cboCFDevice)
        Me.gbOption.Controls.Add(Me.Label11)
        Me.gbOption.Controls.Add(Me.lblCFLInkID)
        Me.gbOption.Controls.Add(Me.Label1)
        Me.gbOption.Controls.Add(Me.rbAuto)
        Me.gbOption.Controls.Add(Me.cboCFNetwork)
        Me.gbOption.ForeColor = System.Drawing.Color.Blue
        Me.gbOption.Location = New System.Drawing.Point(11, 80)
        Me.gbOption.Name = "gbOption"
        Me.gbOption.Size = New System.Drawing.Size(554, 120)
        Me.gbOption.TabIndex = 137
        Me.gbOption.TabStop = False
        Me.gbOption.Text = "Upload To:"
        '
        'chkModel
        '
        Me.chkModel.AutoSize = True
        Me.chkModel.Checked = True
        Me.chkModel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkModel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.chkModel.Location = New System.Drawing.Point(446, 92)
        Me.chkModel.Name = "chkModel"
        Me.chkModel.Size = New System.Drawing.Size(98, 19)
        Me.chkModel.TabIndex = 146
        Me.chkModel.Text = "Check Model"
        Me.chkModel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(291, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 15)
        Me.Label3.TabIndex = 145
        Me.Label3.Text = "CF Network:"
        '
        'txtIPAddress
        '
        Me.txtIPAddress.Enabled = False
        Me.txtIPAddress.Location = New System.Drawing.Point(370, 61)
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.Size = New System.Drawing.Size(174, 21)
        Me.txtIPAddress.TabIndex = 144
        '
        'txtCFLinkID
        '
        Me.txtCFLinkID.Hexadecimal = True
        Me.txtCFLinkID.Location = New System.Drawing.Point(370, 91)
        Me.txtCFLinkID.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.txtCFLinkID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtCFLinkID.Name = "txtCFLinkID"
        Me.txtCFLinkID.Size = New System.Drawing.Size(70, 21)
        Me.txtCFLinkID.TabIndex = 143
        Me.txtCFLinkID.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'rbManual
        '
        Me.rbManual.AutoSize = True
        Me.rbManual.Location = New System.Drawing.Point(297, 28)
        Me.rbManual.Name = "rbManual"
        Me.rbManual.Size = New System.Drawing.Size(67, 19)
        Me.rbManual.TabIndex = 2
        Me.rbManual.Text = "Manual"
        Me.rbManual.UseVisualStyleBackColor = True
        '
        'cboCFDevice
        '
        Me.cboCFDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCFDevice.FormattingEnabled = True
        Me.cboCFDevice.Location = New System.Drawing.Point(86, 88)
        Me.cboCFDevice.Name = "cboCFDevice"
        Me.cboCFDevice.Size = New System.Drawing.Size(161, 23)
        Me.cboCFDevice.Sorted = True
        Me.cboCFDevice.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(15, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 15)
        Me.Label11.TabIndex = 142
        Me.Label11.Text = "CF Device:"
        '
        'lblCFLInkID
        '
        Me.lblCFLInkID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCFLInkID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCFLInkID.Location = New System.Drawing.Point(298, 93)
        Me.lblCFLInkID.Name = "lblCFLInkID"
        Me.lblCFLInkID.Size = New System.Drawing.Size(66, 15)
        Me.lblCFLInkID.TabIndex = 141
        Me.lblCFLInkID.Text = "CF Link ID:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 15)
        Me.Label1.TabIndex = 140
        Me.Label1.Text = "CF Network:"
        '
        'rbAuto
        '
        Me.rbAuto.AutoSize = True
        Me.rbAuto.Checked = True
        Me.rbAuto.Location = New System.Drawing.Point(15, 28)
        Me.rbAuto.Name = "rbAuto"
        Me.rbAuto.Size = New System.Drawing.Size(114, 19)
        Me.rbAuto.TabIndex = 1
        Me.rbAuto.TabStop = True
        Me.rbAuto.Text = "Scanned Device"
        Me.rbAuto.UseVisualStyleBackColor = True
        '
        'cboCFNetwork
        '
        Me.cboCFNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFNetwork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCFNetwork.FormattingEnabled = True
        Me.cboCFNetwork.Location = New System.Drawing.Point(86, 59)
        Me.cboCFNetwork.Name = "cboCFNetwork"
        Me.cboCFNetwork.Size = New System.Drawing.Size(161, 23)
        Me.cboCFNetwork.Sorted = True
        Me.cboCFNetwork.TabIndex = 3
        '
        'cboModel
        '
        Me.cboModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModel.Enabled = False
        Me.cboModel.FormattingEnabled = True
        Me.cboModel.Location = New System.Drawing.Point(97, 46)
        Me.cboModel.Name = "cboModel"
        Me.cboModel.Size = New System.Drawing.Size(161, 23)
        Me.cboModel.TabIndex = 128
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(600, 17)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(99, 27)
        Me.btnBrowse.TabIndex = 15
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtFirmware
        '
        Me.txtFirmware.Location = New System.Drawing.Point(98, 19)
        Me.txtFirmware.Name = "txtFirmware"
        Me.txtFirmware.Size = New System.Drawing.Size(495, 21)
        Me.txtFirmware.TabIndex = 14
        '
        'btnUpload
        '
        Me.btnUpload.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnUpload.Enabled = False
        Me.btnUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpload.Location = New System.Drawing.Point(571, 162)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(128, 29)
        Me.btnUpload.TabIndex = 12
        Me.btnUpload.Text = "Start Upload"
        '
        'lblFile
        '
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.Location = New System.Drawing.Point(8, 22)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(85, 15)
        Me.lblFile.TabIndex = 13
        Me.lblFile.Text = "Firmware File:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(46, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "Model:"
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.DefaultExt = "hex"
        '
        'pgbStatus
        '
        Me.pgbStatus.ForeColor = System.Drawing.Color.LawnGreen
        Me.pgbStatus.Location = New System.Drawing.Point(12, 461)
        Me.pgbStatus.Name = "pgbStatus"
        Me.pgbStatus.Size = New System.Drawing.Size(705, 17)
        Me.pgbStatus.TabIndex = 13
        Me.pgbStatus.Visible = False
        '
        'frmFirmwareUpdSingle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 527)
        Me.Controls.Add(Me.pgbStatus)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.taskList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirmwareUpdSingle"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update Firmware (Single)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbOption.ResumeLayout(False)
        Me.gbOption.PerformLayout()
        CType(Me.txtCFLinkID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents timerScanning As System.Windows.Forms.Timer
    Friend WithEvents taskList As System.Windows.Forms.ListBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtFirmware As System.Windows.Forms.TextBox
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboModel As System.Windows.Forms.ComboBox
    Friend WithEvents pgbStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents gbOption As System.Windows.Forms.GroupBox
    Friend WithEvents rbManual As System.Windows.Forms.RadioButton
    Friend WithEvents cboCFDevice As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblCFLInkID As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbAuto As System.Windows.Forms.RadioButton
    Friend WithEvents cboCFNetwork As System.Windows.Forms.ComboBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents txtCFLinkID As MyNumeric
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents chkModel As System.Windows.Forms.CheckBox
End Class
