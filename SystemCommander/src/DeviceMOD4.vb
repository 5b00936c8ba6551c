' Describes a device that accepts four modules, in a DIN-rail or a standard variant, and can build
' itself from a saved XML device element. The XML constructor first chains to the variant
' constructor, which sets model, module count, CFLink ID and an empty module list. It then
' overlays any serial settings, appends one module per valid module element through
' CommonCode.LoadModule, and finally loads rules through the inherited LoadRules.
Imports System.Xml
Imports System.IO.Ports
<Serializable()> Public Class DeviceMOD4
    Inherits DeviceBase

    ''' <summary>
    ''' These defaults apply when the XML has no rs232 element or omits a child: RS-232 mode on,
    ''' 115200 baud, no parity, one stop bit, no handshake.
    ''' </summary>
    Public RS232Mode As Boolean = True
    Public RS232Baud As Integer = 115200
    Public RS232Parity As Parity = IO.Ports.Parity.None
    Public RS232StopBits As StopBits = IO.Ports.StopBits.One
    Public RS232FlowControl As Handshake = IO.Ports.Handshake.None

    Public COMMode As String
    Public COMBaud As Integer
    Public COMDataBits As Byte
    Public COMParity As String
    Public COMStopBits As Byte
    Public COMFlowControl As Byte

    Public Targets As New List(Of Target)

    Public Sub New()

    End Sub

    Public Sub New(ByVal Dinrail As Boolean)
        ' The Dinrail flag picks both the model name and the CFLink ID, for example True gives
        ' "DIN-MOD4" and 3.
        Me.Model = IIf(Dinrail, "DIN-MOD4", "MOD4")
        Me.AcceptsModules = 4
        Me.Modules = New List(Of DeviceModuleBase)
        Me.CFLinkID = IIf(Dinrail, 3, 4)
    End Sub

    Public Sub New(ByVal DeviceNode As XmlElement, Optional ByVal Dinrail As Boolean = False)
        Me.New(Dinrail)

        Dim rs232Node As XmlElement = DeviceNode.SelectSingleNode("./rs232")
        If rs232Node IsNot Nothing Then
            If rs232Node.SelectSingleNode("./mode") IsNot Nothing Then
                ' CBool accepts "True", "False" or numeric text such as "1"; any other text throws
                ' InvalidCastException, as CInt does for a non-numeric baud.
                Me.RS232Mode = CBool(rs232Node.SelectSingleNode("./mode").InnerText)
            End If
            If rs232Node.SelectSingleNode("./baud") IsNot Nothing Then
                Me.RS232Baud = CInt(rs232Node.SelectSingleNode("./baud").InnerText)
            End If
            If rs232Node.SelectSingleNode("./parity") IsNot Nothing Then
                ' Matching is exact, so "Odd" or unknown text falls back to no parity; likewise
                ' only "2" gives two stop bits and only "ctsrts" gives RTS/CTS handshaking.
                Select Case rs232Node.SelectSingleNode("./parity").InnerText
                    Case "odd" : Me.RS232Parity = IO.Ports.Parity.Odd
                    Case "even" : Me.RS232Parity = IO.Ports.Parity.Even
                    Case Else : Me.RS232Parity = IO.Ports.Parity.None
                End Select
            End If
            If rs232Node.SelectSingleNode("./stopbits") IsNot Nothing Then
                Select Case rs232Node.SelectSingleNode("./stopbits").InnerText
                    Case "2" : Me.RS232StopBits = IO.Ports.StopBits.Two
                    Case Else : Me.RS232StopBits = IO.Ports.StopBits.One
                End Select
            End If
            If rs232Node.SelectSingleNode("./flowcontrol") IsNot Nothing Then
                Select Case rs232Node.SelectSingleNode("./flowcontrol").InnerText
                    Case "ctsrts" : Me.RS232FlowControl = IO.Ports.Handshake.RequestToSend
                    Case Else : Me.RS232FlowControl = IO.Ports.Handshake.None
                End Select
            End If
        End If

        Dim modulesElement As XmlElement = DeviceNode.SelectSingleNode("./modules")
        If modulesElement IsNot Nothing Then
            For Each moduleElement As XmlElement In modulesElement.SelectNodes("./module")
                ' A module element lacking either attribute is ignored, so Modules can be shorter
                ' than the number of module elements.
                If moduleElement.HasAttribute("model") And moduleElement.HasAttribute("number") Then
                    Dim moduleBase As New DeviceModuleBase
                    moduleBase = CommonCode.LoadModule(moduleElement)
                    Me.Modules.Add(moduleBase)
                End If
            Next
        End If

        Dim rulesNode As XmlElement = DeviceNode.SelectSingleNode("./rules")
        If rulesNode IsNot Nothing Then
            Me.Rules = Me.LoadRules(rulesNode)
        End If
    End Sub
End Class
