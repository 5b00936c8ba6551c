' These handlers configure the device or module selected in the tree by building CFLink commands
' and passing them to SendToCFLink. The selected node's Tag picks the target: a "CFMini" is
' addressed by its own CFLink ID, while other models go to their owner device's ID with an
' "M<ModuleNumber>|" prefix in front of the payload. Relay refresh first resets the grid and
' status controls through msInitModuleRelay, then sends queries. The replies, held in m_RelayPOS
' and m_RelayStates, are shown by the two display methods, which marshal onto the UI thread. The
' IO grid handlers switch the grid's enabled look and change the number format of the
' minimum-change cell to suit each IO mode.
Imports NotificationWindow
Imports System.Threading

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes the CFLink ID only when the entered value passes the hex check and the 2..239 range
    ''' check, and only when it differs from the stored ID.
    ''' </summary>
    Private Sub btnSetMOD4ID_Click(sender As System.Object, e As System.EventArgs) Handles btnSetMOD4ID.Click
        Dim l_strInputValue As String

        l_strInputValue = txtMOD4CFLinkID.Value
        ' When the hex check fails, the error is shown and focus returns to the box, so no command
        ' is sent.
        If Not ValidHexChars(l_strInputValue) Then
            txtMOD4CFLinkID.Value = l_strInputValue
            MessageBox.Show("'CFLink ID' must be in Hex value !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtMOD4CFLinkID.Focus()
            Exit Sub
        Else
            txtMOD4CFLinkID.Value = l_strInputValue
        End If

        ' &HEF is 239, so an entry of 1 or F0 (240) is rejected here. "Or" evaluates both
        ' comparisons.
        If txtMOD4CFLinkID.Value < 2 Or txtMOD4CFLinkID.Value > &HEF Then
            MessageBox.Show("'CFLink ID' must be within the range 2 (02) to 239 (EF)!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtMOD4CFLinkID.Focus()
            Exit Sub
        End If

        If m_SelectedNode.Tag.Model = "CFMini" Then
            If m_CFMini.CFLinkID <> txtMOD4CFLinkID.Value Then
                ' The command is addressed to the ID currently stored for the device. Its payload
                ' is the new ID as hex text, a colon, then the serial number from txtMOD4SerialNo.
                SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "CMINDID", Integer2HexString(CInt(txtMOD4CFLinkID.Value)) & ":" & txtMOD4SerialNo.Text), False)
                ' Blocks the UI thread for half a second between the send and the local update.
                Thread.Sleep(500)
                ' The stored ID is changed only after the send, so later commands are addressed to
                ' the new ID. The node label is rebuilt as "[hexID] model".
                m_CFMini.CFLinkID = CInt(txtMOD4CFLinkID.Value)
                m_SelectedNode.Text = "[" & Integer2HexString(CInt(txtMOD4CFLinkID.Value)) & "] " & m_CFMini.Model
            End If
        Else
            If m_MOD4.CFLinkID <> txtMOD4CFLinkID.Value Then
                SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "CMODDID", Integer2HexString(CInt(txtMOD4CFLinkID.Value)) & ":" & txtMOD4SerialNo.Text), False)
                Thread.Sleep(500)
                m_MOD4.CFLinkID = CInt(txtMOD4CFLinkID.Value)
                m_SelectedNode.Text = "[" & Integer2HexString(CInt(txtMOD4CFLinkID.Value)) & "] " & m_MOD4.Model
            End If
        End If
    End Sub

    Private Sub btnSaveMOD4_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveMOD4.Click
        Dim l_strComSpec As String

        ' Six combo and text values are joined with colons in the order
        ' port:baud:databits:parity:stopbits:flow. The text is sent as shown, with no validation.
        l_strComSpec = cboComMOD4.Text & ":" & cboBaudRateMOD4.Text & ":" & txtDataBitsMOD4.Text & ":" & cboParityMOD4.Text & ":" & cboStopBitsMOD4.Text & ":" & cboFlowControlMOD4.Text

        If m_SelectedNode.Tag.Model = "CFMini" Then
            SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "CMINSPC", l_strComSpec), False)
        Else
            SendToCFLink(BuildCFLinkCommand(m_MOD4.CFLinkID, "CMODSPC", l_strComSpec), False)
        End If
    End Sub

    ''' <summary>
    ''' Clears the relay grid, then resets every one of the MaxRelay status controls to off and
    ''' hides it. It then adds one grid row with position "0" (OPEN) for each port and shows the
    ''' matching status control. m_StatusRelay is indexed from 1, so v_NumPorts must not exceed
    ''' MaxRelay.
    ''' </summary>
    Private Sub msInitModuleRelay(ByVal v_NumPorts As Integer)
        Dim I As Integer

        dgvModuleRelay.Rows.Clear()

        For I = 1 To MaxRelay
            m_StatusRelay(I).SetState(False)
            m_StatusRelay(I).Visible = False
        Next

        For I = 1 To v_NumPorts
            ' The port label is zero-padded to two digits, so port 3 becomes "P03". The same text
            ' becomes the status control's label, which the relay command handlers send as the
            ' port name.
            dgvModuleRelay.Rows.Add("P" & I.ToString.PadLeft(2, "0"c), "0")
            m_StatusRelay(I).Visible = True
            m_StatusRelay(I).lblPort.Text = "P" & I.ToString.PadLeft(2, "0"c)
        Next

        pnlPulseLength.Left = m_StatusRelay(I - 1).Location.X + 85
        pnlPulseLength.Top = m_StatusRelay(I - 1).Location.Y + 160

        Dim l_dt As DataTable = New DataTable
        l_dt.Columns.Add("Code", Type.GetType("System.String"))
        l_dt.Columns.Add("Desc", Type.GetType("System.String"))

        ' The position column stores the code and displays its description. Saving sends the codes
        ' 0, 1 or L.
        l_dt.Rows.Add("0", "OPEN")
        l_dt.Rows.Add("1", "CLOSE")
        l_dt.Rows.Add("L", "LAST")

        colRelayPOS.DataSource = l_dt
        colRelayPOS.DataPropertyName = "Code"
        colRelayPOS.ValueMember = "Code"
        colRelayPOS.DisplayMember = "Desc"
    End Sub

    Private Sub msDisplayModuleRelayPort()
        Dim l_Rly() As String
        Dim l_strStatus As String
        Dim I As Integer
        Dim l_intPort As Integer

        If m_SelectedNode Is Nothing Then Exit Sub


        ' Called from another thread, it re-runs itself on the UI thread through Invoke, and that
        ' second call does the work.
        If Me.InvokeRequired Then
            Dim d As New msDisplayModuleRelayPortDelegate(AddressOf msDisplayModuleRelayPort)
            Me.Invoke(d)
        Else
            lblDeviceModel.Text = m_SelectedNode.Tag.Model & " :"
            lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_SelectedNode.Tag.Model).Desc

            If m_SelectedNode.Tag.Model <> "CFMini" Then
                ' A reply that belongs to a different module is ignored. A CFMini has no module
                ' tag to check.
                If m_RelayPOS(0) <> "M" & m_SelectedNode.Tag.ModuleNumber Then Exit Sub
            End If

            For I = 1 To m_RelayPOS.Length - 1
                ' For example, element 1 = "P01:1" gives the status "1", which is written to row
                ' 0. Elements beyond the grid's rows are skipped.
                l_Rly = m_RelayPOS(I).Split(CChar(":"))
                l_strStatus = l_Rly(1)

                l_intPort = I - 1

                If dgvModuleRelay.RowCount > l_intPort Then dgvModuleRelay.Rows(l_intPort).Cells(1).Value = l_strStatus
            Next
        End If

    End Sub

    Private Sub msDisplayModuleRelayStatus()
        Dim l_Rly() As String
        Dim l_blnStatus As Boolean
        Dim I As Integer

        If Me.InvokeRequired Then
            Dim d As New msDisplayModuleRelayStatusDelegate(AddressOf msDisplayModuleRelayStatus)
            Me.Invoke(d)
            Exit Sub
        Else
            If IsNothing(m_SelectedNode) Then Exit Sub

            ' Network nodes are skipped. Other nodes proceed only when their model starts with
            ' "MOD-" or equals "CFMini".
            If Not (TypeOf m_SelectedNode.Tag Is CFLinkNetwork) Then
                If (Not (m_SelectedNode.Tag.Model.ToString.Substring(0, 4) = "MOD-")) And m_SelectedNode.Tag.Model <> "CFMini" Then Exit Sub

                If m_SelectedNode.Tag.Model <> "CFMini" Then
                    If m_RelayStates(0) <> "M" & m_SelectedNode.Tag.ModuleNumber Then Exit Sub
                End If

                For I = 1 To m_RelayStates.Length - 1
                    l_Rly = m_RelayStates(I).Split(CChar(":"))

                    ' The second field of each entry is converted with CBool. A value CBool cannot
                    ' convert raises an exception here.
                    l_blnStatus = CBool(l_Rly(1))

                    m_StatusRelay(I).SetState(l_blnStatus)
                Next
            End If
        End If

    End Sub


    ''' <summary>
    ''' Resets the grid and status controls to the port count first, then queries positions
    ''' (QRLYPOS) and states (QRLYSTA). The replies arrive asynchronously and are shown by the
    ''' display methods.
    ''' </summary>
    Private Sub btnRefreshRelays_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshRelays.Click
        If m_SelectedNode.Tag.Model = "CFMini" Then
            msInitModuleRelay(m_CFMini.RelayNumPorts)
            SendToCFLink(BuildCFLinkCommand(CInt(m_SelectedNode.Tag.CFLinkID), "QRLYPOS", ""), False)
            SendToCFLink(BuildCFLinkCommand(CInt(m_SelectedNode.Tag.CFLinkID), "QRLYSTA", ""), False)
        Else
            msInitModuleRelay(CInt(m_SelectedNode.Tag.NumPorts))
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "QRLYPOS", "M" & m_SelectedNode.Tag.ModuleNumber), False)
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "QRLYSTA", "M" & m_SelectedNode.Tag.ModuleNumber), False)
        End If
    End Sub

    Private Sub btnSaveRelay_Click(sender As Object, e As EventArgs) Handles btnSaveRelay.Click
        Dim l_strRelayPOS As String
        Dim l_Row As DataGridViewRow

        l_strRelayPOS = ""

        ' Each row adds "port:code|", so two rows give "P01:0|P02:1|", with a trailing pipe.
        For Each l_Row In dgvModuleRelay.Rows
            l_strRelayPOS &= l_Row.Cells("colRelayPort").Value & ":" & l_Row.Cells("colRelayPOS").Value & "|"
        Next

        If m_SelectedNode.Tag.Model = "CFMini" Then
            SendToCFLink(BuildCFLinkCommand(CInt(m_SelectedNode.Tag.CFLinkID), "CRLYPOS", l_strRelayPOS), False)
        Else
            ' Modules share the owner device's CFLink ID, so the module number is put in front of
            ' the relay list.
            Dim l_strCommand As String = "M" & m_SelectedNode.Tag.ModuleNumber & "|" & l_strRelayPOS
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "CRLYPOS", l_strCommand), False)
        End If

    End Sub

    ''' <summary>
    ''' Opens the relay whose status control raised the event by sending TRLYSET with "port:0".
    ''' Nothing is sent while offline.
    ''' </summary>
    Private Sub StatusRelay_OpenPressed(ByVal sender As Status_Relay) Handles Status_Relay1.OpenPressed, Status_Relay2.OpenPressed, Status_Relay3.OpenPressed, Status_Relay4.OpenPressed, Status_Relay5.OpenPressed, Status_Relay6.OpenPressed, Status_Relay7.OpenPressed, Status_Relay8.OpenPressed
        If Not Online Then Exit Sub

        If m_SelectedNode.Tag.Model = "CFMini" Then
            Dim l_strCommand As String = sender.lblPort.Text & ":0"
            SendToCFLink(BuildCFLinkCommand(CInt(m_SelectedNode.Tag.CFLinkID), "TRLYSET", l_strCommand), False)
        Else
            Dim l_strCommand As String = "M" & m_SelectedNode.Tag.ModuleNumber & "|" & sender.lblPort.Text & ":0"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "TRLYSET", l_strCommand), False)
        End If
    End Sub

    ''' <summary>
    ''' Closes the relay by sending "port:1". Nothing is sent while offline.
    ''' </summary>
    Private Sub StatusRelay_ClosePressed(ByVal sender As Status_Relay) Handles Status_Relay1.ClosePressed, Status_Relay2.ClosePressed, Status_Relay3.ClosePressed, Status_Relay4.ClosePressed, Status_Relay5.ClosePressed, Status_Relay6.ClosePressed, Status_Relay7.ClosePressed, Status_Relay8.ClosePressed
        If Not Online Then Exit Sub

        If m_SelectedNode.Tag.Model = "CFMini" Then
            Dim l_strCommand As String = sender.lblPort.Text & ":1"
            SendToCFLink(BuildCFLinkCommand(CInt(m_SelectedNode.Tag.CFLinkID), "TRLYSET", l_strCommand), False)
        Else
            Dim l_strCommand As String = "M" & m_SelectedNode.Tag.ModuleNumber & "|" & sender.lblPort.Text & ":1"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "TRLYSET", l_strCommand), False)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the relay by sending "port:T". Nothing is sent while offline.
    ''' </summary>
    Private Sub StatusRelay_TogglePressed(ByVal sender As Status_Relay) Handles Status_Relay1.TogglePressed, Status_Relay2.TogglePressed, Status_Relay3.TogglePressed, Status_Relay4.TogglePressed, Status_Relay5.TogglePressed, Status_Relay6.TogglePressed, Status_Relay7.TogglePressed, Status_Relay8.TogglePressed
        If Not Online Then Exit Sub

        If m_SelectedNode.Tag.Model = "CFMini" Then
            Dim l_strCommand As String = sender.lblPort.Text & ":T"
            SendToCFLink(BuildCFLinkCommand(CInt(m_SelectedNode.Tag.CFLinkID), "TRLYSET", l_strCommand), False)
        Else
            Dim l_strCommand As String = "M" & m_SelectedNode.Tag.ModuleNumber & "|" & sender.lblPort.Text & ":T"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "TRLYSET", l_strCommand), False)
        End If

    End Sub

    ''' <summary>
    ''' Pulses the relay by sending "port:P:length". Nothing is sent while offline.
    ''' </summary>
    Private Sub StatusRelay_PulsePressed(ByVal sender As Status_Relay) Handles Status_Relay1.PulsePressed, Status_Relay2.PulsePressed, Status_Relay3.PulsePressed, Status_Relay4.PulsePressed, Status_Relay5.PulsePressed, Status_Relay6.PulsePressed, Status_Relay7.PulsePressed, Status_Relay8.PulsePressed
        If Not Online Then Exit Sub

        If m_SelectedNode.Tag.Model = "CFMini" Then
            ' The pulse length is multiplied by 10 before it is sent, so 1.5 in the box is sent as
            ' 15.
            Dim l_strCommand As String = sender.lblPort.Text & ":P:" & (Convert.ToSingle(txtPulseLength.Value) * 10)
            SendToCFLink(BuildCFLinkCommand(CInt(m_SelectedNode.Tag.CFLinkID), "TRLYSET", l_strCommand), False)
        Else
            Dim l_strCommand As String = "M" & m_SelectedNode.Tag.ModuleNumber & "|" & sender.lblPort.Text & ":P:" & (Convert.ToSingle(txtPulseLength.Value) * 10)
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "TRLYSET", l_strCommand), False)
        End If

    End Sub

    ''' <summary>
    ''' Handles both checkbox events. CBool of CheckState maps Unchecked (0) to False and both
    ''' Checked and Indeterminate to True.
    ''' </summary>
    Private Sub chkIOEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkIOEnabled.CheckedChanged, chkIOEnabled.CheckStateChanged
        chkIOReportOnChange.Enabled = CBool(chkIOEnabled.CheckState)
        txtIOReportInterval.Enabled = CBool(chkIOEnabled.CheckState)
        dgvModuleIO.Enabled = CBool(chkIOEnabled.CheckState)

        ' Greys the grid and turns off its refresh and save buttons while IO is disabled.
        If dgvModuleIO.Enabled Then
            dgvModuleIO.DefaultCellStyle.BackColor = Color.White
            dgvModuleIO.BackgroundColor = Color.White
            btnRefreshIOPorts.Enabled = True
            btnSaveIOPorts.Enabled = True
        Else
            dgvModuleIO.DefaultCellStyle.BackColor = Color.DarkGray
            dgvModuleIO.BackgroundColor = Color.DarkGray
            btnRefreshIOPorts.Enabled = False
            btnSaveIOPorts.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses its combo editing control, so the handler is removed before it is added
    ''' again. This stops the handler from being attached more than once.
    ''' </summary>
    Private Sub gridModuleIO_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvModuleIO.EditingControlShowing
        Dim cb As ComboBox = TryCast(e.Control, ComboBox)
        If cb IsNot Nothing Then
            RemoveHandler cb.SelectedIndexChanged, AddressOf cboIOFunction_SelectedIndexChanged
            AddHandler cb.SelectedIndexChanged, AddressOf cboIOFunction_SelectedIndexChanged
        End If
    End Sub

    ''' <summary>
    ''' On entering column 2 in R, V or A mode, the minimum-change cell gets a bare "0.0" format so
    ''' the editor shows a plain number. CellEndEdit restores the unit suffix.
    ''' </summary>
    Private Sub dgvModuleIO_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvModuleIO.CellEnter
        Dim cellStyle As New DataGridViewCellStyle()
        Dim l_intRowIndex As Integer
        Dim l_IOType As Object

        l_intRowIndex = dgvModuleIO.CurrentRow.Index

        If dgvModuleIO.CurrentCell.ColumnIndex = 2 Then
            l_IOType = dgvModuleIO.Rows(l_intRowIndex).Cells("colIOMode").Value

            If l_IOType = "R" Then
                cellStyle.Format = "0.0"
                dgvModuleIO.Rows(l_intRowIndex).Cells("colIOMinChange").Style.ApplyStyle(cellStyle)
            ElseIf l_IOType = "V" OrElse l_IOType = "A" Then
                cellStyle.Format = "0.0"
                dgvModuleIO.Rows(l_intRowIndex).Cells("colIOMinChange").Style.ApplyStyle(cellStyle)
            End If
        End If

    End Sub

    ''' <summary>
    ''' After an edit in column 2, the format adds a unit by mode: R gives "(kOhm)", A gives "(V)",
    ''' V gives "(V Threshold)". Other modes keep their current style.
    ''' </summary>
    Private Sub dgvModuleIO_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvModuleIO.CellEndEdit
        Dim cellStyle As New DataGridViewCellStyle()
        Dim l_intRowIndex As Integer
        Dim l_IOType As Object

        l_intRowIndex = dgvModuleIO.CurrentRow.Index

        If dgvModuleIO.CurrentCell.ColumnIndex = 2 Then
            l_IOType = dgvModuleIO.Rows(l_intRowIndex).Cells("colIOMode").Value

            If l_IOType = "R" Then
                cellStyle.Format = "0.0 (kOhm)"
                dgvModuleIO.Rows(l_intRowIndex).Cells("colIOMinChange").Style.ApplyStyle(cellStyle)
            ElseIf l_IOType = "A" Then
                cellStyle.Format = "0.0 (V)"
                dgvModuleIO.Rows(l_intRowIndex).Cells("colIOMinChange").Style.ApplyStyle(cellStyle)
            ElseIf l_IOType = "V" Then
                cellStyle.Format = "0.0 (V Threshold)"
                dgvModuleIO.Rows(l_intRowIndex).Cells("colIOMinChange").Style.ApplyStyle(cellStyle)
            End If
        End If
    End Sub

End Class
