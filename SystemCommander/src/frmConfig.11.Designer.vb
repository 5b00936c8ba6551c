Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        'Button69
        '
        Me.Button69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button69.ForeColor = System.Drawing.Color.Red
        Me.Button69.Location = New System.Drawing.Point(833, 407)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(158, 29)
        Me.Button69.TabIndex = 226
        Me.Button69.Text = "Clear Device"
        Me.Button69.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Button70)
        Me.GroupBox16.Controls.Add(Me.Button71)
        Me.GroupBox16.Controls.Add(Me.DataGridView9)
        Me.GroupBox16.Controls.Add(Me.Button72)
        Me.GroupBox16.Controls.Add(Me.Button73)
        Me.GroupBox16.Controls.Add(Me.Button74)
        Me.GroupBox16.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox16.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(816, 219)
        Me.GroupBox16.TabIndex = 224
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Rules"
        '
        'Button70
        '
        Me.Button70.AutoSize = True
        Me.Button70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button70.ForeColor = System.Drawing.Color.Black
        Me.Button70.Location = New System.Drawing.Point(283, 25)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(89, 28)
        Me.Button70.TabIndex = 213
        Me.Button70.Text = "Clear"
        Me.Button70.UseVisualStyleBackColor = True
        '
        'Button71
        '
        Me.Button71.AutoSize = True
        Me.Button71.Enabled = False
        Me.Button71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button71.ForeColor = System.Drawing.Color.Black
        Me.Button71.Location = New System.Drawing.Point(97, 25)
        Me.Button71.Name = "Button71"
        Me.Button71.Size = New System.Drawing.Size(87, 28)
        Me.Button71.TabIndex = 212
        Me.Button71.Text = "Edit"
        Me.Button71.UseVisualStyleBackColor = True
        '
        'DataGridView9
        '
        Me.DataGridView9.AllowUserToAddRows = False
        Me.DataGridView9.AllowUserToDeleteRows = False
        Me.DataGridView9.AllowUserToResizeRows = False
        Me.DataGridView9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView9.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33})
        Me.DataGridView9.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView9.Location = New System.Drawing.Point(6, 56)
        Me.DataGridView9.Name = "DataGridView9"
        Me.DataGridView9.ReadOnly = True
        Me.DataGridView9.RowHeadersVisible = False
        Me.DataGridView9.RowTemplate.Height = 24
        Me.DataGridView9.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView9.Size = New System.Drawing.Size(804, 157)
        Me.DataGridView9.TabIndex = 211
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn31.HeaderText = "Rule Name"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Width = 250
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Search String"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Width = 320
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "Macro Name"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn33.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn33.Width = 200
        '
        'Button72
        '
        Me.Button72.AutoSize = True
        Me.Button72.Enabled = False
        Me.Button72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button72.ForeColor = System.Drawing.Color.Black
        Me.Button72.Location = New System.Drawing.Point(376, 25)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(87, 28)
        Me.Button72.TabIndex = 210
        Me.Button72.Text = "Duplicate"
        Me.Button72.UseVisualStyleBackColor = True
        '
        'Button73
        '
        Me.Button73.AutoSize = True
        Me.Button73.Enabled = False
        Me.Button73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button73.ForeColor = System.Drawing.Color.Black
        Me.Button73.Location = New System.Drawing.Point(190, 25)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(87, 28)
        Me.Button73.TabIndex = 209
        Me.Button73.Text = "Remove"
        Me.Button73.UseVisualStyleBackColor = True
        '
        'Button74
        '
        Me.Button74.AutoSize = True
        Me.Button74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button74.ForeColor = System.Drawing.Color.Black
        Me.Button74.Location = New System.Drawing.Point(6, 25)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(85, 28)
        Me.Button74.TabIndex = 208
        Me.Button74.Text = "Add Rule"
        Me.Button74.UseVisualStyleBackColor = True
        '
        'Button75
        '
        Me.Button75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button75.ForeColor = System.Drawing.Color.Blue
        Me.Button75.Location = New System.Drawing.Point(833, 489)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(158, 29)
        Me.Button75.TabIndex = 223
        Me.Button75.Text = "Save To Device"
        Me.Button75.UseVisualStyleBackColor = True
        '
        'Button76
        '
        Me.Button76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button76.ForeColor = System.Drawing.Color.Green
        Me.Button76.Location = New System.Drawing.Point(833, 448)
        Me.Button76.Name = "Button76"
        Me.Button76.Size = New System.Drawing.Size(158, 29)
        Me.Button76.TabIndex = 222
        Me.Button76.Text = "Load From Device"
        Me.Button76.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Button77)
        Me.GroupBox17.Controls.Add(Me.Button78)
        Me.GroupBox17.Controls.Add(Me.Button79)
        Me.GroupBox17.Controls.Add(Me.Button80)
        Me.GroupBox17.Controls.Add(Me.Button81)
        Me.GroupBox17.Controls.Add(Me.Button82)
        Me.GroupBox17.Controls.Add(Me.TreeView5)
        Me.GroupBox17.Controls.Add(Me.Button83)
        Me.GroupBox17.Controls.Add(Me.Button84)
        Me.GroupBox17.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox17.Location = New System.Drawing.Point(11, 244)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(816, 274)
        Me.GroupBox17.TabIndex = 220
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Macro/Action"
        '
        'Button77
        '
        Me.Button77.AutoSize = True
        Me.Button77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button77.ForeColor = System.Drawing.Color.Black
        Me.Button77.Location = New System.Drawing.Point(380, 27)
        Me.Button77.Name = "Button77"
        Me.Button77.Size = New System.Drawing.Size(89, 28)
        Me.Button77.TabIndex = 226
        Me.Button77.Text = "Clear"
        Me.Button77.UseVisualStyleBackColor = True
        '
        'Button78
        '
        Me.Button78.AutoSize = True
        Me.Button78.Enabled = False
        Me.Button78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button78.ForeColor = System.Drawing.Color.Black
        Me.Button78.Location = New System.Drawing.Point(662, 27)
        Me.Button78.Name = "Button78"
        Me.Button78.Size = New System.Drawing.Size(98, 28)
        Me.Button78.TabIndex = 225
        Me.Button78.Text = "Move Down"
        Me.Button78.UseVisualStyleBackColor = True
        '
        'Button79
        '
        Me.Button79.AutoSize = True
        Me.Button79.Enabled = False
        Me.Button79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button79.ForeColor = System.Drawing.Color.Black
        Me.Button79.Location = New System.Drawing.Point(569, 27)
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(87, 28)
        Me.Button79.TabIndex = 224
        Me.Button79.Text = "Move Up"
        Me.Button79.UseVisualStyleBackColor = True
        '
        'Button80
        '
        Me.Button80.AutoSize = True
        Me.Button80.Enabled = False
        Me.Button80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button80.ForeColor = System.Drawing.Color.Black
        Me.Button80.Location = New System.Drawing.Point(101, 27)
        Me.Button80.Name = "Button80"
        Me.Button80.Size = New System.Drawing.Size(88, 28)
        Me.Button80.TabIndex = 223
        Me.Button80.Text = "Add Action"
        Me.Button80.UseVisualStyleBackColor = True
        '
        'Button81
        '
        Me.Button81.AutoSize = True
        Me.Button81.Enabled = False
        Me.Button81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button81.ForeColor = System.Drawing.Color.Black
        Me.Button81.Location = New System.Drawing.Point(194, 27)
        Me.Button81.Name = "Button81"
        Me.Button81.Size = New System.Drawing.Size(87, 28)
        Me.Button81.TabIndex = 222
        Me.Button81.Text = "Edit"
        Me.Button81.UseVisualStyleBackColor = True
        '
        'Button82
        '
        Me.Button82.AutoSize = True
        Me.Button82.Enabled = False
        Me.Button82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button82.ForeColor = System.Drawing.Color.Black
        Me.Button82.Location = New System.Drawing.Point(476, 27)
        Me.Button82.Name = "Button82"
        Me.Button82.Size = New System.Drawing.Size(87, 28)
        Me.Button82.TabIndex = 210
        Me.Button82.Text = "Duplicate"
        Me.Button82.UseVisualStyleBackColor = True
        '
        'TreeView5
        '
        Me.TreeView5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView5.Cursor = System.Windows.Forms.Cursors.Default
        Me.TreeView5.HideSelection = False
        Me.TreeView5.ImageIndex = 0
        Me.TreeView5.ImageList = Me.ImageList1
        Me.TreeView5.LineColor = System.Drawing.Color.Empty
        Me.TreeView5.Location = New System.Drawing.Point(6, 58)
        Me.TreeView5.Name = "TreeView5"
        Me.TreeView5.SelectedImageIndex = 0
        Me.TreeView5.Size = New System.Drawing.Size(804, 210)
        Me.TreeView5.TabIndex = 221
        '
        'Button83
        '
        Me.Button83.AutoSize = True
        Me.Button83.Enabled = False
        Me.Button83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button83.ForeColor = System.Drawing.Color.Black
        Me.Button83.Location = New System.Drawing.Point(287, 27)
        Me.Button83.Name = "Button83"
        Me.Button83.Size = New System.Drawing.Size(87, 28)
        Me.Button83.TabIndex = 209
        Me.Button83.Text = "Remove"
        Me.Button83.UseVisualStyleBackColor = True
        '
        'Button84
        '
        Me.Button84.AutoSize = True
        Me.Button84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button84.ForeColor = System.Drawing.Color.Black
        Me.Button84.Location = New System.Drawing.Point(6, 27)
        Me.Button84.Name = "Button84"
        Me.Button84.Size = New System.Drawing.Size(90, 28)
        Me.Button84.TabIndex = 208
        Me.Button84.Text = "Add Macro"
        Me.Button84.UseVisualStyleBackColor = True
        '
        'TabPage19
        '
        Me.TabPage19.AutoScroll = True
        Me.TabPage19.Controls.Add(Me.ProgressBar5)
        Me.TabPage19.Controls.Add(Me.TabControl3)
        Me.TabPage19.Controls.Add(Me.Button99)
        Me.TabPage19.Controls.Add(Me.Button100)
        Me.TabPage19.Controls.Add(Me.Button101)
        Me.TabPage19.Controls.Add(Me.GroupBox18)
        Me.TabPage19.Location = New System.Drawing.Point(4, 25)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage19.TabIndex = 12
        Me.TabPage19.Text = "Scheduler"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'ProgressBar5
        '
        Me.ProgressBar5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar5.ForeColor = System.Drawing.Color.LawnGreen
        Me.ProgressBar5.Location = New System.Drawing.Point(3, 521)
        Me.ProgressBar5.Name = "ProgressBar5"
        Me.ProgressBar5.Size = New System.Drawing.Size(1030, 17)
        Me.ProgressBar5.TabIndex = 232
        Me.ProgressBar5.Visible = False
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage20)
        Me.TabControl3.Controls.Add(Me.TabPage21)
        Me.TabControl3.ItemSize = New System.Drawing.Size(120, 21)
        Me.TabControl3.Location = New System.Drawing.Point(9, 236)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(818, 288)
        Me.TabControl3.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl3.TabIndex = 231
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.Button85)
        Me.TabPage20.Controls.Add(Me.Button86)
        Me.TabPage20.Controls.Add(Me.Button87)
        Me.TabPage20.Controls.Add(Me.Button88)
        Me.TabPage20.Controls.Add(Me.Button89)
        Me.TabPage20.Controls.Add(Me.Button90)
        Me.TabPage20.Controls.Add(Me.TreeView6)
        Me.TabPage20.Controls.Add(Me.Button91)
        Me.TabPage20.Controls.Add(Me.Button92)
        Me.TabPage20.ForeColor = System.Drawing.Color.Blue
        Me.TabPage20.Location = New System.Drawing.Point(4, 25)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage20.Size = New System.Drawing.Size(810, 259)
        Me.TabPage20.TabIndex = 0
        Me.TabPage20.Text = "Macro"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'Button85
        '
        Me.Button85.AutoSize = True
        Me.Button85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button85.ForeColor = System.Drawing.Color.Black
        Me.Button85.Location = New System.Drawing.Point(379, 9)
        Me.Button85.Name = "Button85"
        Me.Button85.Size = New System.Drawing.Size(89, 28)
        Me.Button85.TabIndex = 226
        Me.Button85.Text = "Clear"
        Me.Button85.UseVisualStyleBackColor = True
        '
        'Button86
        '
        Me.Button86.AutoSize = True
        Me.Button86.Enabled = False
        Me.Button86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button86.ForeColor = System.Drawing.Color.Black
        Me.Button86.Location = New System.Drawing.Point(660, 9)
        Me.Button86.Name = "Button86"
        Me.Button86.Size = New System.Drawing.Size(98, 28)
        Me.Button86.TabIndex = 225
        Me.Button86.Text = "Move Down"
        Me.Button86.UseVisualStyleBackColor = True
        '
        'Button87
        '
        Me.Button87.AutoSize = True
        Me.Button87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button87.ForeColor = System.Drawing.Color.Black
        Me.Button87.Location = New System.Drawing.Point(7, 9)
        Me.Button87.Name = "Button87"
        Me.Button87.Size = New System.Drawing.Size(90, 28)
        Me.Button87.TabIndex = 208
        Me.Button87.Text = "Add Macro"
        Me.Button87.UseVisualStyleBackColor = True
        '
        'Button88
        '
        Me.Button88.AutoSize = True
        Me.Button88.Enabled = False
        Me.Button88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button88.ForeColor = System.Drawing.Color.Black
        Me.Button88.Location = New System.Drawing.Point(567, 9)
        Me.Button88.Name = "Button88"
        Me.Button88.Size = New System.Drawing.Size(87, 28)
        Me.Button88.TabIndex = 224
        Me.Button88.Text = "Move Up"
        Me.Button88.UseVisualStyleBackColor = True
        '
        'Button89
        '
        Me.Button89.AutoSize = True
        Me.Button89.Enabled = False
        Me.Button89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button89.ForeColor = System.Drawing.Color.Black
        Me.Button89.Location = New System.Drawing.Point(286, 9)
        Me.Button89.Name = "Button89"
        Me.Button89.Size = New System.Drawing.Size(87, 28)
        Me.Button89.TabIndex = 209
        Me.Button89.Text = "Remove"
        Me.Button89.UseVisualStyleBackColor = True
        '
        'Button90
        '
        Me.Button90.AutoSize = True
        Me.Button90.Enabled = False
        Me.Button90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button90.ForeColor = System.Drawing.Color.Black
        Me.Button90.Location = New System.Drawing.Point(100, 9)
        Me.Button90.Name = "Button90"
        Me.Button90.Size = New System.Drawing.Size(88, 28)
        Me.Button90.TabIndex = 223
        Me.Button90.Text = "Add Action"
        Me.Button90.UseVisualStyleBackColor = True
        '
        'TreeView6
        '
        Me.TreeView6.Cursor = System.Windows.Forms.Cursors.Default
        Me.TreeView6.HideSelection = False
        Me.TreeView6.ImageIndex = 0
        Me.TreeView6.ImageList = Me.ImageList1
        Me.TreeView6.Location = New System.Drawing.Point(8, 43)
        Me.TreeView6.Name = "TreeView6"
        Me.TreeView6.SelectedImageIndex = 0
        Me.TreeView6.Size = New System.Drawing.Size(796, 210)
        Me.TreeView6.TabIndex = 221
        '
        'Button91
        '
        Me.Button91.AutoSize = True
        Me.Button91.Enabled = False
        Me.Button91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button91.ForeColor = System.Drawing.Color.Black
        Me.Button91.Location = New System.Drawing.Point(193, 9)
        Me.Button91.Name = "Button91"
        Me.Button91.Size = New System.Drawing.Size(87, 28)
        Me.Button91.TabIndex = 222
        Me.Button91.Text = "Edit"
        Me.Button91.UseVisualStyleBackColor = True
        '
        'Button92
        '
        Me.Button92.AutoSize = True
        Me.Button92.Enabled = False
        Me.Button92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button92.ForeColor = System.Drawing.Color.Black
        Me.Button92.Location = New System.Drawing.Point(474, 9)
        Me.Button92.Name = "Button92"
        Me.Button92.Size = New System.Drawing.Size(87, 28)
        Me.Button92.TabIndex = 210
        Me.Button92.Text = "Duplicate"
        Me.Button92.UseVisualStyleBackColor = True
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.Button93)
        Me.TabPage21.Controls.Add(Me.Button94)
        Me.TabPage21.Controls.Add(Me.Button95)
        Me.TabPage21.Controls.Add(Me.Button96)
        Me.TabPage21.Controls.Add(Me.Button97)
        Me.TabPage21.Controls.Add(Me.Button98)
        Me.TabPage21.Controls.Add(Me.TreeView7)
        Me.TabPage21.Location = New System.Drawing.Point(4, 25)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage21.Size = New System.Drawing.Size(810, 259)
        Me.TabPage21.TabIndex = 1
        Me.TabPage21.Text = "Holiday Macro"
        Me.TabPage21.UseVisualStyleBackColor = True
        '
        'Button93
        '
        Me.Button93.AutoSize = True
        Me.Button93.Enabled = False
        Me.Button93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button93.ForeColor = System.Drawing.Color.Black
        Me.Button93.Location = New System.Drawing.Point(474, 9)
        Me.Button93.Name = "Button93"
        Me.Button93.Size = New System.Drawing.Size(87, 28)
        Me.Button93.TabIndex = 227
        Me.Button93.Text = "Duplicate"
        Me.Button93.UseVisualStyleBackColor = True
        '
        'Button94
        '
        Me.Button94.AutoSize = True
        Me.Button94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button94.ForeColor = System.Drawing.Color.Black
        Me.Button94.Location = New System.Drawing.Point(379, 9)
        Me.Button94.Name = "Button94"
        Me.Button94.Size = New System.Drawing.Size(89, 28)
        Me.Button94.TabIndex = 226
        Me.Button94.Text = "Clear"
        Me.Button94.UseVisualStyleBackColor = True
        '
        'Button95
        '
        Me.Button95.AutoSize = True
        Me.Button95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button95.ForeColor = System.Drawing.Color.Black
        Me.Button95.Location = New System.Drawing.Point(7, 9)
        Me.Button95.Name = "Button95"
        Me.Button95.Size = New System.Drawing.Size(90, 28)
        Me.Button95.TabIndex = 208
        Me.Button95.Text = "Add Macro"
        Me.Button95.UseVisualStyleBackColor = True
        '
        'Button96
        '
        Me.Button96.AutoSize = True
        Me.Button96.Enabled = False
        Me.Button96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button96.ForeColor = System.Drawing.Color.Black
        Me.Button96.Location = New System.Drawing.Point(100, 9)
        Me.Button96.Name = "Button96"
        Me.Button96.Size = New System.Drawing.Size(88, 28)
        Me.Button96.TabIndex = 223
        Me.Button96.Text = "Add Action"
        Me.Button96.UseVisualStyleBackColor = True
        '
        'Button97
        '
        Me.Button97.AutoSize = True
        Me.Button97.Enabled = False
        Me.Button97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button97.ForeColor = System.Drawing.Color.Black
        Me.Button97.Location = New System.Drawing.Point(286, 9)
        Me.Button97.Name = "Button97"
        Me.Button97.Size = New System.Drawing.Size(87, 28)
        Me.Button97.TabIndex = 209
        Me.Button97.Text = "Remove"
        Me.Button97.UseVisualStyleBackColor = True
        '
        'Button98
        '
        Me.Button98.AutoSize = True
        Me.Button98.Enabled = False
        Me.Button98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button98.ForeColor = System.Drawing.Color.Black
        Me.Button98.Location = New System.Drawing.Point(193, 9)
        Me.Button98.Name = "Button98"
        Me.Button98.Size = New System.Drawing.Size(87, 28)
        Me.Button98.TabIndex = 222
        Me.Button98.Text = "Edit"
        Me.Button98.UseVisualStyleBackColor = True
        '
        'TreeView7
        '
        Me.TreeView7.Cursor = System.Windows.Forms.Cursors.Default
        Me.TreeView7.HideSelection = False
        Me.TreeView7.ImageIndex = 0
        Me.TreeView7.ImageList = Me.ImageList1
        Me.TreeView7.Location = New System.Drawing.Point(8, 43)
        Me.TreeView7.Name = "TreeView7"
        Me.TreeView7.SelectedImageIndex = 0
        Me.TreeView7.Size = New System.Drawing.Size(796, 210)
        Me.TreeView7.TabIndex = 221
        '
        'Button99
        '
        Me.Button99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button99.ForeColor = System.Drawing.Color.Red
        Me.Button99.Location = New System.Drawing.Point(833, 407)
        Me.Button99.Name = "Button99"
        Me.Button99.Size = New System.Drawing.Size(158, 29)
        Me.Button99.TabIndex = 229
        Me.Button99.Text = "Clear Device"
        Me.Button99.UseVisualStyleBackColor = True
        '
        'Button100
        '
        Me.Button100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button100.ForeColor = System.Drawing.Color.Blue
        Me.Button100.Location = New System.Drawing.Point(833, 489)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(158, 29)
        Me.Button100.TabIndex = 228
        Me.Button100.Text = "Save To Device"
        Me.Button100.UseVisualStyleBackColor = True
        '
        'Button101
        '
        Me.Button101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button101.ForeColor = System.Drawing.Color.Green
        Me.Button101.Location = New System.Drawing.Point(833, 448)
        Me.Button101.Name = "Button101"
        Me.Button101.Size = New System.Drawing.Size(158, 29)
        Me.Button101.TabIndex = 227
        Me.Button101.Text = "Load From Device"
        Me.Button101.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Button102)
        Me.GroupBox18.Controls.Add(Me.Button103)
        Me.GroupBox18.Controls.Add(Me.DataGridView10)
        Me.GroupBox18.Controls.Add(Me.Button104)
        Me.GroupBox18.Controls.Add(Me.Button105)
        Me.GroupBox18.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox18.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(816, 219)
        Me.GroupBox18.TabIndex = 225
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Schedule"
        '
        'Button102
        '
        Me.Button102.AutoSize = True
        Me.Button102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button102.ForeColor = System.Drawing.Color.Black
        Me.Button102.Location = New System.Drawing.Point(290, 25)
        Me.Button102.Name = "Button102"
        Me.Button102.Size = New System.Drawing.Size(89, 28)
        Me.Button102.TabIndex = 213
        Me.Button102.Text = "Clear"
        Me.Button102.UseVisualStyleBackColor = True
        '
        'Button103
        '
        Me.Button103.AutoSize = True
        Me.Button103.Enabled = False
        Me.Button103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button103.ForeColor = System.Drawing.Color.Black
        Me.Button103.Location = New System.Drawing.Point(104, 25)
        Me.Button103.Name = "Button103"
        Me.Button103.Size = New System.Drawing.Size(87, 28)
        Me.Button103.TabIndex = 212
        Me.Button103.Text = "Edit"
        Me.Button103.UseVisualStyleBackColor = True
        '
        'DataGridView10
        '
        Me.DataGridView10.AllowUserToAddRows = False
        Me.DataGridView10.AllowUserToDeleteRows = False
        Me.DataGridView10.AllowUserToResizeRows = False
        Me.DataGridView10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView10.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewCheckBoxColumn3})
        Me.DataGridView10.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView10.Location = New System.Drawing.Point(6, 56)
        Me.DataGridView10.Name = "DataGridView10"
        Me.DataGridView10.ReadOnly = True
        Me.DataGridView10.RowHeadersVisible = False
        Me.DataGridView10.RowTemplate.Height = 24
        Me.DataGridView10.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView10.Size = New System.Drawing.Size(804, 157)
        Me.DataGridView10.TabIndex = 211
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "Schedule Name"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Width = 140
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn35.Width = 110
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Action Type"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Width = 130
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Command / Macro Name"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.Width = 170
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "Start Date"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.Width = 80
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "Start Time"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.Width = 80
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.HeaderText = "Enabled"
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.ReadOnly = True
        Me.DataGridViewCheckBoxColumn3.Width = 80
        '
        'Button104
        '
        Me.Button104.AutoSize = True
        Me.Button104.Enabled = False
        Me.Button104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button104.ForeColor = System.Drawing.Color.Black
        Me.Button104.Location = New System.Drawing.Point(197, 25)
        Me.Button104.Name = "Button104"
        Me.Button104.Size = New System.Drawing.Size(87, 28)
        Me.Button104.TabIndex = 209
        Me.Button104.Text = "Remove"
        Me.Button104.UseVisualStyleBackColor = True
        '
        'Button105
        '
        Me.Button105.AutoSize = True
        Me.Button105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button105.ForeColor = System.Drawing.Color.Black
        Me.Button105.Location = New System.Drawing.Point(6, 25)
        Me.Button105.Name = "Button105"
        Me.Button105.Size = New System.Drawing.Size(93, 28)
        Me.Button105.TabIndex = 208
        Me.Button105.Text = "Add Schedule"
        Me.Button105.UseVisualStyleBackColor = True
        '
        'TabPage22
        '
        Me.TabPage22.AutoScroll = True
        Me.TabPage22.Controls.Add(Me.GroupBox19)
        Me.TabPage22.Controls.Add(Me.GroupBox20)
        Me.TabPage22.Controls.Add(Me.ProgressBar6)
        Me.TabPage22.Controls.Add(Me.GroupBox21)
        Me.TabPage22.Controls.Add(Me.Button109)
        Me.TabPage22.Controls.Add(Me.Button110)
        Me.TabPage22.Controls.Add(Me.TreeView8)
        Me.TabPage22.Location = New System.Drawing.Point(4, 25)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Size = New System.Drawing.Size(1036, 541)
        Me.TabPage22.TabIndex = 8
        Me.TabPage22.Text = "Manage IR Files"
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.TextBox23)
        Me.GroupBox19.Controls.Add(Me.Label180)
        Me.GroupBox19.Controls.Add(Me.ComboBox15)
        Me.GroupBox19.Controls.Add(Me.Label181)
        Me.GroupBox19.Controls.Add(Me.Button106)
        Me.GroupBox19.Controls.Add(Me.ComboBox16)
        Me.GroupBox19.Controls.Add(Me.Label182)
        Me.GroupBox19.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox19.Location = New System.Drawing.Point(418, 284)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(368, 119)
        Me.GroupBox19.TabIndex = 227
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Port Testing (MEM)"
        Me.GroupBox19.Visible = False
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(80, 32)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.Size = New System.Drawing.Size(275, 20)
        Me.TextBox23.TabIndex = 174
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label180.Location = New System.Drawing.Point(18, 35)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(54, 15)
        Me.Label180.TabIndex = 175
        Me.Label180.Text = "Function"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Enabled = False
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(55, 76)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(62, 21)
        Me.ComboBox15.TabIndex = 134
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label181.Location = New System.Drawing.Point(13, 79)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(35, 16)
        Me.Label181.TabIndex = 133
        Me.Label181.Text = "Slot"
        '
        'Button106
        '
        Me.Button106.AutoSize = True
        Me.Button106.Enabled = False
        Me.Button106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button106.Location = New System.Drawing.Point(279, 74)
        Me.Button106.Name = "Button106"
        Me.Button106.Size = New System.Drawing.Size(67, 30)
        Me.Button106.TabIndex = 132
        Me.Button106.Text = "Send"
        Me.Button106.UseVisualStyleBackColor = True
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.Enabled = False
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(190, 76)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(64, 21)
        Me.ComboBox16.TabIndex = 130
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label182.Location = New System.Drawing.Point(140, 79)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(36, 16)
        Me.Label182.TabIndex = 129
        Me.Label182.Text = "Port"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.TextBox24)
        Me.GroupBox20.Controls.Add(Me.TextBox25)
        Me.GroupBox20.Controls.Add(Me.TextBox26)
        Me.GroupBox20.Controls.Add(Me.TextBox27)
        Me.GroupBox20.Controls.Add(Me.TextBox28)
        Me.GroupBox20.Controls.Add(Me.TextBox29)
        Me.GroupBox20.Controls.Add(Me.Label183)
        Me.GroupBox20.Controls.Add(Me.Label184)
        Me.GroupBox20.Controls.Add(Me.Label185)
        Me.GroupBox20.Controls.Add(Me.Label186)
        Me.GroupBox20.Controls.Add(Me.Label187)
        Me.GroupBox20.Controls.Add(Me.Label188)
        Me.GroupBox20.Controls.Add(Me.Label189)
        Me.GroupBox20.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox20.Location = New System.Drawing.Point(418, 64)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(517, 198)
        Me.GroupBox20.TabIndex = 226
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "IR File Info"
        Me.GroupBox20.Visible = False
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(107, 154)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.Size = New System.Drawing.Size(391, 20)
        Me.TextBox24.TabIndex = 200
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(107, 129)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(391, 20)
        Me.TextBox25.TabIndex = 199
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(107, 105)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(391, 20)
        Me.TextBox26.TabIndex = 198
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(107, 80)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(391, 20)
        Me.TextBox27.TabIndex = 197
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(107, 56)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.ReadOnly = True
        Me.TextBox28.Size = New System.Drawing.Size(391, 20)
        Me.TextBox28.TabIndex = 196
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(107, 33)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(391, 20)
        Me.TextBox29.TabIndex = 14
        '
        'Label183
        '
        Me.Label183.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label183.AutoSize = True
        Me.Label183.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label183.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label183.Location = New System.Drawing.Point(242, 54)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(0, 15)
        Me.Label183.TabIndex = 195
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label184.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label184.Location = New System.Drawing.Point(42, 36)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(59, 15)
        Me.Label184.TabIndex = 173
        Me.Label184.Text = "Device ID"
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label185.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label185.Location = New System.Drawing.Point(18, 59)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(80, 15)
        Me.Label185.TabIndex = 187
        Me.Label185.Text = "Manufacturer"
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label186.Location = New System.Drawing.Point(42, 157)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(59, 15)
        Me.Label186.TabIndex = 188
        Me.Label186.Text = "Filename"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label187.Location = New System.Drawing.Point(27, 132)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(69, 15)
        Me.Label187.TabIndex = 186
        Me.Label187.Text = "Description"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label188.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label188.Location = New System.Drawing.Point(14, 83)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(82, 15)
        Me.Label188.TabIndex = 183
        Me.Label188.Text = "Device Model"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label189.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label189.Location = New System.Drawing.Point(9, 108)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(89, 15)
        Me.Label189.TabIndex = 185
        Me.Label189.Text = "Remote Model"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ProgressBar6
        '
        Me.ProgressBar6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar6.ForeColor = System.Drawing.Color.LawnGreen
        Me.ProgressBar6.Location = New System.Drawing.Point(0, 524)
        Me.ProgressBar6.Name = "ProgressBar6"
        Me.ProgressBar6.Size = New System.Drawing.Size(1036, 17)
        Me.ProgressBar6.TabIndex = 220
        Me.ProgressBar6.Visible = False
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Button107)
        Me.GroupBox21.Controls.Add(Me.Button108)
        Me.GroupBox21.Location = New System.Drawing.Point(13, 9)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(221, 49)
        Me.GroupBox21.TabIndex = 219
        Me.GroupBox21.TabStop = False
        '
        'Button107
        '
        Me.Button107.AutoSize = True
        Me.Button107.Enabled = False
        Me.Button107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button107.ForeColor = System.Drawing.Color.Black
        Me.Button107.Location = New System.Drawing.Point(115, 15)
        Me.Button107.Name = "Button107"
        Me.Button107.Size = New System.Drawing.Size(87, 28)
        Me.Button107.TabIndex = 209
        Me.Button107.Text = "Remove"
        Me.Button107.UseVisualStyleBackColor = True
        '
        'Button108
        '
        Me.Button108.AutoSize = True
        Me.Button108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button108.ForeColor = System.Drawing.Color.Black
        Me.Button108.Location = New System.Drawing.Point(20, 15)
        Me.Button108.Name = "Button108"
        Me.Button108.Size = New System.Drawing.Size(85, 28)
        Me.Button108.TabIndex = 208
        Me.Button108.Text = "Add File..."
        Me.Button108.UseVisualStyleBackColor = True
        '
        'Button109
        '
        Me.Button109.AutoSize = True
        Me.Button109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button109.ForeColor = System.Drawing.Color.Blue
        Me.Button109.Location = New System.Drawing.Point(418, 482)
        Me.Button109.Name = "Button109"
        Me.Button109.Size = New System.Drawing.Size(173, 30)
        Me.Button109.TabIndex = 218
        Me.Button109.Text = "Save To Device"
        Me.Button109.UseVisualStyleBackColor = True
        '
        'Button110
        '
        Me.Button110.AutoSize = True
        Me.Button110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button110.ForeColor = System.Drawing.Color.Green
        Me.Button110.Location = New System.Drawing.Point(418, 441)
        Me.Button110.Name = "Button110"
        Me.Button110.Size = New System.Drawing.Size(173, 30)
        Me.Button110.TabIndex = 217
        Me.Button110.Text = "Load From Device"
        Me.Button110.UseVisualStyleBackColor = True
        '
        'TreeView8
        '
        Me.TreeView8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TreeView8.Cursor = System.Windows.Forms.Cursors.Default
        Me.TreeView8.HideSelection = False
        Me.TreeView8.LineColor = System.Drawing.Color.Empty
        Me.TreeView8.Location = New System.Drawing.Point(13, 64)
        Me.TreeView8.Name = "TreeView8"
        Me.TreeView8.SelectedImageKey = "Status_OnlineInProject.png"
        Me.TreeView8.Size = New System.Drawing.Size(393, 448)
        Me.TreeView8.TabIndex = 37
        '
        'TabPage23
        '
        Me.TabPage23.AutoScroll = True
        Me.TabPage23.Controls.Add(Me.Button111)
        Me.TabPage23.Controls.Add(Me.Button112)
        Me.TabPage23.Controls.Add(Me.GroupBox22)
        Me.TabPage23.Controls.Add(Me.Button113)
        Me.TabPage23.Controls.Add(Me.GroupBox23)
        Me.TabPage23.Controls.Add(Me.Button114)
        Me.TabPage23.Controls.Add(Me.CheckBox8)
        Me.TabPage23.Controls.Add(Me.TextBox35)
        Me.TabPage23.Controls.Add(Me.GroupBox24)
        Me.TabPage23.Controls.Add(Me.TextBox36)
        Me.TabPage23.Controls.Add(Me.Label206)
        Me.TabPage23.Controls.Add(Me.Label207)
        Me.TabPage23.Controls.Add(Me.Label208)
        Me.TabPage23.Controls.Add(Me.Label209)
        Me.TabPage23.Controls.Add(Me.Label210)
        Me.TabPage23.Controls.Add(Me.TextBox37)

    End Sub

End Class
