Imports System.Xml
''' <summary>
''' Infrared module with eight ports, numbered 1 to 8 at indexes 0 to 7.
''' </summary>
<Serializable()> Public Class DeviceMOD_IR8
    Inherits DeviceModuleBase

    ''' <summary>
    ''' Eight port instances are created when the object is initialised, and the default constructor
    ''' numbers them.
    ''' </summary>
    Public Ports() As DeviceCommon.Port_IR = {New DeviceCommon.Port_IR, New DeviceCommon.Port_IR, New DeviceCommon.Port_IR, New DeviceCommon.Port_IR, New DeviceCommon.Port_IR, New DeviceCommon.Port_IR, New DeviceCommon.Port_IR, New DeviceCommon.Port_IR}

    ''' <summary>
    ''' Sets the fixed module identity, then numbers each port as its index plus one, so index 0
    ''' becomes port 1. NumPorts must not exceed the eight array entries, or the loop throws.
    ''' </summary>
    Public Sub New()
        Me.Model = "MOD-IR8"
        Me.NumPorts = 8
        Me.ModuleType = "IR"
        For i = 0 To NumPorts - 1
            Ports(i).Number = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Runs the default constructor first, then copies values from each port element under ports
    ''' onto the matching default port. A missing ports node, or a port without a number attribute,
    ''' leaves the defaults unchanged.
    ''' </summary>
    Public Sub New(ByVal ModuleNode As XmlElement)
        Me.New
        Dim portsNode As XmlElement = ModuleNode.SelectSingleNode("./ports")
        If portsNode IsNot Nothing Then
            For Each portElement As XmlElement In portsNode.SelectNodes("./port")
                If portElement.HasAttribute("number") Then
                    Dim port As New DeviceCommon.Port_IR
                    ' The index comes from the 1-based number attribute minus one, so number 3
                    ' addresses index 2. A value outside 1 to 8 throws.
                    port = Me.Ports(CDbl(portElement.Attributes("number").Value) - 1)

                    ' For a whole number from 1 to 8, this writes back the same number that the
                    ' default constructor set.
                    port.Number = CInt(portElement.Attributes("number").Value)
                    ' A missing element leaves the matching port field unchanged.
                    If portElement.SelectSingleNode("./location") IsNot Nothing Then
                        ' InnerText joins the text of any nested child nodes.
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
