' Updates the firmware of many CFLink devices in one run. Upload first starts a scanner thread. It
' sends WHO queries, and IncomingCFLinkData turns the replies into DeviceList, the networks and
' the conflicting IDs. When the scan ends, FinishScanning brings control back to the UI thread.
' There a conflict dialog runs, or the UploadFirmware thread starts. That thread sends each device
' its chosen file line by line, waiting on AckWait for every step. The loader replies set AckWait,
' and FinishUpload restores the controls.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Security.AccessControl
Imports System.Threading
Imports System.Linq
Imports System.ComponentModel
Imports System.Threading.Thread

Public Class frmFirmwareUpdMulti

    ''' <summary>
    ''' Devices that the scan found and UploadFirmware walks through. Only WHO replies and App_Err
    ''' loader replies received outside an upload add to it.
    ''' </summary>
    Private DeviceList As New List(Of DeviceBase)
    ''' <summary>
    ''' Every device that shares a CFLink ID within the network being scanned. When it is not empty,
    ''' FinishScanningHandler opens the conflict dialog instead of uploading.
    ''' </summary>
    Private ConflictDeviceList As New List(Of DeviceBase)
    ''' <summary>
    ''' Holds the LAN bridges that answer the broadcast QLANWHO. ScanNetworks then visits them one
    ''' by one.
    ''' </summary>
    Private EthernetDevices As New CFLinkNetwork
    Private Networks As New List(Of CFLinkNetwork)
    ''' <summary>
    ''' The network that incoming replies are added to, and the one whose IP non-broadcast UDP sends
    ''' are aimed at. Scanning and uploading both repoint it before they send.
    ''' </summary>
    Private CurrentNetwork As CFLinkNetwork
    Private m_Scanner As Thread
    Private m_UploadThread As Thread
    Private CFLinkID As Integer
    ''' <summary>
    ''' Shared between the UI thread and the worker threads. btnCancel_Click reads these flags to
    ''' decide whether to stop a scan, stop an upload or close the form.
    ''' </summary>
    Dim m_Scanning As Boolean = False
    Dim m_Uploading As Boolean = False
    Dim m_UploadDone As Boolean = False
    Dim m_ScanCancelled As Boolean = False
    ''' <summary>
    ''' No reply is awaited as such. Each WaitOne on it returns after its timeout at the latest,
    ''' giving replies time to arrive.
    ''' </summary>
    Public ScanWait As New AutoResetEvent(False)
    ''' <summary>
    ''' Set by loader replies (and by WHO replies during an upload). UploadFirmware waits on it
    ''' after every command it sends.
    ''' </summary>
    Dim AckWait As New AutoResetEvent(False)
    ''' <summary>
    ''' Maps each model to the firmware file and version chosen for this run. Its rows are created
    ''' at load, one per grid model.
    ''' </summary>
    Dim m_FirmwareList As New DataTable

    Public Enum EthernetSteps
        ScanAll    '0
        ScanEachLAN     '1
        ResolveConflicts  '2
    End Enum
    Public EthernetStep As EthernetSteps = EthernetSteps.ScanAll

    Public Enum SerialSteps
        ScanAll    '0
        ResolveConflicts  '1
    End Enum
    Public SerialStep As SerialSteps = SerialSteps.ScanAll

#Region "Global Events & Event Handlers"

    Public Event OutgoingCFLink(ByVal Address As String, ByVal msg As String)

