<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRuleDuplicate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRuleDuplicate))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.gbCopyFrom = New System.Windows.Forms.GroupBox()
        Me.txtFromCFNetwork = New System.Windows.Forms.TextBox()
        Me.txtFromCFDevice = New System.Windows.Forms.TextBox()
        Me.txtFromRuleName = New System.Windows.Forms.TextBox()
        Me.lblFromRuleName = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbCopyTo = New System.Windows.Forms.GroupBox()
        Me.cboMacroName = New System.Windows.Forms.ComboBox()
        Me.lblSearchString = New System.Windows.Forms.Label()
        Me.txtSearchString = New System.Windows.Forms.TextBox()
        Me.lblMacroName = New System.Windows.Forms.Label()
        Me.txtRuleName = New System.Windows.Forms.TextBox()
        Me.lblRuleName = New System.Windows.Forms.Label()
        Me.cboCFDevice = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboCFNetwork = New System.Windows.Forms.ComboBox()
        Me.chkOverwrite = New System.Windows.Forms.CheckBox()
        Me.gbCopyFrom.SuspendLayout()
        Me.gbCopyTo.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(439, 389)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(358, 389)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'gbCopyFrom
        '
        Me.gbCopyFrom.Controls.Add(Me.txtFromCFNetwork)
        Me.gbCopyFrom.Controls.Add(Me.txtFromCFDevice)
        Me.gbCopyFrom.Controls.Add(Me.txtFromRuleName)
        Me.gbCopyFrom.Controls.Add(Me.lblFromRuleName)
        Me.gbCopyFrom.Controls.Add(Me.Label11)
        Me.gbCopyFrom.Controls.Add(Me.Label1)
        Me.gbCopyFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCopyFrom.ForeColor = System.Drawing.Color.Blue
        Me.gbCopyFrom.Location = New System.Drawing.Point(6, 12)
        Me.gbCopyFrom.Name = "gbCopyFrom"
        Me.gbCopyFrom.Size = New System.Drawing.Size(519, 141)
        Me.gbCopyFrom.TabIndex = 138
        Me.gbCopyFrom.TabStop = False
        Me.gbCopyFrom.Text = "Copy From (Source)"
        '
        'txtFromCFNetwork
        '
        Me.txtFromCFNetwork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromCFNetwork.Location = New System.Drawing.Point(92, 39)
        Me.txtFromCFNetwork.Name = "txtFromCFNetwork"
        Me.txtFromCFNetwork.ReadOnly = True
        Me.txtFromCFNetwork.Size = New System.Drawing.Size(401, 22)
        Me.txtFromCFNetwork.TabIndex = 152
        '
        'txtFromCFDevice
        '
        Me.txtFromCFDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromCFDevice.Location = New System.Drawing.Point(92, 67)
        Me.txtFromCFDevice.Name = "txtFromCFDevice"
        Me.txtFromCFDevice.ReadOnly = True
        Me.txtFromCFDevice.Size = New System.Drawing.Size(401, 22)
        Me.txtFromCFDevice.TabIndex = 151
        '
        'txtFromRuleName
        '
        Me.txtFromRuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromRuleName.Location = New System.Drawing.Point(92, 96)
        Me.txtFromRuleName.Name = "txtFromRuleName"
        Me.txtFromRuleName.ReadOnly = True
        Me.txtFromRuleName.Size = New System.Drawing.Size(401, 22)
        Me.txtFromRuleName.TabIndex = 149
        '
        'lblFromRuleName
        '
        Me.lblFromRuleName.AutoSize = True
        Me.lblFromRuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromRuleName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromRuleName.Location = New System.Drawing.Point(14, 96)
        Me.lblFromRuleName.Name = "lblFromRuleName"
        Me.lblFromRuleName.Size = New System.Drawing.Size(73, 15)
        Me.lblFromRuleName.TabIndex = 150
        Me.lblFromRuleName.Text = "Rule Name:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(21, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 15)
        Me.Label11.TabIndex = 142
        Me.Label11.Text = "CF Device:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 15)
        Me.Label1.TabIndex = 140
        Me.Label1.Text = "CF Network:"
        '
        'gbCopyTo
        '
        Me.gbCopyTo.Controls.Add(Me.cboMacroName)
        Me.gbCopyTo.Controls.Add(Me.lblSearchString)
        Me.gbCopyTo.Controls.Add(Me.txtSearchString)
        Me.gbCopyTo.Controls.Add(Me.lblMacroName)
        Me.gbCopyTo.Controls.Add(Me.txtRuleName)
        Me.gbCopyTo.Controls.Add(Me.lblRuleName)
        Me.gbCopyTo.Controls.Add(Me.cboCFDevice)
        Me.gbCopyTo.Controls.Add(Me.Label3)
        Me.gbCopyTo.Controls.Add(Me.Label5)
        Me.gbCopyTo.Controls.Add(Me.cboCFNetwork)
        Me.gbCopyTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCopyTo.ForeColor = System.Drawing.Color.Blue
        Me.gbCopyTo.Location = New System.Drawing.Point(6, 171)
        Me.gbCopyTo.Name = "gbCopyTo"
        Me.gbCopyTo.Size = New System.Drawing.Size(519, 196)
        Me.gbCopyTo.TabIndex = 1
        Me.gbCopyTo.TabStop = False
        Me.gbCopyTo.Text = "Copy To (Target)"
        '
        'cboMacroName
        '
        Me.cboMacroName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMacroName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMacroName.FormattingEnabled = True
        Me.cboMacroName.Location = New System.Drawing.Point(97, 148)
        Me.cboMacroName.Name = "cboMacroName"
        Me.cboMacroName.Size = New System.Drawing.Size(410, 24)
        Me.cboMacroName.TabIndex = 4
        '
        'lblSearchString
        '
        Me.lblSearchString.AutoSize = True
        Me.lblSearchString.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchString.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSearchString.Location = New System.Drawing.Point(7, 121)
        Me.lblSearchString.Name = "lblSearchString"
        Me.lblSearchString.Size = New System.Drawing.Size(84, 15)
        Me.lblSearchString.TabIndex = 169
        Me.lblSearchString.Text = "Search String:"
        '
        'txtSearchString
        '
        Me.txtSearchString.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchString.Location = New System.Drawing.Point(97, 120)
        Me.txtSearchString.Name = "txtSearchString"
        Me.txtSearchString.Size = New System.Drawing.Size(410, 22)
        Me.txtSearchString.TabIndex = 3
        '
        'lblMacroName
        '
        Me.lblMacroName.AutoSize = True
        Me.lblMacroName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMacroName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMacroName.Location = New System.Drawing.Point(8, 150)
        Me.lblMacroName.Name = "lblMacroName"
        Me.lblMacroName.Size = New System.Drawing.Size(82, 15)
        Me.lblMacroName.TabIndex = 168
        Me.lblMacroName.Text = "Macro Name:"
        '
        'txtRuleName
        '
        Me.txtRuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRuleName.Location = New System.Drawing.Point(97, 91)
        Me.txtRuleName.Name = "txtRuleName"
        Me.txtRuleName.Size = New System.Drawing.Size(410, 22)
        Me.txtRuleName.TabIndex = 2
        '
        'lblRuleName
        '
        Me.lblRuleName.AutoSize = True
        Me.lblRuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRuleName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRuleName.Location = New System.Drawing.Point(15, 92)
        Me.lblRuleName.Name = "lblRuleName"
        Me.lblRuleName.Size = New System.Drawing.Size(73, 15)
        Me.lblRuleName.TabIndex = 150
        Me.lblRuleName.Text = "Rule Name:"
        '
        'cboCFDevice
        '
        Me.cboCFDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCFDevice.FormattingEnabled = True
        Me.cboCFDevice.Location = New System.Drawing.Point(97, 61)
        Me.cboCFDevice.Name = "cboCFDevice"
        Me.cboCFDevice.Size = New System.Drawing.Size(411, 24)
        Me.cboCFDevice.Sorted = True
        Me.cboCFDevice.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(23, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 15)
        Me.Label3.TabIndex = 142
        Me.Label3.Text = "CF Device:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(15, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 15)
        Me.Label5.TabIndex = 140
        Me.Label5.Text = "CF Network:"
        '
        'cboCFNetwork
        '
        Me.cboCFNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFNetwork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCFNetwork.FormattingEnabled = True
        Me.cboCFNetwork.Location = New System.Drawing.Point(97, 32)
        Me.cboCFNetwork.Name = "cboCFNetwork"
        Me.cboCFNetwork.Size = New System.Drawing.Size(410, 24)
        Me.cboCFNetwork.Sorted = True
        Me.cboCFNetwork.TabIndex = 0
        '
        'chkOverwrite
        '
        Me.chkOverwrite.AutoSize = True
        Me.chkOverwrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOverwrite.Location = New System.Drawing.Point(12, 373)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(165, 19)
        Me.chkOverwrite.TabIndex = 139
        Me.chkOverwrite.Text = "Overwrite if exist in Target"
        Me.chkOverwrite.UseVisualStyleBackColor = True
        '
        'frmRuleDuplicate
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(533, 429)
        Me.Controls.Add(Me.chkOverwrite)
        Me.Controls.Add(Me.gbCopyTo)
        Me.Controls.Add(Me.gbCopyFrom)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRuleDuplicate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Duplicate Rule"
        Me.gbCopyFrom.ResumeLayout(False)
        Me.gbCopyFrom.PerformLayout()
        Me.gbCopyTo.ResumeLayout(False)
        Me.gbCopyTo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gbCopyFrom As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFromRuleName As System.Windows.Forms.TextBox
    Friend WithEvents lblFromRuleName As System.Windows.Forms.Label
    Friend WithEvents gbCopyTo As System.Windows.Forms.GroupBox
    Friend WithEvents txtRuleName As System.Windows.Forms.TextBox
    Friend WithEvents lblRuleName As System.Windows.Forms.Label
    Friend WithEvents cboCFDevice As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboCFNetwork As System.Windows.Forms.ComboBox
    Friend WithEvents txtFromCFNetwork As System.Windows.Forms.TextBox
    Friend WithEvents txtFromCFDevice As System.Windows.Forms.TextBox
    Friend WithEvents cboMacroName As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearchString As System.Windows.Forms.Label
    Friend WithEvents txtSearchString As System.Windows.Forms.TextBox
    Friend WithEvents lblMacroName As System.Windows.Forms.Label
    Friend WithEvents chkOverwrite As System.Windows.Forms.CheckBox
End Class
