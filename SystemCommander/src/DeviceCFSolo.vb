''' <summary>
''' Models a CFSolo unit: a DeviceBase that also implements IDeviceEthernet, so IsEthernet reports
''' True, with its network settings held in private fields behind the interface properties. It
''' carries flat COM and clock settings, fixed arrays of four IO inputs, six IR ports and two COM
''' ports, and three reporting properties. The constructor sets model and ID, records the port
''' counts, numbers each port from 1 and opens the device to modules.
''' </summary>
<Serializable()>
Public Class DeviceCFSolo
    Inherits DeviceBase
    Implements IDeviceEthernet

    Private m_Ethernet As Boolean
    Private m_IPAddress As String
    Private m_Subnet As String
    Private m_Gateway As String
    Private m_DNS As String
    Private m_MAC As String
    Private m_DHCP As Boolean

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

    ' Time configuration
    Public TMEYear As Integer
    Public TMEMonth As Byte
    Public TMEDay As Byte
    Public TMEDayOfWeek As Byte
    Public TMEHour As Byte
    Public TMEMinute As Byte
    Public TMESecond As Byte
    Public TMETimeZone As String
    Public TMENTPSyncEnable As Boolean
    Public TMENTPServer As Byte

    ' Input ports
    Public InputNumPorts As Integer
    Public IRNumPorts As Integer
    Public COMNumPorts As Integer
    ''' <summary>
    ''' Array lengths must stay in step with InputNumPorts, IRNumPorts and COMNumPorts, which the
    ''' constructor sets to 4, 6 and 2 by hand.
    ''' </summary>
    Public InputPorts() As Port_IO = {New Port_IO, New Port_IO, New Port_IO, New Port_IO}
    Public IRPorts() As Port_IR = {New Port_IR, New Port_IR, New Port_IR, New Port_IR, New Port_IR, New Port_IR}
    ''' <summary>
    ''' Each Port_COM starts with the defaults from its own constructor (RS-232, 115200 baud, 8 data
    ''' bits, no parity, 1 stop bit), separately from the flat COM fields above.
    ''' </summary>
    Public COMPorts() As Port_COM = {New Port_COM, New Port_COM}

#End Region

#Region "Properties"
    Public Property DHCP() As Boolean Implements IDeviceEthernet.DHCP
        Get
            Return m_DHCP
        End Get
        Set(ByVal value As Boolean)
            m_DHCP = value
        End Set
    End Property
    Public Property IPAddress() As String Implements IDeviceEthernet.IPAddress
        Get
            Return m_IPAddress
        End Get
        Set(ByVal value As String)
            m_IPAddress = value
        End Set
    End Property
    Public Property Subnet() As String Implements IDeviceEthernet.Subnet
        Get
            Return m_Subnet
        End Get
        Set(ByVal value As String)
            m_Subnet = value
        End Set
    End Property
    Public Property Gateway() As String Implements IDeviceEthernet.Gateway
        Get
            Return m_Gateway
        End Get
        Set(ByVal value As String)
            m_Gateway = value
        End Set
    End Property
    Public Property DNS() As String Implements IDeviceEthernet.DNS
        Get
            Return m_DNS
        End Get
        Set(ByVal value As String)
            m_DNS = value
        End Set
    End Property
    Public Property MAC() As String Implements IDeviceEthernet.MAC
        Get
            Return m_MAC
        End Get
        Set(ByVal value As String)
            m_MAC = value
        End Set
    End Property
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
        Model = "CFSOLO"
        ' Shares ID 20 with DeviceCFMini and DeviceIRBlaster, so DeviceBaseComparer orders them as
        ' ties.
        CFLinkID = 20
        InputNumPorts = 4
        IRNumPorts = 6
        COMNumPorts = 2

        ' Each port's Number is its index plus one, e.g. IRPorts(5) gets 6.
        For i As Integer = 0 To InputPorts.Length - 1
            InputPorts(i).Number = i + 1
        Next
        For i As Integer = 0 To IRPorts.Length - 1
            IRPorts(i).Number = i + 1
        Next
        For i As Integer = 0 To COMPorts.Length - 1
            COMPorts(i).Number = i + 1
        Next

        ' Any nonzero value lets AddModule accept modules; AddModule tests only for zero and does
        ' not compare the module count with this 2.
        Me.AcceptsModules = 2
        ' Replaces the list built by the field initializer in DeviceBase, which has already run,
        ' with a new empty one.
        Me.Modules = New List(Of DeviceModuleBase)
    End Sub
#End Region

End Class
