''' <summary>
''' One entry of DeviceLANBridge.Schedules. The schedules themselves are read and written as a
''' QuameDex.SchProcessor image, so nothing fills this list.
''' </summary>
<Serializable()>
Public Class ScheduleEvent
End Class
