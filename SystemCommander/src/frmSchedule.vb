' Provides a modal dialog that creates or edits one schedule for a given network name and device
' ID, using a DataSet shared with the caller that holds "Schedule" and "Macro" tables. Before
' showing it, the caller sets m_Option, m_DSSchedules, m_NetworkName, m_CFLinkID and, for EDIT,
' m_OldScheduleName. Load applies defaults, binds the schedule-type list and, in EDIT mode, copies
' the stored row into the controls. The schedule-type combo and the tab strip keep each other's
' index in step. The action-type radios decide whether the action box takes a typed command or
' offers macros filtered from the Macro table. On OK the input is validated, a new detached row is
' built into m_ScheduleRow and DialogResult is set; this form does not add that row to the table.
Imports System.Globalization
Imports QuameDex.SchProcessor
Imports SystemCommander.SchProps

Public Class frmSchedule
    ''' <summary>
    ''' Must be "ADD" or "EDIT" before the form loads; any other value skips both the record display
    ''' and the duplicate-name check.
    ''' </summary>
    Public m_Option As String 'ADD or EDIT
    ''' <summary>
    ''' Must contain tables named "Schedule" and "Macro"; it is read for lookups and supplies the
    ''' schema for the result row.
    ''' </summary>
    Public m_DSSchedules As New DataSet
    Public m_NetworkName As String
    Public m_CFLinkID As String
    ''' <summary>
    ''' Used to find the row to display and to exclude it from the duplicate-name check, so an edit
    ''' may keep its own name.
    ''' </summary>
    Public m_OldScheduleName As String
    ''' <summary>
    ''' Output of btnOK_Click: a freshly created, detached row, even in EDIT mode, that the caller
    ''' reads after DialogResult OK.
    ''' </summary>
    Public m_ScheduleRow As DataRow

    ''' <summary>
    ''' Remembers the last typed direct command so it can be restored after the action box has been
    ''' switched to a macro list and back.
    ''' </summary>
    Dim m_oldData As String 'ActionData

