<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Status_COM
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
        Me.SuspendLayout()
        '
        'btnSendCmd
        '
        Me.btnSendCmd.AutoSize = True
        Me.btnSendCmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendCmd.Location = New System.Drawing.Point(815, 2)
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
        Me.Label34.Location = New System.Drawing.Point(132, 7)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(33, 15)
        Me.Label34.TabIndex = 130
        Me.Label34.Text = "Data"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(175, 6)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(635, 20)
        Me.txtData.TabIndex = 129
        '
        'cboPort
        '
        Me.cboPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPort.FormattingEnabled = True
        Me.cboPort.Location = New System.Drawing.Point(44, 5)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(64, 21)
        Me.cboPort.TabIndex = 128
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(7, 7)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 15)
        Me.Label33.TabIndex = 127
        Me.Label33.Text = "Port"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Status_COM
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.btnSendCmd)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.cboPort)
        Me.Controls.Add(Me.Label33)
        Me.Name = "Status_COM"
        Me.Size = New System.Drawing.Size(886, 33)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSendCmd As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents cboPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label

End Class
