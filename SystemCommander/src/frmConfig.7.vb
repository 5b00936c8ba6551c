' Rebuilds the configuration tabs whenever a different node is chosen in the device tree. It
' switches the current network, binds the matching device or module object, and sends that
' device's query commands. treeDevices_AfterSelect does all of this work. The two mouse handlers
' decide which node is selected and whether the network context menu is attached. The handlers
' share m_SelectedNode, m_ChangingTabs, CurrentNetwork and isExporting. When isExporting is set,
' tab pages are left untouched, but device binding and queries still run.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tree levels decide the lookup: level 0 is a network, level 1 is a device whose parent node
    ''' holds the network, and level 2 is a module whose grandparent holds the network.
    ''' lCurrentNetwork is captured before any case reassigns CurrentNetwork, so CheckNetworkChange
    ''' can compare the old network with the new one.
    ''' </summary>
    Private Sub treeDevices_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeDevices.AfterSelect
        Dim lCurrentNetwork As CFLinkNetwork = CurrentNetwork

        Try
            ' Stays True while tab pages are removed and re-added. It is cleared just before the
            ' final tab is chosen, and again after the Try block when the method runs to its end
            ' or an exception is caught.
            m_ChangingTabs = True
            If Not isExporting Then HideAllTabs()

            ' Empty selection and network nodes show no device tabs, because HideAllTabs has
            ' already run.
            If treeDevices.SelectedNode Is Nothing OrElse treeDevices.SelectedNode.Level = 0 Then Exit Sub
            ' Level-2 nodes whose text has four dashes starting at index 8 bind nothing. Requiring
            ' a length over 12 keeps Substring(8, 4) in range.
            If treeDevices.SelectedNode.Level = 2 AndAlso treeDevices.SelectedNode.Text.Length > 12 AndAlso treeDevices.SelectedNode.Text.Substring(8, 4) = "----" Then Exit Sub

            m_SelectedNode = treeDevices.SelectedNode
            ' Every later step reads Tag late-bound (Model, CFLinkID, NumPorts, ModuleNumber), so
            ' a node without a Tag stops here.
            If m_SelectedNode.Tag Is Nothing Then MsgBox("Error retrieving details of selected device. Please try using Ethernet communication mode.") : Exit Sub

            ' Like with a leading * matches any model ending in "(App_Err)", for example
            ' "SW16(App_Err)". None of the Select Case values end that way, so such a node gets
            ' only the firmware tab and the network switch.
            If m_SelectedNode.Tag.Model Like "*(App_Err)" Then
                If Not isExporting Then
                    tabMain.TabPages.Add(tabFirmware)
                    tabMain.Visible = True
                End If

                CurrentNetwork = DirectCast(sender.SelectedNode.Parent.Tag, CFLinkNetwork)

                CheckNetworkChange(lCurrentNetwork)
            Else
                If Not isExporting Then lblMessage.Visible = False
            End If

            ' Icon index 0 on the firmware tab also decides the final tab choice below: for these
            ' two node colours, the firmware tab is selected instead of the last used tab.
            If m_SelectedNode.BackColor = Color.BlanchedAlmond Or _
               m_SelectedNode.BackColor = Color.MistyRose Then
                tabFirmware.ImageIndex = 0
            Else
                tabFirmware.ImageIndex = 1
            End If

            ' Each device case runs the same steps in the same order: add tabs, set
            ' CurrentNetwork, call CheckNetworkChange, resolve the device by CFLinkID, initialise
            ' the tab contents, then send queries. Any failed DirectCast throws and is reported by
            ' the Catch below.
            Select Case m_SelectedNode.Tag.Model
                Case "LANBridge"
                    If Not isExporting Then
                        tabMain.TabPages.Add(tabLANBridge)
                        tabMain.TabPages.Add(tabLANBridgeSlots)
                        tabMain.TabPages.Add(tabTGT)
                        tabMain.TabPages.Add(tabRules)
                        tabMain.TabPages.Add(tabSchedule)
                        tabMain.TabPages.Add(tabFirmware)
                        tabLANBridge.Text = "General"
                        tabMain.Visible = True
                    End If

                    CurrentNetwork = DirectCast(m_SelectedNode.Parent.Tag, CFLinkNetwork)

                    CheckNetworkChange(lCurrentNetwork)

                    ' GetDeviceByID is looked up in the network just assigned, so CurrentNetwork
                    ' has to be set before this line.
                    m_LANBridge = DirectCast(CurrentNetwork.GetDeviceByID(m_SelectedNode.Tag.CFLinkID), DeviceLANBridge)
                    ' The LANBridge tab contents are initialised before any query is sent.
                    msInitLANBridgeTME()
                    msInitLANBridgeSlot()
                    msInitLANBridgeSub()
                    msInitLANBridgeStartup()
                    msTGTInit(sender.SelectedNode)

                    ' The configuration and time queries are sent first, followed by the per-slot
                    ' queries.
                    SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANCFG", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANTME", ""), False)

                    ' Slots 11 through 20 give ten passes of three queries: 30 commands with a 10
                    ' ms sleep after each, so this loop holds the UI thread for at least 300 ms.
                    For i As Integer = 11 To 20
                        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANSLT", CStr(i)), False)
                        Threading.Thread.Sleep(10)
                        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANSUB", CStr(i)), False)
                        Threading.Thread.Sleep(10)
                        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANSLS", CStr(i)), False)
                        Threading.Thread.Sleep(10)
                    Next i

                    ' Subscription 2 is queried on its own, outside the 11–20 slot range.
                    SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANSUB", CStr(2)), False)
                    SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANTGT", ""), False)

                    ' Rule display is keyed by the network name plus the device ID as a string.
                    msRLSDisplay(CurrentNetwork.Name, CStr(m_LANBridge.CFLinkID))

                Case "CFSOLO"

                    If Not isExporting Then
                        tabMain.TabPages.Add(tabCFSolo)
                        tabMain.TabPages.Add(tabTGT)
                        tabMain.TabPages.Add(tabIR)
                        tabIR.Text = "IR"

                        tabMain.TabPages.Add(tabRules)
                        tabMain.TabPages.Add(tabIRFileManage)
                        tabMain.TabPages.Add(tabSchedule)
                        tabMain.TabPages.Add(tabFirmware)
                        tabCFSolo.Text = "General"
                        tabMain.Visible = True
                    End If

                    CurrentNetwork = DirectCast(m_SelectedNode.Parent.Tag, CFLinkNetwork)

                    CheckNetworkChange(lCurrentNetwork)

                    ' The IR tab is sized from the device's own IR port count.
                    m_CFSolo = DirectCast(CurrentNetwork.GetDeviceByID(m_SelectedNode.Tag.CFLinkID), DeviceCFSolo)
                    msInitCFSoloTME()
                    msTGTInit(sender.SelectedNode)
                    msInitModuleIR(m_CFSolo.IRNumPorts)

                    SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "QSOLCFG", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "QSOLSPC", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "QSOLCFG", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "QSOLPRT", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "QSOLSTA", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "QSOLTME", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "QSOLTGT", ""), False)
                    msRLSDisplay(CurrentNetwork.Name, CStr(m_CFSolo.CFLinkID))

                ' Both model names share one handler. The IR file management port list is fixed at
                ' 8 here, while CFMini passes its own IR port count.
                Case "MOD4", "DIN-MOD4"
                    If Not isExporting Then
                        tabMain.TabPages.Add(tabMOD)
                        tabMain.TabPages.Add(tabTGT)
                        tabMain.TabPages.Add(tabRules)
                        tabMain.TabPages.Add(tabIRFileManage)
                        tabMain.TabPages.Add(tabFirmware)
                        tabMOD.Text = "General"
                        tabMain.Visible = True
                    End If

                    CurrentNetwork = DirectCast(m_SelectedNode.Parent.Tag, CFLinkNetwork)

                    CheckNetworkChange(lCurrentNetwork)

                    m_MOD4 = DirectCast(CurrentNetwork.GetDeviceByID(m_SelectedNode.Tag.CFLinkID), DeviceMOD4)
                    msTGTInit(m_SelectedNode)
                    msIRMInitIRPort(m_SelectedNode, 8)

                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QMODSPC", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QMODTGT", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QIOXTGT", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QCOMTGT", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QRLYTGT", ""), False)
                    msRLSDisplay(CurrentNetwork.Name, CStr(m_MOD4.CFLinkID))

                Case "CFMini"

                    If Not isExporting Then
                        tabMain.TabPages.Add(tabMOD)
                        tabMOD.Text = "General"
                        tabMain.TabPages.Add(tabIO)
                        tabIO.Text = "I/O"
                        tabMain.TabPages.Add(tabRelay)
                        tabRelay.Text = "Relay"
                        tabMain.TabPages.Add(tabIR)
                        tabIR.Text = "IR"

                        tabMain.TabPages.Add(tabTGT)
                        tabMain.TabPages.Add(tabRules)
                        tabMain.TabPages.Add(tabIRFileManage)
                        tabMain.TabPages.Add(tabFirmware)
                        tabMain.Visible = True
                    End If

                    CurrentNetwork = DirectCast(m_SelectedNode.Parent.Tag, CFLinkNetwork)

                    CheckNetworkChange(lCurrentNetwork)

                    m_CFMini = DirectCast(CurrentNetwork.GetDeviceByID(m_SelectedNode.Tag.CFLinkID), DeviceCFMini)
                    ' The I/O, relay and IR tabs are all sized from the counts stored on the
                    ' CFMini object before its queries go out.
                    msInitModuleIO(m_CFMini.IONumPorts)
                    msInitModuleRelay(m_CFMini.RelayNumPorts)
                    msInitModuleIR(m_CFMini.IRNumPorts)

                    msTGTInit(m_SelectedNode)
                    msIRMInitIRPort(m_SelectedNode, m_CFMini.IRNumPorts)

                    ' The port queries carry no module prefix here, unlike the MOD4 module cases
                    ' further down, which add "M" and a module number.
                    SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "QMINSPC", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "QIOXCFG", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "QIOXPRT", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "QIOXSTA", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "QRLYPOS", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "QRLYSTA", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "QMINTGT", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "QIOXTGT", ""), False)
                    msRLSDisplay(CurrentNetwork.Name, CStr(m_CFMini.CFLinkID))

                Case "IRBlaster"
                    If Not isExporting Then
                        tabMain.TabPages.Add(tabIRBlaster)
                        tabMain.TabPages.Add(tabTGT)
                        tabMain.TabPages.Add(tabRules)
                        tabMain.TabPages.Add(tabIRRules)
                        tabMain.TabPages.Add(tabIRFileManage)
                        tabMain.TabPages.Add(tabFirmware)
                        tabIRBlaster.Text = "General"
                        tabMain.Visible = True
                    End If

                    CurrentNetwork = DirectCast(m_SelectedNode.Parent.Tag, CFLinkNetwork)

                    CheckNetworkChange(lCurrentNetwork)

                    m_IRBlaster = DirectCast(CurrentNetwork.GetDeviceByID(m_SelectedNode.Tag.CFLinkID), DeviceIRBlaster)
                    ' DirectCast of Nothing gives Nothing, so an unknown ID skips initialisation
                    ' and queries without raising an error. This is the only device case that
                    ' checks for it.
                    If m_IRBlaster IsNot Nothing Then
                        ' The port count comes from the node's Tag rather than from the resolved
                        ' m_IRBlaster object.
                        msInitIRB(m_SelectedNode.Tag.NumPorts)
                        msTGTInit(m_SelectedNode)
                        msIRMInitIRPort(sender.SelectedNode, m_SelectedNode.Tag.NumPorts)
                        msDisplayIRBInfo()
                        SendToCFLink(BuildCFLinkCommand(m_IRBlaster.CFLinkID, "QIRBTGT", ""), False)
                        msRLSDisplay(CurrentNetwork.Name, CStr(m_IRBlaster.CFLinkID))
                    End If

                Case "SW16"
                    If Not isExporting Then
                        tabMain.TabPages.Add(tabSW16)
                        tabMain.TabPages.Add(tabTGT)
                        tabMain.TabPages.Add(tabRules)
                        tabMain.TabPages.Add(tabFirmware)
                        tabSW16.Text = "General"
                        tabMain.Visible = True
                    End If

                    CurrentNetwork = DirectCast(m_SelectedNode.Parent.Tag, CFLinkNetwork)

                    CheckNetworkChange(lCurrentNetwork)

                    m_SW16 = DirectCast(CurrentNetwork.GetDeviceByID(m_SelectedNode.Tag.CFLinkID), DeviceSW16)
                    ' The SW16 tab is initialised and displayed before the LED, backlight, status
                    ' and target queries are sent.
                    msInitSW16()
                    msDisplaySW16Info()
                    msTGTInit(sender.SelectedNode)
                    SendToCFLink(BuildCFLinkCommand(m_SW16.CFLinkID, "QSWXLED", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_SW16.CFLinkID, "QSWXBKL", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_SW16.CFLinkID, "QSWXSTA", ""), False)
                    SendToCFLink(BuildCFLinkCommand(m_SW16.CFLinkID, "QSWXTGT", ""), False)
                    msRLSDisplay(CurrentNetwork.Name, CStr(m_SW16.CFLinkID))

                ' Relay modules share one tab whose caption becomes the model name. Their parent
                ' node is the MOD4, and the MOD4's parent is the network.
                Case "MOD-HRY2", "MOD-NRY2", "MOD-RY4", "MOD-SSRY4", "MOD-LRY8"
                    If Not isExporting Then
                        tabMain.TabPages.Add(tabRelay)
                        tabRelay.Text = m_SelectedNode.Tag.Model
                        tabMain.Visible = True
                    End If

                    CurrentNetwork = DirectCast(m_SelectedNode.Parent.Parent.Tag, CFLinkNetwork)

                    CheckNetworkChange(lCurrentNetwork)

                    ' The owning MOD4 is found by the parent node's CFLinkID, and the module by
                    ' the node's own ModuleNumber.
                    m_MOD4 = DirectCast(CurrentNetwork.GetDeviceByID(m_SelectedNode.Parent.Tag.CFLinkID), DeviceMOD4)
                    m_RY = m_MOD4.GetModuleByNumber(m_SelectedNode.Tag.ModuleNumber)
                    msInitModuleRelay(m_RY.NumPorts)
                    ' Commands go to the MOD4's ID, and the module is addressed through the
                    ' argument, for example module 3 gives "M3".
                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QRLYPOS", "M" & m_RY.ModuleNumber), False)
                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QRLYSTA", "M" & m_RY.ModuleNumber), False)

                Case "MOD-IO8"
                    If Not isExporting Then
                        tabMain.TabPages.Add(tabIO)
                        tabIO.Text = m_SelectedNode.Tag.Model
                        tabMain.Visible = True
                    End If

                    CurrentNetwork = DirectCast(m_SelectedNode.Parent.Parent.Tag, CFLinkNetwork)

                    CheckNetworkChange(lCurrentNetwork)
                    m_MOD4 = DirectCast(CurrentNetwork.GetDeviceByID(m_SelectedNode.Parent.Tag.CFLinkID), DeviceMOD4)
                    ' GetModuleByNumber's result is cast to the IO8 type. A module of another type
                    ' at that number throws, and the Catch reports it.
                    m_IO8 = DirectCast(m_MOD4.GetModuleByNumber(m_SelectedNode.Tag.ModuleNumber), DeviceMOD_IO8)
                    msInitModuleIO(m_IO8.NumPorts)

                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QIOXCFG", "M" & m_IO8.ModuleNumber), False)
                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QIOXPRT", "M" & m_IO8.ModuleNumber), False)
                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QIOXSTA", "M" & m_IO8.ModuleNumber), False)

                Case "MOD-COM4"
                    If Not isExporting Then
                        tabMain.TabPages.Add(tabCOM)
                        tabCOM.Text = m_SelectedNode.Tag.Model
                        tabMain.Visible = True
                    End If

                    CurrentNetwork = DirectCast(m_SelectedNode.Parent.Parent.Tag, CFLinkNetwork)
                    CheckNetworkChange(lCurrentNetwork)
                    m_MOD4 = DirectCast(CurrentNetwork.GetDeviceByID(m_SelectedNode.Parent.Tag.CFLinkID), DeviceMOD4)
                    m_COM4 = DirectCast(m_MOD4.GetModuleByNumber(m_SelectedNode.Tag.ModuleNumber), DeviceMOD_COM4)
                    ' The COM tab is sized from the node's Tag, while the query uses the module
                    ' number of the resolved m_COM4.
                    msInitModuleCOM(m_SelectedNode.Tag.NumPorts)
                    SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QCOMSPC", "M" & m_COM4.ModuleNumber), False)

                Case "MOD-IR8"
                    If Not isExporting Then
                        tabMain.TabPages.Add(tabIR)
                        tabIR.Text = m_SelectedNode.Tag.Model
                        tabMain.Visible = True
                    End If

                    CurrentNetwork = DirectCast(m_SelectedNode.Parent.Parent.Tag, CFLinkNetwork)

                    CheckNetworkChange(lCurrentNetwork)

                    m_MOD4 = DirectCast(CurrentNetwork.GetDeviceByID(m_SelectedNode.Parent.Tag.CFLinkID), DeviceMOD4)
                    ' The IR8 object is taken straight from the node's Tag rather than through
                    ' GetModuleByNumber, and no query is sent for it.
                    m_IR8 = DirectCast(sender.SelectedNode.Tag, DeviceMOD_IR8)
                    msInitModuleIR(m_SelectedNode.Tag.NumPorts)
                    msDisplayIRInfo()
            End Select
            ' The flag is cleared first, so anything reading m_ChangingTabs while SelectedTab is
            ' assigned sees the rebuild as finished.
            If Not isExporting Then
                m_ChangingTabs = False
                If tabFirmware.ImageIndex = 0 Then
                    tabMain.SelectedTab = tabFirmware
                Else
                    ' The previous tab is restored only if the new set of tabs has it. For
                    ' example, moving from a CFSOLO on its IR tab to an SW16 leaves the SW16's
                    ' first tab selected.
                    If tabMain.TabPages.Contains(LastSelectedTab) Then
                        tabMain.SelectedTab = LastSelectedTab
                    End If
                End If
            End If

        Catch ex As Exception
            ' Failed casts, late-bound member errors and null parents all end here, shown as the
            ' full exception text.
            MessageBox.Show(ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        m_ChangingTabs = False
    End Sub

    ''' <summary>
    ''' MouseDown runs before any context menu opens, so the menu is decided again on every press.
    ''' </summary>
    Private Sub treeDevices_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeDevices.MouseDown
        ' Pressing on empty space returns Nothing and keeps the previous m_SelectedNode.
        Dim NodeS As TreeNode = treeDevices.GetNodeAt(e.Location)
        If Not IsNothing(NodeS) Then
            m_SelectedNode = NodeS
        End If
        ' The menu is detached first, so device and module nodes, and any other connection mode,
        ' get no menu.
        treeDevices.ContextMenuStrip = Nothing
        If m_SelectedNode IsNot Nothing AndAlso m_SelectedNode.Level = 0 AndAlso _
           My.Settings.ConnectionMode = "Ethernet" Then treeDevices.ContextMenuStrip = cmsNetworkNode
    End Sub

    ''' <summary>
    ''' A TreeView does not normally move its selection on a right click. Assigning SelectedNode
    ''' here makes every button select the node and raises AfterSelect when the node actually
    ''' changes.
    ''' </summary>
    Private Sub treeDevices_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeDevices.NodeMouseClick
        If e.Node IsNot Nothing Then
            treeDevices.SelectedNode = e.Node
        Else
            treeDevices.SelectedNode = Nothing
        End If
    End Sub

End Class
