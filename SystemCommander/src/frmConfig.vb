' Declares the controls and working state of a Windows Forms configuration window: network fields
' (address, subnet, gateway, DNS, DHCP, MAC), time settings (NTP server, time zone, clock), status
' panels, data grids and a shared-macro tree with its context menus. The file holds only
' declarations and runs no method bodies. Each control sits in a Friend WithEvents field so
' Handles clauses can attach to it. Typed device fields, string arrays for port and state values,
' Thread fields and a set of Finish events make up the form's working state. A Win32 SendMessage
' import and two command constants sit at the end.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports IxdeNex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from anywhere in the same assembly. WithEvents lets
    ''' methods with Handles clauses hook the control's events, and assigning a different control to
    ''' the field moves those handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This field's type is the project's MyNumeric rather than the stock NumericUpDown used for
    ''' NumericUpDown16 and NumericUpDown17, so only MyNumeric's members are reachable through it.
    ''' </summary>
    Friend WithEvents MyNumeric1 As MyNumeric
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button48 As System.Windows.Forms.Button
    ''' <summary>
    ''' Keeping each grid column in its own field lets code reach a column object directly instead
    ''' of by index, so reordering columns leaves such references pointing at the right column.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A combo-box column cell whose value is not among the column's Items raises the grid's
    ''' DataError event when it is displayed or formatted, so values placed in such cells must match
    ''' an item.
    ''' </summary>
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check-box cell's value is an Object and can be Nothing on a new row, so reading it needs a
    ''' null check before any Boolean conversion.
    ''' </summary>
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Eight Status_IR fields, 9 through 16, the same count as MaxIR. Because they are separate
    ''' fields rather than an array, code that walks them has to name each one.
    ''' </summary>
    Friend WithEvents Status_IR9 As Status_IR
    Friend WithEvents Status_IR10 As Status_IR
    Friend WithEvents Status_IR11 As Status_IR
    Friend WithEvents Status_IR12 As Status_IR
    Friend WithEvents Status_IR13 As Status_IR
    Friend WithEvents Status_IR14 As Status_IR
    Friend WithEvents Status_IR15 As Status_IR
    Friend WithEvents Status_IR16 As Status_IR
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Four Status_COM fields, 5 through 8, the same count as MaxCOM.
    ''' </summary>
    Friend WithEvents Status_COM5 As Status_COM
    Friend WithEvents Status_COM6 As Status_COM
    Friend WithEvents Status_COM7 As Status_COM
    Friend WithEvents Status_COM8 As Status_COM
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn3 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn4 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn5 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn6 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn7 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    ''' <summary>
    ''' Only five Status_IR fields, 22 through 26, are declared in this run.
    ''' </summary>
    Friend WithEvents Status_IR22 As Status_IR
    Friend WithEvents Status_IR23 As Status_IR
    Friend WithEvents Status_IR24 As Status_IR
    Friend WithEvents Status_IR25 As Status_IR
    Friend WithEvents Status_IR26 As Status_IR
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents TabPage26 As System.Windows.Forms.TabPage
    Friend WithEvents Status_COM9 As Status_COM
    Friend WithEvents Status_COM10 As Status_COM
    Friend WithEvents Status_COM11 As Status_COM
    Friend WithEvents Status_COM12 As Status_COM
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents Button119 As System.Windows.Forms.Button
    ''' <summary>
    ''' This grid's seven columns follow the same kinds in the same order as DataGridView5's: text,
    ''' combo, combo, text, then three combo columns.
    ''' </summary>
    Friend WithEvents DataGridView13 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn13 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn14 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn15 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn16 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn17 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents Button120 As System.Windows.Forms.Button
    Friend WithEvents TabPage27 As System.Windows.Forms.TabPage
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents Label227 As System.Windows.Forms.Label
    Friend WithEvents Label228 As System.Windows.Forms.Label
    Friend WithEvents Label229 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, and assigning a value outside Minimum..Maximum throws
    ''' ArgumentOutOfRangeException, so values set from code must be clamped first.
    ''' </summary>
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button121 As System.Windows.Forms.Button
    Friend WithEvents Button122 As System.Windows.Forms.Button
    Friend WithEvents Label230 As System.Windows.Forms.Label
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents Button123 As System.Windows.Forms.Button
    Friend WithEvents DataGridView14 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn18 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn19 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Label231 As System.Windows.Forms.Label
    Friend WithEvents Button124 As System.Windows.Forms.Button
    ''' <summary>
    ''' Eight Status_IO fields, 17 through 24, the same count as MaxIO.
    ''' </summary>
    Friend WithEvents Status_IO17 As Status_IO
    Friend WithEvents Status_IO18 As Status_IO
    Friend WithEvents Status_IO19 As Status_IO
    Friend WithEvents Status_IO20 As Status_IO
    Friend WithEvents Status_IO21 As Status_IO
    Friend WithEvents Status_IO22 As Status_IO
    Friend WithEvents Status_IO23 As Status_IO
    Friend WithEvents Status_IO24 As Status_IO
    Friend WithEvents TabPage28 As System.Windows.Forms.TabPage
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents Label234 As System.Windows.Forms.Label
    Friend WithEvents Button125 As System.Windows.Forms.Button
    Friend WithEvents Button126 As System.Windows.Forms.Button
    Friend WithEvents DataGridView15 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn20 As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' Eight Status_Relay fields, 17 through 24, the same count as MaxRelay.
    ''' </summary>
    Friend WithEvents Status_Relay17 As Status_Relay
    Friend WithEvents Status_Relay18 As Status_Relay
    Friend WithEvents Status_Relay19 As Status_Relay
    Friend WithEvents Status_Relay20 As Status_Relay
    Friend WithEvents Status_Relay21 As Status_Relay
    Friend WithEvents Status_Relay22 As Status_Relay
    Friend WithEvents Status_Relay23 As Status_Relay
    Friend WithEvents Status_Relay24 As Status_Relay
    Friend WithEvents TabPage29 As System.Windows.Forms.TabPage
    Friend WithEvents Label235 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel only raises LinkClicked and opens nothing by itself; any action on a click has
    ''' to come from a handler.
    ''' </summary>
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label236 As System.Windows.Forms.Label
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents Label238 As System.Windows.Forms.Label
    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents Label240 As System.Windows.Forms.Label
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents Button127 As System.Windows.Forms.Button
    Friend WithEvents Button128 As System.Windows.Forms.Button
    Friend WithEvents DataGridView16 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage30 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents btnCFSoloRefresh As Button
    Friend WithEvents GroupBox27 As GroupBox
    Friend WithEvents pnlCFSoloLAN As Panel
    ''' <summary>
    ''' The address boxes are plain TextBox fields that accept any text, so turning their contents
    ''' into addresses has to happen in code.
    ''' </summary>
    Friend WithEvents txtCFSoloIPAddress As TextBox
    Friend WithEvents txtCFSoloSubnetMask As TextBox
    Friend WithEvents txtCFSoloGateway As TextBox
    Friend WithEvents txtCFSoloDNS As TextBox
    Friend WithEvents Label280 As Label
    Friend WithEvents Label281 As Label
    Friend WithEvents Label282 As Label
    Friend WithEvents chkCFSoloDHCP As CheckBox
    Friend WithEvents Label283 As Label
    Friend WithEvents Label284 As Label
    Friend WithEvents btnCFSoloSetID As Button
    Friend WithEvents txtCFSoloMAC As TextBox
    Friend WithEvents GroupBox28 As GroupBox
    ''' <summary>
    ''' A DateTimePicker's Value is always a DateTime between MinDate and MaxDate, and assigning one
    ''' outside that range throws, so it never reads back as empty.
    ''' </summary>
    Friend WithEvents dtCFSoloTMETime As DateTimePicker
    Friend WithEvents Label285 As Label
    Friend WithEvents Label286 As Label
    Friend WithEvents Label287 As Label
    Friend WithEvents chkCFSoloSyncNTP As CheckBox
    Friend WithEvents chkCFSoloSyncPCTime As CheckBox
    ''' <summary>
    ''' Depending on DropDownStyle, a ComboBox's Text can hold a typed value that is not among its
    ''' Items, so both may need checking.
    ''' </summary>
    Friend WithEvents cboCFSoloNTPServer As ComboBox
    Friend WithEvents cboCFSoloTimeZone As ComboBox
    Friend WithEvents Label288 As Label
    Friend WithEvents txtCFSoloSerialNo As TextBox
    Friend WithEvents Label290 As Label
    Friend WithEvents Label291 As Label
    Friend WithEvents Label292 As Label
    Friend WithEvents Label293 As Label
    Friend WithEvents txtCFSoloVer As TextBox
    ''' <summary>
    ''' Despite its txt prefix, this field is a MyNumeric, not a TextBox.
    ''' </summary>
    Friend WithEvents txtCFSoloCFLinkID As MyNumeric
    Friend WithEvents btnIRRRestore As Button
    Friend WithEvents btnIRRBackup As Button
    Friend WithEvents tabMacros As TabPage
    Friend WithEvents btnMCRRestore As Button
    Friend WithEvents btnMCRBackup As Button
    ''' <summary>
    ''' A ProgressBar's Value must stay within Minimum..Maximum or setting it throws. Like every
    ''' control here, it should only be touched on the thread that created it.
    ''' </summary>
    Friend WithEvents pgbMCRStatus As ProgressBar
    Friend WithEvents btnMCRClear As Button
    Friend WithEvents btnMCRSave As Button
    Friend WithEvents btnMCRRefresh As Button
    Friend WithEvents gbSharedMacro As GroupBox
    Friend WithEvents btnClearSharedMacroAction As Button
    Friend WithEvents btnSharedActionMoveDown As Button
    Friend WithEvents btnSharedActionMoveUp As Button
    Friend WithEvents btnAddSharedAction As Button
    Friend WithEvents btnEditSharedMacroAction As Button
    Friend WithEvents btnDuplicateSharedMacroAction As Button
    Friend WithEvents treeSharedMacros As TreeView
    Friend WithEvents btnRemoveSharedMacroAction As Button
    Friend WithEvents btnAddSharedMacro As Button
    ''' <summary>
    ''' A ContextMenuStrip appears only when it is attached to a control's ContextMenuStrip property
    ''' or shown from code. The two strips here split commands between macros and the actions inside
    ''' them.
    ''' </summary>
    Friend WithEvents cmsSharedMacro As ContextMenuStrip
    Friend WithEvents mnuEditSharedMacro As ToolStripMenuItem
    Friend WithEvents mnuRemoveSharedMacro As ToolStripMenuItem
    Friend WithEvents mnuDuplicateSharedMacro As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents mnuAddSharedAction As ToolStripMenuItem
    Friend WithEvents mnuClearSharedAction As ToolStripMenuItem
    Friend WithEvents mnuTestSharedMacro As ToolStripMenuItem
    Friend WithEvents cmsSharedAction As ContextMenuStrip
    Friend WithEvents mnuEditSharedAction As ToolStripMenuItem
    Friend WithEvents mnuRemoveSharedAction As ToolStripMenuItem
    Friend WithEvents mnuDuplicateSharedAction As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents mnuMoveUpSharedAction As ToolStripMenuItem
    Friend WithEvents mnuMoveDownSharedAction As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents mnuTestSharedAction As ToolStripMenuItem

