''' <summary>
''' The SW16 keypad. Serial number and versions come from its WHO reply; switch, LED and
''' backlight states are shown from its replies and not kept here.
''' </summary>
<Serializable()>
Public Class DeviceSW16
    Inherits DeviceBase

#Region "Constructor"
    Public Sub New()
        Model = "SW16"
        CFLinkID = 20
    End Sub
#End Region

End Class
