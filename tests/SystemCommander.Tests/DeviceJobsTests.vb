Imports System.Net.Sockets
Imports System.Drawing
Imports System.Threading
Imports System.Windows.Forms
Imports FastColoredTextBoxNS

''' <summary>
''' The program (TheProgram) against the device stand-in and put online (Ethernet UDP), the scan done; one for each
''' test class.
''' </summary>
Public Class OnlineProgram
    Implements IDisposable

    Public StandIn As DeviceStandIn
    Public ReadOnly Program As TheProgram
    Public ReadOnly Main As frmConfig

    Public Sub New()
        Me.New("")
    End Sub

    Protected Sub New(ByVal options As String)
        StandIn = New DeviceStandIn(options)
        ' A model without a firmware folder gets a message box when its firmware tab shows.
        For Each model In {"LANBridge", "MOD4", "DIN-MOD4", "CFMini", "IRBlaster", "SW16", "CFSOLO"}
            IO.Directory.CreateDirectory(CommonCode.firmwareDataPath & model)
        Next
        Program = New TheProgram()
        Main = Program.Main
        Toggle()
    End Sub

    ''' <summary>Clicks the online button; going online, waits for the scan to end (or its conflict dialog).</summary>
    Public Sub Toggle()
        Program.OnUi(Sub() Main.btnOnlineState.PerformClick())
        WaitUntil(AddressOf Scanned, 30000)
    End Sub

    Public Function Scanned() As Boolean
        Return Application.OpenForms.OfType(Of frmDeviceConflict).Any() OrElse
            Program.OnUi(Function() Not Main.Online OrElse (Main.btnScan.Enabled AndAlso Main.treeDevices.Nodes.Count > 0))
    End Function

    ''' <summary>For a click that opens a dialog: the call returns at once.</summary>
    Public Sub Post(ByVal a As Action)
        Main.BeginInvoke(a)
    End Sub

    Public Shared Sub WaitUntil(ByVal done As Func(Of Boolean), Optional ByVal ms As Integer = 30000)
        Dim until As Date = Now.AddMilliseconds(ms)
        While Not done()
            Assert.True(Now < until, "timed out")
            Thread.Sleep(100)
        End While
    End Sub

    Public Shared Function WaitFor(Of T As Class)(ByVal f As Func(Of T), Optional ByVal ms As Integer = 30000) As T
        Dim result As T = Nothing
        WaitUntil(Function()
                      result = f()
                      Return result IsNot Nothing
                  End Function, ms)
        Return result
    End Function

    ''' <summary>Waits for a message box starting with the text, closes it and gives its whole text.</summary>
    Public Shared Function CloseMessage(ByVal start As String) As String
        Dim text As Func(Of Form, String) = Function(f) CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
        Dim box As Form = WaitFor(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso text(f).StartsWith(start)))
        box.Invoke(Sub() box.Close())
        Return text(box)
    End Function

    Public Function Node(ByVal text As String) As TreeNode
        Return Program.OnUi(Function() AllNodes(Main.treeDevices.Nodes).FirstOrDefault(Function(n) n.Text = text))
    End Function

    Private Shared Function AllNodes(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>The device tree, one node a line, indented by level.</summary>
    Public Function Tree() As String
        Return Program.OnUi(Function() String.Join(vbLf, AllNodes(Main.treeDevices.Nodes).Select(Function(n) New String(" "c, n.Level * 2) & n.Text)))
    End Function

    Public Sub Choose(ByVal text As String)
        Dim n As TreeNode = Node(text)
        Program.OnUi(Sub() Main.treeDevices.SelectedNode = n)
    End Sub

    Public Function LogLines() As String()
        Return Program.OnUi(Function() Enumerable.Range(0, Main.txtLog.LinesCount).Select(Function(i) Main.txtLog.GetLineText(i)).ToArray())
    End Function

    ''' <summary>A frame as the devices send it, from this host to the program's UDP port.</summary>
    Public Shared Sub SendFromHere(ByVal id As Integer, ByVal command As String, ByVal data As String)
        Dim frame() As Byte = System.Text.Encoding.GetEncoding(1252).GetBytes(ChrW(&HF2) & ChrW(id) & ChrW(&HF3) & command & ChrW(&HF4) & data & ChrW(&HF5) & ChrW(&HF5))
        Using udp As New UdpClient
            udp.Send(frame, frame.Length, "127.0.0.1", 10207)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Dispose()
        StandIn.Dispose()
    End Sub

