' Handles three form tasks that talk to devices over CFLink: saving IR rule records one at a time,
' uploading firmware, and exporting every discovered network to JSON. The save and upload loops
' run off the UI thread. They reset a wait handle (AckWait or FirmwareWait), send one command,
' then block on that handle for the device's reply before sending the next. Any control work is
' pushed back to the UI thread through the InvokeRequired/Invoke pattern with a matching private
' delegate. The export selects each tree node on the UI thread so that each device answers with
' its configuration. It then serializes each network to a file.
Imports System.Collections.Generic
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    Public Enum EthernetSteps As Integer
        ScanAll = 0
        ScanEachLAN = 1
        ResolveConflicts = 2
    End Enum

    Public Enum SerialSteps As Integer
        ScanAll = 0
        ResolveConflicts = 1
    End Enum

    Private Delegate Sub BlockingDelegate()

    ''' <summary>
    ''' Signatures for moving progress-bar updates onto the UI thread; each takes the new value and
    ''' a maximum.
    ''' </summary>
    Private Delegate Sub UpdateProgressBarIRMDelegate(ByVal newVal As Integer, ByVal max As Integer)
    Private Delegate Sub UpdateProgressBarIRRLSDelegate(ByVal newVal As Integer, ByVal max As Integer)
    Private Delegate Sub UpdateProgressBarSCHDelegate(ByVal newVal As Integer, ByVal max As Integer)
    Private Delegate Sub UpdateProgressBarRLSDelegate(ByVal newVal As Integer, ByVal max As Integer)

    ''' <summary>
    ''' Each Finish pair has one type for re-invoking a handler on the UI thread, as
    ''' FinishIRRLSSaveHandler does with its Delegate type.
    ''' </summary>
    Public Delegate Sub FinishIRMSaveDelegate()
    Public Delegate Sub FinishIRMSaveEventHandler()
    Public Delegate Sub FinishIRRQueryDelegate()
    Public Delegate Sub FinishIRRQueryEventHandler()
    Public Delegate Sub FinishIRRLSQueryDelegate()
    Public Delegate Sub FinishIRRLSQueryEventHandler()
    Public Delegate Sub FinishRLSQueryDelegate()
    Public Delegate Sub FinishRLSQueryEventHandler()
    Public Delegate Sub FinishSCHQueryDelegate()
    Public Delegate Sub FinishSCHQueryEventHandler()
    Public Delegate Sub FinishIRRLSSaveDelegate()
    Public Delegate Sub FinishIRRLSSaveEventHandler()
    Public Delegate Sub FinishRLSSaveDelegate()
    Public Delegate Sub FinishRLSSaveEventHandler()
    Public Delegate Sub FinishSCHSaveDelegate()
    Public Delegate Sub FinishSCHSaveEventHandler()
    Public Delegate Sub FinishScanningDelegate()
    Public Delegate Sub FinishScanningEventHandler()

    Public Delegate Sub DisplayCFMiniIO8InfoDelegate()
    Public Delegate Sub DisplayCFMiniInfoDelegate()
    Public Delegate Sub DisplayCFSoloInfoDelegate()
    Public Delegate Sub DisplayCFSoloTMEDelegate()
    Public Delegate Sub DisplayIRBInfoDelegate()
    Public Delegate Sub DisplayIRInfoDelegate()
    Public Delegate Sub DisplayLANBridgeInfoDelegate()
    Public Delegate Sub DisplayLANBridgeSlotDelegate(ByVal Slot As Integer)
    Public Delegate Sub DisplayLANBridgeStartupDelegate(ByVal Slot As Integer)
    Public Delegate Sub DisplayLANBridgeSubDelegate(ByVal Slot As Integer)
    Public Delegate Sub DisplayLANBridgeTMEDelegate()
    Public Delegate Sub DisplayModuleBaseInfoDelegate()
    Public Delegate Sub DisplaySW16InfoDelegate()
    Public Delegate Sub DisplaySWXBKLStatusDelegate()
    Public Delegate Sub DisplaySWXLEDStatusDelegate()
    Public Delegate Sub DisplaySWXSwitchStatusDelegate()
    Public Delegate Sub DisplayTGTDelegate(ByVal v_Command As String)
    Public Delegate Sub IncomingCFLinkDelegate(ByVal Address As String, ByVal CFLinkID As Integer, ByVal Command As String, ByVal Model As String, ByVal CommandName As String, ByVal Data As String)
    Public Delegate Sub IncomingMsgDelegate(ByVal MsgTitle As String, ByVal Msg As String)
    Public Delegate Sub InitCFSoloTMEDelegate()
    Public Delegate Sub InitLANBridgeSlotDelegate()
    Public Delegate Sub InitLANBridgeTMEDelegate()
    Public Delegate Sub InitTGTDelegate(ByVal v_Node As TreeNode)
    Public Delegate Sub LogDelegate(ByVal msg As String, ByVal useCurrentTime As Boolean)
    Public Delegate Sub OutgoingCFLinkDelegate(ByVal Address As String, ByVal msg As String)
    Public Delegate Sub StatusUpdateDelegate(ByVal status As Boolean)
    Public Delegate Sub dlgUpdateTreeIcons()
    Public Delegate Sub msDisplayModuleCOMPortDelegate()
    Public Delegate Sub msDisplayModuleIOChangeDelegate()
    Public Delegate Sub msDisplayModuleIOInfoDelegate()
    Public Delegate Sub msDisplayModuleIOPortDelegate()
    Public Delegate Sub msDisplayModuleIOStatusDelegate()
    Public Delegate Sub msDisplayModuleRelayPortDelegate()
    Public Delegate Sub msDisplayModuleRelayStatusDelegate()
    Public Delegate Sub msIRMTreeAddNodeDelegate(ByVal v_IRFile As IxdeNex.IRFile)
    Public Delegate Sub msIRRLSDisplayFromDeviceDelegate()
    Public Delegate Sub msRLSDisplayFromDeviceDelegate()
    Public Delegate Sub msSCHDisplayFromDeviceDelegate()
    Public Delegate Sub msTreeAddNodeDelegate(ByVal v_NodeLevel As Integer, ByVal v_Device As DeviceBase, ByVal v_Module As DeviceModuleBase)
    Public Delegate Sub msTreeAddNodeErrDelegate(ByVal v_Device As DeviceBase)
    Public Delegate Sub msTreeUpdateNodeDelegate(ByVal theNode As TreeNode, ByVal v_Device As DeviceBase)

    ''' <summary>
    ''' Sends each stored IR record as a CCFXRRW command and waits up to 5 seconds for AckWait
    ''' before sending the next. The progress bar counts acknowledged records. With 10 records and
    ''' no reply to the 4th, the bar stops at 3 and records 5 to 10 are never sent.
    ''' </summary>
    Sub SaveIRRLS(ByVal CFLinkID As Integer)
        Try
            Dim tempStr As String

            ' Reset before the first send, so a signal left over from earlier traffic isn't taken
            ' as the first record's acknowledgement.
            AckWait.Reset()
            Dim tempProg As Integer = 0

            ' Sizes the bar to the record count before anything is sent.
            UpdateProgressBarIRRLS(0, m_IRRLSRecord.Count)
            For Each tempStr In m_IRRLSRecord
                SendToCFLink(BuildCFLinkCommand(CFLinkID, "CCFXRRW", tempStr), False)
                If AckWait.WaitOne(5000) = True Then
                    tempProg += 1
                    UpdateProgressBarIRRLS(tempProg, 0)
                Else
                    ' A timeout skips the remaining records and the final wait, but control still
                    ' reaches the RaiseEvent after the Try.
                    Exit Try
                End If
            Next
            ' One last wait of up to a second after the final record; its result is ignored.
            AckWait.WaitOne(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
        ' This sits outside the Try, so the finish event fires after success, timeout or exception
        ' alike.
        RaiseEvent FinishIRRLSSave()
    End Sub

    ''' <summary>
    ''' Does the end-of-save UI cleanup. When called from the save thread, it first re-invokes
    ''' itself on the UI thread, because it touches controls and the rules data set.
    ''' </summary>
    Sub FinishIRRLSSaveHandler()
        If Me.InvokeRequired Then
            Dim d As New FinishIRRLSSaveDelegate(AddressOf FinishIRRLSSaveHandler)
            Me.Invoke(d)
        Else
            m_SaveThread.Abort()
            btnIRRRefresh.Enabled = True
            btnIRRSave.Enabled = True
            pgbIRRStatus.Visible = False
            ' AcceptChanges marks every rule row as unchanged, so the just-saved edits no longer
            ' count as pending.
            m_DSIRRules.AcceptChanges()
        End If
    End Sub

    Private Sub mnuFirmwareCheck_Click(sender As System.Object, e As System.EventArgs) Handles mnuFirmwareCheck.Click, btnCheck.Click
        FormFirmwareDownloader.ShowDialog()
    End Sub

    ''' <summary>
    ''' Refreshes the tree icons only while the downloader dialog is closed.
    ''' </summary>
    Private Sub NewFirmwareAvailable()
        If FormFirmwareDownloader.Visible = False Then
            UpdateTreeIcons()
        End If
    End Sub

    ''' <summary>
    ''' Only one upload runs at a time; a click while the thread is alive is ignored. The chosen
    ''' firmware is read here on the UI thread into theVersion, which UploadFirmware then uses from
    ''' the background thread.
    ''' </summary>
    Private Sub btnStartUpload_Click(sender As System.Object, e As System.EventArgs) Handles btnStartUpload.Click
        If m_UploadThread IsNot Nothing AndAlso m_UploadThread.IsAlive Then
            Exit Sub
        End If
        theVersion = CType(cboFirmware.SelectedItem, FirmwareVersion)

        btnCancelUpload.Enabled = True
        m_UploadThread = New Thread(AddressOf UploadFirmware)
        ' A background thread, so an unfinished upload does not keep the process alive when the
        ' application exits.
        m_UploadThread.IsBackground = True
        m_UploadThread.Start()
    End Sub

    ''' <summary>
    ''' Abort raises ThreadAbortException inside UploadFirmware, whose catch stays silent for that
    ''' case, so only the "aborted by user" message appears. If no upload was ever started,
    ''' m_UploadThread is Nothing and the resulting exception is swallowed.
    ''' </summary>
    Private Sub btnCancelUpload_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelUpload.Click
        Try
            m_UploadThread.Abort()
        Catch ex As Exception
            'Do Nothing
        End Try
        taskFirmware.Finish("Upload aborted by user.", True)
        btnCancelUpload.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs on the upload thread. It puts the selected device into its loader (GOBOOT), erases it
    ''' (PREP), sends the firmware file line by line, then waits for the reboot. Each step blocks on
    ''' FirmwareWait for the device's reply. Every path except a thread abort ends in
    ''' UploadFinished, which disables Cancel.
    ''' </summary>
    Private Sub UploadFirmware()
        ' Only level-1 nodes are treated as devices, with a DeviceBase in Tag. Any other selection
        ' skips straight to UploadFinished.
        If m_SelectedNode IsNot Nothing AndAlso m_SelectedNode.Level = 1 Then
            Dim tempDevice As DeviceBase = CType(m_SelectedNode.Tag, DeviceBase)

            taskFirmware.TaskItems.Clear()

            ' A LAN Bridge is refused over TCP Ethernet or serial, so only UDP Ethernet gets
            ' through. And/Or do not short-circuit, so every setting is read in either case.
            If (My.Settings.ConnectionMode = "Ethernet" And My.Settings.EthernetMode = "TCP" And tempDevice.Model = "LANBridge") Or
                (My.Settings.ConnectionMode = "Serial" And tempDevice.Model = "LANBridge") Then
                taskFirmware.Finish("LAN Bridge firmware can only be updated via UDP.", True)
                UploadFinished()
                Exit Sub
            End If

            taskFirmware.TaskItems.Add("Step 1 of 3 : Prepare device for firmware upload.")
            taskFirmware.TaskItems.Add("Step 2 of 3 : Erase existing firmware.")
            taskFirmware.TaskItems.Add("Step 3 of 3 : Upload new firmware.")

            Dim reader As StreamReader = Nothing
            Try
                ' Reset so a reply from before this upload isn't mistaken for the GOBOOT
                ' acknowledgement.
                FirmwareWait.Reset()
                taskFirmware.Start()

                ' theVersion is Nothing when nothing was selected in cboFirmware.
                If theVersion Is Nothing OrElse Not File.Exists(firmwareDataPath & theVersion.path) Then
                    taskFirmware.Finish("Upload firmware failed. Firmware file not found.", True)
                    Exit Try
                End If

                SendToCFLink(BuildCFLinkCommand(tempDevice.CFLinkID, "TCFXLDR", "GOBOOT"), False)
                ' Allows up to 30 seconds for the device to enter its loader.
                If FirmwareWait.WaitOne(30000) = False Then
                    taskFirmware.Finish("Upload firmware failed. Device not ready.", True)
                    Exit Try
                End If

                SendToCFLink(BuildCFLinkCommand(tempDevice.CFLinkID, "TCFXLDR", "PREP"), False)
                ' The task list moves to the erase step as soon as PREP is sent. It moves to the
                ' upload step only if the device answers within 60 seconds.
                taskFirmware.NextTask()

                If FirmwareWait.WaitOne(60000) = False Then
                    taskFirmware.Finish("Erase firmware failed.", True)
                    Exit Try
                Else
                    taskFirmware.NextTask()
                End If

                Dim firmwareFile As String = theVersion.path

                ' The file is read twice: ReadAllLines only sizes the progress bar, and the
                ' StreamReader feeds the send loop.
                reader = New StreamReader(firmwareDataPath & firmwareFile)

                Dim line As String()
                line = File.ReadAllLines(firmwareDataPath & firmwareFile)

                Dim lineCounter As Integer = 0
                Dim tempStr As String

                UpdateProgressBar(0, line.Length)
                Dim numRetries As Integer = 0

                ' Each line goes out as the data of a TCFXLDR command and must be acknowledged
                ' within 3 seconds. A line gets six sends in all: numRetries climbs 0 to 5 over
                ' the first five timeouts, and the sixth timeout meets the >= 5 check and fails
                ' the upload.
                While reader.Peek <> -1
                    tempStr = reader.ReadLine

                    Do
                        SendToCFLink(BuildCFLinkCommand(tempDevice.CFLinkID, "TCFXLDR", tempStr), False)
                        If FirmwareWait.WaitOne(3000) Then
                            Exit Do
                        End If
                        If numRetries >= 5 Then
                            taskFirmware.Finish("Upload firmware failed.", True)
                            Exit Try
                        End If
                        numRetries += 1
                    Loop

                    ' The retry count restarts for every line, so the limit applies per line, not
                    ' to the whole file.
                    numRetries = 0
                    lineCounter += 1
                    ' Omitting max passes 0, which keeps the maximum set from the line count
                    ' above.
                    UpdateProgressBar(lineCounter)
                End While

                taskFirmware.Append("Rebooting device...")

                ' After the last line, one more FirmwareWait signal within 20 seconds counts as a
                ' successful reboot.
                If FirmwareWait.WaitOne(20000) = False Then
                    taskFirmware.Finish("Reboot failed.", True)
                    Exit Try
                Else
                    taskFirmware.Finish("Firmware Upload Complete.", False)
                End If
            Catch ex As Exception
                ' A cancel aborts this thread, and btnCancelUpload_Click reports it, so nothing is
                ' shown here. The abort exception is raised again when this block ends, so
                ' UploadFinished below is not reached in that case.
                If Not TypeOf ex Is ThreadAbortException Then
                    taskFirmware.Finish("Upload firmware failed. " & ex.Message, True)
                End If
            Finally
                ' Closing in Finally releases the file on every way out of the Try, including Exit
                ' Try.
                If reader IsNot Nothing Then
                    reader.Close()
                End If
            End Try
        End If
        UploadFinished()
    End Sub

    Private Delegate Sub UploadFinishedDelegate()
    ''' <summary>
    ''' Disables Cancel from any thread by re-invoking itself on the UI thread.
    ''' </summary>
    Private Sub UploadFinished()
        If Me.InvokeRequired Then
            Dim d As New UploadFinishedDelegate(AddressOf UploadFinished)
            Me.Invoke(d)
        Else
            btnCancelUpload.Enabled = False
        End If
    End Sub

    Private Delegate Sub UpdateProgressBarDelegate(ByVal newVal As Integer, ByVal max As Integer)
    ''' <summary>
    ''' A max of 0 keeps the current maximum. A value above the maximum is clamped to it, because
    ''' ProgressBar.Value outside its range throws. For example, with max 100, a newVal of 120 sets
    ''' 100.
    ''' </summary>
    Private Sub UpdateProgressBar(ByVal newVal As Integer, Optional ByVal max As Integer = 0)
        If Me.InvokeRequired Then
            Dim d As New UpdateProgressBarDelegate(AddressOf UpdateProgressBar)
            Me.Invoke(d, New Object() {newVal, max})
        Else
            If max <> 0 Then
                progFirmware.Maximum = max
            End If
            If newVal <= progFirmware.Maximum Then
                progFirmware.Value = newVal
            Else
                progFirmware.Value = progFirmware.Maximum
            End If
        End If
    End Sub