#End Region

    ''' <summary>
    ''' Subscribes IncomingCFLinkData to the one link that the settings select. GoOffline must test
    ''' the same settings to detach the same handler.
    ''' </summary>
    Public Function GoOnline() As Boolean
        If My.Settings.ConnectionMode = "Serial" Then
            AddHandler CFLinkSerial.DataReceived, AddressOf IncomingCFLinkData
        ElseIf My.Settings.EthernetMode = "UDP" Then
            AddHandler CFLinkUDP.DataReceived, AddressOf IncomingCFLinkData
        Else
            AddHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
        End If
        Return True
    End Function


    ''' <summary>
    ''' Mirrors GoOnline, so replies stop reaching this form after it closes.
    ''' </summary>
    Public Function GoOffline() As Boolean
        If My.Settings.ConnectionMode = "Serial" Then
            RemoveHandler CFLinkSerial.DataReceived, AddressOf IncomingCFLinkData
        ElseIf My.Settings.EthernetMode = "UDP" Then
            RemoveHandler CFLinkUDP.DataReceived, AddressOf IncomingCFLinkData
            ' The link stays open: it is the main window's, which opens this form only while
            ' online.
        Else
            RemoveHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
        End If
        Return True
    End Function

#Region "Main Task Processing"

#Region "Logging & Progress Reporting - Delegates"

    Delegate Sub UpdateProgressDelegate(ByVal msg As String)
    Private Delegate Sub UpdateProgressBarDelegate(ByVal newVal As Integer, ByVal max As Integer)

    ''' <summary>
    ''' Invoke is synchronous, so a worker thread calling this waits until the UI thread has added
    ''' the line.
    ''' </summary>
    Public Sub UpdateProgress(ByVal msg As String)
        ' Use this if someone else created you and then called you
        If InvokeRequired Then
            Dim d = New UpdateProgressDelegate(AddressOf UpdateProgress)
            Invoke(d, msg)
        Else
            ' Update GUI here
            taskList.Items.Add(msg)
        End If
    End Sub


    ''' <summary>
    ''' A max of 0 leaves the bar's Maximum unchanged. UpdateProgressBar(0, 0) only resets the
    ''' value, while UpdateProgressBar(0, n) also sets the range to n. The value must stay within
    ''' that range.
    ''' </summary>
    Private Sub UpdateProgressBar(ByVal newVal As Integer, Optional ByVal max As Integer = 0)
        ' Use this if someone else created you and then called you
        If InvokeRequired Then
            Dim d = New UpdateProgressBarDelegate(AddressOf UpdateProgressBar)
            Invoke(d, newVal, max)
        Else
            ' Update GUI here
            If max <> 0 Then pgbStatus.Maximum = max
            pgbStatus.Value = newVal
        End If
    End Sub

    ''' <summary>
    ''' Returns the first network with the given bridge IP, or Nothing. ScanNetworks uses this to
    ''' avoid creating a second network for a bridge it already has.
    ''' </summary>
    Function GetNetwork(ByVal IPAddress As String) As CFLinkNetwork
        For Each net As CFLinkNetwork In Networks
            If net.IPAddress = IPAddress Then
                Return net
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same lookup as above, but by the bridge's CFLink ID.
    ''' </summary>
    Function GetNetwork(ByVal CFLinkID As Integer) As CFLinkNetwork
        For Each net As CFLinkNetwork In Networks
            If net.CFLinkID = CFLinkID Then
                Return net
            End If
        Next
        Return Nothing
    End Function

#End Region


    Public Event FinishScanning()
    Public Delegate Sub FinishScanningDelegate()

    ''' <summary>
    ''' Runs on m_Scanner. The order matters. The broadcast fills EthernetDevices with bridges.
    ''' Then, for each bridge, CurrentNetwork is set before the module queries go out, so that their
    ''' replies are added to that bridge's network.
    ''' </summary>
    Public Sub ScanNetworks()
        UpdateProgress("Scanning devices...")
        EthernetStep = EthernetSteps.ScanAll
        Networks.Clear()
        EthernetDevices.DeviceList.Clear()
        ConflictDeviceList.Clear()

        ' Sent as a broadcast so that every bridge on the adapter's network can answer. Replies
        ' are added to EthernetDevices by IncomingCFLinkData.
        SendToCFLink(BuildCFLinkCommand(255, "QLANWHO"), True)
        ScanWait.WaitOne(200)

        ' With no bridge found, the else branch only waits up to 10 s before reporting.
        If EthernetDevices.DeviceList.Count > 0 Then
            EthernetStep = EthernetSteps.ScanEachLAN
            For i = 0 To EthernetDevices.DeviceList.Count - 1

                Dim bridge As DeviceLANBridge = CType(EthernetDevices.DeviceList(i), DeviceLANBridge)

                ' A bridge already in Networks is reused. A new one becomes a network named after
                ' its IP, with the bridge itself as its first device.
                CurrentNetwork = GetNetwork(bridge.IPAddress)
                If CurrentNetwork Is Nothing Then
                    CurrentNetwork = New CFLinkNetwork
                    CurrentNetwork.CFLinkID = bridge.CFLinkID
                    CurrentNetwork.IPAddress = bridge.IPAddress
                    CurrentNetwork.Name = bridge.IPAddress
                    CurrentNetwork.ConflictIDList.Clear()
                    CurrentNetwork.DeviceList.Clear()
                    Networks.Add(CurrentNetwork)

                    Dim lb As DeviceBase = CurrentNetwork.AddDevice("LANBridge", bridge.CFLinkID)
                    If lb Is Nothing Then Exit Sub
                End If

                ' These are not broadcasts. In UDP mode SendToCFLink reopens the link toward
                ' CurrentNetwork.IPAddress, so each query reaches only this bridge.
                SendToCFLink(BuildCFLinkCommand(255, "QMODWHO"))
                ScanWait.WaitOne(200)
                SendToCFLink(BuildCFLinkCommand(255, "QMINWHO"))
                ScanWait.WaitOne(200)
                SendToCFLink(BuildCFLinkCommand(255, "QIRBWHO"))
                ScanWait.WaitOne(200)
                SendToCFLink(BuildCFLinkCommand(255, "QSWXWHO"))
                ScanWait.WaitOne(200)

                EthernetStep = EthernetSteps.ResolveConflicts
                ' Every device that carries any ID that CurrentNetwork lists as conflicting is
                ' collected for the conflict dialog.
                If CurrentNetwork.ConflictIDList.Count > 0 Then
                    For Each id In CurrentNetwork.ConflictIDList
                        Dim al As List(Of DeviceBase) = CurrentNetwork.GetDevicesByID(id)
                        For Each d In al
                            ConflictDeviceList.Add(d)
                        Next
                    Next
                End If

                ' Stops at the first network with conflicts. CurrentNetwork then stays the network
                ' whose name and used IDs FinishScanningHandler hands to the dialog.
                If ConflictDeviceList.Count > 0 Then
                    Exit For
                End If
            Next i

        Else
            ScanWait.WaitOne(10000)
        End If

        UpdateProgress("Found " & DeviceList.Count & " devices.")
        RaiseEvent FinishScanning()
    End Sub

    ''' <summary>
    ''' Serial version of the scan. There is only one network, created here, and all replies go to
    ''' it. Because the serial link ignores IsBroadcast, the LAN query is sent like the others.
    ''' </summary>
    Public Sub ScanSerial()
        UpdateProgress("Scanning devices...")
        SerialStep = SerialSteps.ScanAll
        Networks.Clear()
        EthernetDevices.DeviceList.Clear()
        ConflictDeviceList.Clear()
        CurrentNetwork = New CFLinkNetwork

        CurrentNetwork.Name = "CFLink Network - Serial"
        CurrentNetwork.ConflictReplyList.Clear()

        SendToCFLink(BuildCFLinkCommand(255, "QLANWHO"), True)
        Thread.Sleep(200)

        ' MOD and MIN go out back to back without a wait in between. Their replies still land in
        ' the same CurrentNetwork.
        SendToCFLink(BuildCFLinkCommand(255, "QMODWHO"))
        SendToCFLink(BuildCFLinkCommand(255, "QMINWHO"))
        ScanWait.WaitOne(200)
        SendToCFLink(BuildCFLinkCommand(255, "QIRBWHO"))
        ScanWait.WaitOne(200)

        SendToCFLink(BuildCFLinkCommand(255, "QSWXWHO"))
        ScanWait.WaitOne(200)
        ' Extra second for late replies before conflicts are collected.
        Thread.Sleep(1000)

        SerialStep = SerialSteps.ResolveConflicts
        If CurrentNetwork.ConflictIDList.Count > 0 Then
            For Each id In CurrentNetwork.ConflictIDList
                Dim al As List(Of DeviceBase) = CurrentNetwork.GetDevicesByID(id)
                For Each d In al
                    ConflictDeviceList.Add(d)
                Next
            Next
        End If

        UpdateProgress("Found " & DeviceList.Count & " devices.")
        RaiseEvent FinishScanning()
    End Sub

    ''' <summary>
    ''' Raised from the scanner thread, so it re-enters itself on the UI thread. btnCancel_Click
    ''' also raises it directly on the UI thread.
    ''' </summary>
    Public Sub FinishScanningHandler()
        If InvokeRequired Then
            Dim d = New FinishScanningDelegate(AddressOf FinishScanningHandler)
            Invoke(d)
        Else

            ' Clearing m_Scanning here tells btnCancel_Click that no scan is running any more.
            m_Scanner.Abort()
            m_Scanning = False
            If ConflictDeviceList.Count > 0 Then
                For Each device As DeviceBase In ConflictDeviceList
                    ' A conflicting device with an empty SerialNo came from an App_Err loader
                    ' reply, which sets no serial number. Such a device cannot be handled here, so
                    ' the form closes.
                    If device.SerialNo = "" Then
                        MessageBox.Show("App. firmware is missing for device : " & device.Model & " (" & Integer2HexString(device.CFLinkID) & ") " & "and it's CFLink ID is conflicting with other devices." & vbCrLf & "Please go to menu [Network][Update Firmware (Single)...] to upload firmware for the device.", "Warning", MessageBoxButtons.OK)
                        Me.Close()
                        Exit Sub
                    End If
                Next
                Dim cdf As New frmDeviceConflict
                cdf.NetworkName = CurrentNetwork.Name
                cdf.ConflictDeviceList = ConflictDeviceList
                cdf.UsedIDList = CurrentNetwork.DeviceIDList
                ' When the dialog returns OK, Upload is clicked again, so the whole scan repeats
                ' with the resolved IDs.
                If cdf.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Me.btnUpload.PerformClick()
                End If
                cdf.Dispose()
            Else
                ' Removing the handler before adding it keeps exactly one subscription, however
                ' many runs the form makes.
                RemoveHandler Me.FinishUpload, AddressOf FinishUploadHandler
                AddHandler Me.FinishUpload, AddressOf FinishUploadHandler
                ' A cancelled scan starts no upload; Cancel's FinishUpload then resets the form.
                If m_ScanCancelled Then Exit Sub
                m_UploadThread = New System.Threading.Thread(AddressOf UploadFirmware)
                m_UploadThread.IsBackground = True
                m_UploadThread.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Routes a command to the link chosen in the settings and echoes it through OutgoingCFLink. A
    ''' ConnectionMode other than Serial or Ethernet sends nothing.
    ''' </summary>
    Private Sub SendToCFLink(ByVal msg As String, Optional ByVal IsBroadcast As Boolean = False)
        Select Case My.Settings.ConnectionMode
            Case "Serial"
                CFLinkSerial.SendMsg(msg)
                RaiseEvent OutgoingCFLink(My.Settings.COMPort, msg)
            Case "Ethernet"
                Select Case My.Settings.EthernetMode
                    Case "UDP"
                        ' A broadcast always rebuilds the UDP link with the adapter's address.
                        ' This leaves CFLinkUDP.IPAddress different from any bridge, so the next
                        ' directed send reopens the link.
                        If IsBroadcast = True Then
                            Try
                                CFLinkUDP.Close()
                            Catch ex As Exception
                            End Try
                            CFLinkUDP.IsBroadcast = True
                            ' As in frmConfig: the adapter's address, which UDPComms turns into
                            ' its network's broadcast address.
                            CFLinkUDP.IPAddress = GetAdapterIPAddress(GetAdapterByName(My.Settings.AdapterName)).ToString
                            CFLinkUDP.Init()
                            CFLinkUDP.SendMsg(msg)
                            RaiseEvent OutgoingCFLink(CFLinkUDP.IPAddress, msg)
                        Else
                            ' The link is reopened only when the target bridge changes.
                            ' Consecutive sends to the same network reuse it.
                            If CFLinkUDP.IPAddress <> CurrentNetwork.IPAddress Then
                                Try
                                    CFLinkUDP.Close()
                                Catch ex As Exception
                                End Try
                                CFLinkUDP.IsBroadcast = False
                                CFLinkUDP.IPAddress = CurrentNetwork.IPAddress
                                CFLinkUDP.Init()
                            End If
                            CFLinkUDP.SendMsg(msg)
                            RaiseEvent OutgoingCFLink(CFLinkUDP.IPAddress, msg)
                        End If

                    Case "TCP"
                        ' The connection is made when going online.
                        CFLinkTCP.SendMsg(msg)
                        RaiseEvent OutgoingCFLink(CFLinkTCP.IPAddress, msg)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Handles every reply from the active link. It runs on whichever thread the link raises
    ''' DataReceived on, which is why UI updates go through the Invoke helpers.
    ''' </summary>
    Public Sub IncomingCFLinkData(ByVal Address As String, ByVal CFLinkID As Integer, ByVal Command As String, ByVal Data As String)
        Dim SystemCommand As String
        Dim DeviceType As String
        Dim Parameters As String

        If Command.Length < 4 Then
            Exit Sub
        End If
        ' Commands beginning with T, C or Q are skipped, and only other replies are parsed.
        If Command.StartsWith("T") Or Command.StartsWith("C") Or Command.StartsWith("Q") Then
            Exit Sub
        End If

        ' The first letter is dropped. The next three letters are the device type and the rest is
        ' the parameter. A reply ending in MODWHO gives DeviceType MOD and Parameters WHO.
        DeviceType = Command.Substring(1, 3)
        Parameters = Command.Substring(4)
        Select Case Parameters
            Case "LDR", "LDS"
                'these should actually go to CFLinkAdminReply()
                If Data = "BOOT_READY" Or Data = "PREP_READY" Or Data = "RECORD_READY" Or Data = "RECORD_REAEY" Or Data = "DONE" Then
                    AckWait.Set()
                Else
                    Dim data_part As String() = Data.Split(":"c)
                    ' When the second colon-separated field is App_Err, the device named in the
                    ' first field is registered. A fourth field, when present, is taken as the
                    ' bridge IP.
                    If data_part.Length > 1 AndAlso data_part(1) = "App_Err" Then
                        Dim bridgeIP As String = ""
                        If data_part.Length > 3 Then bridgeIP = data_part(3)

                        If data_part(0) = "LANBridge" Then
                            'Add LAN bridge when it not exists ...
                            CurrentNetwork = New CFLinkNetwork
                            CurrentNetwork.CFLinkID = CFLinkID
                            CurrentNetwork.IPAddress = bridgeIP
                            CurrentNetwork.Name = bridgeIP
                            Networks.Add(CurrentNetwork)
                            CurrentNetwork.AddDevice("LANBridge", CFLinkID)
                        Else
                            CurrentNetwork.AddDevice(data_part(0), CFLinkID)
                        End If

                        ' During an upload, such replies still update the networks but never grow
                        ' the list being iterated.
                        If Not m_Uploading Then
                            Dim item As New DeviceBase
                            item.Model = data_part(0)
                            item.NetworkName = bridgeIP
                            item.CFLinkID = CFLinkID
                            DeviceList.Add(item)
                        End If
                    End If
                End If
            Case "WHO"    'Sent by WHO...
                ' During an upload a WHO reply counts as an acknowledgement for UploadFirmware's
                ' waits and is not recorded as a device.
                If m_Uploading Then
                    AckWait.Set()
                    Exit Sub
                End If
                Select Case DeviceType

                    Case "LAN"
                        Dim parts() As String = Data.Split(":"c)
                        ' Needs at least six fields after splitting on colons: name, serial
                        ' number, application version, bootloader version, IP and MAC. Shorter
                        ' replies are ignored.
                        If parts.Length > 5 AndAlso parts(0) = "LANBridge" Then
                            Dim bridge As DeviceLANBridge = CType(EthernetDevices.AddDevice(parts(0), CFLinkID), DeviceLANBridge)
                            If bridge Is Nothing Then Exit Sub
                            bridge.SerialNo = parts(1)
                            bridge.AppVersion = parts(2)
                            bridge.BootloaderVersion = parts(3)
                            bridge.IPAddress = parts(4)
                            bridge.MAC = parts(5)

                            bridge.NetworkName = bridge.IPAddress
                            DeviceList.Add(bridge)
                            ' On a serial link the network takes the bridge's CFLink ID.
                            If CurrentNetwork IsNot Nothing Then
                                If My.Settings.ConnectionMode = "Serial" Then
                                    CurrentNetwork.CFLinkID = CFLinkID
                                End If
                            End If
                        End If
                    Case "MOD", "MIN", "IRB", "SWX"
                        ' Only the text before the first comma is parsed. It must hold model,
                        ' serial number, application version and bootloader version separated by
                        ' colons, or the reply is dropped.
                        Dim parts() As String = Data.Split(","c)
                        Dim vars() As String = parts(0).Split(":"c)
                        If vars.Length < 4 Then Exit Sub
                        Dim dev As DeviceBase = CurrentNetwork.AddDevice(vars(0), CFLinkID)
                        If dev Is Nothing Then Exit Sub
                        dev.Model = vars(0)
                        dev.SerialNo = vars(1)
                        dev.AppVersion = vars(2)
                        dev.BootloaderVersion = vars(3)
                        dev.NetworkName = CurrentNetwork.IPAddress
                        dev.CFLinkID = CFLinkID
                        DeviceList.Add(dev)

                    Case "CFX"
                        MsgBox("A device is incorrectly replying to WHO commands as CFX! - " & Data)

                    ' Other device types are added to the network and marked online but are not
                    ' put into DeviceList, so they never receive firmware.
                    Case Else
                        Dim parts() As String = Data.Split(","c)
                        Dim dev As DeviceBase = CurrentNetwork.AddDevice(parts(0), CFLinkID)
                        If dev Is Nothing Then Exit Sub
                        dev.Status = DeviceCommon.StatusCode.OnlineNotInProject

                End Select
        End Select
    End Sub



    ''' <summary>
    ''' Goes online first, so replies can reach the form. It also creates CurrentNetwork at once, so
    ''' IncomingCFLinkData has a network to add to even before a scan.
    ''' </summary>
    Private Sub frmFirmwareUpdMulti_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GoOnline()
        If My.Settings.ConnectionMode = "Serial" Then
            CurrentNetwork = New CFLinkNetwork
            CurrentNetwork.Name = "CFLink Network - Serial"

        Else
            CurrentNetwork = New CFLinkNetwork
        End If

        DeviceLibrary.LoadLibrary()
        m_FirmwareList.Columns.Add("Model", Type.GetType("System.String"))
        m_FirmwareList.Columns.Add("FirmwareFile", Type.GetType("System.String"))
        m_FirmwareList.Columns.Add("Version", Type.GetType("System.String"))
        ' Only products with a non-zero CFLink value get a grid row and a firmware-list row. These
        ' rows are the models that UploadFirmware can look up.
        For Each dev As DeviceLib.Product In DeviceLibrary.Products
            If dev.CFLink <> 0 Then
                dgvSELECT.Rows.Add(False, dev.Model, "", "Browse")

                'Data List
                m_FirmwareList.Rows.Add(dev.Model, "")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Detaches the reply handler so replies stop reaching a closed form.
    ''' </summary>
    Private Sub frmFirmwareUpdMulti_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        GoOffline()
    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        taskList.Items.Clear()
    End Sub


    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Either thread field may still be Nothing. The exception that follows is swallowed, so
        ' the state checks below still run.
        Try
            If m_Scanner.IsAlive Then
                m_Scanner.Abort()
            End If
            If m_UploadThread.IsAlive Then
                m_UploadThread.Abort()
            End If
        Catch ex As Exception
        End Try

        ' While scanning, raising FinishScanning with m_ScanCancelled set skips the upload.
        ' FinishUpload then restores the buttons.
        If m_Scanning Then
            UpdateProgress("Scanning interrupted by user.")
            m_ScanCancelled = True
            RaiseEvent FinishScanning()
            RaiseEvent FinishUpload()
        ElseIf m_Uploading Then
            UpdateProgress("Uploading interrupted by user.")
            RaiseEvent FinishUpload()
        Else
            ' With nothing running the form closes, returning OK only when at least one device was
            ' updated in this run.
            If m_UploadDone Then
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                DialogResult = Windows.Forms.DialogResult.Cancel
            End If
            Me.Close()
        End If
    End Sub

    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click
        'Show the dialog.
        dlgBrowseFolder.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & Path.DirectorySeparatorChar & "QuameDex" & Path.DirectorySeparatorChar & "SystemCommander" & Path.DirectorySeparatorChar & "firmware" & Path.DirectorySeparatorChar

        If (dlgBrowseFolder.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtFolder.Text = dlgBrowseFolder.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Folder mode keeps Upload disabled until txtFolder_TextChanged sees a folder. Select mode
    ''' enables it at once, and btnUpload_Click checks the grid instead.
    ''' </summary>
    Private Sub rbOption_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFolder.CheckedChanged, rbSELECT.CheckedChanged
        If rbFolder.Checked = True Then

            gbALL.Enabled = True
            gbSELECT.Enabled = False
            btnUpload.Enabled = False

        ElseIf rbSELECT.Checked = True Then

            gbALL.Enabled = False
            gbSELECT.Enabled = True
            btnUpload.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Returns the file name for the highest version found for the model, or "" when none is found.
    ''' It searches the folder and its subfolders. For MOD4_App_v1.2.3.cfx and MOD4_App_v1.10.0.cfx,
    ''' Version compares 1.10.0 above 1.2.3, so "MOD4_App_v1.10.0.cfx" is returned.
    ''' </summary>
    Private Function GetLatestFirmwareFile(ByVal vModel As String) As String
        Dim files As String()
        Dim fwver As Version
        Dim fileVer As Version = New Version()
        Dim match As Match

        files = Directory.GetFiles(txtFolder.Text, vModel & "*.cfx", SearchOption.AllDirectories)
        If files.Length > 0 Then
            For Each file As String In files
                Dim expr As New Regex("_App_v(\d+\.\d+\.\d+)\.cfx")
                match = expr.Match(file)
                If match IsNot Nothing Then
                    If match.Success Then
                        fwver = New Version(match.Groups(1).Value)
                        ' fileVer starts as Version(), which every parsed version exceeds. A value
                        ' still equal to Version() therefore means no file name held a version.
                        If fwver.CompareTo(fileVer) > 0 Then
                            fileVer = fwver
                        End If
                    End If
                End If
            Next

            ' The name is rebuilt from the model and the highest version, not taken from the
            ' matched path; without a name holding a version there is no file.
            If fileVer.Equals(New Version()) Then Return ""
            Return vModel & "_App_v" & fileVer.Major & "." & fileVer.Minor & "." & fileVer.Build & ".cfx"
        End If

        Return ""
    End Function

    Private Function GetFirmwareVersion(ByVal vFirmwareFile As String) As String
        Dim tempArr As String()
        tempArr = vFirmwareFile.Split("_"c)
        ' Expects a name of the form Model_App_vX.Y.Z.cfx with no underscore in the model, e.g.
        ' "MOD4_App_v1.2.3.cfx" splits into "MOD4", "App", "v1.2.3.cfx", giving "1.2.3". A name
        ' with fewer parts gives no version.
        If tempArr.Length < 3 Then Return ""
        Return Path.GetFileNameWithoutExtension(tempArr(2)).Remove(0, 1)
    End Function

    Public Event FinishUpload()
    Delegate Sub FinishUploadDelegate()

    ''' <summary>
    ''' Runs on m_UploadThread. It first decides one file per model, then updates the devices one
    ''' after another. Any failed step sends control to endupload, which skips all remaining
    ''' devices.
    ''' </summary>
    Sub UploadFirmware()
        m_Uploading = True

        Dim FileName As String
        Dim drow() As DataRow
        Dim firmware As String
        Dim uploadCompletedCount As Integer = 0

        'Updated Version of Firmware List. 
        'Reason : Folder selection option will not updating dg, therefore dglist and filelist cannot match.
        'New Firmware List System can be work for both.
        ' A file chosen by an earlier run is no longer chosen.
        For Each rrow As DataRow In m_FirmwareList.Rows
            rrow("FirmwareFile") = ""
        Next
        ' Folder mode picks each model's highest version found on disk. Select mode takes the path
        ' typed for each checked grid row.
        If rbFolder.Checked = True Then
            For Each rrow In m_FirmwareList.Rows
                firmware = GetLatestFirmwareFile(rrow("Model"))
                If firmware <> "" Then
                    Dim temp() As DataRow = m_FirmwareList.Select("Model = '" & rrow("Model") & "'")
                    ' The rebuilt name is looked up again in the folder and its subfolders
                    ' (each model's files lie in a folder of their own), where it was found.
                    temp(0)("FirmwareFile") = Directory.GetFiles(txtFolder.Text, firmware, SearchOption.AllDirectories)(0)
                    temp(0)("Version") = GetFirmwareVersion(firmware)
                End If
            Next

            'Selection
        ElseIf rbSELECT.Checked = True Then
            For Each rrow As DataGridViewRow In dgvSELECT.Rows
                If rrow.Cells("colModelCheck").Value = True Then
                    Dim temp() As DataRow = m_FirmwareList.Select("Model = '" & rrow.Cells("colModel").FormattedValue & "'")
                    temp(0)("FirmwareFile") = rrow.Cells("colFirmwareFile").FormattedValue
                    temp(0)("Version") = GetFirmwareVersion(My.Computer.FileSystem.GetName(rrow.Cells("colFirmwareFile").FormattedValue))
                End If
            Next
        End If

        Try
            ' Each device's model must have a row in m_FirmwareList. Otherwise drow(0) throws, and
            ' the Catch ends the whole run.
            For Each d As DeviceBase In DeviceList
                UpdateProgressBar(0, 0)
                CFLinkID = d.CFLinkID

                drow = m_FirmwareList.Select("Model = '" & d.Model & "'")
                FileName = drow(0)("FirmwareFile").ToString

                Dim description As String = d.Model & " (CFLink ID: " & Integer2HexString(CFLinkID) & ")"

                If FileName = "" Then
                    GoTo skipdevice
                End If

                ' A device already on the file's version is skipped unless Overwrite is checked.
                ' For example, an AppVersion of "1.2.3" against a file version of "1.2.3" is
                ' skipped.
                If d.AppVersion = drow(0)("Version").ToString AndAlso chkOverwrite.Checked = False Then
                    GoTo skipdevice
                End If

                ' On Ethernet, CurrentNetwork is pointed at the device's bridge so every command
                ' below reaches it.
                If My.Settings.ConnectionMode <> "Serial" Then
                    If d.NetworkName <> "" Then CurrentNetwork = GetNetwork(d.NetworkName)
                End If
                ' Clears any acknowledgement left from earlier replies, so the first wait really
                ' waits for GOBOOT.
                AckWait.Reset()

                UpdateProgress("Step 1 of 3 : Prepare device for firmware upload..." & description)
                SendToCFLink(BuildCFLinkCommand(CFLinkID, "TCFXLDR", "GOBOOT"))
                If AckWait.WaitOne(30000) = False Then
                    UpdateProgress("Upload firmware failed. Device not ready..." & description)
                    GoTo endupload
                End If

                SendToCFLink(BuildCFLinkCommand(CFLinkID, "TCFXLDR", "PREP"))
                UpdateProgress("Step 2 of 3 : Erasing existing firmware..." & description)
                If AckWait.WaitOne(60000) = False Then
                    UpdateProgress("Erase firmware failed.")
                    GoTo endupload
                End If

                UpdateProgress("Step 3 of 3 : Uploading new firmware..." & My.Computer.FileSystem.GetName(FileName))

                ' The file is read twice. ReadAllLines gives the line count for the progress bar,
                ' and the stream sends the lines, so lineCount never exceeds the bar's maximum.
                Dim strm As New StreamReader(FileName)
                Dim lines() As String = File.ReadAllLines(FileName)
                UpdateProgressBar(0, lines.Length)
                Dim lineCount As Integer = 0
                Dim retryCount As Integer = 0
                Dim line As String

                While strm.Peek <> -1
                    line = strm.ReadLine
                    ' Each line must be acknowledged within 3 s. retryCount is checked after each
                    ' timeout, so a line is sent at most six times (once plus five resends) before
                    ' the upload fails.
                    While True
                        SendToCFLink(BuildCFLinkCommand(CFLinkID, "TCFXLDR", line))
                        If AckWait.WaitOne(3000) Then
                            Exit While
                        End If
                        If retryCount >= 5 Then
                            UpdateProgress("Upload firmware failed for " & description)
                            strm.Close()
                            GoTo endupload
                        End If
                        retryCount += 1
                    End While
                    retryCount = 0
                    lineCount += 1
                    UpdateProgressBar(lineCount)
                End While
                strm.Close()

                UpdateProgress("Rebooting device...")
                ' After the last line, one more acknowledgement within 20 s is taken as the device
                ' having rebooted.
                If AckWait.WaitOne(20000) = False Then
                    UpdateProgress("Reboot failed.")
                    GoTo endupload
                End If

                UpdateProgress("Upload done for " & description)

                uploadCompletedCount += 1
                ' Set after the first device that succeeds. btnCancel_Click later uses it to
                ' return OK.
                m_UploadDone = True

skipdevice:
            Next
        Catch ex As Exception
            ' An abort from Cancel produces no failure message. The runtime raises the abort again
            ' after this block, so FinishUpload at endupload is not reached and btnCancel_Click
            ' raises it instead.
            If Not TypeOf ex Is Threading.ThreadAbortException Then UpdateProgress("Upload firmware failed. " + ex.Message)
        Finally
            ' Runs on every exit from the Try, including the GoTo endupload jumps, so the count is
            ' reported after failures as well.
            UpdateProgress("UPLOAD COMPLETED FOR " & uploadCompletedCount & " DEVICE(S).")
        End Try
endupload:
        RaiseEvent FinishUpload()
    End Sub

    ''' <summary>
    ''' Invoked from the upload thread or raised by Cancel. It stops the upload thread if one
    ''' exists, clears m_Uploading and restores the controls.
    ''' </summary>
    Public Sub FinishUploadHandler()
        If InvokeRequired Then
            Dim d = New FinishUploadDelegate(AddressOf FinishUploadHandler)
            Invoke(d)
        Else
            If m_UploadThread IsNot Nothing Then m_UploadThread.Abort()
            m_Uploading = False

            Me.Cursor = Cursors.Default

            btnUpload.Enabled = True
            ' After a run the button reads Close, so the next click goes through btnCancel_Click's
            ' closing branch.
            btnCancel.Text = "Close"
            pgbStatus.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Checks the chosen source of firmware before starting a scan. Every failed check returns
    ''' without touching any state.
    ''' </summary>
    Private Sub btnUpload_Click(sender As System.Object, e As System.EventArgs) Handles btnUpload.Click

        If rbFolder.Checked = True Then
            If txtFolder.Text = "" Then
                MessageBox.Show("'Folder' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                btnBrowse.Focus()
                Exit Sub
            End If
            If My.Computer.FileSystem.DirectoryExists(txtFolder.Text) = False Then
                MessageBox.Show("Folder does not exist!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFolder.Focus()
                Exit Sub
            End If
            ' Only checks that some .cfx file exists. Matching files to models happens later, in
            ' UploadFirmware.
            Dim files As String() = Directory.GetFiles(txtFolder.Text, "*.cfx", SearchOption.AllDirectories)
            If files.Length = 0 Then
                MessageBox.Show("No firmware files found in selected folder!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                btnBrowse.Focus()
                Exit Sub
            End If


        ElseIf rbSELECT.Checked = True Then


            Dim blnRowFound As Boolean = False
            For Each rw As DataGridViewRow In dgvSELECT.Rows
                If rw.Cells("colModelCheck").Value = True Then
                    blnRowFound = True
                    Exit For
                End If
            Next
            If blnRowFound = False Then
                MessageBox.Show("'No model selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            For Each rw As DataGridViewRow In dgvSELECT.Rows
                If rw.Cells("colModelCheck").Value = True Then

                    If rw.Cells("colFirmwareFile").FormattedValue = "" Then
                        MessageBox.Show("'Firmware File' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        rw.Cells("colFirmwareFile").Selected = True
                        Exit Sub
                    End If

                    If rw.Cells("colFirmwareFile").FormattedValue <> "" Then
                        ' The file name must begin with the model, compared case-insensitively.
                        ' For example, "mod4_App_v1.2.3.cfx" is accepted for the model MOD4.
                        If Not My.Computer.FileSystem.GetName(rw.Cells("colFirmwareFile").FormattedValue).StartsWith(rw.Cells("colModel").FormattedValue.ToString(), StringComparison.OrdinalIgnoreCase) Then
                            MessageBox.Show("'You have selected the wrong type of firmware for the target device !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            rw.Cells("colFirmwareFile").Selected = True
                            Exit Sub
                        End If
                    End If

                End If
            Next

        End If

        Me.Cursor = Cursors.WaitCursor

        ' These flags are reset before the scanner starts, because the handlers and
        ' btnCancel_Click read them from the first reply onward.
        m_Scanning = True
        m_UploadDone = False
        m_ScanCancelled = False
        btnUpload.Enabled = False
        btnCancel.Text = "Cancel"
        pgbStatus.Visible = True

        ' Devices from an earlier run are dropped, so the new scan rebuilds DeviceList from fresh
        ' replies.
        If CurrentNetwork IsNot Nothing Then CurrentNetwork.DeviceList.Clear()
        DeviceList.Clear()

        If My.Settings.ConnectionMode = "Ethernet" Then
            'Add event to watch the end of scanning.
            RemoveHandler Me.FinishScanning, AddressOf FinishScanningHandler
            AddHandler Me.FinishScanning, AddressOf FinishScanningHandler
            m_Scanner = New System.Threading.Thread(AddressOf ScanNetworks)
            ' A foreground thread, so the process stays alive until the scan ends or is aborted.
            m_Scanner.IsBackground = False
            m_Scanner.Start()
        Else
            'For Serial Connection
            RemoveHandler Me.FinishScanning, AddressOf FinishScanningHandler
            AddHandler Me.FinishScanning, AddressOf FinishScanningHandler
            m_Scanner = New System.Threading.Thread(AddressOf ScanSerial)
            m_Scanner.IsBackground = False
            m_Scanner.Start()
        End If
    End Sub

    Private Sub txtFolder_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtFolder.TextChanged
        If rbFolder.Checked = True Then
            If txtFolder.Text <> "" Then
                btnUpload.Enabled = True
                Exit Sub
            Else
                btnUpload.Enabled = False
                Exit Sub
            End If
        End If
    End Sub

    Private Sub dgvSELECT_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSELECT.CellClick
        ' Only the Browse column of a data row opens the dialog. A RowIndex of -1 is the header
        ' row.
        If dgvSELECT.Columns(e.ColumnIndex).Name = "colBrowse" AndAlso e.RowIndex >= 0 Then
            dlgOpenFile.Title = "Select Firmware File"
            dlgOpenFile.Filter = "QuameDex Firmware Files|*.cfx"
            dlgOpenFile.InitialDirectory = Application.StartupPath
            If dlgOpenFile.ShowDialog = DialogResult.OK Then
                ' The full path is stored. UploadFirmware and btnUpload_Click take the file name
                ' from it for the version and model checks.
                dgvSELECT.Rows(e.RowIndex).Cells("colFirmwareFile").Value = dlgOpenFile.FileName
            End If
        End If
    End Sub


#End Region

End Class
