<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Status_IR
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.btnSendCmd = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.cboPort = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cboFormat = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnBuildData = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnSendCmd
        '
        Me.btnSendCmd.AutoSize = True
        Me.btnSendCmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendCmd.Location = New System.Drawing.Point(816, 1)
        Me.btnSendCmd.Name = "btnSendCmd"
        Me.btnSendCmd.Size = New System.Drawing.Size(67, 26)
        Me.btnSendCmd.TabIndex = 131
        Me.btnSendCmd.Text = "Send"
        Me.btnSendCmd.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(264, 6)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(33, 15)
        Me.Label34.TabIndex = 130
        Me.Label34.Text = "Data"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(306, 5)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(450, 20)
        Me.txtData.TabIndex = 129
        '
        'cboPort
        '
        Me.cboPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPort.FormattingEnabled = True
        Me.cboPort.Location = New System.Drawing.Point(42, 3)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(64, 21)
        Me.cboPort.TabIndex = 128
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(6, 5)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 15)
        Me.Label33.TabIndex = 127
        Me.Label33.Text = "Port"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboFormat
        '
        Me.cboFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormat.FormattingEnabled = True
        Me.cboFormat.Items.AddRange(New Object() {"DBA", "MEM", "RAW", "STR"})
        Me.cboFormat.Location = New System.Drawing.Point(179, 4)
        Me.cboFormat.Name = "cboFormat"
        Me.cboFormat.Size = New System.Drawing.Size(64, 21)
        Me.cboFormat.TabIndex = 133
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(125, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 132
        Me.Label1.Text = "Format"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnBuildData
        '
        Me.btnBuildData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuildData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnBuildData.Location = New System.Drawing.Point(762, 3)
        Me.btnBuildData.Name = "btnBuildData"
        Me.btnBuildData.Size = New System.Drawing.Size(48, 23)
        Me.btnBuildData.TabIndex = 134
        Me.btnBuildData.Text = "Build..."
        Me.btnBuildData.UseVisualStyleBackColor = True
        '
        'Status_IR
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.btnBuildData)
        Me.Controls.Add(Me.cboFormat)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSendCmd)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.cboPort)
        Me.Controls.Add(Me.Label33)
        Me.Name = "Status_IR"
        Me.Size = New System.Drawing.Size(886, 30)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSendCmd As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents cboPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cboFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBuildData As System.Windows.Forms.Button


End Class
