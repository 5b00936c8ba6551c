<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMacroActionDuplicate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMacroActionDuplicate))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.gbCopyFrom = New System.Windows.Forms.GroupBox
        Me.txtFromAction = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFromCFNetwork = New System.Windows.Forms.TextBox
        Me.txtFromCFDevice = New System.Windows.Forms.TextBox
        Me.txtFromMacroName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboMacro = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboCFDevice = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboCFNetwork = New System.Windows.Forms.ComboBox
        Me.gbCopyFrom.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(439, 373)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(358, 373)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'gbCopyFrom
        '
        Me.gbCopyFrom.Controls.Add(Me.txtFromAction)
        Me.gbCopyFrom.Controls.Add(Me.Label2)
        Me.gbCopyFrom.Controls.Add(Me.txtFromCFNetwork)
        Me.gbCopyFrom.Controls.Add(Me.txtFromCFDevice)
        Me.gbCopyFrom.Controls.Add(Me.txtFromMacroName)
        Me.gbCopyFrom.Controls.Add(Me.Label4)
        Me.gbCopyFrom.Controls.Add(Me.Label11)
        Me.gbCopyFrom.Controls.Add(Me.Label1)
        Me.gbCopyFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCopyFrom.ForeColor = System.Drawing.Color.Blue
        Me.gbCopyFrom.Location = New System.Drawing.Point(6, 12)
        Me.gbCopyFrom.Name = "gbCopyFrom"
        Me.gbCopyFrom.Size = New System.Drawing.Size(519, 176)
        Me.gbCopyFrom.TabIndex = 138
        Me.gbCopyFrom.TabStop = False
        Me.gbCopyFrom.Text = "Copy From (Source)"
        '
        'txtFromAction
        '
        Me.txtFromAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromAction.Location = New System.Drawing.Point(92, 124)
        Me.txtFromAction.Name = "txtFromAction"
        Me.txtFromAction.ReadOnly = True
        Me.txtFromAction.Size = New System.Drawing.Size(401, 22)
        Me.txtFromAction.TabIndex = 153
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(43, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 15)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "Action:"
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
        'txtFromMacroName
        '
        Me.txtFromMacroName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromMacroName.Location = New System.Drawing.Point(92, 96)
        Me.txtFromMacroName.Name = "txtFromMacroName"
        Me.txtFromMacroName.ReadOnly = True
        Me.txtFromMacroName.Size = New System.Drawing.Size(401, 22)
        Me.txtFromMacroName.TabIndex = 149
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(5, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 15)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "Macro Name:"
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboMacro)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cboCFDevice)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboCFNetwork)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, System.Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(6, 214)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(519, 153)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Copy To (Target)"
        '
        'cboMacro
        '
        Me.cboMacro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMacro.FormattingEnabled = True
        Me.cboMacro.Location = New System.Drawing.Point(97, 91)
        Me.cboMacro.Name = "cboMacro"
        Me.cboMacro.Size = New System.Drawing.Size(410, 24)
        Me.cboMacro.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 15)
        Me.Label7.TabIndex = 168
        Me.Label7.Text = "Macro Name:"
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
        'frmMacroActionDuplicate
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(533, 407)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbCopyFrom)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMacroActionDuplicate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Duplicate Action"
        Me.gbCopyFrom.ResumeLayout(False)
        Me.gbCopyFrom.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gbCopyFrom As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFromMacroName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboCFDevice As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboCFNetwork As System.Windows.Forms.ComboBox
    Friend WithEvents txtFromCFNetwork As System.Windows.Forms.TextBox
    Friend WithEvents txtFromCFDevice As System.Windows.Forms.TextBox
    Friend WithEvents cboMacro As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFromAction As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
