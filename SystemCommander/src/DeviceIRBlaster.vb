''' <summary>
''' Models a two-port IR blaster: the constructor numbers its ports 1 and 2, matching NumPorts, and
''' sets CFLinkID 20.
''' </summary>
<Serializable()>
Public Class DeviceIRBlaster
    Inherits DeviceBase

#Region "Public Fields"
    Public Ports() As Port_IR = {New Port_IR, New Port_IR}
    Public NumPorts As Integer
#End Region

#Region "Constructor"
    Public Sub New()
        Model = "IRBlaster"
        NumPorts = 2
        CFLinkID = 20
        Ports(0).Number = 1
        Ports(1).Number = 2
    End Sub
#End Region

End Class
