' Holds the key strings under which a schedule's properties are stored and looked up, one public
' string field per property. They are shared module fields, not constants, so assigning one at run
' time changes the key that every caller in the program then uses.
Namespace SchProps
Public Module SchProps
    Public NETWORK_NAME As String = "NetworkName"
    Public CFLink_ID As String = "DeviceID"
    Public NAME As String = "ScheduleName"
    Public SCH_TYPE As String = "ScheduleType"
    Public ACTION_TYPE As String = "ActionType"
    Public ACTION_DATA As String = "ActionData"
    Public START_DATE As String = "StartDate"
    Public START_TIME As String = "StartTime"
    Public ENABLED As String = "ScheduleEnabled"
    Public RECUR_ENABLED As String = "RecurEnabled"
    Public RECUR_INTERVAL As String = "RecurInterval"
    Public RECUR_LIMIT_ENABLED As String = "RecurLimitEnabled"
    Public RECUR_LIMIT As String = "RecurLimit"
    ''' <summary>
    ''' The stored key is "EndEnable", not "EndEnabled", so code must read this field rather than
    ''' assume the pattern of the other Enabled keys.
    ''' </summary>
    Public END_ENABLED As String = "EndEnable"
    Public END_DATE As String = "EndDate"
    Public END_TIME As String = "EndTime"
    ''' <summary>
    ''' The keys from here down carry a short prefix that matches the recurrence kind in the field's
    ''' name: D_ daily, W_ weekly, M_ monthly, H_ holiday.
    ''' </summary>
    Public DAILY_INTERVAL As String = "D_Interval"
    Public WEEKLY_INTERVAL As String = "W_Interval"
    Public WEEKLY_DAYS As String = "W_Days"
    Public MONTHLY_BY_DAY_DAYS As String = "M_ByDay_Days"
    Public MONTHLY_BY_DAY_MONTHS As String = "M_ByDay_Months"
    Public MONTHLY_BY_DAY_OF_WEEK_DAYS As String = "M_ByDayofWeek_Days"
    Public MONTHLY_BY_DAY_OF_WEEK_NTH As String = "M_ByDayofWeek_Nth"
    Public MONTHLY_BY_DAY_OF_WEEK_MONTHS As String = "M_ByDayofWeek_Months"
    Public HOLIDAY_End As String = "H_End"
End Module
End Namespace
