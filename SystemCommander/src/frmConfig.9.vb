' Decodes each reply that a CFLink device sends back and applies it to this form's state. The
' command string is split into a module code and a command code, and every reply of at least four
' characters is first passed to IncomingCFLink. Replies whose command starts with T, C or Q stop
' there; the rest are dispatched on the command code. Read and write handshakes set AckWait (and
' sometimes FirmwareWait) so whatever is waiting on them can go on. WHO replies create or refresh
' device entries in the networks and the device tree, and configuration or status replies fill
' fields of the device objects held by the form and then call the matching display routine.
Imports System.Threading
Imports System.Web
Imports Newtonsoft.Json.Linq
Imports System.Net.Mail
Imports System.Net

Imports SystemCommander.CommonCode
Imports SystemCommander.frmMain
Imports SystemCommander.DeviceCommon


Partial Public Class frmConfig
    Inherits Form

    ''' <summary>
    ''' Address is the reply's origin, compared with CurrentNetwork.Name in Ethernet mode. CFLinkID
    ''' is the replying device's ID. Command is the prefixed module-and-command code, and Data is a
    ''' payload split on colons, commas or pipes depending on the command.
    ''' </summary>
    Sub IncomingCFLinkData(ByVal Address As String, ByVal CFLinkID As Integer, ByVal Command As String, ByVal Data As String)
        ' The Catch block is empty, so any exception ends the handler with no log and no further
        ' processing. This covers a payload with too few fields, a missing CurrentNetwork or a
        ' failed string-to-number conversion, and whatever fields were assigned before the
        ' exception keep their new values.
        Try
            ' At least four characters are needed so that the module code can be cut from
            ' positions 1 to 3. A command of exactly four characters passes this check, but its
            ' command code is empty, matches no Case and so does nothing after IncomingCFLink.
            If Command.Length < 4 Then
                Exit Sub
            End If

            ' The first character is a prefix that is skipped here. For example, "xLANWHO" gives
            ' module "LAN" and command "WHO". The module code picks the device family in the
            ' nested Select blocks, and the command code picks the outer Case.
            Dim m_Module As String = Command.Substring(1, 3)
            Dim m_Command As String = Command.Substring(4)
            ' IncomingCFLink runs for every reply, including the T, C and Q prefixed ones that are
            ' dropped just below.
            IncomingCFLink(Address, CFLinkID, Command, m_Module, m_Command, Data)

            ' These prefixes are only passed to IncomingCFLink. Handshakes, scans and display
            ' updates below react only to the other prefixes.
            If Command.StartsWith("T") Or Command.StartsWith("C") Or Command.StartsWith("Q") Then
                Exit Sub
            End If

            Select Case m_Command
                Case "ERR"
                    ' Only the first colon field is used; it is looked up as an ErrorCode in the
                    ' first table of ErrorDS.
                    Dim ErrString() As String = Data.Split(":")

                    Dim ErrRows() As DataRow
                    ' DataTable.Select returns an empty array when nothing matches, so an unknown
                    ' code logs nothing. The second column of the first match is the logged text.
                    ErrRows = ErrorDS.Tables(0).Select("ErrorCode = '" & ErrString(0) & "'")
                    If ErrRows IsNot Nothing AndAlso ErrRows.Length > 0 Then
                        Log("ERROR: " & ErrRows(0).Item(1), True)
                    End If

                Case "IRR"
                    ' IRR, RLR, RRR and SCR follow the same paged read. The first non-END reply
                    ' carries the record count, each later reply carries one record, and "END"
                    ' closes the read. Every step sets AckWait so the waiting sender can request
                    ' the next record.
                    If Data = "END" Then
                        AckWait.Set()
                        ' Resetting m_FirstRecordRead lets the next read treat its first reply as
                        ' a count again. Because all four read commands share this flag, only one
                        ' such read can be in progress at a time.
                        m_FirstRecordRead = False
                        m_Querying = False
                        m_QueryDone = True
                    Else
                        If m_FirstRecordRead = False Then
                            ' The count arrives as a string and is stored in m_NoofRecord. Its
                            ' conversion follows the field's declared type.
                            m_NoofRecord = Data
                            m_FirstRecordRead = True
                            AckWait.Set()
                        Else
                            ' IR records are kept one list entry per reply, while the other three
                            ' reads join their records into a single string.
                            m_IRFileRecord.Add(Data)
                            AckWait.Set()
                        End If
                    End If
                Case "IRW"
                    ' A write step is confirmed only by "ACK". Any other reply leaves AckWait
                    ' unset, so the sender keeps waiting.
                    If Data = "ACK" Then
                        AckWait.Set()
                    End If

                ' Unlike the write replies, a delete reply releases the waiter whatever its data.
                Case "RLD"
                    AckWait.Set()

                Case "RLR"
                    ' Same paged read as IRR; the records are joined into m_RLSString.
                    If Data = "END" Then
                        AckWait.Set()
                        m_FirstRecordRead = False
                        m_Querying = False
                        m_QueryDone = True
                    Else
                        If m_FirstRecordRead = False Then
                            m_NoofRecord = Data
                            m_FirstRecordRead = True
                            AckWait.Set()
                        Else
                            ' Records are joined with no separator, so each record must carry its
                            ' own delimiters if the joined text is to be split later.
                            m_RLSString &= Data
                            AckWait.Set()
                        End If
                    End If
                Case "RLW"
                    If Data = "ACK" Then
                        AckWait.Set()
                    End If

                ' As with RLD, any RRD reply releases the waiter.
                Case "RRD"
                    AckWait.Set()

                Case "RRR"
                    ' Same paged read as IRR; the records are joined into m_IRRLSString.
                    If Data = "END" Then
                        AckWait.Set()
                        m_FirstRecordRead = False
                        m_Querying = False
                        m_QueryDone = True
                    Else
                        If m_FirstRecordRead = False Then
                            m_NoofRecord = Data
                            m_FirstRecordRead = True
                            AckWait.Set()
                        Else
                            ' Records are joined with no separator, in arrival order.
                            m_IRRLSString &= Data
                            AckWait.Set()
                        End If
                    End If
                Case "RRW"
                    If Data = "ACK" Then
                        AckWait.Set()
                    End If

                ' As with RLD, any SCD reply releases the waiter.
                Case "SCD"
                    AckWait.Set()

                Case "SCR"
                    ' Same paged read as IRR; the records are joined into m_SCHString.
                    If Data = "END" Then
                        AckWait.Set()
                        m_FirstRecordRead = False
                        m_Querying = False
                        m_QueryDone = True
                    Else
                        If m_FirstRecordRead = False Then
                            m_NoofRecord = Data
                            m_FirstRecordRead = True
                            AckWait.Set()
                        Else
                            ' Records are joined with no separator, in arrival order.
                            m_SCHString &= Data
                            AckWait.Set()
                        End If
                    End If
                Case "SCW"
                    ' As with the other writes, only "ACK" releases the sender.
                    If Data = "ACK" Then
                        AckWait.Set()
                    End If

                Case "LDR", "LDS"
                    ' Each of these exact tokens advances both the general handshake and the
                    ' firmware or config loading wait. Any other text falls through to the App_Err
                    ' check.
                    If Data = "BOOT_READY" Or Data = "PREP_READY" Or Data = "RECORD_READY" Or Data = "RECORD_REAEY" Or Data = "DONE" Then
                        AckWait.Set()
                        FirmwareWait.Set()
                    Else
                        ' Collect module info for App_Err issues
                        Dim strArray As String() = Data.Split(":")
                        ' The reply is read as model:App_Err:version:IP:MAC. A reply without a
                        ' second field, or with a second field other than App_Err, is ignored.
                        If strArray.Length > 1 Then
                            If strArray(1) = "App_Err" Then
                                If CurrentNetwork IsNot Nothing Then
                                    ' The final True argument to AddDevice is passed only on the
                                    ' App_Err paths. The " (App_Err)" suffix on Model is what a
                                    ' later WHO match sees, since that match uses StartsWith on
                                    ' the model name.
                                    Dim dev As DeviceBase = CurrentNetwork.AddDevice(strArray(0), CFLinkID, "", True)
                                    If dev IsNot Nothing Then
                                        dev.NetworkName = Address
                                        dev.Model = strArray(0) & " (App_Err)"
                                        Call msTreeAddNodeErr(dev)
                                    End If
                                Else ' This is to catch App_Err responses during a device scan...
                                    ' Only a LANBridge can be taken in with no current network,
                                    ' because its reply carries the IP address used to find or
                                    ' create one.
                                    If strArray(0) = "LANBridge" Then
                                        CurrentNetwork = GetNetwork(strArray(3))
                                        If CurrentNetwork Is Nothing Then
                                            CurrentNetwork = New CFLinkNetwork
                                            CurrentNetwork.CFLinkID = CFLinkID
                                            CurrentNetwork.IPAddress = strArray(3)
                                            CurrentNetwork.Name = strArray(3)
                                            ' The lists are cleared on the new object before it is
                                            ' added to Networks and given its root tree node.
                                            CurrentNetwork.ConflictIDList.Clear()
                                            CurrentNetwork.DeviceList.Clear()
                                            Networks.Add(CurrentNetwork)
                                            Call msTreeAddNode(0, Nothing, Nothing)
                                        End If
                                        Dim LANBridgeDevice As DeviceLANBridge = EthernetDevices.AddDevice(strArray(0), CFLinkID, "", True)
                                        ' AddDevice returning Nothing ends the handler here, so no
                                        ' tree node is made.
                                        If LANBridgeDevice Is Nothing Then Exit Sub
                                        LANBridgeDevice.AppVersion = strArray(2)
                                        LANBridgeDevice.IPAddress = strArray(3)
                                        LANBridgeDevice.MAC = strArray(4)
                                        LANBridgeDevice.Model = strArray(0) & " (App_Err)"
                                        LANBridgeDevice.NetworkName = CurrentNetwork.Name

                                        If My.Settings.ConnectionMode = "Serial" Then
                                            ' If connection mode is serial, then we need to assign network info to the LANBridge device we just read...
                                            Call CurrentNetwork.AddDeviceObject(LANBridgeDevice, True)
                                            ' In Serial mode the network takes the CFLinkID of the
                                            ' bridge it was reached through.
                                            CurrentNetwork.CFLinkID = CFLinkID
                                            Call msTreeAddNode(1, LANBridgeDevice, Nothing)
                                        Else
                                            ' If we are in Ethernet mode, then we don't need to add network nodes to the tree as the LANBridge only returns its own data...
                                            Call msTreeAddNodeErr(LANBridgeDevice)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Case "WHO"
                    ' During a scan, tree nodes are not matched and refreshed; only the
                    ' module-specific registration that follows is done.
                    If m_Scanning = False Then
                        Dim strArray As String() = Data.Split(":")
                        Dim Found As Boolean = False

                        ' Only the root node whose Tag is the same CurrentNetwork object is
                        ' searched, comparing by reference.
                        For Each DevNode As TreeNode In treeDevices.Nodes
                            If DevNode.Tag Is CurrentNetwork Then
                                For Each child As TreeNode In DevNode.Nodes
                                    Dim DevObj As DeviceBase = child.Tag
                                    If DevObj IsNot Nothing Then
                                        ' A child matches when its Model starts with the reported
                                        ' model and its ID matches. For example, a node with Model
                                        ' "LANBridge (App_Err)" matches a "LANBridge" reply and
                                        ' has the suffix removed by the assignment below.
                                        If child.Tag.Model.StartsWith(strArray(0)) And CFLinkID = DevObj.CFLinkID Then
                                            Found = True
                                            ' Correct interface is already in the tree, so update it with the appropriate data 
                                            DevObj.Model = strArray(0)
                                            DevObj.SerialNo = strArray(1)
                                            DevObj.AppVersion = strArray(2)
                                            DevObj.BootloaderVersion = strArray(3)
                                            ' For LAN and SOL the fifth and sixth fields are the
                                            ' IP and MAC. Other modules send only four fields, and
                                            ' those are all that is read for them.
                                            If m_Module = "LAN" Then
                                                Dim ldev As DeviceLANBridge = child.Tag
                                                If ldev IsNot Nothing Then
                                                    ldev.IPAddress = strArray(4)
                                                    ldev.MAC = strArray(5)
                                                End If
                                            ElseIf m_Module = "SOL" Then
                                                Dim sdev As DeviceCFSolo = child.Tag
                                                If sdev IsNot Nothing Then
                                                    sdev.IPAddress = strArray(4)
                                                    sdev.MAC = strArray(5)
                                                End If
                                            End If

                                            ' A device that answers WHO normally is dropped from
                                            ' the AppErr ID list and registered, but only if the
                                            ' network has no device under this ID yet, so repeated
                                            ' replies do not add duplicates.
                                            If CurrentNetwork.GetDeviceByID(CFLinkID) Is Nothing Then
                                                If CurrentNetwork.CheckErrorList(CFLinkID) Then
                                                    'If the device is in the AppErr list we need to remove it since we got a good response
                                                    CurrentNetwork.AppErrDeviceIDList.Remove(CFLinkID)
                                                End If
                                                Call CurrentNetwork.AddDevice(strArray(0), CFLinkID, strArray(1), False)
                                            End If

                                            Call msTreeUpdateNode(child, DevObj)
                                            ' This leaves only the child loop; any other root
                                            ' nodes are still checked.
                                            Exit For
                                        End If
                                    End If
                                Next

                            End If
                        Next

                        ' A WHO reply from the device selected in the tree sets FirmwareWait so
                        ' that the status icon of that device is refreshed.
                        If m_SelectedNode IsNot Nothing AndAlso TypeOf m_SelectedNode.Tag Is DeviceBase Then
                            Dim selected_dev As DeviceBase = m_SelectedNode.Tag
                            If selected_dev.CFLinkID = CFLinkID Then 'for updating device status icon
                                FirmwareWait.Set()
                            End If
                        End If
                    End If

                    ' This runs whether or not a scan is active, so each WHO reply also registers
                    ' its device with EthernetDevices or CurrentNetwork.
                    Select Case m_Module
                        Case "LAN"
                            Dim strArray As String() = Data.Split(":")
                            ' A LAN reply whose first field is not "LANBridge" skips registration
                            ' and reaches the end of the handler.
                            If strArray(0) = "LANBridge" Then
                                Dim LANBridgeDevice As DeviceLANBridge = EthernetDevices.AddDevice(strArray(0), CFLinkID, strArray(1), False)
                                If LANBridgeDevice Is Nothing Then
                                    Exit Sub
                                End If
                                LANBridgeDevice.SerialNo = strArray(1)
                                LANBridgeDevice.AppVersion = strArray(2)
                                LANBridgeDevice.BootloaderVersion = strArray(3)
                                LANBridgeDevice.IPAddress = strArray(4)
                                LANBridgeDevice.MAC = strArray(5)
                                ' With no current network the bridge stays only in EthernetDevices
                                ' and gets no tree node.
                                If CurrentNetwork IsNot Nothing Then
                                    If My.Settings.ConnectionMode = "Serial" Then
                                        ' If connection mode is serial, then we need to assign network info to the LANBridge device we just read...
                                        Dim bridgedev As DeviceBase
                                        ' Only in Serial mode is the bridge also added to the
                                        ' network, and the network takes the bridge's CFLinkID.
                                        bridgedev = CurrentNetwork.AddDeviceObject(LANBridgeDevice, False)
                                        CurrentNetwork.CFLinkID = CFLinkID
                                        Call msTreeAddNode(1, LANBridgeDevice, Nothing)
                                    Else
                                        ' If we are in Ethernet mode, then we don't need to add network nodes to the tree as the LANBridge only returns its own data...
                                        Call msTreeAddNode(1, LANBridgeDevice, Nothing)
                                    End If
                                End If

                                Exit Sub
                            End If
                        Case "SOL"
                            ' The first comma segment holds the device's colon fields, and each
                            ' later segment describes one module slot.
                            Dim strArray2 As String() = Data.Split(",")
                            Dim strArray1 As String() = strArray2(0).Split(":")
                            If strArray1(0) = "CFSOLO" Then
                                Dim CFSoloDevice As DeviceCFSolo = EthernetDevices.AddDevice(strArray1(0), CFLinkID, strArray1(1), False)
                                If CFSoloDevice Is Nothing Then
                                    Exit Sub
                                End If
                                CFSoloDevice.SerialNo = strArray1(1)
                                CFSoloDevice.AppVersion = strArray1(2)
                                CFSoloDevice.BootloaderVersion = strArray1(3)
                                CFSoloDevice.IPAddress = strArray1(4)
                                CFSoloDevice.MAC = strArray1(5)
                                Dim i As Integer
                                ' There must be one comma segment for each slot in AcceptsModules.
                                ' A shorter reply throws, and the empty Catch swallows it.
                                For i = 1 To CFSoloDevice.AcceptsModules
                                    ' The slot number is the single character at index 1 of the
                                    ' segment, and the model is everything after the first colon.
                                    ' For example, "x3:ABC" gives slot "3" and model "ABC".
                                    Dim moduleslot As String = strArray2(i).Substring(1, 1)
                                    Dim modulemodel As String = strArray2(i).Substring(strArray2(i).IndexOf(":") + 1)
                                    Dim moduledevice As DeviceModuleBase = CFSoloDevice.AddModule(modulemodel)
                                    ' An unknown model skips its slot. "CARD-EMPTY" is kept as a
                                    ' placeholder module with model "----", so empty slots still
                                    ' appear in the tree.
                                    If moduledevice Is Nothing And modulemodel <> "CARD-EMPTY" Then
                                        Continue For
                                    End If
                                    If moduledevice Is Nothing Then
                                        moduledevice = New DeviceModuleBase
                                        moduledevice.ModuleNumber = moduleslot
                                        moduledevice.Model = "----"
                                    Else
                                        ' The device's CFLinkID is set only when a real module is
                                        ' found.
                                        CFSoloDevice.CFLinkID = CFLinkID
                                        moduledevice.ModuleNumber = moduleslot
                                        moduledevice.Model = modulemodel
                                    End If
                                    ' Module nodes are added at tree level 2 before the CFSolo's
                                    ' own level-1 node is added below.
                                    Call msTreeAddNode(2, CFSoloDevice, moduledevice)
                                Next

                                ' As in the LAN case, the network takes this device's ID only in
                                ' Serial mode, and without a current network no tree node is
                                ' added.
                                If CurrentNetwork IsNot Nothing Then
                                    If My.Settings.ConnectionMode = "Serial" Then
                                        ' If connection mode is serial, then we need to assign network info to the device we just read...
                                        Dim bridgedev As DeviceBase
                                        bridgedev = CurrentNetwork.AddDeviceObject(CFSoloDevice, False)
                                        CurrentNetwork.CFLinkID = CFLinkID
                                        Call msTreeAddNode(1, CFSoloDevice, Nothing)
                                    Else
                                        ' If we are in Ethernet mode, then we don't need to add network nodes to the tree as the device only returns its own data...
                                        Call msTreeAddNode(1, CFSoloDevice, Nothing)
                                    End If
                                End If

                                Exit Sub
                            End If
                        Case "MOD", "MIN", "IRB", "SWX", "IRL"
                            ' Same layout as the SOL case: device fields in the first comma
                            ' segment and one segment per module slot.
                            Dim strArray3 As String() = Data.Split(",")
                            Dim strArray As String() = strArray3(0).Split(":")
                            ' These families are registered through CurrentNetwork, not
                            ' EthernetDevices, so a null current network raises an exception that
                            ' the empty Catch swallows.
                            Dim ldev As DeviceBase = CurrentNetwork.AddDevice(strArray(0), CFLinkID, strArray(1), False)
                            If ldev Is Nothing Then
                                Exit Sub
                            End If
                            ldev.NetworkName = CurrentNetwork.Name
                            ldev.Model = strArray(0)
                            ldev.SerialNo = strArray(1)
                            ldev.AppVersion = strArray(2)
                            ldev.BootloaderVersion = strArray(3)

                            ' Here the device node is added before its module nodes, the opposite
                            ' order from the SOL case.
                            Call msTreeAddNode(1, ldev, Nothing)

                            ' Of these families, only MOD replies list module slots; the others
                            ' stop after their device node.
                            If m_Module = "MOD" Then
                                Dim i As Integer
                                For i = 1 To ldev.AcceptsModules
                                    Dim moduleslot As String = strArray3(i).Substring(1, 1)
                                    Dim modulemodel As String = strArray3(i).Substring(strArray3(i).IndexOf(":") + 1)
                                    Dim moduledevice As DeviceModuleBase = ldev.AddModule(modulemodel)
                                    ' An unknown model skips its slot, and "MOD-EMPTY" becomes a
                                    ' "----" placeholder, as in the SOL case.
                                    If moduledevice Is Nothing And modulemodel <> "MOD-EMPTY" Then
                                        Continue For
                                    End If
                                    If moduledevice Is Nothing Then
                                        moduledevice = New DeviceModuleBase
                                        moduledevice.ModuleNumber = moduleslot
                                        moduledevice.Model = "----"
                                    Else
                                        ldev.CFLinkID = CFLinkID
                                        moduledevice.ModuleNumber = moduleslot
                                        moduledevice.Model = modulemodel
                                    End If
                                    Call msTreeAddNode(2, ldev, moduledevice)
                                Next
                            End If

                            Exit Sub
                        Case "CFX"
                            ' CFX is not a valid WHO identity here. The reply is only shown to the
                            ' user and is not registered.
                            MsgBox("A device is incorrectly replying to WHO commands as CFX! - " & Data)

                            Exit Sub

                        Case Else
                            ' Any other module registers its first comma segment, colons included,
                            ' as the model, with no serial number.
                            Dim strArray As String() = Data.Split(",")
                            Dim dev As DeviceBase = CurrentNetwork.AddDevice(strArray(0), CFLinkID, "", False)
                            If dev Is Nothing Then
                                Exit Sub
                            End If
                            ' The status marks a device that answered but was not taken from the
                            ' project.
                            dev.Status = StatusCode.OnlineNotInProject

                    End Select

                Case "CFG"
                    Select Case m_Module
                        Case "LAN"
                            ' The LAN payload has twelve colon fields in a fixed order, from the
                            ' IP address to the UDP broadcast setting.
                            Dim sArray As String() = Data.Split(":")

                            ' The bridge object is fetched from CurrentNetwork by ID. The CFG,
                            ' TME, SLT, SUB and SLS handlers below write to this m_LANBridge
                            ' field.
                            m_LANBridge = CurrentNetwork.GetDeviceByID(CFLinkID)
                            m_LANBridge.IPAddress = sArray(0)
                            m_LANBridge.Subnet = sArray(1)
                            m_LANBridge.Gateway = sArray(2)
                            m_LANBridge.DNS = sArray(3)
                            m_LANBridge.DHCP = sArray(4)
                            m_LANBridge.COMMode = sArray(5)
                            m_LANBridge.COMBaud = sArray(6)
                            m_LANBridge.COMDataBits = sArray(7)
                            m_LANBridge.COMParity = sArray(8)
                            m_LANBridge.COMStopBits = sArray(9)
                            m_LANBridge.COMFlowControl = sArray(10)
                            m_LANBridge.UDPBroadcast = sArray(11)

                            Call msDisplayLANBridgeInfo()
                            Exit Sub
                        Case "SOL"
                            Dim sArray As String() = Data.Split(":")

                            ' A CFSolo configuration has only the five network fields. Its serial
                            ' settings come through SPC.
                            m_CFSolo = CurrentNetwork.GetDeviceByID(CFLinkID)
                            m_CFSolo.IPAddress = sArray(0)
                            m_CFSolo.Subnet = sArray(1)
                            m_CFSolo.Gateway = sArray(2)
                            m_CFSolo.DNS = sArray(3)
                            m_CFSolo.DHCP = sArray(4)

                            Call msDisplayCFSoloInfo()
                            Exit Sub
                        Case "IOX"
                            Dim sArray As String() = Data.Split(":")

                            ' A first field starting with "MM" selects the CFMini's built-in IO;
                            ' any other value selects the IO8 module object.
                            If sArray(0).Substring(0, 2) = "MM" Then
                                m_CFMini.Enabled = sArray(1)
                                m_CFMini.ReportOnChange = sArray(2)
                                m_CFMini.ReportInterval = sArray(3)

                                Call msDisplayCFMiniIO8Info()
                            Else
                                m_IO8.Enabled = sArray(1)
                                m_IO8.ReportOnChange = sArray(2)
                                m_IO8.ReportInterval = sArray(3)

                                Call msDisplayModuleIO8Info()
                            End If
                            Exit Sub
                    End Select
                Case "LED"
                    '  if loading a fw or config, most responses via lan do not have an address on them. Serial, ignore any response from modules other than the selected network.
                    If My.Settings.ConnectionMode = "Ethernet" AndAlso Address <> CurrentNetwork.Name Then
                        Exit Sub
                    End If
                    Select Case m_Module
                        Case "SWX"
                            ' The pipe-split array is kept in a field that msDisplaySWXLEDStatus
                            ' reads.
                            m_LEDStates = Data.Split("|")

                            Call msDisplaySWXLEDStatus()
                            Exit Sub
                    End Select
                Case "BKL"
                    ' The same Ethernet-mode address filter as for LED applies to backlight,
                    ' status and change replies.
                    If My.Settings.ConnectionMode = "Ethernet" AndAlso Address <> CurrentNetwork.Name Then
                        Exit Sub
                    End If
                    Select Case m_Module
                        Case "SWX"
                            m_BKLStates = Data.Split("|")

                            Call msDisplaySWXBKLStatus()
                            Exit Sub
                    End Select
                Case "STA"
                    If My.Settings.ConnectionMode = "Ethernet" AndAlso Address <> CurrentNetwork.Name Then
                        Exit Sub
                    End If
                    Select Case m_Module
                        Case "IOX"
                            ' The status and change replies from IOX share m_IOStates and differ
                            ' only in the display routine called.
                            m_IOStates = Data.Split("|")

                            Call msDisplayModuleIOStatus()
                            Exit Sub
                        Case "RLY"
                            m_RelayStates = Data.Split("|")

                            Call msDisplayModuleRelayStatus()
                            Exit Sub

                        Case "SWX"
                            ' The SWX status and change replies both go to
                            ' msDisplaySWXSwitchStatus.
                            m_SwitchStates = Data.Split("|")

                            Call msDisplaySWXSwitchStatus()
                            Exit Sub
                    End Select
                Case "CHA"
                    If My.Settings.ConnectionMode = "Ethernet" AndAlso Address <> CurrentNetwork.Name Then
                        Exit Sub
                    End If
                    Select Case m_Module
                        Case "IOX"
                            m_IOStates = Data.Split("|")

                            Call msDisplayModuleIOChange()
                            Exit Sub
                        Case "SWX"
                            m_SwitchStates = Data.Split("|")

                            Call msDisplaySWXSwitchStatus()
                            Exit Sub

                    End Select
                ' POS, PRT, TGT and SPC have no address filter, so in Ethernet mode a reply from
                ' another network is displayed as well.
                Case "POS"

                    Select Case m_Module
                        Case "RLY"
                            m_RelayPOS = Data.Split("|")

                            Call msDisplayModuleRelayPort()
                    End Select

                Case "PRT"
                    Select Case m_Module
                        Case "IOX"
                            m_IOPorts = Data.Split("|")

                            Call msDisplayModuleIOPort()
                            Exit Sub
                    End Select
                Case "TGT"
                    ' The fields are left for msDisplayTGT, which receives the module code to tell
                    ' the families apart.
                    m_TGT = Data.Split(":")

                    Call msDisplayTGT(m_Module)
                Case "SPC"
                    Select Case m_Module
                        ' MOD, MIN and SOL all send six serial fields in the same order: mode,
                        ' baud, data bits, parity, stop bits and flow control.
                        Case "MOD"
                            Dim strArray As String() = Data.Split(":")
                            m_MOD4.COMMode = strArray(0)
                            m_MOD4.COMBaud = strArray(1)
                            m_MOD4.COMDataBits = strArray(2)
                            m_MOD4.COMParity = strArray(3)
                            m_MOD4.COMStopBits = strArray(4)
                            m_MOD4.COMFlowControl = strArray(5)

                            Call msDisplayMOD4Info()

                            Exit Sub
                        Case "MIN"
                            Dim strArray As String() = Data.Split(":")
                            m_CFMini.COMMode = strArray(0)
                            m_CFMini.COMBaud = strArray(1)
                            m_CFMini.COMDataBits = strArray(2)
                            m_CFMini.COMParity = strArray(3)
                            m_CFMini.COMStopBits = strArray(4)
                            m_CFMini.COMFlowControl = strArray(5)

                            Call msDisplayCFMiniInfo()

                            Exit Sub
                        Case "SOL"
                            Dim strArray As String() = Data.Split(":")
                            m_CFSolo.COMMode = strArray(0)
                            m_CFSolo.COMBaud = strArray(1)
                            m_CFSolo.COMDataBits = strArray(2)
                            m_CFSolo.COMParity = strArray(3)
                            m_CFSolo.COMStopBits = strArray(4)
                            m_CFSolo.COMFlowControl = strArray(5)

                            Call msDisplayCFSoloInfo()

                            Exit Sub
                        Case "COM"
                            ' COM replies carry a pipe-separated per-port list rather than the
                            ' colon fields used by the other SPC replies.
                            m_COMPorts = Data.Split("|")
                            Call msDisplayModuleCOMPort()
                            Exit Sub
                    End Select
                Case "TME"
                    Dim strArray() As String = Data.Split(":")

                    ' A single-field reply is ignored. A reply with fields up to index 10 is
                    ' needed for the assignments below.
                    If strArray.Length > 1 Then
                        Select Case m_Module
                            Case "LAN"
                                m_LANBridge.TMEYear = strArray(0)
                                m_LANBridge.TMEMonth = strArray(1)
                                m_LANBridge.TMEDay = strArray(2)
                                m_LANBridge.TMEDayOfWeek = strArray(3)
                                m_LANBridge.TMEHour = strArray(4)
                                m_LANBridge.TMEMinute = strArray(5)
                                m_LANBridge.TMESecond = strArray(6)
                                m_LANBridge.TMETimeZone = strArray(7)
                                ' Index 8 is skipped: the NTP enable and server come from fields 9
                                ' and 10.
                                m_LANBridge.TMENTPSyncEnable = strArray(9)
                                m_LANBridge.TMENTPServer = strArray(10)

                                Call msDisplayLANBridgeTME()
                            Case "SOL"
                                m_CFSolo.TMEYear = strArray(0)
                                m_CFSolo.TMEMonth = strArray(1)
                                m_CFSolo.TMEDay = strArray(2)
                                m_CFSolo.TMEDayOfWeek = strArray(3)
                                m_CFSolo.TMEHour = strArray(4)
                                m_CFSolo.TMEMinute = strArray(5)
                                m_CFSolo.TMESecond = strArray(6)
                                m_CFSolo.TMETimeZone = strArray(7)
                                m_CFSolo.TMENTPSyncEnable = strArray(9)
                                m_CFSolo.TMENTPServer = strArray(10)

                                Call msDisplayCFSoloTME()
                        End Select

                        Exit Sub
                    End If

                Case "SLT"
                    Dim strArray() As String = Data.Split(":")

                    If strArray.Length > 1 Then
                        ' Slot numbers are offset by 11 to index the Slots array. For example,
                        ' "12:TCP:S:..." writes Slots(1). The subtraction relies on VB converting
                        ' the string field to a number.
                        Dim linkbridgenumber As Integer = strArray(0) - 11

                        m_LANBridge.Slots(linkbridgenumber).Number = CInt(strArray(0))

                        Dim linkType As String = strArray(1)

                        ' An unlisted link type changes only the slot Number and skips the display
                        ' call.
                        Select Case linkType
                            Case "OFF"
                                m_LANBridge.Slots(linkbridgenumber).ConnType = linkType

                                Call msDisplayLANBridgeSlot(linkbridgenumber)

                            Case "TCP"
                                Dim connectionMode As String = strArray(2)

                                ' A server ("S") slot carries seven fields, including max
                                ' connections and echo, while a client ("C") slot carries five.
                                ' Any other mode keeps the old connection fields but is still
                                ' displayed.
                                Select Case connectionMode
                                    Case "S"
                                        m_LANBridge.Slots(linkbridgenumber).ConnType = linkType
                                        m_LANBridge.Slots(linkbridgenumber).ConnMode = connectionMode
                                        m_LANBridge.Slots(linkbridgenumber).IP = strArray(3)
                                        m_LANBridge.Slots(linkbridgenumber).Port = strArray(4)
                                        m_LANBridge.Slots(linkbridgenumber).Timeout = strArray(5)
                                        m_LANBridge.Slots(linkbridgenumber).MaxConnections = strArray(6)
                                        m_LANBridge.Slots(linkbridgenumber).Echo = strArray(7)
                                    Case "C"
                                        m_LANBridge.Slots(linkbridgenumber).ConnType = linkType
                                        m_LANBridge.Slots(linkbridgenumber).ConnMode = connectionMode
                                        m_LANBridge.Slots(linkbridgenumber).IP = strArray(3)
                                        m_LANBridge.Slots(linkbridgenumber).Port = strArray(4)
                                        m_LANBridge.Slots(linkbridgenumber).Timeout = strArray(5)
                                End Select

                                Call msDisplayLANBridgeSlot(linkbridgenumber)
                            ' A UDP slot stores the mode, IP and port, with no timeout.
                            Case "UDP"
                                Dim connectionMode As String = strArray(2)
                                m_LANBridge.Slots(linkbridgenumber).ConnType = linkType
                                m_LANBridge.Slots(linkbridgenumber).ConnMode = connectionMode
                                m_LANBridge.Slots(linkbridgenumber).IP = strArray(3)
                                m_LANBridge.Slots(linkbridgenumber).Port = strArray(4)


                                Call msDisplayLANBridgeSlot(linkbridgenumber)
                        End Select

                        Exit Sub
                    End If
                Case "SUB"
                    Dim strArray() As String = Data.Split(":")

                    If strArray.Length > 1 Then
                        ' A subscription marked "OFF" in its second field is not stored or
                        ' displayed.
                        If strArray(1) <> "OFF" Then
                            Dim linkbridgesubnumber As Integer

                            ' Slot 2 maps to index 10, and other slots subtract 11. For example,
                            ' "13:..." writes Subscriptions(2) and "2:..." writes
                            ' Subscriptions(10).
                            If strArray(0) = 2 Then
                                linkbridgesubnumber = 10
                            Else
                                linkbridgesubnumber = strArray(0) - 11
                            End If

                            m_LANBridge.Subscriptions(linkbridgesubnumber).SlotA = strArray(0)
                            m_LANBridge.Subscriptions(linkbridgesubnumber).SlotB = strArray(1)
                            If strArray.Length > 2 Then
                                ' Each later field is optional. The CFLink ID is sent as
                                ' hexadecimal text and stored as an integer.
                                m_LANBridge.Subscriptions(linkbridgesubnumber).CFLinkID = HexString2Integer(strArray(2))
                                If strArray.Length > 3 Then
                                    m_LANBridge.Subscriptions(linkbridgesubnumber).Module = strArray(3)
                                    If strArray.Length > 4 Then
                                        m_LANBridge.Subscriptions(linkbridgesubnumber).TXCommandName = strArray(4)

                                        If strArray.Length > 5 Then
                                            m_LANBridge.Subscriptions(linkbridgesubnumber).RXCommandName = strArray(5)
                                        End If
                                    End If
                                End If
                            End If

                            Call msDisplayLANBridgeSub(linkbridgesubnumber)
                        End If

                        Exit Sub
                    End If
                Case "SLS"
                    ' The split stops at three parts, so command data that itself contains colons
                    ' stays whole. For example, "12:500:A:B" gives StartupCommands(1) a delay of
                    ' "500" and data "A:B".
                    Dim strArray() As String = Data.Split(New Char() {":"c}, 3)

                    If strArray.Length > 1 Then
                        Dim linkbridgestartupnumber As Integer = strArray(0) - 11

                        m_LANBridge.StartupCommands(linkbridgestartupnumber).Delay = strArray(1)

                        If strArray.Length > 2 Then
                            m_LANBridge.StartupCommands(linkbridgestartupnumber).CommandData = strArray(2)
                        End If

                        Call msDisplayLANBridgeStartup(linkbridgestartupnumber)

                        Exit Sub
                    End If
            End Select
        Catch ex As Exception

        End Try

    End Sub

End Class
