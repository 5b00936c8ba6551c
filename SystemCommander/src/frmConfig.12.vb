' Validates the LANBridge slot, subscription and startup grids and sends them to the module as
' CFLink commands, and fills the device settings panel for CFMini and MOD4 modules. Each save
' handler runs two passes over its grid. The first pass stops at the first bad row, shows an error
' and selects the offending cell. The second pass builds one colon-separated payload per row and
' sends it with SendToCFLink(BuildCFLinkCommand(...)), so nothing is sent while any row is
' invalid. The display routines read m_CFMini or m_MOD4 and marshal themselves onto the UI thread,
' while reset and refresh pick their target from the model of the selected tree node.
Imports System.Reflection
Imports System.Threading
Imports System.Net.Sockets
Imports System.Net.Mail
Imports CrashReporterDotNET
Imports Microsoft.VisualBasic.FileIO
Imports IxdeNex
Imports HttpProcessor
Imports RestSharp
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ' LANBridge COM Object tab =======================================================  End
    Private Sub btnSaveSlots_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveSlots.Click
        Dim I As DataGridViewRow
        Dim CL As DataGridViewRow
        Dim strSend As String

        ' Error checking
        For Each CL In Me.dgvSlots.Rows
            ' The checks depend on the mode. S and C need a valid IP, port and timeout, and S also
            ' needs a max connection count. U and B need only an IP and port. OFF and any other
            ' mode are not checked.
            Select Case (CL.Cells.Item("colMode").Value)
                Case "S", "C"
                    If Not IsValidIP(CL.Cells.Item("colIP").Value) Then
                        MessageBox.Show("Slot " & CL.Cells.Item("colSlot").FormattedValue & ": Invalid 'IP Address'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CL.Cells.Item("colIP").Selected = True
                        Exit Sub
                    End If
                    If Not IsValidIPPort(CL.Cells.Item("colPort").Value) Then
                        MessageBox.Show("Slot " & CL.Cells.Item("colSlot").FormattedValue & ": Invalid 'Port'! Allowed range is 1 - 65535.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CL.Cells.Item("colPort").Selected = True
                        Exit Sub
                    End If
                    If Not IsValidTimeout(CL.Cells.Item("colTimeout").Value) Then
                        MessageBox.Show("Slot " & CL.Cells.Item("colSlot").FormattedValue & ": Invalid 'Timeout'! Timeout is entered in seconds.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' The rejected timeout is overwritten with 0 in the grid before the cell
                        ' is selected, so the user sees a cleared value rather than the bad entry.
                        CL.Cells.Item("colTimeout").Value = 0
                        CL.Cells.Item("colTimeout").Selected = True
                        Exit Sub
                    End If
                    If CL.Cells.Item("colMode").Value = "S" Then
                        If Not IsValidMaxConn(CL.Cells.Item("colMaxConn").Value) Then
                            MessageBox.Show("Slot " & CL.Cells.Item("colSlot").FormattedValue & ": Invalid 'Max. Conn.'! Allowed range is 1 - 25.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' As with the timeout, an out-of-range max connection count is
                            ' replaced by 0 before the cell is selected.
                            CL.Cells.Item("colMaxConn").Value = 0
                            CL.Cells.Item("colMaxConn").Selected = True
                            Exit Sub
                        End If
                    End If
                Case "U", "B"
                    If Not IsValidIP(CL.Cells.Item("colIP").Value) Then
                        MessageBox.Show("Slot " & CL.Cells.Item("colSlot").FormattedValue & ": Invalid 'IP Address'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CL.Cells.Item("colIP").Selected = True
                        Exit Sub
                    End If
                    If Not IsValidIPPort(CL.Cells.Item("colPort").Value) Then
                        MessageBox.Show("Slot " & CL.Cells.Item("colSlot").FormattedValue & ": Invalid 'Port'! Allowed range is 1 - 65535.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CL.Cells.Item("colPort").Selected = True
                        Exit Sub
                    End If
            End Select
        Next CL

        ' Send to Module ============================
        For Each I In Me.dgvSlots.Rows
            ' Rows whose mode matches none of these cases send no command at all.
            Select Case (I.Cells.Item("colMode").Value)
                Case "S"
                    strSend = I.Cells.Item("colSlot").Value & ":" & I.Cells.Item("colMode").Value & ":" & I.Cells.Item("colIP").Value & ":" & I.Cells.Item("colPort").Value & ":" & _
                        I.Cells.Item("colTimeout").Value & ":" & I.Cells.Item("colMaxConn").Value & ":" & Convert.ToByte(I.Cells.Item("colEcho").Value)
                    SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANSLT", strSend), False)
                Case "C"
                    ' Client mode uses the same CLANSLT command but stops after the timeout, with
                    ' no max connection or echo fields.
                    strSend = I.Cells.Item("colSlot").Value & ":" & I.Cells.Item("colMode").Value & ":" & I.Cells.Item("colIP").Value & ":" & I.Cells.Item("colPort").Value & ":" & I.Cells.Item("colTimeout").Value
                    SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANSLT", strSend), False)
                Case "U", "B"
                    ' U and B use CLANSLU, and their payload carries only slot, mode, IP and port.
                    strSend = I.Cells.Item("colSlot").Value & ":" & I.Cells.Item("colMode").Value & ":" & I.Cells.Item("colIP").Value & ":" & I.Cells.Item("colPort").Value
                    SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANSLU", strSend), False)
                Case "OFF"
                    ' For OFF only the slot number is sent, with CLANSLO.
                    strSend = I.Cells.Item("colSlot").Value
                    SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANSLO", strSend), False)
            End Select
        Next I
        MessageBox.Show("Settings saved. The changes will only take effect after LANBridge reset.", "Save Settings", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnSaveSubs_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveSubs.Click
        Dim I As DataGridViewRow
        Dim strSrcSlot As String
        Dim strSend As String

        ' Error checking
        For Each I In Me.dgvSubs.Rows
            ' Source and destination are compared by their displayed text, so a row routing a slot
            ' to itself is rejected.
            If I.Cells.Item("colSlotA").FormattedValue = I.Cells.Item("colSlotB").FormattedValue Then
                MessageBox.Show("Slot " & I.Cells.Item("colSlotA").FormattedValue & ": Source and Destination Slot cannot be the same.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                I.Cells.Item("colSlotB").Selected = True
                Exit Sub
            End If
            ' A COM source may only target CFLink or OFF, and any other destination stops the
            ' save.
            If I.Cells.Item("colSlotA").FormattedValue = "COM" Then
                If I.Cells.Item("colSlotB").FormattedValue <> "CFLink" And I.Cells.Item("colSlotB").FormattedValue <> "OFF" Then
                    MessageBox.Show("Slot " & I.Cells.Item("colSlotA").FormattedValue & ": COM slot can only target CFLink slot.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    I.Cells.Item("colSlotB").Selected = True
                    Exit Sub
                End If
            End If
            ' UDB sources have the same restriction as COM: CFLink or OFF only.
            If I.Cells.Item("colSlotA").FormattedValue = "UDB" Then
                If I.Cells.Item("colSlotB").FormattedValue <> "CFLink" And I.Cells.Item("colSlotB").FormattedValue <> "OFF" Then
                    MessageBox.Show("Slot " & I.Cells.Item("colSlotA").FormattedValue & ": UDB slot can only target CFLink slot.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    I.Cells.Item("colSlotB").Selected = True
                    Exit Sub
                End If
            End If
            ' The CFLink ID is validated only when it is filled in. An empty ID passes and is sent
            ' as it is.
            If I.Cells.Item("colCFLinkID").FormattedValue <> "" Then
                If Not ValidHexChars(I.Cells.Item("colCFLinkID").Value) Then
                    MessageBox.Show("Slot " & I.Cells.Item("colSlotA").FormattedValue & ": 'CFLink ID' must be in Hex value !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    I.Cells.Item("colCFLinkID").Selected = True
                    Exit Sub
                End If

                ' And binds tighter than Or, so this reads as value < 2 Or (value > 239 And value
                ' <> 255). The accepted IDs are therefore 02–EF plus FF. For example, "FF" (255)
                ' passes, while "F0" (240) and "01" fail.
                If HexString2Integer(I.Cells.Item("colCFLinkID").FormattedValue) < 2 Or HexString2Integer(I.Cells.Item("colCFLinkID").FormattedValue) > 239 And _
                     HexString2Integer(I.Cells.Item("colCFLinkID").FormattedValue) <> 255 Then
                    MessageBox.Show("Slot " & I.Cells.Item("colSlotA").FormattedValue & ": 'CFLink ID' must be within the range 02 to EF or FF.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    I.Cells.Item("colCFLinkID").Selected = True
                    Exit Sub
                End If
            End If
        Next I

        ' Send to Module
        For Each I In Me.dgvSubs.Rows
            ' A COM source is always sent as slot "2". Every other source sends the cell's
            ' underlying Value rather than its displayed text.
            If I.Cells.Item("colSlotA").FormattedValue = "COM" Then
                strSrcSlot = "2"
            Else
                strSrcSlot = I.Cells.Item("colSlotA").Value
            End If
            ' The default payload is source:destination. It is replaced below only when the
            ' destination is CFLink.
            strSend = strSrcSlot & ":" & I.Cells.Item("colSlotB").Value
            If I.Cells.Item("colSlotB").FormattedValue = "CFLink" Then
                ' A CFLink destination adds the ID, the module number (blank becomes "0"), and the
                ' transmit and receive command text, giving source:destination:id:module:tx:rx.
                strSend = strSrcSlot & ":" & I.Cells.Item("colSlotB").Value & ":" & I.Cells.Item("colCFLinkID").Value & ":" & IIf(I.Cells.Item("colModule").Value = "", "0", I.Cells.Item("colModule").Value) & ":" & I.Cells.Item("colCommandTX").Value & ":" & I.Cells.Item("colCommandRX").Value
            End If
            SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANSUB", strSend), False)
        Next
        MessageBox.Show("Settings saved. The changes will only take effect after LANBridge reset.", "Save Settings", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnSaveStartup_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveStartup.Click
        Dim I As DataGridViewRow
        Dim strTemp As String
        Dim CL As DataGridViewRow

        ' Error checking
        For Each CL In Me.dgvStartup.Rows
            ' The columns are addressed by index: 0 is the slot, 1 is the delay and 2 is the
            ' command data. Rows with no command data skip validation entirely.
            If CL.Cells(2).Value <> "" Then
                If Not IsNumeric(CL.Cells(1).FormattedValue) Then
                    MessageBox.Show("Slot " & CL.Cells(0).FormattedValue & ": Delay must be numeric. Use zero for no delay.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CL.Cells(1).Selected = True
                    Exit Sub
                End If
                ' The command data is limited to 100 characters. This is checked only for rows
                ' that have data.
                If CL.Cells(2).Value.ToString.Length > 100 Then
                    MessageBox.Show("Slot " & CL.Cells(0).FormattedValue & ": Startup command data must be 100 characters or less.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CL.Cells(2).Selected = True
                    Exit Sub
                End If
            End If
        Next CL

        ' Send to Module
        For Each I In Me.dgvStartup.Rows
            ' Only rows with command data send CLANSLS. Null or empty command cells fall through
            ' to the else branch.
            If Not I.Cells(2).Value Is Nothing AndAlso I.Cells(2).Value.ToString <> "" Then
                ' The delay is multiplied by 10 and rounded before sending, so a delay of 1.5 is
                ' sent as 15. The payload is slot:scaleddelay:data.
                strTemp = I.Cells(0).Value & ":" & Math.Round(I.Cells(1).Value * 10) & ":" & I.Cells(2).Value
                SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANSLS", strTemp), False)
            Else
                ' Rows without command data send only the slot number with CLANSLD.
                strTemp = I.Cells(0).Value
                SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANSLD", strTemp), False)
            End If
        Next
        MessageBox.Show("Settings saved. The changes will only take effect after LANBridge reset.", "Save Settings", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ' -------------------------------------------------------------

    Private Sub msDisplayCFMiniInfo()
        ' When called off the UI thread, the method re-invokes itself synchronously on the UI
        ' thread through the delegate, then returns. Only the UI-thread branch touches controls.
        If Me.InvokeRequired Then
            Dim d As New DisplayCFMiniInfoDelegate(AddressOf msDisplayCFMiniInfo)
            Me.Invoke(d)
        Else
            lblDeviceModel.Text = m_CFMini.Model & " :"
            lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_CFMini.Model).Desc
            ' The CFMini fills the same MOD4 controls, so both models share one settings panel.
            txtMOD4CFLinkID.Value = m_CFMini.CFLinkID
            txtMOD4SerialNo.Text = m_CFMini.SerialNo
            txtMOD4Ver.Text = m_CFMini.AppVersion
            cboComMOD4.Text = m_CFMini.COMMode
            cboBaudRateMOD4.Text = m_CFMini.COMBaud
            txtDataBitsMOD4.Text = m_CFMini.COMDataBits
            cboParityMOD4.Text = m_CFMini.COMParity
            cboStopBitsMOD4.Text = m_CFMini.COMStopBits
            cboFlowControlMOD4.Text = m_CFMini.COMFlowControl
        End If
    End Sub

    Private Sub msDisplayCFMiniIO8Info()
        If Me.InvokeRequired Then
            Dim d As New DisplayCFMiniIO8InfoDelegate(AddressOf msDisplayCFMiniIO8Info)
            Me.Invoke(d)
        Else
            lblDeviceModel.Text = m_CFMini.Model & " :"
            lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_CFMini.Model).Desc
            chkIOEnabled.Checked = m_CFMini.Enabled
            chkIOReportOnChange.Checked = m_CFMini.ReportOnChange
            ' ReportInterval is stored in tenths and divided by 10 for display, so 25 shows as
            ' 2.5.
            txtIOReportInterval.Text = m_CFMini.ReportInterval / 10
        End If
    End Sub

    ' LANBridge COM Object tab =======================================================  End

    Private Sub msDisplayMOD4Info()
        ' Uses the same UI-thread marshalling as the CFMini display, then fills the shared panel
        ' from m_MOD4.
        If Me.InvokeRequired Then
            Dim d As New DisplayModuleBaseInfoDelegate(AddressOf msDisplayMOD4Info)
            Me.Invoke(d)
        Else
            lblDeviceModel.Text = m_MOD4.Model & " :"
            lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_MOD4.Model).Desc
            txtMOD4CFLinkID.Value = m_MOD4.CFLinkID
            txtMOD4SerialNo.Text = m_MOD4.SerialNo
            txtMOD4Ver.Text = m_MOD4.AppVersion
            cboComMOD4.Text = m_MOD4.COMMode
            cboBaudRateMOD4.Text = m_MOD4.COMBaud
            txtDataBitsMOD4.Text = m_MOD4.COMDataBits
            cboParityMOD4.Text = m_MOD4.COMParity
            cboStopBitsMOD4.Text = m_MOD4.COMStopBits
            cboFlowControlMOD4.Text = m_MOD4.COMFlowControl
        End If
    End Sub

    Private Sub cboComMOD4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboComMOD4.SelectedIndexChanged
        ' Choosing OFF for the COM mode disables the serial settings panel. Any other mode enables
        ' it again.
        If cboComMOD4.Text = "OFF" Then
            pnlMODCOM.Enabled = False
        Else
            pnlMODCOM.Enabled = True
        End If
    End Sub

    Private Sub btnResetMOD4_Click(sender As System.Object, e As System.EventArgs) Handles btnResetMOD4.Click
        ' The Tag of the selected tree node decides both the command family (TMIN versus TMOD) and
        ' which object's CFLinkID is addressed. The comparison is against the literal "CFMini".
        If m_SelectedNode.Tag.Model = "CFMini" Then
            ' The reset commands carry no data.
            SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "TMINRST", ""), False)
        Else
            SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "TMODRST", ""), False)
        End If
    End Sub

    Private Sub btnRefreshMOD4_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshMOD4.Click
        ' The refresh follows the same model check as reset and sends the matching settings query
        ' with no data.
        If m_SelectedNode.Tag.Model = "CFMini" Then
            SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "QMINSPC", ""), False) ' Get Device Settings data
        Else
            SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "QMODSPC", ""), False) ' Get Device Settings data
        End If
    End Sub


End Class