#Region "Declarations"

    ''' <summary>
    ''' Public and starting as Nothing, this string can be read or changed by any code that holds
    ''' the form.
    ''' </summary>
    Public ProjectAction As String

    ''' <summary>
    ''' Public, so callers outside the form can replace the network object at any time; it is
    ''' Nothing until assigned.
    ''' </summary>
    Public CurrentNetwork As CFLinkNetwork

    ''' <summary>
    ''' Thread fields start as Nothing, so calling IsAlive or Join on one before it is assigned
    ''' throws NullReferenceException. Keeping the thread in a field lets other members reach it
    ''' after the method that started it returns.
    ''' </summary>
    Private m_ComWatcher As Thread
    Private m_Scanner As Thread

    Private m_QueryThread As Thread
    Private m_SaveThread As Thread

#Region "Devices"
    ''' <summary>
    ''' Every device field starts as Nothing until assigned; members that use one need it set first.
    ''' </summary>
    Private m_LANBridge As DeviceLANBridge
    Private m_MOD4 As DeviceMOD4
    Private m_IO8 As DeviceMOD_IO8
    Private m_COM4 As DeviceMOD_COM4
    Private m_IR8 As DeviceMOD_IR8
    ''' <summary>
    ''' Unlike its neighbours, this field is typed as the base DeviceModuleBase, so only base-type
    ''' members are reachable through it without a cast.
    ''' </summary>
    Private m_RY As DeviceModuleBase
    Private m_CFMini As DeviceCFMini
    Private m_IRBlaster As DeviceIRBlaster
    Private m_SW16 As DeviceSW16
    Private m_CFSolo As DeviceCFSolo
