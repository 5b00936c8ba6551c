' Manages the link to the CFLink bus and discovers the devices on it. GoOnline picks serial, UDP
' or TCP from the settings and attaches IncomingCFLinkData to that transport. SendToCFLink routes
' each outgoing message the same way and reports it to OutgoingCFLink. WatchComPort polls the
' serial port and calls OnlineStatusChanged, which updates the UI and clicks btnScan. ScanNetworks
' or ScanSerial then send WHO queries with timed pauses on ScanWait and raise FinishScanning; its
' handler shows the conflict dialog and calls UpdateTreeIcons. These members share Online,
' CurrentNetwork, Networks, ConflictDeviceList, m_Scanning and ScanWait.
Imports System.Web
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json
Imports System.Threading
Imports System.Net
Imports RestSharp

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    'Basic comm threads

    Public Sub UpdateTreeIcons()
        ' Tree nodes belong to the UI thread, so a call from any other thread is re-run there with
        ' Invoke, which blocks the caller until it finishes.
        If Me.InvokeRequired Then
            Dim d As dlgUpdateTreeIcons = AddressOf UpdateTreeIcons
            Me.Invoke(d)
        Else
            ' With no firmware models loaded, no node is touched.
            If FormFirmwareDownloader.Models.Count > 0 Then
                'iterate through firmware versions and icons to update
                For Each netNode As TreeNode In treeDevices.Nodes

                    ' The tree has two levels: network nodes, each holding device nodes whose Tag
                    ' is the DeviceBase.
                    For Each deviceNode As TreeNode In netNode.Nodes
                        Dim device As DeviceBase = deviceNode.Tag
                        Dim model = FormFirmwareDownloader.GetModelByName(device.Model)
                        If model IsNot Nothing Then
                            'compare
                            Dim beta As Boolean = False
                            ' A trailing "a" or "b" marks a pre-release and is removed so Version
                            ' can parse the rest. For example, "2.1.3b" becomes "2.1.3" with beta
                            ' True. The trimmed text is written back to the device, so later calls
                            ' see no suffix.
                            If device.AppVersion.EndsWith("b") OrElse device.AppVersion.EndsWith("a") Then
                                device.AppVersion = device.AppVersion.Substring(0, device.AppVersion.Length - 1)
                                beta = True
                            End If
                            ' Version accepts only dotted numeric text; anything else throws here.
                            Dim vFW As New Version(device.AppVersion)
                            ' Entry 0 of the model's versions is the one compared. An update is
                            ' flagged when it is higher, or when it is equal and released while
                            ' the device runs a pre-release. For example, a listed 2.1.3 release
                            ' against a device on 2.1.3b is flagged.
                            If model.versions(0).version > vFW Or (model.versions(0).version = vFW And Not model.versions(0).beta And beta) Then
                                ' Image 2 of the tree's image list is the "update available" icon.
                                deviceNode.ImageIndex = 2
                                deviceNode.SelectedImageIndex = 2
                                deviceNode.BackColor = Color.BlanchedAlmond
                                deviceNode.ToolTipText = "Firmware Update Available!"

                                ' A notification is raised for each outdated device on every call,
                                ' so repeated calls repeat it.
                                ShowNotification("Contoso Firmware", "New firmware available" & Environment.NewLine & "Model: " & model.model & Environment.NewLine & "CFLink ID: " & Integer2HexString(device.CFLinkID))
                            End If
                        End If
                    Next

                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' The \xF4 and \xF5\xF5 sequences are matched as literal backslash text, not as bytes. The
    ''' greedy group runs to the last \xF5\xF5 on the same line. Text without that shape passes
    ''' through unchanged.
    ''' </summary>
    Public Sub SendToCFLinkRAW(ByVal msg As String, Optional ByVal IsBroadcast As Boolean = False)
        'Convert escaped string "\xF4MySTRING\xF5\xF5" -> "\xF4ÅMySTRINGÅ\xF5\xF5"
        'string must have the exact format to convert
        msg = Regex.Replace(msg, "\\xF4(.*)\\xF5\\xF5", "\xF4Å$1Å\xF5\xF5", RegexOptions.Multiline)
        ' Sending, routing and the terminal echo are all left to SendToCFLink.
        SendToCFLink(msg, IsBroadcast)
    End Sub
    ''' <summary>
    ''' While Online is False the message is dropped without notice, as it is for an unrecognised
    ''' mode. On TCP the connection is used as GoOnline left it. Every message that is sent is
    ''' reported to OutgoingCFLink with its endpoint.
    ''' </summary>
    Public Sub SendToCFLink(ByVal msg As String, Optional ByVal IsBroadcast As Boolean = False)
        If Online Then
            Select Case My.Settings.ConnectionMode
                Case "Serial"
                    'Typically would use IAsyncResult as this is waiting forever
                    Thread.Sleep(20)

                    ' The 20 ms sleep before each write spaces consecutive serial messages and
                    ' blocks the calling thread for that time.
                    CFLinkSerial.SendMsg(msg)
                    'Raise event for terminal
                    OutgoingCFLink(My.Settings.COMPort, msg)
                Case "Ethernet"
                    If My.Settings.EthernetMode = "UDP" Then
                        'handle udp connection switching between broadcast and specified PC IP
                        If IsBroadcast Then
                            'currently broadcast mode
                            'make sure broadcast mode is active
                            Try
                                ' The broadcast path closes and reinitialises the socket on every
                                ' send, even when it is already broadcasting. Any error from Close
                                ' is ignored.
                                CFLinkUDP.Close()
                            Catch ex As Exception

                            End Try
                            CFLinkUDP.IsBroadcast = True
                            ' Broadcasts go out from the address of the adapter named in the
                            ' settings.
                            CFLinkUDP.IPAddress = GetAdapterIPAddress(GetAdapterByName(My.Settings.AdapterName)).ToString
                            CFLinkUDP.Port = My.Settings.EthernetPort
                            CFLinkUDP.Init()
                            CFLinkUDP.SendMsg(msg)
                            'Raise event for terminal
                            OutgoingCFLink(CFLinkUDP.IPAddress, msg)
                        Else
                            ' Point-to-point reopens only when the target differs from
                            ' CurrentNetwork's address, so repeated sends to one network reuse the
                            ' socket. CurrentNetwork must be set before this point.
                            If CFLinkUDP.IPAddress <> CurrentNetwork.IPAddress Then
                                'point-to-point mode
                                'make sure point-to-point mode is active
                                Try
                                    CFLinkUDP.Close()
                                Catch ex As Exception

                                End Try
                                CFLinkUDP.IsBroadcast = False
                                ' The port stays whatever was set before; only the address and
                                ' mode change.
                                CFLinkUDP.IPAddress = CurrentNetwork.IPAddress
                                CFLinkUDP.Init()
                            End If
                            CFLinkUDP.SendMsg(msg)
                            'Raise event for terminal
                            OutgoingCFLink(CFLinkUDP.IPAddress, msg)
                        End If
                    ElseIf My.Settings.EthernetMode = "TCP" Then
                        'make sure point-to-point mode is active and init'd
                        CFLinkTCP.SendMsg(msg)
                        'Raise event for terminal
                        OutgoingCFLink(CFLinkTCP.IPAddress, msg)
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Returns False when the settings cannot be used, otherwise True. The serial branch only
    ''' creates the port object and attaches the handler; WatchComPort opens it and sets Online. The
    ''' Ethernet branches set Online at once.
    ''' </summary>
    Public Function GoOnline() As Boolean
        If My.Settings.ConnectionMode = "Serial" Then
            ' A serial port name must begin with "COM"; any other value fails without changing
            ' state.
            If Not My.Settings.COMPort.StartsWith("COM") Then Return False
            If CFLinkSerial Is Nothing Then CFLinkSerial = New SerialComms
            'Use receive event so we know when the data was received
            AddHandler CFLinkSerial.DataReceived, AddressOf IncomingCFLinkData
        ElseIf My.Settings.EthernetMode = "UDP" Then

            'wait for adapter to be selected
            While My.Settings.AdapterName = ""
                ' The prompt and settings dialog repeat until an adapter is chosen. Cancel, or
                ' leaving UDP mode in the dialog, returns False.
                If MsgBox("Please select an Ethernet Adapter in Network Settings.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                    Return False
                End If
                mnuSettings.PerformClick()
                If My.Settings.ConnectionMode = "Serial" Or My.Settings.EthernetMode <> "UDP" Then
                    Return False
                End If
            End While
            Online = True

            If CFLinkUDP Is Nothing Then CFLinkUDP = New UDPComms
            'Use receive event so we know when the data was received
            'default to broadcast
            CFLinkUDP.IsBroadcast = True
            CFLinkUDP.Port = My.Settings.EthernetPort
            ' Broadcast is the default, so the first scan reaches every bridge reachable through
            ' the chosen adapter.
            CFLinkUDP.IPAddress = GetAdapterIPAddress(GetAdapterByName(My.Settings.AdapterName)).ToString
            CFLinkUDP.Init()
            ' Each call adds another subscription, and GoOffline removes one, so calls are
            ' expected in pairs.
            AddHandler CFLinkUDP.DataReceived, AddressOf IncomingCFLinkData

        ElseIf My.Settings.EthernetMode = "TCP" Then
            Online = True
            If CFLinkTCP Is Nothing Then CFLinkTCP = New TCPCComms
            'Use receive event so we know when the data was received
            CFLinkTCP.IPAddress = My.Settings.TCPIP
            CFLinkTCP.Port = My.Settings.TCPPort
            CFLinkTCP.Init()
            AddHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
            ' Besides data, TCP also reports connection changes and errors to this form.
            AddHandler CFLinkTCP.ConnectionChange, AddressOf TCPConnectionChange
            AddHandler CFLinkTCP.Error, AddressOf CommsError

        End If
        Return True
    End Function
    Public Function GoOffline() As Boolean
        Online = False
        CurrentNetwork = Nothing
        ' The settings may have changed since GoOnline (Connection Settings, Connect via TCP), so
        ' every transport's handler goes; the one to close is chosen from the current settings. The
        ' serial port is not closed here.
        If CFLinkSerial IsNot Nothing Then RemoveHandler CFLinkSerial.DataReceived, AddressOf IncomingCFLinkData
        ' CFLinkUDP and CFLinkTCP are dereferenced without a Nothing check, so both objects must
        ' already exist when this runs.
        RemoveHandler CFLinkUDP.DataReceived, AddressOf IncomingCFLinkData
        RemoveHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
        If My.Settings.ConnectionMode <> "Serial" Then
            If My.Settings.EthernetMode = "UDP" Then CFLinkUDP.Close() Else CFLinkTCP.Close()
        End If
        Return True
    End Function
    ''' <summary>
    ''' Polls about once a second until the COM port setting is cleared or an open fails, then
    ''' reports offline. While CFLinkSerial is Nothing, the loop only sleeps.
    ''' </summary>
    Public Sub WatchComPort()
        Dim onlineEventFired As Boolean
        While True
            Try
                If CFLinkSerial IsNot Nothing Then
                    If My.Settings.COMPort = "" Then Exit While
                    If Not CFLinkSerial.SerialPort.IsOpen And My.Settings.COMPort <> "" Then
                        ' After a successful open, Exit Try skips the status check, so the online
                        ' report arrives on the next pass about a second later.
                        If CFLinkSerial.Open(My.Settings.COMPort) Then
                            Exit Try
                        Else
                            onlineEventFired = False
                            Exit While
                        End If
                    End If
                    ' onlineEventFired limits the online report to once per open.
                    If CFLinkSerial.SerialPort.IsOpen And Not onlineEventFired Then
                        OnlineStatusChanged(True)
                        onlineEventFired = True
                    End If
                End If
            Catch ex As Exception
                ' An exception reports offline but keeps polling.
                OnlineStatusChanged(False)
            End Try
            Threading.Thread.Sleep(1000)
        End While
        OnlineStatusChanged(False)
    End Sub
    ''' <summary>
    ''' Any thread may call this; the work runs on the UI thread. True enables the online controls
    ''' and clicks btnScan. False stops scanning and resets the UI to offline.
    ''' </summary>
    Public Sub OnlineStatusChanged(ByVal status As Boolean)
        If Me.InvokeRequired Then
            ' It's on a different thread, so use Invoke.
            Dim d As New StatusUpdateDelegate(AddressOf OnlineStatusChanged)
            Me.Invoke(d, New Object() {status})
        Else
            Online = status
            If status Then
                mnuGoOnline.Enabled = False
                mnuGoOffline.Enabled = True
                mnuUpdateFirmwareMulti.Enabled = True
                mnuUpdateFirmwareSingle.Enabled = True
                If My.Settings.ConnectionMode = "Serial" Then
                    btnOnlineState.Text = "ONLINE: " & CFLinkSerial.SerialPort.PortName
                    txtTestIPAddress.Text = CFLinkSerial.SerialPort.PortName
                    txtTestIPAddress.Enabled = False
                    lblTestIP.Text = "Serial Port"
                Else
                    ' For Ethernet, the network is cleared here and chosen again by the scan.
                    CurrentNetwork = Nothing
                    txtTestIPAddress.Text = My.Settings.TestSendIPAddress
                    txtTestIPAddress.Enabled = True
                    lblTestIP.Text = "IP Address"
                    btnOnlineState.Text = "ONLINE: " & My.Settings.EthernetMode
                End If
                btnOnlineState.ForeColor = Color.Green
                btnOnlineState.Image = ImageList1.Images(1)
                btnOnlineState.Checked = True
                btnScan.Enabled = True
                btnSend.Enabled = True
                btnTestCFLink.Enabled = True
                ' The scan starts through the button, the same path as a user click.
                btnScan.PerformClick()
            Else
                Try
                    m_Scanning = False
                    ' Abort errors, for example when no scanner has started, are ignored.
                    m_Scanner.Abort()
                Catch ex As Exception

                End Try
                mnuGoOnline.Enabled = True
                mnuGoOffline.Enabled = False
                mnuUpdateFirmwareMulti.Enabled = False
                mnuUpdateFirmwareSingle.Enabled = False
                mnuNetwork.Enabled = True
                btnOnlineState.Text = "OFFLINE"
                btnOnlineState.ForeColor = Color.Red
                btnOnlineState.Image = ImageList1.Images(0)
                btnOnlineState.Checked = False
                lblDeviceModel.Text = ""
                lblDeviceDesc.Text = ""
                lblMessage.Visible = False
                tabMain.Visible = False

                btnScan.Enabled = False
                btnSend.Enabled = False
                btnTestCFLink.Enabled = False


                ' Blocks the UI thread for up to 200 ms, or less if ScanWait is signalled, before
                ' the tree is cleared.
                ScanWait.WaitOne(200)
                treeDevices.Nodes.Clear()
                If My.Settings.ConnectionMode = "Serial" Then
                    Try
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs in stages recorded in EthernetStep. First it broadcasts to find LAN bridges and solo
    ''' units. Then it queries the modules behind each one. ScanWait serves as a timed pause between
    ''' queries.
    ''' </summary>
    Public Sub ScanNetworks()
        EthernetStep = EthernetSteps.ScanAll

        Networks.Clear()
        EthernetDevices.DeviceList.Clear()
        ConflictDeviceList.Clear()
        ScanWait.Reset()
        ' Address 255 with the broadcast flag reaches every unit; each query waits up to 1 s for
        ' replies.
        SendToCFLink(BuildCFLinkCommand(255, "QLANWHO", ""), True)
        ScanWait.WaitOne(1000)
        SendToCFLink(BuildCFLinkCommand(255, "QSOLWHO", ""), True)
        ScanWait.WaitOne(1000)

        ' When nothing answers, discovery waits up to 6 s in total.
        If EthernetDevices.DeviceList.Count = 0 Then
            'didnt find a network device. wait up to 4 extra seconds
            ScanWait.WaitOne(4000)
        End If
        'only scan further networks if a network device was found
        If EthernetDevices.DeviceList.Count > 0 Then
            EthernetStep = EthernetSteps.ScanEachLAN
            For i As Integer = 0 To EthernetDevices.DeviceList.Count - 1
                Dim netdev As Object
                ' Any model other than "LANBridge" is cast to DeviceCFSolo. netdev is Object, so
                ' IPAddress and CFLinkID are resolved at run time.
                If EthernetDevices.DeviceList(i).Model = "LANBridge" Then
                    netdev = CType(EthernetDevices.DeviceList(i), DeviceLANBridge)
                Else
                    netdev = CType(EthernetDevices.DeviceList(i), DeviceCFSolo)
                End If
                ' Networks are keyed by IP address, so a unit found twice adds only one network.
                CurrentNetwork = GetNetwork(netdev.IPAddress)
                If CurrentNetwork Is Nothing Then
                    CurrentNetwork = New CFLinkNetwork
                    CurrentNetwork.CFLinkID = netdev.CFLinkID
                    CurrentNetwork.IPAddress = netdev.IPAddress
                    CurrentNetwork.Name = netdev.IPAddress
                    CurrentNetwork.ConflictIDList.Clear()
                    CurrentNetwork.DeviceList.Clear()
                    Networks.Add(CurrentNetwork)
                    CurrentNetwork.AddDeviceObject(netdev, False)
                End If
                ' Nodes are added only while m_Scanning is still True, so a stopped scan adds
                ' nothing more.
                If m_Scanning Then
                    msTreeAddNode(0, Nothing, Nothing)
                    msTreeAddNode(1, netdev, Nothing)
                End If

                ' These queries are not broadcast, so SendToCFLink points the UDP socket at
                ' CurrentNetwork's address. There are 200 ms between queries and 1 s after the
                ' last one.
                SendToCFLink(BuildCFLinkCommand(255, "QMINWHO", ""), False) 'scan ethernet modules
                ScanWait.WaitOne(200)
                SendToCFLink(BuildCFLinkCommand(255, "QIRBWHO", ""), False) 'Scan for IR Blaster Modules
                ScanWait.WaitOne(200)
                SendToCFLink(BuildCFLinkCommand(255, "QSWXWHO", ""), False) ' Scan for Switcher Modules
                ScanWait.WaitOne(200)
                SendToCFLink(BuildCFLinkCommand(255, "QMODWHO", ""), False)
                ScanWait.WaitOne(1000)

                EthernetStep = EthernetSteps.ResolveConflicts
                If CurrentNetwork.ConflictIDList.Count > 0 Then
                    For Each ID As Integer In CurrentNetwork.ConflictIDList
                        Dim DeviceList As List(Of DeviceBase) = CurrentNetwork.GetDevicesByID(ID)
                        For Each dev As DeviceBase In DeviceList
                            ConflictDeviceList.Add(dev)
                        Next
                    Next
                End If

                ' The loop stops at the first network with conflicts. Later networks are then not
                ' queried, and CurrentNetwork stays the one the conflict dialog uses.
                If ConflictDeviceList.Count > 0 Then Exit For
            Next

        End If
        RaiseEvent FinishScanning()
    End Sub
    ''' <summary>
    ''' A serial link is a single bus, so all queries go out in one pass to one network, including
    ''' the extra QIRLWHO query. The whole pass waits about 2.2 s at most.
    ''' </summary>
    Public Sub ScanSerial()
        SerialStep = SerialSteps.ScanAll
        Networks.Clear()
        EthernetDevices.DeviceList.Clear()
        ConflictDeviceList.Clear()
        ' This network is not added to Networks; it is reached only through CurrentNetwork.
        CurrentNetwork = New CFLinkNetwork
        CurrentNetwork.Name = "CFLink Network - Serial"
        CurrentNetwork.ConflictReplyList.Clear()
        msTreeAddNode(0, Nothing, Nothing)
        ScanWait.Reset()
        SendToCFLink(BuildCFLinkCommand(255, "QLANWHO", ""), True)
        ' This pause is a fixed Sleep, so a signal on ScanWait cannot shorten it.
        Thread.Sleep(200)
        SendToCFLink(BuildCFLinkCommand(255, "QSOLWHO", ""), True)
        ScanWait.WaitOne(200)
        SendToCFLink(BuildCFLinkCommand(255, "QMINWHO", ""), False) 'scan ethernet modules
        ScanWait.WaitOne(200)
        SendToCFLink(BuildCFLinkCommand(255, "QIRBWHO", ""), False) 'Scan for IR Blaster Modules
        ScanWait.WaitOne(200)
        SendToCFLink(BuildCFLinkCommand(255, "QSWXWHO", ""), False) ' Scan for Switcher Modules
        ScanWait.WaitOne(200)
        SendToCFLink(BuildCFLinkCommand(255, "QMODWHO", ""), False)
        ScanWait.WaitOne(1000)
        SendToCFLink(BuildCFLinkCommand(255, "QIRLWHO", ""), False)
        ScanWait.WaitOne(200)


        SerialStep = SerialSteps.ResolveConflicts
        If CurrentNetwork.ConflictIDList.Count > 0 Then
            For Each ID As Integer In CurrentNetwork.ConflictIDList
                Dim DeviceList As List(Of DeviceBase) = CurrentNetwork.GetDevicesByID(ID)
                For Each dev As DeviceBase In DeviceList
                    ConflictDeviceList.Add(dev)
                Next
            Next
        End If

        RaiseEvent FinishScanning()
    End Sub
    ''' <summary>
    ''' Runs when a scan finishes. It restores the controls disabled during the scan, resolves ID
    ''' conflicts through a dialog and then refreshes the firmware icons.
    ''' </summary>
    Public Sub FinishScanningHandler()
        Try
            If Me.InvokeRequired Then
                ' It's on a different thread, so use Invoke.
                Dim d As New FinishScanningDelegate(AddressOf FinishScanningHandler)
                Me.Invoke(d)
            Else
                'its on the right thread
                ' Mono can fail (and end the process) aborting the scanner waiting in this Invoke; it ends by itself once this returns.
                If Type.GetType("Mono.Runtime") Is Nothing Then m_Scanner.Abort()
                ' Each scan adds this handler again; without the abort above the earlier copies would run too.
                RemoveHandler Me.FinishScanning, AddressOf Me.FinishScanningHandler
                ' Clearing m_Scanning stops any late tree additions from the scan.
                m_Scanning = False
                'enable/disable things that are disabled while scanning
                mnuNetwork.Enabled = True
                btnScan.Enabled = True
                treeDevices.Enabled = True
                ' One conflicting LAN bridge stops the handler before the dialog and before the
                ' icon refresh.
                If ConflictDeviceList.Count > 0 Then
                    For Each dev As DeviceBase In ConflictDeviceList
                        If dev.Model = "LANBridge" Then
                            MsgBox("A LAN Bridge was discovered with a conflicting CFLink ID." & Environment.NewLine & _
                                   "You must change the CFLink ID of the LAN Bridge before System Commander can automatically resolve other ID conflicts.")
                            Exit Sub
                        End If
                    Next
                    Dim frm As New frmDeviceConflict
                    frm.NetworkName = CurrentNetwork.Name
                    frm.ConflictDeviceList = ConflictDeviceList
                    ' The dialog receives the IDs already in use on the network so it can choose
                    ' free ones.
                    frm.UsedIDList = CurrentNetwork.DeviceIDList
                    AddHandler frm.OutgoingCFLink, AddressOf OutgoingCFLink
                    ' OK from the dialog starts a new scan to confirm the changed IDs.
                    If frm.ShowDialog(Me) = DialogResult.OK Then btnScan.PerformClick()
                    frm.Dispose()
                End If
                ' This already runs on the UI thread, so UpdateTreeIcons updates the tree
                ' directly.
                UpdateTreeIcons()
            End If
        Catch tae As ThreadAbortException

        Catch ex As Exception
            ' A ThreadAbortException is ignored without logging. Any other error is logged, and
            ' the handler stops at the point of failure.
            WriteToLog("SCANNING ERROR: " & ex.ToString, True)
        End Try
    End Sub

End Class
