Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.TabPage1.Controls.Add(Me.btnSchActionMoveUp)
        Me.TabPage1.Controls.Add(Me.btnRemoveSchMacroAction)
        Me.TabPage1.Controls.Add(Me.btnAddSchAction)
        Me.TabPage1.Controls.Add(Me.treeSchMacro)
        Me.TabPage1.Controls.Add(Me.btnEditSchMacroAction)
        Me.TabPage1.Controls.Add(Me.btnDuplicateSchMacroAction)
        Me.TabPage1.ForeColor = System.Drawing.Color.Blue
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(810, 259)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Macro"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnClearSchMacroAction
        '
        Me.btnClearSchMacroAction.AutoSize = True
        Me.btnClearSchMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSchMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnClearSchMacroAction.Location = New System.Drawing.Point(379, 9)
        Me.btnClearSchMacroAction.Name = "btnClearSchMacroAction"
        Me.btnClearSchMacroAction.Size = New System.Drawing.Size(89, 28)
        Me.btnClearSchMacroAction.TabIndex = 226
        Me.btnClearSchMacroAction.Text = "Clear"
        Me.btnClearSchMacroAction.UseVisualStyleBackColor = True
        '
        'btnSchActionMoveDown
        '
        Me.btnSchActionMoveDown.AutoSize = True
        Me.btnSchActionMoveDown.Enabled = False
        Me.btnSchActionMoveDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchActionMoveDown.ForeColor = System.Drawing.Color.Black
        Me.btnSchActionMoveDown.Location = New System.Drawing.Point(660, 9)
        Me.btnSchActionMoveDown.Name = "btnSchActionMoveDown"
        Me.btnSchActionMoveDown.Size = New System.Drawing.Size(98, 28)
        Me.btnSchActionMoveDown.TabIndex = 225
        Me.btnSchActionMoveDown.Text = "Move Down"
        Me.btnSchActionMoveDown.UseVisualStyleBackColor = True
        '
        'btnAddSchMacro
        '
        Me.btnAddSchMacro.AutoSize = True
        Me.btnAddSchMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSchMacro.ForeColor = System.Drawing.Color.Black
        Me.btnAddSchMacro.Location = New System.Drawing.Point(7, 9)
        Me.btnAddSchMacro.Name = "btnAddSchMacro"
        Me.btnAddSchMacro.Size = New System.Drawing.Size(90, 28)
        Me.btnAddSchMacro.TabIndex = 208
        Me.btnAddSchMacro.Text = "Add Macro"
        Me.btnAddSchMacro.UseVisualStyleBackColor = True
        '
        'btnSchActionMoveUp
        '
        Me.btnSchActionMoveUp.AutoSize = True
        Me.btnSchActionMoveUp.Enabled = False
        Me.btnSchActionMoveUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchActionMoveUp.ForeColor = System.Drawing.Color.Black
        Me.btnSchActionMoveUp.Location = New System.Drawing.Point(567, 9)
        Me.btnSchActionMoveUp.Name = "btnSchActionMoveUp"
        Me.btnSchActionMoveUp.Size = New System.Drawing.Size(87, 28)
        Me.btnSchActionMoveUp.TabIndex = 224
        Me.btnSchActionMoveUp.Text = "Move Up"
        Me.btnSchActionMoveUp.UseVisualStyleBackColor = True
        '
        'btnRemoveSchMacroAction
        '
        Me.btnRemoveSchMacroAction.AutoSize = True
        Me.btnRemoveSchMacroAction.Enabled = False
        Me.btnRemoveSchMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveSchMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveSchMacroAction.Location = New System.Drawing.Point(286, 9)
        Me.btnRemoveSchMacroAction.Name = "btnRemoveSchMacroAction"
        Me.btnRemoveSchMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnRemoveSchMacroAction.TabIndex = 209
        Me.btnRemoveSchMacroAction.Text = "Remove"
        Me.btnRemoveSchMacroAction.UseVisualStyleBackColor = True
        '
        'btnAddSchAction
        '
        Me.btnAddSchAction.AutoSize = True
        Me.btnAddSchAction.Enabled = False
        Me.btnAddSchAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSchAction.ForeColor = System.Drawing.Color.Black
        Me.btnAddSchAction.Location = New System.Drawing.Point(100, 9)
        Me.btnAddSchAction.Name = "btnAddSchAction"
        Me.btnAddSchAction.Size = New System.Drawing.Size(88, 28)
        Me.btnAddSchAction.TabIndex = 223
        Me.btnAddSchAction.Text = "Add Action"
        Me.btnAddSchAction.UseVisualStyleBackColor = True
        '
        'treeSchMacro
        '
        Me.treeSchMacro.Cursor = System.Windows.Forms.Cursors.Default
        Me.treeSchMacro.HideSelection = False
        Me.treeSchMacro.ImageIndex = 0
        Me.treeSchMacro.ImageList = Me.ImageList1
        Me.treeSchMacro.Location = New System.Drawing.Point(8, 43)
        Me.treeSchMacro.Name = "treeSchMacro"
        Me.treeSchMacro.SelectedImageIndex = 0
        Me.treeSchMacro.Size = New System.Drawing.Size(796, 210)
        Me.treeSchMacro.TabIndex = 221
        '
        'btnEditSchMacroAction
        '
        Me.btnEditSchMacroAction.AutoSize = True
        Me.btnEditSchMacroAction.Enabled = False
        Me.btnEditSchMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditSchMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnEditSchMacroAction.Location = New System.Drawing.Point(193, 9)
        Me.btnEditSchMacroAction.Name = "btnEditSchMacroAction"
        Me.btnEditSchMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnEditSchMacroAction.TabIndex = 222
        Me.btnEditSchMacroAction.Text = "Edit"
        Me.btnEditSchMacroAction.UseVisualStyleBackColor = True
        '
        'btnDuplicateSchMacroAction
        '
        Me.btnDuplicateSchMacroAction.AutoSize = True
        Me.btnDuplicateSchMacroAction.Enabled = False
        Me.btnDuplicateSchMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplicateSchMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnDuplicateSchMacroAction.Location = New System.Drawing.Point(474, 9)
        Me.btnDuplicateSchMacroAction.Name = "btnDuplicateSchMacroAction"
        Me.btnDuplicateSchMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnDuplicateSchMacroAction.TabIndex = 210
        Me.btnDuplicateSchMacroAction.Text = "Duplicate"
        Me.btnDuplicateSchMacroAction.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnDuplicateHolMacroAction)
        Me.TabPage2.Controls.Add(Me.btnClearHolMacroAction)
        Me.TabPage2.Controls.Add(Me.btnAddHolMacro)
        Me.TabPage2.Controls.Add(Me.btnAddHolAction)
        Me.TabPage2.Controls.Add(Me.btnRemoveHolMacroAction)
        Me.TabPage2.Controls.Add(Me.btnEditHolMacroAction)
        Me.TabPage2.Controls.Add(Me.treeHolMacro)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(810, 259)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Holiday Macro"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnDuplicateHolMacroAction
        '
        Me.btnDuplicateHolMacroAction.AutoSize = True
        Me.btnDuplicateHolMacroAction.Enabled = False
        Me.btnDuplicateHolMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplicateHolMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnDuplicateHolMacroAction.Location = New System.Drawing.Point(474, 9)
        Me.btnDuplicateHolMacroAction.Name = "btnDuplicateHolMacroAction"
        Me.btnDuplicateHolMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnDuplicateHolMacroAction.TabIndex = 227
        Me.btnDuplicateHolMacroAction.Text = "Duplicate"
        Me.btnDuplicateHolMacroAction.UseVisualStyleBackColor = True
        '
        'btnClearHolMacroAction
        '
        Me.btnClearHolMacroAction.AutoSize = True
        Me.btnClearHolMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearHolMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnClearHolMacroAction.Location = New System.Drawing.Point(379, 9)
        Me.btnClearHolMacroAction.Name = "btnClearHolMacroAction"
        Me.btnClearHolMacroAction.Size = New System.Drawing.Size(89, 28)
        Me.btnClearHolMacroAction.TabIndex = 226
        Me.btnClearHolMacroAction.Text = "Clear"
        Me.btnClearHolMacroAction.UseVisualStyleBackColor = True
        '
        'btnAddHolMacro
        '
        Me.btnAddHolMacro.AutoSize = True
        Me.btnAddHolMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddHolMacro.ForeColor = System.Drawing.Color.Black
        Me.btnAddHolMacro.Location = New System.Drawing.Point(7, 9)
        Me.btnAddHolMacro.Name = "btnAddHolMacro"
        Me.btnAddHolMacro.Size = New System.Drawing.Size(90, 28)
        Me.btnAddHolMacro.TabIndex = 208
        Me.btnAddHolMacro.Text = "Add Macro"
        Me.btnAddHolMacro.UseVisualStyleBackColor = True
        '
        'btnAddHolAction
        '
        Me.btnAddHolAction.AutoSize = True
        Me.btnAddHolAction.Enabled = False
        Me.btnAddHolAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddHolAction.ForeColor = System.Drawing.Color.Black
        Me.btnAddHolAction.Location = New System.Drawing.Point(100, 9)
        Me.btnAddHolAction.Name = "btnAddHolAction"
        Me.btnAddHolAction.Size = New System.Drawing.Size(88, 28)
        Me.btnAddHolAction.TabIndex = 223
        Me.btnAddHolAction.Text = "Add Action"
        Me.btnAddHolAction.UseVisualStyleBackColor = True
        '
        'btnRemoveHolMacroAction
        '
        Me.btnRemoveHolMacroAction.AutoSize = True
        Me.btnRemoveHolMacroAction.Enabled = False
        Me.btnRemoveHolMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveHolMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveHolMacroAction.Location = New System.Drawing.Point(286, 9)
        Me.btnRemoveHolMacroAction.Name = "btnRemoveHolMacroAction"
        Me.btnRemoveHolMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnRemoveHolMacroAction.TabIndex = 209
        Me.btnRemoveHolMacroAction.Text = "Remove"
        Me.btnRemoveHolMacroAction.UseVisualStyleBackColor = True
        '
        'btnEditHolMacroAction
        '
        Me.btnEditHolMacroAction.AutoSize = True
        Me.btnEditHolMacroAction.Enabled = False
        Me.btnEditHolMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditHolMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnEditHolMacroAction.Location = New System.Drawing.Point(193, 9)
        Me.btnEditHolMacroAction.Name = "btnEditHolMacroAction"
        Me.btnEditHolMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnEditHolMacroAction.TabIndex = 222
        Me.btnEditHolMacroAction.Text = "Edit"
        Me.btnEditHolMacroAction.UseVisualStyleBackColor = True
        '
        'treeHolMacro
        '
        Me.treeHolMacro.Cursor = System.Windows.Forms.Cursors.Default
        Me.treeHolMacro.HideSelection = False
        Me.treeHolMacro.ImageIndex = 0
        Me.treeHolMacro.ImageList = Me.ImageList1
        Me.treeHolMacro.Location = New System.Drawing.Point(8, 43)
        Me.treeHolMacro.Name = "treeHolMacro"
        Me.treeHolMacro.SelectedImageIndex = 0
        Me.treeHolMacro.Size = New System.Drawing.Size(796, 210)
        Me.treeHolMacro.TabIndex = 221
        '
        'btnSCHClear
        '
        Me.btnSCHClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSCHClear.ForeColor = System.Drawing.Color.Red
        Me.btnSCHClear.Location = New System.Drawing.Point(833, 407)
        Me.btnSCHClear.Name = "btnSCHClear"
        Me.btnSCHClear.Size = New System.Drawing.Size(158, 29)
        Me.btnSCHClear.TabIndex = 229
        Me.btnSCHClear.Text = "Clear Device"
        Me.btnSCHClear.UseVisualStyleBackColor = True
        '
        'btnSCHSave
        '
        Me.btnSCHSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSCHSave.ForeColor = System.Drawing.Color.Blue
        Me.btnSCHSave.Location = New System.Drawing.Point(833, 489)
        Me.btnSCHSave.Name = "btnSCHSave"
        Me.btnSCHSave.Size = New System.Drawing.Size(158, 29)
        Me.btnSCHSave.TabIndex = 228
        Me.btnSCHSave.Text = "Save To Device"
        Me.btnSCHSave.UseVisualStyleBackColor = True
        '
        'btnSCHRefresh
        '
        Me.btnSCHRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSCHRefresh.ForeColor = System.Drawing.Color.Green
        Me.btnSCHRefresh.Location = New System.Drawing.Point(833, 448)
        Me.btnSCHRefresh.Name = "btnSCHRefresh"
        Me.btnSCHRefresh.Size = New System.Drawing.Size(158, 29)
        Me.btnSCHRefresh.TabIndex = 227
        Me.btnSCHRefresh.Text = "Load From Device"
        Me.btnSCHRefresh.UseVisualStyleBackColor = True
        '
        'gbSchedule
        '
        Me.gbSchedule.Controls.Add(Me.btnClearSchedule)
        Me.gbSchedule.Controls.Add(Me.btnEditSchedule)
        Me.gbSchedule.Controls.Add(Me.dgvSCH)
        Me.gbSchedule.Controls.Add(Me.btnRemoveSchedule)
        Me.gbSchedule.Controls.Add(Me.btnAddSchedule)
        Me.gbSchedule.ForeColor = System.Drawing.Color.Blue
        Me.gbSchedule.Location = New System.Drawing.Point(11, 11)
        Me.gbSchedule.Name = "gbSchedule"
        Me.gbSchedule.Size = New System.Drawing.Size(816, 219)
        Me.gbSchedule.TabIndex = 225
        Me.gbSchedule.TabStop = False
        Me.gbSchedule.Text = "Schedule"
        '
        'btnClearSchedule
        '
        Me.btnClearSchedule.AutoSize = True
        Me.btnClearSchedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSchedule.ForeColor = System.Drawing.Color.Black
        Me.btnClearSchedule.Location = New System.Drawing.Point(290, 25)
        Me.btnClearSchedule.Name = "btnClearSchedule"
        Me.btnClearSchedule.Size = New System.Drawing.Size(89, 28)
        Me.btnClearSchedule.TabIndex = 213
        Me.btnClearSchedule.Text = "Clear"
        Me.btnClearSchedule.UseVisualStyleBackColor = True
        '
        'btnEditSchedule
        '
        Me.btnEditSchedule.AutoSize = True
        Me.btnEditSchedule.Enabled = False
        Me.btnEditSchedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditSchedule.ForeColor = System.Drawing.Color.Black
        Me.btnEditSchedule.Location = New System.Drawing.Point(104, 25)
        Me.btnEditSchedule.Name = "btnEditSchedule"
        Me.btnEditSchedule.Size = New System.Drawing.Size(87, 28)
        Me.btnEditSchedule.TabIndex = 212
        Me.btnEditSchedule.Text = "Edit"
        Me.btnEditSchedule.UseVisualStyleBackColor = True
        '
        'dgvSCH
        '
        Me.dgvSCH.AllowUserToAddRows = False
        Me.dgvSCH.AllowUserToDeleteRows = False
        Me.dgvSCH.AllowUserToResizeRows = False
        Me.dgvSCH.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSCH.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colScheduleName, Me.colScheduleType, Me.colActionType, Me.colActionData, Me.colStartDate, Me.colStartTime, Me.colScheduleEnabled})
        Me.dgvSCH.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvSCH.Location = New System.Drawing.Point(6, 56)
        Me.dgvSCH.Name = "dgvSCH"
        Me.dgvSCH.ReadOnly = True
        Me.dgvSCH.RowHeadersVisible = False
        Me.dgvSCH.RowTemplate.Height = 24
        Me.dgvSCH.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSCH.Size = New System.Drawing.Size(804, 157)
        Me.dgvSCH.TabIndex = 211
        '
        'colScheduleName
        '
        Me.colScheduleName.HeaderText = "Schedule Name"
        Me.colScheduleName.Name = "colScheduleName"
        Me.colScheduleName.ReadOnly = True
        Me.colScheduleName.Width = 140
        '
        'colScheduleType
        '
        Me.colScheduleType.HeaderText = "Type"
        Me.colScheduleType.Name = "colScheduleType"
        Me.colScheduleType.ReadOnly = True
        Me.colScheduleType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colScheduleType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colScheduleType.Width = 110
        '
        'colActionType
        '
        Me.colActionType.HeaderText = "Action Type"
        Me.colActionType.Name = "colActionType"
        Me.colActionType.ReadOnly = True
        Me.colActionType.Width = 130
        '
        'colActionData
        '
        Me.colActionData.HeaderText = "Command / Macro Name"
        Me.colActionData.Name = "colActionData"
        Me.colActionData.ReadOnly = True
        Me.colActionData.Width = 170
        '
        'colStartDate
        '
        Me.colStartDate.HeaderText = "Start Date"
        Me.colStartDate.Name = "colStartDate"
        Me.colStartDate.ReadOnly = True
        Me.colStartDate.Width = 80
        '
        'colStartTime
        '
        Me.colStartTime.HeaderText = "Start Time"
        Me.colStartTime.Name = "colStartTime"
        Me.colStartTime.ReadOnly = True
        Me.colStartTime.Width = 80
        '
        'colScheduleEnabled
        '
        Me.colScheduleEnabled.HeaderText = "Enabled"
        Me.colScheduleEnabled.Name = "colScheduleEnabled"
        Me.colScheduleEnabled.ReadOnly = True
        Me.colScheduleEnabled.Width = 80
        '
        'btnRemoveSchedule
        '
        Me.btnRemoveSchedule.AutoSize = True
        Me.btnRemoveSchedule.Enabled = False
        Me.btnRemoveSchedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveSchedule.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveSchedule.Location = New System.Drawing.Point(197, 25)
        Me.btnRemoveSchedule.Name = "btnRemoveSchedule"
        Me.btnRemoveSchedule.Size = New System.Drawing.Size(87, 28)
        Me.btnRemoveSchedule.TabIndex = 209
        Me.btnRemoveSchedule.Text = "Remove"
        Me.btnRemoveSchedule.UseVisualStyleBackColor = True
        '
        'btnAddSchedule
        '
        Me.btnAddSchedule.AutoSize = True
        Me.btnAddSchedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSchedule.ForeColor = System.Drawing.Color.Black
        Me.btnAddSchedule.Location = New System.Drawing.Point(6, 25)
        Me.btnAddSchedule.Name = "btnAddSchedule"
        Me.btnAddSchedule.Size = New System.Drawing.Size(93, 28)
        Me.btnAddSchedule.TabIndex = 208
        Me.btnAddSchedule.Text = "Add Schedule"
        Me.btnAddSchedule.UseVisualStyleBackColor = True
        'tabIRFileManage
        '
        Me.tabIRFileManage.AutoScroll = True
        Me.tabIRFileManage.Controls.Add(Me.btnIRMClear)
        Me.tabIRFileManage.Controls.Add(Me.gbIRMPortTest)
        Me.tabIRFileManage.Controls.Add(Me.gbIRMFileInfo)
        Me.tabIRFileManage.Controls.Add(Me.pgbIRMStatus)
        Me.tabIRFileManage.Controls.Add(Me.GroupBox5)
        Me.tabIRFileManage.Controls.Add(Me.btnIRMSave)
        Me.tabIRFileManage.Controls.Add(Me.btnIRMRefresh)
        Me.tabIRFileManage.Controls.Add(Me.treeIRM)
        Me.tabIRFileManage.Location = New System.Drawing.Point(4, 25)
        Me.tabIRFileManage.Name = "tabIRFileManage"
        Me.tabIRFileManage.Size = New System.Drawing.Size(1069, 534)
        Me.tabIRFileManage.TabIndex = 8
        Me.tabIRFileManage.Text = "Manage IR Files"
        Me.tabIRFileManage.UseVisualStyleBackColor = True
        '
        'btnIRMClear
        '
        Me.btnIRMClear.AutoSize = True
        Me.btnIRMClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRMClear.ForeColor = System.Drawing.Color.Red
        Me.btnIRMClear.Location = New System.Drawing.Point(597, 441)
        Me.btnIRMClear.Name = "btnIRMClear"
        Me.btnIRMClear.Size = New System.Drawing.Size(173, 30)
        Me.btnIRMClear.TabIndex = 221
        Me.btnIRMClear.Text = "Clear Device"
        Me.btnIRMClear.UseVisualStyleBackColor = True
        '
        'gbIRMPortTest
        '
        Me.gbIRMPortTest.Controls.Add(Me.txtIRMFunction)
        Me.gbIRMPortTest.Controls.Add(Me.Label78)
        Me.gbIRMPortTest.Controls.Add(Me.cboIRMSlot)
        Me.gbIRMPortTest.Controls.Add(Me.lblIRMSlot)
        Me.gbIRMPortTest.Controls.Add(Me.btnIRMSendCmd)
        Me.gbIRMPortTest.Controls.Add(Me.cboIRMPort)
        Me.gbIRMPortTest.Controls.Add(Me.Label77)
        Me.gbIRMPortTest.ForeColor = System.Drawing.Color.Blue
        Me.gbIRMPortTest.Location = New System.Drawing.Point(418, 284)
        Me.gbIRMPortTest.Name = "gbIRMPortTest"
        Me.gbIRMPortTest.Size = New System.Drawing.Size(368, 119)
        Me.gbIRMPortTest.TabIndex = 227
        Me.gbIRMPortTest.TabStop = False
        Me.gbIRMPortTest.Text = "Port Testing (MEM)"
        Me.gbIRMPortTest.Visible = False
        '
        'txtIRMFunction
        '
        Me.txtIRMFunction.Location = New System.Drawing.Point(80, 32)
        Me.txtIRMFunction.Name = "txtIRMFunction"
        Me.txtIRMFunction.ReadOnly = True
        Me.txtIRMFunction.Size = New System.Drawing.Size(275, 22)
        Me.txtIRMFunction.TabIndex = 174
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label78.Location = New System.Drawing.Point(18, 35)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(54, 15)
        Me.Label78.TabIndex = 175
        Me.Label78.Text = "Function"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboIRMSlot
        '
        Me.cboIRMSlot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIRMSlot.Enabled = False
        Me.cboIRMSlot.FormattingEnabled = True
        Me.cboIRMSlot.Location = New System.Drawing.Point(55, 76)
        Me.cboIRMSlot.Name = "cboIRMSlot"
        Me.cboIRMSlot.Size = New System.Drawing.Size(62, 24)
        Me.cboIRMSlot.TabIndex = 134
        '
        'lblIRMSlot
        '
        Me.lblIRMSlot.AutoSize = True
        Me.lblIRMSlot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRMSlot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIRMSlot.Location = New System.Drawing.Point(13, 79)
        Me.lblIRMSlot.Name = "lblIRMSlot"
        Me.lblIRMSlot.Size = New System.Drawing.Size(35, 16)
        Me.lblIRMSlot.TabIndex = 133
        Me.lblIRMSlot.Text = "Slot"
        '
        'btnIRMSendCmd
        '
        Me.btnIRMSendCmd.AutoSize = True
        Me.btnIRMSendCmd.Enabled = False
        Me.btnIRMSendCmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRMSendCmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnIRMSendCmd.Location = New System.Drawing.Point(279, 74)
        Me.btnIRMSendCmd.Name = "btnIRMSendCmd"
        Me.btnIRMSendCmd.Size = New System.Drawing.Size(67, 30)
        Me.btnIRMSendCmd.TabIndex = 132
        Me.btnIRMSendCmd.Text = "Send"
        Me.btnIRMSendCmd.UseVisualStyleBackColor = True
        '
        'cboIRMPort
        '
        Me.cboIRMPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIRMPort.Enabled = False
        Me.cboIRMPort.FormattingEnabled = True
        Me.cboIRMPort.Location = New System.Drawing.Point(190, 76)
        Me.cboIRMPort.Name = "cboIRMPort"
        Me.cboIRMPort.Size = New System.Drawing.Size(64, 24)
        Me.cboIRMPort.TabIndex = 130
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label77.Location = New System.Drawing.Point(140, 79)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(36, 16)
        Me.Label77.TabIndex = 129
        Me.Label77.Text = "Port"
        '
        'gbIRMFileInfo
        '
        Me.gbIRMFileInfo.Controls.Add(Me.txtIRMFilename)
        Me.gbIRMFileInfo.Controls.Add(Me.txtIRMDescription)
        Me.gbIRMFileInfo.Controls.Add(Me.txtIRMRemoteModel)
        Me.gbIRMFileInfo.Controls.Add(Me.txtIRMDeviceModel)
        Me.gbIRMFileInfo.Controls.Add(Me.txtIRMManufacturer)
        Me.gbIRMFileInfo.Controls.Add(Me.txtIRMDeviceID)
        Me.gbIRMFileInfo.Controls.Add(Me.Label1)
        Me.gbIRMFileInfo.Controls.Add(Me.Label71)
        Me.gbIRMFileInfo.Controls.Add(Me.Label72)
        Me.gbIRMFileInfo.Controls.Add(Me.Label73)
        Me.gbIRMFileInfo.Controls.Add(Me.Label74)
        Me.gbIRMFileInfo.Controls.Add(Me.Label75)
        Me.gbIRMFileInfo.Controls.Add(Me.Label76)
        Me.gbIRMFileInfo.ForeColor = System.Drawing.Color.Blue
        Me.gbIRMFileInfo.Location = New System.Drawing.Point(418, 64)
        Me.gbIRMFileInfo.Name = "gbIRMFileInfo"
        Me.gbIRMFileInfo.Size = New System.Drawing.Size(517, 198)
        Me.gbIRMFileInfo.TabIndex = 226
        Me.gbIRMFileInfo.TabStop = False
        Me.gbIRMFileInfo.Text = "IR File Info"
        Me.gbIRMFileInfo.Visible = False
        '
        'txtIRMFilename
        '
        Me.txtIRMFilename.Location = New System.Drawing.Point(107, 154)
        Me.txtIRMFilename.Name = "txtIRMFilename"
        Me.txtIRMFilename.ReadOnly = True
        Me.txtIRMFilename.Size = New System.Drawing.Size(391, 22)
        Me.txtIRMFilename.TabIndex = 200
        '
        'txtIRMDescription
        '
        Me.txtIRMDescription.Location = New System.Drawing.Point(107, 129)
        Me.txtIRMDescription.Name = "txtIRMDescription"
        Me.txtIRMDescription.ReadOnly = True
        Me.txtIRMDescription.Size = New System.Drawing.Size(391, 22)
        Me.txtIRMDescription.TabIndex = 199
        '
        'txtIRMRemoteModel
        '
        Me.txtIRMRemoteModel.Location = New System.Drawing.Point(107, 105)
        Me.txtIRMRemoteModel.Name = "txtIRMRemoteModel"
        Me.txtIRMRemoteModel.ReadOnly = True
        Me.txtIRMRemoteModel.Size = New System.Drawing.Size(391, 22)
        Me.txtIRMRemoteModel.TabIndex = 198
        '
        'txtIRMDeviceModel
        '
        Me.txtIRMDeviceModel.Location = New System.Drawing.Point(107, 80)
        Me.txtIRMDeviceModel.Name = "txtIRMDeviceModel"
        Me.txtIRMDeviceModel.ReadOnly = True
        Me.txtIRMDeviceModel.Size = New System.Drawing.Size(391, 22)
        Me.txtIRMDeviceModel.TabIndex = 197
        '
        'txtIRMManufacturer
        '
        Me.txtIRMManufacturer.Location = New System.Drawing.Point(107, 56)
        Me.txtIRMManufacturer.Name = "txtIRMManufacturer"
        Me.txtIRMManufacturer.ReadOnly = True
        Me.txtIRMManufacturer.Size = New System.Drawing.Size(391, 22)
        Me.txtIRMManufacturer.TabIndex = 196
        '
        'txtIRMDeviceID
        '
        Me.txtIRMDeviceID.Location = New System.Drawing.Point(107, 33)
        Me.txtIRMDeviceID.Name = "txtIRMDeviceID"
        Me.txtIRMDeviceID.ReadOnly = True
        Me.txtIRMDeviceID.Size = New System.Drawing.Size(391, 22)
        Me.txtIRMDeviceID.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(242, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 15)
        Me.Label1.TabIndex = 195
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(42, 36)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(59, 15)
        Me.Label71.TabIndex = 173
        Me.Label71.Text = "Device ID"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(18, 59)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(80, 15)
        Me.Label72.TabIndex = 187
        Me.Label72.Text = "Manufacturer"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(42, 157)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(59, 15)
        Me.Label73.TabIndex = 188
        Me.Label73.Text = "Filename"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Location = New System.Drawing.Point(27, 132)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(69, 15)
        Me.Label74.TabIndex = 186
        Me.Label74.Text = "Description"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label75.Location = New System.Drawing.Point(14, 83)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(82, 15)
        Me.Label75.TabIndex = 183
        Me.Label75.Text = "Device Model"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label76.Location = New System.Drawing.Point(9, 108)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(89, 15)
        Me.Label76.TabIndex = 185
        Me.Label76.Text = "Remote Model"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pgbIRMStatus
        '
        Me.pgbIRMStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pgbIRMStatus.ForeColor = System.Drawing.Color.LawnGreen
        Me.pgbIRMStatus.Location = New System.Drawing.Point(0, 517)
        Me.pgbIRMStatus.Name = "pgbIRMStatus"
        Me.pgbIRMStatus.Size = New System.Drawing.Size(1069, 17)
        Me.pgbIRMStatus.TabIndex = 220
        Me.pgbIRMStatus.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnIRMRemove)
        Me.GroupBox5.Controls.Add(Me.btnIRMAddFile)
        Me.GroupBox5.Location = New System.Drawing.Point(13, 9)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(221, 49)
        Me.GroupBox5.TabIndex = 219
        Me.GroupBox5.TabStop = False
        '
        'btnIRMRemove
        '
        Me.btnIRMRemove.AutoSize = True
        Me.btnIRMRemove.Enabled = False
        Me.btnIRMRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRMRemove.ForeColor = System.Drawing.Color.Black
        Me.btnIRMRemove.Location = New System.Drawing.Point(115, 15)
        Me.btnIRMRemove.Name = "btnIRMRemove"
        Me.btnIRMRemove.Size = New System.Drawing.Size(87, 28)
        Me.btnIRMRemove.TabIndex = 209
        Me.btnIRMRemove.Text = "Remove"
        Me.btnIRMRemove.UseVisualStyleBackColor = True
        '
        'btnIRMAddFile
        '
        Me.btnIRMAddFile.AutoSize = True
        Me.btnIRMAddFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRMAddFile.ForeColor = System.Drawing.Color.Black
        Me.btnIRMAddFile.Location = New System.Drawing.Point(20, 15)
        Me.btnIRMAddFile.Name = "btnIRMAddFile"
        Me.btnIRMAddFile.Size = New System.Drawing.Size(85, 28)
        Me.btnIRMAddFile.TabIndex = 208
        Me.btnIRMAddFile.Text = "Add File..."
        Me.btnIRMAddFile.UseVisualStyleBackColor = True
        '
        'btnIRMSave
        '
        Me.btnIRMSave.AutoSize = True
        Me.btnIRMSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRMSave.ForeColor = System.Drawing.Color.Blue
        Me.btnIRMSave.Location = New System.Drawing.Point(418, 482)
        Me.btnIRMSave.Name = "btnIRMSave"
        Me.btnIRMSave.Size = New System.Drawing.Size(173, 30)
        Me.btnIRMSave.TabIndex = 218
        Me.btnIRMSave.Text = "Save To Device"
        Me.btnIRMSave.UseVisualStyleBackColor = True
        '
        'btnIRMRefresh
        '
        Me.btnIRMRefresh.AutoSize = True
        Me.btnIRMRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRMRefresh.ForeColor = System.Drawing.Color.Green
        Me.btnIRMRefresh.Location = New System.Drawing.Point(418, 441)
        Me.btnIRMRefresh.Name = "btnIRMRefresh"
        Me.btnIRMRefresh.Size = New System.Drawing.Size(173, 30)
        Me.btnIRMRefresh.TabIndex = 217
        Me.btnIRMRefresh.Text = "Load From Device"
        Me.btnIRMRefresh.UseVisualStyleBackColor = True
        '
        'treeIRM
        '
        Me.treeIRM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.treeIRM.Cursor = System.Windows.Forms.Cursors.Default
        Me.treeIRM.HideSelection = False
        Me.treeIRM.LineColor = System.Drawing.Color.Empty
        Me.treeIRM.Location = New System.Drawing.Point(13, 64)
        Me.treeIRM.Name = "treeIRM"
        Me.treeIRM.SelectedImageKey = "Status_OnlineInProject.png"
        Me.treeIRM.Size = New System.Drawing.Size(393, 448)
        Me.treeIRM.TabIndex = 37
        '
        'tabLANBridge
        '
        Me.tabLANBridge.AutoScroll = True
        Me.tabLANBridge.Controls.Add(Me.btnResetLANBridge)
        Me.tabLANBridge.Controls.Add(Me.btnSaveLANBridge)
        Me.tabLANBridge.Controls.Add(Me.GroupBox3)
        Me.tabLANBridge.Controls.Add(Me.btnRefreshLANBridge)
        Me.tabLANBridge.Controls.Add(Me.GroupBox2)
        Me.tabLANBridge.Controls.Add(Me.btnSetLanBridgeID)
        Me.tabLANBridge.Controls.Add(Me.chkUDPBroadcast)
        Me.tabLANBridge.Controls.Add(Me.txtMAC)
        Me.tabLANBridge.Controls.Add(Me.GroupBox1)
        Me.tabLANBridge.Controls.Add(Me.txtLanBridgeSerialNo)
        Me.tabLANBridge.Controls.Add(Me.Label10)
        Me.tabLANBridge.Controls.Add(Me.Label4)
        Me.tabLANBridge.Controls.Add(Me.Label35)
        Me.tabLANBridge.Controls.Add(Me.Label3)
        Me.tabLANBridge.Controls.Add(Me.Label66)
        Me.tabLANBridge.Controls.Add(Me.txtLanBridgeVer)
        Me.tabLANBridge.Controls.Add(Me.txtLanBridgeCFLinkID)
        Me.tabLANBridge.Location = New System.Drawing.Point(4, 25)
        Me.tabLANBridge.Name = "tabLANBridge"
        Me.tabLANBridge.Size = New System.Drawing.Size(1069, 534)
        Me.tabLANBridge.TabIndex = 4
        Me.tabLANBridge.Text = "LAN Bridge"
        Me.tabLANBridge.UseVisualStyleBackColor = True
        '
        'btnResetLANBridge
        '
        Me.btnResetLANBridge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetLANBridge.ForeColor = System.Drawing.Color.Red
        Me.btnResetLANBridge.Location = New System.Drawing.Point(647, 282)
        Me.btnResetLANBridge.Name = "btnResetLANBridge"
        Me.btnResetLANBridge.Size = New System.Drawing.Size(99, 29)
        Me.btnResetLANBridge.TabIndex = 196
        Me.btnResetLANBridge.Text = "Reset"
        Me.btnResetLANBridge.UseVisualStyleBackColor = True
        '
        'btnSaveLANBridge
        '
        Me.btnSaveLANBridge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveLANBridge.ForeColor = System.Drawing.Color.Blue
        Me.btnSaveLANBridge.Location = New System.Drawing.Point(647, 371)
        Me.btnSaveLANBridge.Name = "btnSaveLANBridge"
        Me.btnSaveLANBridge.Size = New System.Drawing.Size(99, 29)
        Me.btnSaveLANBridge.TabIndex = 216
        Me.btnSaveLANBridge.Text = "Save"
        Me.btnSaveLANBridge.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboCOM)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.lblRS232)
        Me.GroupBox3.Controls.Add(Me.pnlLanBridgeCOM)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(318, 206)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(231, 198)
        Me.GroupBox3.TabIndex = 225
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "RS-232"
        '
        'cboCOM
        '
        Me.cboCOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCOM.FormattingEnabled = True
        Me.cboCOM.Items.AddRange(New Object() {"OFF", "PGM", "232"})
        Me.cboCOM.Location = New System.Drawing.Point(106, 28)
        Me.cboCOM.Name = "cboCOM"
        Me.cboCOM.Size = New System.Drawing.Size(92, 24)
        Me.cboCOM.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(98, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 15)
        Me.Label2.TabIndex = 195
        '
        'lblRS232
        '
        Me.lblRS232.AutoSize = True
        Me.lblRS232.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRS232.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRS232.Location = New System.Drawing.Point(25, 29)
        Me.lblRS232.Name = "lblRS232"
        Me.lblRS232.Size = New System.Drawing.Size(70, 15)
        Me.lblRS232.TabIndex = 173
        Me.lblRS232.Text = "COM Mode"
        Me.lblRS232.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlLanBridgeCOM
        '
        Me.pnlLanBridgeCOM.Controls.Add(Me.txtDataBits)
        Me.pnlLanBridgeCOM.Controls.Add(Me.cboParity)
        Me.pnlLanBridgeCOM.Controls.Add(Me.cboFlowControl)
        Me.pnlLanBridgeCOM.Controls.Add(Me.cboBaudRate)
        Me.pnlLanBridgeCOM.Controls.Add(Me.cboStopBits)
        Me.pnlLanBridgeCOM.Location = New System.Drawing.Point(104, 54)
        Me.pnlLanBridgeCOM.Name = "pnlLanBridgeCOM"
        Me.pnlLanBridgeCOM.Size = New System.Drawing.Size(99, 136)
        Me.pnlLanBridgeCOM.TabIndex = 222
        '
        'txtDataBits
        '
        Me.txtDataBits.Location = New System.Drawing.Point(2, 30)
        Me.txtDataBits.Name = "txtDataBits"
        Me.txtDataBits.ReadOnly = True
        Me.txtDataBits.Size = New System.Drawing.Size(92, 22)
        Me.txtDataBits.TabIndex = 14
        Me.txtDataBits.Text = "8"
        '
        'cboParity
        '
        Me.cboParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Items.AddRange(New Object() {"N", "O", "E"})
        Me.cboParity.Location = New System.Drawing.Point(2, 55)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(92, 24)
        Me.cboParity.TabIndex = 15
        '
        'cboFlowControl
        '
        Me.cboFlowControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlowControl.FormattingEnabled = True
        Me.cboFlowControl.Items.AddRange(New Object() {"0", "1"})
        Me.cboFlowControl.Location = New System.Drawing.Point(2, 110)
        Me.cboFlowControl.Name = "cboFlowControl"
        Me.cboFlowControl.Size = New System.Drawing.Size(92, 24)
        Me.cboFlowControl.TabIndex = 17
        '
        'cboBaudRate
        '
        Me.cboBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"100", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000", "256000"})
        Me.cboBaudRate.Location = New System.Drawing.Point(2, 3)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(92, 24)
        Me.cboBaudRate.TabIndex = 13
        '
        'cboStopBits
        '
        Me.cboStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStopBits.FormattingEnabled = True
        Me.cboStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.cboStopBits.Location = New System.Drawing.Point(2, 82)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(92, 24)
        Me.cboStopBits.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(30, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 15)
        Me.Label5.TabIndex = 187
        Me.Label5.Text = "Baud Rate"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 166)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 15)
        Me.Label9.TabIndex = 188
        Me.Label9.Text = "Flow Control"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(39, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 15)
        Me.Label6.TabIndex = 186
        Me.Label6.Text = "Stop Bits"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(37, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 15)
        Me.Label8.TabIndex = 183
        Me.Label8.Text = "Data Bits"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(54, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 15)
        Me.Label7.TabIndex = 185
        Me.Label7.Text = "Parity"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnRefreshLANBridge
        '
        Me.btnRefreshLANBridge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshLANBridge.ForeColor = System.Drawing.Color.Green
        Me.btnRefreshLANBridge.Location = New System.Drawing.Point(647, 327)
        Me.btnRefreshLANBridge.Name = "btnRefreshLANBridge"
        Me.btnRefreshLANBridge.Size = New System.Drawing.Size(99, 29)
        Me.btnRefreshLANBridge.TabIndex = 199
        Me.btnRefreshLANBridge.Text = "Refresh"
        Me.btnRefreshLANBridge.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pnlLanBridgeLAN)
        Me.GroupBox2.Controls.Add(Me.lblDHCP)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.lblIP)
        Me.GroupBox2.Controls.Add(Me.chkDHCP)
        Me.GroupBox2.Controls.Add(Me.lblGateway)
        Me.GroupBox2.Controls.Add(Me.lblSubnet)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(12, 206)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(256, 198)
        Me.GroupBox2.TabIndex = 224
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Local Area Network (LAN)"
        '
        'pnlLanBridgeLAN
        '
        Me.pnlLanBridgeLAN.Controls.Add(Me.txtIPAddress)
        Me.pnlLanBridgeLAN.Controls.Add(Me.txtSubnetMask)
        Me.pnlLanBridgeLAN.Controls.Add(Me.txtGateway)
        Me.pnlLanBridgeLAN.Controls.Add(Me.txtDNS)
        Me.pnlLanBridgeLAN.Location = New System.Drawing.Point(105, 54)
        Me.pnlLanBridgeLAN.Name = "pnlLanBridgeLAN"
        Me.pnlLanBridgeLAN.Size = New System.Drawing.Size(113, 118)
        Me.pnlLanBridgeLAN.TabIndex = 212
        '
        'txtIPAddress
        '
        Me.txtIPAddress.Location = New System.Drawing.Point(2, 9)
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.Size = New System.Drawing.Size(107, 22)
        Me.txtIPAddress.TabIndex = 7
        '
        'txtSubnetMask
        '
        Me.txtSubnetMask.Location = New System.Drawing.Point(2, 35)
        Me.txtSubnetMask.Name = "txtSubnetMask"
        Me.txtSubnetMask.Size = New System.Drawing.Size(107, 22)
        Me.txtSubnetMask.TabIndex = 8
        '
        'txtGateway
        '
        Me.txtGateway.Location = New System.Drawing.Point(2, 61)
        Me.txtGateway.Name = "txtGateway"
        Me.txtGateway.Size = New System.Drawing.Size(107, 22)
        Me.txtGateway.TabIndex = 9
        '
        'txtDNS
        '
    End Sub

End Class