#End Region

    ''' <summary>
    ''' Declared with empty parentheses, these arrays are Nothing until assigned or ReDim'd, and
    ''' reading Length before then throws.
    ''' </summary>
    Private m_RelayPOS() As String
    Private m_RelayStates() As String
    Private m_IOPorts() As String
    Private m_IOStates() As String
    Private m_COMPorts() As String
    Private m_IRBPorts() As String
    ''' <summary>
    ''' String() after As is the same array type as the name() form used in the lines above.
    ''' </summary>
    Private m_LEDStates As String()
    Private m_BKLStates As String()
    Private m_SwitchStates As String()
    Private m_TGT() As String

    ''' <summary>
    ''' In VB an array bound is the upper index, not the count. For example, Dim a(MaxIRB) gives
    ''' three slots, 0 through 2, while Dim a(MaxIRB - 1) gives two.
    ''' </summary>
    Private Const MaxIRB As Integer = 2

    Private Const MaxRelay As Integer = 8

    Private Const MaxIO As Integer = 8

    Private Const MaxIR As Integer = 8

    Private Const MaxCOM As Integer = 4

    ''' <summary>
    ''' Private constants are fixed at compile time and inlined where used, so changing one takes
    ''' effect only after rebuilding.
    ''' </summary>
    Private Const MaxLED As Integer = 16
    Private Const MaxBKL As Integer = 4

    'Tree
    Public m_SelectedNode As TreeNode
    'Tab

    'IRM
    Public m_SelectedNodeIRM As TreeNode

    'IRM

    'RLS
    ''' <summary>
    ''' An Array-typed field accepts an array of any rank and element type. Elements read through it
    ''' come back as Object, so with Option Strict On every read needs a cast. The field is Nothing
    ''' until assigned.
    ''' </summary>
    Dim m_RLSArray As Array
    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private fields above.
    ''' </summary>
    Dim m_RLSString As String
    ''' <summary>
    ''' These strings start as Nothing. VB's = operator treats Nothing as equal to an empty string,
    ''' so comparing against one before it is assigned matches "".
    ''' </summary>
    Dim m_OldRuleName As String
    Dim m_OldSearchString As String
    Dim m_OldMacroName As String

    'SCH
    Dim m_ScheduleProcessor As QuameDex.SchProcessor.Scheduler
    ''' <summary>
    ''' An untyped Array like m_RLSArray, paired with its own string field.
    ''' </summary>
    Dim m_SCHArray As Array
    Dim m_SCHString As String
    Dim m_OldScheduleName As String
    Dim m_OldScheduleMacroName As String

    'IRR
    Dim m_IRRLSArray As Array
    ''' <summary>
    ''' A third untyped Array with a companion string, declared in the same shape as the two above.
    ''' </summary>
    Dim m_IRRLSString As String
    Dim m_OldIRRuleName As String
    Dim m_OldIRCodeString As String
    ''' <summary>
    ''' Like every field, these start at their type's default value, and nothing here assigns them.
    ''' </summary>
    Dim m_OldIRPortNum As IRPORT_NO
    Dim m_OldIRMacroName As String
    Dim m_OldIRActionData As String
    Dim m_OldIRActionType As ACTION_TYPE

    ''' <summary>
    ''' These start at 0 and False.
    ''' </summary>
    Dim m_NoofRecord As Integer
    Dim m_FirstRecordRead As Boolean

    ''' <summary>
    ''' Each event takes its signature from its delegate type. Handlers run on whichever thread
    ''' raises the event, so handlers raised from a worker Thread must marshal to the UI thread
    ''' before touching controls.
    ''' </summary>
    Public Event FinishScanning As FinishScanningEventHandler
    Public Event FinishIRRQuery As FinishIRRQueryEventHandler
    Public Event FinishIRMSave As FinishIRMSaveEventHandler

    Public Event FinishRLSQuery As FinishRLSQueryEventHandler
    Public Event FinishRLSSave As FinishRLSSaveEventHandler

    Public Event FinishSCHQuery As FinishSCHQueryEventHandler
    Public Event FinishSCHSave As FinishSCHSaveEventHandler

    Public Event FinishIRRLSQuery As FinishIRRLSQueryEventHandler
    Public Event FinishIRRLSSave As FinishIRRLSSaveEventHandler


    ''' <summary>
    ''' Another Thread field, Nothing until assigned, held separately from the query and save
    ''' threads.
    ''' </summary>
    Private m_UploadThread As Thread
    ''' <summary>
    ''' Holds a FirmwareVersion value and starts at that type's default.
    ''' </summary>
    Private theVersion As FirmwareVersion

    ''' <summary>
    ''' A platform-invoke declaration of the Win32 SendMessage function. It blocks until the target
    ''' window's procedure has processed the message. The IntPtr parameters make it fit both 32-bit
    ''' and 64-bit processes.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wp As IntPtr, ByVal lp As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' These values match the Win32 constants of the same names. SC_CONTEXTHELP sent with
    ''' WM_SYSCOMMAND puts a window into context-help mode, where the next click on a control asks
    ''' for its help.
    ''' </summary>
    Const WM_SYSCOMMAND As Integer = &H112
    Const SC_CONTEXTHELP As Integer = &HF180
#End Region
End Class
