' Keeps the configuration form's in-memory schedule data: it builds a DataSet of three keyed
' tables (Schedule, Macro, Action) and applies add, update, delete and per-device clear operations
' to the Schedule and Macro tables, each chosen by an option string. Rows are found either by
' primary key through Rows.Find or by a filter expression through Select, with single quotes
' doubled so names containing apostrophes still match. Renames depend on the form fields
' m_OldScheduleName and m_OldScheduleMacroName still holding the previous name when the update
' runs. So a macro rename should update the Macro row and the Schedule rows that refer to it
' before those fields change. It also finishes a background rules save on the UI thread.
Imports System.Threading
Imports System.Data.OleDb
Imports System.ComponentModel.Design


Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Private Fields"
#End Region

#Region "RLS Section"

    ''' <summary>
    ''' Ends a background rules save and restores the section's controls, and can be called from any
    ''' thread.
    ''' </summary>
    Public Sub FinishRLSSaveHandler()
        ' On a non-UI thread the method re-enters itself through Invoke on the form's thread,
        ' because the buttons and progress bar may only be touched from the thread that created
        ' them. Invoke waits until that call has completed.
        If (InvokeRequired) Then
            Dim d As New FinishRLSSaveDelegate(AddressOf FinishRLSSaveHandler)
            Invoke(d)
        Else
            m_SaveThread.Abort()
            ' Re-enabling Refresh and Save and hiding the progress bar return the rules section to
            ' its idle state.
            btnRLSRefresh.Enabled = True
            btnRLSSave.Enabled = True
            pgbRLSStatus.Visible = False
            ' AcceptChanges marks every added or modified row in m_DSRules as Unchanged and drops
            ' deleted ones, so later change tracking only sees edits made after this save.
            m_DSRules.AcceptChanges()
        End If
    End Sub

#End Region

#Region "Schedules Section"