#Region "Context Help"


    Private Sub Help_Click(sender As System.Object, e As System.EventArgs) Handles mnuWhatDoesThisDo.Click
        ' Sends WM_SYSCOMMAND with SC_CONTEXTHELP to the form itself. This enters the same help
        ' mode as the title-bar "?" button, so the next control clicked raises its HelpRequested
        ' handler below.
        SendMessage(Me.Handle, WM_SYSCOMMAND, SC_CONTEXTHELP, IntPtr.Zero)
    End Sub

    Private Sub btnCheck_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnCheck.HelpRequested
        ShowHelp("Brings up the dialog to allow you to download firmware files from our servers onto your local PC.")
    End Sub

    Private Sub txtCurrentFirmware_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtCurrentFirmware.HelpRequested
        ShowHelp("Shows the firmware version the currently selected device is currently using.")
    End Sub

    Private Sub txtSerialNum_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtSerialNum.HelpRequested
        ShowHelp("Shows the serial number of selected device.")
    End Sub

    ''' <summary>
    ''' Every help handler goes through here, so changing how help text is shown needs only this
    ''' method.
    ''' </summary>
    Sub ShowHelp(msg As String)
        MsgBox(msg)
    End Sub

    Private Sub cboFirmware_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles cboFirmware.HelpRequested
        ShowHelp("This shows the firmware versions available on your machine for the selected device.")
    End Sub

    Private Sub btnStartUpload_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnStartUpload.HelpRequested
        ShowHelp("This button will begin the upload process. The task list will show the upload progress details.")
    End Sub

    Private Sub btnCancelUpload_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnCancelUpload.HelpRequested
        ShowHelp("Use this button to cancel any firmware upload in progress. Warning - this may result in the device firmware being removed, forcing the device to require a new firmware upload.")
    End Sub

    Private Sub taskFirmware_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles taskFirmware.HelpRequested
        ShowHelp("This area shows the firmware upload progress after starting a new upload.")
    End Sub

    Private Sub txtTestIPAddress_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtTestIPAddress.HelpRequested
        ShowHelp("Enter the IP address of the LAN Bridge to send the test command to.")
    End Sub

    Private Sub txtTestCFLinkID_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtTestCFLinkID.HelpRequested
        ShowHelp("Enter the CFLink ID of the device to direct the test command to.")
    End Sub

    Private Sub txtCommand_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtCommand.HelpRequested
        ShowHelp("Enter the command string to use in the test command. This should be 7 characters long.")
    End Sub

    Private Sub txtData_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles txtData.HelpRequested
        ShowHelp("Enter any data (if required) to use in the test command.")
    End Sub

    Private Sub btnSend_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles btnSend.HelpRequested
        ShowHelp("This button will create the CFLink packed based on the test command properties, and send it to the specified device via the current communication method.")
    End Sub
