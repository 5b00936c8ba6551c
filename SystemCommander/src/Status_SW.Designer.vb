<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Status_SW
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Status_SW))
        Me.btnPulse = New System.Windows.Forms.Button()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.picLED = New System.Windows.Forms.PictureBox()
        Me.btnToggle = New System.Windows.Forms.Button()
        Me.LEDImages = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOn = New System.Windows.Forms.Button()
        Me.btnOff = New System.Windows.Forms.Button()
        Me.btnBlink = New System.Windows.Forms.Button()
        Me.btnDIM = New System.Windows.Forms.Button()
        Me.btnRamp = New System.Windows.Forms.Button()
        Me.picSwitch = New System.Windows.Forms.PictureBox()
        Me.SwitchImages = New System.Windows.Forms.ImageList(Me.components)
        Me.lblMode = New System.Windows.Forms.Label()
        CType(Me.picLED, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPulse
        '
        Me.btnPulse.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnPulse.Location = New System.Drawing.Point(0, 148)
        Me.btnPulse.Name = "btnPulse"
        Me.btnPulse.Size = New System.Drawing.Size(65, 23)
        Me.btnPulse.TabIndex = 4
        Me.btnPulse.Text = "PULSE"
        Me.btnPulse.UseVisualStyleBackColor = True
        '
        'lblPort
        '
        Me.lblPort.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.Location = New System.Drawing.Point(0, 0)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(65, 19)
        Me.lblPort.TabIndex = 2
        Me.lblPort.Text = "A"
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picLED
        '
        Me.picLED.Dock = System.Windows.Forms.DockStyle.Top
        Me.picLED.Image = CType(resources.GetObject("picLED.Image"), System.Drawing.Image)
        Me.picLED.Location = New System.Drawing.Point(0, 45)
        Me.picLED.Name = "picLED"
        Me.picLED.Size = New System.Drawing.Size(65, 34)
        Me.picLED.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLED.TabIndex = 3
        Me.picLED.TabStop = False
        '
        'btnToggle
        '
        Me.btnToggle.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnToggle.ImageList = Me.LEDImages
        Me.btnToggle.Location = New System.Drawing.Point(0, 125)
        Me.btnToggle.Name = "btnToggle"
        Me.btnToggle.Size = New System.Drawing.Size(65, 23)
        Me.btnToggle.TabIndex = 3
        Me.btnToggle.Text = "TOGGLE"
        Me.btnToggle.UseVisualStyleBackColor = True
        '
        'LEDImages
        '
        Me.LEDImages.ImageStream = CType(resources.GetObject("LEDImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LEDImages.TransparentColor = System.Drawing.Color.Transparent
        Me.LEDImages.Images.SetKeyName(0, "LEDOff.png")
        Me.LEDImages.Images.SetKeyName(1, "LEDOn.png")
        '
        'btnOn
        '
        Me.btnOn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnOn.Location = New System.Drawing.Point(0, 79)
        Me.btnOn.Name = "btnOn"
        Me.btnOn.Size = New System.Drawing.Size(65, 23)
        Me.btnOn.TabIndex = 1
        Me.btnOn.Text = "ON"
        Me.btnOn.UseVisualStyleBackColor = True
        '
        'btnOff
        '
        Me.btnOff.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnOff.Location = New System.Drawing.Point(0, 102)
        Me.btnOff.Name = "btnOff"
        Me.btnOff.Size = New System.Drawing.Size(65, 23)
        Me.btnOff.TabIndex = 2
        Me.btnOff.Text = "OFF"
        Me.btnOff.UseVisualStyleBackColor = True
        '
        'btnBlink
        '
        Me.btnBlink.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnBlink.Location = New System.Drawing.Point(0, 171)
        Me.btnBlink.Name = "btnBlink"
        Me.btnBlink.Size = New System.Drawing.Size(65, 23)
        Me.btnBlink.TabIndex = 5
        Me.btnBlink.Text = "BLINK"
        Me.btnBlink.UseVisualStyleBackColor = True
        '
        'btnDIM
        '
        Me.btnDIM.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDIM.Location = New System.Drawing.Point(0, 194)
        Me.btnDIM.Name = "btnDIM"
        Me.btnDIM.Size = New System.Drawing.Size(65, 23)
        Me.btnDIM.TabIndex = 6
        Me.btnDIM.Text = "DIM"
        Me.btnDIM.UseVisualStyleBackColor = True
        '
        'btnRamp
        '
        Me.btnRamp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRamp.Location = New System.Drawing.Point(0, 217)
        Me.btnRamp.Name = "btnRamp"
        Me.btnRamp.Size = New System.Drawing.Size(65, 23)
        Me.btnRamp.TabIndex = 7
        Me.btnRamp.Text = "RAMP"
        Me.btnRamp.UseVisualStyleBackColor = True
        '
        'picSwitch
        '
        Me.picSwitch.Dock = System.Windows.Forms.DockStyle.Top
        Me.picSwitch.Image = CType(resources.GetObject("picSwitch.Image"), System.Drawing.Image)
        Me.picSwitch.InitialImage = CType(resources.GetObject("picSwitch.InitialImage"), System.Drawing.Image)
        Me.picSwitch.Location = New System.Drawing.Point(0, 19)
        Me.picSwitch.Name = "picSwitch"
        Me.picSwitch.Size = New System.Drawing.Size(65, 26)
        Me.picSwitch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSwitch.TabIndex = 9
        Me.picSwitch.TabStop = False
        '
        'SwitchImages
        '
        Me.SwitchImages.ImageStream = CType(resources.GetObject("SwitchImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SwitchImages.TransparentColor = System.Drawing.Color.Transparent
        Me.SwitchImages.Images.SetKeyName(0, "SwitchOff.png")
        Me.SwitchImages.Images.SetKeyName(1, "SwitchOn.png")
        '
        'lblMode
        '
        Me.lblMode.ForeColor = System.Drawing.Color.Red
        Me.lblMode.Location = New System.Drawing.Point(3, 54)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(59, 14)
        Me.lblMode.TabIndex = 10
        Me.lblMode.Text = "lblMode"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status_SW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.btnOn)
        Me.Controls.Add(Me.btnOff)
        Me.Controls.Add(Me.btnToggle)
        Me.Controls.Add(Me.btnPulse)
        Me.Controls.Add(Me.btnBlink)
        Me.Controls.Add(Me.btnDIM)
        Me.Controls.Add(Me.btnRamp)
        Me.Controls.Add(Me.picLED)
        Me.Controls.Add(Me.picSwitch)
        Me.Controls.Add(Me.lblPort)
        Me.Name = "Status_SW"
        Me.Size = New System.Drawing.Size(65, 240)
        CType(Me.picLED, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPulse As System.Windows.Forms.Button
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents picLED As System.Windows.Forms.PictureBox
    Friend WithEvents btnToggle As System.Windows.Forms.Button
    Friend WithEvents btnOn As System.Windows.Forms.Button
    Friend WithEvents btnOff As System.Windows.Forms.Button
    Friend WithEvents LEDImages As System.Windows.Forms.ImageList
    Friend WithEvents btnBlink As System.Windows.Forms.Button
    Friend WithEvents btnDIM As System.Windows.Forms.Button
    Friend WithEvents btnRamp As System.Windows.Forms.Button
    Friend WithEvents picSwitch As System.Windows.Forms.PictureBox
    Friend WithEvents SwitchImages As System.Windows.Forms.ImageList
    Friend WithEvents lblMode As Label
End Class