#Region " FORM EVENTS "

    Private Sub frmSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Select Case m_Option
            Case "ADD"
                Me.Text = "Add Schedule"
                cboScheduleType.SelectedIndex = 0
                radActionTypeDirect.Checked = True
            Case "EDIT"
                Me.Text = "Edit Schedule"
        End Select

        ' These are defaults for every picker and checkbox; in EDIT mode msDisplayRecord runs
        ' afterwards and overwrites them, so it must come later.
        dtpStartDate.Value = Now()
        dtpStartTime.Value = Now()
        ' The repeat interval is kept as a time of day, so five minutes is today at 00:05:00, and
        ' only the time part is saved.
        dtpRepeatIntervalTime.Value = Today.AddMinutes(5)
        dtpRepeatStopTime.Value = CDate(Now.Date & " 23:59:59")
        chkExpiryEnabled.Checked = False
        dtpExpiryDate.Value = Now.AddHours(1)
        dtpExpiryTime.Value = Now.AddHours(1)
        chkScheduleEnabled.Checked = True

        ' Binding the list raises cboCombo_SelectedIndexChanged, which also moves the tab strip to
        ' the matching page.
        Call msLoadCombo("SCHEDULETYPE")

        ' Display runs after binding because it sets cboScheduleType.SelectedValue, which needs
        ' the bound codes.
        If m_Option = "EDIT" Then
            Call msDisplayRecord()
        End If

    End Sub
    ''' <summary>
    ''' The tab index is taken straight from the combo index, so the tab pages must follow the list
    ''' order Once Off, Daily, Weekly, Monthly, Holiday. ActionType_CheckedChanged also calls this
    ''' with Nothing arguments.
    ''' </summary>
    Private Sub cboCombo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboScheduleType.SelectedIndexChanged
        ' Changing the tab raises tabPerform_SelectedIndexChanged, which writes the same index
        ' back to the combo, so the loop stops there.
        tabPerform.SelectedIndex = cboScheduleType.SelectedIndex

        If cboScheduleType.Text <> "" Then
            If radActionTypeDirect.Checked = True Then
                lblActionData.Text = "Send Command:"
                ' Simple style allows free typing; restoring m_oldData brings back the command
                ' that was replaced while the macro list was shown.
                cboActionData.DropDownStyle = ComboBoxStyle.Simple
                cboActionData.Text = m_oldData
            Else
                lblActionData.Text = "Macro Name:"
                ' DropDownList limits the choice to the macro names that msLoadCombo is about to
                ' reload.
                cboActionData.DropDownStyle = ComboBoxStyle.DropDownList
                ' Holiday schedules list holiday macros. All other types list every macro
                ' that is not a holiday macro.
                If cboScheduleType.Text = "Holiday" Then
                    Call msLoadCombo("MACRO", SCHEDULER_TYPE.HOLIDAY)
                Else
                    Call msLoadCombo("MACRO", SCHEDULER_TYPE.MACRO)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switching radios raises this for both buttons, so the refresh runs twice with the same
    ''' outcome.
    ''' </summary>
    Private Sub ActionType_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radActionTypeMacro.CheckedChanged, radActionTypeDirect.CheckedChanged
        cboCombo_SelectedIndexChanged(Nothing, Nothing)
    End Sub
#End Region
#Region " CONTROL EVENTS "

    ''' <summary>
    ''' v_MacroType defaults to Nothing, which for an enum means its zero value; only the "MACRO"
    ''' branch reads it.
    ''' </summary>
    Private Sub msLoadCombo(ByVal v_Option As String, Optional ByVal v_MacroType As SCHEDULER_TYPE = Nothing)
        Select Case v_Option
            Case "SCHEDULETYPE"
                Dim l_DT As New DataTable
                l_DT.Columns.Add("Code", Type.GetType("System.String"))
                l_DT.Columns.Add("Desc", Type.GetType("System.String"))

                ' The one-letter codes are the ValueMember; msDisplayRecord and btnOK_Click
                ' convert between these codes and the stored type through mfGetName.
                l_DT.Rows.Add(New Object() {"O", "Once Off"})
                l_DT.Rows.Add(New Object() {"D", "Daily"})
                l_DT.Rows.Add(New Object() {"W", "Weekly"})
                l_DT.Rows.Add(New Object() {"M", "Monthly"})
                l_DT.Rows.Add(New Object() {"H", "Holiday"})
                cboScheduleType.DataSource = l_DT
                cboScheduleType.ValueMember = "Code"
                cboScheduleType.DisplayMember = "Desc"

            Case "MACRO"
                Dim l_Where As String
                Dim l_MacroRows() As DataRow
                Dim l_Row As DataRow

                ' After clearing, a filter with no matches leaves nothing to select, so the action
                ' text stays blank and OK's blank check blocks the save.
                cboActionData.Items.Clear()

                ' Holiday schedules match MacroType equal to HOLIDAY and every other type matches
                ' the rest. Single quotes are doubled to keep the filter literal valid, so O'Neil
                ' becomes 'O''Neil'.
                If v_MacroType = SCHEDULER_TYPE.HOLIDAY Then
                    l_Where = "NetworkName = '" & Replace(m_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(m_CFLinkID, "'", "''") & "' AND MacroType = '" & SCHEDULER_TYPE.HOLIDAY & "'"
                Else
                    l_Where = "NetworkName = '" & Replace(m_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(m_CFLinkID, "'", "''") & "' AND MacroType <> '" & SCHEDULER_TYPE.HOLIDAY & "'"
                End If


                l_MacroRows = m_DSSchedules.Tables("Macro").Select(l_Where)

                If l_MacroRows.Length > 0 Then
                    For Each l_Row In l_MacroRows
                        cboActionData.Items.Add(l_Row("MacroName"))
                    Next l_Row
                    ' Preselects the first macro so the action is not blank when matches exist; in
                    ' EDIT mode msDisplayRecord then sets Text to the stored name.
                    cboActionData.SelectedIndex = 0
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Any failure, including no matching row (Result(0) on an empty array) or a short flag string,
    ''' is caught and shown as the exception text, and the remaining controls keep their Load
    ''' defaults.
    ''' </summary>
    Private Sub msDisplayRecord()
        Try
            Dim Result() As DataRow
            Result = m_DSSchedules.Tables("Schedule").Select(SchProps.SchProps.NAME & " = '" & Replace(m_OldScheduleName, "'", "''") & "'")

            Dim l_row As DataRow = Result(0)

            txtScheduleName.Text = l_row(SchProps.SchProps.NAME)
            cboScheduleType.SelectedValue = mfGetName("SCHEDULETYPECHAR", l_row(SCH_TYPE))
            ' Setting a radio raises ActionType_CheckedChanged, which reloads the macro list for
            ' the type already chosen on the line above, so the action text set next can match a
            ' list entry.
            If l_row(SchProps.SchProps.ACTION_TYPE) = ACTION_TYPE.DIRECT_CMD Then
                radActionTypeDirect.Checked = True
            Else
                radActionTypeMacro.Checked = True
            End If
            cboActionData.Text = l_row(ACTION_DATA)

            If radActionTypeDirect.Checked = True Then
                m_oldData = cboActionData.Text
            End If

            ' Stored dates are dd/MM/yyyy text; characters 0-1, 3-4 and 6-9 are reassembled and
            ' parsed with the invariant culture, so the parse does not depend on the user's
            ' regional settings.
            dtpStartDate.Value = Date.ParseExact(l_row(START_DATE).ToString.Substring(0, 2) & "/" & l_row(START_DATE).ToString.Substring(3, 2) & "/" & l_row(START_DATE).ToString.Substring(6, 4), "dd/MM/yyyy", CultureInfo.InvariantCulture)
            dtpStartTime.Text = l_row(START_TIME)

            chkScheduleEnabled.Checked = l_row(SchProps.SchProps.ENABLED)
            chkRepeatEnabled.Checked = l_row(RECUR_ENABLED)
            ' The interval and the limit are stored as time-of-day text, and prefixing today's
            ' date lets CDate produce a value the picker accepts.
            dtpRepeatIntervalTime.Value = CDate(Now.Date & " " & l_row(RECUR_INTERVAL))
            chkRepeatStopEnabled.Checked = l_row(RECUR_LIMIT_ENABLED)
            dtpRepeatStopTime.Value = CDate(Now.Date & " " & l_row(RECUR_LIMIT))
            chkExpiryEnabled.Checked = l_row(END_ENABLED)
            ' "00/00/0000" marks a missing expiry date; in that case the Load defaults of one hour
            ' from now remain.
            If l_row(END_DATE) <> "00/00/0000" Then
                dtpExpiryDate.Value = Date.ParseExact(l_row(END_DATE).ToString.Substring(0, 2) & "/" & l_row(END_DATE).ToString.Substring(3, 2) & "/" & l_row(END_DATE).ToString.Substring(6, 4), "dd/MM/yyyy", CultureInfo.InvariantCulture)
                dtpExpiryTime.Text = l_row(END_TIME)
            End If

            txtD_EveryXDay.Text = l_row(DAILY_INTERVAL)

            txtW_EveryXWeek.Text = l_row(WEEKLY_INTERVAL)
            ' Flag strings hold one "0" or "1" per list item, converted to Boolean per character;
            ' a string shorter than the item count makes Substring throw.
            For i = 0 To clbW_DayOfWeek.Items.Count - 1
                clbW_DayOfWeek.SetItemChecked(i, l_row(WEEKLY_DAYS).ToString.Substring(i, 1))
            Next

            ' The day flag string converts to Boolean as a number, so "0010" becomes 10 and
            ' selects by-day-of-month; all zeros selects the custom day-of-week mode.
            If l_row(MONTHLY_BY_DAY_DAYS) Then
                rdM_ByDayOfMonth.Checked = True
                rdM_ByCustomDayOfWeek.Checked = False
            Else
                rdM_ByDayOfMonth.Checked = False
                rdM_ByCustomDayOfWeek.Checked = True
            End If
            For i = 0 To clbM_DayOfMonth.Items.Count - 1
                clbM_DayOfMonth.SetItemChecked(i, l_row(MONTHLY_BY_DAY_DAYS).ToString.Substring(i, 1))
            Next
            For i = 0 To clbM_CustomDay.Items.Count - 1
                clbM_CustomDay.SetItemChecked(i, l_row(MONTHLY_BY_DAY_OF_WEEK_NTH).ToString.Substring(i, 1))
            Next
            For i = 0 To clbM_CustomDayOfWeek.Items.Count - 1
                clbM_CustomDayOfWeek.SetItemChecked(i, l_row(MONTHLY_BY_DAY_OF_WEEK_DAYS).ToString.Substring(i, 1))
            Next
            ' The month list serves both modes, so it is read from the month column of the mode
            ' chosen above; OK writes zeros to the other column.
            For i = 0 To clbM_MonthOfYear.Items.Count - 1
                clbM_MonthOfYear.SetItemChecked(i, l_row(If(rdM_ByDayOfMonth.Checked, MONTHLY_BY_DAY_MONTHS, MONTHLY_BY_DAY_OF_WEEK_MONTHS)).ToString.Substring(i, 1))
            Next

            dtpH_StopTime.Text = l_row(HOLIDAY_End)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Any failed check returns with the dialog still open and m_ScheduleRow unchanged; only a full
    ''' pass builds the row and sets the result.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtScheduleName.Text = "" Then
            MessageBox.Show("'Schedule Name' cannot be blank !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtScheduleName.Focus()
            Exit Sub
        End If

        If cboScheduleType.Text = "" Then
            MessageBox.Show("'Schedule Type' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboScheduleType.Focus()
            Exit Sub
        End If

        If cboActionData.Text = "" Then
            MessageBox.Show(lblActionData.Text & " must be entered/selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboActionData.Focus()
            Exit Sub
        End If

        Dim Result() As DataRow
        Dim l_Where As String

        Select Case m_Option
            Case "ADD"
                ' ADD rejects any row for this network and device that already has the same name.
                l_Where = "NetworkName = '" & Replace(m_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(m_CFLinkID, "'", "''") & "' AND ScheduleName = '" & Replace(txtScheduleName.Text, "'", "''") & "'"
                Result = m_DSSchedules.Tables("Schedule").Select(l_Where)
                If Result.Length > 0 Then
                    MessageBox.Show("'Schedule Name' already exists !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtScheduleName.Focus()
                    Exit Sub
                End If
            Case "EDIT"
                ' EDIT also excludes the old name, so saving under the unchanged name passes but
                ' renaming to another existing name fails.
                l_Where = "NetworkName = '" & Replace(m_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(m_CFLinkID, "'", "''") & "' AND ScheduleName = '" & Replace(txtScheduleName.Text, "'", "''") & "' AND ScheduleName <> '" & Replace(m_OldScheduleName, "'", "''") & "'"
                Result = m_DSSchedules.Tables("Schedule").Select(l_Where)
                If Result.Length > 0 Then
                    MessageBox.Show("'Schedule Name' already exists !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtScheduleName.Focus()
                    Exit Sub
                End If
        End Select


        ' NewRow returns a detached row with the Schedule table's columns; the original row being
        ' edited is not touched here.
        m_ScheduleRow = m_DSSchedules.Tables("Schedule").NewRow
        m_ScheduleRow(NETWORK_NAME) = m_NetworkName
        m_ScheduleRow(CFLink_ID) = m_CFLinkID
        m_ScheduleRow(SchProps.SchProps.NAME) = txtScheduleName.Text
        m_ScheduleRow(SCH_TYPE) = mfGetName("SCHEDULETYPEINT", cboScheduleType.SelectedValue)
        If radActionTypeDirect.Checked Then
            m_ScheduleRow(SchProps.SchProps.ACTION_TYPE) = ACTION_TYPE.DIRECT_CMD
        Else
            m_ScheduleRow(SchProps.SchProps.ACTION_TYPE) = ACTION_TYPE.MACRO
        End If
        m_ScheduleRow(ACTION_DATA) = cboActionData.Text
        ' The date is written zero-padded as dd/MM/yyyy so msDisplayRecord can read fixed
        ' positions; for example, day 5 of month 3 gives "05/03/" followed by the year.
        m_ScheduleRow(START_DATE) = dtpStartDate.Value.Day.ToString.PadLeft(2, "0") & "/" & dtpStartDate.Value.Month.ToString.PadLeft(2, "0") & "/" & dtpStartDate.Value.Year
        ' Times are written as 24-hour HH:mm:ss with each part padded, so 9:05 becomes "09:05:00".
        m_ScheduleRow(START_TIME) = dtpStartTime.Value.Hour.ToString.PadLeft(2, "0") & ":" & dtpStartTime.Value.Minute.ToString.PadLeft(2, "0") & ":" & dtpStartTime.Value.Second.ToString.PadLeft(2, "0")
        ' Checkbox states are stored as 1 or 0.
        m_ScheduleRow(SchProps.SchProps.ENABLED) = Convert.ToInt32(chkScheduleEnabled.Checked)
        m_ScheduleRow(RECUR_ENABLED) = Convert.ToInt32(chkRepeatEnabled.Checked)
        m_ScheduleRow(RECUR_INTERVAL) = dtpRepeatIntervalTime.Value.Hour.ToString.PadLeft(2, "0") & ":" & dtpRepeatIntervalTime.Value.Minute.ToString.PadLeft(2, "0") & ":" & dtpRepeatIntervalTime.Value.Second.ToString.PadLeft(2, "0")
        m_ScheduleRow(RECUR_LIMIT_ENABLED) = Convert.ToInt32(chkRepeatStopEnabled.Checked)
        m_ScheduleRow(RECUR_LIMIT) = dtpRepeatStopTime.Value.Hour.ToString.PadLeft(2, "0") & ":" & dtpRepeatStopTime.Value.Minute.ToString.PadLeft(2, "0") & ":" & dtpRepeatStopTime.Value.Second.ToString.PadLeft(2, "0")
        m_ScheduleRow(END_ENABLED) = Convert.ToInt32(chkExpiryEnabled.Checked)
        ' The expiry date and time are written even when expiry is off; only END_ENABLED records
        ' whether they apply.
        m_ScheduleRow(END_DATE) = dtpExpiryDate.Value.Day.ToString.PadLeft(2, "0") & "/" & dtpExpiryDate.Value.Month.ToString.PadLeft(2, "0") & "/" & dtpExpiryDate.Value.Year
        m_ScheduleRow(END_TIME) = dtpExpiryTime.Value.Hour.ToString.PadLeft(2, "0") & ":" & dtpExpiryTime.Value.Minute.ToString.PadLeft(2, "0") & ":" & dtpExpiryTime.Value.Second.ToString.PadLeft(2, "0")

        '-----------------------------------------------------------------------------
        m_ScheduleRow(DAILY_INTERVAL) = txtD_EveryXDay.Text

        Dim l_settings = ""

        m_ScheduleRow(WEEKLY_INTERVAL) = txtW_EveryXWeek.Text
        ' Each item adds "1" or "0" in list order; for example, with seven items and only the
        ' first and third checked, the string is "1010000".
        For i = 0 To clbW_DayOfWeek.Items.Count - 1
            l_settings &= Convert.ToInt32(clbW_DayOfWeek.GetItemChecked(i))
        Next
        m_ScheduleRow(WEEKLY_DAYS) = l_settings

        ' Only the active monthly mode keeps its checked flags, and the other mode's columns are
        ' filled with zeros of the same length. msDisplayRecord relies on this when it picks the
        ' mode again.
        If rdM_ByDayOfMonth.Checked = True Then
            l_settings = ""
            For i = 0 To clbM_DayOfMonth.Items.Count - 1
                l_settings &= Convert.ToInt32(clbM_DayOfMonth.GetItemChecked(i))
            Next
            m_ScheduleRow(MONTHLY_BY_DAY_DAYS) = l_settings

            l_settings = ""
            For i = 0 To clbM_MonthOfYear.Items.Count - 1
                l_settings &= Convert.ToInt32(clbM_MonthOfYear.GetItemChecked(i))
            Next
            m_ScheduleRow(MONTHLY_BY_DAY_MONTHS) = l_settings

            l_settings = ""
            For i = 0 To clbM_CustomDay.Items.Count - 1
                l_settings &= 0
            Next
            m_ScheduleRow(MONTHLY_BY_DAY_OF_WEEK_NTH) = l_settings

            l_settings = ""
            For i = 0 To clbM_CustomDayOfWeek.Items.Count - 1
                l_settings &= 0
            Next
            m_ScheduleRow(MONTHLY_BY_DAY_OF_WEEK_DAYS) = l_settings

            l_settings = ""
            For i = 0 To clbM_MonthOfYear.Items.Count - 1
                l_settings &= 0
            Next
            m_ScheduleRow(MONTHLY_BY_DAY_OF_WEEK_MONTHS) = l_settings
        Else
            l_settings = ""
            For i = 0 To clbM_CustomDay.Items.Count - 1
                l_settings &= Convert.ToInt32(clbM_CustomDay.GetItemChecked(i))
            Next
            m_ScheduleRow(MONTHLY_BY_DAY_OF_WEEK_NTH) = l_settings

            l_settings = ""
            For i = 0 To clbM_CustomDayOfWeek.Items.Count - 1
                l_settings &= Convert.ToInt32(clbM_CustomDayOfWeek.GetItemChecked(i))
            Next
            m_ScheduleRow(MONTHLY_BY_DAY_OF_WEEK_DAYS) = l_settings

            l_settings = ""
            For i = 0 To clbM_MonthOfYear.Items.Count - 1
                l_settings &= Convert.ToInt32(clbM_MonthOfYear.GetItemChecked(i))
            Next
            m_ScheduleRow(MONTHLY_BY_DAY_OF_WEEK_MONTHS) = l_settings

            l_settings = ""
            For i = 0 To clbM_DayOfMonth.Items.Count - 1
                l_settings &= 0
            Next
            m_ScheduleRow(MONTHLY_BY_DAY_DAYS) = l_settings

            l_settings = ""
            For i = 0 To clbM_MonthOfYear.Items.Count - 1
                l_settings &= 0
            Next
            m_ScheduleRow(MONTHLY_BY_DAY_MONTHS) = l_settings

        End If

        ' The holiday stop time is saved as HH:mm:ss whatever the schedule type.
        m_ScheduleRow(HOLIDAY_End) = dtpH_StopTime.Value.Hour.ToString.PadLeft(2, "0") & ":" & dtpH_StopTime.Value.Minute.ToString.PadLeft(2, "0") & ":" & dtpH_StopTime.Value.Second.ToString.PadLeft(2, "0")

        ' Setting DialogResult on a modal form closes it and returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Holiday schedules cannot repeat, so the repeat box is both disabled and cleared; other types
    ''' only re-enable it and keep its state.
    ''' </summary>
    Private Sub tabPerform_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tabPerform.SelectedIndexChanged
        cboScheduleType.SelectedIndex = tabPerform.SelectedIndex
        If cboScheduleType.Text = "Holiday" Then
            chkRepeatEnabled.Enabled = False
            ' Clearing the box raises chkRepeat_CheckedChanged, which also disables the interval
            ' picker and the stop-time checkbox.
            chkRepeatEnabled.Checked = False
        Else
            chkRepeatEnabled.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Both CheckedChanged and CheckStateChanged are handled, so this runs twice per click and
    ''' gives the same result each time.
    ''' </summary>
    Private Sub chkRepeat_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRepeatEnabled.CheckedChanged, chkRepeatEnabled.CheckStateChanged
        dtpRepeatIntervalTime.Enabled = chkRepeatEnabled.Checked
        chkRepeatStopEnabled.Enabled = chkRepeatEnabled.Checked
    End Sub
    Private Sub chkRepeatStop_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRepeatStopEnabled.CheckedChanged, chkRepeatStopEnabled.CheckStateChanged
        dtpRepeatStopTime.Enabled = chkRepeatStopEnabled.Checked
    End Sub
    Private Sub chkExpiry_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkExpiryEnabled.CheckedChanged, chkExpiryEnabled.CheckStateChanged
        dtpExpiryDate.Enabled = chkExpiryEnabled.Checked
        dtpExpiryTime.Enabled = chkExpiryEnabled.Checked
    End Sub
    ''' <summary>
    ''' Only the day lists are toggled; the month list stays enabled because both monthly modes use
    ''' it.
    ''' </summary>
    Private Sub rdM_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdM_ByDayOfMonth.CheckedChanged, rdM_ByCustomDayOfWeek.CheckedChanged
        clbM_DayOfMonth.Enabled = rdM_ByDayOfMonth.Checked
        clbM_CustomDay.Enabled = (rdM_ByDayOfMonth.Checked = False)
        clbM_CustomDayOfWeek.Enabled = (rdM_ByDayOfMonth.Checked = False)
    End Sub
    ''' <summary>
    ''' Only direct mode records the text, so a macro name picked in macro mode does not replace the
    ''' remembered command.
    ''' </summary>
    Private Sub cboActionData_TextChanged(sender As System.Object, e As System.EventArgs) Handles cboActionData.TextChanged
        If radActionTypeDirect.Checked = True Then
            m_oldData = cboActionData.Text
        End If
    End Sub
    ''' <summary>
    ''' F1 opens the scheduling help page in the default browser through Process.Start.
    ''' </summary>
    Private Sub frmSchedule_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        System.Diagnostics.Process.Start("http://www.vendor.example/wiki2/software/system-commander/scheduling")
    End Sub

#End Region

End Class
