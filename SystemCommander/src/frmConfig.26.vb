' Saves, reloads and clears the schedule data of the device selected in the tree. Saving first
' checks that every macro stored for the device has at least one action and that the device has at
' least one schedule row. It then builds a SchedulerCollection from the Macro, Action and Schedule
' tables of m_DSSchedules and turns it into string records through CFSCHBuilder. Finally it hands
' those records in m_SCHRecord to SaveSCH on a background thread. Refreshing resets the grid, both
' macro trees and the query flags, then starts QuerySCH on a background thread. Clearing deletes
' the device's stored rows and sends the CCFXSCD command to the device.
Imports System.Threading
Imports QuameDex.SchProcessor
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Schedules"

    ''' <summary>
    ''' Stops at the first validation failure, before the collection or any background work starts,
    ''' so an invalid entry leaves m_Schedules and m_SCHRecord as they were.
    ''' </summary>
    Private Sub btnSCHSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSCHSave.Click

        Dim macroTree As New TreeView
        ' Doubling single quotes keeps the network name inside the DataTable.Select string
        ' literal, so a name such as Joe's becomes Joe''s in the filter.
        Dim deviceFilter As String = "NetworkName = '" & Replace(CurrentNetwork.Name, "'", "''") & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'"
        ' This first pass only validates. It picks the holiday or schedule macro tree so that
        ' focus lands where the user can add the missing actions.
        If (m_DSSchedules.Tables("Macro").Select(deviceFilter)).Length > 0 Then
            Dim SchMacros As DataTable = m_DSSchedules.Tables("Macro").Select(deviceFilter).CopyToDataTable
            For Each lDr As DataRow In SchMacros.Rows
                Select Case lDr("MacroType")
                    Case SCHEDULER_TYPE.HOLIDAY
                        macroTree = treeHolMacro
                    Case Else
                        macroTree = treeSchMacro
                End Select
                Dim macroTypeFilter As String = " AND MacroType = '" & lDr("MacroType") & "'"
                ' Actions are matched on device, macro type and macro name, and are sorted by
                ' ActionSeq so they come out in their stored order.
                Dim schMacroActions() As DataRow = m_DSSchedules.Tables("Action").Select(deviceFilter & macroTypeFilter & "AND MacroName = '" & Replace(lDr("MacroName").ToString, "'", "''") & "'", "ActionSeq ASC")
                If schMacroActions.Length = 0 Then
                    MessageBox.Show("Macro '" & lDr("MacroName") & "' must contain Actions !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    macroTree.Focus()
                    Exit Sub
                End If
            Next
        End If

        ' A device with macros but no schedule rows is rejected, so at least one scheduler is
        ' always sent.
        Dim drs() As DataRow = m_DSSchedules.Tables("Schedule").Select(deviceFilter)
        If drs.Length = 0 Then
            MessageBox.Show("Schedule entry is empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgvSCH.Focus()
            Exit Sub
        End If

        ' A fresh collection keeps schedules from an earlier save or refresh from being sent
        ' again.
        m_Schedules = New SchedulerCollection

        If (m_DSSchedules.Tables("Macro").Select(deviceFilter)).Length > 0 Then
            Dim SchMacros As DataTable = m_DSSchedules.Tables("Macro").Select(deviceFilter).CopyToDataTable
            Dim view As New DataView(SchMacros)
            ' The distinct MacroType and MacroName pairs mean duplicate macro rows produce one
            ' macro, not repeated copies.
            Dim distinctValues As DataTable = view.ToTable(True, "MacroType", "MacroName")

            For Each lDr As DataRow In distinctValues.Rows
                Select Case lDr("MacroType")
                    Case SCHEDULER_TYPE.HOLIDAY
                        'MACRO-SCHEDULER-HOLIDAY MACROS 

                        Dim SchHolMacro As New SchHolidayMacro(lDr("MacroName"))
                        Dim macroTypeFilter As String = " AND MacroType = '" & lDr("MacroType") & "'"
                        Dim schMacroActions() As DataRow = m_DSSchedules.Tables("Action").Select(deviceFilter & macroTypeFilter & "AND MacroName = '" & Replace(lDr("MacroName").ToString, "'", "''") & "'", "ActionSeq ASC")
                        ' Actions are appended in ActionSeq order, so their position in the list
                        ' follows the sequence column.
                        For i = 0 To schMacroActions.Length - 1
                            SchHolMacro.actions.Add(New SchHolidayAction(schMacroActions(i)("Command"), schMacroActions(i)("DelayRepeats")))
                        Next
                        m_Schedules.holiday_macros.Add(SchHolMacro)
                    Case Else
                        'MACRO-SCHEDULER MACROS ONLY

                        Dim SchMacro As New SchMacro(lDr("MacroName"))
                        Dim macroTypeFilter As String = " AND MacroType = '" & lDr("MacroType") & "'"
                        Dim schMacroActions() As DataRow = m_DSSchedules.Tables("Action").Select(deviceFilter & macroTypeFilter & "AND MacroName = '" & Replace(lDr("MacroName").ToString, "'", "''") & "'", "ActionSeq ASC")

                        For i = 0 To schMacroActions.Length - 1

                            SchMacro.actions.Add(New SchMacroAction(schMacroActions(i)("Command"), schMacroActions(i)("DelayRepeats")))
                        Next
                        m_Schedules.macros.Add(SchMacro)
                End Select
            Next
        End If

        ' Each schedule row becomes one Scheduler. The common settings apply to every type, and
        ' type-specific settings are added after them.
        Dim drscheds() As DataRow = m_DSSchedules.Tables("Schedule").Select(deviceFilter)
        For i = 0 To drscheds.Length - 1
            Dim sched As Scheduler
            ' Any action type other than MACRO is sent as DIRECT_CMD.
            If drscheds(i)(SchProps.SchProps.ACTION_TYPE) = ACTION_TYPE.MACRO Then
                sched = New Scheduler(drscheds(i)(SchProps.SchProps.NAME), ACTION_TYPE.MACRO, drscheds(i)(SchProps.SchProps.ACTION_DATA))
            Else
                sched = New Scheduler(drscheds(i)(SchProps.SchProps.NAME), ACTION_TYPE.DIRECT_CMD, drscheds(i)(SchProps.SchProps.ACTION_DATA))
            End If

            ' The placeholder end date is replaced with today's date, padded as dd/MM/yyyy, so day
            ' 5 of month 3 gives "05/03/" followed by the year. The new value is written back into
            ' the dataset row itself.
            If drscheds(i)(SchProps.SchProps.END_DATE) = "00/00/0000" Then
                drscheds(i)(SchProps.SchProps.END_DATE) = Today.Day.ToString.PadLeft(2, "0") & "/" & Today.Month.ToString.PadLeft(2, "0") & "/" & Today.Year
            End If

            Select Case drscheds(i)(SchProps.SchProps.SCH_TYPE)
                Case SCHEDULER_TYPE.ONCE
                    sched.SetCommonSettings(SCHEDULER_TYPE.ONCE, drscheds(i)(SchProps.SchProps.ENABLED), drscheds(i)(SchProps.SchProps.START_DATE), drscheds(i)(SchProps.SchProps.START_TIME), drscheds(i)(SchProps.SchProps.RECUR_ENABLED), drscheds(i)(SchProps.SchProps.RECUR_INTERVAL), drscheds(i)(SchProps.SchProps.RECUR_LIMIT_ENABLED), drscheds(i)(SchProps.SchProps.RECUR_LIMIT), drscheds(i)(SchProps.SchProps.END_ENABLED), drscheds(i)(SchProps.SchProps.END_DATE), drscheds(i)(SchProps.SchProps.END_TIME))
                Case SCHEDULER_TYPE.DAILY
                    sched.SetCommonSettings(SCHEDULER_TYPE.DAILY, drscheds(i)(SchProps.SchProps.ENABLED), drscheds(i)(SchProps.SchProps.START_DATE), drscheds(i)(SchProps.SchProps.START_TIME), drscheds(i)(SchProps.SchProps.RECUR_ENABLED), drscheds(i)(SchProps.SchProps.RECUR_INTERVAL), drscheds(i)(SchProps.SchProps.RECUR_LIMIT_ENABLED), drscheds(i)(SchProps.SchProps.RECUR_LIMIT), drscheds(i)(SchProps.SchProps.END_ENABLED), drscheds(i)(SchProps.SchProps.END_DATE), drscheds(i)(SchProps.SchProps.END_TIME))
                    sched.SetDailySettings(drscheds(i)(SchProps.SchProps.DAILY_INTERVAL))
                Case SCHEDULER_TYPE.WEEKLY
                    sched.SetCommonSettings(SCHEDULER_TYPE.WEEKLY, drscheds(i)(SchProps.SchProps.ENABLED), drscheds(i)(SchProps.SchProps.START_DATE), drscheds(i)(SchProps.SchProps.START_TIME), drscheds(i)(SchProps.SchProps.RECUR_ENABLED), drscheds(i)(SchProps.SchProps.RECUR_INTERVAL), drscheds(i)(SchProps.SchProps.RECUR_LIMIT_ENABLED), drscheds(i)(SchProps.SchProps.RECUR_LIMIT), drscheds(i)(SchProps.SchProps.END_ENABLED), drscheds(i)(SchProps.SchProps.END_DATE), drscheds(i)(SchProps.SchProps.END_TIME))
                    sched.SetWeeklySettings(drscheds(i)(SchProps.SchProps.WEEKLY_INTERVAL), drscheds(i)(SchProps.SchProps.WEEKLY_DAYS))
                ' Both monthly kinds start as MONTHLY_BY_DAY. A nonzero by-day value keeps that
                ' type. Otherwise the type switches to by-day-of-week only when both its days and
                ' nth values are nonzero. If neither test passes, no monthly settings are applied.
                Case SCHEDULER_TYPE.MONTHLY_BY_DAY, SCHEDULER_TYPE.MONTHLY_BY_DAY_OF_WEEK
                    sched.SetCommonSettings(SCHEDULER_TYPE.MONTHLY_BY_DAY, drscheds(i)(SchProps.SchProps.ENABLED), drscheds(i)(SchProps.SchProps.START_DATE), drscheds(i)(SchProps.SchProps.START_TIME), drscheds(i)(SchProps.SchProps.RECUR_ENABLED), drscheds(i)(SchProps.SchProps.RECUR_INTERVAL), drscheds(i)(SchProps.SchProps.RECUR_LIMIT_ENABLED), drscheds(i)(SchProps.SchProps.RECUR_LIMIT), drscheds(i)(SchProps.SchProps.END_ENABLED), drscheds(i)(SchProps.SchProps.END_DATE), drscheds(i)(SchProps.SchProps.END_TIME))
                    If CBool(drscheds(i)(SchProps.SchProps.MONTHLY_BY_DAY_DAYS)) Then
                        sched.COMMON_SCH_Type = SCHEDULER_TYPE.MONTHLY_BY_DAY
                        sched.SetMonthlySettings_ByDay(drscheds(i)(SchProps.SchProps.MONTHLY_BY_DAY_DAYS), drscheds(i)(SchProps.SchProps.MONTHLY_BY_DAY_MONTHS))
                    ElseIf CBool(drscheds(i)(SchProps.SchProps.MONTHLY_BY_DAY_OF_WEEK_DAYS)) And CBool(drscheds(i)(SchProps.SchProps.MONTHLY_BY_DAY_OF_WEEK_NTH)) Then
                        sched.COMMON_SCH_Type = SCHEDULER_TYPE.MONTHLY_BY_DAY_OF_WEEK
                        sched.SetMonthlySettings_ByDayOfWeek(drscheds(i)(SchProps.SchProps.MONTHLY_BY_DAY_OF_WEEK_DAYS), drscheds(i)(SchProps.SchProps.MONTHLY_BY_DAY_OF_WEEK_MONTHS), drscheds(i)(SchProps.SchProps.MONTHLY_BY_DAY_OF_WEEK_NTH))
                    End If
                Case SCHEDULER_TYPE.HOLIDAY
                    sched.SetCommonSettings(SCHEDULER_TYPE.HOLIDAY, drscheds(i)(SchProps.SchProps.ENABLED), drscheds(i)(SchProps.SchProps.START_DATE), drscheds(i)(SchProps.SchProps.START_TIME), drscheds(i)(SchProps.SchProps.RECUR_ENABLED), drscheds(i)(SchProps.SchProps.RECUR_INTERVAL), drscheds(i)(SchProps.SchProps.RECUR_LIMIT_ENABLED), drscheds(i)(SchProps.SchProps.RECUR_LIMIT), drscheds(i)(SchProps.SchProps.END_ENABLED), drscheds(i)(SchProps.SchProps.END_DATE), drscheds(i)(SchProps.SchProps.END_TIME))
                    sched.SetHolidaySettings(drscheds(i)(SchProps.SchProps.HOLIDAY_End))
            End Select

            m_Schedules.schedulers.Add(sched)
        Next

        ' Clearing the array first means a failed conversion leaves Nothing behind, and the check
        ' below reports it.
        m_SCHArray = Nothing

        Try

            ' Any exception from the builder is swallowed here. The only signal of failure is that
            ' m_SCHArray stays Nothing.
            m_SCHArray = CFSCHBuilder.getBytes(m_Schedules)
        Catch ex As Exception

        End Try

        If m_SCHArray Is Nothing Then
            MessageBox.Show("Error during conversion of Schedule Collection to array", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The record list is rebuilt from scratch, so SaveSCH sees only the records from this
        ' conversion.
        m_SCHRecord.Clear()

        For Each lRecord As String In m_SCHArray
            m_SCHRecord.Add(lRecord)
        Next

        ' These flags mark the save as running and not yet finished for the code that watches the
        ' background save.
        m_Saving = True
        m_SaveDone = False

        ' Both buttons are disabled so that no second save or refresh can start while SaveSCH is
        ' running.
        btnSCHRefresh.Enabled = False
        btnSCHSave.Enabled = False

        pgbSCHStatus.Value = 0
        pgbSCHStatus.Visible = True

        ' Removing the handler before adding it keeps exactly one subscription, so repeated saves
        ' do not run FinishSCHSaveHandler more than once per event.
        RemoveHandler FinishSCHSave, AddressOf FinishSCHSaveHandler
        AddHandler FinishSCHSave, AddressOf FinishSCHSaveHandler

        ' The device's CFLinkID is passed as the thread's start argument. Because the thread runs
        ' in the background, it does not keep the process alive on exit.
        m_SaveThread = New Thread(AddressOf SaveSCH)
        m_SaveThread.IsBackground = True
        m_SaveThread.Start(m_SelectedNode.Tag.CFLinkID)
    End Sub

    ''' <summary>
    ''' Resets the view and state and starts an asynchronous read of the device's schedules.
    ''' Clearing m_SCHString and m_FirstRecordRead gives QuerySCH an empty starting point.
    ''' </summary>
    Private Sub msSCHRefresh()


        dgvSCH.Rows.Clear()
        treeSchMacro.Nodes.Clear()
        treeHolMacro.Nodes.Clear()
        m_FirstRecordRead = False

        ' These flags mark the query as running and not yet finished for the code that watches the
        ' background read.
        m_Querying = True
        m_QueryDone = False

        m_SCHString = ""

        btnSCHRefresh.Enabled = False
        btnSCHSave.Enabled = False

        pgbSCHStatus.Value = 0
        pgbSCHStatus.Visible = True

        ' The collection and array are reset so that data from an earlier save is not mixed with
        ' the newly queried data.
        m_Schedules = New SchedulerCollection

        m_SCHArray = Nothing

        ' Same remove-then-add pattern as for saving, so FinishSCHQueryHandler is subscribed once
        ' however often a refresh runs.
        RemoveHandler FinishSCHQuery, AddressOf FinishSCHQueryHandler
        AddHandler FinishSCHQuery, AddressOf FinishSCHQueryHandler

        m_QueryThread = New Thread(AddressOf QuerySCH)
        m_QueryThread.IsBackground = True
        m_QueryThread.Start(m_SelectedNode.Tag.CFLinkID)
    End Sub

    Private Sub btnSCHRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSCHRefresh.Click

        msSCHRefresh()

    End Sub

    Private Sub btnSCHClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSCHClear.Click

        ' No is the default button, so pressing Enter does not erase the device's schedules.
        If MessageBox.Show("All Schedules, Schedule Macros and Holiday Macros will be cleared from device memory." & vbNewLine & "Are you sure you want to clear all schedules?", "Warning",
                       MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            ' Stored actions, macros and schedules for this network and device are deleted in that
            ' order through the CLEAR-DEVICE operation. The remaining arguments are placeholders
            ' for that operation.
            msNonQueryScheduleAction("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, SCHEDULER_TYPE.ONCE, "", 0, 0, 0, "")
            msNonQueryScheduleMacro("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, SCHEDULER_TYPE.ONCE, "")
            msNonQuerySchedule("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", "", Nothing, Nothing)

            dgvSCH.Rows.Clear()
            treeSchMacro.Nodes.Clear()
            treeHolMacro.Nodes.Clear()

            ' After the local data and the view are emptied, the CCFXSCD command is sent to the
            ' device with no data so that its own schedule memory is cleared too.
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "CCFXSCD", ""), False)


        End If

    End Sub

#End Region

End Class
