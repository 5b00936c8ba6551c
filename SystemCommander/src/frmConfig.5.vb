' Records CFLink traffic in the txtLog window and handles the form's top-level actions.
' IncomingCFLink and OutgoingCFLink filter chatter unless ShowAllLogs is set, then format "FROM:"
' or "  TO:" lines and hand them to Log. Log moves to the UI thread, adds a timestamp and appends
' the line to txtLog. txtLog_TextChangedDelayed then colours lines and tokens with regexes that
' depend on that exact layout, so changing the formatting in one place means changing the patterns
' in the other. The rest covers loading and closing the form (restoring window state, guarding
' repeated closes), switching online state, background device scans and the test-send panel.
Imports System.Net
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Threading
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports SystemCommander.modFile
Imports SystemCommander.CommonCode
Imports QuameDex
Imports NetFwTypeLib
Imports System.Reflection
Imports FastColoredTextBoxNS

Partial Public Class frmConfig

#Region "Log Highlighting"

    ''' <summary>
    ''' Runs after edits to the text settle and restyles only e.ChangedRange, so each appended log
    ''' line costs about the same however long the log grows.
    ''' </summary>
    Private Sub txtLog_TextChangedDelayed(sender As Object, e As TextChangedEventArgs) Handles txtLog.TextChangedDelayed

        'Highlight all dates in the log
        Dim RangeDateTime As Range = e.ChangedRange
        ' Clears the old styles on the changed range so repeated passes don't pile styles up. The
        ' background brushes below are set on the line objects themselves, not through range
        ' styles.
        RangeDateTime.ClearStyle()

        ' Outgoing lines: Log adds "dd/MM/yy HH:mm:ss.fff " and OutgoingCFLink starts with "
        ' TO:", which gives the three spaces here. The (?!FF) lookahead keeps ID FF lines for the
        ' next loop.
        For Each RangeInbounds As Range In RangeDateTime.GetRangesByLines("\d{1,2}/\d{1,2}/\d{2} \d{1,2}:\d{1,2}:\d{1,2}\.\d{3}   TO:.*CFLink ID: (?!FF).*", System.Text.RegularExpressions.RegexOptions.None)
            txtLog.Item(RangeInbounds.Start.iLine).BackgroundBrush = New SolidBrush(Color.FromArgb(255, 197, 236, 255))
        Next

        ' Outgoing lines sent to CFLink ID FF get their own background colour, separate from all
        ' other IDs.
        For Each RangeInbounds As Range In RangeDateTime.GetRangesByLines("\d{1,2}/\d{1,2}/\d{2} \d{1,2}:\d{1,2}:\d{1,2}\.\d{3}   TO:.*CFLink ID: FF.*", System.Text.RegularExpressions.RegexOptions.None)
            txtLog.Item(RangeInbounds.Start.iLine).BackgroundBrush = New SolidBrush(Color.FromArgb(255, 249, 249, 177))
        Next

        ' Incoming lines have a single space between the timestamp and "FROM:", because "FROM:"
        ' and "  TO:" are both five characters wide.
        For Each RangeOutbounds As Range In RangeDateTime.GetRangesByLines("\d{1,2}/\d{1,2}/\d{2} \d{1,2}:\d{1,2}:\d{1,2}\.\d{3} FROM:.*", System.Text.RegularExpressions.RegexOptions.None)
            txtLog.Item(RangeOutbounds.Start.iLine).BackgroundBrush = New SolidBrush(Color.FromArgb(255, 215, 255, 215))
        Next

        ' Runs after the direction loops, so an "R...ERR" reply or any line containing " ERROR: "
        ' ends up with this background instead of its TO/FROM colour.
        For Each RangeInbounds As Range In RangeDateTime.GetRangesByLines("COMMAND: R...ERR| ERROR: ", System.Text.RegularExpressions.RegexOptions.None)
            txtLog.Item(RangeInbounds.Start.iLine).BackgroundBrush = New SolidBrush(Color.FromArgb(255, 255, 223, 223))
        Next

        ' A seven-character command is split into three styled spans: character 1 here, characters
        ' 2–4 at the next pair, and characters 5–7 at the pair after. TO and FROM lines use
        ' separate style sets.
        RangeDateTime.SetStyle(commandStyleQTC, "TO: .* COMMAND: (?<range>.)")
        RangeDateTime.SetStyle(commandStyleR, "FROM: .* COMMAND: (?<range>.)")

        RangeDateTime.SetStyle(commandStyleQTCDEV, "TO: .* COMMAND: .(?<range>...)")
        RangeDateTime.SetStyle(commandStyleRDEV, "FROM: .* COMMAND: .(?<range>...)")

        RangeDateTime.SetStyle(commandStyleQTCCMD, "TO: .* COMMAND: ....(?<range>...)")
        RangeDateTime.SetStyle(commandStyleRCMD, "FROM: .* COMMAND: ....(?<range>...)")

        ' This pattern has no named range group, so the whole match, from "FROM:" to the end of
        ' the line, gets errorStyle.
        RangeDateTime.SetStyle(errorStyle, "FROM: .* COMMAND: R...ERR .*")
        RangeDateTime.SetStyle(errorStyle, " ERROR: (?<range>.*)")

        ' "\b:\b" matches colons between word characters, which also catches the colons inside the
        ' timestamp's time; that is why the loop below removes this style from dates.
        RangeDateTime.SetStyle(dataseparatorStyle, "\b:\b")
        ' Pipes and commas are styled only when they sit between word characters, so a pipe or
        ' comma standing alone in the data keeps the default style.
        RangeDateTime.SetStyle(portSeparatorStyle, "\b\|\b")
        RangeDateTime.SetStyle(moduleSeparatorStyle, "\b\,\b")
        ' Matches textual escapes such as "\x0D": a literal backslash, "x", then exactly two
        ' uppercase hex digits.
        RangeDateTime.SetStyle(hexByteStyle, "\\x[0-9A-F]{2}")

        'Remove data separator style from Date so that the resulting highlighting is entire date, not just part of it.
        For Each itemRange In RangeDateTime.GetRanges("\d{1,2}/\d{1,2}/\d{2} \d{1,2}:\d{1,2}:\d{1,2}\.\d{3}")
            itemRange.ClearStyle(dataseparatorStyle)
        Next
        RangeDateTime.SetStyle(dateStyle, "\d{1,2}/\d{1,2}/\d{2} \d{1,2}:\d{1,2}:\d{1,2}\.\d{3}")

        ' The ID is two characters, and FF gets a different style from every other ID, matching
        ' the background split above.
        RangeDateTime.SetStyle(CFLinkStyle, "CFLink ID: (?<range>(?!FF)..)")
        RangeDateTime.SetStyle(CFLinkStyleFF, "CFLink ID: (?<range>FF)")
        ' Field labels are styled last among the patterns, across the whole changed range.
        RangeDateTime.SetStyle(labelStyle, "(TO:|FROM:|CFLink ID:|COMMAND:|DATA:|ERROR:)")

    End Sub

