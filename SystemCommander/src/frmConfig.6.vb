' Lazily refreshes each configuration tab the first time it is shown, and fills the firmware list
' for the selected device. It also keeps the device tree in step with a network, its devices and
' their modules, and opens or closes the TCP connection to a LAN Bridge. The tree helpers marshal
' to the UI thread with Invoke. Node names (network, hex CFLinkID and serial) act as keys, so Find
' can skip duplicates and locate parents. CheckNetworkChange subscribes CFLinkTCP's events, so
' connection changes reach TCPConnectionChange, which shows or hides FormTCPConnection.
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    Private Sub tabMain_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles tabMain.Selected
        ' While m_ChangingTabs is True no refresh runs. Each Exit Sub after a refresh also skips
        ' the firmware section below.
        If m_ChangingTabs = False Then
            If tabMain.SelectedTab Is tabTGT Then
                For Each row As DataGridViewRow In dgvTGT.Rows
                    ' One target row with an empty second cell reloads the whole list, then the
                    ' loop stops. Under late binding a Nothing cell value also equals "", so
                    ' never-filled cells trigger the refresh too.
                    If row.Cells(1).Value = "" Then
                        btnRefreshTGT_Click(Nothing, Nothing)
                        Exit Sub
                    End If
                Next
            ElseIf tabMain.SelectedTab Is tabRules Then
                ' The refresh runs only when the grid and every listed macro tree are all empty.
                ' Partly loaded data is left alone.
                If dgvRLS.RowCount = 0 And treeMacro.Nodes.Count = 0 Then
                    btnRLSRefresh_Click(Nothing, Nothing)
                    Exit Sub
                End If
            ElseIf tabMain.SelectedTab Is tabSchedule Then
                If dgvSCH.RowCount = 0 And treeSchMacro.Nodes.Count = 0 And treeHolMacro.Nodes.Count = 0 Then
                    btnSCHRefresh_Click(Nothing, Nothing)
                    Exit Sub
                End If
            ElseIf tabMain.SelectedTab Is tabIRRules Then
                If dgvIRR.RowCount = 0 And treeIRMacros.Nodes.Count = 0 Then
                    btnIRRRefresh_Click(Nothing, Nothing)
                    Exit Sub
                End If
            ElseIf tabMain.SelectedTab Is tabIRFileManage Then
                If treeIRM.Nodes.Count = 0 Then
                    btnIRMRefresh_Click(Nothing, Nothing)
                    Exit Sub
                End If
            End If
        End If

        ' This part runs even during programmatic tab changes, but only when a device node (level
        ' 1) is selected.
        If tabMain.SelectedTab Is tabFirmware AndAlso m_SelectedNode IsNot Nothing AndAlso m_SelectedNode.Level = 1 Then
            ' DirectCast throws if Tag holds something other than a DeviceBase. Only a Nothing tag
            ' leads to the early return.
            Dim v_Device = DirectCast(m_SelectedNode.Tag(), DeviceBase)
            If v_Device Is Nothing Then
                Return
            End If
            txtCurrentFirmware.Text = v_Device.AppVersion
            txtSerialNum.Text = v_Device.SerialNo

            ' Clears the previous device's entries, task labels and progress first, so stale
            ' firmware never shows for the new device.
            cboFirmware.Items.Clear()
            taskFirmware.TaskItems.Clear()
            taskFirmware.InitLabels(False)
            progFirmware.Value = 0

            ' An error-state device named "Model (App_Err)" becomes "Model". It then looks in the
            ' same firmware folder as its healthy form.
            Dim model As String = v_Device.Model.Replace(" (App_Err)", "")
            ' The plain concatenation means firmwareDataPath must already end with a directory
            ' separator.
            Dim firmwarePath As String = firmwareDataPath & model & Path.DirectorySeparatorChar
            If Directory.Exists(firmwarePath) = False Then
                MsgBox("Firmware folder could not be found for " & model & ".")
                Return
            End If
            ' Files are ordered descending with VersionStringComparer. SelectedIndex 0 below
            ' therefore picks the first entry of that order.
            Dim v_FWFiles As List(Of String) = Directory.EnumerateFiles(firmwarePath, "*.cfx").OrderByDescending(Function(fw) fw, New VersionStringComparer()).ToList

            For Each FWFile As String In v_FWFiles
                ' The pattern is not anchored and is matched against the full path. For a file
                ' named Model_App_v1.2.3b.cfx, group 1 is "1.2.3" and group 2 is "b", so beta is
                ' True and version is 1.2.3.
                Dim v_FWReg As Regex = New Regex(model & "_App_v(\d+\.\d+\.\d+)(b?)\.cfx")
                Dim v_FWMatch As Match = v_FWReg.Match(FWFile)
                If v_FWMatch IsNot Nothing Then
                    ' .cfx files whose names do not fit the pattern are skipped silently.
                    If v_FWMatch.Groups.Count > 1 AndAlso v_FWMatch.Success Then
                        Dim firmware As New FirmwareVersion
                        firmware.beta = v_FWMatch.Groups(2).Value = "b"
                        firmware.version = New Version(v_FWMatch.Groups(1).Value)
                        ' The path is stored relative to firmwareDataPath as the model folder plus
                        ' the file name.
                        firmware.path = model & Path.DirectorySeparatorChar & New FileInfo(FWFile).Name
                        cboFirmware.Items.Add(firmware)
                    End If
                End If
            Next
            If cboFirmware.Items.Count > 0 Then
                cboFirmware.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an error-state node under the device's network node. Its name ends in " (App_Err)"
    ''' instead of a serial, so it never collides with the device's normal node. In Ethernet mode
    ''' the parent key comes from the device's NetworkName, whereas the other helpers use
    ''' CurrentNetwork.IPAddress.
    ''' </summary>
    Private Sub msTreeAddNodeErr(ByVal v_Device As DeviceBase)
        If Me.InvokeRequired Then
            Dim d As New msTreeAddNodeErrDelegate(AddressOf msTreeAddNodeErr)
            Me.Invoke(d, New Object() {v_Device})
        Else
            Dim networkName As String
            If My.Settings.ConnectionMode = "Ethernet" Then
                networkName = v_Device.NetworkName
            Else
                networkName = CurrentNetwork.Name
            End If
            Dim newNode As TreeNode = New TreeNode
            newNode.Text = "[" & Integer2HexString(v_Device.CFLinkID) & "] " & v_Device.Model
            newNode.Name = networkName & "-" & Integer2HexString(v_Device.CFLinkID) & " (App_Err)"
            newNode.Tag = v_Device
            ' Image 3 and the MistyRose background set error nodes apart. msTreeUpdateNode resets
            ' both.
            newNode.ImageIndex = 3
            newNode.SelectedImageIndex = 3
            newNode.BackColor = Color.MistyRose
            ' With searchAllChildren False, only top-level network nodes are searched. With no
            ' matching network node, nothing is added.
            Dim networkNodes As TreeNode() = treeDevices.Nodes.Find(networkName, False)

            If networkNodes.Length > 0 Then
                Dim devices() As TreeNode = networkNodes(0).Nodes.Find(newNode.Name, False)
                If devices.Length = 0 Then
                    networkNodes(0).Nodes.Add(newNode)
                End If
                treeDevices.ExpandAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns an existing node into a normal device node, replacing any " (App_Err)" name with the
    ''' network-CFLinkID-serial key. It then reruns the AfterSelect handler with Nothing args, so
    ''' the detail panels reflect the updated device.
    ''' </summary>
    Private Sub msTreeUpdateNode(ByVal theNode As TreeNode, ByVal v_Device As DeviceBase)
        If Me.InvokeRequired Then
            Dim d As New msTreeUpdateNodeDelegate(AddressOf msTreeUpdateNode)
            Me.Invoke(d, New Object() {theNode, v_Device})
        Else
            Dim networkName As String
            If My.Settings.ConnectionMode = "Ethernet" Then
                networkName = CurrentNetwork.IPAddress
            Else
                networkName = CurrentNetwork.Name
            End If
            theNode.Text = "[" & Integer2HexString(v_Device.CFLinkID) & "] " & v_Device.Model
            theNode.Name = networkName & "-" & Integer2HexString(v_Device.CFLinkID) & "-" & v_Device.SerialNo
            theNode.ImageIndex = 1
            theNode.SelectedImageIndex = 1
            theNode.BackColor = Color.Transparent
            theNode.Tag = v_Device
            treeDevices_AfterSelect(treeDevices, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Level 0 adds the network root, level 1 adds a device under it, and level 2 adds a module
    ''' under that device. Levels 1 and 2 need v_Device, and level 2 also needs v_Module.
    ''' </summary>
    Private Sub msTreeAddNode(ByVal v_NodeLevel As Integer, Optional ByVal v_Device As DeviceBase = Nothing, Optional ByVal v_Module As DeviceModuleBase = Nothing)
        If Me.InvokeRequired Then
            Dim d As New msTreeAddNodeDelegate(AddressOf msTreeAddNode)
            Me.Invoke(d, New Object() {v_NodeLevel, v_Device, v_Module})
        Else
            Dim networkName As String
            If My.Settings.ConnectionMode = "Ethernet" Then
                networkName = CurrentNetwork.IPAddress
            Else
                networkName = CurrentNetwork.Name
            End If
            If v_NodeLevel = 0 Then
                Dim newNode As TreeNode = New TreeNode
                newNode = New TreeNode(networkName)
                newNode.Name = networkName
                ' Level 0 does no duplicate check, so each call adds another root node.
                newNode.Tag = CurrentNetwork
                treeDevices.Nodes.Add(newNode)
            ElseIf v_NodeLevel = 1 Then
                Dim newDevice As TreeNode = New TreeNode
                newDevice.Text = "[" & Integer2HexString(v_Device.CFLinkID) & "] " & v_Device.Model
                newDevice.Name = networkName & "-" & Integer2HexString(v_Device.CFLinkID) & "-" & v_Device.SerialNo
                newDevice.Tag = v_Device
                Dim networkNodes As TreeNode() = treeDevices.Nodes.Find(networkName, False)

                If networkNodes.Length > 0 Then
                    Dim devices() As TreeNode = networkNodes(0).Nodes.Find(newDevice.Name, False)
                    If devices.Length = 0 Then
                        networkNodes(0).Nodes.Add(newDevice)
                    End If
                    treeDevices.ExpandAll()
                End If
            ElseIf v_NodeLevel = 2 Then
                Dim newModule As TreeNode = New TreeNode
                newModule.Text = "Slot " & v_Module.ModuleNumber & ": " & v_Module.Model
                ' "ModuleNumber Model" is the duplicate key within one device node.
                newModule.Name = v_Module.ModuleNumber & " " & v_Module.Model
                newModule.Tag = v_Module
                ' Modules whose model begins with "--" get image 4 instead of the default.
                If v_Module.Model.StartsWith("--") Then
                    newModule.ImageIndex = 4
                    newModule.SelectedImageIndex = 4
                End If
                Dim networkNodes As TreeNode() = treeDevices.Nodes.Find(networkName, False)

                If networkNodes IsNot Nothing Then
                    If networkNodes.Length = 0 Then
                        Exit Sub
                    End If
                    ' A recursive search with the same key format as level 1. The device must
                    ' already be in the tree with the same network, CFLinkID and serial, or the
                    ' module is dropped.
                    Dim deviceNodes() As TreeNode = networkNodes(0).Nodes.Find(networkName & "-" & Integer2HexString(v_Device.CFLinkID) & "-" & v_Device.SerialNo, True)
                    If deviceNodes.Length > 0 Then
                        Dim modules() As TreeNode = deviceNodes(0).Nodes.Find(newModule.Name, False)
                        If modules.Length = 0 Then
                            deviceNodes(0).Nodes.Add(newModule)
                        End If
                        treeDevices.ExpandAll()
                    End If
                End If
            End If
        End If
    End Sub

    Public Sub HideAllTabs()
        ' The current tab is saved before any page is removed, because removal changes the
        ' selection.
        If tabMain.SelectedTab IsNot Nothing Then LastSelectedTab = tabMain.SelectedTab

        lblDeviceModel.Text = ""
        lblDeviceDesc.Text = ""

        tabMain.TabPages.Remove(tabLANBridge)
        tabMain.TabPages.Remove(tabLANBridgeSlots)
        tabMain.TabPages.Remove(tabCFSolo)
        tabMain.TabPages.Remove(tabMOD)
        tabMain.TabPages.Remove(tabIRBlaster)
        tabMain.TabPages.Remove(tabSW16)
        tabMain.TabPages.Remove(tabRelay)
        tabMain.TabPages.Remove(tabIO)
        tabMain.TabPages.Remove(tabIR)
        tabMain.TabPages.Remove(tabCOM)
        tabMain.TabPages.Remove(tabIRFileManage)
        tabMain.TabPages.Remove(tabTGT)
        tabMain.TabPages.Remove(tabRules)
        tabMain.TabPages.Remove(tabSchedule)
        tabMain.TabPages.Remove(tabIRRules)
        tabMain.TabPages.Remove(tabMacros)
        tabMain.TabPages.Remove(tabFirmware)
        tabMain.TabPages.Remove(tabExport)
        ' The tab control and message stay hidden until other code adds back the pages that apply.
        tabMain.Visible = False
        lblMessage.Visible = False
    End Sub

    Private Sub mnuConnectViaTCP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuConnectViaTCP.Click
        If treeDevices.SelectedNode Is Nothing Then
            Return
        End If
        ' Only network-level nodes qualify. Their text is the network name, which in Ethernet mode
        ' is the IP address used as the TCP host.
        If treeDevices.SelectedNode.Level <> 0 Then
            Return
        End If
        My.Settings.TCPIP = treeDevices.SelectedNode.Text
        My.Settings.EthernetMode = "TCP"
        ' The first click toggles the online state with the new TCP settings. The second click,
        ' after the one-second pause, toggles it back. The Sleep blocks the UI thread for that
        ' time.
        btnOnlineState.PerformClick()
        'delay to allow form to close
        Threading.Thread.Sleep(1000)
        btnOnlineState.PerformClick()
    End Sub

    Public Sub ShowTCPConnection()
        If Me.InvokeRequired Then
            Dim d As New BlockingDelegate(AddressOf ShowTCPConnection)
            ' BeginInvoke queues the work without blocking the calling comms thread.
            Me.BeginInvoke(d)
        Else
            ' The window is not shown while the form is closing.
            If isClosing = False Then
                FormTCPConnection.lblInfo.Text = "LAN Bridge, " & CFLinkTCP.IPAddress & ", TCP Port " & CFLinkTCP.Port
                If FormTCPConnection.Visible = False Then FormTCPConnection.Show(Me)
            End If
        End If
    End Sub

    Private Sub FormTCPVisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Hiding the window without an OK result counts as giving up, and the online state is
        ' toggled. EndTCPConnection sets OK before hiding, so a successful connection skips this.
        If FormTCPConnection.Visible = False AndAlso FormTCPConnection.DialogResult <> System.Windows.Forms.DialogResult.OK Then
            btnOnlineState.PerformClick()
        End If
    End Sub

    Public Sub EndTCPConnection()
        If Me.InvokeRequired Then
            Dim d As New BlockingDelegate(AddressOf EndTCPConnection)
            Me.BeginInvoke(d)
        Else
            ' DialogResult must be set before Hide, because Hide raises the visibility change
            ' checked in FormTCPVisibleChanged.
            FormTCPConnection.DialogResult = DialogResult.OK
            FormTCPConnection.Hide()
        End If
    End Sub

    Private Sub TCPConnectionChange(ByVal state As Boolean)
        ' True means connected, so the waiting window is closed. False reopens it only in Ethernet
        ' TCP mode while online.
        If state Then
            EndTCPConnection()
        Else
            If My.Settings.EthernetMode = "TCP" Then
                If My.Settings.ConnectionMode = "Ethernet" AndAlso Online Then
                    ShowTCPConnection()
                End If
            End If
        End If
    End Sub

    Private Sub CheckNetworkChange(ByVal previousNetwork As CFLinkNetwork)
        ' An existing connection is reused only when it is connected and CurrentNetwork is still
        ' the same network object. Otherwise the client is reconfigured and reinitialised.
        If My.Settings.ConnectionMode = "Ethernet" AndAlso My.Settings.EthernetMode = "TCP" Then
            If CFLinkTCP IsNot Nothing Then
                If CFLinkTCP.IPAddress IsNot Nothing Then
                    If CFLinkTCP.IsConnected Then
                        If CurrentNetwork Is previousNetwork Then
                            Exit Sub
                        End If
                    End If
                End If
            End If
            If CFLinkTCP Is Nothing Then
                CFLinkTCP = New SystemCommander.TCPCComms
            Else
                ' Handlers are removed before being added again, so a reused client never raises
                ' each event twice.
                RemoveHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
                RemoveHandler CFLinkTCP.Error, AddressOf CommsError
                RemoveHandler CFLinkTCP.ConnectionChange, AddressOf TCPConnectionChange
            End If
            AddHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
            AddHandler CFLinkTCP.Error, AddressOf CommsError
            AddHandler CFLinkTCP.ConnectionChange, AddressOf TCPConnectionChange
            ' The IP address comes from the current network and the port from settings. Init must
            ' come after both are set.
            CFLinkTCP.IPAddress = CurrentNetwork.IPAddress
            CFLinkTCP.Port = My.Settings.TCPPort
            CFLinkTCP.Init()
        End If
    End Sub

End Class
