' Flashes a firmware file onto one CFLink device over whichever transport the settings select. A
' background thread runs UploadFirmware, which sends each command through the SendToCFLink event
' and blocks on AckWait until IncomingCFLinkData sees a matching reply and sets it. Progress text,
' the progress bar and the end-of-upload reset are marshalled back to the UI thread through
' Invoke. GoOnline must attach the receiver (done on Load) before any wait can be released. The
' button handlers and the receive handler share m_Uploading and m_UploadDone.
Imports System.IO

Public Class frmFirmwareUpdFixed
    ''' <summary>
    ''' The caller fills these before the form is shown; Load displays them, and m_CFLinkID
    ''' addresses every command sent.
    ''' </summary>
    Public m_CurrentNetwork As CFLinkNetwork = New CFLinkNetwork()
    Public m_Model As String
    Public m_CFLinkID As Integer

    ''' <summary>
    ''' Raised from the upload thread, so its handlers run on that thread; every send here passes
    ''' IsBroadcast as False.
    ''' </summary>
    Public Event SendToCFLink(ByVal msg As String, ByVal IsBroadcast As Boolean)
    Private m_UploadThread As Threading.Thread
    ''' <summary>
    ''' Auto-reset, so each Set releases one WaitOne and then turns unsignalled again, pairing each
    ''' sent command with one accepted reply.
    ''' </summary>
    Private AckWait As New System.Threading.AutoResetEvent(False)
    ''' <summary>
    ''' True while an upload runs, which lets WHO replies count as acknowledgements; m_UploadDone
    ''' later picks the DialogResult.
    ''' </summary>
    Private m_Uploading As Boolean = False
    Private m_UploadDone As Boolean = False

    ''' <summary>
    ''' The branch chosen here must match GoOffline, so that the same transport's handler is later
    ''' detached.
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
    ''' UDP and TCP are also closed here; the serial link only loses its handler.
    ''' </summary>
    Public Function GoOffline() As Boolean
        If My.Settings.ConnectionMode = "Serial" Then
            RemoveHandler CFLinkSerial.DataReceived, AddressOf IncomingCFLinkData
        Else
            If My.Settings.EthernetMode = "UDP" Then
                RemoveHandler CFLinkUDP.DataReceived, AddressOf IncomingCFLinkData
                CFLinkUDP.Close()
            Else
                RemoveHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
                CFLinkTCP.Close()
            End If

        End If
        Return True

    End Function


    Delegate Sub UpdateProgressDelegate(ByVal msg As String)
    ''' <summary>
    ''' Invoke is synchronous, so the upload thread waits until the line is in the list.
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
    ''' max = 0 keeps the current Maximum; for example, UpdateProgressBar(5) only moves Value. Value
    ''' must stay within the bar's range.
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
    ''' Runs on the worker thread in three handshaked stages. Every failure leaves the Try, so
    ''' FinishUpload is raised on success, failure or error alike.
    ''' </summary>
    Public Sub UploadFirmware()
        Dim tr As StreamReader = Nothing
        Try
            AckWait.Reset()

            CFLinkUDP.IPAddress = ""

            UpdateProgress("Step 1 of 3 : Prepare device for firmware upload...")
            RaiseEvent SendToCFLink(BuildCFLinkCommand(m_CFLinkID, "TCFXLDR", "GOBOOT"), False)
            ' Any reply that IncomingCFLinkData accepts releases this 30-second wait, not only
            ' BOOT_READY.
            If Not AckWait.WaitOne(30000) Then
                UpdateProgress("Upload firmware failed. Device not ready.")
                Exit Try
            End If

            RaiseEvent SendToCFLink(BuildCFLinkCommand(m_CFLinkID, "TCFXLDR", "PREP"), False)
            UpdateProgress("Step 2 of 3 : Erasing existing firmware...")
            ' Erasing gets a longer 60-second allowance.
            If Not AckWait.WaitOne(60000) Then
                UpdateProgress("Erase firmware failed.")
                Exit Try
            End If

            UpdateProgress("Step 3 of 3 : Uploading new firmware...")
            tr = New StreamReader(txtFirmware.Text)
            ' The file is read whole only to count its lines for the bar's Maximum; the
            ' StreamReader supplies the lines that are actually sent.
            Dim line() As String = IO.File.ReadAllLines(txtFirmware.Text)
            UpdateProgressBar(0, line.Length)
            Dim count As Integer = 0
            Dim retry As Integer = 0
