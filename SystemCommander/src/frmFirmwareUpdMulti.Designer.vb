<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirmwareUpdMulti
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirmwareUpdMulti))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.timerScanning = New System.Windows.Forms.Timer(Me.components)
        Me.taskList = New System.Windows.Forms.ListBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.gbALL = New System.Windows.Forms.GroupBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.gbSELECT = New System.Windows.Forms.GroupBox()
        Me.dgvSELECT = New System.Windows.Forms.DataGridView()
        Me.rbSELECT = New System.Windows.Forms.RadioButton()
        Me.rbFolder = New System.Windows.Forms.RadioButton()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.pgbStatus = New System.Windows.Forms.ProgressBar()
        Me.dlgBrowseFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.chkOverwrite = New System.Windows.Forms.CheckBox()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.colModelCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFirmwareFile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBrowse = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.gbALL.SuspendLayout()
        Me.gbSELECT.SuspendLayout()
        CType(Me.dgvSELECT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(735, 568)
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
        Me.taskList.Location = New System.Drawing.Point(12, 338)
        Me.taskList.Name = "taskList"
        Me.taskList.Size = New System.Drawing.Size(822, 199)
        Me.taskList.TabIndex = 4
        '
        'btnClear
        '
        Me.btnClear.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(12, 563)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(99, 29)
        Me.btnClear.TabIndex = 6
        Me.btnClear.Text = "Clear"
        '
        'gbALL
        '
        Me.gbALL.Controls.Add(Me.lblVersion)
        Me.gbALL.Controls.Add(Me.btnBrowse)
        Me.gbALL.Controls.Add(Me.txtFolder)
        Me.gbALL.Controls.Add(Me.lblFile)
        Me.gbALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbALL.Location = New System.Drawing.Point(90, 12)
        Me.gbALL.Name = "gbALL"
        Me.gbALL.Size = New System.Drawing.Size(748, 81)
        Me.gbALL.TabIndex = 12
        Me.gbALL.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Red
        Me.lblVersion.Location = New System.Drawing.Point(408, 43)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(0, 16)
        Me.lblVersion.TabIndex = 142
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(643, 35)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(99, 27)
        Me.btnBrowse.TabIndex = 15
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtFolder
        '
        Me.txtFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolder.Location = New System.Drawing.Point(11, 40)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(626, 22)
        Me.txtFolder.TabIndex = 14
        '
        'lblFile
        '
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.Location = New System.Drawing.Point(8, 22)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(129, 15)
        Me.lblFile.TabIndex = 13
        Me.lblFile.Text = "Folder for all firmware:"
        '
        'gbSELECT
        '
        Me.gbSELECT.Controls.Add(Me.dgvSELECT)
        Me.gbSELECT.ForeColor = System.Drawing.Color.Black
        Me.gbSELECT.Location = New System.Drawing.Point(91, 99)
        Me.gbSELECT.Name = "gbSELECT"
        Me.gbSELECT.Size = New System.Drawing.Size(747, 197)
        Me.gbSELECT.TabIndex = 137
        Me.gbSELECT.TabStop = False
        '
        'dgvSELECT
        '
        Me.dgvSELECT.AllowUserToAddRows = False
        Me.dgvSELECT.AllowUserToDeleteRows = False
        Me.dgvSELECT.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSELECT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSELECT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSELECT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colModelCheck, Me.colModel, Me.colFirmwareFile, Me.colBrowse})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSELECT.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSELECT.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvSELECT.Location = New System.Drawing.Point(10, 19)
        Me.dgvSELECT.MultiSelect = False
        Me.dgvSELECT.Name = "dgvSELECT"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSELECT.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSELECT.RowHeadersVisible = False
        Me.dgvSELECT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvSELECT.Size = New System.Drawing.Size(731, 167)
        Me.dgvSELECT.TabIndex = 128
        '
        'rbSELECT
        '
        Me.rbSELECT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSELECT.ForeColor = System.Drawing.Color.Blue
        Me.rbSELECT.Location = New System.Drawing.Point(7, 157)
        Me.rbSELECT.Name = "rbSELECT"
        Me.rbSELECT.Size = New System.Drawing.Size(82, 51)
        Me.rbSELECT.TabIndex = 2
        Me.rbSELECT.Text = "Select Firmware"
        Me.rbSELECT.UseVisualStyleBackColor = True
        '
        'rbFolder
        '
        Me.rbFolder.Checked = True
        Me.rbFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFolder.ForeColor = System.Drawing.Color.Blue
        Me.rbFolder.Location = New System.Drawing.Point(6, 20)
        Me.rbFolder.Name = "rbFolder"
        Me.rbFolder.Size = New System.Drawing.Size(82, 87)
        Me.rbFolder.TabIndex = 1
        Me.rbFolder.TabStop = True
        Me.rbFolder.Text = "Latest Firmware in Folder"
        Me.rbFolder.UseVisualStyleBackColor = True
        '
        'btnUpload
        '
        Me.btnUpload.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnUpload.Enabled = False
        Me.btnUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpload.Location = New System.Drawing.Point(717, 303)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(115, 29)
        Me.btnUpload.TabIndex = 12
        Me.btnUpload.Text = "Start Upload"
        '
        'pgbStatus
        '
        Me.pgbStatus.ForeColor = System.Drawing.Color.LawnGreen
        Me.pgbStatus.Location = New System.Drawing.Point(12, 540)
        Me.pgbStatus.Name = "pgbStatus"
        Me.pgbStatus.Size = New System.Drawing.Size(822, 17)
        Me.pgbStatus.TabIndex = 13
        Me.pgbStatus.Visible = False
        '
        'chkOverwrite
        '
        Me.chkOverwrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOverwrite.Location = New System.Drawing.Point(479, 308)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(213, 19)
        Me.chkOverwrite.TabIndex = 138
        Me.chkOverwrite.Text = "Overwrite if same firmware version"
        Me.chkOverwrite.UseVisualStyleBackColor = True
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.DefaultExt = "hex"
        '
        'colModelCheck
        '
        Me.colModelCheck.HeaderText = "Select"
        Me.colModelCheck.Name = "colModelCheck"
        Me.colModelCheck.Width = 70
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        '
        'colFirmwareFile
        '
        Me.colFirmwareFile.HeaderText = "Firmware"
        Me.colFirmwareFile.Name = "colFirmwareFile"
        Me.colFirmwareFile.ReadOnly = True
        Me.colFirmwareFile.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFirmwareFile.Width = 450
        '
        'colBrowse
        '
        Me.colBrowse.HeaderText = "Browse"
        Me.colBrowse.Name = "colBrowse"
        Me.colBrowse.Text = "Browse"
        '
        'frmFirmwareUpdMulti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(846, 609)
        Me.Controls.Add(Me.chkOverwrite)
        Me.Controls.Add(Me.rbSELECT)
        Me.Controls.Add(Me.gbALL)
        Me.Controls.Add(Me.pgbStatus)
        Me.Controls.Add(Me.gbSELECT)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpload)
        Me.Controls.Add(Me.rbFolder)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.taskList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirmwareUpdMulti"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update Firmware  (Multiple)"
        Me.gbALL.ResumeLayout(False)
        Me.gbALL.PerformLayout()
        Me.gbSELECT.ResumeLayout(False)
        CType(Me.dgvSELECT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents timerScanning As System.Windows.Forms.Timer
    Friend WithEvents taskList As System.Windows.Forms.ListBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents gbALL As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents pgbStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents gbSELECT As System.Windows.Forms.GroupBox
    Friend WithEvents rbSELECT As System.Windows.Forms.RadioButton
    Friend WithEvents rbFolder As System.Windows.Forms.RadioButton
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents dgvSELECT As System.Windows.Forms.DataGridView
    Friend WithEvents dlgBrowseFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkOverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents colModelCheck As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirmwareFile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBrowse As System.Windows.Forms.DataGridViewButtonColumn
End Class
