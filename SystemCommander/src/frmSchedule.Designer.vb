<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSchedule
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchedule))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboScheduleType = New System.Windows.Forms.ComboBox()
        Me.txtScheduleName = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radActionTypeDirect = New System.Windows.Forms.RadioButton()
        Me.radActionTypeMacro = New System.Windows.Forms.RadioButton()
        Me.chkScheduleEnabled = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtpRepeatStopTime = New System.Windows.Forms.DateTimePicker()
        Me.chkRepeatStopEnabled = New System.Windows.Forms.CheckBox()
        Me.dtpRepeatIntervalTime = New System.Windows.Forms.DateTimePicker()
        Me.chkRepeatEnabled = New System.Windows.Forms.CheckBox()
        Me.dtpExpiryDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpExpiryTime = New System.Windows.Forms.DateTimePicker()
        Me.chkExpiryEnabled = New System.Windows.Forms.CheckBox()
        Me.cboActionData = New System.Windows.Forms.ComboBox()
        Me.lblActionData = New System.Windows.Forms.Label()
        Me.tabPerform = New System.Windows.Forms.TabControl()
        Me.tabOneTime = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabDaily = New System.Windows.Forms.TabPage()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtD_EveryXDay = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tabWeekly = New System.Windows.Forms.TabPage()
        Me.clbW_DayOfWeek = New System.Windows.Forms.CheckedListBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtW_EveryXWeek = New System.Windows.Forms.NumericUpDown()
        Me.tabMonthly = New System.Windows.Forms.TabPage()
        Me.clbM_MonthOfYear = New System.Windows.Forms.CheckedListBox()
        Me.clbM_CustomDayOfWeek = New System.Windows.Forms.CheckedListBox()
        Me.clbM_CustomDay = New System.Windows.Forms.CheckedListBox()
        Me.clbM_DayOfMonth = New System.Windows.Forms.CheckedListBox()
        Me.rdM_ByCustomDayOfWeek = New System.Windows.Forms.RadioButton()
        Me.rdM_ByDayOfMonth = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tabHoliday = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpH_StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpStartTime = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabPerform.SuspendLayout()
        Me.tabOneTime.SuspendLayout()
        Me.tabDaily.SuspendLayout()
        CType(Me.txtD_EveryXDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabWeekly.SuspendLayout()
        CType(Me.txtW_EveryXWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMonthly.SuspendLayout()
        Me.tabHoliday.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 15)
        Me.Label4.TabIndex = 148
        Me.Label4.Text = "Schedule Name:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(896, 331)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(815, 331)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(17, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 15)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "Schedule Type:"
        '
        'cboScheduleType
        '
        Me.cboScheduleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScheduleType.FormattingEnabled = True
        Me.cboScheduleType.Items.AddRange(New Object() {"OneTimeOnly", "Daily", "Weekly", "Monthly", "Holiday"})
        Me.cboScheduleType.Location = New System.Drawing.Point(122, 76)
        Me.cboScheduleType.Name = "cboScheduleType"
        Me.cboScheduleType.Size = New System.Drawing.Size(158, 21)
        Me.cboScheduleType.TabIndex = 1
        '
        'txtScheduleName
        '
        Me.txtScheduleName.Location = New System.Drawing.Point(122, 50)
        Me.txtScheduleName.Name = "txtScheduleName"
        Me.txtScheduleName.Size = New System.Drawing.Size(296, 20)
        Me.txtScheduleName.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radActionTypeDirect)
        Me.GroupBox1.Controls.Add(Me.radActionTypeMacro)
        Me.GroupBox1.Controls.Add(Me.chkScheduleEnabled)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.cboActionData)
        Me.GroupBox1.Controls.Add(Me.lblActionData)
        Me.GroupBox1.Controls.Add(Me.tabPerform)
        Me.GroupBox1.Controls.Add(Me.dtpStartDate)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.dtpStartTime)
        Me.GroupBox1.Controls.Add(Me.txtScheduleName)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboScheduleType)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(968, 324)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'radActionTypeDirect
        '
        Me.radActionTypeDirect.AutoSize = True
        Me.radActionTypeDirect.Checked = True
        Me.radActionTypeDirect.Location = New System.Drawing.Point(219, 104)
        Me.radActionTypeDirect.Name = "radActionTypeDirect"
        Me.radActionTypeDirect.Size = New System.Drawing.Size(100, 17)
        Me.radActionTypeDirect.TabIndex = 170
        Me.radActionTypeDirect.TabStop = True
        Me.radActionTypeDirect.Text = "Send Command"
        Me.radActionTypeDirect.UseVisualStyleBackColor = True
        '
        'radActionTypeMacro
        '
        Me.radActionTypeMacro.AutoSize = True
        Me.radActionTypeMacro.Location = New System.Drawing.Point(122, 104)
        Me.radActionTypeMacro.Name = "radActionTypeMacro"
        Me.radActionTypeMacro.Size = New System.Drawing.Size(91, 17)
        Me.radActionTypeMacro.TabIndex = 169
        Me.radActionTypeMacro.Text = "Trigger Macro"
        Me.radActionTypeMacro.UseVisualStyleBackColor = True
        '
        'chkScheduleEnabled
        '
        Me.chkScheduleEnabled.AutoSize = True
        Me.chkScheduleEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkScheduleEnabled.Location = New System.Drawing.Point(13, 27)
        Me.chkScheduleEnabled.Name = "chkScheduleEnabled"
        Me.chkScheduleEnabled.Size = New System.Drawing.Size(125, 17)
        Me.chkScheduleEnabled.TabIndex = 8
        Me.chkScheduleEnabled.Text = "Schedule Enabled:   "
        Me.chkScheduleEnabled.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(36, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 15)
        Me.Label8.TabIndex = 168
        Me.Label8.Text = "Action Type:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dtpRepeatStopTime)
        Me.GroupBox2.Controls.Add(Me.chkRepeatStopEnabled)
        Me.GroupBox2.Controls.Add(Me.dtpRepeatIntervalTime)
        Me.GroupBox2.Controls.Add(Me.chkRepeatEnabled)
        Me.GroupBox2.Controls.Add(Me.dtpExpiryDate)
        Me.GroupBox2.Controls.Add(Me.dtpExpiryTime)
        Me.GroupBox2.Controls.Add(Me.chkExpiryEnabled)
        Me.GroupBox2.Location = New System.Drawing.Point(17, 206)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(405, 93)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Advanced Settings"
        '
        'dtpRepeatStopTime
        '
        Me.dtpRepeatStopTime.CustomFormat = "HH:mm:ss"
        Me.dtpRepeatStopTime.Enabled = False
        Me.dtpRepeatStopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRepeatStopTime.Location = New System.Drawing.Point(301, 31)
        Me.dtpRepeatStopTime.Name = "dtpRepeatStopTime"
        Me.dtpRepeatStopTime.ShowUpDown = True
        Me.dtpRepeatStopTime.Size = New System.Drawing.Size(91, 20)
        Me.dtpRepeatStopTime.TabIndex = 4
        Me.dtpRepeatStopTime.Value = New Date(2003, 1, 1, 0, 0, 0, 0)
        '
        'chkRepeatStopEnabled
        '
        Me.chkRepeatStopEnabled.AutoSize = True
        Me.chkRepeatStopEnabled.Enabled = False
        Me.chkRepeatStopEnabled.Location = New System.Drawing.Point(248, 33)
        Me.chkRepeatStopEnabled.Name = "chkRepeatStopEnabled"
        Me.chkRepeatStopEnabled.Size = New System.Drawing.Size(48, 17)
        Me.chkRepeatStopEnabled.TabIndex = 3
        Me.chkRepeatStopEnabled.Text = "until:"
        Me.chkRepeatStopEnabled.UseVisualStyleBackColor = True
        '
        'dtpRepeatIntervalTime
        '
        Me.dtpRepeatIntervalTime.CausesValidation = False
        Me.dtpRepeatIntervalTime.CustomFormat = "HH 'hr' mm 'min' ss 'sec'"
        Me.dtpRepeatIntervalTime.Enabled = False
        Me.dtpRepeatIntervalTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRepeatIntervalTime.Location = New System.Drawing.Point(115, 31)
        Me.dtpRepeatIntervalTime.Name = "dtpRepeatIntervalTime"
        Me.dtpRepeatIntervalTime.ShowUpDown = True
        Me.dtpRepeatIntervalTime.Size = New System.Drawing.Size(126, 20)
        Me.dtpRepeatIntervalTime.TabIndex = 2
        Me.dtpRepeatIntervalTime.Value = New Date(2003, 1, 1, 0, 0, 0, 0)
        '
        'chkRepeatEnabled
        '
        Me.chkRepeatEnabled.AutoSize = True
        Me.chkRepeatEnabled.Location = New System.Drawing.Point(16, 31)
        Me.chkRepeatEnabled.Name = "chkRepeatEnabled"
        Me.chkRepeatEnabled.Size = New System.Drawing.Size(93, 17)
        Me.chkRepeatEnabled.TabIndex = 1
        Me.chkRepeatEnabled.Text = "Repeat every:"
        Me.chkRepeatEnabled.UseVisualStyleBackColor = True
        '
        'dtpExpiryDate
        '
        Me.dtpExpiryDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpExpiryDate.Enabled = False
        Me.dtpExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExpiryDate.Location = New System.Drawing.Point(82, 57)
        Me.dtpExpiryDate.Name = "dtpExpiryDate"
        Me.dtpExpiryDate.Size = New System.Drawing.Size(92, 20)
        Me.dtpExpiryDate.TabIndex = 6
        Me.dtpExpiryDate.Value = New Date(2003, 1, 1, 0, 0, 0, 0)
        '
        'dtpExpiryTime
        '
        Me.dtpExpiryTime.CausesValidation = False
        Me.dtpExpiryTime.CustomFormat = "HH:mm:ss"
        Me.dtpExpiryTime.Enabled = False
        Me.dtpExpiryTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExpiryTime.Location = New System.Drawing.Point(180, 57)
        Me.dtpExpiryTime.Name = "dtpExpiryTime"
        Me.dtpExpiryTime.ShowUpDown = True
        Me.dtpExpiryTime.Size = New System.Drawing.Size(92, 20)
        Me.dtpExpiryTime.TabIndex = 7
        Me.dtpExpiryTime.Value = New Date(2003, 1, 1, 0, 0, 0, 0)
        '
        'chkExpiryEnabled
        '
        Me.chkExpiryEnabled.AutoSize = True
        Me.chkExpiryEnabled.Location = New System.Drawing.Point(16, 57)
        Me.chkExpiryEnabled.Name = "chkExpiryEnabled"
        Me.chkExpiryEnabled.Size = New System.Drawing.Size(58, 17)
        Me.chkExpiryEnabled.TabIndex = 5
        Me.chkExpiryEnabled.Text = "Expire:"
        Me.chkExpiryEnabled.UseVisualStyleBackColor = True
        '
        'cboActionData
        '
        Me.cboActionData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboActionData.FormattingEnabled = True
        Me.cboActionData.Location = New System.Drawing.Point(122, 130)
        Me.cboActionData.Name = "cboActionData"
        Me.cboActionData.Size = New System.Drawing.Size(296, 21)
        Me.cboActionData.TabIndex = 3
        '
        'lblActionData
        '
        Me.lblActionData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblActionData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActionData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblActionData.Location = New System.Drawing.Point(0, 131)
        Me.lblActionData.Name = "lblActionData"
        Me.lblActionData.Size = New System.Drawing.Size(108, 16)
        Me.lblActionData.TabIndex = 163
        Me.lblActionData.Text = "Macro Name:"
        Me.lblActionData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabPerform
        '
        Me.tabPerform.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabPerform.Controls.Add(Me.tabOneTime)
        Me.tabPerform.Controls.Add(Me.tabDaily)
        Me.tabPerform.Controls.Add(Me.tabWeekly)
        Me.tabPerform.Controls.Add(Me.tabMonthly)
        Me.tabPerform.Controls.Add(Me.tabHoliday)
        Me.tabPerform.HotTrack = True
        Me.tabPerform.Location = New System.Drawing.Point(488, 19)
        Me.tabPerform.Name = "tabPerform"
        Me.tabPerform.SelectedIndex = 0
        Me.tabPerform.Size = New System.Drawing.Size(471, 290)
        Me.tabPerform.TabIndex = 7
        '
        'tabOneTime
        '
        Me.tabOneTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabOneTime.Controls.Add(Me.Label2)
        Me.tabOneTime.Location = New System.Drawing.Point(4, 25)
        Me.tabOneTime.Name = "tabOneTime"
        Me.tabOneTime.Size = New System.Drawing.Size(463, 261)
        Me.tabOneTime.TabIndex = 3
        Me.tabOneTime.Text = "One Time"
        Me.tabOneTime.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 13)
        Me.Label2.TabIndex = 158
        Me.Label2.Text = "No additional settings required."
        '
        'tabDaily
        '
        Me.tabDaily.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabDaily.Controls.Add(Me.Label32)
        Me.tabDaily.Controls.Add(Me.txtD_EveryXDay)
        Me.tabDaily.Controls.Add(Me.Label5)
        Me.tabDaily.Location = New System.Drawing.Point(4, 25)
        Me.tabDaily.Name = "tabDaily"
        Me.tabDaily.Size = New System.Drawing.Size(463, 261)
        Me.tabDaily.TabIndex = 0
        Me.tabDaily.Text = "Daily"
        Me.tabDaily.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(137, 26)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(35, 13)
        Me.Label32.TabIndex = 41
        Me.Label32.Text = "day(s)"
        '
        'txtD_EveryXDay
        '
        Me.txtD_EveryXDay.Location = New System.Drawing.Point(83, 24)
        Me.txtD_EveryXDay.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.txtD_EveryXDay.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtD_EveryXDay.Name = "txtD_EveryXDay"
        Me.txtD_EveryXDay.Size = New System.Drawing.Size(48, 20)
        Me.txtD_EveryXDay.TabIndex = 3
        Me.txtD_EveryXDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtD_EveryXDay.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Recur every:"
        '
        'tabWeekly
        '
        Me.tabWeekly.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabWeekly.Controls.Add(Me.clbW_DayOfWeek)
        Me.tabWeekly.Controls.Add(Me.Label13)
        Me.tabWeekly.Controls.Add(Me.Label10)
        Me.tabWeekly.Controls.Add(Me.txtW_EveryXWeek)
        Me.tabWeekly.Location = New System.Drawing.Point(4, 25)
        Me.tabWeekly.Name = "tabWeekly"
        Me.tabWeekly.Size = New System.Drawing.Size(463, 261)
        Me.tabWeekly.TabIndex = 1
        Me.tabWeekly.Text = "Weekly"
        Me.tabWeekly.UseVisualStyleBackColor = True
        Me.tabWeekly.Visible = False
        '
        'clbW_DayOfWeek
        '
        Me.clbW_DayOfWeek.CheckOnClick = True
        Me.clbW_DayOfWeek.ColumnWidth = 110
        Me.clbW_DayOfWeek.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clbW_DayOfWeek.FormattingEnabled = True
        Me.clbW_DayOfWeek.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.clbW_DayOfWeek.Location = New System.Drawing.Point(199, 24)
        Me.clbW_DayOfWeek.MultiColumn = True
        Me.clbW_DayOfWeek.Name = "clbW_DayOfWeek"
        Me.clbW_DayOfWeek.Size = New System.Drawing.Size(238, 84)
        Me.clbW_DayOfWeek.TabIndex = 51
        Me.clbW_DayOfWeek.ThreeDCheckBoxes = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(137, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "weeks on:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "Recur every:"
        '
        'txtW_EveryXWeek
        '
        Me.txtW_EveryXWeek.Location = New System.Drawing.Point(83, 24)
        Me.txtW_EveryXWeek.Maximum = New Decimal(New Integer() {52, 0, 0, 0})
        Me.txtW_EveryXWeek.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtW_EveryXWeek.Name = "txtW_EveryXWeek"
        Me.txtW_EveryXWeek.Size = New System.Drawing.Size(48, 20)
        Me.txtW_EveryXWeek.TabIndex = 0
        Me.txtW_EveryXWeek.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtW_EveryXWeek.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tabMonthly
        '
        Me.tabMonthly.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabMonthly.Controls.Add(Me.clbM_MonthOfYear)
        Me.tabMonthly.Controls.Add(Me.clbM_CustomDayOfWeek)
        Me.tabMonthly.Controls.Add(Me.clbM_CustomDay)
        Me.tabMonthly.Controls.Add(Me.clbM_DayOfMonth)
        Me.tabMonthly.Controls.Add(Me.rdM_ByCustomDayOfWeek)
        Me.tabMonthly.Controls.Add(Me.rdM_ByDayOfMonth)
        Me.tabMonthly.Controls.Add(Me.Label16)
        Me.tabMonthly.Location = New System.Drawing.Point(4, 25)
        Me.tabMonthly.Name = "tabMonthly"
        Me.tabMonthly.Size = New System.Drawing.Size(463, 261)
        Me.tabMonthly.TabIndex = 2
        Me.tabMonthly.Text = "Monthly"
        Me.tabMonthly.UseVisualStyleBackColor = True
        Me.tabMonthly.Visible = False
        '
        'clbM_MonthOfYear
        '
        Me.clbM_MonthOfYear.CheckOnClick = True
        Me.clbM_MonthOfYear.ColumnWidth = 80
        Me.clbM_MonthOfYear.FormattingEnabled = True
        Me.clbM_MonthOfYear.Items.AddRange(New Object() {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"})
        Me.clbM_MonthOfYear.Location = New System.Drawing.Point(88, 201)
        Me.clbM_MonthOfYear.MultiColumn = True
        Me.clbM_MonthOfYear.Name = "clbM_MonthOfYear"
        Me.clbM_MonthOfYear.Size = New System.Drawing.Size(367, 49)
        Me.clbM_MonthOfYear.TabIndex = 51
        Me.clbM_MonthOfYear.ThreeDCheckBoxes = True
        '
        'clbM_CustomDayOfWeek
        '
        Me.clbM_CustomDayOfWeek.CheckOnClick = True
        Me.clbM_CustomDayOfWeek.ColumnWidth = 110
        Me.clbM_CustomDayOfWeek.Enabled = False
        Me.clbM_CustomDayOfWeek.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clbM_CustomDayOfWeek.FormattingEnabled = True
        Me.clbM_CustomDayOfWeek.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.clbM_CustomDayOfWeek.Location = New System.Drawing.Point(217, 107)
        Me.clbM_CustomDayOfWeek.MultiColumn = True
        Me.clbM_CustomDayOfWeek.Name = "clbM_CustomDayOfWeek"
        Me.clbM_CustomDayOfWeek.Size = New System.Drawing.Size(238, 84)
        Me.clbM_CustomDayOfWeek.TabIndex = 50
        Me.clbM_CustomDayOfWeek.ThreeDCheckBoxes = True
        '
        'clbM_CustomDay
        '
        Me.clbM_CustomDay.CheckOnClick = True
        Me.clbM_CustomDay.ColumnWidth = 60
        Me.clbM_CustomDay.Enabled = False
        Me.clbM_CustomDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clbM_CustomDay.FormattingEnabled = True
        Me.clbM_CustomDay.Items.AddRange(New Object() {"First", "Second", "Third", "Fourth", "Last"})
        Me.clbM_CustomDay.Location = New System.Drawing.Point(88, 107)
        Me.clbM_CustomDay.MultiColumn = True
        Me.clbM_CustomDay.Name = "clbM_CustomDay"
        Me.clbM_CustomDay.Size = New System.Drawing.Size(111, 84)
        Me.clbM_CustomDay.TabIndex = 49
        Me.clbM_CustomDay.ThreeDCheckBoxes = True
        '
        'clbM_DayOfMonth
        '
        Me.clbM_DayOfMonth.CheckOnClick = True
        Me.clbM_DayOfMonth.ColumnWidth = 60
        Me.clbM_DayOfMonth.FormattingEnabled = True
        Me.clbM_DayOfMonth.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "Last"})
        Me.clbM_DayOfMonth.Location = New System.Drawing.Point(88, 7)
        Me.clbM_DayOfMonth.MultiColumn = True
        Me.clbM_DayOfMonth.Name = "clbM_DayOfMonth"
        Me.clbM_DayOfMonth.Size = New System.Drawing.Size(367, 94)
        Me.clbM_DayOfMonth.TabIndex = 48
        Me.clbM_DayOfMonth.ThreeDCheckBoxes = True
        '
        'rdM_ByCustomDayOfWeek
        '
        Me.rdM_ByCustomDayOfWeek.Location = New System.Drawing.Point(13, 119)
        Me.rdM_ByCustomDayOfWeek.Name = "rdM_ByCustomDayOfWeek"
        Me.rdM_ByCustomDayOfWeek.Size = New System.Drawing.Size(48, 24)
        Me.rdM_ByCustomDayOfWeek.TabIndex = 2
        Me.rdM_ByCustomDayOfWeek.Text = "On:"
        '
        'rdM_ByDayOfMonth
        '
        Me.rdM_ByDayOfMonth.Checked = True
        Me.rdM_ByDayOfMonth.Location = New System.Drawing.Point(14, 20)
        Me.rdM_ByDayOfMonth.Name = "rdM_ByDayOfMonth"
        Me.rdM_ByDayOfMonth.Size = New System.Drawing.Size(61, 24)
        Me.rdM_ByDayOfMonth.TabIndex = 0
        Me.rdM_ByDayOfMonth.TabStop = True
        Me.rdM_ByDayOfMonth.Text = "Days:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 201)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 13)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Of the month(s)"
        '
        'tabHoliday
        '
        Me.tabHoliday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabHoliday.Controls.Add(Me.Label3)
        Me.tabHoliday.Controls.Add(Me.dtpH_StopTime)
        Me.tabHoliday.Location = New System.Drawing.Point(4, 25)
        Me.tabHoliday.Name = "tabHoliday"
        Me.tabHoliday.Size = New System.Drawing.Size(463, 261)
        Me.tabHoliday.TabIndex = 4
        Me.tabHoliday.Text = "Holiday"
        Me.tabHoliday.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 170
        Me.Label3.Text = "Stop:"
        '
        'dtpH_StopTime
        '
        Me.dtpH_StopTime.CustomFormat = "HH:mm:ss"
        Me.dtpH_StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpH_StopTime.Location = New System.Drawing.Point(76, 23)
        Me.dtpH_StopTime.Name = "dtpH_StopTime"
        Me.dtpH_StopTime.ShowUpDown = True
        Me.dtpH_StopTime.Size = New System.Drawing.Size(91, 20)
        Me.dtpH_StopTime.TabIndex = 169
        Me.dtpH_StopTime.Value = New Date(2003, 1, 1, 0, 0, 0, 0)
        '
        'dtpStartDate
        '
        Me.dtpStartDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.Location = New System.Drawing.Point(122, 157)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(92, 20)
        Me.dtpStartDate.TabIndex = 4
        Me.dtpStartDate.Value = New Date(2003, 1, 1, 0, 0, 0, 0)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(74, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 15)
        Me.Label6.TabIndex = 157
        Me.Label6.Text = "Start:"
        '
        'dtpStartTime
        '
        Me.dtpStartTime.CausesValidation = False
        Me.dtpStartTime.CustomFormat = "HH:mm:ss"
        Me.dtpStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartTime.Location = New System.Drawing.Point(221, 157)
        Me.dtpStartTime.Name = "dtpStartTime"
        Me.dtpStartTime.ShowUpDown = True
        Me.dtpStartTime.Size = New System.Drawing.Size(92, 20)
        Me.dtpStartTime.TabIndex = 5
        Me.dtpStartTime.Value = New Date(2003, 1, 1, 0, 0, 0, 0)
        '
        'frmSchedule
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(976, 363)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSchedule"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Schedule Configuration"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tabPerform.ResumeLayout(False)
        Me.tabOneTime.ResumeLayout(False)
        Me.tabOneTime.PerformLayout()
        Me.tabDaily.ResumeLayout(False)
        Me.tabDaily.PerformLayout()
        CType(Me.txtD_EveryXDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabWeekly.ResumeLayout(False)
        Me.tabWeekly.PerformLayout()
        CType(Me.txtW_EveryXWeek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMonthly.ResumeLayout(False)
        Me.tabMonthly.PerformLayout()
        Me.tabHoliday.ResumeLayout(False)
        Me.tabHoliday.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboScheduleType As System.Windows.Forms.ComboBox
    Friend WithEvents txtScheduleName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tabPerform As System.Windows.Forms.TabControl
    Friend WithEvents tabDaily As System.Windows.Forms.TabPage
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtD_EveryXDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tabWeekly As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtW_EveryXWeek As System.Windows.Forms.NumericUpDown
    Friend WithEvents tabMonthly As System.Windows.Forms.TabPage
    Friend WithEvents rdM_ByCustomDayOfWeek As System.Windows.Forms.RadioButton
    Friend WithEvents rdM_ByDayOfMonth As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dtpExpiryTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboActionData As System.Windows.Forms.ComboBox
    Friend WithEvents lblActionData As System.Windows.Forms.Label
    Friend WithEvents chkExpiryEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents chkScheduleEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkRepeatEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents dtpRepeatStopTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkRepeatStopEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents dtpRepeatIntervalTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents tabOneTime As System.Windows.Forms.TabPage
    Friend WithEvents tabHoliday As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents clbM_DayOfMonth As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbM_CustomDayOfWeek As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbM_CustomDay As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbM_MonthOfYear As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbW_DayOfWeek As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpH_StopTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents radActionTypeDirect As System.Windows.Forms.RadioButton
    Friend WithEvents radActionTypeMacro As System.Windows.Forms.RadioButton
End Class
