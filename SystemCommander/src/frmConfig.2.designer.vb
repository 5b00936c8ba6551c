Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Button104 = New System.Windows.Forms.Button()
        Me.Button105 = New System.Windows.Forms.Button()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Button106 = New System.Windows.Forms.Button()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.ProgressBar6 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Button107 = New System.Windows.Forms.Button()
        Me.Button108 = New System.Windows.Forms.Button()
        Me.Button109 = New System.Windows.Forms.Button()
        Me.Button110 = New System.Windows.Forms.Button()
        Me.TreeView8 = New System.Windows.Forms.TreeView()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.Button111 = New System.Windows.Forms.Button()
        Me.Button112 = New System.Windows.Forms.Button()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Button113 = New System.Windows.Forms.Button()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.Button114 = New System.Windows.Forms.Button()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.MyNumeric5 = New SystemCommander.MyNumeric()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.Button115 = New System.Windows.Forms.Button()
        Me.Button116 = New System.Windows.Forms.Button()
        Me.DataGridView11 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn11 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Button117 = New System.Windows.Forms.Button()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Button118 = New System.Windows.Forms.Button()
        Me.DataGridView12 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn12 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.Status_IR19 = New SystemCommander.Status_IR()
        Me.Status_IR20 = New SystemCommander.Status_IR()
        Me.Status_IR21 = New SystemCommander.Status_IR()
        Me.Status_IR22 = New SystemCommander.Status_IR()
        Me.Status_IR23 = New SystemCommander.Status_IR()
        Me.Status_IR24 = New SystemCommander.Status_IR()
        Me.Status_IR25 = New SystemCommander.Status_IR()
        Me.Status_IR26 = New SystemCommander.Status_IR()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.Status_COM9 = New SystemCommander.Status_COM()
        Me.Status_COM10 = New SystemCommander.Status_COM()
        Me.Status_COM11 = New SystemCommander.Status_COM()
        Me.Status_COM12 = New SystemCommander.Status_COM()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Button119 = New System.Windows.Forms.Button()
        Me.DataGridView13 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn13 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewComboBoxColumn14 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn15 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewComboBoxColumn16 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewComboBoxColumn17 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Button120 = New System.Windows.Forms.Button()
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.Label227 = New System.Windows.Forms.Label()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown()
        Me.Button121 = New System.Windows.Forms.Button()
        Me.Button122 = New System.Windows.Forms.Button()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.Button123 = New System.Windows.Forms.Button()
        Me.DataGridView14 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn18 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn19 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Label231 = New System.Windows.Forms.Label()
        Me.Button124 = New System.Windows.Forms.Button()
        Me.Status_IO17 = New SystemCommander.Status_IO()
        Me.Status_IO18 = New SystemCommander.Status_IO()
        Me.Status_IO19 = New SystemCommander.Status_IO()
        Me.Status_IO20 = New SystemCommander.Status_IO()
        Me.Status_IO21 = New SystemCommander.Status_IO()
        Me.Status_IO22 = New SystemCommander.Status_IO()
        Me.Status_IO23 = New SystemCommander.Status_IO()
        Me.Status_IO24 = New SystemCommander.Status_IO()
        Me.TabPage28 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown()
        Me.Label232 = New System.Windows.Forms.Label()
        Me.Label233 = New System.Windows.Forms.Label()
        Me.Label234 = New System.Windows.Forms.Label()
        Me.Button125 = New System.Windows.Forms.Button()
        Me.Button126 = New System.Windows.Forms.Button()
        Me.DataGridView15 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn20 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Status_Relay17 = New SystemCommander.Status_Relay()
        Me.Status_Relay18 = New SystemCommander.Status_Relay()
        Me.Status_Relay19 = New SystemCommander.Status_Relay()
        Me.Status_Relay20 = New SystemCommander.Status_Relay()
        Me.Status_Relay21 = New SystemCommander.Status_Relay()
        Me.Status_Relay22 = New SystemCommander.Status_Relay()
        Me.Status_Relay23 = New SystemCommander.Status_Relay()
        Me.Status_Relay24 = New SystemCommander.Status_Relay()
        Me.TabPage29 = New System.Windows.Forms.TabPage()
        Me.Label235 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label236 = New System.Windows.Forms.Label()
        Me.Label237 = New System.Windows.Forms.Label()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.Label239 = New System.Windows.Forms.Label()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.Button127 = New System.Windows.Forms.Button()
        Me.Button128 = New System.Windows.Forms.Button()
        Me.DataGridView16 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage30 = New System.Windows.Forms.TabPage()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.Label242 = New System.Windows.Forms.Label()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Label244 = New System.Windows.Forms.Label()
        Me.Label245 = New System.Windows.Forms.Label()
        Me.Label246 = New System.Windows.Forms.Label()
        Me.Label247 = New System.Windows.Forms.Label()
        Me.Label248 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Button129 = New System.Windows.Forms.Button()
        Me.Button130 = New System.Windows.Forms.Button()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Button131 = New System.Windows.Forms.Button()
        Me.Button132 = New System.Windows.Forms.Button()
        Me.MyNumeric6 = New SystemCommander.MyNumeric()
        Me.TabPage31 = New System.Windows.Forms.TabPage()
        Me.Button133 = New System.Windows.Forms.Button()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Button134 = New System.Windows.Forms.Button()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.MyNumeric7 = New SystemCommander.MyNumeric()
        Me.Status_IR27 = New SystemCommander.Status_IR()
        Me.Status_IR28 = New SystemCommander.Status_IR()
        Me.TabPage32 = New System.Windows.Forms.TabPage()
        Me.Button135 = New System.Windows.Forms.Button()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown25 = New System.Windows.Forms.NumericUpDown()
        Me.Label259 = New System.Windows.Forms.Label()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.NumericUpDown26 = New System.Windows.Forms.NumericUpDown()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.NumericUpDown27 = New System.Windows.Forms.NumericUpDown()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.NumericUpDown28 = New System.Windows.Forms.NumericUpDown()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.NumericUpDown29 = New System.Windows.Forms.NumericUpDown()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.NumericUpDown30 = New System.Windows.Forms.NumericUpDown()
        Me.Label265 = New System.Windows.Forms.Label()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Button136 = New System.Windows.Forms.Button()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.Label268 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label269 = New System.Windows.Forms.Label()
        Me.MyNumeric8 = New SystemCommander.MyNumeric()
        Me.Status_SW21 = New SystemCommander.Status_SW()
        Me.Status_SW22 = New SystemCommander.Status_SW()
        Me.Status_SW23 = New SystemCommander.Status_SW()
        Me.Status_SW24 = New SystemCommander.Status_SW()
        Me.Status_SW25 = New SystemCommander.Status_SW()
        Me.Status_SW26 = New SystemCommander.Status_SW()
        Me.Status_SW27 = New SystemCommander.Status_SW()
        Me.Status_SW28 = New SystemCommander.Status_SW()
        Me.Status_SW29 = New SystemCommander.Status_SW()
        Me.Status_SW30 = New SystemCommander.Status_SW()
        Me.Status_SW31 = New SystemCommander.Status_SW()
        Me.Status_SW32 = New SystemCommander.Status_SW()
        Me.Status_SW33 = New SystemCommander.Status_SW()
        Me.Status_SW34 = New SystemCommander.Status_SW()
        Me.Status_SW35 = New SystemCommander.Status_SW()
        Me.Status_SW36 = New SystemCommander.Status_SW()
        Me.Status_SW37 = New SystemCommander.Status_SW()
        Me.Status_SW38 = New SystemCommander.Status_SW()
        Me.Status_SW39 = New SystemCommander.Status_SW()
        Me.Status_SW40 = New SystemCommander.Status_SW()
        Me.mnuEditIRAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveIRAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDuplicateIRAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMoveUpIRAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMoveDownIRAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsIRAction = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTestIRAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsIRMacro = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditIRMacro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveIRMacro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDuplicateIRMacro = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddIRAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClearIRActions = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsNetworkNode = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuConnectViaTCP = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSharedMacro = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditSharedMacro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveSharedMacro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDuplicateSharedMacro = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddSharedAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClearSharedAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestSharedMacro = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSharedAction = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditSharedAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveSharedAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDuplicateSharedAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMoveUpSharedAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMoveDownSharedAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTestSharedAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLog.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlLegend.SuspendLayout()
        Me.tsDeviceTree.SuspendLayout()
        Me.tabTest.SuspendLayout()
        Me.tabTestBuilder.SuspendLayout()
        Me.tabTestRaw.SuspendLayout()
        Me.cmsOfflineDevice.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabMacros.SuspendLayout()
        Me.gbSharedMacro.SuspendLayout()
        Me.tabIRRules.SuspendLayout()
        Me.gbIRRules.SuspendLayout()
        CType(Me.dgvIRR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbIRMacros.SuspendLayout()
        Me.tabRules.SuspendLayout()
        Me.gbRules.SuspendLayout()
        CType(Me.dgvRLS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMacro.SuspendLayout()
        Me.tabSchedule.SuspendLayout()
        Me.tabScheduleMacro.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gbSchedule.SuspendLayout()
        CType(Me.dgvSCH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabIRFileManage.SuspendLayout()
        Me.gbIRMPortTest.SuspendLayout()
        Me.gbIRMFileInfo.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabLANBridge.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlLanBridgeCOM.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlLanBridgeLAN.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtLanBridgeCFLinkID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLANBridgeSlots.SuspendLayout()
        CType(Me.dgvStartup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSlots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSubs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabIR.SuspendLayout()
        Me.tabCOM.SuspendLayout()
        CType(Me.dgvModuleCOM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabIO.SuspendLayout()
        CType(Me.txtIOReportInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvModuleIO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRelay.SuspendLayout()
        Me.pnlPulseLength.SuspendLayout()
        CType(Me.txtPulseLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvModuleRelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTGT.SuspendLayout()
        CType(Me.dgvTGT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMOD.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.pnlMODCOM.SuspendLayout()
        CType(Me.txtMOD4CFLinkID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabIRBlaster.SuspendLayout()
        CType(Me.txtIRBCFLinkID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSW16.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtSWDimCOUNT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWBlinkCOUNT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWRampTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWRampLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWDimTimeOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWDimTimeOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWDimMAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWDimMIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWBlinkTimeOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWBlinkTimeOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWBlinkMAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWBlinkMIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSWPulseLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSW16CFLinkID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFirmware.SuspendLayout()
        Me.tabExport.SuspendLayout()
        Me.tabCFSolo.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.pnlCFSoloCOM.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.pnlCFSoloLAN.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        CType(Me.txtCFSoloCFLinkID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.cmsIRM.SuspendLayout()
        Me.cmsMacro.SuspendLayout()
        Me.cmsAction.SuspendLayout()
        Me.cmsHolMacro.SuspendLayout()
        Me.cmsHolAction.SuspendLayout()
        Me.cmsSchAction.SuspendLayout()
        Me.cmsSchMacro.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.MyNumeric1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage14.SuspendLayout()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage15.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.MyNumeric2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage16.SuspendLayout()
        CType(Me.MyNumeric3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage17.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyNumeric4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage18.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage22.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        CType(Me.MyNumeric5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage24.SuspendLayout()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage25.SuspendLayout()
        Me.TabPage26.SuspendLayout()
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage27.SuspendLayout()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage28.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage29.SuspendLayout()
        CType(Me.DataGridView16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage30.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.MyNumeric6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage31.SuspendLayout()
        CType(Me.MyNumeric7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage32.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyNumeric8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsIRAction.SuspendLayout()
        Me.cmsIRMacro.SuspendLayout()
        Me.cmsNetworkNode.SuspendLayout()
        Me.cmsSharedMacro.SuspendLayout()
        Me.cmsSharedAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Status_Error.png")
        Me.ImageList1.Images.SetKeyName(1, "Status_OnlineInProject.png")
        Me.ImageList1.Images.SetKeyName(2, "LANBridge.png")
        Me.ImageList1.Images.SetKeyName(3, "DIN-MOD4.png")
        Me.ImageList1.Images.SetKeyName(4, "MOD4.png")
        Me.ImageList1.Images.SetKeyName(5, "MOD-COM1.png")
        Me.ImageList1.Images.SetKeyName(6, "MOD-HRY2.png")
        Me.ImageList1.Images.SetKeyName(7, "MOD-IN4.png")
        Me.ImageList1.Images.SetKeyName(8, "MOD-IR4.png")
        Me.ImageList1.Images.SetKeyName(9, "MOD-NRY2.png")
        Me.ImageList1.Images.SetKeyName(10, "MOD-SSRY4.png")
        Me.ImageList1.Images.SetKeyName(11, "ProjectProperties.png")
        Me.ImageList1.Images.SetKeyName(12, "RelayOff.png")
        Me.ImageList1.Images.SetKeyName(13, "RelayOn.png")
        Me.ImageList1.Images.SetKeyName(14, "TaskActive.png")
        Me.ImageList1.Images.SetKeyName(15, "TaskComplete.png")
        Me.ImageList1.Images.SetKeyName(16, "TaskError.png")
        Me.ImageList1.Images.SetKeyName(17, "led_blue.png")
        Me.ImageList1.Images.SetKeyName(18, "led_purple.png")
        Me.ImageList1.Images.SetKeyName(19, "led_yellow.png")
        Me.ImageList1.Images.SetKeyName(20, "Status_OnlineNotInProject.png")
        Me.ImageList1.Images.SetKeyName(21, "Status_OfflineInProject.png")
        Me.ImageList1.Images.SetKeyName(22, "MacroAction.png")
        Me.ImageList1.Images.SetKeyName(23, "Macro.png")
        '
        'cmsLog
        '
        Me.cmsLog.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClearLog, Me.mnuSaveLogAs, Me.mnuGoToEnd, Me.mnuCopyCFLinkCommand})
        Me.cmsLog.Name = "cmnuNetworkNode"
        Me.cmsLog.Size = New System.Drawing.Size(240, 92)
        '
        'mnuClearLog
        '
        Me.mnuClearLog.Name = "mnuClearLog"
        Me.mnuClearLog.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuClearLog.Size = New System.Drawing.Size(239, 22)
        Me.mnuClearLog.Text = "Clear Log"
        '
        'mnuSaveLogAs
        '
        Me.mnuSaveLogAs.Name = "mnuSaveLogAs"
        Me.mnuSaveLogAs.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSaveLogAs.Size = New System.Drawing.Size(239, 22)
        Me.mnuSaveLogAs.Text = "Save Log As..."
        '
        'mnuGoToEnd
        '
        Me.mnuGoToEnd.Name = "mnuGoToEnd"
        Me.mnuGoToEnd.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuGoToEnd.Size = New System.Drawing.Size(239, 22)
        Me.mnuGoToEnd.Text = "Go To End"
        '
        'mnuCopyCFLinkCommand
        '
        Me.mnuCopyCFLinkCommand.Name = "mnuCopyCFLinkCommand"
        Me.mnuCopyCFLinkCommand.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopyCFLinkCommand.Size = New System.Drawing.Size(239, 22)
        Me.mnuCopyCFLinkCommand.Text = "Copy CFLink Command"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Left
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlLegend)
        Me.SplitContainer1.Panel1.Controls.Add(Me.treeDevices)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tsDeviceTree)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label270)
        Me.SplitContainer1.Panel1MinSize = 250
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tabTest)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label63)
        Me.SplitContainer1.Panel2MinSize = 100
        Me.SplitContainer1.Size = New System.Drawing.Size(223, 717)
        Me.SplitContainer1.SplitterDistance = 501
        Me.SplitContainer1.TabIndex = 48
        '
        'pnlLegend
        '
        Me.pnlLegend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlLegend.Controls.Add(Me.Label30)
        Me.pnlLegend.Controls.Add(Me.Label29)
        Me.pnlLegend.Controls.Add(Me.Label28)
        Me.pnlLegend.Controls.Add(Me.Label27)
        Me.pnlLegend.Location = New System.Drawing.Point(39, 364)
        Me.pnlLegend.Name = "pnlLegend"
        Me.pnlLegend.Size = New System.Drawing.Size(146, 103)
        Me.pnlLegend.TabIndex = 45
        Me.pnlLegend.Visible = False
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.ImageKey = "Status_Error.png"
        Me.Label30.ImageList = Me.imgListLeft
        Me.Label30.Location = New System.Drawing.Point(3, 78)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 18)
        Me.Label30.TabIndex = 47
        Me.Label30.Text = "Missing"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'imgListLeft
        '
        Me.imgListLeft.ImageStream = CType(resources.GetObject("imgListLeft.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListLeft.TransparentColor = System.Drawing.Color.Transparent
        Me.imgListLeft.Images.SetKeyName(0, "Status_OfflineInProject.png")
        Me.imgListLeft.Images.SetKeyName(1, "Status_OnlineInProject.png")
        Me.imgListLeft.Images.SetKeyName(2, "Status_OnlineNotInProject.png")
        Me.imgListLeft.Images.SetKeyName(3, "Status_Error.png")
        Me.imgListLeft.Images.SetKeyName(4, "Status_Dull.png")
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label29.ImageKey = "Status_OnlineNotInProject.png"
        Me.Label29.ImageList = Me.imgListLeft
        Me.Label29.Location = New System.Drawing.Point(3, 53)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 18)
        Me.Label29.TabIndex = 46
        Me.Label29.Text = "New"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.ImageKey = "Status_OnlineInProject.png"
        Me.Label28.ImageList = Me.imgListLeft
        Me.Label28.Location = New System.Drawing.Point(3, 27)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(78, 18)
        Me.Label28.TabIndex = 45
        Me.Label28.Text = "Online"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.ImageKey = "Status_OfflineInProject.png"
        Me.Label27.ImageList = Me.imgListLeft
        Me.Label27.Location = New System.Drawing.Point(3, 1)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(115, 18)
        Me.Label27.TabIndex = 44
        Me.Label27.Text = "Offline"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'treeDevices
        '
        Me.treeDevices.AllowDrop = True
        Me.treeDevices.Cursor = System.Windows.Forms.Cursors.Default
        Me.treeDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeDevices.HideSelection = False
        Me.treeDevices.ImageKey = "Status_OnlineInProject.png"
        Me.treeDevices.ImageList = Me.imgListLeft
        Me.treeDevices.Location = New System.Drawing.Point(0, 48)
        Me.treeDevices.Name = "treeDevices"
        Me.treeDevices.SelectedImageKey = "Status_OnlineInProject.png"
        Me.treeDevices.ShowNodeToolTips = True
        Me.treeDevices.Size = New System.Drawing.Size(221, 451)
        Me.treeDevices.TabIndex = 36
        '
        'tsDeviceTree
        '
        Me.tsDeviceTree.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsDeviceTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOnlineState, Me.btnScan})
        Me.tsDeviceTree.Location = New System.Drawing.Point(0, 23)
        Me.tsDeviceTree.Name = "tsDeviceTree"
        Me.tsDeviceTree.Size = New System.Drawing.Size(221, 25)
        Me.tsDeviceTree.TabIndex = 46
        Me.tsDeviceTree.Text = "ToolStrip2"
        '
        'btnOnlineState
        '
        Me.btnOnlineState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOnlineState.ForeColor = System.Drawing.Color.Red
        Me.btnOnlineState.Image = CType(resources.GetObject("btnOnlineState.Image"), System.Drawing.Image)
        Me.btnOnlineState.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnOnlineState.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOnlineState.Name = "btnOnlineState"
        Me.btnOnlineState.Size = New System.Drawing.Size(77, 22)
        Me.btnOnlineState.Text = "OFFLINE"
        '
        'btnScan
        '
        Me.btnScan.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnScan.CheckOnClick = True
        Me.btnScan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnScan.Enabled = False
        Me.btnScan.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScan.ForeColor = System.Drawing.Color.Green
        Me.btnScan.Image = CType(resources.GetObject("btnScan.Image"), System.Drawing.Image)
        Me.btnScan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(104, 22)
        Me.btnScan.Text = "Scan for Devices"
        Me.btnScan.ToolTipText = "Scan for CFLink Devices"
        '
        'Label270
        '
        Me.Label270.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label270.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label270.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label270.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label270.Location = New System.Drawing.Point(0, 0)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(221, 23)
        Me.Label270.TabIndex = 67
        Me.Label270.Text = "CFLink Devices"
        Me.Label270.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabTest
        '
        Me.tabTest.Controls.Add(Me.tabTestBuilder)
        Me.tabTest.Controls.Add(Me.tabTestRaw)
        Me.tabTest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabTest.Location = New System.Drawing.Point(0, 23)
        Me.tabTest.Name = "tabTest"
        Me.tabTest.SelectedIndex = 0
        Me.tabTest.Size = New System.Drawing.Size(221, 187)
        Me.tabTest.TabIndex = 1
        '
        'tabTestBuilder
        '
        Me.tabTestBuilder.Controls.Add(Me.lblTestIP)
        Me.tabTestBuilder.Controls.Add(Me.lblID)
        Me.tabTestBuilder.Controls.Add(Me.txtTestIPAddress)
        Me.tabTestBuilder.Controls.Add(Me.txtTestCFLinkID)
        Me.tabTestBuilder.Controls.Add(Me.lblCmd)
        Me.tabTestBuilder.Controls.Add(Me.btnSend)
        Me.tabTestBuilder.Controls.Add(Me.txtCommand)
        Me.tabTestBuilder.Controls.Add(Me.txtData)
        Me.tabTestBuilder.Controls.Add(Me.lblData)
        Me.tabTestBuilder.Location = New System.Drawing.Point(4, 22)
        Me.tabTestBuilder.Name = "tabTestBuilder"
        Me.tabTestBuilder.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTestBuilder.Size = New System.Drawing.Size(213, 161)
        Me.tabTestBuilder.TabIndex = 0
        Me.tabTestBuilder.Text = "Build Command"
        Me.tabTestBuilder.UseVisualStyleBackColor = True
        '
        'lblTestIP
        '
        Me.lblTestIP.AutoSize = True
        Me.lblTestIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTestIP.Location = New System.Drawing.Point(6, 10)
        Me.lblTestIP.Name = "lblTestIP"
        Me.lblTestIP.Size = New System.Drawing.Size(58, 13)
        Me.lblTestIP.TabIndex = 0
        Me.lblTestIP.Text = "IP Address"
        Me.lblTestIP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(10, 36)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(54, 13)
        Me.lblID.TabIndex = 2
        Me.lblID.Text = "CFLink ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTestIPAddress
        '
        Me.txtTestIPAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTestIPAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTestIPAddress.Location = New System.Drawing.Point(76, 5)
        Me.txtTestIPAddress.Name = "txtTestIPAddress"
        Me.txtTestIPAddress.Size = New System.Drawing.Size(134, 21)
        Me.txtTestIPAddress.TabIndex = 1
        Me.txtTestIPAddress.Text = "255.255.255.255"
        '
        'txtTestCFLinkID
        '
        Me.txtTestCFLinkID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTestCFLinkID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTestCFLinkID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTestCFLinkID.Location = New System.Drawing.Point(76, 31)
        Me.txtTestCFLinkID.MaxLength = 2
        Me.txtTestCFLinkID.Name = "txtTestCFLinkID"
        Me.txtTestCFLinkID.Size = New System.Drawing.Size(134, 21)
        Me.txtTestCFLinkID.TabIndex = 3
        Me.txtTestCFLinkID.Text = "FF"
        '
        'lblCmd
        '
        Me.lblCmd.AutoSize = True
        Me.lblCmd.Location = New System.Drawing.Point(10, 59)
        Me.lblCmd.Name = "lblCmd"
        Me.lblCmd.Size = New System.Drawing.Size(54, 13)
        Me.lblCmd.TabIndex = 4
        Me.lblCmd.Text = "Command"
        Me.lblCmd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnSend
        '
        Me.btnSend.Enabled = False
        Me.btnSend.Location = New System.Drawing.Point(73, 106)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 8
        Me.btnSend.Text = "SEND"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'txtCommand
        '
        Me.txtCommand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommand.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommand.Location = New System.Drawing.Point(76, 54)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(134, 21)
        Me.txtCommand.TabIndex = 5
        Me.txtCommand.Text = "QCFXWHO"
        '
        'txtData
        '
        Me.txtData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Location = New System.Drawing.Point(76, 80)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(134, 21)
        Me.txtData.TabIndex = 7
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Location = New System.Drawing.Point(34, 85)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(30, 13)
        Me.lblData.TabIndex = 6
        Me.lblData.Text = "Data"
        Me.lblData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabTestRaw
        '
        Me.tabTestRaw.Controls.Add(Me.lblTestIPFull)
        Me.tabTestRaw.Controls.Add(Me.txtTestCommandIP)
        Me.tabTestRaw.Controls.Add(Me.btnTestCFLink)
        Me.tabTestRaw.Controls.Add(Me.txtTestCFLink)
        Me.tabTestRaw.Controls.Add(Me.lblCFLink)
        Me.tabTestRaw.Location = New System.Drawing.Point(4, 22)
        Me.tabTestRaw.Name = "tabTestRaw"
        Me.tabTestRaw.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTestRaw.Size = New System.Drawing.Size(213, 161)
        Me.tabTestRaw.TabIndex = 1
        Me.tabTestRaw.Text = "Full Command"
        Me.tabTestRaw.UseVisualStyleBackColor = True
        '
        'lblTestIPFull
        '
        Me.lblTestIPFull.AutoSize = True
        Me.lblTestIPFull.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestIPFull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTestIPFull.Location = New System.Drawing.Point(7, 6)
        Me.lblTestIPFull.Name = "lblTestIPFull"
        Me.lblTestIPFull.Size = New System.Drawing.Size(58, 13)
        Me.lblTestIPFull.TabIndex = 0
        Me.lblTestIPFull.Text = "IP Address"
        Me.lblTestIPFull.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTestCommandIP
        '
        Me.txtTestCommandIP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTestCommandIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTestCommandIP.Location = New System.Drawing.Point(9, 22)
        Me.txtTestCommandIP.Name = "txtTestCommandIP"
        Me.txtTestCommandIP.Size = New System.Drawing.Size(201, 21)
        Me.txtTestCommandIP.TabIndex = 1
        Me.txtTestCommandIP.Text = "255.255.255.255"
        '
        'btnTestCFLink
        '
        Me.btnTestCFLink.Enabled = False
        Me.btnTestCFLink.Location = New System.Drawing.Point(6, 91)
        Me.btnTestCFLink.Name = "btnTestCFLink"
        Me.btnTestCFLink.Size = New System.Drawing.Size(75, 23)
        Me.btnTestCFLink.TabIndex = 4
        Me.btnTestCFLink.Text = "SEND"
        Me.btnTestCFLink.UseVisualStyleBackColor = True
        '
        'txtTestCFLink
        '
        Me.txtTestCFLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTestCFLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTestCFLink.Location = New System.Drawing.Point(9, 65)
        Me.txtTestCFLink.Name = "txtTestCFLink"
        Me.txtTestCFLink.Size = New System.Drawing.Size(201, 21)
        Me.txtTestCFLink.TabIndex = 3
        '
        'lblCFLink
        '
        Me.lblCFLink.AutoSize = True
        Me.lblCFLink.Location = New System.Drawing.Point(6, 49)
        Me.lblCFLink.Name = "lblCFLink"
        Me.lblCFLink.Size = New System.Drawing.Size(189, 13)
        Me.lblCFLink.TabIndex = 2
        Me.lblCFLink.Text = "CFLink Command (hex as \x0D format)"
        Me.lblCFLink.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label63.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label63.Location = New System.Drawing.Point(0, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(221, 23)
        Me.Label63.TabIndex = 65
        Me.Label63.Text = "Test Commands"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmsOfflineDevice
        '
        Me.cmsOfflineDevice.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsOffAddDevice, Me.cmsOffEditDevice, Me.cmdOffDeleteDevice})
        Me.cmsOfflineDevice.Name = "cmsOfflineDevice"
        Me.cmsOfflineDevice.Size = New System.Drawing.Size(156, 70)
        '
        'cmsOffAddDevice
        '
        Me.cmsOffAddDevice.Name = "cmsOffAddDevice"
        Me.cmsOffAddDevice.Size = New System.Drawing.Size(155, 22)
        Me.cmsOffAddDevice.Text = "Add Device..."
        '
        'cmsOffEditDevice
        '
        Me.cmsOffEditDevice.Name = "cmsOffEditDevice"
        Me.cmsOffEditDevice.Size = New System.Drawing.Size(155, 22)
        Me.cmsOffEditDevice.Text = "Edit Device..."
        '
        'cmdOffDeleteDevice
        '
        Me.cmdOffDeleteDevice.Name = "cmdOffDeleteDevice"
        Me.cmdOffDeleteDevice.Size = New System.Drawing.Size(155, 22)
        Me.cmdOffDeleteDevice.Text = "Remove Device"
        '
        'pnlRight
        '
        Me.pnlRight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlRight.Controls.Add(Me.SplitContainer2)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRight.Location = New System.Drawing.Point(223, 24)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(1079, 717)
        Me.pnlRight.TabIndex = 49
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.pnlMain)
        Me.SplitContainer2.Panel1MinSize = 300
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtLog)
        Me.SplitContainer2.Panel2MinSize = 100
        Me.SplitContainer2.Size = New System.Drawing.Size(1079, 717)
        Me.SplitContainer2.SplitterDistance = 590
        Me.SplitContainer2.TabIndex = 47
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.tabMain)
        Me.pnlMain.Controls.Add(Me.lblMessage)
        Me.pnlMain.Controls.Add(Me.ToolStrip1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
    End Sub

End Class