' After an ack, GoTo leaves the endless resend loop and reads the next line. After a timeout, the
' same line is resent. retry resets on each ack, so the limit is per line: the first send plus
' five resends, and the sixth consecutive 3-second timeout aborts.
NextLine:
            While tr.Peek <> -1
                Dim Data As String = tr.ReadLine
                While (True)
                    RaiseEvent SendToCFLink(BuildCFLinkCommand(m_CFLinkID, "TCFXLDR", Data), False)
                    If Not AckWait.WaitOne(3000) Then
                        If retry < 5 Then
                            retry += 1
                        Else
                            UpdateProgress("Upload firmware failed.")
                            Exit Try
                        End If
                    Else
                        retry = 0
                        count += 1
                        UpdateProgressBar(count, 0)
                        GoTo NextLine
                    End If
                End While
            End While
            UpdateProgress("Rebooting device...")
            If m_Model.Contains("LANBridge") Then
                UpdateProgress("Waiting for device to obtain IP Address...")
            End If
            ' After the last record, the device must reply again within 30 seconds, for example
            ' with DONE or a WHO while m_Uploading is set.
            If Not AckWait.WaitOne(30000) Then
                UpdateProgress("Reboot failed.")
                Exit Try
            End If
            UpdateProgress("Firmware Update Complete.")

            m_UploadDone = True

        Catch ex As Exception
            ' Cancel aborts this thread and logs its own message, so an abort is not reported as a
            ' failure.
            If Not TypeOf ex Is Threading.ThreadAbortException Then
                UpdateProgress("Upload firmware failed. " & ex.Message)
            End If
        Finally
            If tr IsNot Nothing Then
                tr.Close()
            End If
        End Try

        RaiseEvent FinishUpload()
    End Sub

    Public Event FinishUpload()

    Delegate Sub FinishUploadDelegate()
    ''' <summary>
    ''' Marshals to the UI thread, aborts the upload thread, and restores the idle state of the
    ''' buttons and progress bar.
    ''' </summary>
    Public Sub FinishUploadHandler()
        If Me.InvokeRequired Then
            Dim d As New FinishUploadDelegate(AddressOf FinishUploadHandler)
            Me.Invoke(d)
        Else
            m_UploadThread.Abort()
            m_Uploading = False
            btnUpload.Enabled = True
            btnCancel.Text = "Close"
            pgbStatus.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Command is split as one leading character, three characters, then the rest; for example,
    ''' "RCFXLDR" gives Instr "LDR". Only the reply kinds below release AckWait.
    ''' </summary>
    Public Sub IncomingCFLinkData(ByVal Address As String, ByVal CFLinkID As Integer, ByVal Command As String, ByVal Data As String)
        If Command.Length < 4 Then Return
        ' The form's own commands start with "T", and any message with that prefix, or with "C" or
        ' "Q", is ignored here.
        If Command.StartsWith("T") Or Command.StartsWith("C") Or Command.StartsWith("Q") Then Return

        Dim Cmd As String
        Dim Instr As String
        Cmd = Command.Substring(1, 3)
        Instr = Command.Substring(4)

        Select Case Instr
            Case "IRW"
                If Data = "ACK" Then
                    AckWait.Set()
                End If
            Case "LDR", "LDS"
                If Data = "BOOT_READY" Or Data = "PREP_READY" Or Data = "RECORD_READY" Or Data = "RECORD_REAEY" Or Data = "DONE" Then
                    AckWait.Set()
                End If
            ' WHO counts only during an upload, such as when the device reports in after
            ' rebooting.
            Case "WHO"
                If m_Uploading Then
                    AckWait.Set()
                    Exit Select
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Attaches the receiver before any upload can start, then shows the target network, model and
    ''' ID.
    ''' </summary>
    Private Sub frmFirmwareUpdFixed_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GoOnline()
        lblNetwork.Text = m_CurrentNetwork.Name
        lblModel.Text = m_Model
        lblCFLinkID.Text = Integer2HexString(m_CFLinkID)
    End Sub



    Private Sub frmFirmwareUpdFixed_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        lblVersion.Text = ""
        With dlgOpenFile
            .Title = "Select Firmware File"
            ' The filter limits the choice to .cfx files whose names begin with the model text.
            .Filter = "CF Firmware Files|" & lblModel.Text & "*.cfx"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                My.Settings.FirmwareFolder = .FileName
                txtFirmware.Text = My.Settings.FirmwareFolder
                ' The four-character extension is stripped and the name is split on "_". Exactly
                ' three parts are required, and the third is the version: "Model_X_1.2.cfx" gives
                ' "1.2".
                Dim FileName As String = My.Computer.FileSystem.GetName(My.Settings.FirmwareFolder)
                FileName = FileName.Substring(0, FileName.Length - 4)
                Dim Ver() As String = FileName.Split("_"c)
                If Ver.Length = 3 Then
                    lblVersion.Text = "Firmware Version : " & Ver(2)
                Else
                    MessageBox.Show("Invalid firmware file !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End With
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        If txtFirmware.Text = "" Then
            MessageBox.Show("'Firmware File' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFirmware.Focus()
            Exit Sub
        End If

        If Not My.Computer.FileSystem.FileExists(txtFirmware.Text) Then
            MessageBox.Show("'Firmware File' does not exist !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFirmware.Focus()
            Exit Sub
        End If

        ' Both sides are upper-cased before the ordinal prefix test, which makes the model check
        ' case-insensitive.
        If Not My.Computer.FileSystem.GetName(txtFirmware.Text).ToUpper.StartsWith(lblModel.Text.ToUpper, StringComparison.Ordinal) Then
            MessageBox.Show("'You have selected the wrong type of firmware for the target device !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFirmware.Focus()
            Exit Sub
        End If

        m_Uploading = True
        m_UploadDone = False

        ' Removing before adding keeps a single FinishUploadHandler subscription across repeated
        ' uploads.
        RemoveHandler FinishUpload, AddressOf FinishUploadHandler
        AddHandler FinishUpload, AddressOf FinishUploadHandler
        btnUpload.Enabled = False
        btnCancel.Text = "Cancel"
        pgbStatus.Value = 0
        pgbStatus.Visible = True
        m_UploadThread = New Threading.Thread(AddressOf UploadFirmware)
        ' As a background thread, it does not keep the process alive after the form and
        ' application exit.
        m_UploadThread.IsBackground = True
        m_UploadThread.Start()
    End Sub

    Private Sub txtFirmware_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirmware.TextChanged
        ' Any non-empty text enables Upload; the file checks happen only on click.
        If txtFirmware.Text <> "" Then
            btnUpload.Enabled = True
        Else
            btnUpload.Enabled = False
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        taskList.Items.Clear()
    End Sub

    ''' <summary>
    ''' Cancels while uploading, otherwise closes the form. The empty Catch covers the case where no
    ''' upload thread was ever created.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            If m_UploadThread.IsAlive Then
                m_UploadThread.Abort()
            End If
        Catch ex As Exception
        End Try

        ' m_Uploading is still True after the abort, so FinishUpload is raised here to reset the
        ' UI.
        If m_Uploading Then
            UpdateProgress("Uploading interrupted by user.")
            RaiseEvent FinishUpload()
        Else
            ' OK is returned only after an upload reached "Firmware Update Complete".
            If m_UploadDone Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
            Me.Close()
        End If
    End Sub

End Class
