' Backs the configuration pages for two kinds of CFLink device, CF Solo and LAN Bridge, on the
' shared frmConfig form. Display methods copy values already held in m_CFSolo or m_LANBridge into
' the page controls, first marshalling onto the UI thread through Invoke. Button handlers check
' the page input, then wrap each setting in BuildCFLinkCommand, addressed to the device's current
' CFLink ID, and pass it to SendToCFLink. Small handlers keep the enabled state of controls in
' step with the checkboxes and combos. The grid handlers force upper-case text, clear or lock slot
' cells by mode, and, only under Mono, convert combo cells between Code and Desc.
Imports FastColoredTextBoxNS
Imports CF_Interface
Imports System.Globalization


Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "CFSolo"
    ''' <summary>
    ''' Keeps NTP sync and PC-time sync mutually exclusive. While NTP is on, the manual time picker
    ''' is greyed out because the time will come from NTP.
    ''' </summary>
    Private Sub chkSyncNTPSolo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCFSoloSyncNTP.CheckedChanged
        If chkCFSoloSyncNTP.Checked Then
            dtCFSoloTMETime.Enabled = False
            chkCFSoloSyncPCTime.Checked = False
        Else
            dtCFSoloTMETime.Enabled = True
            chkCFSoloSyncPCTime.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' DHCP only greys out the static address panel. Save still validates and sends all four
    ''' address fields whatever this box shows.
    ''' </summary>
    Private Sub chkDHCPSolo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCFSoloDHCP.CheckedChanged
        If chkCFSoloDHCP.Checked Then
            pnlCFSoloLAN.Enabled = False
        Else
            pnlCFSoloLAN.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Matches the exact text "OFF", so any other port mode, or any other spelling, leaves the
    ''' serial settings panel enabled.
    ''' </summary>
    Private Sub cboCOMSolo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCFSoloCOM.SelectedIndexChanged
        If cboCFSoloCOM.Text = "OFF" Then
            pnlCFSoloCOM.Enabled = False
        Else
            pnlCFSoloCOM.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Called from any thread. Off the UI thread it calls itself again through Invoke, which blocks
    ''' until the UI copy is done, and it reuses the parameterless LAN Bridge delegate type. Setting
    ''' chkCFSoloDHCP.Checked here raises its CheckedChanged when the value changes, so the LAN
    ''' panel's enabled state follows the loaded device values.
    ''' </summary>
    Private Sub msDisplayCFSoloInfo()
        If Me.InvokeRequired Then
            Dim d As New DisplayLANBridgeInfoDelegate(AddressOf msDisplayCFSoloInfo)
            Me.Invoke(d)
        Else
            ' lblDeviceModel and lblDeviceDesc are shared with the LAN Bridge page, so whichever
            ' display method runs last decides their text.
            lblDeviceModel.Text = m_CFSolo.Model & " :"
            lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_CFSolo.Model).Desc
            txtCFSoloCFLinkID.Value = m_CFSolo.CFLinkID
            txtCFSoloSerialNo.Text = m_CFSolo.SerialNo
            txtCFSoloVer.Text = m_CFSolo.AppVersion
            txtCFSoloMAC.Text = m_CFSolo.MAC
            chkCFSoloDHCP.Checked = m_CFSolo.DHCP
            txtCFSoloIPAddress.Text = m_CFSolo.IPAddress
            txtCFSoloSubnetMask.Text = m_CFSolo.Subnet
            txtCFSoloGateway.Text = m_CFSolo.Gateway
            txtCFSoloDNS.Text = m_CFSolo.DNS
            cboCFSoloCOM.Text = m_CFSolo.COMMode
            cboCFSoloBaudRate.Text = m_CFSolo.COMBaud
            txtCFSoloDataBits.Text = m_CFSolo.COMDataBits
            cboCFSoloParity.Text = m_CFSolo.COMParity
            cboCFSoloStopBits.Text = m_CFSolo.COMStopBits
            cboCFSoloFlowControl.Text = m_CFSolo.COMFlowControl
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the device clock as a "dd/MM/yyyy HH:mm:ss" string and parses it with the invariant
    ''' culture. Each part except the year is zero-padded, e.g. day 5 becomes "05". A part that
    ''' doesn't fit the pattern, such as month 13, makes ParseExact throw a FormatException.
    ''' </summary>
    Private Sub msDisplayCFSoloTME()
        If Me.InvokeRequired Then
            Dim d As New DisplayLANBridgeTMEDelegate(AddressOf msDisplayCFSoloTME)
            Me.Invoke(d)
        Else
            dtCFSoloTMETime.Value = DateTime.ParseExact(m_CFSolo.TMEDay.ToString.PadLeft(2, "0") & "/" & m_CFSolo.TMEMonth.ToString.PadLeft(2, "0") & "/" & m_CFSolo.TMEYear & " " & m_CFSolo.TMEHour.ToString.PadLeft(2, "0") & ":" & m_CFSolo.TMEMinute.ToString.PadLeft(2, "0") & ":" & m_CFSolo.TMESecond.ToString.PadLeft(2, "0"), "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
            ' Works only after msInitCFSoloTME has bound the list. The value must equal one of its
            ' Code strings ("01" to "40"), or the selection won't move to a matching row.
            cboCFSoloTimeZone.SelectedValue = m_CFSolo.TMETimeZone
            chkCFSoloSyncNTP.Checked = m_CFSolo.TMENTPSyncEnable
            ' The device numbers NTP servers from 1 and the combo from 0, so server 1 selects
            ' index 0. A stored 0 gives -1, which clears the selection. A number beyond the item
            ' count throws ArgumentOutOfRangeException.
            cboCFSoloNTPServer.SelectedIndex = m_CFSolo.TMENTPServer - 1
        End If
    End Sub

    ''' <summary>
    ''' Builds the 40 time-zone choices as Code/Desc pairs and binds them to the combo. The
    ''' two-digit Code is the value sent in CSOLTME and compared against TMETimeZone, while the Desc
    ''' is only what the user sees.
    ''' </summary>
    Private Sub msInitCFSoloTME()
        If Me.InvokeRequired Then
            Dim d As New InitLANBridgeTMEDelegate(AddressOf msInitCFSoloTME)
            Me.Invoke(d)
        Else
            Dim dt As DataTable = New DataTable
            dt.Columns.Add("Code", Type.GetType("System.String"))
            dt.Columns.Add("Desc", Type.GetType("System.String"))

            dt.Rows.Add("01", "UTC-12:00")
            dt.Rows.Add("02", "UTC-11:00")
            dt.Rows.Add("03", "UTC-10:00")
            dt.Rows.Add("04", "UTC-9:30")
            dt.Rows.Add("05", "UTC-9:00")
            dt.Rows.Add("06", "UTC-8:00")
            dt.Rows.Add("07", "UTC-7:00")
            dt.Rows.Add("08", "UTC-6:00")
            dt.Rows.Add("09", "UTC-5:00")
            dt.Rows.Add("10", "UTC-4:30")
            dt.Rows.Add("11", "UTC-4:00")
            dt.Rows.Add("12", "UTC-3:30")
            dt.Rows.Add("13", "UTC-3:00")
            dt.Rows.Add("14", "UTC-2:00")
            dt.Rows.Add("15", "UTC-1:00")
            dt.Rows.Add("16", "UTC-0")
            dt.Rows.Add("17", "UTC+1:00")
            dt.Rows.Add("18", "UTC+2:00")
            dt.Rows.Add("19", "UTC+3:00")
            dt.Rows.Add("20", "UTC+3:30")
            dt.Rows.Add("21", "UTC+4:00")
            dt.Rows.Add("22", "UTC+4:30")
            dt.Rows.Add("23", "UTC+5:00")
            dt.Rows.Add("24", "UTC+5:30")
            dt.Rows.Add("25", "UTC+5:45")
            dt.Rows.Add("26", "UTC+6:00")
            dt.Rows.Add("27", "UTC+6:30")
            dt.Rows.Add("28", "UTC+7:00")
            dt.Rows.Add("29", "UTC+8:00")
            dt.Rows.Add("30", "UTC+8:45")
            dt.Rows.Add("31", "UTC+9:00")
            dt.Rows.Add("32", "UTC+9:30")
            dt.Rows.Add("33", "UTC+10:00")
            dt.Rows.Add("34", "UTC+10:30")
            dt.Rows.Add("35", "UTC+11:00")
            dt.Rows.Add("36", "UTC+11:30")
            dt.Rows.Add("37", "UTC+12:00")
            dt.Rows.Add("38", "UTC+12:44")
            dt.Rows.Add("39", "UTC+13:00")
            dt.Rows.Add("40", "UTC+14:00")

            cboCFSoloTimeZone.DataSource = dt
            cboCFSoloTimeZone.ValueMember = "Code"
            cboCFSoloTimeZone.DisplayMember = "Desc"
        End If
    End Sub

    ''' <summary>
    ''' Sends TSOLRST with an empty payload to the device's current ID. Settings saved earlier only
    ''' take effect after this reset.
    ''' </summary>
    Private Sub btnResetCFSolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFSoloReset.Click
        SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "TSOLRST", ""), False)
    End Sub
    ''' <summary>
    ''' Sends two queries back to back, configuration first and then time, both to the ID held in
    ''' m_CFSolo.
    ''' </summary>
    Private Sub btnRefreshCFSolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCFSoloRefresh.Click

        SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "QSOLCFG", ""), False)
        SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "QSOLTME", ""), False)
    End Sub

    ''' <summary>
    ''' Changes the device's CFLink ID. It requires hex characters and a value from 2 to 239 (0x02
    ''' to 0xEF), and stops with focus on the field at the first failure. If the new value equals
    ''' the current ID, nothing is sent.
    ''' </summary>
    Private Sub btnSetCFSoloID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCFSoloSetID.Click
        If Not CommonCode.ValidHexChars(txtCFSoloCFLinkID.Value) Then
            MessageBox.Show("'CFLink ID' must be in Hex value !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCFSoloCFLinkID.Focus()
            Exit Sub
        End If
        If txtCFSoloCFLinkID.Value < 2 Or txtCFSoloCFLinkID.Value > 239 Then
            MessageBox.Show("'CFLink ID' must be within the range 2 (02) to 239 (EF)!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCFSoloCFLinkID.Focus()
            Exit Sub
        End If
        If m_CFSolo.CFLinkID <> txtCFSoloCFLinkID.Value Then
            ' Addressed to the old ID, because the device hasn't switched yet. The payload is the
            ' new ID in hex, a colon, then the serial number shown on the page.
            SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "CSOLDID", CommonCode.Integer2HexString(txtCFSoloCFLinkID.Value) & ":" & txtCFSoloSerialNo.Text), False)
            ' Blocks the calling thread for 500 ms after sending, before local state moves to the
            ' new ID.
            System.Threading.Thread.Sleep(500)
            ' From here on, every command on this page is addressed to the new ID, and the tree
            ' node label is rebuilt as "[hex ID] model".
            m_CFSolo.CFLinkID = Convert.ToInt32(txtCFSoloCFLinkID.Value)
            m_SelectedNode.Text = "[" & Integer2HexString(txtCFSoloCFLinkID.Value) & "] " & m_CFSolo.Model
        End If
    End Sub

    ''' <summary>
    ''' Checks the four address fields in order and stops at the first bad one. It then sends one
    ''' command per setting group: DHCP, the four addresses, serial port, and time. Nothing is sent
    ''' unless all four addresses pass.
    ''' </summary>
    Private Sub btnSaveCFSolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCFSoloSave.Click
        Dim sPortSettings As String
        Dim sTimeSettings As String

        If Not CommonCode.IsValidIP(txtCFSoloIPAddress.Text) Then
            MessageBox.Show("Invalid 'IP Address'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCFSoloIPAddress.Focus()
            Exit Sub
        End If
        If Not CommonCode.IsValidIP(txtCFSoloSubnetMask.Text) Then
            MessageBox.Show("Invalid 'Subnet Mask'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCFSoloSubnetMask.Focus()
            Exit Sub
        End If
        If Not CommonCode.IsValidIP(txtCFSoloGateway.Text) Then
            MessageBox.Show("Invalid 'Gateway'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCFSoloGateway.Focus()
            Exit Sub
        End If
        If Not CommonCode.IsValidIP(txtCFSoloDNS.Text) Then
            MessageBox.Show("Invalid 'DNS Server'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCFSoloDNS.Focus()
            Exit Sub
        End If

        ' Convert.ToByte on a Boolean gives 1 for checked and 0 for unchecked, so the DHCP flag
        ' travels as "1" or "0".
        SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "CSOLDHC", Convert.ToByte(chkCFSoloDHCP.Checked)), False)
        SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "CSOLIP4", txtCFSoloIPAddress.Text.Trim), False)
        SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "CSOLSNM", txtCFSoloSubnetMask.Text.Trim), False)
        SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "CSOLGTW", txtCFSoloGateway.Text.Trim), False)
        SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "CSOLDNS", txtCFSoloDNS.Text.Trim), False)

        ' With the port OFF, only "OFF" is sent. Otherwise six colon-separated fields go out, e.g.
        ' "mode:baud:databits:parity:stopbits:flow", taken straight from the controls' text.
        If cboCFSoloCOM.Text = "OFF" Then
            sPortSettings = cboCFSoloCOM.Text
        Else
            sPortSettings = cboCFSoloCOM.Text & ":" & cboCFSoloBaudRate.Text & ":" & txtCFSoloDataBits.Text & ":" & cboCFSoloParity.Text & ":" & cboCFSoloStopBits.Text & ":" & cboCFSoloFlowControl.Text
        End If
        SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "CSOLSPC", sPortSettings), False)

        'TMETIME::
        If chkCFSoloSyncNTP.Checked Then
            ' Payload is year:MM:dd:weekday:HH:mm:ss:zone code:NTP flag:server number. With NTP
            ' on, the PC clock (Now) is sent instead of the picker value. The weekday is DayOfWeek
            ' + 1, so Sunday is 1 and Saturday is 7, and server index 0 is sent as 1.
            sTimeSettings = Now.Year.ToString & ":" & Now.Month.ToString.PadLeft(2, "0") & ":" & Now.Day.ToString.PadLeft(2, "0") & ":" & Now.DayOfWeek + 1 & ":" & Now.Hour.ToString.PadLeft(2, "0") & ":" & Now.Minute.ToString.PadLeft(2, "0") & ":" & Now.Second.ToString.PadLeft(2, "0") & ":" & cboCFSoloTimeZone.SelectedValue & ":" & Convert.ToByte(chkCFSoloSyncNTP.Checked) & ":" & cboCFSoloNTPServer.SelectedIndex + 1
        Else
            ' Same field layout as the NTP branch, but every time part comes from the manual
            ' picker.
            sTimeSettings = dtCFSoloTMETime.Value.Year.ToString & ":" & dtCFSoloTMETime.Value.Month.ToString.PadLeft(2, "0") & ":" & dtCFSoloTMETime.Value.Day.ToString.PadLeft(2, "0") & ":" & dtCFSoloTMETime.Value.DayOfWeek + 1 & ":" & dtCFSoloTMETime.Value.Hour.ToString.PadLeft(2, "0") & ":" & dtCFSoloTMETime.Value.Minute.ToString.PadLeft(2, "0") & ":" & dtCFSoloTMETime.Value.Second.ToString.PadLeft(2, "0") & ":" & cboCFSoloTimeZone.SelectedValue & ":" & Convert.ToByte(chkCFSoloSyncNTP.Checked) & ":" & cboCFSoloNTPServer.SelectedIndex + 1
        End If
        SendToCFLink(BuildCFLinkCommand(m_CFSolo.CFLinkID, "CSOLTME", sTimeSettings), False)

        MessageBox.Show("Settings saved. The changes will only take effect after CF Solo reset.", "Save Settings", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region


#Region "LAN Bridge"
    ''' <summary>
    ''' Upper-cases typed text in slot cells. The grid reuses its combo editing control from cell to
    ''' cell, so the mode handler is removed before it is added. That keeps it attached only once,
    ''' however many times editing starts.
    ''' </summary>
    Private Sub gridSlots_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvSlots.EditingControlShowing

        Dim tb As TextBox = TryCast(e.Control, TextBox)
        If tb IsNot Nothing Then
            tb.CharacterCasing = CharacterCasing.Upper
        End If

        'CATCH CBO
        Dim PCombo As ComboBox = TryCast(e.Control, ComboBox)

        If PCombo IsNot Nothing Then
            RemoveHandler PCombo.SelectedIndexChanged, AddressOf cboMode_SelectedIndexChanged
            AddHandler PCombo.SelectedIndexChanged, AddressOf cboMode_SelectedIndexChanged
        End If
    End Sub

    ''' <summary>
    ''' Upper-cases text only; dgvSubs has no mode combo to hook.
    ''' </summary>
    Private Sub dgvSubs_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvSubs.EditingControlShowing
        Dim tb As TextBox = TryCast(e.Control, TextBox)
        If tb IsNot Nothing Then
            tb.CharacterCasing = CharacterCasing.Upper
        End If
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog when a cell value
    ''' can't be formatted or committed.
    ''' </summary>
    Private Sub dgvSlots_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSlots.DataError
        e.ThrowException = False
    End Sub

    ''' <summary>
    ''' Same suppression for the subscriptions grid.
    ''' </summary>
    Private Sub dgvSubs_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSubs.DataError
        e.ThrowException = False
    End Sub

    ''' <summary>
    ''' Mono's combo cells don't use the column's DataSource as Windows Forms does: they show the stored Code, the
    ''' cells added before the column got it offer nothing to pick, and an edit stores the text picked. Under Mono
    ''' these show the Desc, offer the Descs and store the Code of the one picked.
    ''' </summary>
    Private Sub dgvCombo_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dgvSlots.CellFormatting, dgvSubs.CellFormatting, dgvModuleRelay.CellFormatting, dgvModuleIO.CellFormatting, dgvModuleCOM.CellFormatting
        ' Looks up the row whose Code matches the stored value. The lookup gives a row only under
        ' Mono, for a combo column bound to a DataTable, so on Windows the value is left as is.
        Dim row As DataRow = msComboRow(sender, e.ColumnIndex, "Code", e.Value)
        If row IsNot Nothing Then e.Value = row("Desc")
    End Sub

    ''' <summary>
    ''' Under Mono, swaps the cell's binding for a plain list of Desc strings just before the editor
    ''' opens. Whatever the user picks is then a Desc, which dgvCombo_CellValueChanged turns back
    ''' into a Code.
    ''' </summary>
    Friend Sub dgvCombo_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvSlots.CellBeginEdit, dgvSubs.CellBeginEdit, dgvModuleRelay.CellBeginEdit, dgvModuleIO.CellBeginEdit, dgvModuleCOM.CellBeginEdit
        Dim list As DataTable = msMonoComboList(sender, e.ColumnIndex)
        If list Is Nothing Then Exit Sub
        Dim cell As DataGridViewComboBoxCell = sender(e.ColumnIndex, e.RowIndex)
        ' A combo cell's Items can't be changed while a DataSource is set, so the binding is
        ' cleared first.
        cell.DataSource = Nothing
        cell.Items.Clear()
        cell.Items.AddRange(list.AsEnumerable().Select(Function(r) r("Desc")).ToArray())
    End Sub

    Private Sub dgvCombo_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvSlots.CellValueChanged, dgvSubs.CellValueChanged, dgvModuleRelay.CellValueChanged, dgvModuleIO.CellValueChanged, dgvModuleCOM.CellValueChanged
        ' RowIndex -1 is the header row, which has no cell value to convert.
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataRow = msComboRow(sender, e.ColumnIndex, "Desc", sender(e.ColumnIndex, e.RowIndex).Value)
        ' Replaces a picked Desc with its Code. Writing the Code raises this event again. That
        ' second pass finds no match, and so stops, unless the Code is also some row's Desc.
        ' Skipping rows where Code equals Desc avoids a rewrite that wouldn't change anything.
        If row IsNot Nothing AndAlso row("Code") <> row("Desc") Then sender(e.ColumnIndex, e.RowIndex).Value = row("Code")
    End Sub

    ''' <summary>
    ''' Returns Nothing outside Mono (the Mono.Runtime type resolves only there), for a negative
    ''' column, or when the column isn't a combo bound to a DataTable. On Windows this switches off
    ''' all three combo handlers.
    ''' </summary>
    Private Function msMonoComboList(ByVal grid As DataGridView, ByVal column As Integer) As DataTable
        If Type.GetType("Mono.Runtime") Is Nothing OrElse column < 0 Then Return Nothing
        Dim combo As DataGridViewComboBoxColumn = TryCast(grid.Columns(column), DataGridViewComboBoxColumn)
        Return If(combo Is Nothing, Nothing, TryCast(combo.DataSource, DataTable))
    End Function

    ''' <summary>
    ''' Returns the first list row whose given field, compared as a string, equals the value, so a
    ''' Code held as a number still matches its text. It gives Nothing for a null value or when
    ''' msMonoComboList finds no list.
    ''' </summary>
    Private Function msComboRow(ByVal grid As DataGridView, ByVal column As Integer, ByVal field As String, ByVal value As Object) As DataRow
        Dim list As DataTable = msMonoComboList(grid, column)
        If list Is Nothing OrElse value Is Nothing Then Return Nothing
        Return list.AsEnumerable().FirstOrDefault(Function(r) r(field).ToString() = value.ToString())
    End Function

    ''' <summary>
    ''' Runs each time the mode combo in the current slot row changes. It only acts when the current
    ''' cell is column 1 and there is a current row.
    ''' </summary>
    Private Sub cboMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim PComboBox = TryCast(sender, ComboBox)
        If PComboBox Is Nothing Then Exit Sub

        Dim currentRow = dgvSlots.CurrentRow.Index

        If currentRow <> -1 AndAlso dgvSlots.CurrentCell.ColumnIndex = 1 Then

            ' Each mode unlocks only the cells it uses and resets the rest. TCP Server unlocks all
            ' five, with timeout 0 and 5 max connections. TCP Client locks max connections and
            ' echo. UDP Unicast keeps only IP and port. UDP Broadcast keeps only the port. OFF
            ' locks and blanks everything. Any other text leaves the row as it is.
            Select Case PComboBox.Text
                Case "TCP Server"
                    dgvSlots.Rows(currentRow).Cells("colIP").ReadOnly = False
                    dgvSlots.Rows(currentRow).Cells("colPort").ReadOnly = False
                    dgvSlots.Rows(currentRow).Cells("colTimeout").ReadOnly = False
                    dgvSlots.Rows(currentRow).Cells("colMaxConn").ReadOnly = False
                    dgvSlots.Rows(currentRow).Cells("colEcho").ReadOnly = False

                    dgvSlots.Rows(currentRow).Cells("colTimeout").Value = "0"
                    dgvSlots.Rows(currentRow).Cells("colMaxConn").Value = "5"
                    dgvSlots.Rows(currentRow).Cells("colEcho").Value = 0

                Case "TCP Client"
                    dgvSlots.Rows(currentRow).Cells("colIP").ReadOnly = False
                    dgvSlots.Rows(currentRow).Cells("colPort").ReadOnly = False
                    dgvSlots.Rows(currentRow).Cells("colTimeout").ReadOnly = False
                    dgvSlots.Rows(currentRow).Cells("colMaxConn").ReadOnly = True
                    dgvSlots.Rows(currentRow).Cells("colEcho").ReadOnly = True

                    dgvSlots.Rows(currentRow).Cells("colTimeout").Value = "0"
                    dgvSlots.Rows(currentRow).Cells("colMaxConn").Value = ""
                    dgvSlots.Rows(currentRow).Cells("colEcho").Value = 0

                Case "UDP Unicast"
                    dgvSlots.Rows(currentRow).Cells("colIP").ReadOnly = False
                    dgvSlots.Rows(currentRow).Cells("colPort").ReadOnly = False
                    dgvSlots.Rows(currentRow).Cells("colTimeout").ReadOnly = True
                    dgvSlots.Rows(currentRow).Cells("colMaxConn").ReadOnly = True
                    dgvSlots.Rows(currentRow).Cells("colEcho").ReadOnly = True

                    dgvSlots.Rows(currentRow).Cells("colTimeout").Value = ""
                    dgvSlots.Rows(currentRow).Cells("colMaxConn").Value = ""
                    dgvSlots.Rows(currentRow).Cells("colEcho").Value = 0

                Case "UDP Broadcast"
                    dgvSlots.Rows(currentRow).Cells("colIP").ReadOnly = True
                    dgvSlots.Rows(currentRow).Cells("colPort").ReadOnly = False
                    dgvSlots.Rows(currentRow).Cells("colTimeout").ReadOnly = True
                    dgvSlots.Rows(currentRow).Cells("colMaxConn").ReadOnly = True
                    dgvSlots.Rows(currentRow).Cells("colEcho").ReadOnly = True

                    ' The broadcast address is fixed, so IP is filled in and locked rather than
                    ' left for the user.
                    dgvSlots.Rows(currentRow).Cells("colIP").Value = "255.255.255.255"
                    dgvSlots.Rows(currentRow).Cells("colTimeout").Value = ""
                    dgvSlots.Rows(currentRow).Cells("colMaxConn").Value = ""
                    dgvSlots.Rows(currentRow).Cells("colEcho").Value = 0

                Case "OFF"
                    dgvSlots.Rows(currentRow).Cells("colIP").ReadOnly = True
                    dgvSlots.Rows(currentRow).Cells("colPort").ReadOnly = True
                    dgvSlots.Rows(currentRow).Cells("colTimeout").ReadOnly = True
                    dgvSlots.Rows(currentRow).Cells("colMaxConn").ReadOnly = True
                    dgvSlots.Rows(currentRow).Cells("colEcho").ReadOnly = True

                    dgvSlots.Rows(currentRow).Cells("colIP").Value = ""
                    dgvSlots.Rows(currentRow).Cells("colPort").Value = ""
                    dgvSlots.Rows(currentRow).Cells("colTimeout").Value = ""
                    dgvSlots.Rows(currentRow).Cells("colMaxConn").Value = ""
                    dgvSlots.Rows(currentRow).Cells("colEcho").Value = 0
            End Select
        End If
    End Sub

    ''' <summary>
    ''' LAN Bridge twin of the CF Solo NTP toggle: NTP and system-time sync exclude each other, and
    ''' the picker is disabled while NTP is on.
    ''' </summary>
    Private Sub chkSyncNTP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSyncNTP.CheckedChanged
        If chkSyncNTP.Checked Then
            dtTMETime.Enabled = False
            chkSyncSYS.Checked = False
        Else
            dtTMETime.Enabled = True
            chkSyncSYS.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Greys out the static address panel only; the fields keep their values.
    ''' </summary>
    Private Sub chkDHCP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDHCP.CheckedChanged
        If chkDHCP.Checked Then
            pnlLanBridgeLAN.Enabled = False
        Else
            pnlLanBridgeLAN.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Matches the exact text "OFF", as the CF Solo page does.
    ''' </summary>
    Private Sub cboCOM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCOM.SelectedIndexChanged
        If cboCOM.Text = "OFF" Then
            pnlLanBridgeCOM.Enabled = False
        Else
            pnlLanBridgeCOM.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Invoke-then-copy pattern as the CF Solo display, reading m_LANBridge. It also loads the
    ''' UDP broadcast flag, which CF Solo doesn't have.
    ''' </summary>
    Private Sub msDisplayLANBridgeInfo()
        If Me.InvokeRequired Then
            Dim d As New DisplayLANBridgeInfoDelegate(AddressOf msDisplayLANBridgeInfo)
            Me.Invoke(d)
        Else
            lblDeviceModel.Text = m_LANBridge.Model & " :"
            lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_LANBridge.Model).Desc
            txtLanBridgeCFLinkID.Value = m_LANBridge.CFLinkID
            txtLanBridgeSerialNo.Text = m_LANBridge.SerialNo
            txtLanBridgeVer.Text = m_LANBridge.AppVersion
            txtMAC.Text = m_LANBridge.MAC
            chkDHCP.Checked = m_LANBridge.DHCP
            txtIPAddress.Text = m_LANBridge.IPAddress
            txtSubnetMask.Text = m_LANBridge.Subnet
            txtGateway.Text = m_LANBridge.Gateway
            txtDNS.Text = m_LANBridge.DNS
            cboCOM.Text = m_LANBridge.COMMode
            cboBaudRate.Text = m_LANBridge.COMBaud
            txtDataBits.Text = m_LANBridge.COMDataBits
            cboParity.Text = m_LANBridge.COMParity
            cboStopBits.Text = m_LANBridge.COMStopBits
            cboFlowControl.Text = m_LANBridge.COMFlowControl
            chkUDPBroadcast.Checked = m_LANBridge.UDPBroadcast
        End If
    End Sub


    ''' <summary>
    ''' Builds the device clock the same zero-padded way as msDisplayCFSoloTME, with the same
    ''' FormatException on out-of-range parts. The zone value must match a value in cboTimeZone's
    ''' bound list, and the NTP server number is again shifted from 1-based to 0-based.
    ''' </summary>
    Private Sub msDisplayLANBridgeTME()
        If Me.InvokeRequired Then
            Dim d As New DisplayLANBridgeTMEDelegate(AddressOf msDisplayLANBridgeTME)
            Me.Invoke(d)
        Else
            dtTMETime.Value = DateTime.ParseExact(m_LANBridge.TMEDay.ToString.PadLeft(2, "0") & "/" & m_LANBridge.TMEMonth.ToString.PadLeft(2, "0") & "/" & m_LANBridge.TMEYear & " " & m_LANBridge.TMEHour.ToString.PadLeft(2, "0") & ":" & m_LANBridge.TMEMinute.ToString.PadLeft(2, "0") & ":" & m_LANBridge.TMESecond.ToString.PadLeft(2, "0"), "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
            cboTimeZone.SelectedValue = m_LANBridge.TMETimeZone
            chkSyncNTP.Checked = m_LANBridge.TMENTPSyncEnable
            cboNTPServer.SelectedIndex = m_LANBridge.TMENTPServer - 1
        End If
    End Sub


#End Region


End Class