#End Region

#Region "Incoming/Outgoing CFLink handling"


    ''' <summary>
    ''' May be called from a receive thread. In that case it calls itself again through Invoke on
    ''' the UI thread and waits, so the object array must keep the same argument order as the
    ''' parameter list.
    ''' </summary>
    Public Sub IncomingCFLink(ByVal Address As String, ByVal CFLinkID As Integer, ByVal Command As String, ByVal Model As String, ByVal CommandName As String, ByVal Data As String)
        Dim TextToDisplay As String

        If Me.InvokeRequired Then
            Dim d As New IncomingCFLinkDelegate(AddressOf IncomingCFLink)
            Me.Invoke(d, New Object() {Address, CFLinkID, Command, Model, CommandName, Data})
        Else
            Try
                ' Noise filter: LAN-device readiness statuses are dropped, IR repeat feedback is
                ' kept only for "END", and IR wait feedback is dropped entirely.
                If Not My.Settings.ShowAllLogs Then
                    'If we're not supposed to be viewing all logs, we do not want all the chatter reporting the state of various cards and relay statuses to be displayed
                    If Command.EndsWith("LDR") Or Command.EndsWith("LDS") Then
                        'Ignore errors and logo update feedback from LAN devices
                        If Data = "BOOT_READY" Or Data = "PREP_READY" Or Data = "RECORD_READY" Or Data = "RECORD_REAEY" Or Data = "DONE" Then
                            Exit Sub
                        End If
                    ElseIf Command.EndsWith("IRR") Then
                        'Ignore repeat feedback from IR module
                        If Data <> "END" Then
                            Exit Sub
                        End If
                    ElseIf Command.EndsWith("IRW") Then
                        'Ignore wait feedback from IR module
                        Exit Sub
                    End If
                End If
                ' The address is padded to 15 characters, the width of a full dotted IPv4 address,
                ' so the columns line up. The numeric ID is shown as hex through
                ' Integer2HexString.
                TextToDisplay = "FROM: " + Address.PadRight(15, " ") + " CFLink ID: " + CommonCode.Integer2HexString(CFLinkID) + " COMMAND: " + Command + " DATA: " + Data
                ' Any exception while formatting or logging is swallowed, so that message simply
                ' does not appear in the log.
                Log(TextToDisplay)
            Catch ex1 As System.Threading.ThreadAbortException
            Catch ex As Exception
                'Ignore 
            End Try
        End If

    End Sub


    ''' <summary>
    ''' The Invoke is wrapped in Try so a form that is closing does not throw back into the sending
    ''' thread.
    ''' </summary>
    Public Sub OutgoingCFLink(ByVal Address As String, ByVal msg As String)
        Dim TextToDisplay As String

        If Me.InvokeRequired Then
            Try
                Dim d As New OutgoingCFLinkDelegate(AddressOf OutgoingCFLink)
                Me.Invoke(d, New Object() {Address, msg})
            Catch ex As Exception
                'Form was probably closing down (old thread will try to update its data)
            End Try
        Else
            ' The message arrives in escaped text form, so "\\x" matches a literal backslash-x.
            ' For "\xF2\x05\xF3QABCDEF\xF4ON\xF5\xF5", group 1 is "05", group 2 is "QABCDEF" and
            ' group 3 is "ON". Only the first packet found is logged, and a message with no match
            ' logs nothing.
            Dim UpdateRegExpression As String = "\\xF2\\x(.*?)\\xF3(.*?)\\xF4(.*)\\xF5\\xF5"
            Dim UpdateRegEx As New Regex(UpdateRegExpression)
            Dim UpdateMatch As Match = UpdateRegEx.Match(msg)

            If UpdateMatch.Success Then
                ' Outgoing filter: LDR commands are shown only with GOBOOT or PREP data, IRR/RLR
                ' only with START, and IRW/RLW are never shown unless ShowAllLogs is set.
                If Not My.Settings.ShowAllLogs Then
                    'If we're not supposed to be viewing all logs, we do not want all the chatter reporting the state of various cards and relay statuses to be displayed
                    If UpdateMatch.Groups(2).Value.EndsWith("LDR") Then
                        'Ignore errors and logo update feedback from LAN devices
                        If UpdateMatch.Groups(3).Value <> "GOBOOT" And UpdateMatch.Groups(3).Value <> "PREP" Then
                            Exit Sub
                        End If
                    ElseIf UpdateMatch.Groups(2).Value.EndsWith("IRR") Or UpdateMatch.Groups(2).Value.EndsWith("RLR") Then
                        'Ignore repeat feedback from IR module
                        If UpdateMatch.Groups(3).Value <> "START" Then
                            Exit Sub
                        End If
                    ElseIf UpdateMatch.Groups(2).Value.EndsWith("IRW") Or UpdateMatch.Groups(2).Value.EndsWith("RLW") Then
                        'Ignore wait feedback from IR module
                        Exit Sub
                    End If
                End If
                msg = msg.Replace(UpdateMatch.Value, "")
                ' Any "Å" characters are removed from the data before display.
                Dim Data As String = UpdateMatch.Groups(3).Value.Replace("Å", "")
                ' The two leading spaces make "  TO:" as wide as "FROM:", which the highlight
                ' patterns and mnuCopyCFLinkCommand_Click both rely on.
                TextToDisplay = "  TO: " + Address.PadRight(15, " ") + " CFLink ID: " + UpdateMatch.Groups(1).Value + " COMMAND: " + UpdateMatch.Groups(2).Value + " DATA: " + Data
                Log(TextToDisplay)
            End If

        End If

    End Sub

#End Region

#Region "Mesasage Logging"


    ''' <summary>
    ''' The single entry point that writes to txtLog. Background threads are sent to the UI thread
    ''' through Invoke, and a failed Invoke while the form closes is ignored.
    ''' </summary>
    Private Sub Log(ByVal text As String, Optional ByVal useCurrentTime As Boolean = True)

        If Me.InvokeRequired Then
            Try
                Dim d As New LogDelegate(AddressOf Log)
                Me.Invoke(d, New Object() {text, useCurrentTime})
            Catch ex As Exception
                'Form was probably closing down (old thread will try to update its data)
            End Try
        Else
            ' Conversion to readable text happens before the timestamp is added, so the timestamp
            ' itself is never converted.
            text = GenerateReadableFromString(text) + Environment.NewLine
            If useCurrentTime Then
                ' This format produces the "dd/MM/yy HH:mm:ss.fff" text that the highlighting
                ' regexes expect. Changing it would leave dates and TO/FROM lines uncoloured.
                text = DateTime.Now.ToString("dd/MM/yy HH:mm:ss.fff") & " " & text
            End If

            'send the text to log window
            txtLog.BeginUpdate()
            ' Saves the user's selection, then moves the caret to the end of the last line so
            ' InsertText appends instead of inserting wherever the user clicked. A Place is
            ' (character, line).
            txtLog.Selection.BeginUpdate()
            Dim userSelection = txtLog.Selection.Clone()
            txtLog.Selection.Start = If(txtLog.LinesCount > 0, New Place(txtLog(txtLog.LinesCount - 1).Count, txtLog.LinesCount - 1), New Place(0, 0))
            txtLog.InsertText(text)

            'restore selection if user has scrolled away from the end
            'otherwise scroll to end
            If txtLog.Range.End.iLine > 3 AndAlso Not txtLog.VisibleRange.Contains(txtLog.GetLine(txtLog.Range.End.iLine - 2).End) Then
                txtLog.Selection.Start = userSelection.Start
                txtLog.Selection.End = userSelection.End
            Else
                txtLog.DoCaretVisible()
            End If

            ' The two EndUpdate calls close the BeginUpdate calls in reverse order, so the box
            ' redraws once per appended line.
            txtLog.Selection.EndUpdate()
            txtLog.EndUpdate()
        End If

    End Sub

    ''' <summary>
    ''' Sets whether the copy-command item is enabled before the log context menu opens.
    ''' </summary>
    Private Sub cmsLog_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsLog.Opening

        If txtLog.Selection IsNot Nothing Then
            mnuCopyCFLinkCommand.Enabled = True
        Else
            mnuCopyCFLinkCommand.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds a packet from the line under the caret: group 3 is the ID, group 4 the command and
    ''' group 5 the data. The result uses the same escaped framing that the raw-send check in
    ''' btnSend_Click accepts.
    ''' </summary>
    Private Sub mnuCopyCFLinkCommand_Click(sender As System.Object, e As System.EventArgs) Handles mnuCopyCFLinkCommand.Click

        Dim CurrentLineText As String = txtLog.GetLineText(txtLog.Selection.Start.iLine)
        Dim CFLinkRegExpression As String = "(TO|FROM): (.+?) CFLink ID: (.+?) COMMAND: (.+?) DATA: (.*)"
        Dim CFLinkRegEx As New Regex(CFLinkRegExpression)
        Dim MessageMatch As Match = CFLinkRegEx.Match(CurrentLineText)
        If MessageMatch.Success Then
            Dim CFLinkCommand As String = "\xF2\x" + MessageMatch.Groups(3).Value + "\xF3" + MessageMatch.Groups(4).Value + "\xF4" + MessageMatch.Groups(5).Value + "\xF5\xF5"
            My.Computer.Clipboard.SetText(CFLinkCommand)
            ' The system sound confirms the copy, since nothing else visible changes.
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
        End If

    End Sub

    Private Sub mnuGoToEnd_Click(sender As System.Object, e As System.EventArgs) Handles mnuGoToEnd.Click, mnuMainGoToEnd.Click
        txtLog.GoEnd()
    End Sub

    Private Sub mnuClearLog_Click(sender As Object, e As System.EventArgs) Handles mnuClearLog.Click, mnuMainClearLog.Click
        txtLog.Clear()

    End Sub

    ''' <summary>
    ''' The default name carries a day-month-year hour-minute stamp. The writer is opened in append
    ''' mode, so picking an existing file adds the log to its end.
    ''' </summary>
    Private Sub mnuSaveLogAs_Click(sender As System.Object, e As System.EventArgs) Handles mnuSaveLogAs.Click, mnuMainSaveLog.Click
        Dim FileName As String
        With dlgSaveDialog
            .Title = "Save Log File"
            .FileName = "Log_SystemCommander_" & Format(Now, "dd-MM-yyyy HHmm") & ".txt"
            .InitialDirectory = Application.StartupPath
            .Filter = "Log files (*.txt)|*.txt|All files|*.*"

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                FileName = .FileName
                Dim sWrite As New StreamWriter(FileName, True)
                sWrite.WriteLine(txtLog.Text)

                sWrite.Close()
            End If
        End With

    End Sub

#End Region

#Region "Form load events"

    ''' <summary>
    ''' Restores the window geometry, sets the title from the assembly version, loads the device
    ''' library and the rule, IR-rule and schedule data, fills the status-symbol arrays, and starts
    ''' the firmware checks.
    ''' </summary>
    Private Sub frmConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim CurrentVersion As AssemblyName
        Try
        Catch ex As Exception
            WriteToLog("ERROR ONLOAD: " & ex.ToString, True)
        End Try

        Me.Location = My.Settings.StartupFormLocation
        Me.Size = My.Settings.StartupFormSize
        ' ToString(3) keeps the first three version parts, e.g. "1.4.2" from 1.4.2.0.
        CurrentVersion = myAsm.GetName()

        g_SystemName = CurrentVersion.Name + "  (Version " + CurrentVersion.Version.ToString(3) + ")"
        Me.Text = g_SystemName
        SplitContainer2.Dock = DockStyle.Fill
        Me.Dock = DockStyle.Fill
        lblDeviceModel.Text = ""
        lblDeviceDesc.Text = ""
        ' The device library is loaded before the error list and the data sets are set up.
        CommonCode.DeviceLibrary.LoadLibrary()

        LoadErrorList()
        msInitRulesDS()
        msInitIRRulesDS()
        msInitScheduleDS()
        txtTestIPAddress.Text = My.Settings.TestSendIPAddress
        txtTestCFLinkID.Text = My.Settings.TestSendID
        txtCommand.Text = My.Settings.TestSendCommand
        txtData.Text = My.Settings.TestSendData

        'Populate relay status symbols on the command table
        m_StatusRelay(1) = Status_Relay1
        m_StatusRelay(2) = Status_Relay2
        m_StatusRelay(3) = Status_Relay3
        m_StatusRelay(4) = Status_Relay4
        m_StatusRelay(5) = Status_Relay5
        m_StatusRelay(6) = Status_Relay6
        m_StatusRelay(7) = Status_Relay7
        m_StatusRelay(8) = Status_Relay8

        'Populate IO relay status symbols on the command table
        m_StatusIO(1) = Status_IO1
        m_StatusIO(2) = Status_IO2
        m_StatusIO(3) = Status_IO3
        m_StatusIO(4) = Status_IO4
        m_StatusIO(5) = Status_IO5
        m_StatusIO(6) = Status_IO6
        m_StatusIO(7) = Status_IO7
        m_StatusIO(8) = Status_IO8

        'Populate IR relay status symbols on the command table
        m_StatusIR(1) = Status_IR1
        m_StatusIR(2) = Status_IR2
        m_StatusIR(3) = Status_IR3
        m_StatusIR(4) = Status_IR4
        m_StatusIR(5) = Status_IR5
        m_StatusIR(6) = Status_IR6
        m_StatusIR(7) = Status_IR7
        m_StatusIR(8) = Status_IR8

        'Populate COM power status symbols on the command table
        m_StatusCOM(1) = Status_COM1
        m_StatusCOM(2) = Status_COM2
        m_StatusCOM(3) = Status_COM3
        m_StatusCOM(4) = Status_COM4

        'Populate IRBlaster power status symbols on the command table
        m_StatusIRB(1) = Status_IRB1
        m_StatusIRB(2) = Status_IRB2

        'Populate LED toggle status symbols on the command table
        m_StatusLED(1) = Status_LED1
        m_StatusLED(2) = Status_LED2
        m_StatusLED(3) = Status_LED3
        m_StatusLED(4) = Status_LED4
        m_StatusLED(5) = Status_LED5
        m_StatusLED(6) = Status_LED6
        m_StatusLED(7) = Status_LED7
        m_StatusLED(8) = Status_LED8
        m_StatusLED(9) = Status_LED9
        m_StatusLED(10) = Status_LED10
        m_StatusLED(11) = Status_LED11
        m_StatusLED(12) = Status_LED12
        m_StatusLED(13) = Status_LED13
        m_StatusLED(14) = Status_LED14
        m_StatusLED(15) = Status_LED15
        m_StatusLED(16) = Status_LED16

        'Populate backlight power status symbols on the command table
        m_StatusBKL(1) = Status_BKL1
        m_StatusBKL(2) = Status_BKL2
        m_StatusBKL(3) = Status_BKL3
        m_StatusBKL(4) = Status_BKL4


        'Load the previous state of the app
        Me.WindowState = My.Settings.StartupFormState
        AddHandler FormTCPConnection.VisibleChanged, AddressOf FormTCPVisibleChanged

        ' A missing firmware folder triggers the firmware-check menu item as if the user had
        ' clicked it.
        If Not Directory.Exists(CommonCode.firmwareDataPath) Then
            MsgBox("No firmware files were detected. You will now be asked to download the latest firmware files.")
            mnuFirmwareCheck.PerformClick()
        End If

        'Open the CFLink listening port in the firewall, if one exists and it is not already opened
        Firewall.OpenCFLinkPort()

        ' The handler is attached before CheckForFirmware so a NewFirmwareAvailable raised during
        ' the check is not missed.
        AddHandler FormFirmwareDownloader.NewFirmwareAvailable, AddressOf NewFirmwareAvailable
        FormFirmwareDownloader.CheckForFirmware()

    End Sub

    Private Sub frmConfig_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Application.Exit below raises FormClosing again (Mono has no guard against that), and a
        ' close already under way has nothing more to do.
        If isClosing Then Exit Sub
        isClosing = True

        If m_DSRules.HasChanges Then
            If MessageBox.Show("Modification to Rules has not been saved to device. " & vbNewLine & "Do you want to exit? ", "Warning", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                If Online Then
                    GoOffline()
                End If
            Else
                ' Clearing the flag on cancel lets a later close attempt run the checks again.
                isClosing = False
                e.Cancel = True
            End If
        ElseIf m_DSSchedules.HasChanges Then
            If MessageBox.Show("Modification to Schedule has not been saved to device. " & vbNewLine & "Do you want to exit? ", "Warning", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                If Online Then
                    GoOffline()
                End If
            Else
                isClosing = False
                e.Cancel = True
            End If
        End If

        'Save the app state, so that on re-launch of the app, we enter the previous state correctly
        My.Settings.StartupFormState = Me.WindowState
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.StartupFormLocation = Me.Location
            My.Settings.StartupFormSize = Me.Size
        Else
            My.Settings.StartupFormLocation = Me.RestoreBounds.Location
            My.Settings.StartupFormSize = Me.RestoreBounds.Size
        End If

        If Not e.Cancel Then Application.Exit()
    End Sub

#End Region

#Region "Online state handling and device search"

    ''' <summary>
    ''' The button's checked state stands for online. Going offline closes the UDP, TCP and serial
    ''' links only after GoOffline succeeds.
    ''' </summary>
    Private Sub btnOnlineState_Click(sender As Object, e As EventArgs) Handles btnOnlineState.Click
        'Attempt to go online or offline, depending on the current status
        If btnOnlineState.Checked Then
            If GoOffline() Then
                OnlineStatusChanged(False)
                CFLinkUDP.Close()
                CFLinkTCP.Close()
                If CFLinkSerial IsNot Nothing Then
                    CFLinkSerial.Shutdown()
                End If
            End If
        Else
            If GoOnline() Then
                ' In serial mode a background thread watches the COM port and the online status is
                ' not reported from here. In Ethernet mode it is reported at once.
                If My.Settings.ConnectionMode = "Serial" Then
                    m_ComWatcher = New System.Threading.Thread(AddressOf WatchComPort)
                    m_ComWatcher.IsBackground = True
                    m_ComWatcher.Start()
                Else
                    OnlineStatusChanged(True)
                End If

            End If
        End If
    End Sub

    Private Sub btnScan_Click(sender As Object, e As EventArgs) Handles btnScan.Click
        treeDevices.Nodes.Clear()
        treeDevices.Sort()
        lblDeviceModel.Text = ""
        lblDeviceDesc.Text = ""
        lblMessage.Visible = False
        tabLANBridge.Visible = False
        tabMOD.Visible = False
        tabRelay.Visible = False
        tabIO.Visible = False
        tabCOM.Visible = False
        tabIR.Visible = False

        ' CurrentNetwork can be Nothing before any scan or test send has created it.
        If CurrentNetwork IsNot Nothing Then
            CurrentNetwork.DeviceList.Clear()
        End If
        HideAllTabs()

        'After we have cleared all of the lists, start the real work through a separate thread
        'This will allow the GUI to still be responsive
        If My.Settings.ConnectionMode = "Ethernet" Then
            'Scan for devices on the network
            m_Scanning = True
            mnuNetwork.Enabled = False
            btnScan.Enabled = False
            treeDevices.Enabled = False
            AddHandler Me.FinishScanning, AddressOf Me.FinishScanningHandler
            m_Scanner = New System.Threading.Thread(AddressOf ScanNetworks)
            ' Scan threads are foreground threads, so the process does not end until a running
            ' scan finishes.
            m_Scanner.IsBackground = False
            m_Scanner.Start()
        Else
            'Scan for the device on the selected serial port
            m_Scanning = True
            mnuNetwork.Enabled = False
            btnScan.Enabled = False
            treeDevices.Enabled = False
            AddHandler Me.FinishScanning, AddressOf Me.FinishScanningHandler
            m_Scanner = New System.Threading.Thread(AddressOf ScanSerial)
            m_Scanner.IsBackground = False
            m_Scanner.Start()
        End If

        Exit Sub

    End Sub

#End Region

#Region "Generic CFLink message send functions"

    Private Sub txtCommand_GotFocus(sender As Object, e As System.EventArgs) Handles txtCommand.GotFocus
        ' While the command or data box has focus, Enter presses Send; leaving the box clears this
        ' so Enter works normally elsewhere.
        Me.AcceptButton = btnSend
    End Sub

    Private Sub txtCommand_Leave(sender As Object, e As System.EventArgs) Handles txtCommand.Leave
        Me.AcceptButton = Nothing
    End Sub

    Private Sub txtData_GotFocus(sender As Object, e As System.EventArgs) Handles txtData.GotFocus
        Me.AcceptButton = btnSend
    End Sub

    Private Sub txtData_Leave(sender As Object, e As System.EventArgs) Handles txtData.Leave
        Me.AcceptButton = Nothing
    End Sub

    ''' <summary>
    ''' Does nothing while offline. The builder tab sends ID, command and data through
    ''' BuildCFLinkCommand, and the raw tab sends the typed packet text unchanged.
    ''' </summary>
    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click, btnTestCFLink.Click

        If Online Then
            ' Without a scanned network, a fallback network is built from the test fields, with
            ' the ID read as hex.
            If CurrentNetwork Is Nothing Then
                CurrentNetwork = New CFLinkNetwork
                CurrentNetwork.CFLinkID = CommonCode.HexString2Integer(txtTestCFLinkID.Text)
                CurrentNetwork.IPAddress = txtTestIPAddress.Text
                CurrentNetwork.Name = txtTestIPAddress.Text
            End If
            If tabTest.SelectedTab Is tabTestBuilder Then
                If txtTestIPAddress.Text = System.Net.IPAddress.Broadcast.ToString Then
                    SendToCFLink(BuildCFLinkCommand(CommonCode.HexString2Integer(txtTestCFLinkID.Text.Trim), txtCommand.Text.Trim, txtData.Text.Trim), True)
                Else
                    SendToCFLink(BuildCFLinkCommand(CommonCode.HexString2Integer(txtTestCFLinkID.Text.Trim), txtCommand.Text.Trim, txtData.Text.Trim), False)
                End If
                My.Settings.TestSendIPAddress = txtTestIPAddress.Text
                My.Settings.TestSendID = txtTestCFLinkID.Text
                My.Settings.TestSendCommand = txtCommand.Text
                My.Settings.TestSendData = txtData.Text
            Else
                ' Requires the framing, a two-digit uppercase hex ID, and a seven-character
                ' command starting with Q, T, R or C followed by six uppercase letters or digits,
                ' e.g. "QABCDEF".
                Dim regexExpr As String = "\\xF2\\x[0-9A-F]{2}\\xF3[QTRC][A-Z0-9]{6}\\xF4.*\\xF5\\xF5"
                Dim packetRegex As New Regex(regexExpr)
                If Not packetRegex.IsMatch(txtTestCFLink.Text) Then
                    MsgBox("The CFLink command is not a valid CFLink packet. See the CFLink protocol documentation in the QuameDex wiki for more details.")
                    Exit Sub
                End If
                If txtTestCommandIP.Text = System.Net.IPAddress.Broadcast.ToString Then
                    SendToCFLinkRAW(txtTestCFLink.Text, True)
                Else
                    SendToCFLinkRAW(txtTestCFLink.Text, False)
                End If
                ' The raw-tab fields are saved only after the packet passes the check and has been
                ' sent.
                My.Settings.TestCFLinkIPAddress = txtTestCommandIP.Text
                My.Settings.TestCFLinkCommand = txtTestCFLink.Text
            End If
        End If

    End Sub

#End Region

End Class
