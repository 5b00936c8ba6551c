' Models a two-port relay module that sets its model and port count and numbers its ports 1 and 2.
' The XML constructor chains to the default one, then for each port element copies power-on state,
' location, function, description and notes onto the port chosen by its number attribute.
Imports System.Xml
<Serializable()> Public Class DeviceMOD_NRY2
    Inherits DeviceModuleBase

    Public Ports() As DeviceCommon.Port_Relay = {New DeviceCommon.Port_Relay, New DeviceCommon.Port_Relay}

    Public Sub New()
        Me.Model = "MOD-NRY2"
        Me.NumPorts = 2
        For i = 0 To NumPorts - 1
            Ports(i).Number = i + 1
        Next
    End Sub

    Public Sub New(ByVal ModuleNode As XmlElement)
        Me.New()
        Dim portsNode As XmlElement = ModuleNode.SelectSingleNode("./ports")
        If portsNode IsNot Nothing Then
            For Each portElement As XmlElement In portsNode.SelectNodes("./port")
                If portElement.HasAttribute("number") Then
                    Dim port As New DeviceCommon.Port_Relay
                    ' The 1-based number picks the slot, e.g. number="1" gives index 0; a number
                    ' outside 1 to 2 raises IndexOutOfRangeException, and non-numeric text raises
                    ' InvalidCastException.
                    port = Me.Ports(CInt(portElement.Attributes("number").Value) - 1)

                    port.Number = CInt(portElement.Attributes("number").Value)
                    If portElement.SelectSingleNode("./pow") IsNot Nothing Then
                        ' The pow text goes through CInt, so non-numeric text throws; every child
                        ' is optional, and a missing one leaves that field unchanged.
                        port.PowerOnState = CInt(portElement.SelectSingleNode("./pow").InnerText)
                    End If
                    If portElement.SelectSingleNode("./location") IsNot Nothing Then
                        port.Location = portElement.SelectSingleNode("./location").InnerText
                    End If
                    If portElement.SelectSingleNode("./function") IsNot Nothing Then
                        port.Function = portElement.SelectSingleNode("./function").InnerText
                    End If
                    If portElement.SelectSingleNode("./desc") IsNot Nothing Then
                        port.Description = portElement.SelectSingleNode("./desc").InnerText
                    End If
                    If portElement.SelectSingleNode("./notes") IsNot Nothing Then
                        port.Notes = portElement.SelectSingleNode("./notes").InnerText
                    End If
                End If
            Next
        End If
    End Sub
End Class
