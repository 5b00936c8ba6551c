' Models a four-port serial module whose ports are numbered 1 to 4 on construction. The XML
' constructor chains to the default one, then, for each port element, copies location, function,
' description and notes onto the port chosen by its number attribute.
Imports System.Xml
<Serializable()> Public Class DeviceMOD_COM4
    Inherits DeviceModuleBase

    Public Ports() As DeviceCommon.Port_COM = {New DeviceCommon.Port_COM, New DeviceCommon.Port_COM, New DeviceCommon.Port_COM, New DeviceCommon.Port_COM}

    Public Sub New()
        Me.Model = "MOD-COM4"
        Me.NumPorts = 4
        Me.ModuleType = "Serial"
        For i = 0 To NumPorts - 1
            Ports(i).Number = i + 1
        Next
    End Sub

    Public Sub New(ByVal ModuleNode As XmlElement)
        Me.New
        Dim portsNode As XmlElement = ModuleNode.SelectSingleNode("./ports")
        If portsNode IsNot Nothing Then
            For Each portElement As XmlElement In portsNode.SelectNodes("./port")
                If portElement.HasAttribute("number") Then
                    Dim port As New DeviceCommon.Port_COM
                    ' The 1-based number picks the slot, e.g. number="3" gives index 2; a number
                    ' outside 1 to 4 raises IndexOutOfRangeException, and non-numeric text raises
                    ' InvalidCastException.
                    port = Me.Ports(CInt(portElement.Attributes("number").Value) - 1)

                    port.Number = CInt(portElement.Attributes("number").Value)
                    ' Each child element is optional; a missing one leaves that field of the port
                    ' unchanged.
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
