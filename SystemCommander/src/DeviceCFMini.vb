''' <summary>
''' Describes a CFMini unit as a DeviceBase with flat COM settings, three fixed port arrays (four
''' IO, four relay, eight IR) and three reporting settings exposed as properties over private
''' fields. The constructor sets the model and ID, records port counts that match the array lengths,
''' and numbers every port. It leaves AcceptsModules at the base default of 0, so both AddModule
''' overloads add nothing to it.
''' </summary>
<Serializable()>
Public Class DeviceCFMini
    Inherits DeviceBase

#Region "Public Fields"
    ' COM port configuration
    Public COMMode As String
    Public COMBaud As Integer
    Public COMDataBits As Byte
    Public COMParity As String
    Public COMStopBits As Byte
    Public COMFlowControl As Byte
    Private m_Enabled As Boolean 'Disable slot
    Private m_ReportOnChange As Boolean 'disable slot
    Private m_ReportOnInterval As Boolean 'disable slot
    Private m_ReportInterval As Single 'disable slot

    ' Input ports
    Public IONumPorts As Integer
    Public RelayNumPorts As Integer
    Public IRNumPorts As Integer
    Public IOPorts() As Port_IO = {New Port_IO, New Port_IO, New Port_IO, New Port_IO}
    Public RelayPorts() As Port_Relay = {New Port_Relay, New Port_Relay, New Port_Relay, New Port_Relay}
    Public IRPorts() As Port_IR = {New Port_IR, New Port_IR, New Port_IR, New Port_IR, New Port_IR, New Port_IR, New Port_IR, New Port_IR}
#End Region

#Region "Properties"
    Public Property Enabled As Boolean
        Get
            Return m_Enabled
        End Get
        Set(value As Boolean)
            m_Enabled = value
        End Set
    End Property
    Public Property ReportOnChange As Boolean
        Get
            Return m_ReportOnChange
        End Get
        Set(value As Boolean)
            m_ReportOnChange = value
        End Set
    End Property
    Public Property ReportInterval As Single
        Get
            Return m_ReportInterval
        End Get
        Set(value As Single)
            m_ReportInterval = value
        End Set
    End Property
#End Region

#Region "Constructor"
    Public Sub New()
        ' Create arrays
        Model = "CFMini"
        ' Same ID as DeviceCFSolo and DeviceIRBlaster, so DeviceBaseComparer ranks these models as
        ' equal.
        CFLinkID = 20
        ' These counts are kept apart from the array lengths, so changing one needs the matching
        ' change to the other.
        IONumPorts = 4
        RelayNumPorts = 4
        IRNumPorts = 8

        ' Port numbers are one-based: index 0 gets 1, index 3 gets 4, and IR index 7 gets 8.
        For i = 0 To IOPorts.Length - 1
            IOPorts(i).Number = i + 1
        Next
        For i = 0 To RelayPorts.Length - 1
            RelayPorts(i).Number = i + 1
        Next
        For i = 0 To IRPorts.Length - 1
            IRPorts(i).Number = i + 1
        Next
    End Sub
#End Region

End Class
