<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Status_Relay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Status_Relay))
        Me.btnPulse = New System.Windows.Forms.Button()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.picLED = New System.Windows.Forms.PictureBox()
        Me.portImages = New System.Windows.Forms.ImageList(Me.components)
        Me.btnToggle = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.picLED, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPulse
        '
        Me.btnPulse.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnPulse.Location = New System.Drawing.Point(0, 147)
        Me.btnPulse.Name = "btnPulse"
        Me.btnPulse.Size = New System.Drawing.Size(67, 23)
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
        Me.lblPort.Size = New System.Drawing.Size(67, 19)
        Me.lblPort.TabIndex = 2
        Me.lblPort.Text = "A"
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picLED
        '
        Me.picLED.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picLED.Image = CType(resources.GetObject("picLED.Image"), System.Drawing.Image)
        Me.picLED.Location = New System.Drawing.Point(0, 19)
        Me.picLED.Name = "picLED"
        Me.picLED.Size = New System.Drawing.Size(67, 128)
        Me.picLED.TabIndex = 3
        Me.picLED.TabStop = False
        '
        'portImages
        '
        Me.portImages.ImageStream = CType(resources.GetObject("portImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.portImages.TransparentColor = System.Drawing.Color.Transparent
        Me.portImages.Images.SetKeyName(0, "RelayOff.png")
        Me.portImages.Images.SetKeyName(1, "RelayOn.png")
        '
        'btnToggle
        '
        Me.btnToggle.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnToggle.Location = New System.Drawing.Point(0, 124)
        Me.btnToggle.Name = "btnToggle"
        Me.btnToggle.Size = New System.Drawing.Size(67, 23)
        Me.btnToggle.TabIndex = 3
        Me.btnToggle.Text = "TOGGLE"
        Me.btnToggle.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnOpen.Location = New System.Drawing.Point(0, 78)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(67, 23)
        Me.btnOpen.TabIndex = 1
        Me.btnOpen.Text = "OPEN"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnClose.Location = New System.Drawing.Point(0, 101)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(67, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "CLOSE"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Status_Relay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnToggle)
        Me.Controls.Add(Me.picLED)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.btnPulse)
        Me.Name = "Status_Relay"
        Me.Size = New System.Drawing.Size(67, 170)
        CType(Me.picLED, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPulse As System.Windows.Forms.Button
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents picLED As System.Windows.Forms.PictureBox
    Friend WithEvents portImages As System.Windows.Forms.ImageList
    Friend WithEvents btnToggle As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