#Region "DataSet Related functions"
    ''' <summary>
    ''' Builds the three tables of m_DSSchedules. It must run before any msNonQuery call on them,
    ''' and calling it a second time fails because Tables.Add rejects a second table named
    ''' "Schedule".
    ''' </summary>
    Private Sub msInitScheduleDS()
        Dim l_ColumnArr(3) As DataColumn

        Dim l_ColumnArrMacro(4) As DataColumn
        Dim l_ColumnArrAction(5) As DataColumn

        ' Schedule holds one row per schedule. Dates, times, intervals, limits and day lists are
        ' stored as strings, schedule type and action type as Int32, and the on/off flags as
        ' Boolean.
        m_DSSchedules.Tables.Add( "Schedule")
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.NETWORK_NAME, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.CFLink_ID, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.NAME, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.SCH_TYPE, Type.GetType( "System.Int32"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.ACTION_TYPE, Type.GetType( "System.Int32"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.ACTION_DATA, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.START_DATE, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.START_TIME, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.ENABLED, Type.GetType( "System.Boolean"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.RECUR_ENABLED, Type.GetType( "System.Boolean"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.RECUR_INTERVAL, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.RECUR_LIMIT_ENABLED, Type.GetType( "System.Boolean"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.RECUR_LIMIT, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.END_ENABLED, Type.GetType( "System.Boolean"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.END_DATE, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.END_TIME, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.DAILY_INTERVAL, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.WEEKLY_INTERVAL, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.WEEKLY_DAYS, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.MONTHLY_BY_DAY_DAYS, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.MONTHLY_BY_DAY_MONTHS, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.MONTHLY_BY_DAY_OF_WEEK_DAYS, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.MONTHLY_BY_DAY_OF_WEEK_NTH, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.MONTHLY_BY_DAY_OF_WEEK_MONTHS, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Schedule").Columns.Add( SchProps.HOLIDAY_End, Type.GetType( "System.String"))

        ' The key of network name, CFLink ID and schedule name makes a schedule name unique per
        ' device. The DELETE option of msNonQuerySchedule passes exactly these three values, in
        ' this order, to Rows.Find.
        l_ColumnArr(0) = m_DSSchedules.Tables( "Schedule").Columns( SchProps.NETWORK_NAME)
        l_ColumnArr(1) = m_DSSchedules.Tables( "Schedule").Columns( SchProps.CFLink_ID)
        l_ColumnArr(2) = m_DSSchedules.Tables( "Schedule").Columns( SchProps.NAME)

        m_DSSchedules.Tables( "Schedule").PrimaryKey = l_ColumnArr

        ' Macro rows name a macro per device and macro type. Because all four columns form the
        ' key, the same name can exist under different macro types.
        m_DSSchedules.Tables.Add( "Macro")
        m_DSSchedules.Tables( "Macro").Columns.Add( SchProps.NETWORK_NAME, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Macro").Columns.Add( SchProps.CFLink_ID, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Macro").Columns.Add( "MacroType", Type.GetType( "System.Int32"))
        m_DSSchedules.Tables( "Macro").Columns.Add( "MacroName", Type.GetType( "System.String"))
        l_ColumnArrMacro(0) = m_DSSchedules.Tables( "Macro").Columns( SchProps.NETWORK_NAME)
        l_ColumnArrMacro(1) = m_DSSchedules.Tables( "Macro").Columns( SchProps.CFLink_ID)
        l_ColumnArrMacro(2) = m_DSSchedules.Tables( "Macro").Columns( "MacroType")
        l_ColumnArrMacro(3) = m_DSSchedules.Tables( "Macro").Columns( "MacroName")
        m_DSSchedules.Tables( "Macro").PrimaryKey = l_ColumnArrMacro

        ' Action repeats the Macro key columns and adds ActionID, so each action is tied to one
        ' macro and is unique by ActionID within it. ActionSeq and DelayRepeats are not part of
        ' the key, and no DataRelation links the tables here.
        m_DSSchedules.Tables.Add("Action")
        m_DSSchedules.Tables( "Action").Columns.Add( SchProps.NETWORK_NAME, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Action").Columns.Add( SchProps.CFLink_ID, Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Action").Columns.Add( "MacroType", Type.GetType( "System.Int32"))
        m_DSSchedules.Tables( "Action").Columns.Add( "MacroName", Type.GetType( "System.String"))
        m_DSSchedules.Tables( "Action").Columns.Add("ActionID", Type.GetType("System.Decimal"))
        m_DSSchedules.Tables( "Action").Columns.Add( "ActionSeq", Type.GetType( "System.Decimal"))
        m_DSSchedules.Tables( "Action").Columns.Add( "DelayRepeats", Type.GetType( "System.Decimal"))
        m_DSSchedules.Tables( "Action").Columns.Add( "Command", Type.GetType( "System.String"))

        l_ColumnArrAction(0) = m_DSSchedules.Tables( "Action").Columns( SchProps.NETWORK_NAME)
        l_ColumnArrAction(1) = m_DSSchedules.Tables( "Action").Columns( SchProps.CFLink_ID)
        l_ColumnArrAction(2) = m_DSSchedules.Tables( "Action").Columns( "MacroType")
        l_ColumnArrAction(3) = m_DSSchedules.Tables( "Action").Columns( "MacroName")
        l_ColumnArrAction(4) = m_DSSchedules.Tables( "Action").Columns( "ActionID")
        m_DSSchedules.Tables( "Action").PrimaryKey = l_ColumnArrAction
    End Sub

    ''' <summary>
    ''' Applies one change to the Schedule table, chosen by v_Option. Which optional parameters
    ''' matter depends on the option, and an unrecognised option changes nothing.
    ''' </summary>
    Private Sub msNonQuerySchedule(ByVal v_Option As String, ByVal v_NetworkName As String, ByVal v_CFLinkID As String,
                                  Optional ByVal v_ScheduleName As String = "", Optional ByVal v_ActionData As String = "",
                                  Optional ByVal v_ScheduleRow As DataRow = Nothing,
                                   Optional ByVal v_Scheduler As QuameDex.SchProcessor.Scheduler = Nothing)
        Dim l_RowArr As DataRow()
        Dim l_strExpr As String
        Dim l_NewRow As DataRow
        Dim l_DeleteRow As DataRow
        Dim l_KeyArr(2) As Object

        Select Case v_Option
            Case "ADD-DATAROW"
                ' v_ScheduleRow must be a detached row made by this table's NewRow. A row whose
                ' key matches an existing schedule raises a ConstraintException.
                m_DSSchedules.Tables( "Schedule").Rows.Add(v_ScheduleRow)
            Case "ADD-OBJECT"
                ' Every property of v_Scheduler is copied into the new row, so v_Scheduler is
                ' required for this option.
                l_NewRow = m_DSSchedules.Tables( "Schedule").NewRow
                l_NewRow( SchProps.NETWORK_NAME) = v_NetworkName
                l_NewRow( SchProps.CFLink_ID) = v_CFLinkID
                l_NewRow(SchProps.NAME) = v_Scheduler.name
                l_NewRow(SchProps.SCH_TYPE) = v_Scheduler.COMMON_SCH_Type
                l_NewRow(SchProps.ACTION_TYPE) = v_Scheduler.type
                l_NewRow(SchProps.ACTION_DATA) = v_Scheduler.action_data
                l_NewRow(SchProps.START_DATE) = v_Scheduler.COMMON_StartDate
                l_NewRow(SchProps.START_TIME) = v_Scheduler.COMMON_StartTime
                l_NewRow(SchProps.ENABLED) = v_Scheduler.COMMON_SCH_Enable
                l_NewRow(SchProps.RECUR_ENABLED) = v_Scheduler.COMMON_RecurInterval_enable
                l_NewRow(SchProps.RECUR_INTERVAL) = v_Scheduler.COMMON_RecurInterval
                l_NewRow(SchProps.RECUR_LIMIT_ENABLED) = v_Scheduler.COMMON_RecurLimit_enable
                l_NewRow(SchProps.RECUR_LIMIT) = v_Scheduler.COMMON_RecurLimit
                l_NewRow(SchProps.END_ENABLED) = v_Scheduler.COMMON_End_enable
                l_NewRow(SchProps.END_DATE) = v_Scheduler.COMMON_EndDate
                l_NewRow(SchProps.END_TIME) = v_Scheduler.COMMON_EndTime
                l_NewRow(SchProps.DAILY_INTERVAL) = v_Scheduler.DAILY_Interval
                l_NewRow(SchProps.WEEKLY_INTERVAL) = v_Scheduler.WEEKLY_Interval
                l_NewRow(SchProps.WEEKLY_DAYS) = v_Scheduler.WEEKLY_Days
                l_NewRow(SchProps.MONTHLY_BY_DAY_DAYS) = v_Scheduler.MONTHLY_BY_DAY_Days
                l_NewRow(SchProps.MONTHLY_BY_DAY_MONTHS) = v_Scheduler.MONTHLY_BY_DAY_Months
                l_NewRow(SchProps.MONTHLY_BY_DAY_OF_WEEK_DAYS) = v_Scheduler.MONTHLY_BY_DAY_OF_WEEK_Days
                l_NewRow(SchProps.MONTHLY_BY_DAY_OF_WEEK_NTH) = v_Scheduler.MONTHLY_BY_DAY_OF_WEEK_Nth
                l_NewRow(SchProps.MONTHLY_BY_DAY_OF_WEEK_MONTHS) = v_Scheduler.MONTHLY_BY_DAY_OF_WEEK_Months
                l_NewRow(SchProps.HOLIDAY_End) = v_Scheduler.HOLIDAY_End
                m_DSSchedules.Tables( "Schedule").Rows.Add(l_NewRow)
            Case "UPDATE"
                ' The row is matched on the name held in m_OldScheduleName rather than
                ' v_ScheduleName, so a rename finds the row under its previous name. Doubling
                ' single quotes keeps the filter literal intact; for example, a device named Lab's
                ' becomes 'Lab''s'.
                l_strExpr = SchProps.NETWORK_NAME & " = '" & Replace(v_NetworkName, "'", "''") & "' AND " &
                                    SchProps.CFLink_ID & " = '" & Replace(v_CFLinkID, "'", "''") & "' AND " &
                                    SchProps.NAME & " = '" & Replace(m_OldScheduleName, "'", "''") & "'"
                l_RowArr = m_DSSchedules.Tables( "Schedule").Select(l_strExpr)
                ' The three filter columns are the primary key, so at most one row can match, and
                ' when none does nothing changes. Setting NAME to a name already used on the same
                ' device raises a ConstraintException.
                If l_RowArr.Length() > 0 Then
                    l_RowArr(0)( SchProps.NAME) = v_ScheduleName
                    l_RowArr(0)(SchProps.SCH_TYPE) = v_ScheduleRow(SchProps.SCH_TYPE)
                    l_RowArr(0)(SchProps.ACTION_TYPE) = v_ScheduleRow(SchProps.ACTION_TYPE)
                    ' ACTION_DATA comes from v_ActionData, and all other fields are copied from
                    ' v_ScheduleRow. Network name and CFLink ID keep their values.
                    l_RowArr(0)(SchProps.ACTION_DATA) = v_ActionData
                    l_RowArr(0)(SchProps.START_DATE) = v_ScheduleRow(SchProps.START_DATE)
                    l_RowArr(0)(SchProps.START_TIME) = v_ScheduleRow(SchProps.START_TIME)
                    l_RowArr(0)(SchProps.ENABLED) = v_ScheduleRow(SchProps.ENABLED)
                    l_RowArr(0)(SchProps.RECUR_ENABLED) = v_ScheduleRow(SchProps.RECUR_ENABLED)
                    l_RowArr(0)(SchProps.RECUR_INTERVAL) = v_ScheduleRow(SchProps.RECUR_INTERVAL)
                    l_RowArr(0)(SchProps.RECUR_LIMIT_ENABLED) = v_ScheduleRow(SchProps.RECUR_LIMIT_ENABLED)
                    l_RowArr(0)(SchProps.RECUR_LIMIT) = v_ScheduleRow(SchProps.RECUR_LIMIT)
                    l_RowArr(0)(SchProps.END_ENABLED) = v_ScheduleRow(SchProps.END_ENABLED)
                    l_RowArr(0)(SchProps.END_DATE) = v_ScheduleRow(SchProps.END_DATE)
                    l_RowArr(0)(SchProps.END_TIME) = v_ScheduleRow(SchProps.END_TIME)
                    l_RowArr(0)(SchProps.DAILY_INTERVAL) = v_ScheduleRow(SchProps.DAILY_INTERVAL)
                    l_RowArr(0)(SchProps.WEEKLY_INTERVAL) = v_ScheduleRow(SchProps.WEEKLY_INTERVAL)
                    l_RowArr(0)(SchProps.WEEKLY_DAYS) = v_ScheduleRow(SchProps.WEEKLY_DAYS)
                    l_RowArr(0)(SchProps.MONTHLY_BY_DAY_DAYS) = v_ScheduleRow(SchProps.MONTHLY_BY_DAY_DAYS)
                    l_RowArr(0)(SchProps.MONTHLY_BY_DAY_MONTHS) = v_ScheduleRow(SchProps.MONTHLY_BY_DAY_MONTHS)
                    l_RowArr(0)(SchProps.MONTHLY_BY_DAY_OF_WEEK_DAYS) = v_ScheduleRow(SchProps.MONTHLY_BY_DAY_OF_WEEK_DAYS)
                    l_RowArr(0)(SchProps.MONTHLY_BY_DAY_OF_WEEK_NTH) = v_ScheduleRow(SchProps.MONTHLY_BY_DAY_OF_WEEK_NTH)
                    l_RowArr(0)(SchProps.MONTHLY_BY_DAY_OF_WEEK_MONTHS) = v_ScheduleRow(SchProps.MONTHLY_BY_DAY_OF_WEEK_MONTHS)
                    l_RowArr(0)(SchProps.HOLIDAY_End) = v_ScheduleRow(SchProps.HOLIDAY_End)
                End If
            Case "UPDATE-MACRONAME"
                ' Finds every schedule on the device whose action type is MACRO and whose ACTION_DATA
                ' holds the old macro name. A macro rename then carries through to these
                ' schedules.
                l_strExpr = SchProps.NETWORK_NAME & " = '" & Replace(v_NetworkName, "'", "''") & "' AND " &
                                    SchProps.CFLink_ID & " = '" & Replace(v_CFLinkID, "'", "''") & "' AND " &
                                    SchProps.ACTION_TYPE & " = '" & QuameDex.SchProcessor.ACTION_TYPE.MACRO & "' AND " &
                                    SchProps.ACTION_DATA & " = '" & Replace(m_OldScheduleMacroName, "'", "''") & "'"
                ' m_OldScheduleMacroName must still hold the old macro name at this point. The
                ' UPDATE option of msNonQueryScheduleMacro uses the same field to find the Macro
                ' row.
                l_RowArr = m_DSSchedules.Tables( "Schedule").Select(l_strExpr)

                ' Every matching schedule gets the new macro name from v_ActionData. When nothing
                ' matches, the loop does no work.
                For Each l_NewRow In l_RowArr
                    l_NewRow( SchProps.ACTION_DATA) = v_ActionData
                Next
            Case "DELETE"
                ' Key values go in primary key order: network name, CFLink ID, schedule name. If
                ' no row has that key, the call is ignored.
                l_KeyArr(0) = v_NetworkName
                l_KeyArr(1) = v_CFLinkID
                l_KeyArr(2) = v_ScheduleName
                l_DeleteRow = m_DSSchedules.Tables( "Schedule").Rows.Find(l_KeyArr)
                If Not l_DeleteRow Is Nothing Then
                    ' Rows.Remove takes the row out of the table instead of leaving it marked
                    ' Deleted.
                    m_DSSchedules.Tables( "Schedule").Rows.Remove(l_DeleteRow)
                End If
            Case "CLEAR-DEVICE"
                l_strExpr = SchProps.NETWORK_NAME & " = '" & Replace(v_NetworkName, "'", "''") & "' AND " &
                                    SchProps.CFLink_ID & " = '" & Replace(v_CFLinkID, "'", "''") & "'"
                ' Select returns an array snapshot, so removing rows inside the loop does not
                ' disturb the iteration. A device with no schedules leaves the table unchanged.
                l_RowArr = m_DSSchedules.Tables( "Schedule").Select(l_strExpr)
                For Each l_DeleteRow In l_RowArr
                    m_DSSchedules.Tables( "Schedule").Rows.Remove(l_DeleteRow)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same option-driven pattern for the Macro table, keyed by network name, CFLink
    ''' ID, macro type and macro name. When v_SchType is omitted, it takes the enum's zero value.
    ''' </summary>
    Private Sub msNonQueryScheduleMacro(ByVal v_Option As String, ByVal v_NetworkName As String, ByVal v_CFLinkID As String,
                                     Optional ByVal v_SchType As QuameDex.SchProcessor.SCHEDULER_TYPE = Nothing,
                                  Optional ByVal v_MacroName As String = "")
        Dim l_KeyArr(3) As Object
        Dim l_RowArr As DataRow()
        Dim l_strExpr As String
        Dim l_DeleteRow As DataRow
        Dim l_UpdateRow As DataRow

        Select Case v_Option
            Case "ADD"
                ' Values are given in column order. A row repeating all four key values of an
                ' existing macro raises a ConstraintException.
                m_DSSchedules.Tables( "Macro").Rows.Add(New Object() {v_NetworkName, v_CFLinkID, v_SchType, v_MacroName})
            Case "UPDATE"
                l_KeyArr(0) = v_NetworkName
                l_KeyArr(1) = v_CFLinkID
                l_KeyArr(2) = v_SchType
                ' The lookup uses the previous name from m_OldScheduleMacroName, and only
                ' MacroName changes, so device and type stay as they were. If the new name already
                ' exists under the same type, a ConstraintException results.
                l_KeyArr(3) = m_OldScheduleMacroName

                l_UpdateRow = m_DSSchedules.Tables( "Macro").Rows.Find(l_KeyArr)
                If Not l_UpdateRow Is Nothing Then
                    l_UpdateRow("MacroName") = v_MacroName
                End If
            Case "DELETE"
                l_KeyArr(0) = v_NetworkName
                l_KeyArr(1) = v_CFLinkID
                l_KeyArr(2) = v_SchType
                l_KeyArr(3) = v_MacroName
                l_DeleteRow = m_DSSchedules.Tables( "Macro").Rows.Find(l_KeyArr)
                If Not l_DeleteRow Is Nothing Then
                    m_DSSchedules.Tables( "Macro").Rows.Remove(l_DeleteRow)
                End If
            Case "CLEAR-DEVICE"
                l_strExpr = SchProps.NETWORK_NAME & " = '" & Replace(v_NetworkName, "'", "''") & "' AND " &
                                    SchProps.CFLink_ID & " = '" & Replace(v_CFLinkID, "'", "''") & "'"
                ' As with schedules, the Select snapshot lets rows be removed while iterating.
                ' Action rows for the device are not touched by this option.
                l_RowArr = m_DSSchedules.Tables( "Macro").Select(l_strExpr)
                For Each l_DeleteRow In l_RowArr
                    m_DSSchedules.Tables( "Macro").Rows.Remove(l_DeleteRow)
                Next
        End Select
    End Sub
#End Region

#End Region

End Class
