<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIRRuleDuplicate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIRRuleDuplicate))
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
        Me.lblDirectCommand = New System.Windows.Forms.Label()
        Me.txtDirectCommand = New System.Windows.Forms.TextBox()
        Me.radActionDirect = New System.Windows.Forms.RadioButton()
        Me.radActionMacro = New System.Windows.Forms.RadioButton()
        Me.radPort03 = New System.Windows.Forms.RadioButton()
        Me.radPort02 = New System.Windows.Forms.RadioButton()
        Me.radPort01 = New System.Windows.Forms.RadioButton()
        Me.txtRuleName = New System.Windows.Forms.TextBox()
        Me.lblIRRuleName = New System.Windows.Forms.Label()
        Me.cboMacro = New System.Windows.Forms.ComboBox()
        Me.lblIRCode = New System.Windows.Forms.Label()
        Me.txtIRCode = New System.Windows.Forms.TextBox()
        Me.lblMacroName = New System.Windows.Forms.Label()
        Me.cboCFDevice = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboCFNetwork = New System.Windows.Forms.ComboBox()
        Me.chkOverwrite = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gbCopyFrom.SuspendLayout()
        Me.gbCopyTo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(446, 530)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(365, 530)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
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
        Me.gbCopyFrom.TabIndex = 0
        Me.gbCopyFrom.TabStop = False
        Me.gbCopyFrom.Text = "Copy From (Source)"
        '
        'txtFromCFNetwork
        '
        Me.txtFromCFNetwork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromCFNetwork.Location = New System.Drawing.Point(92, 39)
        Me.txtFromCFNetwork.Name = "txtFromCFNetwork"
        Me.txtFromCFNetwork.ReadOnly = True
        Me.txtFromCFNetwork.Size = New System.Drawing.Size(421, 22)
        Me.txtFromCFNetwork.TabIndex = 1
        '
        'txtFromCFDevice
        '
        Me.txtFromCFDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromCFDevice.Location = New System.Drawing.Point(92, 67)
        Me.txtFromCFDevice.Name = "txtFromCFDevice"
        Me.txtFromCFDevice.ReadOnly = True
        Me.txtFromCFDevice.Size = New System.Drawing.Size(421, 22)
        Me.txtFromCFDevice.TabIndex = 3
        '
        'txtFromRuleName
        '
        Me.txtFromRuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromRuleName.Location = New System.Drawing.Point(92, 96)
        Me.txtFromRuleName.Name = "txtFromRuleName"
        Me.txtFromRuleName.ReadOnly = True
        Me.txtFromRuleName.Size = New System.Drawing.Size(421, 22)
        Me.txtFromRuleName.TabIndex = 5
        '
        'lblFromRuleName
        '
        Me.lblFromRuleName.AutoSize = True
        Me.lblFromRuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromRuleName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromRuleName.Location = New System.Drawing.Point(14, 96)
        Me.lblFromRuleName.Name = "lblFromRuleName"
        Me.lblFromRuleName.Size = New System.Drawing.Size(73, 15)
        Me.lblFromRuleName.TabIndex = 4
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
        Me.Label11.TabIndex = 2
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
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CF Network:"
        '
        'gbCopyTo
        '
        Me.gbCopyTo.Controls.Add(Me.chkOverwrite)
        Me.gbCopyTo.Controls.Add(Me.GroupBox2)
        Me.gbCopyTo.Controls.Add(Me.GroupBox1)
        Me.gbCopyTo.Controls.Add(Me.txtRuleName)
        Me.gbCopyTo.Controls.Add(Me.lblIRRuleName)
        Me.gbCopyTo.Controls.Add(Me.lblIRCode)
        Me.gbCopyTo.Controls.Add(Me.txtIRCode)
        Me.gbCopyTo.Controls.Add(Me.cboCFDevice)
        Me.gbCopyTo.Controls.Add(Me.Label3)
        Me.gbCopyTo.Controls.Add(Me.Label5)
        Me.gbCopyTo.Controls.Add(Me.cboCFNetwork)
        Me.gbCopyTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCopyTo.ForeColor = System.Drawing.Color.Blue
        Me.gbCopyTo.Location = New System.Drawing.Point(6, 171)
        Me.gbCopyTo.Name = "gbCopyTo"
        Me.gbCopyTo.Size = New System.Drawing.Size(519, 342)
        Me.gbCopyTo.TabIndex = 1
        Me.gbCopyTo.TabStop = False
        Me.gbCopyTo.Text = "Copy To (Target)"
        '
        'lblDirectCommand
        '
        Me.lblDirectCommand.AutoSize = True
        Me.lblDirectCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirectCommand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDirectCommand.Location = New System.Drawing.Point(10, 71)
        Me.lblDirectCommand.Name = "lblDirectCommand"
        Me.lblDirectCommand.Size = New System.Drawing.Size(103, 15)
        Me.lblDirectCommand.TabIndex = 17
        Me.lblDirectCommand.Text = "Direct Command:"
        '
        'txtDirectCommand
        '
        Me.txtDirectCommand.Location = New System.Drawing.Point(119, 71)
        Me.txtDirectCommand.Name = "txtDirectCommand"
        Me.txtDirectCommand.Size = New System.Drawing.Size(362, 22)
        Me.txtDirectCommand.TabIndex = 18
        '
        'radActionDirect
        '
        Me.radActionDirect.AutoSize = True
        Me.radActionDirect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radActionDirect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radActionDirect.Location = New System.Drawing.Point(240, 21)
        Me.radActionDirect.Name = "radActionDirect"
        Me.radActionDirect.Size = New System.Drawing.Size(103, 17)
        Me.radActionDirect.TabIndex = 14
        Me.radActionDirect.TabStop = True
        Me.radActionDirect.Text = "Direct Command"
        Me.radActionDirect.UseVisualStyleBackColor = True
        '
        'radActionMacro
        '
        Me.radActionMacro.AutoSize = True
        Me.radActionMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radActionMacro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radActionMacro.Location = New System.Drawing.Point(119, 21)
        Me.radActionMacro.Name = "radActionMacro"
        Me.radActionMacro.Size = New System.Drawing.Size(91, 17)
        Me.radActionMacro.TabIndex = 13
        Me.radActionMacro.TabStop = True
        Me.radActionMacro.Text = "Trigger Macro"
        Me.radActionMacro.UseVisualStyleBackColor = True
        '
        'radPort03
        '
        Me.radPort03.AutoSize = True
        Me.radPort03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radPort03.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radPort03.Location = New System.Drawing.Point(369, 21)
        Me.radPort03.Name = "radPort03"
        Me.radPort03.Size = New System.Drawing.Size(89, 17)
        Me.radPort03.TabIndex = 11
        Me.radPort03.TabStop = True
        Me.radPort03.Text = "Any Receiver"
        Me.radPort03.UseVisualStyleBackColor = True
        '
        'radPort02
        '
        Me.radPort02.AutoSize = True
        Me.radPort02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radPort02.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radPort02.Location = New System.Drawing.Point(240, 21)
        Me.radPort02.Name = "radPort02"
        Me.radPort02.Size = New System.Drawing.Size(123, 17)
        Me.radPort02.TabIndex = 10
        Me.radPort02.TabStop = True
        Me.radPort02.Text = "External IR Receiver"
        Me.radPort02.UseVisualStyleBackColor = True
        '
        'radPort01
        '
        Me.radPort01.AutoSize = True
        Me.radPort01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radPort01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radPort01.Location = New System.Drawing.Point(119, 21)
        Me.radPort01.Name = "radPort01"
        Me.radPort01.Size = New System.Drawing.Size(115, 17)
        Me.radPort01.TabIndex = 9
        Me.radPort01.TabStop = True
        Me.radPort01.Text = "On-board Receiver"
        Me.radPort01.UseVisualStyleBackColor = True
        '
        'txtRuleName
        '
        Me.txtRuleName.Location = New System.Drawing.Point(125, 90)
        Me.txtRuleName.Name = "txtRuleName"
        Me.txtRuleName.Size = New System.Drawing.Size(389, 22)
        Me.txtRuleName.TabIndex = 5
        '
        'lblIRRuleName
        '
        Me.lblIRRuleName.AutoSize = True
        Me.lblIRRuleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRRuleName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRRuleName.Location = New System.Drawing.Point(31, 91)
        Me.lblIRRuleName.Name = "lblIRRuleName"
        Me.lblIRRuleName.Size = New System.Drawing.Size(88, 15)
        Me.lblIRRuleName.TabIndex = 4
        Me.lblIRRuleName.Text = "IR Rule Name:"
        '
        'cboMacro
        '
        Me.cboMacro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMacro.FormattingEnabled = True
        Me.cboMacro.Location = New System.Drawing.Point(119, 44)
        Me.cboMacro.Name = "cboMacro"
        Me.cboMacro.Size = New System.Drawing.Size(362, 24)
        Me.cboMacro.TabIndex = 16
        '
        'lblIRCode
        '
        Me.lblIRCode.AutoSize = True
        Me.lblIRCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRCode.Location = New System.Drawing.Point(30, 117)
        Me.lblIRCode.Name = "lblIRCode"
        Me.lblIRCode.Size = New System.Drawing.Size(89, 15)
        Me.lblIRCode.TabIndex = 6
        Me.lblIRCode.Text = "When IR Code:"
        '
        'txtIRCode
        '
        Me.txtIRCode.Location = New System.Drawing.Point(125, 116)
        Me.txtIRCode.Name = "txtIRCode"
        Me.txtIRCode.Size = New System.Drawing.Size(389, 22)
        Me.txtIRCode.TabIndex = 7
        '
        'lblMacroName
        '
        Me.lblMacroName.AutoSize = True
        Me.lblMacroName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMacroName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMacroName.Location = New System.Drawing.Point(31, 45)
        Me.lblMacroName.Name = "lblMacroName"
        Me.lblMacroName.Size = New System.Drawing.Size(82, 15)
        Me.lblMacroName.TabIndex = 15
        Me.lblMacroName.Text = "Macro Name:"
        '
        'cboCFDevice
        '
        Me.cboCFDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCFDevice.FormattingEnabled = True
        Me.cboCFDevice.Location = New System.Drawing.Point(125, 60)
        Me.cboCFDevice.Name = "cboCFDevice"
        Me.cboCFDevice.Size = New System.Drawing.Size(388, 24)
        Me.cboCFDevice.Sorted = True
        Me.cboCFDevice.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(54, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "CF Device:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(46, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "CF Network:"
        '
        'cboCFNetwork
        '
        Me.cboCFNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFNetwork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCFNetwork.FormattingEnabled = True
        Me.cboCFNetwork.Location = New System.Drawing.Point(125, 31)
        Me.cboCFNetwork.Name = "cboCFNetwork"
        Me.cboCFNetwork.Size = New System.Drawing.Size(388, 24)
        Me.cboCFNetwork.Sorted = True
        Me.cboCFNetwork.TabIndex = 1
        '
        'chkOverwrite
        '
        Me.chkOverwrite.AutoSize = True
        Me.chkOverwrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOverwrite.Location = New System.Drawing.Point(125, 313)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(165, 19)
        Me.chkOverwrite.TabIndex = 2
        Me.chkOverwrite.Text = "Overwrite if exist in Target"
        Me.chkOverwrite.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radPort01)
        Me.GroupBox1.Controls.Add(Me.radPort02)
        Me.GroupBox1.Controls.Add(Me.radPort03)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 145)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(507, 50)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "is received via:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radActionMacro)
        Me.GroupBox2.Controls.Add(Me.radActionDirect)
        Me.GroupBox2.Controls.Add(Me.lblDirectCommand)
        Me.GroupBox2.Controls.Add(Me.cboMacro)
        Me.GroupBox2.Controls.Add(Me.txtDirectCommand)
        Me.GroupBox2.Controls.Add(Me.lblMacroName)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 201)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(507, 106)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Perform Action"
        '
        'frmIRRuleDuplicate
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(533, 565)
        Me.Controls.Add(Me.gbCopyTo)
        Me.Controls.Add(Me.gbCopyFrom)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmIRRuleDuplicate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Duplicate IR Rule"
        Me.gbCopyFrom.ResumeLayout(False)
        Me.gbCopyFrom.PerformLayout()
        Me.gbCopyTo.ResumeLayout(False)
        Me.gbCopyTo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gbCopyFrom As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFromRuleName As System.Windows.Forms.TextBox
    Friend WithEvents lblFromRuleName As System.Windows.Forms.Label
    Friend WithEvents gbCopyTo As System.Windows.Forms.GroupBox
    Friend WithEvents cboCFDevice As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboCFNetwork As System.Windows.Forms.ComboBox
    Friend WithEvents txtFromCFNetwork As System.Windows.Forms.TextBox
    Friend WithEvents txtFromCFDevice As System.Windows.Forms.TextBox
    Friend WithEvents chkOverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents lblDirectCommand As System.Windows.Forms.Label
    Friend WithEvents txtDirectCommand As System.Windows.Forms.TextBox
    Friend WithEvents radActionDirect As System.Windows.Forms.RadioButton
    Friend WithEvents radActionMacro As System.Windows.Forms.RadioButton
    Friend WithEvents radPort03 As System.Windows.Forms.RadioButton
    Friend WithEvents radPort02 As System.Windows.Forms.RadioButton
    Friend WithEvents radPort01 As System.Windows.Forms.RadioButton
    Friend WithEvents txtRuleName As System.Windows.Forms.TextBox
    Friend WithEvents lblIRRuleName As System.Windows.Forms.Label
    Friend WithEvents cboMacro As System.Windows.Forms.ComboBox
    Friend WithEvents lblIRCode As System.Windows.Forms.Label
    Friend WithEvents txtIRCode As System.Windows.Forms.TextBox
    Friend WithEvents lblMacroName As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
