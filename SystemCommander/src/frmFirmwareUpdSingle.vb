' Uploads one firmware file (.cfx) or IR database file (.irx) to a single CFLink device, one line
' per command, over whichever serial, UDP or TCP link the main window already holds. On load the
' form attaches IncomingCFLinkData to that link and fills the model list, and choosing a model or
' network sends a WHO query whose replies fill the network and device combo boxes. The upload
' button checks the inputs, fixes CFLinkID and CurrentNetwork, sets the check and uploading flags,
' and starts a background thread. That thread sends through SendToCFLink and blocks on AckWait,
' which IncomingCFLinkData sets from the receive side when a matching reply arrives. The upload
' ends by raising FinishUpload, whose handler moves to the UI thread to reset flags and buttons.
Imports System.Net
Imports System.Text.RegularExpressions
Public Class frmFirmwareUpdSingle

    ''' <summary>
    ''' Either "FIRMWARE" or "IRDB"; Load, the browse button and the upload button all branch on it,
    ''' so the caller must set it before the form loads.
    ''' </summary>
    Public m_UpdateType As String

    ''' <summary>
    ''' Raised after each message SendToCFLink sends, with the COM port or IP address it went to and
    ''' the message text.
    ''' </summary>
    Public Event OutgoingCFLink(ByVal Address As String, ByVal msg As String)

    ''' <summary>
    ''' EthernetDevices holds bridges from LAN WHO replies, Networks holds one CFLinkNetwork per
    ''' discovered bridge, and CurrentNetwork is the network whose IP unicast UDP sends go to and
    ''' where non-bridge devices are registered.
    ''' </summary>
    Dim EthernetDevices As New CFLinkNetwork()
    Dim Networks As New List(Of CFLinkNetwork)
    Dim CurrentNetwork As CFLinkNetwork

    ''' <summary>
    ''' Runs UploadFirmware or UploadIRDB; FinishUploadHandler and the cancel button abort it.
    ''' </summary>
    Dim m_UploadThread As Threading.Thread
    ''' <summary>
    ''' Auto-reset, so each Set releases one WaitOne and then clears itself; one reply therefore
    ''' completes one upload step or line.
    ''' </summary>
    Dim AckWait As New Threading.AutoResetEvent(False)
    ''' <summary>
    ''' m_Uploading is True from the upload button until FinishUploadHandler; m_UploadDone becomes
    ''' True only when an upload reaches its final DONE message and decides whether closing returns
    ''' OK or Cancel.
    ''' </summary>
    Dim m_Uploading As Boolean = False
    Dim m_UploadDone As Boolean = False
    ''' <summary>
    ''' While True, any LDR/LDS or WHO reply sets AckWait. Upload sets it; a firmware upload
    ''' clears it after the model check, otherwise FinishUploadHandler clears it.
    ''' </summary>
    Dim m_CheckDevice As Boolean = False
    ''' <summary>
    ''' ModelSelected mirrors cboModel.Text and is matched against model names in replies; CFLinkID
    ''' is the target device ID, parsed from hex text when the upload starts.
    ''' </summary>
    Dim ModelSelected As String
    Dim CFLinkID As Integer

    ''' <summary>
    ''' Attaches the reply handler to exactly one transport, chosen from the connection settings;
    ''' GoOffline makes the same choice, so the settings must read the same in both calls for the
    ''' handler to be removed.
    ''' </summary>
    Public Function GoOnline() As Boolean
        If My.Settings.ConnectionMode = "Serial" Then
            AddHandler CFLinkSerial.DataReceived, AddressOf IncomingCFLinkData
        Else
            If My.Settings.EthernetMode = "UDP" Then
                AddHandler CFLinkUDP.DataReceived, AddressOf IncomingCFLinkData
            Else
                AddHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Leaves the link open: it is the main window's, which opens this form only while online.
    ''' </summary>
    Public Function GoOffline() As Boolean
        If My.Settings.ConnectionMode = "Serial" Then
            RemoveHandler CFLinkSerial.DataReceived, AddressOf IncomingCFLinkData
        Else
            If My.Settings.EthernetMode = "UDP" Then
                RemoveHandler CFLinkUDP.DataReceived, AddressOf IncomingCFLinkData
            Else
                RemoveHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
            End If
        End If

        Return True
    End Function

    Public Delegate Sub UpdateProgressDelegate(ByVal msg As String)

    ''' <summary>
    ''' Called from the upload thread; Invoke is synchronous, so that thread waits until the line
    ''' has been added to taskList.
    ''' </summary>
    Public Sub UpdateProgress(ByVal msg As String)
        If Me.InvokeRequired Then
            Dim d As New UpdateProgressDelegate(AddressOf UpdateProgress)
            Me.Invoke(d, New Object() {msg})
        Else
            taskList.Items.Add(msg)
        End If
    End Sub

    Private Delegate Sub UpdateProgressBarDelegate(ByVal newVal As Integer, ByVal max As Integer)

    ''' <summary>
    ''' A max of 0 keeps the current Maximum, so the per-line calls pass only the value. For a
    ''' 120-line file the first call is (0, 120), then 1 through 120 follow.
    ''' </summary>
    Private Sub UpdateProgressBar(ByVal newVal As Integer, Optional ByVal max As Integer = 0)
        If Me.InvokeRequired Then
            Dim d As New UpdateProgressBarDelegate(AddressOf UpdateProgressBar)
            Me.Invoke(d, New Object() {newVal, max})
        Else
            If max <> 0 Then
                pgbStatus.Maximum = max
            End If
            pgbStatus.Value = newVal
        End If
    End Sub

    ''' <summary>
    ''' Linear search that returns the first network with that IP, or Nothing; callers assign the
    ''' result straight to CurrentNetwork.
    ''' </summary>
    Public Function GetNetwork(ByVal IPAddress As String) As CFLinkNetwork
        For Each item In Networks
            If item.IPAddress = IPAddress Then
                Return item
            End If
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Same search keyed by the bridge's CFLink ID, returning Nothing if no network matches.
    ''' </summary>
    Public Function GetNetwork(ByVal CFLinkID As Integer) As CFLinkNetwork
        For Each item In Networks
            If item.CFLinkID = CFLinkID Then
                Return item
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs on m_UploadThread in this order: optional model check, enter the bootloader, erase,
    ''' send each file line, then wait for the reboot reply. Every step blocks on AckWait with its
    ''' own timeout, and a failure writes a message and leaves the Try.
    ''' </summary>
    Private Sub UploadFirmware()

        Try
            ' Clears any ack left by discovery replies, so the first wait below needs a fresh
            ' reply.
            AckWait.Reset()

            '//-- Checking for specific device (default)
            If chkModel.Checked Or rbAuto.Checked Then
                ' m_CheckDevice is still True here, so any WHO or LDR/LDS reply from the device
                ' sets AckWait. A model not listed sends nothing, and the wait below times out
                ' after 2 s.
                Select Case ModelSelected
                    Case "LANBridge"
                        SendToCFLink(BuildCFLinkCommand(CFLinkID, "QLANWHO", ""))
                    Case "MOD4", "DIN-MOD4"
                        SendToCFLink(BuildCFLinkCommand(CFLinkID, "QMODWHO", ""))
                    Case "CFMini"
                        SendToCFLink(BuildCFLinkCommand(CFLinkID, "QMINWHO", ""))
                    Case "IRBlaster"
                        SendToCFLink(BuildCFLinkCommand(CFLinkID, "QIRBWHO", ""))
                    Case "SW16"
                        SendToCFLink(BuildCFLinkCommand(CFLinkID, "QSWXWHO", ""))
                    Case "IRLearner"
                        SendToCFLink(BuildCFLinkCommand(CFLinkID, "QIRLWHO", ""))
                End Select
                If Not AckWait.WaitOne(2000) Then
                    UpdateProgress("'CFLink ID: '" + Integer2HexString(CFLinkID) + "' cannot be detected or you have selected the wrong type of firmware !")
                    Exit Try
                End If
            End If
            '//-------------------------------------------------
            m_CheckDevice = False

            UpdateProgress("Step 1 of 3 : Prepare device for firmware upload...")
            ' Asks the device to enter its bootloader and allows 30 s for a ready reply.
            ' IncomingCFLinkData accepts any ready string here, not only one matching this step.
            SendToCFLink(BuildCFLinkCommand(CFLinkID, "TCFXLDR", "GOBOOT"))
            If Not AckWait.WaitOne(30000) Then
                UpdateProgress("Upload firmware failed. Device not ready.")
                Exit Try
            End If

            ' PREP triggers the erase, which gets up to 60 s to answer.
            SendToCFLink(BuildCFLinkCommand(CFLinkID, "TCFXLDR", "PREP"))
            UpdateProgress("Step 2 of 3 : Erasing existing firmware...")
            If Not AckWait.WaitOne(60000) Then
                UpdateProgress("Erase firmware failed.")
                Exit Try
            End If

            UpdateProgress("Step 3 of 3 : Uploading new firmware...")

            Using reader As New IO.StreamReader(txtFirmware.Text)
            ' The file is read in full only to count lines for the progress bar maximum; the
            ' StreamReader supplies the lines that are actually sent.
            Dim allLines() As String = IO.File.ReadAllLines(txtFirmware.Text)
            Dim lineCount As Integer = 0
            UpdateProgressBar(0, allLines.Length)

            Dim retry As Integer = 0
            While reader.Peek <> -1
                Dim line As String = reader.ReadLine
                ' Each line gets one send plus up to five resends, 3 s each. retry goes 0 to 5
                ' across failed sends, and the send made at retry 5 that also times out is the
                ' sixth and last. The counter is reset for every line.
                While True
                    SendToCFLink(BuildCFLinkCommand(CFLinkID, "TCFXLDR", line))
                    If AckWait.WaitOne(3000) = True Then
                        Exit While
                    End If
                    If retry >= 5 Then
                        UpdateProgress("Upload firmware failed.")
                        Exit Try
                    Else
                        retry += 1
                    End If
                End While

                retry = 0
                lineCount += 1
                UpdateProgressBar(lineCount)
            End While
            End Using

            ' After the last line the device must send one more ready or DONE reply within 20 s,
            ' which is taken as the end of the reboot.
            UpdateProgress("Rebooting device...")
            If Not AckWait.WaitOne(20000) Then
                UpdateProgress("Reboot failed.")
                Exit Try
            End If

            UpdateProgress("DONE.")

            m_UploadDone = True
            ' Exit Try falls through to RaiseEvent, so success and every handled failure both end
            ' by raising FinishUpload.
            Exit Try
        Catch ex As Exception
            ' A ThreadAbortException is rethrown at the end of the Catch, so after an abort the
            ' RaiseEvent below does not run; the cancel button raises FinishUpload itself in that
            ' case.
            If Not TypeOf ex Is Threading.ThreadAbortException Then UpdateProgress("Upload firmware failed. " + ex.Message)
        Finally
        End Try
        RaiseEvent FinishUpload()
    End Sub

    ''' <summary>
    ''' Sends each line of the IR database file as a CCFXIRW command and waits up to 5 s for an IRW
    ''' "ACK", with no retries. m_CheckDevice stays True here until FinishUploadHandler clears it.
    ''' </summary>
    Private Sub UploadIRDB()
        Try
            UpdateProgress("Step 1 of 1 : Uploading IR database...")
            Using reader As New IO.StreamReader(txtFirmware.Text)
            Dim allLines() As String = IO.File.ReadAllLines(txtFirmware.Text)
            Dim lineCount As Integer = 0
            UpdateProgressBar(0, allLines.Length)
            ' Reset just before the first send, so only acks to these lines count.
            AckWait.Reset()
            While reader.Peek <> -1
                Dim line As String = reader.ReadLine
                SendToCFLink(BuildCFLinkCommand(CFLinkID, "CCFXIRW", line))
                If AckWait.WaitOne(5000) = False Then
                    UpdateProgress("Upload IR database failed.")
                    Exit Try
                End If
                lineCount += 1
                UpdateProgressBar(lineCount)
            End While
            End Using
            ' Pauses up to 1 s after the last acked line before reporting DONE; the result of the
            ' wait is not checked.
            AckWait.WaitOne(1000)
            UpdateProgress("DONE !")

            m_UploadDone = True
            Exit Try
        Catch ex As Exception
            If Not TypeOf ex Is Threading.ThreadAbortException Then UpdateProgress("Upload IR database failed. " + ex.Message)
        Finally
        End Try
        RaiseEvent FinishUpload()
    End Sub

    ''' <summary>
    ''' Raised by both upload routines when they exit and by the cancel button during an upload.
    ''' </summary>
    Public Event FinishUpload()

    Public Delegate Sub FinishUploadDelegate()

    ''' <summary>
    ''' Entered from the upload thread or the UI thread and always does its work on the UI thread.
    ''' When the event came from the upload thread, that thread is still blocked inside this Invoke
    ''' when Abort is called on it.
    ''' </summary>
    Public Sub FinishUploadHandler()
        If Me.InvokeRequired Then
            Dim d As New FinishUploadDelegate(AddressOf FinishUploadHandler)
            Me.Invoke(d)
        Else
            m_UploadThread.Abort()
            m_CheckDevice = False
            m_Uploading = False
            btnUpload.Enabled = True
            btnCancel.Text = "Close"
            pgbStatus.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Routes one message to the active transport. IsBroadcast only matters for UDP; serial and TCP
    ''' send over the existing link, and a connection mode other than Serial or Ethernet sends
    ''' nothing.
    ''' </summary>
    Private Sub SendToCFLink(ByVal msg As String, Optional ByVal IsBroadcast As Boolean = False)
        Select Case My.Settings.ConnectionMode
            Case "Serial"
                CFLinkSerial.SendMsg(msg)
                RaiseEvent OutgoingCFLink(My.Settings.COMPort, msg)

            Case "Ethernet"
                If My.Settings.EthernetMode = "UDP" Then
                    If IsBroadcast Then
                        Try
                            ' A broadcast always closes and reopens the UDP link in broadcast
                            ' mode, so the next unicast send sees a different address and reopens
                            ' it again.
                            CFLinkUDP.Close()
                        Catch ex As Exception

                        End Try
                        CFLinkUDP.IsBroadcast = True
                        ' As in frmConfig: the adapter's address, which UDPComms turns into its
                        ' network's broadcast address (255.255.255.255 has no adapter mask).
                        CFLinkUDP.IPAddress = GetAdapterIPAddress(GetAdapterByName(My.Settings.AdapterName)).ToString
                        CFLinkUDP.Init()
                        CFLinkUDP.SendMsg(msg)
                        RaiseEvent OutgoingCFLink(CFLinkUDP.IPAddress, msg)
                    Else
                        ' Reopens the socket only when the target bridge's IP differs from the
                        ' current one, so repeated sends to the same bridge reuse it. If
                        ' CurrentNetwork has no IP, the socket keeps its previous address, which
                        ' may still be the broadcast one.
                        If (Not CurrentNetwork.IPAddress Is Nothing) AndAlso (Not CFLinkUDP.IPAddress = CurrentNetwork.IPAddress) Then
                            Try
                                CFLinkUDP.Close()
                            Catch e As Exception
                            End Try
                            CFLinkUDP.IsBroadcast = False
                            CFLinkUDP.IPAddress = CurrentNetwork.IPAddress
                            CFLinkUDP.Init()
                        End If
                        CFLinkUDP.SendMsg(msg)
                        RaiseEvent OutgoingCFLink(CFLinkUDP.IPAddress, msg)
                    End If
                ElseIf My.Settings.EthernetMode = "TCP" Then
                    CFLinkTCP.SendMsg(msg)
                    RaiseEvent OutgoingCFLink(CFLinkTCP.IPAddress, msg)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Command layout is one leading letter, a three-letter family and an object, e.g. "QLANWHO"
    ''' gives family "LAN" and obj "WHO". Leading T, C and Q are the prefixes this form sends, and
    ''' those are ignored here.
    ''' </summary>
    Public Sub IncomingCFLinkData(ByVal Address As String, ByVal CFLinkID As Integer, ByVal Command As String, ByVal Data As String)

        ' The family and object Substrings below need at least four characters; a four-character
        ' command gives an empty obj, which matches no case.
        If Command.Length < 4 Then Return

        If Command.StartsWith("T") Or Command.StartsWith("C") Or Command.StartsWith("Q") Then
            Return
        End If

        Dim family As String = Command.Substring(1, 3)
        Dim obj As String = Command.Substring(4)
        Select Case obj
            Case "IRW"
                ' Releases the per-line wait in UploadIRDB.
                If Data = "ACK" Then
                    AckWait.Set()
                End If
            Case "LDR", "LDS"
                ' These strings are the firmware steps' ready replies; any one of them releases
                ' whichever step is currently waiting.
                If Data = "BOOT_READY" Or Data = "PREP_READY" Or Data = "RECORD_READY" _
                    Or Data = "RECORD_REAEY" Or Data = "DONE" Then
                    AckWait.Set()
                Else
                    ' During the device check any other LDR/LDS data counts as proof that the
                    ' device answered.
                    If m_CheckDevice Then
                        AckWait.Set()
                        Exit Sub
                    End If
                    ' Colon-separated fields. A reply whose first field equals the selected model
                    ' (ignoring case) and whose second is "App_Err" is listed as "No Firmware".
                    ' The fourth field, when present, is taken as its IP, so "MOD4:App_Err" gives
                    ' an empty IP.
                    Dim values() As String = Data.Split(":"c)
                    If values.Length > 1 AndAlso values(0).ToUpper = ModelSelected.ToUpper AndAlso _
                        values(1) = "App_Err" Then
                        Dim IP As String = ""
                        If values.Length > 3 Then
                            IP = values(3)
                        End If
                        msLoadCombo(values(0), CFLinkID, "No Firmware", IP)

                        ' A bridge without firmware becomes a network entry too, unless one with
                        ' that IP is already known.
                        If values(0) = "LANBridge" AndAlso (Not Networks.Exists(Function(x) x.IPAddress = IP)) Then
                            CurrentNetwork = New CFLinkNetwork()
                            CurrentNetwork.CFLinkID = CFLinkID
                            CurrentNetwork.IPAddress = IP
                            Networks.Add(CurrentNetwork)
                        End If
                    End If
                End If
            Case "WHO"
                ' While uploading, any WHO reply releases the wait; this is what satisfies the
                ' model check in UploadFirmware, because m_Uploading is set together with
                ' m_CheckDevice.
                If m_Uploading = True Then
                    AckWait.Set()
                    Exit Sub
                End If
                If m_CheckDevice Then
                    AckWait.Set()
                    Exit Sub
                End If
                Select Case family
                    Case "LAN"
                        ' LAN WHO data is model:serial:app version:bootloader version:IP:MAC, so
                        ' six fields are required; the serial is parsed as hex.
                        Dim values() As String = Data.Split(":"c)
                        If values(0) = "LANBridge" AndAlso values.Length >= 6 Then
                            Dim bridge As DeviceLANBridge = EthernetDevices.AddDevice(values(0), CFLinkID, "", False)
                            If bridge Is Nothing Then Exit Sub
                            bridge.SerialNo = HexString2Integer(values(1))
                            bridge.AppVersion = values(2)
                            bridge.BootloaderVersion = values(3)
                            bridge.IPAddress = values(4)
                            bridge.MAC = values(5)

                            msLoadCombo(values(0), CFLinkID, bridge.AppVersion, bridge.IPAddress)

                            ' In serial mode the single network made at load time takes the
                            ' bridge's ID. Over Ethernet each reply adds a new network entry that
                            ' becomes CurrentNetwork.
                            If My.Settings.ConnectionMode = "Serial" Then
                                CurrentNetwork.CFLinkID = CFLinkID
                            Else
                                CurrentNetwork = New CFLinkNetwork()
                                CurrentNetwork.CFLinkID = bridge.CFLinkID
                                CurrentNetwork.IPAddress = bridge.IPAddress
                                Networks.Add(CurrentNetwork)
                            End If
                        End If
                    Case "MOD", "MIN", "IRB", "SWX", "IRL"
                        ' Only the first comma-separated field is used, split on colons into
                        ' model, hex serial, app version and bootloader version.
                        Dim values() As String = Data.Split(","c)
                        Dim msgs() As String = values(0).Split(":"c)
                        Dim dev As DeviceBase = CurrentNetwork.AddDevice(msgs(0), CFLinkID, "", False)
                        If dev Is Nothing Then Exit Sub
                        ' Every replying device is added to CurrentNetwork, but only the selected
                        ' model with all four fields reaches the device list.
                        If msgs(0) = ModelSelected AndAlso msgs.Length >= 4 Then
                            dev.Model = msgs(0)
                            dev.SerialNo = HexString2Integer(msgs(1))
                            dev.AppVersion = msgs(2)
                            dev.BootloaderVersion = msgs(3)
                            msLoadCombo(msgs(0), CFLinkID, dev.AppVersion, "")
                        End If
                    Case "CFX"
                        MsgBox("A device is incorrectly replying to WHO commands as CFX! - " + Data)
                    Case Else
                        ' Any other family is registered by its first data field and marked online
                        ' but not in the project.
                        Dim values() As String = Data.Split(","c)
                        Dim unknownDevice As DeviceBase = CurrentNetwork.AddDevice(values(0), CFLinkID, "", False)
                        If unknownDevice Is Nothing Then Exit Sub
                        unknownDevice.Status = DeviceCommon.StatusCode.OnlineNotInProject
                End Select

        End Select

    End Sub

    Public Delegate Sub LoadCombo(ByVal vModel As String, ByVal vCFLinkID As Integer, ByVal vAppsVersion As String, ByVal vIPAddress As String)

    ''' <summary>
    ''' Runs on the UI thread and changes nothing unless Auto mode is on. btnUpload_Click later
    ''' reads the first two characters of the device entry back as the hex ID, so entries must start
    ''' with it.
    ''' </summary>
    Private Sub msLoadCombo(ByVal vModel As String, ByVal vCFLinkID As Integer, ByVal vAppsVersion As String, ByVal vIPAddress As String)
        If Me.InvokeRequired Then
            Dim d As New LoadCombo(AddressOf msLoadCombo)
            Me.Invoke(d, New Object() {vModel, vCFLinkID, vAppsVersion, vIPAddress})
        Else
            If rbAuto.Checked Then
                Select Case vModel
                    Case "LANBridge"
                        If My.Settings.ConnectionMode = "Ethernet" Then
                            ' Network entries look like "<id>  (<ip>)" with two spaces; a matching
                            ' entry is removed before re-adding, so a bridge that answers again is
                            ' listed once.
                            Dim pos As Integer = cboCFNetwork.FindString(Integer2HexString(vCFLinkID) + "  (" + vIPAddress + ")")
                            If pos <> -1 Then
                                cboCFNetwork.Items.RemoveAt(pos)
                                cboCFNetwork.Items.Remove(Integer2HexString(vCFLinkID) + "  (" + vIPAddress + ")")
                            End If
                            ' A bridge reporting no IP is listed as the broadcast address, and
                            ' CurrentNetwork is pointed at it so later unicast sends go to
                            ' broadcast.
                            If vIPAddress = "" Then
                                cboCFNetwork.Items.Add(IPAddress.Broadcast.ToString)
                                CurrentNetwork.IPAddress = IPAddress.Broadcast.ToString()
                            Else
                                cboCFNetwork.Items.Add(Integer2HexString(vCFLinkID) + "  (" + vIPAddress + ")")
                                txtIPAddress.Text = vIPAddress
                            End If

                        End If
                        If cboCFNetwork.Text = "" Then
                            cboCFNetwork.SelectedIndex = 0
                        End If
                        cboCFDevice.Items.Add(Integer2HexString(vCFLinkID) + " (" + vAppsVersion + ")")

                        cboCFDevice.SelectedIndex = 0

                    Case "MOD4", "DIN-MOD4", "CFMini", "IRBlaster", "SW16", "IRLearner"
                        ' FindString matches on the ID prefix, so an older entry for the same
                        ' device is replaced and the new one keeps its selection position when one
                        ' was found.
                        Dim pos As Integer = cboCFDevice.FindString(Integer2HexString(vCFLinkID))
                        If pos <> -1 Then
                            cboCFDevice.Items.RemoveAt(pos)
                            cboCFDevice.Items.Remove(Integer2HexString(vCFLinkID))
                        End If
                        cboCFDevice.Items.Add(Integer2HexString(vCFLinkID) + " (v" + vAppsVersion + ")")
                        If pos <> -1 Then
                            cboCFDevice.SelectedIndex = pos
                        Else
                            cboCFDevice.SelectedIndex = 0
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets captions from m_UpdateType, attaches the reply handler, prepares CurrentNetwork and
    ''' fills the model list.
    ''' </summary>
    Private Sub frmFirmwareUpdSingle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If m_UpdateType = "FIRMWARE" Then
            Me.Text = "Upload firmware (Single)"
            lblFile.Text = "Firmware File:"
        ElseIf m_UpdateType = "IRDB" Then
            Me.Text = "Upload IR Database File"
            lblFile.Text = "IR DB File:"
            cboModel.Enabled = True
        End If

        GoOnline()

        If My.Settings.ConnectionMode = "Serial" Then
            ' Serial mode has one fixed network, so the network combo gets a single named entry
            ' and the IP box is locked.
            Threading.Thread.Sleep(1000)
            CurrentNetwork = New CFLinkNetwork()
            CurrentNetwork.Name = "CFLink Network - Serial"
            cboCFNetwork.Items.Clear()
            cboCFNetwork.Items.Add(CurrentNetwork.Name)

            '//-- Default network selection
            cboCFNetwork.SelectedIndex = 0
            txtIPAddress.Text = CurrentNetwork.Name
            txtIPAddress.Enabled = False
        Else
            CurrentNetwork = New CFLinkNetwork()
        End If

        '//-- Load model to combobox
        DeviceLibrary.LoadLibrary()

        ' Only products with a nonzero CFLink value are listed; IR database mode narrows the list
        ' to five models.
        For Each product As DeviceLib.Product In DeviceLibrary.Products
            If product.CFLink <> 0 Then
                If m_UpdateType = "FIRMWARE" Then
                    cboModel.Items.Add(product.Model)
                ElseIf m_UpdateType = "IRDB" Then
                    Select Case product.Model
                        Case "LANBridge", "MOD4", "DIN-MOD4", "CFMini", "IRBlaster"
                            cboModel.Items.Add(product.Model)
                    End Select
                End If
            End If
        Next

        ' Selecting the first model raises cboModel_SelectedIndexChanged, which sends the first
        ' discovery query.
        cboModel.SelectedIndex = 0
    End Sub

    Private Sub frmFirmwareUpdSingle_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Detaches the reply handler only; the link itself belongs to the main window.
        GoOffline()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        lblVersion.Text = ""
        If m_UpdateType = "FIRMWARE" Then
            dlgOpenFile.Title = "Select Firmware File"
            dlgOpenFile.Filter = "CF Firmware Files|*.cfx"
            ' Firmware file names are expected as model_part_version.cfx. Dropping four characters
            ' removes ".cfx", and "MOD4_app_1.2.cfx" splits into "MOD4", "app" and "1.2", which
            ' set the model and the version label. Any other field count is rejected.
            dlgOpenFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & IO.Path.DirectorySeparatorChar & "QuameDex" & IO.Path.DirectorySeparatorChar & "SystemCommander" & IO.Path.DirectorySeparatorChar & "firmware" & IO.Path.DirectorySeparatorChar
            If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' FirmwareFolder is set to the full file path, not just the folder.
                My.Settings.FirmwareFolder = dlgOpenFile.FileName
                txtFirmware.Text = My.Settings.FirmwareFolder
                Dim result As String = My.Computer.FileSystem.GetName(My.Settings.FirmwareFolder)
                result = result.Substring(0, result.Length - 4)
                Dim items() As String = result.Split("_"c)
                If items.Length = 3 Then
                    cboModel.Text = items(0)
                    lblVersion.Text = "Firmware Version : " + items(2)
                Else
                    MessageBox.Show("Invalid firmware file !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            End If
        ElseIf m_UpdateType = "IRDB" Then
            dlgOpenFile.Title = "Select IR Database File"
            dlgOpenFile.Filter = "IR Database Files|*.irx"
            If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtFirmware.Text = dlgOpenFile.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each model change records ModelSelected and, in Auto mode, sends a WHO query to ID 255 so
    ''' the device list fills from replies.
    ''' </summary>
    Private Sub cboModel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboModel.SelectedIndexChanged
        ModelSelected = cboModel.Text
        If rbAuto.Checked = True Then
            Select Case cboModel.Text
                Case "LANBridge"
                    If My.Settings.ConnectionMode <> "Serial" Then
                        cboCFNetwork.Items.Clear()
                    End If
                    cboCFDevice.Enabled = False
                    ' Bridges are found by a broadcast to ID 255; the ID box is preset to 2 and
                    ' the device list is locked because the bridge entry fills it.
                    SendToCFLink(BuildCFLinkCommand(255, "QLANWHO", ""), True)
                    txtCFLinkID.Value = 2
                    Threading.Thread.Sleep(200)
                    ' In IR database mode the LANBridge entry only starts network discovery and is
                    ' then removed from the model list.
                    If m_UpdateType = "IRDB" Then
                        Dim indexLANBridge As Integer = cboModel.FindString("LANBridge")
                        If indexLANBridge <> -1 Then
                            cboModel.Items.RemoveAt(indexLANBridge)
                            cboModel.Items.Remove("LANBridge")
                        End If
                    End If

                Case "MOD4", "DIN-MOD4", "CFMini", "IRBlaster", "SW16", "IRLearner"
                    cboCFDevice.Items.Clear()
                    cboCFDevice.Enabled = True
                    If My.Settings.ConnectionMode <> "Serial" Then
                        If cboCFNetwork.Text.Length > 0 Then
                            Dim ips As String = ""
                            ' Takes the text inside the last pair of parentheses, so "<id>
                            ' (<ip>)" gives the IP used to choose CurrentNetwork. An entry without
                            ' parentheses gives an empty string, and GetNetwork then returns
                            ' Nothing unless a network has an empty IP.
                            For Each m As Match In Regex.Matches(cboCFNetwork.Text, "\((.*?)\)")
                                ips = m.Groups(1).Value
                            Next
                            CurrentNetwork = GetNetwork(ips)

                        End If
                    End If
                    Select Case cboModel.Text
                        Case "MOD4", "DIN-MOD4"
                            SendToCFLink(BuildCFLinkCommand(255, "QMODWHO", ""))
                        Case "CFMini"
                            SendToCFLink(BuildCFLinkCommand(255, "QMINWHO", ""))
                        Case "IRBlaster"
                            SendToCFLink(BuildCFLinkCommand(255, "QIRBWHO", ""))
                        Case "SW16"
                            SendToCFLink(BuildCFLinkCommand(255, "QSWXWHO", ""))
                        Case "IRLearner"
                            SendToCFLink(BuildCFLinkCommand(255, "QIRLWHO", ""))
                            ' IRLearner is given the fixed ID 1, which is also why manual mode
                            ' locks the ID box for it.
                            txtCFLinkID.Value = 1
                    End Select
                    ' Blocks the UI thread for 200 ms after the query.
                    Threading.Thread.Sleep(200)
                Case Else
                    cboCFDevice.Items.Clear()
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Keeps the device list in step with the chosen network: for a bridge it selects the device
    ''' entry with the same two-character ID, and for other models it queries the chosen network
    ''' again.
    ''' </summary>
    Private Sub cboCFNetwork_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCFNetwork.SelectedIndexChanged
        Dim index As Integer

        If rbAuto.Checked = True Then
            Select Case cboModel.Text
                Case "LANBridge"
                    If cboCFDevice.Items.Count > 0 Then
                        index = cboCFDevice.FindString(cboCFNetwork.Text.Substring(0, 2))
                        cboCFDevice.SelectedIndex = index
                    End If
                Case "MOD4", "DIN-MOD4", "CFMini", "IRBlaster", "SW16", "IRLearner"
                    cboCFDevice.Items.Clear()
                    If My.Settings.ConnectionMode <> "Serial" Then
                        If cboCFNetwork.Text.Length > 0 Then
                            Dim ips As String = ""
                            For Each m As Match In Regex.Matches(cboCFNetwork.Text, "\((.*?)\)")
                                ips = m.Groups(1).Value
                            Next
                            CurrentNetwork = GetNetwork(ips)

                        End If
                    End If
                    Select Case cboModel.Text
                        Case "MOD4", "DIN-MOD4"
                            SendToCFLink(BuildCFLinkCommand(255, "QMODWHO", ""))
                        Case "CFMini"
                            SendToCFLink(BuildCFLinkCommand(255, "QMINWHO", ""))
                        Case "IRBlaster"
                            SendToCFLink(BuildCFLinkCommand(255, "QIRBWHO", ""))
                        Case "SW16"
                            SendToCFLink(BuildCFLinkCommand(255, "QSWXWHO", ""))
                        Case "IRLearner"
                            SendToCFLink(BuildCFLinkCommand(255, "QIRLWHO", ""))
                            txtCFLinkID.Value = 1
                    End Select
                    ' Waits up to 200 ms, returning early if any reply sets AckWait meanwhile.
                    AckWait.WaitOne(200)
            End Select
            EnableUpload()
        End If
    End Sub

    ''' <summary>
    ''' Auto mode needs both a file and a detected device; manual mode needs only the file, because
    ''' the ID and IP are typed in.
    ''' </summary>
    Private Sub EnableUpload()

        If rbAuto.Checked Then
            If txtFirmware.Text <> "" And cboCFDevice.Text <> "" Then
                btnUpload.Enabled = True
            Else
                btnUpload.Enabled = False
            End If
        ElseIf rbManual.Checked Then
            If txtFirmware.Text <> "" Then
                btnUpload.Enabled = True
            Else
                btnUpload.Enabled = False
            End If
        End If

    End Sub

    Private Sub txt_TextChanged(sender As Object, e As System.EventArgs) Handles cboCFDevice.TextChanged, txtFirmware.TextChanged
        EnableUpload()
    End Sub

    ''' <summary>
    ''' Auto mode takes the network and device from discovery, while manual mode uses the typed IP
    ''' and ID. The model check box is offered only in manual mode, since Auto always checks.
    ''' </summary>
    Private Sub rbOption_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbAuto.CheckedChanged, rbManual.CheckedChanged
        If rbAuto.Checked = True Then
            cboCFNetwork.Enabled = True
            cboCFDevice.Enabled = True
            txtIPAddress.Enabled = False
            txtCFLinkID.Enabled = False
            chkModel.Enabled = False
        ElseIf rbManual.Checked = True Then
            cboCFNetwork.Enabled = False
            cboCFDevice.Enabled = False
            chkModel.Enabled = True
            txtIPAddress.Enabled = True
            If cboModel.Text = "IRLearner" Then
                txtCFLinkID.Enabled = False
            Else
                txtCFLinkID.Enabled = True
            End If
        End If
        EnableUpload()
    End Sub

    ''' <summary>
    ''' Validates the inputs, settles the target, sets the shared flags and starts the matching
    ''' upload thread; every validation failure shows a message and returns before any state
    ''' changes.
    ''' </summary>
    Private Sub btnUpload_Click(sender As System.Object, e As System.EventArgs) Handles btnUpload.Click

        If m_UpdateType = "FIRMWARE" Then
            If txtFirmware.Text = "" Then
                MessageBox.Show("'Firmware File' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFirmware.Focus()
                Exit Sub
            End If

            If My.Computer.FileSystem.FileExists(txtFirmware.Text) = False Then
                MessageBox.Show("'Firmware File' does not exist !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFirmware.Focus()
                Exit Sub
            End If

            If cboModel.Text = "" Then
                MessageBox.Show("'Model' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboModel.Focus()
                Exit Sub
            End If

            ' The file name must start with the model name, compared as upper case, so
            ' "mod4_app_1.2.cfx" passes for MOD4, but a "MOD4_" file does not pass for DIN-MOD4.
            If Not My.Computer.FileSystem.GetName(txtFirmware.Text).ToUpper.StartsWith(cboModel.Text.ToUpper, StringComparison.Ordinal) Then
                MessageBox.Show("'You have selected the wrong type of firmware for the target device !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFirmware.Focus()
                Exit Sub
            End If

            If rbAuto.Checked Then
                If cboCFDevice.Text = "" Then
                    MessageBox.Show("'CF Device' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    cboCFDevice.Focus()
                    Exit Sub
                End If
            Else
                If My.Settings.ConnectionMode <> "Serial" Then
                    If IsValidIP(txtIPAddress.Text) = False Then
                        MessageBox.Show("Invalid 'IP Address'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtIPAddress.Focus()
                        Exit Sub
                    End If
                End If
            End If

        ElseIf m_UpdateType = "IRDB" Then
            If txtFirmware.Text = "" Then
                MessageBox.Show("'IR Database File' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFirmware.Focus()
                Exit Sub
            End If

            If My.Computer.FileSystem.FileExists(txtFirmware.Text) = False Then
                MessageBox.Show("'IR Database File' does not exist !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFirmware.Focus()
                Exit Sub
            End If

            If cboModel.Text = "" Then
                MessageBox.Show("'Model' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboModel.Focus()
                Exit Sub
            End If

            If (rbAuto.Checked = True) AndAlso (cboCFDevice.Text = "") Then
                MessageBox.Show("'CF Device' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboCFDevice.Focus()
                Exit Sub
            End If

        End If

        ' Removing first keeps exactly one subscription across repeated uploads; removing a
        ' handler that is not attached has no effect.
        RemoveHandler FinishUpload, AddressOf FinishUploadHandler
        AddHandler FinishUpload, AddressOf FinishUploadHandler

        If rbAuto.Checked Then
            If My.Settings.ConnectionMode <> "Serial" Then
                If cboCFNetwork.Text.Length > 0 Then
                    Dim ips As String = ""
                    For Each m As Match In Regex.Matches(cboCFNetwork.Text, "\((.*?)\)")
                        ips = m.Groups(1).Value
                    Next
                    CurrentNetwork = GetNetwork(ips)

                End If
            End If
            ' The first two characters of the device entry are the device's ID in hex.
            CFLinkID = HexString2Integer(cboCFDevice.Text.Substring(0, 2))
        ElseIf rbManual.Checked Then
            If My.Settings.ConnectionMode <> "Serial" Then
                ' A known bridge with the typed IP is reused; otherwise a one-off network is built
                ' for this upload and is not added to Networks.
                CurrentNetwork = GetNetwork(txtIPAddress.Text)
                If CurrentNetwork Is Nothing Then
                    CurrentNetwork = New CFLinkNetwork()
                    CurrentNetwork.CFLinkID = HexString2Integer(txtCFLinkID.Text)
                    CurrentNetwork.IPAddress = txtIPAddress.Text.Trim
                    CurrentNetwork.Name = txtIPAddress.Text.Trim
                End If
            End If
            CFLinkID = HexString2Integer(txtCFLinkID.Text)
        End If

        ' Set before the thread starts, so replies to the model check are counted from the first
        ' send.
        m_CheckDevice = True
        m_Uploading = True
        m_UploadDone = False
        btnUpload.Enabled = False
        btnCancel.Text = "Cancel"

        pgbStatus.Value = 0
        pgbStatus.Visible = True

        If m_UpdateType = "FIRMWARE" Then
            m_UploadThread = New Threading.Thread(AddressOf UploadFirmware)
            m_UploadThread.IsBackground = True
            m_UploadThread.Start()
        ElseIf m_UpdateType = "IRDB" Then
            m_UploadThread = New Threading.Thread(AddressOf UploadIRDB)
            m_UploadThread.IsBackground = True
            m_UploadThread.Start()
        End If

    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click

        taskList.Items.Clear()
    End Sub

    ''' <summary>
    ''' While an upload runs this button cancels it; otherwise it closes the form. Before any upload
    ''' m_UploadThread is Nothing, and the resulting exception is caught by the empty Catch.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click

        Try
            If m_UploadThread.IsAlive Then
                m_UploadThread.Abort()
            End If
        Catch ex As Exception

        End Try

        ' The aborted thread does not raise FinishUpload, so it is raised here to reset the form.
        If m_Uploading Then
            UpdateProgress("Uploading interrupted by user.")
            RaiseEvent FinishUpload()
            Exit Sub
        End If

        ' OK tells the caller that the last upload finished; anything else returns Cancel.
        If m_UploadDone Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()

    End Sub
End Class
