' Models an eight-port relay module whose ports are numbered 1 to 8 on construction. The XML
' constructor chains to the default one, then for each port element copies the power-on state,
' location, function, description and notes onto the port chosen by its number attribute.
Imports System.Xml
<Serializable()> Public Class DeviceMOD_LRY8
    Inherits DeviceModuleBase

    Public Ports() As DeviceCommon.Port_Relay = {New DeviceCommon.Port_Relay, New DeviceCommon.Port_Relay, New DeviceCommon.Port_Relay, New DeviceCommon.Port_Relay, New DeviceCommon.Port_Relay, New DeviceCommon.Port_Relay, New DeviceCommon.Port_Relay, New DeviceCommon.Port_Relay}

    Public Sub New()
        Me.Model = "MOD-LRY8"
        Me.NumPorts = 8
        Me.ModuleType = "Relay"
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
                    ' The 1-based number picks the slot, e.g. number="8" gives index 7; a number
                    ' outside 1 to 8 raises IndexOutOfRangeException, and non-numeric text raises
                    ' InvalidCastException.
                    port = Me.Ports(CDbl(portElement.Attributes("number").Value) - 1)

                    port.Number = CInt(portElement.Attributes("number").Value)
                    If portElement.SelectSingleNode("./pow") IsNot Nothing Then
                        ' The pow text goes through CInt, so "0" gives 0 and non-numeric text
                        ' throws; this and the other children are optional, and a missing one
                        ' leaves that field unchanged.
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
