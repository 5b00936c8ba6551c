' Backs up, restores and adds schedules for the device selected in the tree, using the shared
' dataset m_DSSchedules and the collection m_Schedules. Backup filters the Macro, Action and
' Schedule tables by network name and device ID and rebuilds a SchedulerCollection from them. It
' then converts the collection with CFSCHBuilder.getBytes and writes the result as a text file.
' Restore reads such a file, drops optional START/END lines, decodes it with
' CFSCHBuilder.fromBytes and shows it with msSCHDisplayFromDevice, keeping m_Querying set while it
' works. Adding opens frmSchedule and passes the returned row to the grid and to
' msNonQuerySchedule.
Imports QuameDex
Imports QuameDex.SchProcessor
Imports System.Drawing.Color

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Schedule Variables"

    'Schedule Variables

#End Region

#Region "Schedules Backup and Restore Buttons"

    'Proc to Backup Schedules for a Device
    Private Sub btnSCHBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSCHBackup.Click
        ' The grid is only a guard here; the backup itself is rebuilt from the dataset tables
        ' below, not from the grid rows.
        If dgvSCH.Rows.Count = 0 Then
            MsgBox("There are currently no schedules defined. Backup was aborted.")
            Exit Sub
        End If

        ' The selected node's Tag must hold a DeviceBase, or the cast throws before any dialog
        ' opens.
        Dim Device As DeviceBase = CType(m_SelectedNode.Tag, DeviceBase)

        ' The suggested file name joins model, hex link ID, serial number and today's date;
        ' slashes in the short date become dashes because "/" cannot appear in a file name.
        dlgSaveDialog.FileName = Device.Model & "_" & CommonCode.Integer2HexString(Device.CFLinkID) & "_" & Device.SerialNo & "_" & Today.ToShortDateString.Replace("/", "-") & ".cfsch"
        dlgSaveDialog.Filter = "CF Schedules Backup|*.cfsch"
        ' Cancelling returns here, before any schedule state is touched.
        If dlgSaveDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return
        ' The filter and file name are cleared so the shared dialog opens blank next time.
        dlgSaveDialog.Filter = ""
        Dim BackupFile As String = dlgSaveDialog.FileName
        dlgSaveDialog.FileName = ""


        Dim ddtree As New TreeView
        Dim FindScheduleRecords As String

        'Open Schedule Tables for this network and build the schedules from the particular device
        FindScheduleRecords = "NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'"

        m_Schedules = New SchedulerCollection

        ' CopyToDataTable throws when given no rows, so the match count is checked first; with no
        ' macros the collection simply has none.
        If m_DSSchedules.Tables("Macro").Select(FindScheduleRecords).Length > 0 Then
            Dim SchMacros As DataTable = m_DSSchedules.Tables("Macro").Select(FindScheduleRecords).CopyToDataTable
            Dim v As DataView = New DataView(SchMacros)
            ' Distinct MacroType/MacroName pairs make each macro appear once, even when several
            ' Macro rows share it.
            Dim SchDistincts As DataTable = v.ToTable(True, "MacroType", "MacroName")

            For Each Row As Object In SchDistincts.Rows
                ' Holiday macros get SchHolidayAction entries in holiday_macros; every other type
                ' gets SchMacroAction entries in macros.
                If Row("MacroType") = SCHEDULER_TYPE.Holiday Then
                    Dim holMacro As New SchHolidayMacro(Row("MacroName"))
                    Dim macroTypeFilter As String = " AND MacroType = '" & Row("MacroType") & "'"
                    ' Single quotes in the name are doubled for the Select expression syntax, so
                    ' O'Neil becomes O''Neil; actions sort by ActionSeq to keep their stored
                    ' order.
                    Dim actionFilter As String = FindScheduleRecords & macroTypeFilter & "AND MacroName = '" & Replace(Row("MacroName"), "'", "''") & "'"
                    Dim Actions() As DataRow = m_DSSchedules.Tables("Action").Select(actionFilter, "ActionSeq ASC")

                    ' A macro with no matching actions is still added, with an empty action list.
                    For Cnt = 0 To Actions.Length - 1
                        holMacro.actions.Add(New QuameDex.SchProcessor.SchHolidayAction(Actions(Cnt).Item("Command"), Actions(Cnt).Item("DelayRepeats")))
                    Next
                    m_Schedules.holiday_macros.Add(holMacro)
                Else
                    Dim stdMacro As New SchMacro(Row("MacroName"))
                    Dim macroTypeFilter As String = " AND MacroType = '" & Row("MacroType") & "'"
                    Dim actionFilter As String = FindScheduleRecords & macroTypeFilter & "AND MacroName = '" & Replace(Row("MacroName"), "'", "''") & "'"
                    Dim Actions() As DataRow = m_DSSchedules.Tables("Action").Select(actionFilter, "ActionSeq ASC")

                    For Cnt = 0 To Actions.Length - 1
                        stdMacro.actions.Add(New QuameDex.SchProcessor.SchMacroAction(Actions(Cnt).Item("Command"), Actions(Cnt).Item("DelayRepeats")))
                    Next
                    m_Schedules.macros.Add(stdMacro)
                End If
            Next
        End If

        Dim m_Scheduler As Scheduler


        ' Each Schedule row becomes one Scheduler; any action type other than Macro is treated as
        ' DIRECT_CMD.
        Dim rows() As DataRow = m_DSSchedules.Tables("Schedule").Select(FindScheduleRecords)
        For cnt As Integer = 0 To rows.Length - 1
            If rows(cnt)(SchProps.ACTION_TYPE) = ACTION_TYPE.Macro Then
                m_Scheduler = New Scheduler(rows(cnt)(SchProps.NAME), ACTION_TYPE.Macro, rows(cnt)(SchProps.ACTION_DATA))
            Else
                m_Scheduler = New Scheduler(rows(cnt)(SchProps.NAME), ACTION_TYPE.DIRECT_CMD, rows(cnt)(SchProps.ACTION_DATA))
            End If

            ' A placeholder end date is replaced by today in dd/MM/yyyy form, e.g. day 5, month 3
            ' gives "05/03/" plus the year; the value is written back into the DataRow, so
            ' m_DSSchedules keeps it.
            If rows(cnt)(SchProps.END_DATE) = "00/00/0000" Then
                rows(cnt)(SchProps.END_DATE) = Today.Day.ToString().PadLeft(2, "0"c) & "/" & Today.Month.ToString().PadLeft(2, "0"c) & "/" & Today.Year
            End If

            ' Every case applies the common settings first, then the type-specific ones; a type
            ' matching no case keeps only what the constructor set.
            Select Case rows(cnt)(SchProps.SCH_TYPE)
                Case SCHEDULER_TYPE.ONCE
                    m_Scheduler.SetCommonSettings(SCHEDULER_TYPE.ONCE, rows(cnt)(SchProps.ENABLED), rows(cnt)(SchProps.START_DATE), rows(cnt)(SchProps.START_TIME), rows(cnt)(SchProps.RECUR_ENABLED), rows(cnt)(SchProps.RECUR_INTERVAL), rows(cnt)(SchProps.RECUR_LIMIT_ENABLED), rows(cnt)(SchProps.RECUR_LIMIT), rows(cnt)(SchProps.END_ENABLED), rows(cnt)(SchProps.END_DATE), rows(cnt)(SchProps.END_TIME))
                Case SCHEDULER_TYPE.Daily
                    m_Scheduler.SetCommonSettings(SCHEDULER_TYPE.Daily, rows(cnt)(SchProps.ENABLED), rows(cnt)(SchProps.START_DATE), rows(cnt)(SchProps.START_TIME), rows(cnt)(SchProps.RECUR_ENABLED), rows(cnt)(SchProps.RECUR_INTERVAL), rows(cnt)(SchProps.RECUR_LIMIT_ENABLED), rows(cnt)(SchProps.RECUR_LIMIT), rows(cnt)(SchProps.END_ENABLED), rows(cnt)(SchProps.END_DATE), rows(cnt)(SchProps.END_TIME))
                    m_Scheduler.SetDailySettings(rows(cnt)(SchProps.DAILY_INTERVAL))
                Case SCHEDULER_TYPE.WEEKLY
                    m_Scheduler.SetCommonSettings(SCHEDULER_TYPE.WEEKLY, rows(cnt)(SchProps.ENABLED), rows(cnt)(SchProps.START_DATE), rows(cnt)(SchProps.START_TIME), rows(cnt)(SchProps.RECUR_ENABLED), rows(cnt)(SchProps.RECUR_INTERVAL), rows(cnt)(SchProps.RECUR_LIMIT_ENABLED), rows(cnt)(SchProps.RECUR_LIMIT), rows(cnt)(SchProps.END_ENABLED), rows(cnt)(SchProps.END_DATE), rows(cnt)(SchProps.END_TIME))
                    m_Scheduler.SetWeeklySettings(rows(cnt)(SchProps.WEEKLY_INTERVAL), rows(cnt)(SchProps.WEEKLY_DAYS))
                Case SCHEDULER_TYPE.MONTHLY_BY_DAY, SCHEDULER_TYPE.MONTHLY_BY_DAY_OF_WEEK
                    ' Both monthly types start as MONTHLY_BY_DAY. A true by-day value keeps that
                    ' type; otherwise both day-of-week fields must convert true to switch types.
                    ' If neither holds, no monthly settings are applied.
                    m_Scheduler.SetCommonSettings(SCHEDULER_TYPE.MONTHLY_BY_DAY, rows(cnt)(SchProps.ENABLED), rows(cnt)(SchProps.START_DATE), rows(cnt)(SchProps.START_TIME), rows(cnt)(SchProps.RECUR_ENABLED), rows(cnt)(SchProps.RECUR_INTERVAL), rows(cnt)(SchProps.RECUR_LIMIT_ENABLED), rows(cnt)(SchProps.RECUR_LIMIT), rows(cnt)(SchProps.END_ENABLED), rows(cnt)(SchProps.END_DATE), rows(cnt)(SchProps.END_TIME))
                    If CBool(rows(cnt)(SchProps.MONTHLY_BY_DAY_DAYS)) Then
                        m_Scheduler.COMMON_SCH_Type = SCHEDULER_TYPE.MONTHLY_BY_DAY
                        m_Scheduler.SetMonthlySettings_ByDay(rows(cnt)(SchProps.MONTHLY_BY_DAY_DAYS), rows(cnt)(SchProps.MONTHLY_BY_DAY_MONTHS))
                    ElseIf CBool(rows(cnt)(SchProps.MONTHLY_BY_DAY_OF_WEEK_DAYS)) And CBool(rows(cnt)(SchProps.MONTHLY_BY_DAY_OF_WEEK_NTH)) Then
                        m_Scheduler.COMMON_SCH_Type = SCHEDULER_TYPE.MONTHLY_BY_DAY_OF_WEEK
                        m_Scheduler.SetMonthlySettings_ByDayOfWeek(rows(cnt)(SchProps.MONTHLY_BY_DAY_OF_WEEK_DAYS), rows(cnt)(SchProps.MONTHLY_BY_DAY_OF_WEEK_MONTHS), rows(cnt)(SchProps.MONTHLY_BY_DAY_OF_WEEK_NTH))
                    End If
                Case SCHEDULER_TYPE.Holiday
                    m_Scheduler.SetCommonSettings(SCHEDULER_TYPE.Holiday, rows(cnt)(SchProps.ENABLED), rows(cnt)(SchProps.START_DATE), rows(cnt)(SchProps.START_TIME), rows(cnt)(SchProps.RECUR_ENABLED), rows(cnt)(SchProps.RECUR_INTERVAL), rows(cnt)(SchProps.RECUR_LIMIT_ENABLED), rows(cnt)(SchProps.RECUR_LIMIT), rows(cnt)(SchProps.END_ENABLED), rows(cnt)(SchProps.END_DATE), rows(cnt)(SchProps.END_TIME))
                    m_Scheduler.SetHolidaySettings(rows(cnt)(SchProps.HOLIDAY_End))
            End Select
            m_Schedules.schedulers.Add(m_Scheduler)
        Next

        ' Clearing the array first means a failed getBytes leaves Nothing and triggers the message
        ' below; the exception itself is discarded.
        m_SCHArray = Nothing
        Try
            m_SCHArray = CFSCHBuilder.getBytes(m_Schedules)
        Catch ex As Exception
        End Try
        If m_SCHArray Is Nothing Then MessageBox.Show("Error during conversion of Schedule Collection to array", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        Try

            ' The elements are copied into a String array and joined with no separator, so the
            ' file holds them back to back.
            Dim strFile(m_SCHArray.Length - 1) As String
            m_SCHArray.CopyTo(strFile, 0)
            System.IO.File.WriteAllText(BackupFile, String.Join("", strFile))
            MsgBox("Schedule data has been successfully backed up.")
        Catch ex As Exception
            ' The user sees a short message while the full exception text goes to the log.
            MsgBox("Error saving schedule backup file. See the log for details.")
            WriteToLog("Schedule Backup Error: " & ex.ToString, True)
        End Try
    End Sub

    'Proc to Restore Schedules for a Device
    Private Sub btnSCHRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSCHRestore.Click
        'Reset Schedules to None
        If MsgBox("Restoring schedules will clear any scheduling that is currently being configured." & Environment.NewLine _
                  & "Are you sure you want to continue?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            ' Nothing is cleared until the user confirms and picks a file, so cancelling either
            ' prompt leaves the current display intact.
            dlgOpenFile.Filter = "CF Schedules Backups|*.cfsch"
            If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then

                dgvSCH.Rows.Clear()
                treeSchMacro.Nodes.Clear()
                treeHolMacro.Nodes.Clear()

                ' m_Querying stays True while the file is read and decoded; every exit path below
                ' sets it back to False.
                m_FirstRecordRead = False
                m_Querying = True
                m_QueryDone = False


                m_SCHString = ""
                ' Saving stays disabled until decoding succeeds and is re-enabled below.
                btnSCHSave.Enabled = False
                pgbSCHStatus.Value = 0
                pgbSCHStatus.Visible = True

                m_Schedules = New SchedulerCollection

                'Here's the part where we need to load the schedules from disk
                m_SCHArray = Nothing
                Dim Filename As String = dlgOpenFile.FileName
                Try
                    Dim schData As String = System.IO.File.ReadAllText(Filename)
                    ' A leading START line is dropped: "START" CRLF "A" splits into "START","A"
                    ' and rejoins from index 1 as "A".
                    If schData.StartsWith("START") Then
                        Dim StringArray As String() = Split(schData, vbNewLine)
                        schData = String.Join(vbNewLine, StringArray, 1, StringArray.Length - 1)
                    End If
                    ' The trailing newline leaves an empty last element, so Length-2 drops it and
                    ' the END line: "A" CRLF "END" CRLF splits into "A","END","" and keeps "A".
                    ' Both checks need CRLF endings.
                    If schData.EndsWith("END" & vbNewLine) Then
                        Dim LineArray As String() = Split(schData, vbNewLine)
                        schData = String.Join(vbNewLine, LineArray, 0, LineArray.Length - 2)
                    End If

                    Try 'to decode the bytes arrangement to convert them into a schedule collection
                        ' On a decode failure m_Schedules stays the empty collection created
                        ' above, and the handler exits with the progress bar hidden.
                        m_Schedules = CFSCHBuilder.fromBytes(schData)
                    Catch ex As Exception
                        m_Querying = False
                        MsgBox("An error occurred restoring the Schedule data: " & ex.Message)
                        pgbSCHStatus.Visible = False
                        dlgOpenFile.Filter = ""
                        Exit Sub
                    End Try

                    btnSCHRefresh.Enabled = True
                    btnSCHSave.Enabled = True
                    ' The restored schedules exist only in memory and on screen; they reach the
                    ' device only through the Save To Device button.
                    msSCHDisplayFromDevice()
                    m_Querying = False
                    MsgBox("Schedule data has been successfully loaded. If you want to save these schedules to the hardware device memory, click the 'Save To Device' button.")

                Catch ex As Exception
                    m_Querying = False
                    MsgBox("Error restoring schedules from backup file. See the log for details.")
                    WriteToLog("Schedules Restore Error: " & ex.ToString, True)
                End Try
            End If
            ' The filter is cleared whether or not a file was chosen.
            dlgOpenFile.Filter = ""
        End If
    End Sub
#End Region


    ''' <summary>
    ''' The dialog receives the same m_DSSchedules object plus the network name and device ID it
    ''' needs to build a new schedule row.
    ''' </summary>
    Private Sub btnAddSchedule_Click(sender As Object, e As EventArgs) Handles btnAddSchedule.Click
        Dim frmNewSchedule As New frmSchedule
        frmNewSchedule.m_Option = "ADD"
        frmNewSchedule.m_NetworkName = CurrentNetwork.Name
        frmNewSchedule.m_CFLinkID = CStr(m_SelectedNode.Tag.CFLinkID)
        frmNewSchedule.m_DSSchedules = m_DSSchedules

        If frmNewSchedule.ShowDialog(Me) = DialogResult.OK Then

            ' Type codes are turned into display names with mfGetName before the row is shown.
            Dim tmpRow As DataRow = frmNewSchedule.m_ScheduleRow
            dgvSCH.Rows.Add(tmpRow(SchProps.NAME), _
                            mfGetName("SCHEDULETYPE", CStr(tmpRow(SchProps.SCH_TYPE))), _
                            mfGetName("ACTIONTYPE", CStr(tmpRow(SchProps.ACTION_TYPE))), _
                            tmpRow(SchProps.ACTION_DATA), _
                            tmpRow(SchProps.START_DATE), _
                            tmpRow(SchProps.START_TIME), _
                            tmpRow(SchProps.ENABLED))
            dgvSCH.ClearSelection()
            ' The last grid row is the one just added and is selected alone.
            dgvSCH.Rows(dgvSCH.Rows.Count - 1).Selected = True
            ' The new row is passed on as ADD-DATAROW, with the name taken from the dialog's text
            ' box.
            msNonQuerySchedule("ADD-DATAROW", CurrentNetwork.Name, CStr(m_SelectedNode.Tag.CFLinkID), frmNewSchedule.txtScheduleName.Text, Nothing, frmNewSchedule.m_ScheduleRow, Nothing)
            btnSCHRefresh.Enabled = True
            btnSCHSave.Enabled = True
        End If
        ' The dialog is disposed whether it returned OK or not.
        frmNewSchedule.Dispose()
    End Sub

    ''' <summary>
    ''' Editing is routed through the Edit button's Click handler; if that button is disabled,
    ''' PerformClick raises no Click.
    ''' </summary>
    Private Sub dgvSCH_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSCH.CellDoubleClick
        btnEditSchedule.PerformClick()
    End Sub


End Class