#End Region


    Private Delegate Sub CycleThroughNodesDelegate(ByVal rootNode As TreeNodeCollection)

    ''' <summary>
    ''' Selects every node depth-first, pausing one second on each. This runs on the UI thread, which
    ''' handles its messages during each pause (the node's replies among them, which reach it through
    ''' Invoke), so the replies find their node still selected; 30 nodes take about 30 seconds.
    ''' </summary>
    Private Sub CycleThroughNodes(Optional ByVal rootNode As TreeNodeCollection = Nothing)
        If Me.InvokeRequired Then
            Dim d As New CycleThroughNodesDelegate(AddressOf CycleThroughNodes)
            Me.Invoke(d, New Object() {rootNode})
        Else
            ' Nothing means start at the tree's top level; the recursive calls pass each node's
            ' children.
            If rootNode Is Nothing Then
                rootNode = treeDevices.Nodes
            End If

            For Each node As TreeNode In rootNode
                treeDevices.SelectedNode = node

                Dim selectedUntil As Date = Now.AddSeconds(1)
                Do While Now < selectedUntil
                    Application.DoEvents()
                    Thread.Sleep(1)
                Loop

                ' progExport's maximum is the whole tree's node count, set in
                ' mnuExportProject_Click, and each visited node adds one. The bar is therefore
                ' full at the last node.
                progExport.Value += 1

                CycleThroughNodes(node.Nodes)
            Next
        End If
    End Sub


    Private Sub mnuExportProject_Click(sender As System.Object, e As System.EventArgs) Handles mnuExportProject.Click
        ' The new thread only re-invokes DoRefreshDevices onto the UI thread, so this handler
        ' returns first. That puts the progress range below in place before any node is visited.
        Dim refreshThread = New Thread(AddressOf DoRefreshDevices)
        refreshThread.IsBackground = True
        refreshThread.Start()

        progExport.Value = 0
        progExport.Maximum = treeDevices.GetNodeCount(True)
    End Sub

    Private Delegate Sub DoRefreshDevicesDelegate()
    Private Sub DoRefreshDevices()
        If Me.InvokeRequired Then
            Dim d As New DoRefreshDevicesDelegate(AddressOf DoRefreshDevices)
            Me.Invoke(d)
        Else
            ' An empty tree ends the export before the export tab is shown.
            If treeDevices.Nodes.Count = 0 Then 'No devices to export
                MsgBox("No devices were discovered. Device export was aborted.")
                Exit Sub
            End If

            HideAllTabs()
            tabMain.TabPages.Add(tabExport)
            tabMain.Visible = True
            taskExport.Start()

            ' Cancel removes the export tab again and no node is selected.
            If MsgBox("All discovered devices will now be requested to reply with their current configuration. Are you sure you want to continue?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                HideAllTabs()
                Exit Sub
            End If

            ' isExporting is true only while the nodes are being cycled. CycleThroughNodes returns
            ' only after every node has had its second, so the flag is cleared right afterwards.
            isExporting = True

            CycleThroughNodes()

            isExporting = False

            taskExport.NextTask()

            treeDevices.Enabled = True

            ' CreateDirectory does nothing if the folder already exists, so repeated exports reuse
            ' it.
            Directory.CreateDirectory(discoveryDataPath)

            Dim frmExport = New frmExport
            frmExport.txtProjectName.Text = My.Settings.ProjectName
            If frmExport.ShowDialog() = DialogResult.OK Then
                'Save discovery data

                ' A backslash too: under Mono (MONO_IOMAP) it separates folders as on Windows.
                Dim invalid As String = New String(Path.GetInvalidFileNameChars()) & New String(Path.GetInvalidPathChars()) & "\"
                ' Regex.Escape makes each character literal inside the character class, and
                ' Replace deletes every match. On Windows, a project name "Lab:1/2" becomes
                ' "Lab12".
                Dim rgx = New Regex(String.Format("[{0}]", Regex.Escape(invalid)))
                Dim sanitized = rgx.Replace(frmExport.txtProjectName.Text, "")
                ' The cleaned name is saved back to settings, so the next export dialog starts
                ' with it.
                My.Settings.ProjectName = sanitized

                ' Writes one file per network. If one network fails, a message is shown and the
                ' loop moves on to the next.
                For Each n As CFLinkNetwork In Networks
                    Dim FileName As String

                    Try
                        ' The name is project_IP_date.json. ToShortDateString follows the current
                        ' culture, and only "/" is replaced, so other date separators stay as they
                        ' are.
                        FileName = discoveryDataPath & sanitized & "_" & n.IPAddress & "_" & Today.ToShortDateString.Replace("/", "-") & ".json"

                        Dim js = New System.Web.Script.Serialization.JavaScriptSerializer()

                        ' The serializer's output is reformatted by JSON_PrettyPrinter before
                        ' writing. WriteAllText overwrites an existing file, so exporting the same
                        ' network twice on one day keeps only the last export.
                        Using pp As New JSON_PrettyPrinter()
                            File.WriteAllText(FileName, pp.Process(js.Serialize(n)))
                        End Using
                    Catch ex As Exception
                        MsgBox("An error occured attempting to save the discovery export files: " & ex.ToString)
                    End Try
                Next

                taskExport.Finish("Export complete!", False)
                taskExport.Refresh()

                If MsgBox("Discovered devices have been exported. Do you want to open the folder where they are saved?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Process.Start on a folder path opens it in the shell's file browser.
                    Process.Start(discoveryDataPath)
                End If
            End If
        End If

    End Sub

End Class
