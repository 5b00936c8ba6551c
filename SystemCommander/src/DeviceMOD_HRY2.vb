' Models a two-port latching relay module whose ports are numbered 1 and 2 on construction. The
' XML constructor chains to the default one, then for each port element copies the power-on state,
' location, function, description and notes onto the port chosen by its number attribute.
Imports System.Xml
<Serializable()> Public Class DeviceMOD_HRY2
    Inherits DeviceModuleBase

    Public Ports() As DeviceCommon.Port_RelayLatching = {New DeviceCommon.Port_RelayLatching, New DeviceCommon.Port_RelayLatching}

    Public Sub New()
        Me.Model = "MOD-HRY2"
        Me.NumPorts = 2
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
                    Dim port As New DeviceCommon.Port_RelayLatching
                    ' The 1-based number picks the slot, e.g. number="2" gives index 1; a number
                    ' outside 1 to 2 raises IndexOutOfRangeException, and non-numeric text raises
                    ' InvalidCastException.
                    port = Me.Ports(CInt(portElement.Attributes("number").Value) - 1)

                    port.Number = CInt(portElement.Attributes("number").Value)
                    If portElement.SelectSingleNode("./pow") IsNot Nothing Then
                        ' The pow text goes through CInt, so "1" gives 1 and non-numeric text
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