End Class

''' <summary>The program online against the stand-in whose SW16 has the IR Blaster's ID.</summary>
Public Class SharedIdProgram
    Inherits OnlineProgram

    Public Sub New()
        MyBase.New("--share-id")
    End Sub

End Class

Public Class DeviceJobsTests
    Implements IClassFixture(Of OnlineProgram)

    Private ReadOnly p As OnlineProgram
    Private ReadOnly main As frmConfig

    Public Sub New(ByVal program As OnlineProgram)
        p = program
        main = p.Main
    End Sub

    Private Sub BackToUdp()
        If p.Program.OnUi(Function() main.Online) Then p.Toggle()
        SystemCommander.My.Settings.EthernetMode = "UDP"
        p.Toggle()
    End Sub

    ' Connection Settings, Direct TCP with Test; OK saves it and goes online again that way.
    <Fact>
    Public Sub ConnectionSettingsAreTestedSavedAndUsedByTheNextGoOnline()
        p.Post(Sub() main.mnuSettings.PerformClick())
        Dim settings As frmConnectionSettings = OnlineProgram.WaitFor(Function() Application.OpenForms.OfType(Of frmConnectionSettings).FirstOrDefault())
        settings.Invoke(Sub()
                            settings.tabModes.SelectedTab = settings.tabDirectTCP
                            settings.txtIPAddress.Text = p.StandIn.Bridge
                            settings.txtTCPPort.Text = "10207"
                        End Sub)
        settings.Invoke(Sub() settings.btnTestTCP.PerformClick())
        Assert.Equal("Success!", settings.Invoke(Function() settings.lblTest.Text))

        settings.Invoke(Sub() settings.OK_Button.PerformClick())
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.btnOnlineState.Text = "ONLINE: TCP" AndAlso main.btnScan.Enabled), 30000)
        Assert.Equal("TCP", SystemCommander.My.Settings.EthernetMode)
        Assert.Equal(p.StandIn.Bridge, SystemCommander.My.Settings.TCPIP)
        Assert.Contains("  [07] SW16", p.Tree())

        ' A port that is not a number keeps the saved one; the settings after it are still saved.
        Dim logs = SystemCommander.My.Settings.ShowAllLogs
        p.Post(Sub() main.mnuSettings.PerformClick())
        settings = OnlineProgram.WaitFor(Function() Application.OpenForms.OfType(Of frmConnectionSettings).FirstOrDefault())
        settings.Invoke(Sub()
                            settings.txtTCPPort.Text = ""
                            settings.chkShowAllLogs.Checked = Not logs
                        End Sub)
        settings.Invoke(Sub() settings.OK_Button.PerformClick())
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.btnOnlineState.Text = "ONLINE: TCP" AndAlso main.btnScan.Enabled), 30000)
        Assert.Equal(Not logs, SystemCommander.My.Settings.ShowAllLogs)
        Assert.Equal(10207, SystemCommander.My.Settings.TCPPort)
        SystemCommander.My.Settings.ShowAllLogs = logs
        BackToUdp()
    End Sub

    ' Online in UDP both networks are found; Connect via TCP on one goes online to its bridge; offline
    ' empties the tree.
    <Fact>
    Public Sub GoingOnlineFindsTheNetworksAndConnectViaTcpReachesTheBridge()
        Dim net As String = p.StandIn.Bridge.Substring(0, p.StandIn.Bridge.Length - 2)
        Assert.Contains(String.Join(vbLf, net & ".2", "  [02] LANBridge", "  [03] DIN-MOD4", "    Slot 1: MOD-NRY2"), p.Tree())
        Assert.Contains(String.Join(vbLf, net & ".3", "  [08] CFSOLO"), p.Tree())

        p.Choose(net & ".2")
        p.Program.OnUi(Sub() main.mnuConnectViaTCP.PerformClick())
        OnlineProgram.WaitUntil(AddressOf p.Scanned, 30000)
        Assert.Equal("ONLINE: TCP", p.Program.OnUi(Function() main.btnOnlineState.Text))
        Assert.StartsWith(net & ".2" & vbLf & "  [02] LANBridge", p.Tree())
        Assert.DoesNotContain("CFSOLO", p.Tree())

        p.Toggle()
        Assert.Equal("OFFLINE", p.Program.OnUi(Function() main.btnOnlineState.Text))
        Assert.Equal("", p.Tree())
        SystemCommander.My.Settings.EthernetMode = "UDP"
        p.Toggle()

        ' Back in UDP each reply is handled (and logged) once.
        p.Program.OnUi(Sub() main.mnuMainClearLog.PerformClick())
        OnlineProgram.SendFromHere(4, "RMODSPC", "232:9600:8:N:1:0")
        OnlineProgram.WaitUntil(Function() p.LogLines().Any(Function(l) l.Contains("RMODSPC")))
        Thread.Sleep(500)
        Assert.Single(p.LogLines(), Function(l) l.Contains("RMODSPC"))
    End Sub

    ' Lost connection: the TCP link's window shows while the bridge is away; a node selected meanwhile
    ' re-targets the link to the TCP port (not the UDP one) and it comes back.
    <Fact>
    Public Sub ALostTcpLinkIsShownAndComesBackOnTheTcpPort()
        p.Toggle()
        SystemCommander.My.Settings.EthernetMode = "TCP"
        SystemCommander.My.Settings.EthernetPort = "10300"
        p.Toggle()
        p.Choose("[02] LANBridge")

        p.StandIn.Dispose()
        Dim link As frmTCPConnection = OnlineProgram.WaitFor(Function() Application.OpenForms.OfType(Of frmTCPConnection).FirstOrDefault(Function(f) f.Visible))
        Assert.Equal("LAN Bridge, " & p.StandIn.Bridge & ", TCP Port 10207", link.Invoke(Function() link.lblInfo.Text))
        p.Choose("[04] MOD4")
        p.StandIn = New DeviceStandIn()
        SystemCommander.My.Settings.EthernetMode = "TCP"
        SystemCommander.My.Settings.EthernetPort = "10300"

        OnlineProgram.WaitUntil(Function() Not p.Program.OnUi(Function() link.Visible), 15000)
        p.Program.OnUi(Sub()
                 main.cboBaudRateMOD4.SelectedIndex = -1
                 main.btnRefreshMOD4.PerformClick()
             End Sub)
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.cboBaudRateMOD4.Text = "115200"))
        SystemCommander.My.Settings.EthernetPort = "10207"
        BackToUdp()
    End Sub

    ' The LAN Bridge page shows what the bridge has; a slot and a startup command with colons are saved
    ' and read back.
    <Fact>
    Public Sub TheLanBridgePageSavesSlotsAndStartupCommandsAndReadsThemBack()
        Const command As String = "\xF2\x05\xF3TRLYSET\xF4P01:1\xF5\xF5"
        p.Choose("[02] LANBridge")
        ' The page is filled when the last startup entry has come back (a reply's delay is a Double, not "0").
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.txtIPAddress.Text = p.StandIn.Bridge AndAlso main.txtMAC.Text = "02-CF-00-00-00-02" AndAlso TypeOf main.dgvStartup(1, 9).Value Is Double))
        p.Program.OnUi(Sub() main.tabMain.SelectedTab = main.tabLANBridgeSlots)
        p.Program.OnUi(Sub()
                 main.dgvSlots(1, 0).Value = "TCP Server"
                 main.dgvSlots(2, 0).Value = "10.0.0.9"
                 main.dgvSlots(3, 0).Value = "4000"
                 main.dgvSlots(4, 0).Value = "30"
                 main.dgvSlots(5, 0).Value = "5"
                 main.dgvStartup(1, 0).Value = "1.5"
                 main.dgvStartup(2, 0).Value = command
             End Sub)
        p.Post(Sub() main.btnSaveSlots.PerformClick())
        Assert.StartsWith("Settings saved.", OnlineProgram.CloseMessage("Settings saved."))
        p.Post(Sub() main.btnSaveStartup.PerformClick())
        OnlineProgram.CloseMessage("Settings saved.")

        p.Program.OnUi(Sub()
                 main.btnRefreshSlots.PerformClick()
                 main.btnRefreshStartup.PerformClick()
             End Sub)
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() CStr(main.dgvStartup(2, 0).Value) = command AndAlso Equals(main.dgvStartup(1, 0).Value, 1.5) AndAlso CStr(main.dgvSlots(3, 0).Value) = "4000"))
        Assert.Equal("S", p.Program.OnUi(Function() main.dgvSlots(1, 0).Value))
        Assert.Equal("TCP Server", p.Program.OnUi(Function() main.dgvSlots(1, 0).FormattedValue))
    End Sub

    ' The CF Solo page shows its COM port as the device has it, and its Sync NTP box can be ticked and unticked.
    <Fact>
    Public Sub TheCfSoloPageShowsItsComPortAndItsNtpBoxWorks()
        p.Choose("[08] CFSOLO")
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.cboCFSoloBaudRate.Text = "115200" AndAlso main.txtCFSoloIPAddress.Text <> ""))
        Assert.Equal("232", p.Program.OnUi(Function() main.cboCFSoloCOM.Text))
        p.Program.OnUi(Sub() main.chkCFSoloSyncNTP.Checked = True)
        Assert.False(p.Program.OnUi(Function() main.dtCFSoloTMETime.Enabled Or main.chkCFSoloSyncPCTime.Checked))
        p.Program.OnUi(Sub() main.chkCFSoloSyncNTP.Checked = False)
        Assert.False(p.Program.OnUi(Function() main.chkCFSoloSyncNTP.Checked))
        Assert.True(p.Program.OnUi(Function() main.dtCFSoloTMETime.Enabled And main.chkCFSoloSyncPCTime.Checked))
    End Sub

    ' A relay module keeps its power-on states, and its relays follow the buttons.
    <Fact>
    Public Sub ARelayModuleKeepsItsPowerOnStatesAndItsRelaysFollowTheButtons()
        p.Choose("Slot 2: MOD-RY4")
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.dgvModuleRelay.RowCount = 4 AndAlso main.Status_Relay4.Visible AndAlso Not main.Status_Relay5.Visible))
        p.Program.OnUi(Sub()
                 main.dgvModuleRelay(1, 0).Value = "CLOSE"
                 main.dgvModuleRelay(1, 3).Value = "L"
                 main.btnSaveRelay.PerformClick()
             End Sub)
        p.Program.OnUi(Sub() main.btnRefreshRelays.PerformClick())
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() CStr(main.dgvModuleRelay(1, 0).Value) = "1" AndAlso CStr(main.dgvModuleRelay(1, 3).Value) = "L"))
        Assert.Equal("CLOSE", p.Program.OnUi(Function() main.dgvModuleRelay(1, 0).FormattedValue))

        p.Program.OnUi(Sub() main.Status_Relay2.btnClose.PerformClick())
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.Status_Relay2.btnOpen.Enabled AndAlso Not main.Status_Relay2.btnClose.Enabled))
        p.Program.OnUi(Sub() main.Status_Relay2.btnOpen.PerformClick())
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.Status_Relay2.btnClose.Enabled))
    End Sub

    ' A relay reply names its module; one for another module of the same MOD4 leaves the page alone.
    <Fact>
    Public Sub ARelayReplyForAnotherModuleIsNotShown()
        p.Choose("Slot 2: MOD-RY4")
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.dgvModuleRelay.RowCount = 4))
        Thread.Sleep(500)
        p.Program.OnUi(Sub() main.IncomingCFLinkData(p.StandIn.Bridge, 4, "RRLYPOS", "M3|P01:L|P02:L|P03:L|P04:L"))
        Assert.DoesNotContain("L", p.Program.OnUi(Function() Enumerable.Range(0, 3).Select(Function(i) CStr(main.dgvModuleRelay(1, i).Value))))
        p.Program.OnUi(Sub() main.IncomingCFLinkData(p.StandIn.Bridge, 4, "RRLYPOS", "M2|P01:L|P02:L|P03:L|P04:L"))
        Assert.Equal("L", p.Program.OnUi(Function() main.dgvModuleRelay(1, 1).Value))
    End Sub

    ' IR data: the MEM builder lists the device IDs in IR memory (saved by the IR file manager) each time
    ' it opens, and OK puts device:function into the port's data.
    <Fact>
    Public Sub TheMemBuilderListsTheIrMemoryEachTimeItOpens()
        Dim power As New IxdeNex.IRFunction With {.FunctionID = "POWER"}
        power.Set_STR("0034030000100014006D0120001000FF00FF01080004010800FF00FF")
        Dim file As New IxdeNex.IRFile With {.DeviceID = "TV1", .Manufacturer = "Acme", .DeviceFamily = "TV"}
        file.IRFunctions.Add(power)
        p.Choose("[03] DIN-MOD4")
        p.Program.OnUi(Sub() main.tabMain.SelectedTab = main.tabIRFileManage)
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.btnIRMSave.Enabled))
        p.Program.OnUi(Sub()
                 main.treeIRM.Nodes.Clear()
                 main.treeIRM.Nodes.Add(New TreeNode("TV1") With {.Tag = file})
                 main.btnIRMSave.PerformClick()
             End Sub)
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.btnIRMSave.Enabled), 20000)

        p.Choose("Slot 4: MOD-IR8")
        p.Program.OnUi(Sub() main.Status_IR2.cboFormat.SelectedItem = "MEM")
        For Each pick In {False, True}
            p.Post(Sub() main.Status_IR2.btnBuildData.PerformClick())
            Dim mem As frmIRDataBuilderMEM = OnlineProgram.WaitFor(Function() Application.OpenForms.OfType(Of frmIRDataBuilderMEM).FirstOrDefault())
            OnlineProgram.WaitUntil(Function() mem.Invoke(Function() mem.cboDeviceID.Items.Contains("TV1")))
            If pick Then
                mem.Invoke(Sub() mem.cboDeviceID.SelectedItem = "TV1")
                OnlineProgram.WaitUntil(Function() mem.Invoke(Function() mem.cboFunction.Text = "POWER"))
                mem.Invoke(Sub() mem.btnOK.PerformClick())
            Else
                mem.Invoke(Sub() mem.btnCancel.PerformClick())
            End If
            OnlineProgram.WaitUntil(Function() Not Application.OpenForms.OfType(Of frmIRDataBuilderMEM).Any())
        Next
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.Status_IR2.txtData.Text = "TV1:POWER"))
    End Sub

    ''' <summary>Chooses the node and sends the command from the Build Command tab to the bridge's network.</summary>
    Private Sub SendBuilt(ByVal node As String, ByVal id As String, ByVal command As String, ByVal data As String)
        p.Choose(node)
        p.Program.OnUi(Sub() main.tabTest.SelectedTab = main.tabTestBuilder)
        p.Program.OnUi(Sub()
                 main.txtTestIPAddress.Text = p.StandIn.Bridge
                 main.txtTestCFLinkID.Text = id
                 main.txtCommand.Text = command
                 main.txtData.Text = data
                 main.btnSend.PerformClick()
             End Sub)
    End Sub

    ' A built command reaches the device and its reply is logged; the sent line copied from the log goes
    ' out again from the raw tab.
    <Fact>
    Public Sub ATestCommandIsAnsweredAndACopiedLogLineSendsItAgain()
        SendBuilt("[04] MOD4", "04", "QRLYSTA", "M2")
        Dim replies As Func(Of Integer) = Function() p.LogLines().Count(Function(l) l.Contains("CFLink ID: 04 COMMAND: RRLYSTA DATA: M2|P01:"))
        OnlineProgram.WaitUntil(Function() replies() > 0)
        Dim before As Integer = replies()

        p.Program.OnUi(Sub()
                 main.txtLog.Selection.Start = New Place(3, Array.FindLastIndex(p.LogLines(), Function(l) l.Contains("TO: " & p.StandIn.Bridge) AndAlso l.Contains("QRLYSTA")))
                 main.mnuCopyCFLinkCommand.PerformClick()
             End Sub)
        Assert.Equal("\xF2\x04\xF3QRLYSTA\xF4M2\xF5\xF5", p.Program.OnUi(Function() Clipboard.GetText()))
        p.Program.OnUi(Sub() main.tabTest.SelectedTab = main.tabTestRaw)
        p.Program.OnUi(Sub()
                 main.txtTestCommandIP.Text = p.StandIn.Bridge
                 main.txtTestCFLink.Text = Clipboard.GetText()
                 main.btnTestCFLink.PerformClick()
             End Sub)
        OnlineProgram.WaitUntil(Function() replies() > before)
        p.Program.OnUi(Sub() main.tabTest.SelectedTab = main.tabTestBuilder)
    End Sub

    ' The log colours what is sent, what comes back and errors (with the error list's text); its menu
    ' goes to the end and clears it.
    <Fact>
    Public Sub TheLogColoursItsLinesAndItsMenuGoesToTheEndAndClears()
        SendBuilt("[07] SW16", "07", "QSWXFOO", "")
        Dim colour As Func(Of String, Color) = Function(part) p.Program.OnUi(Function()
                                                                        Dim i As Integer = Array.FindLastIndex(p.LogLines(), Function(l) l.Contains(part))
                                                                        Dim brush = If(i < 0, Nothing, TryCast(main.txtLog(i).BackgroundBrush, SolidBrush))
                                                                        Return If(brush Is Nothing, Color.Empty, brush.Color)
                                                                    End Function)
        OnlineProgram.WaitUntil(Function() colour("ERROR: Unknown command") = Color.FromArgb(255, 255, 223, 223))
        Assert.Equal(Color.FromArgb(255, 255, 223, 223), colour("COMMAND: RSWXERR DATA: 001:"))
        Assert.Equal(Color.FromArgb(255, 197, 236, 255), colour("COMMAND: QSWXFOO"))
        Assert.Equal(Color.FromArgb(255, 215, 255, 215), colour("COMMAND: RSWXTGT"))

        p.Program.OnUi(Sub() main.mnuMainGoToEnd.PerformClick())
        Assert.Equal(p.Program.OnUi(Function() main.txtLog.LinesCount - 1), p.Program.OnUi(Function() main.txtLog.Selection.Start.iLine))
        p.Program.OnUi(Sub() main.mnuMainClearLog.PerformClick())
        Assert.Equal("", p.Program.OnUi(Function() main.txtLog.Text))
    End Sub

    ' A garbled datagram, a reply cut short and one from an ID the network doesn't have change nothing on the
    ' page, and a status from an address that is not the selected network's is not shown; the next good reply is.
    <Fact>
    Public Sub MalformedAndForeignRepliesLeaveThePageAsItIs()
        p.Choose("[02] LANBridge")
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.txtIPAddress.Text = p.StandIn.Bridge))
        OnlineProgram.SendFromHere(2, "RLANCFG", "1.2.3.4:255")
        OnlineProgram.SendFromHere(&H55, "RLANCFG", "9.9.9.9:255.255.255.0:9.9.9.1:9.9.9.1:0:232:9600:8:N:1:0:0")
        Using udp As New UdpClient
            udp.Send(New Byte() {&HF2, 2, &HF3, &H52, &HF5}, 5, "127.0.0.1", 10207)
        End Using
        Thread.Sleep(500)
        Assert.Equal(p.StandIn.Bridge, p.Program.OnUi(Function() main.txtIPAddress.Text))
        p.Choose("[05] CFMini")
        OnlineProgram.WaitUntil(Function() p.LogLines().Any(Function(l) l.Contains("CFLink ID: 05 COMMAND: RRLYSTA")) AndAlso p.Program.OnUi(Function() main.Status_Relay1.btnClose.Enabled))
        OnlineProgram.SendFromHere(5, "RRLYSTA", "MM|P01:1|P02:1|P03:1|P04:1")
        Thread.Sleep(500)
        Assert.True(p.Program.OnUi(Function() main.Status_Relay1.btnClose.Enabled))

        p.Choose("[02] LANBridge")
        OnlineProgram.WaitUntil(Function() p.Program.OnUi(Function() main.txtIPAddress.Text = p.StandIn.Bridge AndAlso main.txtDNS.Text <> ""))
        Assert.Contains(p.LogLines(), Function(l) l.Contains("FROM: 127.0.0.1") AndAlso l.Contains("RLANCFG DATA: 1.2.3.4:255"))
    End Sub

