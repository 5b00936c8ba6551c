Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart17()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.Status_SW37.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW37.TabIndex = 159
        '
        'Status_SW38
        '
        Me.Status_SW38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW38.Location = New System.Drawing.Point(132, 264)
        Me.Status_SW38.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW38.Name = "Status_SW38"
        Me.Status_SW38.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW38.TabIndex = 158
        '
        'Status_SW39
        '
        Me.Status_SW39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW39.Location = New System.Drawing.Point(72, 264)
        Me.Status_SW39.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW39.Name = "Status_SW39"
        Me.Status_SW39.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW39.TabIndex = 157
        '
        'Status_SW40
        '
        Me.Status_SW40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_SW40.Location = New System.Drawing.Point(12, 264)
        Me.Status_SW40.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_SW40.Name = "Status_SW40"
        Me.Status_SW40.Size = New System.Drawing.Size(61, 240)
        Me.Status_SW40.TabIndex = 156
        '
        'mnuEditIRAction
        '
        Me.mnuEditIRAction.Name = "mnuEditIRAction"
        Me.mnuEditIRAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuEditIRAction.Text = "Edit"
        '
        'mnuRemoveIRAction
        '
        Me.mnuRemoveIRAction.Name = "mnuRemoveIRAction"
        Me.mnuRemoveIRAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuRemoveIRAction.Text = "Remove"
        '
        'mnuDuplicateIRAction
        '
        Me.mnuDuplicateIRAction.Name = "mnuDuplicateIRAction"
        Me.mnuDuplicateIRAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuDuplicateIRAction.Text = "Duplicate"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(153, 6)
        '
        'mnuMoveUpIRAction
        '
        Me.mnuMoveUpIRAction.Name = "mnuMoveUpIRAction"
        Me.mnuMoveUpIRAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuMoveUpIRAction.Text = "Move Up"
        '
        'mnuMoveDownIRAction
        '
        Me.mnuMoveDownIRAction.Name = "mnuMoveDownIRAction"
        Me.mnuMoveDownIRAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuMoveDownIRAction.Text = "Move Down"
        '
        'cmsIRAction
        '
        Me.cmsIRAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditIRAction, Me.mnuRemoveIRAction, Me.mnuDuplicateIRAction, Me.ToolStripSeparator1, Me.mnuMoveUpIRAction, Me.mnuMoveDownIRAction, Me.ToolStripSeparator14, Me.mnuTestIRAction})
        Me.cmsIRAction.Name = "cmnuNetworkNode"
        Me.cmsIRAction.Size = New System.Drawing.Size(157, 148)
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(153, 6)
        '
        'mnuTestIRAction
        '
        Me.mnuTestIRAction.Name = "mnuTestIRAction"
        Me.mnuTestIRAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuTestIRAction.Text = "Test Command"
        '
        'cmsIRMacro
        '
        Me.cmsIRMacro.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditIRMacro, Me.mnuRemoveIRMacro, Me.mnuDuplicateIRMacro, Me.ToolStripSeparator3, Me.mnuAddIRAction, Me.mnuClearIRActions})
        Me.cmsIRMacro.Name = "cmnuNetworkNode"
        Me.cmsIRMacro.Size = New System.Drawing.Size(145, 120)
        '
        'mnuEditIRMacro
        '
        Me.mnuEditIRMacro.Name = "mnuEditIRMacro"
        Me.mnuEditIRMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuEditIRMacro.Text = "Edit"
        '
        'mnuRemoveIRMacro
        '
        Me.mnuRemoveIRMacro.Name = "mnuRemoveIRMacro"
        Me.mnuRemoveIRMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuRemoveIRMacro.Text = "Remove"
        '
        'mnuDuplicateIRMacro
        '
        Me.mnuDuplicateIRMacro.Name = "mnuDuplicateIRMacro"
        Me.mnuDuplicateIRMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuDuplicateIRMacro.Text = "Duplicate"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(141, 6)
        '
        'mnuAddIRAction
        '
        Me.mnuAddIRAction.Name = "mnuAddIRAction"
        Me.mnuAddIRAction.Size = New System.Drawing.Size(144, 22)
        Me.mnuAddIRAction.Text = "Add Action"
        '
        'mnuClearIRActions
        '
        Me.mnuClearIRActions.Name = "mnuClearIRActions"
        Me.mnuClearIRActions.Size = New System.Drawing.Size(144, 22)
        Me.mnuClearIRActions.Text = "Clear Actions"
        '
        'cmsNetworkNode
        '
        Me.cmsNetworkNode.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConnectViaTCP})
        Me.cmsNetworkNode.Name = "cmsNetworkNode"
        Me.cmsNetworkNode.Size = New System.Drawing.Size(172, 26)
        '
        'mnuConnectViaTCP
        '
        Me.mnuConnectViaTCP.Name = "mnuConnectViaTCP"
        Me.mnuConnectViaTCP.Size = New System.Drawing.Size(171, 22)
        Me.mnuConnectViaTCP.Text = "Connect via TCP..."
        '
        'cmsSharedMacro
        '
        Me.cmsSharedMacro.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditSharedMacro, Me.mnuRemoveSharedMacro, Me.mnuDuplicateSharedMacro, Me.ToolStripSeparator4, Me.mnuAddSharedAction, Me.mnuClearSharedAction, Me.mnuTestSharedMacro})
        Me.cmsSharedMacro.Name = "cmnuNetworkNode"
        Me.cmsSharedMacro.Size = New System.Drawing.Size(145, 142)
        '
        'mnuEditSharedMacro
        '
        Me.mnuEditSharedMacro.Name = "mnuEditSharedMacro"
        Me.mnuEditSharedMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuEditSharedMacro.Text = "Edit"
        '
        'mnuRemoveSharedMacro
        '
        Me.mnuRemoveSharedMacro.Name = "mnuRemoveSharedMacro"
        Me.mnuRemoveSharedMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuRemoveSharedMacro.Text = "Remove"
        '
        'mnuDuplicateSharedMacro
        '
        Me.mnuDuplicateSharedMacro.Name = "mnuDuplicateSharedMacro"
        Me.mnuDuplicateSharedMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuDuplicateSharedMacro.Text = "Duplicate"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(141, 6)
        '
        'mnuAddSharedAction
        '
        Me.mnuAddSharedAction.Name = "mnuAddSharedAction"
        Me.mnuAddSharedAction.Size = New System.Drawing.Size(144, 22)
        Me.mnuAddSharedAction.Text = "Add Action"
        '
        'mnuClearSharedAction
        '
        Me.mnuClearSharedAction.Name = "mnuClearSharedAction"
        Me.mnuClearSharedAction.Size = New System.Drawing.Size(144, 22)
        Me.mnuClearSharedAction.Text = "Clear Actions"
        '
        'mnuTestSharedMacro
        '
        Me.mnuTestSharedMacro.Name = "mnuTestSharedMacro"
        Me.mnuTestSharedMacro.Size = New System.Drawing.Size(144, 22)
        Me.mnuTestSharedMacro.Text = "Test Macro"
        '
        'cmsSharedAction
        '
        Me.cmsSharedAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditSharedAction, Me.mnuRemoveSharedAction, Me.mnuDuplicateSharedAction, Me.ToolStripSeparator10, Me.mnuMoveUpSharedAction, Me.mnuMoveDownSharedAction, Me.ToolStripSeparator11, Me.mnuTestSharedAction})
        Me.cmsSharedAction.Name = "cmnuNetworkNode"
        Me.cmsSharedAction.Size = New System.Drawing.Size(157, 148)
        '
        'mnuEditSharedAction
        '
        Me.mnuEditSharedAction.Name = "mnuEditSharedAction"
        Me.mnuEditSharedAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuEditSharedAction.Text = "Edit"
        '
        'mnuRemoveSharedAction
        '
        Me.mnuRemoveSharedAction.Name = "mnuRemoveSharedAction"
        Me.mnuRemoveSharedAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuRemoveSharedAction.Text = "Remove"
        '
        'mnuDuplicateSharedAction
        '
        Me.mnuDuplicateSharedAction.Name = "mnuDuplicateSharedAction"
        Me.mnuDuplicateSharedAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuDuplicateSharedAction.Text = "Duplicate"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(153, 6)
        '
        'mnuMoveUpSharedAction
        '
        Me.mnuMoveUpSharedAction.Name = "mnuMoveUpSharedAction"
        Me.mnuMoveUpSharedAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuMoveUpSharedAction.Text = "Move Up"
        '
        'mnuMoveDownSharedAction
        '
        Me.mnuMoveDownSharedAction.Name = "mnuMoveDownSharedAction"
        Me.mnuMoveDownSharedAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuMoveDownSharedAction.Text = "Move Down"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(153, 6)
        '
        'mnuTestSharedAction
        '
        Me.mnuTestSharedAction.Name = "mnuTestSharedAction"
        Me.mnuTestSharedAction.Size = New System.Drawing.Size(156, 22)
        Me.mnuTestSharedAction.Text = "Test Command"
        '
        'frmConfig
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1302, 741)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.mnuMain)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.MinimumSize = New System.Drawing.Size(840, 520)
        Me.Name = "frmConfig"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "System Commander"
        Me.cmsLog.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlLegend.ResumeLayout(False)
        Me.tsDeviceTree.ResumeLayout(False)
        Me.tsDeviceTree.PerformLayout()
        Me.tabTest.ResumeLayout(False)
        Me.tabTestBuilder.ResumeLayout(False)
        Me.tabTestBuilder.PerformLayout()
        Me.tabTestRaw.ResumeLayout(False)
        Me.tabTestRaw.PerformLayout()
        Me.cmsOfflineDevice.ResumeLayout(False)
        Me.pnlRight.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.tabMacros.ResumeLayout(False)
        Me.gbSharedMacro.ResumeLayout(False)
        Me.gbSharedMacro.PerformLayout()
        Me.tabIRRules.ResumeLayout(False)
        Me.gbIRRules.ResumeLayout(False)
        Me.gbIRRules.PerformLayout()
        CType(Me.dgvIRR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIRMacros.ResumeLayout(False)
        Me.gbIRMacros.PerformLayout()
        Me.tabRules.ResumeLayout(False)
        Me.gbRules.ResumeLayout(False)
        Me.gbRules.PerformLayout()
        CType(Me.dgvRLS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMacro.ResumeLayout(False)
        Me.gbMacro.PerformLayout()
        Me.tabSchedule.ResumeLayout(False)
        Me.tabScheduleMacro.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.gbSchedule.ResumeLayout(False)
        Me.gbSchedule.PerformLayout()
        CType(Me.dgvSCH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabIRFileManage.ResumeLayout(False)
        Me.tabIRFileManage.PerformLayout()
        Me.gbIRMPortTest.ResumeLayout(False)
        Me.gbIRMPortTest.PerformLayout()
        Me.gbIRMFileInfo.ResumeLayout(False)
        Me.gbIRMFileInfo.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabLANBridge.ResumeLayout(False)
        Me.tabLANBridge.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlLanBridgeCOM.ResumeLayout(False)
        Me.pnlLanBridgeCOM.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlLanBridgeLAN.ResumeLayout(False)
        Me.pnlLanBridgeLAN.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtLanBridgeCFLinkID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLANBridgeSlots.ResumeLayout(False)
        CType(Me.dgvStartup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSlots, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSubs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabIR.ResumeLayout(False)
        Me.tabCOM.ResumeLayout(False)
        CType(Me.dgvModuleCOM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabIO.ResumeLayout(False)
        Me.tabIO.PerformLayout()
        CType(Me.txtIOReportInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvModuleIO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRelay.ResumeLayout(False)
        Me.tabRelay.PerformLayout()
        Me.pnlPulseLength.ResumeLayout(False)
        Me.pnlPulseLength.PerformLayout()
        CType(Me.txtPulseLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvModuleRelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTGT.ResumeLayout(False)
        Me.tabTGT.PerformLayout()
        CType(Me.dgvTGT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMOD.ResumeLayout(False)
        Me.tabMOD.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.pnlMODCOM.ResumeLayout(False)
        Me.pnlMODCOM.PerformLayout()
        CType(Me.txtMOD4CFLinkID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabIRBlaster.ResumeLayout(False)
        Me.tabIRBlaster.PerformLayout()
        CType(Me.txtIRBCFLinkID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSW16.ResumeLayout(False)
        Me.tabSW16.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtSWDimCOUNT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWBlinkCOUNT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWRampTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWRampLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWDimTimeOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWDimTimeOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWDimMAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWDimMIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWBlinkTimeOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWBlinkTimeOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWBlinkMAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWBlinkMIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSWPulseLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSW16CFLinkID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFirmware.ResumeLayout(False)
        Me.tabFirmware.PerformLayout()
        Me.tabExport.ResumeLayout(False)
        Me.tabCFSolo.ResumeLayout(False)
        Me.tabCFSolo.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.pnlCFSoloCOM.ResumeLayout(False)
        Me.pnlCFSoloCOM.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.pnlCFSoloLAN.ResumeLayout(False)
        Me.pnlCFSoloLAN.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        CType(Me.txtCFSoloCFLinkID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.cmsIRM.ResumeLayout(False)
        Me.cmsMacro.ResumeLayout(False)
        Me.cmsAction.ResumeLayout(False)
        Me.cmsHolMacro.ResumeLayout(False)
        Me.cmsHolAction.ResumeLayout(False)
        Me.cmsSchAction.ResumeLayout(False)
        Me.cmsSchMacro.ResumeLayout(False)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.MyNumeric1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.MyNumeric2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        CType(Me.MyNumeric3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyNumeric4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage18.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabPage19.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage20.ResumeLayout(False)
        Me.TabPage20.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.TabPage21.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage22.ResumeLayout(False)
        Me.TabPage22.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.TabPage23.ResumeLayout(False)
        Me.TabPage23.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.MyNumeric5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage24.ResumeLayout(False)
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage25.ResumeLayout(False)
        Me.TabPage26.ResumeLayout(False)
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage27.ResumeLayout(False)
        Me.TabPage27.PerformLayout()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage28.ResumeLayout(False)
        Me.TabPage28.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage29.ResumeLayout(False)
        Me.TabPage29.PerformLayout()
        CType(Me.DataGridView16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage30.ResumeLayout(False)
        Me.TabPage30.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.MyNumeric6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage31.ResumeLayout(False)
        Me.TabPage31.PerformLayout()
        CType(Me.MyNumeric7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage32.ResumeLayout(False)
        Me.TabPage32.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyNumeric8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsIRAction.ResumeLayout(False)
        Me.cmsIRMacro.ResumeLayout(False)
        Me.cmsNetworkNode.ResumeLayout(False)
        Me.cmsSharedMacro.ResumeLayout(False)
        Me.cmsSharedAction.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
