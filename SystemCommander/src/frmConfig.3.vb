Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Text
Imports System.ComponentModel

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1077, 588)
        Me.pnlMain.TabIndex = 123
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabMacros)
        Me.tabMain.Controls.Add(Me.tabIRRules)
        Me.tabMain.Controls.Add(Me.tabRules)
        Me.tabMain.Controls.Add(Me.tabSchedule)
        Me.tabMain.Controls.Add(Me.tabIRFileManage)
        Me.tabMain.Controls.Add(Me.tabLANBridge)
        Me.tabMain.Controls.Add(Me.tabLANBridgeSlots)
        Me.tabMain.Controls.Add(Me.tabIR)
        Me.tabMain.Controls.Add(Me.tabCOM)
        Me.tabMain.Controls.Add(Me.tabIO)
        Me.tabMain.Controls.Add(Me.tabRelay)
        Me.tabMain.Controls.Add(Me.tabTGT)
        Me.tabMain.Controls.Add(Me.tabMOD)
        Me.tabMain.Controls.Add(Me.tabIRBlaster)
        Me.tabMain.Controls.Add(Me.tabSW16)
        Me.tabMain.Controls.Add(Me.tabFirmware)
        Me.tabMain.Controls.Add(Me.tabExport)
        Me.tabMain.Controls.Add(Me.tabCFSolo)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.ImageList = Me.imgTabs
        Me.tabMain.ItemSize = New System.Drawing.Size(150, 21)
        Me.tabMain.Location = New System.Drawing.Point(0, 25)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(1077, 563)
        Me.tabMain.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabMain.TabIndex = 0
        Me.tabMain.Visible = False
        '
        'tabMacros
        '
        Me.tabMacros.AutoScroll = True
        Me.tabMacros.Controls.Add(Me.btnMCRRestore)
        Me.tabMacros.Controls.Add(Me.btnMCRBackup)
        Me.tabMacros.Controls.Add(Me.pgbMCRStatus)
        Me.tabMacros.Controls.Add(Me.btnMCRClear)
        Me.tabMacros.Controls.Add(Me.btnMCRSave)
        Me.tabMacros.Controls.Add(Me.btnMCRRefresh)
        Me.tabMacros.Controls.Add(Me.gbSharedMacro)
        Me.tabMacros.Location = New System.Drawing.Point(4, 25)
        Me.tabMacros.Name = "tabMacros"
        Me.tabMacros.Size = New System.Drawing.Size(1069, 534)
        Me.tabMacros.TabIndex = 17
        Me.tabMacros.Text = "Macros"
        Me.tabMacros.UseVisualStyleBackColor = True
        '
        'btnMCRRestore
        '
        Me.btnMCRRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMCRRestore.ForeColor = System.Drawing.Color.Blue
        Me.btnMCRRestore.Location = New System.Drawing.Point(833, 53)
        Me.btnMCRRestore.Name = "btnMCRRestore"
        Me.btnMCRRestore.Size = New System.Drawing.Size(158, 29)
        Me.btnMCRRestore.TabIndex = 228
        Me.btnMCRRestore.Text = "Restore From File..."
        Me.btnMCRRestore.UseVisualStyleBackColor = True
        '
        'btnMCRBackup
        '
        Me.btnMCRBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMCRBackup.ForeColor = System.Drawing.Color.Green
        Me.btnMCRBackup.Location = New System.Drawing.Point(833, 18)
        Me.btnMCRBackup.Name = "btnMCRBackup"
        Me.btnMCRBackup.Size = New System.Drawing.Size(158, 29)
        Me.btnMCRBackup.TabIndex = 227
        Me.btnMCRBackup.Text = "Backup To File..."
        Me.btnMCRBackup.UseVisualStyleBackColor = True
        '
        'pgbMCRStatus
        '
        Me.pgbMCRStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pgbMCRStatus.ForeColor = System.Drawing.Color.LawnGreen
        Me.pgbMCRStatus.Location = New System.Drawing.Point(0, 517)
        Me.pgbMCRStatus.Name = "pgbMCRStatus"
        Me.pgbMCRStatus.Size = New System.Drawing.Size(1069, 17)
        Me.pgbMCRStatus.TabIndex = 225
        Me.pgbMCRStatus.Visible = False
        '
        'btnMCRClear
        '
        Me.btnMCRClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMCRClear.ForeColor = System.Drawing.Color.Red
        Me.btnMCRClear.Location = New System.Drawing.Point(833, 363)
        Me.btnMCRClear.Name = "btnMCRClear"
        Me.btnMCRClear.Size = New System.Drawing.Size(170, 29)
        Me.btnMCRClear.TabIndex = 226
        Me.btnMCRClear.Text = "Clear Device Macros"
        Me.btnMCRClear.UseVisualStyleBackColor = True
        '
        'btnMCRSave
        '
        Me.btnMCRSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMCRSave.ForeColor = System.Drawing.Color.Blue
        Me.btnMCRSave.Location = New System.Drawing.Point(833, 445)
        Me.btnMCRSave.Name = "btnMCRSave"
        Me.btnMCRSave.Size = New System.Drawing.Size(170, 29)
        Me.btnMCRSave.TabIndex = 223
        Me.btnMCRSave.Text = "Save To Device"
        Me.btnMCRSave.UseVisualStyleBackColor = True
        '
        'btnMCRRefresh
        '
        Me.btnMCRRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMCRRefresh.ForeColor = System.Drawing.Color.Green
        Me.btnMCRRefresh.Location = New System.Drawing.Point(833, 404)
        Me.btnMCRRefresh.Name = "btnMCRRefresh"
        Me.btnMCRRefresh.Size = New System.Drawing.Size(170, 29)
        Me.btnMCRRefresh.TabIndex = 222
        Me.btnMCRRefresh.Text = "Load From Device"
        Me.btnMCRRefresh.UseVisualStyleBackColor = True
        '
        'gbSharedMacro
        '
        Me.gbSharedMacro.Controls.Add(Me.btnClearSharedMacroAction)
        Me.gbSharedMacro.Controls.Add(Me.btnSharedActionMoveDown)
        Me.gbSharedMacro.Controls.Add(Me.btnSharedActionMoveUp)
        Me.gbSharedMacro.Controls.Add(Me.btnAddSharedAction)
        Me.gbSharedMacro.Controls.Add(Me.btnEditSharedMacroAction)
        Me.gbSharedMacro.Controls.Add(Me.btnDuplicateSharedMacroAction)
        Me.gbSharedMacro.Controls.Add(Me.treeSharedMacros)
        Me.gbSharedMacro.Controls.Add(Me.btnRemoveSharedMacroAction)
        Me.gbSharedMacro.Controls.Add(Me.btnAddSharedMacro)
        Me.gbSharedMacro.ForeColor = System.Drawing.Color.Blue
        Me.gbSharedMacro.Location = New System.Drawing.Point(11, 11)
        Me.gbSharedMacro.Name = "gbSharedMacro"
        Me.gbSharedMacro.Size = New System.Drawing.Size(816, 463)
        Me.gbSharedMacro.TabIndex = 220
        Me.gbSharedMacro.TabStop = False
        Me.gbSharedMacro.Text = "Macro/Action"
        '
        'btnClearSharedMacroAction
        '
        Me.btnClearSharedMacroAction.AutoSize = True
        Me.btnClearSharedMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSharedMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnClearSharedMacroAction.Location = New System.Drawing.Point(380, 27)
        Me.btnClearSharedMacroAction.Name = "btnClearSharedMacroAction"
        Me.btnClearSharedMacroAction.Size = New System.Drawing.Size(89, 28)
        Me.btnClearSharedMacroAction.TabIndex = 226
        Me.btnClearSharedMacroAction.Text = "Clear"
        Me.btnClearSharedMacroAction.UseVisualStyleBackColor = True
        '
        'btnSharedActionMoveDown
        '
        Me.btnSharedActionMoveDown.AutoSize = True
        Me.btnSharedActionMoveDown.Enabled = False
        Me.btnSharedActionMoveDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSharedActionMoveDown.ForeColor = System.Drawing.Color.Black
        Me.btnSharedActionMoveDown.Location = New System.Drawing.Point(662, 27)
        Me.btnSharedActionMoveDown.Name = "btnSharedActionMoveDown"
        Me.btnSharedActionMoveDown.Size = New System.Drawing.Size(98, 28)
        Me.btnSharedActionMoveDown.TabIndex = 225
        Me.btnSharedActionMoveDown.Text = "Move Down"
        Me.btnSharedActionMoveDown.UseVisualStyleBackColor = True
        '
        'btnSharedActionMoveUp
        '
        Me.btnSharedActionMoveUp.AutoSize = True
        Me.btnSharedActionMoveUp.Enabled = False
        Me.btnSharedActionMoveUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSharedActionMoveUp.ForeColor = System.Drawing.Color.Black
        Me.btnSharedActionMoveUp.Location = New System.Drawing.Point(569, 27)
        Me.btnSharedActionMoveUp.Name = "btnSharedActionMoveUp"
        Me.btnSharedActionMoveUp.Size = New System.Drawing.Size(87, 28)
        Me.btnSharedActionMoveUp.TabIndex = 224
        Me.btnSharedActionMoveUp.Text = "Move Up"
        Me.btnSharedActionMoveUp.UseVisualStyleBackColor = True
        '
        'btnAddSharedAction
        '
        Me.btnAddSharedAction.AutoSize = True
        Me.btnAddSharedAction.Enabled = False
        Me.btnAddSharedAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSharedAction.ForeColor = System.Drawing.Color.Black
        Me.btnAddSharedAction.Location = New System.Drawing.Point(101, 27)
        Me.btnAddSharedAction.Name = "btnAddSharedAction"
        Me.btnAddSharedAction.Size = New System.Drawing.Size(88, 28)
        Me.btnAddSharedAction.TabIndex = 223
        Me.btnAddSharedAction.Text = "Add Action"
        Me.btnAddSharedAction.UseVisualStyleBackColor = True
        '
        'btnEditSharedMacroAction
        '
        Me.btnEditSharedMacroAction.AutoSize = True
        Me.btnEditSharedMacroAction.Enabled = False
        Me.btnEditSharedMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditSharedMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnEditSharedMacroAction.Location = New System.Drawing.Point(194, 27)
        Me.btnEditSharedMacroAction.Name = "btnEditSharedMacroAction"
        Me.btnEditSharedMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnEditSharedMacroAction.TabIndex = 222
        Me.btnEditSharedMacroAction.Text = "Edit"
        Me.btnEditSharedMacroAction.UseVisualStyleBackColor = True
        '
        'btnDuplicateSharedMacroAction
        '
        Me.btnDuplicateSharedMacroAction.AutoSize = True
        Me.btnDuplicateSharedMacroAction.Enabled = False
        Me.btnDuplicateSharedMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplicateSharedMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnDuplicateSharedMacroAction.Location = New System.Drawing.Point(476, 27)
        Me.btnDuplicateSharedMacroAction.Name = "btnDuplicateSharedMacroAction"
        Me.btnDuplicateSharedMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnDuplicateSharedMacroAction.TabIndex = 210
        Me.btnDuplicateSharedMacroAction.Text = "Duplicate"
        Me.btnDuplicateSharedMacroAction.UseVisualStyleBackColor = True
        '
        'treeSharedMacros
        '
        Me.treeSharedMacros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeSharedMacros.Cursor = System.Windows.Forms.Cursors.Default
        Me.treeSharedMacros.HideSelection = False
        Me.treeSharedMacros.ImageIndex = 0
        Me.treeSharedMacros.ImageList = Me.ImageList1
        Me.treeSharedMacros.Location = New System.Drawing.Point(6, 58)
        Me.treeSharedMacros.Name = "treeSharedMacros"
        Me.treeSharedMacros.SelectedImageIndex = 0
        Me.treeSharedMacros.Size = New System.Drawing.Size(804, 397)
        Me.treeSharedMacros.TabIndex = 221
        '
        'btnRemoveSharedMacroAction
        '
        Me.btnRemoveSharedMacroAction.AutoSize = True
        Me.btnRemoveSharedMacroAction.Enabled = False
        Me.btnRemoveSharedMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveSharedMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveSharedMacroAction.Location = New System.Drawing.Point(287, 27)
        Me.btnRemoveSharedMacroAction.Name = "btnRemoveSharedMacroAction"
        Me.btnRemoveSharedMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnRemoveSharedMacroAction.TabIndex = 209
        Me.btnRemoveSharedMacroAction.Text = "Remove"
        Me.btnRemoveSharedMacroAction.UseVisualStyleBackColor = True
        '
        'btnAddSharedMacro
        '
        Me.btnAddSharedMacro.AutoSize = True
        Me.btnAddSharedMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSharedMacro.ForeColor = System.Drawing.Color.Black
        Me.btnAddSharedMacro.Location = New System.Drawing.Point(6, 27)
        Me.btnAddSharedMacro.Name = "btnAddSharedMacro"
        Me.btnAddSharedMacro.Size = New System.Drawing.Size(90, 28)
        Me.btnAddSharedMacro.TabIndex = 208
        Me.btnAddSharedMacro.Text = "Add Macro"
        Me.btnAddSharedMacro.UseVisualStyleBackColor = True
        '
        'tabIRRules
        '
        Me.tabIRRules.AutoScroll = True
        Me.tabIRRules.Controls.Add(Me.btnIRRRestore)
        Me.tabIRRules.Controls.Add(Me.btnIRRBackup)
        Me.tabIRRules.Controls.Add(Me.pgbIRRStatus)
        Me.tabIRRules.Controls.Add(Me.btnIRRClear)
        Me.tabIRRules.Controls.Add(Me.gbIRRules)
        Me.tabIRRules.Controls.Add(Me.btnIRRSave)
        Me.tabIRRules.Controls.Add(Me.btnIRRRefresh)
        Me.tabIRRules.Controls.Add(Me.gbIRMacros)
        Me.tabIRRules.Location = New System.Drawing.Point(4, 25)
        Me.tabIRRules.Name = "tabIRRules"
        Me.tabIRRules.Size = New System.Drawing.Size(1069, 534)
        Me.tabIRRules.TabIndex = 13
        Me.tabIRRules.Text = "IR Rules"
        Me.tabIRRules.UseVisualStyleBackColor = True
        '
        'btnIRRRestore
        '
        Me.btnIRRRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRRRestore.ForeColor = System.Drawing.Color.Blue
        Me.btnIRRRestore.Location = New System.Drawing.Point(833, 53)
        Me.btnIRRRestore.Name = "btnIRRRestore"
        Me.btnIRRRestore.Size = New System.Drawing.Size(158, 29)
        Me.btnIRRRestore.TabIndex = 230
        Me.btnIRRRestore.Text = "Restore From File..."
        Me.btnIRRRestore.UseVisualStyleBackColor = True
        '
        'btnIRRBackup
        '
        Me.btnIRRBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRRBackup.ForeColor = System.Drawing.Color.Green
        Me.btnIRRBackup.Location = New System.Drawing.Point(833, 18)
        Me.btnIRRBackup.Name = "btnIRRBackup"
        Me.btnIRRBackup.Size = New System.Drawing.Size(158, 29)
        Me.btnIRRBackup.TabIndex = 229
        Me.btnIRRBackup.Text = "Backup To File..."
        Me.btnIRRBackup.UseVisualStyleBackColor = True
        '
        'pgbIRRStatus
        '
        Me.pgbIRRStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pgbIRRStatus.ForeColor = System.Drawing.Color.LawnGreen
        Me.pgbIRRStatus.Location = New System.Drawing.Point(0, 518)
        Me.pgbIRRStatus.Name = "pgbIRRStatus"
        Me.pgbIRRStatus.Size = New System.Drawing.Size(1052, 17)
        Me.pgbIRRStatus.TabIndex = 225
        Me.pgbIRRStatus.Visible = False
        '
        'btnIRRClear
        '
        Me.btnIRRClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRRClear.ForeColor = System.Drawing.Color.Red
        Me.btnIRRClear.Location = New System.Drawing.Point(833, 407)
        Me.btnIRRClear.Name = "btnIRRClear"
        Me.btnIRRClear.Size = New System.Drawing.Size(158, 29)
        Me.btnIRRClear.TabIndex = 226
        Me.btnIRRClear.Text = "Clear Device Rules"
        Me.btnIRRClear.UseVisualStyleBackColor = True
        '
        'gbIRRules
        '
        Me.gbIRRules.Controls.Add(Me.btnClearIRRules)
        Me.gbIRRules.Controls.Add(Me.btnEditIRRule)
        Me.gbIRRules.Controls.Add(Me.dgvIRR)
        Me.gbIRRules.Controls.Add(Me.btnDuplicateIRRule)
        Me.gbIRRules.Controls.Add(Me.btnRemoveIRRule)
        Me.gbIRRules.Controls.Add(Me.btnAddIRRule)
        Me.gbIRRules.ForeColor = System.Drawing.Color.Blue
        Me.gbIRRules.Location = New System.Drawing.Point(11, 11)
        Me.gbIRRules.Name = "gbIRRules"
        Me.gbIRRules.Size = New System.Drawing.Size(816, 219)
        Me.gbIRRules.TabIndex = 224
        Me.gbIRRules.TabStop = False
        Me.gbIRRules.Text = "IR Receiver Rules"
        '
        'btnClearIRRules
        '
        Me.btnClearIRRules.AutoSize = True
        Me.btnClearIRRules.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearIRRules.ForeColor = System.Drawing.Color.Black
        Me.btnClearIRRules.Location = New System.Drawing.Point(283, 25)
        Me.btnClearIRRules.Name = "btnClearIRRules"
        Me.btnClearIRRules.Size = New System.Drawing.Size(89, 28)
        Me.btnClearIRRules.TabIndex = 213
        Me.btnClearIRRules.Text = "Clear"
        Me.btnClearIRRules.UseVisualStyleBackColor = True
        '
        'btnEditIRRule
        '
        Me.btnEditIRRule.AutoSize = True
        Me.btnEditIRRule.Enabled = False
        Me.btnEditIRRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditIRRule.ForeColor = System.Drawing.Color.Black
        Me.btnEditIRRule.Location = New System.Drawing.Point(97, 25)
        Me.btnEditIRRule.Name = "btnEditIRRule"
        Me.btnEditIRRule.Size = New System.Drawing.Size(87, 28)
        Me.btnEditIRRule.TabIndex = 212
        Me.btnEditIRRule.Text = "Edit"
        Me.btnEditIRRule.UseVisualStyleBackColor = True
        '
        'dgvIRR
        '
        Me.dgvIRR.AllowUserToAddRows = False
        Me.dgvIRR.AllowUserToDeleteRows = False
        Me.dgvIRR.AllowUserToResizeRows = False
        Me.dgvIRR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvIRR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvIRR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIRRuleName, Me.colIRPortNum, Me.colIRCode, Me.colIRActionType, Me.colIRActionData})
        Me.dgvIRR.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvIRR.Location = New System.Drawing.Point(6, 56)
        Me.dgvIRR.Name = "dgvIRR"
        Me.dgvIRR.ReadOnly = True
        Me.dgvIRR.RowHeadersVisible = False
        Me.dgvIRR.RowTemplate.Height = 24
        Me.dgvIRR.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIRR.Size = New System.Drawing.Size(804, 157)
        Me.dgvIRR.TabIndex = 211
        '
        'colIRRuleName
        '
        Me.colIRRuleName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colIRRuleName.HeaderText = "Rule Name"
        Me.colIRRuleName.Name = "colIRRuleName"
        Me.colIRRuleName.ReadOnly = True
        Me.colIRRuleName.Width = 200
        '
        'colIRPortNum
        '
        Me.colIRPortNum.HeaderText = "IR Port"
        Me.colIRPortNum.Name = "colIRPortNum"
        Me.colIRPortNum.ReadOnly = True
        '
        'colIRCode
        '
        Me.colIRCode.HeaderText = "IR Code"
        Me.colIRCode.Name = "colIRCode"
        Me.colIRCode.ReadOnly = True
        Me.colIRCode.Width = 200
        '
        'colIRActionType
        '
        Me.colIRActionType.HeaderText = "Action Type"
        Me.colIRActionType.Name = "colIRActionType"
        Me.colIRActionType.ReadOnly = True
        '
        'colIRActionData
        '
        Me.colIRActionData.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colIRActionData.HeaderText = "Action Data"
        Me.colIRActionData.Name = "colIRActionData"
        Me.colIRActionData.ReadOnly = True
        Me.colIRActionData.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colIRActionData.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnDuplicateIRRule
        '
        Me.btnDuplicateIRRule.AutoSize = True
        Me.btnDuplicateIRRule.Enabled = False
        Me.btnDuplicateIRRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplicateIRRule.ForeColor = System.Drawing.Color.Black
        Me.btnDuplicateIRRule.Location = New System.Drawing.Point(376, 25)
        Me.btnDuplicateIRRule.Name = "btnDuplicateIRRule"
        Me.btnDuplicateIRRule.Size = New System.Drawing.Size(87, 28)
        Me.btnDuplicateIRRule.TabIndex = 210
        Me.btnDuplicateIRRule.Text = "Duplicate"
        Me.btnDuplicateIRRule.UseVisualStyleBackColor = True
        '
        'btnRemoveIRRule
        '
        Me.btnRemoveIRRule.AutoSize = True
        Me.btnRemoveIRRule.Enabled = False
        Me.btnRemoveIRRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveIRRule.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveIRRule.Location = New System.Drawing.Point(190, 25)
        Me.btnRemoveIRRule.Name = "btnRemoveIRRule"
        Me.btnRemoveIRRule.Size = New System.Drawing.Size(87, 28)
        Me.btnRemoveIRRule.TabIndex = 209
        Me.btnRemoveIRRule.Text = "Remove"
        Me.btnRemoveIRRule.UseVisualStyleBackColor = True
        '
        'btnAddIRRule
        '
        Me.btnAddIRRule.AutoSize = True
        Me.btnAddIRRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddIRRule.ForeColor = System.Drawing.Color.Black
        Me.btnAddIRRule.Location = New System.Drawing.Point(6, 25)
        Me.btnAddIRRule.Name = "btnAddIRRule"
        Me.btnAddIRRule.Size = New System.Drawing.Size(85, 28)
        Me.btnAddIRRule.TabIndex = 208
        Me.btnAddIRRule.Text = "Add Rule"
        Me.btnAddIRRule.UseVisualStyleBackColor = True
        '
        'btnIRRSave
        '
        Me.btnIRRSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRRSave.ForeColor = System.Drawing.Color.Blue
        Me.btnIRRSave.Location = New System.Drawing.Point(833, 489)
        Me.btnIRRSave.Name = "btnIRRSave"
        Me.btnIRRSave.Size = New System.Drawing.Size(158, 29)
        Me.btnIRRSave.TabIndex = 223
        Me.btnIRRSave.Text = "Save To Device"
        Me.btnIRRSave.UseVisualStyleBackColor = True
        '
        'btnIRRRefresh
        '
        Me.btnIRRRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIRRRefresh.ForeColor = System.Drawing.Color.Green
        Me.btnIRRRefresh.Location = New System.Drawing.Point(833, 448)
        Me.btnIRRRefresh.Name = "btnIRRRefresh"
        Me.btnIRRRefresh.Size = New System.Drawing.Size(158, 29)
        Me.btnIRRRefresh.TabIndex = 222
        Me.btnIRRRefresh.Text = "Load From Device"
        Me.btnIRRRefresh.UseVisualStyleBackColor = True
        '
        'gbIRMacros
        '
        Me.gbIRMacros.Controls.Add(Me.btnClearIRMacros)
        Me.gbIRMacros.Controls.Add(Me.btnMoveDownIRMacro)
        Me.gbIRMacros.Controls.Add(Me.btnMoveUpIRMacro)
        Me.gbIRMacros.Controls.Add(Me.btnAddIRAction)
        Me.gbIRMacros.Controls.Add(Me.btnEditIRMacro)
        Me.gbIRMacros.Controls.Add(Me.btnDuplicateIRMacro)
        Me.gbIRMacros.Controls.Add(Me.treeIRMacros)
        Me.gbIRMacros.Controls.Add(Me.btnRemoveIRMacro)
        Me.gbIRMacros.Controls.Add(Me.btnAddIRMacro)
        Me.gbIRMacros.ForeColor = System.Drawing.Color.Blue
        Me.gbIRMacros.Location = New System.Drawing.Point(11, 244)
        Me.gbIRMacros.Name = "gbIRMacros"
        Me.gbIRMacros.Size = New System.Drawing.Size(816, 274)
        Me.gbIRMacros.TabIndex = 220
        Me.gbIRMacros.TabStop = False
        Me.gbIRMacros.Text = "Macros"
        '
        'btnClearIRMacros
        '
        Me.btnClearIRMacros.AutoSize = True
        Me.btnClearIRMacros.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearIRMacros.ForeColor = System.Drawing.Color.Black
        Me.btnClearIRMacros.Location = New System.Drawing.Point(380, 27)
        Me.btnClearIRMacros.Name = "btnClearIRMacros"
        Me.btnClearIRMacros.Size = New System.Drawing.Size(89, 28)
        Me.btnClearIRMacros.TabIndex = 226
        Me.btnClearIRMacros.Text = "Clear"
        Me.btnClearIRMacros.UseVisualStyleBackColor = True
        '
        'btnMoveDownIRMacro
        '
        Me.btnMoveDownIRMacro.AutoSize = True
        Me.btnMoveDownIRMacro.Enabled = False
        Me.btnMoveDownIRMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoveDownIRMacro.ForeColor = System.Drawing.Color.Black
        Me.btnMoveDownIRMacro.Location = New System.Drawing.Point(662, 27)
        Me.btnMoveDownIRMacro.Name = "btnMoveDownIRMacro"
        Me.btnMoveDownIRMacro.Size = New System.Drawing.Size(98, 28)
        Me.btnMoveDownIRMacro.TabIndex = 225
        Me.btnMoveDownIRMacro.Text = "Move Down"
        Me.btnMoveDownIRMacro.UseVisualStyleBackColor = True
        '
        'btnMoveUpIRMacro
        '
        Me.btnMoveUpIRMacro.AutoSize = True
        Me.btnMoveUpIRMacro.Enabled = False
        Me.btnMoveUpIRMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoveUpIRMacro.ForeColor = System.Drawing.Color.Black
        Me.btnMoveUpIRMacro.Location = New System.Drawing.Point(569, 27)
        Me.btnMoveUpIRMacro.Name = "btnMoveUpIRMacro"
        Me.btnMoveUpIRMacro.Size = New System.Drawing.Size(87, 28)
        Me.btnMoveUpIRMacro.TabIndex = 224
        Me.btnMoveUpIRMacro.Text = "Move Up"
        Me.btnMoveUpIRMacro.UseVisualStyleBackColor = True
        '
        'btnAddIRAction
        '
        Me.btnAddIRAction.AutoSize = True
        Me.btnAddIRAction.Enabled = False
        Me.btnAddIRAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddIRAction.ForeColor = System.Drawing.Color.Black
        Me.btnAddIRAction.Location = New System.Drawing.Point(101, 27)
        Me.btnAddIRAction.Name = "btnAddIRAction"
        Me.btnAddIRAction.Size = New System.Drawing.Size(88, 28)
        Me.btnAddIRAction.TabIndex = 223
        Me.btnAddIRAction.Text = "Add Action"
        Me.btnAddIRAction.UseVisualStyleBackColor = True
        '
        'btnEditIRMacro
        '
        Me.btnEditIRMacro.AutoSize = True
        Me.btnEditIRMacro.Enabled = False
        Me.btnEditIRMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditIRMacro.ForeColor = System.Drawing.Color.Black
        Me.btnEditIRMacro.Location = New System.Drawing.Point(194, 27)
        Me.btnEditIRMacro.Name = "btnEditIRMacro"
        Me.btnEditIRMacro.Size = New System.Drawing.Size(87, 28)
        Me.btnEditIRMacro.TabIndex = 222
        Me.btnEditIRMacro.Text = "Edit"
        Me.btnEditIRMacro.UseVisualStyleBackColor = True
        '
        'btnDuplicateIRMacro
        '
        Me.btnDuplicateIRMacro.AutoSize = True
        Me.btnDuplicateIRMacro.Enabled = False
        Me.btnDuplicateIRMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplicateIRMacro.ForeColor = System.Drawing.Color.Black
        Me.btnDuplicateIRMacro.Location = New System.Drawing.Point(476, 27)
        Me.btnDuplicateIRMacro.Name = "btnDuplicateIRMacro"
        Me.btnDuplicateIRMacro.Size = New System.Drawing.Size(87, 28)
        Me.btnDuplicateIRMacro.TabIndex = 210
        Me.btnDuplicateIRMacro.Text = "Duplicate"
        Me.btnDuplicateIRMacro.UseVisualStyleBackColor = True
        '
        'treeIRMacros
        '
        Me.treeIRMacros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeIRMacros.Cursor = System.Windows.Forms.Cursors.Default
        Me.treeIRMacros.HideSelection = False
        Me.treeIRMacros.ImageIndex = 0
        Me.treeIRMacros.ImageList = Me.ImageList1
        Me.treeIRMacros.Location = New System.Drawing.Point(6, 58)
        Me.treeIRMacros.Name = "treeIRMacros"
        Me.treeIRMacros.SelectedImageIndex = 0
        Me.treeIRMacros.Size = New System.Drawing.Size(804, 210)
        Me.treeIRMacros.TabIndex = 221
        '
        'btnRemoveIRMacro
        '
        Me.btnRemoveIRMacro.AutoSize = True
        Me.btnRemoveIRMacro.Enabled = False
        Me.btnRemoveIRMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveIRMacro.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveIRMacro.Location = New System.Drawing.Point(287, 27)
        Me.btnRemoveIRMacro.Name = "btnRemoveIRMacro"
        Me.btnRemoveIRMacro.Size = New System.Drawing.Size(87, 28)
        Me.btnRemoveIRMacro.TabIndex = 209
        Me.btnRemoveIRMacro.Text = "Remove"
        Me.btnRemoveIRMacro.UseVisualStyleBackColor = True
        '
        'btnAddIRMacro
        '
        Me.btnAddIRMacro.AutoSize = True
        Me.btnAddIRMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddIRMacro.ForeColor = System.Drawing.Color.Black
        Me.btnAddIRMacro.Location = New System.Drawing.Point(6, 27)
        Me.btnAddIRMacro.Name = "btnAddIRMacro"
        Me.btnAddIRMacro.Size = New System.Drawing.Size(90, 28)
        Me.btnAddIRMacro.TabIndex = 208
        Me.btnAddIRMacro.Text = "Add Macro"
        Me.btnAddIRMacro.UseVisualStyleBackColor = True
        '
        'tabRules
        '
        Me.tabRules.AutoScroll = True
        Me.tabRules.Controls.Add(Me.btnRLSRestore)
        Me.tabRules.Controls.Add(Me.btnRLSBackup)
        Me.tabRules.Controls.Add(Me.pgbRLSStatus)
        Me.tabRules.Controls.Add(Me.btnRLSClear)
        Me.tabRules.Controls.Add(Me.gbRules)
        Me.tabRules.Controls.Add(Me.btnRLSSave)
        Me.tabRules.Controls.Add(Me.btnRLSRefresh)
        Me.tabRules.Controls.Add(Me.gbMacro)
        Me.tabRules.Location = New System.Drawing.Point(4, 25)
        Me.tabRules.Name = "tabRules"
        Me.tabRules.Size = New System.Drawing.Size(1069, 534)
        Me.tabRules.TabIndex = 11
        Me.tabRules.Text = "Rules"
        Me.tabRules.UseVisualStyleBackColor = True
        '
        'btnRLSRestore
        '
        Me.btnRLSRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRLSRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLSRestore.ForeColor = System.Drawing.Color.Blue
        Me.btnRLSRestore.Location = New System.Drawing.Point(850, 53)
        Me.btnRLSRestore.Name = "btnRLSRestore"
        Me.btnRLSRestore.Size = New System.Drawing.Size(158, 29)
        Me.btnRLSRestore.TabIndex = 228
        Me.btnRLSRestore.Text = "Restore From File..."
        Me.btnRLSRestore.UseVisualStyleBackColor = True
        '
        'btnRLSBackup
        '
        Me.btnRLSBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRLSBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLSBackup.ForeColor = System.Drawing.Color.Green
        Me.btnRLSBackup.Location = New System.Drawing.Point(850, 18)
        Me.btnRLSBackup.Name = "btnRLSBackup"
        Me.btnRLSBackup.Size = New System.Drawing.Size(158, 29)
        Me.btnRLSBackup.TabIndex = 227
        Me.btnRLSBackup.Text = "Backup To File..."
        Me.btnRLSBackup.UseVisualStyleBackColor = True
        '
        'pgbRLSStatus
        '
        Me.pgbRLSStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pgbRLSStatus.ForeColor = System.Drawing.Color.LawnGreen
        Me.pgbRLSStatus.Location = New System.Drawing.Point(0, 517)
        Me.pgbRLSStatus.Name = "pgbRLSStatus"
        Me.pgbRLSStatus.Size = New System.Drawing.Size(1069, 17)
        Me.pgbRLSStatus.TabIndex = 225
        Me.pgbRLSStatus.Visible = False
        '
        'btnRLSClear
        '
        Me.btnRLSClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRLSClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLSClear.ForeColor = System.Drawing.Color.Red
        Me.btnRLSClear.Location = New System.Drawing.Point(850, 406)
        Me.btnRLSClear.Name = "btnRLSClear"
        Me.btnRLSClear.Size = New System.Drawing.Size(158, 29)
        Me.btnRLSClear.TabIndex = 226
        Me.btnRLSClear.Text = "Clear Device Rules"
        Me.btnRLSClear.UseVisualStyleBackColor = True
        '
        'gbRules
        '
        Me.gbRules.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRules.Controls.Add(Me.btnClearRule)
        Me.gbRules.Controls.Add(Me.btnEditRule)
        Me.gbRules.Controls.Add(Me.dgvRLS)
        Me.gbRules.Controls.Add(Me.btnDuplicateRule)
        Me.gbRules.Controls.Add(Me.btnRemoveRule)
        Me.gbRules.Controls.Add(Me.btnAddRule)
        Me.gbRules.ForeColor = System.Drawing.Color.Blue
        Me.gbRules.Location = New System.Drawing.Point(11, 11)
        Me.gbRules.Name = "gbRules"
        Me.gbRules.Size = New System.Drawing.Size(833, 218)
        Me.gbRules.TabIndex = 224
        Me.gbRules.TabStop = False
        Me.gbRules.Text = "Rules"
        '
        'btnClearRule
        '
        Me.btnClearRule.AutoSize = True
        Me.btnClearRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearRule.ForeColor = System.Drawing.Color.Black
        Me.btnClearRule.Location = New System.Drawing.Point(283, 25)
        Me.btnClearRule.Name = "btnClearRule"
        Me.btnClearRule.Size = New System.Drawing.Size(89, 28)
        Me.btnClearRule.TabIndex = 213
        Me.btnClearRule.Text = "Clear"
        Me.btnClearRule.UseVisualStyleBackColor = True
        '
        'btnEditRule
        '
        Me.btnEditRule.AutoSize = True
        Me.btnEditRule.Enabled = False
        Me.btnEditRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditRule.ForeColor = System.Drawing.Color.Black
        Me.btnEditRule.Location = New System.Drawing.Point(97, 25)
        Me.btnEditRule.Name = "btnEditRule"
        Me.btnEditRule.Size = New System.Drawing.Size(87, 28)
        Me.btnEditRule.TabIndex = 212
        Me.btnEditRule.Text = "Edit"
        Me.btnEditRule.UseVisualStyleBackColor = True
        '
        'dgvRLS
        '
        Me.dgvRLS.AllowUserToAddRows = False
        Me.dgvRLS.AllowUserToDeleteRows = False
        Me.dgvRLS.AllowUserToResizeRows = False
        Me.dgvRLS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRLS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRLS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRuleName, Me.colRuleSearchString, Me.colRuleMacroName})
        Me.dgvRLS.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvRLS.Location = New System.Drawing.Point(6, 56)
        Me.dgvRLS.Name = "dgvRLS"
        Me.dgvRLS.ReadOnly = True
        Me.dgvRLS.RowHeadersVisible = False
        Me.dgvRLS.RowTemplate.Height = 24
        Me.dgvRLS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRLS.Size = New System.Drawing.Size(821, 156)
        Me.dgvRLS.TabIndex = 211
        '
        'colRuleName
        '
        Me.colRuleName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRuleName.HeaderText = "Rule Name"
        Me.colRuleName.Name = "colRuleName"
        Me.colRuleName.ReadOnly = True
        Me.colRuleName.Width = 250
        '
        'colRuleSearchString
        '
        Me.colRuleSearchString.HeaderText = "Search String"
        Me.colRuleSearchString.Name = "colRuleSearchString"
        Me.colRuleSearchString.ReadOnly = True
        Me.colRuleSearchString.Width = 320
        '
        'colRuleMacroName
        '
        Me.colRuleMacroName.HeaderText = "Macro Name"
        Me.colRuleMacroName.Name = "colRuleMacroName"
        Me.colRuleMacroName.ReadOnly = True
        Me.colRuleMacroName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colRuleMacroName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colRuleMacroName.Width = 200
        '
        'btnDuplicateRule
        '
        Me.btnDuplicateRule.AutoSize = True
        Me.btnDuplicateRule.Enabled = False
        Me.btnDuplicateRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplicateRule.ForeColor = System.Drawing.Color.Black
        Me.btnDuplicateRule.Location = New System.Drawing.Point(376, 25)
        Me.btnDuplicateRule.Name = "btnDuplicateRule"
        Me.btnDuplicateRule.Size = New System.Drawing.Size(87, 28)
        Me.btnDuplicateRule.TabIndex = 210
        Me.btnDuplicateRule.Text = "Duplicate"
        Me.btnDuplicateRule.UseVisualStyleBackColor = True
        '
        'btnRemoveRule
        '
        Me.btnRemoveRule.AutoSize = True
        Me.btnRemoveRule.Enabled = False
        Me.btnRemoveRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveRule.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveRule.Location = New System.Drawing.Point(190, 25)
        Me.btnRemoveRule.Name = "btnRemoveRule"
        Me.btnRemoveRule.Size = New System.Drawing.Size(87, 28)
        Me.btnRemoveRule.TabIndex = 209
        Me.btnRemoveRule.Text = "Remove"
        Me.btnRemoveRule.UseVisualStyleBackColor = True
        '
        'btnAddRule
        '
        Me.btnAddRule.AutoSize = True
        Me.btnAddRule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddRule.ForeColor = System.Drawing.Color.Black
        Me.btnAddRule.Location = New System.Drawing.Point(6, 25)
        Me.btnAddRule.Name = "btnAddRule"
        Me.btnAddRule.Size = New System.Drawing.Size(85, 28)
        Me.btnAddRule.TabIndex = 208
        Me.btnAddRule.Text = "Add Rule"
        Me.btnAddRule.UseVisualStyleBackColor = True
        '
        'btnRLSSave
        '
        Me.btnRLSSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRLSSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLSSave.ForeColor = System.Drawing.Color.Blue
        Me.btnRLSSave.Location = New System.Drawing.Point(850, 488)
        Me.btnRLSSave.Name = "btnRLSSave"
        Me.btnRLSSave.Size = New System.Drawing.Size(158, 29)
        Me.btnRLSSave.TabIndex = 223
        Me.btnRLSSave.Text = "Save To Device"
        Me.btnRLSSave.UseVisualStyleBackColor = True
        '
        'btnRLSRefresh
        '
        Me.btnRLSRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRLSRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLSRefresh.ForeColor = System.Drawing.Color.Green
        Me.btnRLSRefresh.Location = New System.Drawing.Point(850, 447)
        Me.btnRLSRefresh.Name = "btnRLSRefresh"
        Me.btnRLSRefresh.Size = New System.Drawing.Size(158, 29)
        Me.btnRLSRefresh.TabIndex = 222
        Me.btnRLSRefresh.Text = "Load From Device"
        Me.btnRLSRefresh.UseVisualStyleBackColor = True
        '
        'gbMacro
        '
        Me.gbMacro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMacro.Controls.Add(Me.btnClearMacroAction)
        Me.gbMacro.Controls.Add(Me.btnActionMoveDown)
        Me.gbMacro.Controls.Add(Me.btnActionMoveUp)
        Me.gbMacro.Controls.Add(Me.btnAddAction)
        Me.gbMacro.Controls.Add(Me.btnEditMacroAction)
        Me.gbMacro.Controls.Add(Me.btnDuplicateMacroAction)
        Me.gbMacro.Controls.Add(Me.treeMacro)
        Me.gbMacro.Controls.Add(Me.btnRemoveMacroAction)
        Me.gbMacro.Controls.Add(Me.btnAddMacro)
        Me.gbMacro.ForeColor = System.Drawing.Color.Blue
        Me.gbMacro.Location = New System.Drawing.Point(11, 244)
        Me.gbMacro.Name = "gbMacro"
        Me.gbMacro.Size = New System.Drawing.Size(833, 273)
        Me.gbMacro.TabIndex = 220
        Me.gbMacro.TabStop = False
        Me.gbMacro.Text = "Macro/Action"
        '
        'btnClearMacroAction
        '
        Me.btnClearMacroAction.AutoSize = True
        Me.btnClearMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnClearMacroAction.Location = New System.Drawing.Point(380, 27)
        Me.btnClearMacroAction.Name = "btnClearMacroAction"
        Me.btnClearMacroAction.Size = New System.Drawing.Size(89, 28)
        Me.btnClearMacroAction.TabIndex = 226
        Me.btnClearMacroAction.Text = "Clear"
        Me.btnClearMacroAction.UseVisualStyleBackColor = True
        '
        'btnActionMoveDown
        '
        Me.btnActionMoveDown.AutoSize = True
        Me.btnActionMoveDown.Enabled = False
        Me.btnActionMoveDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActionMoveDown.ForeColor = System.Drawing.Color.Black
        Me.btnActionMoveDown.Location = New System.Drawing.Point(662, 27)
        Me.btnActionMoveDown.Name = "btnActionMoveDown"
        Me.btnActionMoveDown.Size = New System.Drawing.Size(98, 28)
        Me.btnActionMoveDown.TabIndex = 225
        Me.btnActionMoveDown.Text = "Move Down"
        Me.btnActionMoveDown.UseVisualStyleBackColor = True
        '
        'btnActionMoveUp
        '
        Me.btnActionMoveUp.AutoSize = True
        Me.btnActionMoveUp.Enabled = False
        Me.btnActionMoveUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActionMoveUp.ForeColor = System.Drawing.Color.Black
        Me.btnActionMoveUp.Location = New System.Drawing.Point(569, 27)
        Me.btnActionMoveUp.Name = "btnActionMoveUp"
        Me.btnActionMoveUp.Size = New System.Drawing.Size(87, 28)
        Me.btnActionMoveUp.TabIndex = 224
        Me.btnActionMoveUp.Text = "Move Up"
        Me.btnActionMoveUp.UseVisualStyleBackColor = True
        '
        'btnAddAction
        '
        Me.btnAddAction.AutoSize = True
        Me.btnAddAction.Enabled = False
        Me.btnAddAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAction.ForeColor = System.Drawing.Color.Black
        Me.btnAddAction.Location = New System.Drawing.Point(101, 27)
        Me.btnAddAction.Name = "btnAddAction"
        Me.btnAddAction.Size = New System.Drawing.Size(88, 28)
        Me.btnAddAction.TabIndex = 223
        Me.btnAddAction.Text = "Add Action"
        Me.btnAddAction.UseVisualStyleBackColor = True
        '
        'btnEditMacroAction
        '
        Me.btnEditMacroAction.AutoSize = True
        Me.btnEditMacroAction.Enabled = False
        Me.btnEditMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnEditMacroAction.Location = New System.Drawing.Point(194, 27)
        Me.btnEditMacroAction.Name = "btnEditMacroAction"
        Me.btnEditMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnEditMacroAction.TabIndex = 222
        Me.btnEditMacroAction.Text = "Edit"
        Me.btnEditMacroAction.UseVisualStyleBackColor = True
        '
        'btnDuplicateMacroAction
        '
        Me.btnDuplicateMacroAction.AutoSize = True
        Me.btnDuplicateMacroAction.Enabled = False
        Me.btnDuplicateMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplicateMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnDuplicateMacroAction.Location = New System.Drawing.Point(476, 27)
        Me.btnDuplicateMacroAction.Name = "btnDuplicateMacroAction"
        Me.btnDuplicateMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnDuplicateMacroAction.TabIndex = 210
        Me.btnDuplicateMacroAction.Text = "Duplicate"
        Me.btnDuplicateMacroAction.UseVisualStyleBackColor = True
        '
        'treeMacro
        '
        Me.treeMacro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeMacro.Cursor = System.Windows.Forms.Cursors.Default
        Me.treeMacro.HideSelection = False
        Me.treeMacro.ImageIndex = 0
        Me.treeMacro.ImageList = Me.ImageList1
        Me.treeMacro.Location = New System.Drawing.Point(6, 58)
        Me.treeMacro.Name = "treeMacro"
        Me.treeMacro.SelectedImageIndex = 0
        Me.treeMacro.Size = New System.Drawing.Size(821, 210)
        Me.treeMacro.TabIndex = 221
        '
        'btnRemoveMacroAction
        '
        Me.btnRemoveMacroAction.AutoSize = True
        Me.btnRemoveMacroAction.Enabled = False
        Me.btnRemoveMacroAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveMacroAction.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveMacroAction.Location = New System.Drawing.Point(287, 27)
        Me.btnRemoveMacroAction.Name = "btnRemoveMacroAction"
        Me.btnRemoveMacroAction.Size = New System.Drawing.Size(87, 28)
        Me.btnRemoveMacroAction.TabIndex = 209
        Me.btnRemoveMacroAction.Text = "Remove"
        Me.btnRemoveMacroAction.UseVisualStyleBackColor = True
        '
        'btnAddMacro
        '
        Me.btnAddMacro.AutoSize = True
        Me.btnAddMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddMacro.ForeColor = System.Drawing.Color.Black
        Me.btnAddMacro.Location = New System.Drawing.Point(6, 27)
        Me.btnAddMacro.Name = "btnAddMacro"
        Me.btnAddMacro.Size = New System.Drawing.Size(90, 28)
        Me.btnAddMacro.TabIndex = 208
        Me.btnAddMacro.Text = "Add Macro"
        Me.btnAddMacro.UseVisualStyleBackColor = True
        '
        'tabSchedule
        '
        Me.tabSchedule.AutoScroll = True
        Me.tabSchedule.Controls.Add(Me.btnSCHRestore)
        Me.tabSchedule.Controls.Add(Me.btnSCHBackup)
        Me.tabSchedule.Controls.Add(Me.pgbSCHStatus)
        Me.tabSchedule.Controls.Add(Me.tabScheduleMacro)
        Me.tabSchedule.Controls.Add(Me.btnSCHClear)
        Me.tabSchedule.Controls.Add(Me.btnSCHSave)
        Me.tabSchedule.Controls.Add(Me.btnSCHRefresh)
        Me.tabSchedule.Controls.Add(Me.gbSchedule)
        Me.tabSchedule.Location = New System.Drawing.Point(4, 25)
        Me.tabSchedule.Name = "tabSchedule"
        Me.tabSchedule.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSchedule.Size = New System.Drawing.Size(1069, 534)
        Me.tabSchedule.TabIndex = 12
        Me.tabSchedule.Text = "Scheduler"
        Me.tabSchedule.UseVisualStyleBackColor = True
        '
        'btnSCHRestore
        '
        Me.btnSCHRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSCHRestore.ForeColor = System.Drawing.Color.Blue
        Me.btnSCHRestore.Location = New System.Drawing.Point(833, 53)
        Me.btnSCHRestore.Name = "btnSCHRestore"
        Me.btnSCHRestore.Size = New System.Drawing.Size(158, 29)
        Me.btnSCHRestore.TabIndex = 234
        Me.btnSCHRestore.Text = "Restore From File..."
        Me.btnSCHRestore.UseVisualStyleBackColor = True
        '
        'btnSCHBackup
        '
        Me.btnSCHBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSCHBackup.ForeColor = System.Drawing.Color.Green
        Me.btnSCHBackup.Location = New System.Drawing.Point(833, 18)
        Me.btnSCHBackup.Name = "btnSCHBackup"
        Me.btnSCHBackup.Size = New System.Drawing.Size(158, 29)
        Me.btnSCHBackup.TabIndex = 233
        Me.btnSCHBackup.Text = "Backup To File..."
        Me.btnSCHBackup.UseVisualStyleBackColor = True
        '
        'pgbSCHStatus
        '
        Me.pgbSCHStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pgbSCHStatus.ForeColor = System.Drawing.Color.LawnGreen
        Me.pgbSCHStatus.Location = New System.Drawing.Point(3, 521)
        Me.pgbSCHStatus.Name = "pgbSCHStatus"
        Me.pgbSCHStatus.Size = New System.Drawing.Size(1046, 17)
        Me.pgbSCHStatus.TabIndex = 232
        Me.pgbSCHStatus.Visible = False
        '
        'tabScheduleMacro
        '
        Me.tabScheduleMacro.Controls.Add(Me.TabPage1)
        Me.tabScheduleMacro.Controls.Add(Me.TabPage2)
        Me.tabScheduleMacro.ItemSize = New System.Drawing.Size(120, 21)
        Me.tabScheduleMacro.Location = New System.Drawing.Point(9, 236)
        Me.tabScheduleMacro.Name = "tabScheduleMacro"
        Me.tabScheduleMacro.SelectedIndex = 0
        Me.tabScheduleMacro.Size = New System.Drawing.Size(818, 288)
        Me.tabScheduleMacro.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabScheduleMacro.TabIndex = 231
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnClearSchMacroAction)
        Me.TabPage1.Controls.Add(Me.btnSchActionMoveDown)
        Me.TabPage1.Controls.Add(Me.btnAddSchMacro)
    End Sub

End Class