End Class

Public Class DeviceConflictTests
    Implements IClassFixture(Of SharedIdProgram)

    Private ReadOnly p As OnlineProgram

    Public Sub New(ByVal program As SharedIdProgram)
        p = program
    End Sub

    ' Two devices that answer to one ID are shown in frmDeviceConflict with new IDs proposed; an ID picked
    ' from the list that another row holds is refused, a free one is set on OK, and the next scan finds both.
    <Fact>
    Public Sub DevicesSharingAnIdGetNewIdsAndTheNextScanFindsThem()
        Dim conflict As frmDeviceConflict = OnlineProgram.WaitFor(Function() Application.OpenForms.OfType(Of frmDeviceConflict).FirstOrDefault())
        Dim rows = Function() conflict.Invoke(Function() String.Join(";", conflict.dgvConflict.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))))
        Assert.Equal("IRBlaster IRB0006 06 06;SW16 SW10007 06 07", rows())
        Assert.Contains("  [06] SW16", p.Tree())

        Pick(conflict, "06")
        Assert.Equal("IRBlaster IRB0006 06 06;SW16 SW10007 06 06", rows())
        conflict.BeginInvoke(New Action(AddressOf conflict.OK_Button.PerformClick))
        OnlineProgram.CloseMessage("Conflicting ID")
        Pick(conflict, "09")
        conflict.Invoke(Sub() conflict.OK_Button.PerformClick())
        OnlineProgram.WaitUntil(Function() p.Tree().Contains("  [09] SW16"), 30000)
        Assert.Contains("  [06] IRBlaster", p.Tree())
    End Sub

    ''' <summary>Picks an ID from the second row's "New CFLink ID" list, as a click on it does, and leaves the cell.</summary>
    Private Shared Sub Pick(ByVal conflict As frmDeviceConflict, ByVal id As String)
        conflict.Invoke(Sub()
                            Dim grid = conflict.dgvConflict
                            grid.CurrentCell = grid("colCFLinkID", 1)
                            grid.BeginEdit(False)
                            Dim list = CType(grid.EditingControl, ComboBox)
                            list.SelectedIndex = list.Items.IndexOf(id)
                            grid.CurrentCell = grid("colModel", 0)
                        End Sub)
    End Sub

End Class
