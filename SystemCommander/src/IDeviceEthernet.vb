''' <summary>
''' Exposes a device's network settings as read-write string properties, plus a Boolean DHCP flag.
''' </summary>
Public Interface IDeviceEthernet
    Property IPAddress() As String
    Property Subnet() As String
    Property Gateway() As String
    Property DNS() As String
    Property MAC() As String
    Property DHCP() As Boolean
End Interface
