<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirmware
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirmware))
        Me.btnCheck = New System.Windows.Forms.Button()
        Me.treeFirmware = New System.Windows.Forms.TreeView()
        Me.imgTreeIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.cmnuFirmware = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTitle = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDownloadNow = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmnuFolder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuReleaseNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmnuFirmware.SuspendLayout()
        Me.cmnuFolder.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCheck
        '
        Me.btnCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheck.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnCheck.Image = CType(resources.GetObject("btnCheck.Image"), System.Drawing.Image)
        Me.btnCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCheck.Location = New System.Drawing.Point(15, 12)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(258, 40)
        Me.btnCheck.TabIndex = 0
        Me.btnCheck.Text = "Check For Firmware Online"
        Me.btnCheck.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCheck.UseVisualStyleBackColor = True
        '
        'treeFirmware
        '
        Me.treeFirmware.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeFirmware.ImageIndex = 0
        Me.treeFirmware.ImageList = Me.imgTreeIcons
        Me.treeFirmware.Location = New System.Drawing.Point(12, 101)
        Me.treeFirmware.Name = "treeFirmware"
        Me.treeFirmware.SelectedImageIndex = 0
        Me.treeFirmware.Size = New System.Drawing.Size(261, 241)
        Me.treeFirmware.TabIndex = 1
        '
        'imgTreeIcons
        '
        Me.imgTreeIcons.ImageStream = CType(resources.GetObject("imgTreeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTreeIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTreeIcons.Images.SetKeyName(0, "16x16_folder.png")
        Me.imgTreeIcons.Images.SetKeyName(1, "16x16_tick.png")
        Me.imgTreeIcons.Images.SetKeyName(2, "16x16_clouddownload.png")
        Me.imgTreeIcons.Images.SetKeyName(3, "16x16_spinner.png")
        Me.imgTreeIcons.Images.SetKeyName(4, "16x16_tick_star.png")
        Me.imgTreeIcons.Images.SetKeyName(5, "16x16_clouddownload_star.png")
        '
        'cmnuFirmware
        '
        Me.cmnuFirmware.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTitle, Me.ToolStripSeparator1, Me.mnuDownloadNow})
        Me.cmnuFirmware.Name = "ContextMenuStrip1"
        Me.cmnuFirmware.Size = New System.Drawing.Size(157, 54)
        '
        'mnuTitle
        '
        Me.mnuTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.mnuTitle.Name = "mnuTitle"
        Me.mnuTitle.Size = New System.Drawing.Size(156, 22)
        Me.mnuTitle.Text = "Title Item"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(153, 6)
        '
        'mnuDownloadNow
        '
        Me.mnuDownloadNow.Name = "mnuDownloadNow"
        Me.mnuDownloadNow.Size = New System.Drawing.Size(156, 22)
        Me.mnuDownloadNow.Text = "Download Now"
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownload.AutoSize = True
        Me.btnDownload.Enabled = False
        Me.btnDownload.Location = New System.Drawing.Point(125, 348)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(148, 23)
        Me.btnDownload.TabIndex = 2
        Me.btnDownload.Text = "Download Missing Firmware"
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(12, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "= Download Required"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(141, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "= Already Downloaded"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmnuFolder
        '
        Me.cmnuFolder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReleaseNotes, Me.mnuOpenFolder})
        Me.cmnuFolder.Name = "cmnuFolder"
        Me.cmnuFolder.Size = New System.Drawing.Size(185, 48)
        '
        'mnuReleaseNotes
        '
        Me.mnuReleaseNotes.Name = "mnuReleaseNotes"
        Me.mnuReleaseNotes.Size = New System.Drawing.Size(184, 22)
        Me.mnuReleaseNotes.Text = "View Release Notes..."
        '
        'mnuOpenFolder
        '
        Me.mnuOpenFolder.Name = "mnuOpenFolder"
        Me.mnuOpenFolder.Size = New System.Drawing.Size(184, 22)
        Me.mnuOpenFolder.Text = "Open Folder..."
        '
        'Label3
        '
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(141, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 23)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "= Latest Firmware"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(12, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 23)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "= Downloading"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmFirmware
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(286, 383)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.treeFirmware)
        Me.Controls.Add(Me.btnCheck)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.HelpButton = True
        Me.MinimumSize = New System.Drawing.Size(302, 417)
        Me.Name = "frmFirmware"
        Me.ShowIcon = False
        Me.Text = "Firmware Downloader"
        Me.cmnuFirmware.ResumeLayout(False)
        Me.cmnuFolder.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents treeFirmware As System.Windows.Forms.TreeView
    Friend WithEvents imgTreeIcons As System.Windows.Forms.ImageList
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmnuFirmware As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDownloadNow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTitle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuFolder As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOpenFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReleaseNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
