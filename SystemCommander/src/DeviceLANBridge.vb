''' <summary>
''' Models a LAN bridge device that implements IDeviceEthernet and holds COM, clock,
''' connection-slot, subscription, startup-command and schedule settings. The parameterless
''' constructor sets model and ID and preloads eleven empty entries each in Slots, Subscriptions and
''' StartupCommands. The XmlElement constructor runs that first, then reads optional ethernet,
''' rs232, slots, subscriptions and rules children from the device node. It fills only the values
''' whose nodes or attributes are present and appends parsed slots and subscriptions after the
''' placeholders.
''' </summary>
<Serializable()>
Public Class DeviceLANBridge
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

    ' COM port configurations
    Public COMMode As String
    Public COMBaud As Integer
    Public COMDataBits As Byte
    Public COMParity As String
    Public COMStopBits As Byte
    Public COMFlowControl As Byte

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

    ' LAN Bridge options
    Public UDPBroadcast As Boolean
    Public ConnSlots As Integer
    Public Slots As New List(Of ConnectionSlot)
    Public Subscriptions As New List(Of Subscription)
    Public StartupCommands As New List(Of StartupCommand)
    ''' <summary>
    ''' Starts empty in both constructors; neither one fills it.
    ''' </summary>
    Public Schedules As New List(Of ScheduleEvent)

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
#End Region

    ''' <summary>
    ''' Initialise everything, empty slots, subscriptions and commands etc
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        Me.Model = "LANBridge"
        CFLinkID = 2

        'Preload slots connections eg connection to third party device
        For i As Integer = 0 To 10
            ' 0 To 10 is inclusive, so eleven placeholders of each kind are added, and entries at
            ' the same index line up across the three lists.
            Me.Slots.Add(New ConnectionSlot)
            Me.Subscriptions.Add(New Subscription)
            Me.StartupCommands.Add(New StartupCommand)
        Next

    End Sub

    Public Sub New(ByVal DeviceNode As Xml.XmlElement)
        ' Must run first: it sets Model and CFLinkID and creates the placeholders, so parsed slots
        ' and subscriptions land after them; e.g. two slot nodes give Slots.Count = 13.
        Me.New()

        Dim EthernetNode As Xml.XmlElement
        EthernetNode = DeviceNode.SelectSingleNode("./ethernet")
        If Not EthernetNode Is Nothing Then
            ' Each child is optional and left unset when absent; dns is not read, so DNS stays
            ' Nothing after loading.
            If EthernetNode.SelectSingleNode("./ip") IsNot Nothing Then Me.IPAddress = EthernetNode.SelectSingleNode("./ip").InnerText
            If EthernetNode.SelectSingleNode("./subnet") IsNot Nothing Then Me.Subnet = EthernetNode.SelectSingleNode("./subnet").InnerText
            If EthernetNode.SelectSingleNode("./gateway") IsNot Nothing Then Me.Gateway = EthernetNode.SelectSingleNode("./gateway").InnerText
            If EthernetNode.SelectSingleNode("./mac") IsNot Nothing Then Me.MAC = EthernetNode.SelectSingleNode("./mac").InnerText
            ' InnerText is converted implicitly by Visual Basic, which accepts text such as
            ' "True", "False" or a number and throws InvalidCastException on other text.
            If EthernetNode.SelectSingleNode("./dhcp") IsNot Nothing Then Me.DHCP = EthernetNode.SelectSingleNode("./dhcp").InnerText
        End If

        Dim rs232Node As Xml.XmlElement = DeviceNode.SelectSingleNode("./rs232")
        If Not rs232Node Is Nothing Then
            ' Only mode and baud are read; the other COM fields keep their defaults.
            If Not rs232Node.SelectSingleNode("./mode") Is Nothing Then
                Me.COMMode = rs232Node.SelectSingleNode("./mode").InnerText
            End If
            If Not rs232Node.SelectSingleNode("./baud") Is Nothing Then
                ' Same implicit conversion, here to Integer, e.g. "9600" gives 9600 and
                ' non-numeric text throws.
                Me.COMBaud = rs232Node.SelectSingleNode("./baud").InnerText
            End If
        End If


        ' Slot connections
        Dim slotsNode As Xml.XmlElement = DeviceNode.SelectSingleNode("./slots")
        Dim slot As ConnectionSlot
        If Not slotsNode Is Nothing Then
            ' For each slot
            For Each slotNode As Xml.XmlElement In slotsNode.SelectNodes("./slot")
                ' A fresh ConnectionSlot per node, so attributes absent from one slot keep that
                ' type's defaults rather than values from the previous slot.
                slot = New ConnectionSlot
                ' Get slot attributes
                If slotNode.HasAttribute("num") Then slot.Number = slotNode.Attributes("num").Value
                ' Connection type and mode are upper-cased, so "tcp" and "TCP" load the same; the
                ' remaining attributes are copied as given.
                If slotNode.HasAttribute("conn") Then slot.ConnType = slotNode.Attributes("conn").Value.ToUpper
                If slotNode.HasAttribute("mode") Then slot.ConnMode = slotNode.Attributes("mode").Value.ToUpper
                If slotNode.HasAttribute("port") Then slot.Port = slotNode.Attributes("port").Value
                If slotNode.HasAttribute("ip") Then slot.IP = slotNode.Attributes("ip").Value
                If slotNode.HasAttribute("max") Then slot.MaxConnections = slotNode.Attributes("max").Value
                If slotNode.HasAttribute("timeout") Then slot.Timeout = slotNode.Attributes("timeout").Value
                If slotNode.HasAttribute("echo") Then slot.Echo = slotNode.Attributes("echo").Value
                ' Appended after the eleven placeholders; the num attribute is stored but not used
                ' to position the slot.
                Me.Slots.Add(slot)
            Next
        Else

        End If


        'Subscriptions
        Dim subsNode As Xml.XmlElement = DeviceNode.SelectSingleNode("./subscriptions")
        Dim subscription As Subscription
        If Not subsNode Is Nothing Then
            ' For each subscription
            For Each subNode As Xml.XmlElement In subsNode.SelectNodes("./sub")
                subscription = New Subscription
                ' Get slot attributes
                If subNode.HasAttribute("a") Then subscription.SlotA = subNode.Attributes("a").Value
                ' Only SlotB is upper-cased; SlotA and the other attributes are taken as written.
                If subNode.HasAttribute("b") Then subscription.SlotB = subNode.Attributes("b").Value.ToUpper
                If subNode.HasAttribute("cflink") Then subscription.CFLinkID = subNode.Attributes("cflink").Value
                If subNode.HasAttribute("module") Then subscription.Module = subNode.Attributes("module").Value
                If subNode.HasAttribute("txcmd") Then subscription.TXCommandName = subNode.Attributes("txcmd").Value
                If subNode.HasAttribute("rxcmd") Then subscription.RXCommandName = subNode.Attributes("rxcmd").Value
                ' Appended like slots; StartupCommands is not read from XML and keeps only its
                ' placeholders.
                Me.Subscriptions.Add(subscription)
            Next
        Else

        End If

        Dim schedulingNode As Xml.XmlElement = DeviceNode.SelectSingleNode("./scheduling")
        If Not schedulingNode Is Nothing Then
            For Each scheduleNode As Xml.XmlElement In schedulingNode.SelectNodes("./schedule")
            Next
        Else

        End If

        'Rules
        Dim rulesNode As Xml.XmlElement = DeviceNode.SelectSingleNode("./rules")
        If Not rulesNode Is Nothing Then
            ' LoadRules is overridable, and the DeviceBase version returns a new list. Without a
            ' rules node, Rules stays Nothing, since neither constructor assigns it otherwise.
            Me.Rules = LoadRules(rulesNode)
        End If
    End Sub
End Class
