<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMacroAction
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMacroAction))
        Me.lblMacro = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblDelayRepeat = New System.Windows.Forms.Label()
        Me.txtDelayRepeat = New System.Windows.Forms.NumericUpDown()
        Me.txtCommand = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnHour1 = New System.Windows.Forms.Button()
        Me.btnMinute10 = New System.Windows.Forms.Button()
        Me.btnMinute5 = New System.Windows.Forms.Button()
        Me.btnMinute1 = New System.Windows.Forms.Button()
        Me.btnSecond30 = New System.Windows.Forms.Button()
        Me.btnSecond10 = New System.Windows.Forms.Button()
        Me.btnSecond5 = New System.Windows.Forms.Button()
        Me.btnSecond = New System.Windows.Forms.Button()
        Me.btnActionBuilder = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.btnTest = New System.Windows.Forms.Button()
        CType(Me.txtDelayRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMacro
        '
        Me.lblMacro.AutoSize = True
        Me.lblMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMacro.ForeColor = System.Drawing.Color.Blue
        Me.lblMacro.Location = New System.Drawing.Point(83, 16)
        Me.lblMacro.Name = "lblMacro"
        Me.lblMacro.Size = New System.Drawing.Size(68, 16)
        Me.lblMacro.TabIndex = 2
        Me.lblMacro.Text = "lblMacro"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(32, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Macro:"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(651, 219)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(570, 219)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblDelayRepeat
        '
        Me.lblDelayRepeat.AutoSize = True
        Me.lblDelayRepeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelayRepeat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDelayRepeat.Location = New System.Drawing.Point(10, 50)
        Me.lblDelayRepeat.Name = "lblDelayRepeat"
        Me.lblDelayRepeat.Size = New System.Drawing.Size(69, 15)
        Me.lblDelayRepeat.TabIndex = 3
        Me.lblDelayRepeat.Text = "Delay (ms):"
        Me.lblDelayRepeat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDelayRepeat
        '
        Me.txtDelayRepeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelayRepeat.Location = New System.Drawing.Point(85, 48)
        Me.txtDelayRepeat.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtDelayRepeat.Name = "txtDelayRepeat"
        Me.txtDelayRepeat.Size = New System.Drawing.Size(125, 22)
        Me.txtDelayRepeat.TabIndex = 4
        '
        'txtCommand
        '
        Me.txtCommand.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommand.Location = New System.Drawing.Point(86, 115)
        Me.txtCommand.Multiline = True
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCommand.Size = New System.Drawing.Size(631, 89)
        Me.txtCommand.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Command:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnClear)
        Me.GroupBox1.Controls.Add(Me.btnHour1)
        Me.GroupBox1.Controls.Add(Me.btnMinute10)
        Me.GroupBox1.Controls.Add(Me.btnMinute5)
        Me.GroupBox1.Controls.Add(Me.btnMinute1)
        Me.GroupBox1.Controls.Add(Me.btnSecond30)
        Me.GroupBox1.Controls.Add(Me.btnSecond10)
        Me.GroupBox1.Controls.Add(Me.btnSecond5)
        Me.GroupBox1.Controls.Add(Me.btnSecond)
        Me.GroupBox1.Controls.Add(Me.btnActionBuilder)
        Me.GroupBox1.Controls.Add(Me.lblMacro)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtCommand)
        Me.GroupBox1.Controls.Add(Me.lblDelayRepeat)
        Me.GroupBox1.Controls.Add(Me.txtDelayRepeat)
        Me.GroupBox1.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 210)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(322, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Increment delay by"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(216, 48)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(33, 23)
        Me.btnClear.TabIndex = 6
        Me.btnClear.Text = "0"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnHour1
        '
        Me.btnHour1.Location = New System.Drawing.Point(474, 48)
        Me.btnHour1.Name = "btnHour1"
        Me.btnHour1.Size = New System.Drawing.Size(33, 23)
        Me.btnHour1.TabIndex = 14
        Me.btnHour1.Text = "1h"
        Me.btnHour1.UseVisualStyleBackColor = True
        '
        'btnMinute10
        '
        Me.btnMinute10.Location = New System.Drawing.Point(440, 48)
        Me.btnMinute10.Name = "btnMinute10"
        Me.btnMinute10.Size = New System.Drawing.Size(35, 23)
        Me.btnMinute10.TabIndex = 13
        Me.btnMinute10.Text = "10m"
        Me.btnMinute10.UseVisualStyleBackColor = True
        '
        'btnMinute5
        '
        Me.btnMinute5.Location = New System.Drawing.Point(408, 48)
        Me.btnMinute5.Name = "btnMinute5"
        Me.btnMinute5.Size = New System.Drawing.Size(33, 23)
        Me.btnMinute5.TabIndex = 12
        Me.btnMinute5.Text = "5m"
        Me.btnMinute5.UseVisualStyleBackColor = True
        '
        'btnMinute1
        '
        Me.btnMinute1.Location = New System.Drawing.Point(376, 48)
        Me.btnMinute1.Name = "btnMinute1"
        Me.btnMinute1.Size = New System.Drawing.Size(33, 23)
        Me.btnMinute1.TabIndex = 11
        Me.btnMinute1.Text = "1m"
        Me.btnMinute1.UseVisualStyleBackColor = True
        '
        'btnSecond30
        '
        Me.btnSecond30.Location = New System.Drawing.Point(344, 48)
        Me.btnSecond30.Name = "btnSecond30"
        Me.btnSecond30.Size = New System.Drawing.Size(33, 23)
        Me.btnSecond30.TabIndex = 10
        Me.btnSecond30.Text = "30s"
        Me.btnSecond30.UseVisualStyleBackColor = True
        '
        'btnSecond10
        '
        Me.btnSecond10.Location = New System.Drawing.Point(312, 48)
        Me.btnSecond10.Name = "btnSecond10"
        Me.btnSecond10.Size = New System.Drawing.Size(33, 23)
        Me.btnSecond10.TabIndex = 9
        Me.btnSecond10.Text = "10s"
        Me.btnSecond10.UseVisualStyleBackColor = True
        '
        'btnSecond5
        '
        Me.btnSecond5.Location = New System.Drawing.Point(280, 48)
        Me.btnSecond5.Name = "btnSecond5"
        Me.btnSecond5.Size = New System.Drawing.Size(33, 23)
        Me.btnSecond5.TabIndex = 8
        Me.btnSecond5.Text = "5s"
        Me.btnSecond5.UseVisualStyleBackColor = True
        '
        'btnSecond
        '
        Me.btnSecond.Location = New System.Drawing.Point(248, 48)
        Me.btnSecond.Name = "btnSecond"
        Me.btnSecond.Size = New System.Drawing.Size(33, 23)
        Me.btnSecond.TabIndex = 7
        Me.btnSecond.Text = "1s"
        Me.btnSecond.UseVisualStyleBackColor = True
        '
        'btnActionBuilder
        '
        Me.btnActionBuilder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActionBuilder.Location = New System.Drawing.Point(85, 86)
        Me.btnActionBuilder.Name = "btnActionBuilder"
        Me.btnActionBuilder.Size = New System.Drawing.Size(116, 23)
        Me.btnActionBuilder.TabIndex = 17
        Me.btnActionBuilder.Text = "Action Builder..."
        Me.btnActionBuilder.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(717, 191)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 484
        Me.LineShape4.X2 = 484
        Me.LineShape4.Y1 = 20
        Me.LineShape4.Y2 = 25
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 261
        Me.LineShape3.X2 = 261
        Me.LineShape3.Y1 = 20
        Me.LineShape3.Y2 = 25
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 262
        Me.LineShape2.X2 = 312
        Me.LineShape2.Y1 = 20
        Me.LineShape2.Y2 = 20
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 434
        Me.LineShape1.X2 = 483
        Me.LineShape1.Y1 = 20
        Me.LineShape1.Y2 = 20
        '
        'btnTest
        '
        Me.btnTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest.Location = New System.Drawing.Point(448, 219)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(116, 23)
        Me.btnTest.TabIndex = 1
        Me.btnTest.Text = "Test Command"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'frmMacroAction
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(731, 252)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMacroAction"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Action"
        CType(Me.txtDelayRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMacro As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDelayRepeat As System.Windows.Forms.Label
    Friend WithEvents txtDelayRepeat As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtCommand As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnActionBuilder As System.Windows.Forms.Button
    Friend WithEvents btnHour1 As System.Windows.Forms.Button
    Friend WithEvents btnMinute10 As System.Windows.Forms.Button
    Friend WithEvents btnMinute5 As System.Windows.Forms.Button
    Friend WithEvents btnMinute1 As System.Windows.Forms.Button
    Friend WithEvents btnSecond30 As System.Windows.Forms.Button
    Friend WithEvents btnSecond10 As System.Windows.Forms.Button
    Friend WithEvents btnSecond5 As System.Windows.Forms.Button
    Friend WithEvents btnSecond As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents btnTest As System.Windows.Forms.Button
End Class
