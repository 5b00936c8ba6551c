<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIRRule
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIRRule))
        Me.lblIRRuleName = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblMacroName = New System.Windows.Forms.Label
        Me.txtIRCode = New System.Windows.Forms.TextBox
        Me.lblIRCode = New System.Windows.Forms.Label
        Me.cboMacro = New System.Windows.Forms.ComboBox
        Me.txtRuleName = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gbActionType = New System.Windows.Forms.GroupBox
        Me.radActionMacro = New System.Windows.Forms.RadioButton
        Me.radActionDirect = New System.Windows.Forms.RadioButton
        Me.gbPort = New System.Windows.Forms.GroupBox
        Me.radPort01 = New System.Windows.Forms.RadioButton
        Me.radPort02 = New System.Windows.Forms.RadioButton
        Me.radPort03 = New System.Windows.Forms.RadioButton
        Me.lblDirectCommand = New System.Windows.Forms.Label
        Me.txtDirectCommand = New System.Windows.Forms.TextBox
        Me.lblAction = New System.Windows.Forms.Label
        Me.lblIRRulePort = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.gbActionType.SuspendLayout()
        Me.gbPort.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblIRRuleName
        '
        Me.lblIRRuleName.AutoSize = True
        Me.lblIRRuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRRuleName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRRuleName.Location = New System.Drawing.Point(38, 19)
        Me.lblIRRuleName.Name = "lblIRRuleName"
        Me.lblIRRuleName.Size = New System.Drawing.Size(88, 15)
        Me.lblIRRuleName.TabIndex = 0
        Me.lblIRRuleName.Text = "IR Rule Name:"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(451, 234)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(370, 234)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblMacroName
        '
        Me.lblMacroName.AutoSize = True
        Me.lblMacroName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMacroName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMacroName.Location = New System.Drawing.Point(44, 156)
        Me.lblMacroName.Name = "lblMacroName"
        Me.lblMacroName.Size = New System.Drawing.Size(82, 15)
        Me.lblMacroName.TabIndex = 8
        Me.lblMacroName.Text = "Macro Name:"
        '
        'txtIRCode
        '
        Me.txtIRCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIRCode.Location = New System.Drawing.Point(132, 44)
        Me.txtIRCode.Name = "txtIRCode"
        Me.txtIRCode.Size = New System.Drawing.Size(369, 20)
        Me.txtIRCode.TabIndex = 3
        '
        'lblIRCode
        '
        Me.lblIRCode.AutoSize = True
        Me.lblIRCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRCode.Location = New System.Drawing.Point(37, 45)
        Me.lblIRCode.Name = "lblIRCode"
        Me.lblIRCode.Size = New System.Drawing.Size(89, 15)
        Me.lblIRCode.TabIndex = 2
        Me.lblIRCode.Text = "When IR Code:"
        '
        'cboMacro
        '
        Me.cboMacro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMacro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMacro.FormattingEnabled = True
        Me.cboMacro.Location = New System.Drawing.Point(132, 155)
        Me.cboMacro.Name = "cboMacro"
        Me.cboMacro.Size = New System.Drawing.Size(369, 21)
        Me.cboMacro.TabIndex = 9
        '
        'txtRuleName
        '
        Me.txtRuleName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRuleName.Location = New System.Drawing.Point(132, 18)
        Me.txtRuleName.Name = "txtRuleName"
        Me.txtRuleName.Size = New System.Drawing.Size(369, 20)
        Me.txtRuleName.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.gbActionType)
        Me.GroupBox1.Controls.Add(Me.gbPort)
        Me.GroupBox1.Controls.Add(Me.lblDirectCommand)
        Me.GroupBox1.Controls.Add(Me.txtDirectCommand)
        Me.GroupBox1.Controls.Add(Me.lblAction)
        Me.GroupBox1.Controls.Add(Me.lblIRRulePort)
        Me.GroupBox1.Controls.Add(Me.txtRuleName)
        Me.GroupBox1.Controls.Add(Me.lblIRRuleName)
        Me.GroupBox1.Controls.Add(Me.cboMacro)
        Me.GroupBox1.Controls.Add(Me.lblIRCode)
        Me.GroupBox1.Controls.Add(Me.txtIRCode)
        Me.GroupBox1.Controls.Add(Me.lblMacroName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(514, 216)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'gbActionType
        '
        Me.gbActionType.Controls.Add(Me.radActionMacro)
        Me.gbActionType.Controls.Add(Me.radActionDirect)
        Me.gbActionType.Location = New System.Drawing.Point(132, 111)
        Me.gbActionType.Name = "gbActionType"
        Me.gbActionType.Size = New System.Drawing.Size(369, 38)
        Me.gbActionType.TabIndex = 7
        Me.gbActionType.TabStop = False
        '
        'radActionMacro
        '
        Me.radActionMacro.AutoSize = True
        Me.radActionMacro.Checked = True
        Me.radActionMacro.Location = New System.Drawing.Point(6, 13)
        Me.radActionMacro.Name = "radActionMacro"
        Me.radActionMacro.Size = New System.Drawing.Size(91, 17)
        Me.radActionMacro.TabIndex = 0
        Me.radActionMacro.TabStop = True
        Me.radActionMacro.Text = "Trigger Macro"
        Me.radActionMacro.UseVisualStyleBackColor = True
        '
        'radActionDirect
        '
        Me.radActionDirect.AutoSize = True
        Me.radActionDirect.Location = New System.Drawing.Point(127, 13)
        Me.radActionDirect.Name = "radActionDirect"
        Me.radActionDirect.Size = New System.Drawing.Size(103, 17)
        Me.radActionDirect.TabIndex = 1
        Me.radActionDirect.Text = "Direct Command"
        Me.radActionDirect.UseVisualStyleBackColor = True
        '
        'gbPort
        '
        Me.gbPort.Controls.Add(Me.radPort01)
        Me.gbPort.Controls.Add(Me.radPort02)
        Me.gbPort.Controls.Add(Me.radPort03)
        Me.gbPort.Location = New System.Drawing.Point(132, 70)
        Me.gbPort.Name = "gbPort"
        Me.gbPort.Size = New System.Drawing.Size(369, 38)
        Me.gbPort.TabIndex = 5
        Me.gbPort.TabStop = False
        '
        'radPort01
        '
        Me.radPort01.AutoSize = True
        Me.radPort01.Checked = True
        Me.radPort01.Location = New System.Drawing.Point(6, 13)
        Me.radPort01.Name = "radPort01"
        Me.radPort01.Size = New System.Drawing.Size(115, 17)
        Me.radPort01.TabIndex = 0
        Me.radPort01.TabStop = True
        Me.radPort01.Text = "On-board Receiver"
        Me.radPort01.UseVisualStyleBackColor = True
        '
        'radPort02
        '
        Me.radPort02.AutoSize = True
        Me.radPort02.Location = New System.Drawing.Point(127, 13)
        Me.radPort02.Name = "radPort02"
        Me.radPort02.Size = New System.Drawing.Size(123, 17)
        Me.radPort02.TabIndex = 1
        Me.radPort02.Text = "External IR Receiver"
        Me.radPort02.UseVisualStyleBackColor = True
        '
        'radPort03
        '
        Me.radPort03.AutoSize = True
        Me.radPort03.Location = New System.Drawing.Point(256, 13)
        Me.radPort03.Name = "radPort03"
        Me.radPort03.Size = New System.Drawing.Size(89, 17)
        Me.radPort03.TabIndex = 2
        Me.radPort03.Text = "Any Receiver"
        Me.radPort03.UseVisualStyleBackColor = True
        '
        'lblDirectCommand
        '
        Me.lblDirectCommand.AutoSize = True
        Me.lblDirectCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirectCommand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDirectCommand.Location = New System.Drawing.Point(23, 182)
        Me.lblDirectCommand.Name = "lblDirectCommand"
        Me.lblDirectCommand.Size = New System.Drawing.Size(103, 15)
        Me.lblDirectCommand.TabIndex = 10
        Me.lblDirectCommand.Text = "Direct Command:"
        '
        'txtDirectCommand
        '
        Me.txtDirectCommand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDirectCommand.Location = New System.Drawing.Point(132, 182)
        Me.txtDirectCommand.Name = "txtDirectCommand"
        Me.txtDirectCommand.Size = New System.Drawing.Size(369, 20)
        Me.txtDirectCommand.TabIndex = 11
        '
        'lblAction
        '
        Me.lblAction.AutoSize = True
        Me.lblAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAction.Location = New System.Drawing.Point(36, 124)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(90, 15)
        Me.lblAction.TabIndex = 6
        Me.lblAction.Text = "Perform Action:"
        '
        'lblIRRulePort
        '
        Me.lblIRRulePort.AutoSize = True
        Me.lblIRRulePort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRRulePort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRRulePort.Location = New System.Drawing.Point(33, 83)
        Me.lblIRRulePort.Name = "lblIRRulePort"
        Me.lblIRRulePort.Size = New System.Drawing.Size(93, 15)
        Me.lblIRRulePort.TabIndex = 4
        Me.lblIRRulePort.Text = "Is Received Via:"
        '
        'frmIRRule
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(536, 266)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(552, 304)
        Me.Name = "frmIRRule"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "IR Rule"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbActionType.ResumeLayout(False)
        Me.gbActionType.PerformLayout()
        Me.gbPort.ResumeLayout(False)
        Me.gbPort.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblIRRuleName As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblMacroName As System.Windows.Forms.Label
    Friend WithEvents txtIRCode As System.Windows.Forms.TextBox
    Friend WithEvents lblIRCode As System.Windows.Forms.Label
    Friend WithEvents cboMacro As System.Windows.Forms.ComboBox
    Friend WithEvents txtRuleName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblIRRulePort As System.Windows.Forms.Label
    Friend WithEvents radPort03 As System.Windows.Forms.RadioButton
    Friend WithEvents radPort02 As System.Windows.Forms.RadioButton
    Friend WithEvents radPort01 As System.Windows.Forms.RadioButton
    Friend WithEvents lblDirectCommand As System.Windows.Forms.Label
    Friend WithEvents txtDirectCommand As System.Windows.Forms.TextBox
    Friend WithEvents radActionDirect As System.Windows.Forms.RadioButton
    Friend WithEvents radActionMacro As System.Windows.Forms.RadioButton
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents gbActionType As System.Windows.Forms.GroupBox
    Friend WithEvents gbPort As System.Windows.Forms.GroupBox
End Class
