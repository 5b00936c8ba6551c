<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Status_IO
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Status_IO))
        Me.lblMode = New System.Windows.Forms.Label()
        Me.RelayImages = New System.Windows.Forms.ImageList(Me.components)
        Me.btnToggle = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.LEDImages = New System.Windows.Forms.ImageList(Me.components)
        Me.pic1 = New System.Windows.Forms.PictureBox()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMode
        '
        Me.lblMode.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.Blue
        Me.lblMode.Location = New System.Drawing.Point(0, 19)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(67, 19)
        Me.lblMode.TabIndex = 2
        Me.lblMode.Text = "(D)"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RelayImages
        '
        Me.RelayImages.ImageStream = CType(resources.GetObject("RelayImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.RelayImages.TransparentColor = System.Drawing.Color.Transparent
        Me.RelayImages.Images.SetKeyName(0, "RelayOff.png")
        Me.RelayImages.Images.SetKeyName(1, "RelayOn.png")
        '
        'btnToggle
        '
        Me.btnToggle.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnToggle.Location = New System.Drawing.Point(0, 138)
        Me.btnToggle.Name = "btnToggle"
        Me.btnToggle.Size = New System.Drawing.Size(67, 23)
        Me.btnToggle.TabIndex = 3
        Me.btnToggle.Text = "TOGGLE"
        Me.btnToggle.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnOpen.Location = New System.Drawing.Point(0, 92)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(67, 23)
        Me.btnOpen.TabIndex = 1
        Me.btnOpen.Text = "OPEN"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnClose.Location = New System.Drawing.Point(0, 115)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(67, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "CLOSE"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'txtValue
        '
        Me.txtValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.Location = New System.Drawing.Point(0, 38)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.ReadOnly = True
        Me.txtValue.Size = New System.Drawing.Size(67, 21)
        Me.txtValue.TabIndex = 9
        '
        'lblPort
        '
        Me.lblPort.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.Location = New System.Drawing.Point(0, 0)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(67, 19)
        Me.lblPort.TabIndex = 10
        Me.lblPort.Text = "A"
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LEDImages
        '
        Me.LEDImages.ImageStream = CType(resources.GetObject("LEDImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LEDImages.TransparentColor = System.Drawing.Color.Transparent
        Me.LEDImages.Images.SetKeyName(0, "LEDOff.png")
        Me.LEDImages.Images.SetKeyName(1, "LEDOn.png")
        '
        'pic1
        '
        Me.pic1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic1.InitialImage = Nothing
        Me.pic1.Location = New System.Drawing.Point(0, 38)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(67, 123)
        Me.pic1.TabIndex = 3
        Me.pic1.TabStop = False
        '
        'Status_IO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnToggle)
        Me.Controls.Add(Me.pic1)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.lblPort)
        Me.Name = "Status_IO"
        Me.Size = New System.Drawing.Size(67, 161)
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents RelayImages As System.Windows.Forms.ImageList
    Friend WithEvents btnToggle As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents LEDImages As System.Windows.Forms.ImageList

End Class
