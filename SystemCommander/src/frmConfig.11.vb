' Fills and reads the LANBridge page of the configuration form. Init methods build fixed lookup
' tables and grids for slots 11 to 20. Display methods copy one entry of m_LANBridge into a grid
' row. Button handlers send query or configuration commands through BuildCFLinkCommand and
' SendToCFLink. Every init and display method re-enters itself on the UI thread through Invoke, so
' it can be called from any thread. All commands are addressed to m_LANBridge.CFLinkID, which is
' changed here only by btnSetLanBridgeID_Click.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the 40-entry time zone list for cboTimeZone, with codes "01" to "40" paired with UTC
    ''' offsets, including half- and quarter-hour zones. Because Code is the ValueMember,
    ''' SelectedValue returns the two-digit code that btnSaveLANBridge_Click puts into the CLANTME
    ''' string. For example, choosing "UTC-0" sends "16".
    ''' </summary>
    Private Sub msInitLANBridgeTME()
        ' Called off the UI thread, the method passes itself to a synchronous Invoke and runs
        ' again on the UI thread, where the Else branch does the work.
        If InvokeRequired Then
            Dim d As New InitLANBridgeTMEDelegate(AddressOf msInitLANBridgeTME)
            Invoke(d)
        Else
            Dim dt As New DataTable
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
            dt.Rows.Add("38", "UTC+12:45")
            dt.Rows.Add("39", "UTC+13:00")
            dt.Rows.Add("40", "UTC+14:00")

            cboTimeZone.DataSource = dt
            cboTimeZone.ValueMember = "Code"
            cboTimeZone.DisplayMember = "Desc"
        End If
    End Sub
    ''' <summary>
    ''' Resets dgvSlots to ten rows for slot numbers 11 to 20, each starting with mode "OFF", and
    ''' gives colMode its five modes. The row index is the slot number minus 11, so slot 15 sits at
    ''' row 4.
    ''' </summary>
    Private Sub msInitLANBridgeSlot()
        If InvokeRequired Then
            Dim d As New InitLANBridgeSlotDelegate(AddressOf msInitLANBridgeSlot)
            Invoke(d)
        Else
            ' Clearing first keeps a repeated refresh from appending a second set of ten rows.
            dgvSlots.Rows.Clear()

            For lv_Index As Integer = 11 To 20
                dgvSlots.Rows.Add(lv_Index, "OFF")
            Next

            Dim dt As New DataTable
            dt.Columns.Add("Code", Type.GetType("System.String"))
            dt.Columns.Add("Desc", Type.GetType("System.String"))
            ' "S" and "C" are the ConnMode values that msDisplayLANBridgeSlot tells apart for TCP
            ' slots.
            dt.Rows.Add("OFF", "OFF")
            dt.Rows.Add("S", "TCP Server")
            dt.Rows.Add("C", "TCP Client")
            dt.Rows.Add("U", "UDP Unicast")
            dt.Rows.Add("B", "UDP Broadcast")
            colMode.DataSource = dt
            colMode.DataPropertyName = "Code"
            colMode.ValueMember = "Code"
            colMode.DisplayMember = "Desc"
        End If
    End Sub

    ''' <summary>
    ''' Uses the same ten-row layout as the slot grid, plus an eleventh row labelled COM at index
    ''' 10. colSlotB offers OFF, CFLink, COM and slots 11 to 20. Its code "2" stands for COM, which
    ''' matches the QLANSUB query for 2 in btnRefreshSubs_Click.
    ''' </summary>
    Private Sub msInitLANBridgeSub()
        If InvokeRequired Then
            Dim d As New InitLANBridgeSlotDelegate(AddressOf msInitLANBridgeSub)
            Invoke(d)
        Else
            dgvSubs.Rows.Clear()

            For lv_Index As Integer = 11 To 20
                dgvSubs.Rows.Add(lv_Index, "OFF")
            Next
            dgvSubs.Rows.Add("COM", "OFF")
            Dim dt As New DataTable
            dt.Columns.Add("Code", Type.GetType("System.String"))
            dt.Columns.Add("Desc", Type.GetType("System.String"))
            dt.Rows.Add("0", "OFF")
            dt.Rows.Add("1", "CFLink")
            dt.Rows.Add("2", "COM")
            dt.Rows.Add("11", "11")
            dt.Rows.Add("12", "12")
            dt.Rows.Add("13", "13")
            dt.Rows.Add("14", "14")
            dt.Rows.Add("15", "15")
            dt.Rows.Add("16", "16")
            dt.Rows.Add("17", "17")
            dt.Rows.Add("18", "18")
            dt.Rows.Add("19", "19")
            dt.Rows.Add("20", "20")
            colSlotB.DataSource = dt
            colSlotB.DataPropertyName = "Code"
            colSlotB.ValueMember = "Code"
            colSlotB.DisplayMember = "Desc"
        End If
    End Sub
    ''' <summary>
    ''' Resets dgvStartup to ten rows for slots 11 to 20, each with delay "0", empty command data
    ''' and a "Delete" cell.
    ''' </summary>
    Private Sub msInitLANBridgeStartup()
        If InvokeRequired Then
            Dim d As New InitLANBridgeSlotDelegate(AddressOf msInitLANBridgeStartup)
            Invoke(d)
        Else
            dgvStartup.Rows.Clear()

            For lv_Index As Integer = 11 To 20
                dgvStartup.Rows.Add(lv_Index, "0", "", "Delete")
            Next
        End If
    End Sub
    ''' <summary>
    ''' Copies one entry of m_LANBridge.Slots into row v_Slot of dgvSlots. v_Slot serves as both the
    ''' Slots index and the grid row index, so it must fall within the ten rows built by
    ''' msInitLANBridgeSlot. Which cells are filled depends on the prefix of ConnType and, for TCP,
    ''' on ConnMode.
    ''' </summary>
    Private Sub msDisplayLANBridgeSlot(ByVal v_Slot As Integer)
        ' While m_Scanning is set, the call returns before any thread switch, and the row stays as
        ' it was.
        If m_Scanning Then
            Exit Sub
        End If

        If InvokeRequired Then
            Dim d As New DisplayLANBridgeSlotDelegate(AddressOf msDisplayLANBridgeSlot)
            Invoke(d, v_Slot)
        Else
            Dim lv_ConnType As String = m_LANBridge.Slots(v_Slot).ConnType
            Dim lv_ConnMode As String = CStr(m_LANBridge.Slots(v_Slot).ConnMode)

            ' An OFF slot gets no values. Its IP, port, timeout, max-connection and echo cells are
            ' only made read-only.
            If lv_ConnType.StartsWith("OFF") Then
                dgvSlots.Rows(v_Slot).Cells("colIP").ReadOnly = True
                dgvSlots.Rows(v_Slot).Cells("colPort").ReadOnly = True
                dgvSlots.Rows(v_Slot).Cells("colTimeout").ReadOnly = True
                dgvSlots.Rows(v_Slot).Cells("colMaxConn").ReadOnly = True
                dgvSlots.Rows(v_Slot).Cells("colEcho").ReadOnly = True
            ElseIf lv_ConnType.StartsWith("TCP") Then
                ' A TCP server ("S") fills columns 1 to 6. A TCP client ("C") fills mode, IP, port
                ' and timeout, and locks max connections and echo. Any other ConnMode under TCP
                ' writes nothing.
                Select Case lv_ConnMode
                    Case "S"
                        dgvSlots.Rows(v_Slot).Cells(1).Value = m_LANBridge.Slots(v_Slot).ConnMode.ToString
                        dgvSlots(2, v_Slot).Value = m_LANBridge.Slots(v_Slot).IP
                        dgvSlots(3, v_Slot).Value = m_LANBridge.Slots(v_Slot).Port
                        dgvSlots(4, v_Slot).Value = m_LANBridge.Slots(v_Slot).Timeout
                        dgvSlots(5, v_Slot).Value = m_LANBridge.Slots(v_Slot).MaxConnections
                        dgvSlots(6, v_Slot).Value = m_LANBridge.Slots(v_Slot).Echo
                    Case "C"
                        dgvSlots.Rows(v_Slot).Cells(1).Value = m_LANBridge.Slots(v_Slot).ConnMode.ToString
                        dgvSlots(2, v_Slot).Value = m_LANBridge.Slots(v_Slot).IP
                        dgvSlots(3, v_Slot).Value = m_LANBridge.Slots(v_Slot).Port
                        dgvSlots(4, v_Slot).Value = m_LANBridge.Slots(v_Slot).Timeout
                        dgvSlots.Rows(v_Slot).Cells("colMaxConn").ReadOnly = True
                        dgvSlots.Rows(v_Slot).Cells("colEcho").ReadOnly = True
                End Select
            ElseIf lv_ConnType.StartsWith("UDP") Then
                ' UDP fills only mode, IP and port, and locks the timeout, max-connection and echo
                ' cells.
                dgvSlots.Rows(v_Slot).Cells(1).Value = m_LANBridge.Slots(v_Slot).ConnMode.ToString
                dgvSlots(2, v_Slot).Value = m_LANBridge.Slots(v_Slot).IP
                dgvSlots(3, v_Slot).Value = m_LANBridge.Slots(v_Slot).Port
                dgvSlots.Rows(v_Slot).Cells("colTimeout").ReadOnly = True
                dgvSlots.Rows(v_Slot).Cells("colMaxConn").ReadOnly = True
                dgvSlots.Rows(v_Slot).Cells("colEcho").ReadOnly = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes one subscription into row v_Slot of dgvSubs, whose indexes run from 0 to 10, with 10
    ''' being the COM row. Columns 1 to 5 receive SlotB, the CFLink ID, the module and the TX and RX
    ''' command names.
    ''' </summary>
    Private Sub msDisplayLANBridgeSub(ByVal v_Slot As Integer)
        If m_Scanning Then
            Exit Sub
        End If

        If InvokeRequired Then
            Dim d As New DisplayLANBridgeSubDelegate(AddressOf msDisplayLANBridgeSub)
            Invoke(d, v_Slot)
        Else
            dgvSubs(1, v_Slot).Value = m_LANBridge.Subscriptions(v_Slot).SlotB.ToString
            ' A CFLinkID of 0 shows as an empty cell, and any other value shows as text from
            ' Integer2HexString. IIf evaluates both branches, so the conversion runs even for 0.
            dgvSubs(2, v_Slot).Value = IIf(m_LANBridge.Subscriptions(v_Slot).CFLinkID = 0, "", Integer2HexString(m_LANBridge.Subscriptions(v_Slot).CFLinkID))
            dgvSubs(3, v_Slot).Value = IIf(m_LANBridge.Subscriptions(v_Slot).Module = "0", "0", m_LANBridge.Subscriptions(v_Slot).Module)
            dgvSubs(4, v_Slot).Value = m_LANBridge.Subscriptions(v_Slot).TXCommandName
            dgvSubs(5, v_Slot).Value = m_LANBridge.Subscriptions(v_Slot).RXCommandName
        End If
    End Sub

    ''' <summary>
    ''' Shows one startup command in row v_Slot. The delay is Delay divided by 10 with
    ''' floating-point division, so a stored 25 appears as 2.5. CommandData is shown after
    ''' conversion by GenerateReadableFromString.
    ''' </summary>
    Private Sub msDisplayLANBridgeStartup(ByVal v_Slot As Integer)
        If m_Scanning Then
            Exit Sub
        End If

        If InvokeRequired Then
            Dim d As New DisplayLANBridgeStartupDelegate(AddressOf msDisplayLANBridgeStartup)
            Invoke(d, v_Slot)
        Else
            ' VB's "/" always yields a Double, so odd stored delays keep their fractional tenth
            ' instead of being truncated.
            dgvStartup(1, v_Slot).Value = m_LANBridge.StartupCommands(v_Slot).Delay / 10
            dgvStartup(2, v_Slot).Value = GenerateReadableFromString(m_LANBridge.StartupCommands(v_Slot).CommandData)
        End If
    End Sub

    Private Sub btnResetLANBridge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetLANBridge.Click
        ' Sends TLANRST with empty data to the current ID. The save handler's message says that
        ' saved settings apply only after this reset.
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "TLANRST", ""), False)
    End Sub

    Private Sub btnRefreshLANBridge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshLANBridge.Click
        ' Sends the QLANCFG and QLANTME queries back to back. Unlike the other refresh buttons, it
        ' does not clear any grid first.
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANCFG", ""), False)
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANTME", ""), False)
    End Sub

    Private Sub btnRefreshSlots_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshSlots.Click
        ' Rebuilds the grid first, so the ten rows are back to OFF when the QLANSLT queries for
        ' slots 11 to 20 go out.
        msInitLANBridgeSlot()
        For lv_Index As Integer = 11 To 20
            SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANSLT", lv_Index), False)
        Next
    End Sub

    Private Sub btnRefreshSubs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshSubs.Click
        msInitLANBridgeSub()
        ' Queries the COM subscription (code 2) before slots 11 to 20, which matches the grid's
        ' layout of ten slot rows plus a COM row.
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANSUB", 2), False)

        For lv_Index As Integer = 11 To 20
            SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANSUB", lv_Index), False)
        Next
    End Sub

    Private Sub btnRefreshStartup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshStartup.Click
        ' Resets the startup grid, then sends QLANSLS for each slot from 11 to 20.
        msInitLANBridgeStartup()
        For lv_Index As Integer = 11 To 20
            SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "QLANSLS", lv_Index), False)
        Next
    End Sub
    ''' <summary>
    ''' Validates the new ID in two steps: hex characters first, then the range 2 to 239. Each
    ''' failure shows an error, refocuses the box and stops, so nothing is sent. For example, F0
    ''' (240) is rejected.
    ''' </summary>
    Private Sub btnSetLanBridgeID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetLanBridgeID.Click
        If Not ValidHexChars(txtLanBridgeCFLinkID.Value) Then
            MessageBox.Show("'CFLink ID' must be in Hex value !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLanBridgeCFLinkID.Focus()
            Exit Sub
        End If
        ' Or evaluates both comparisons, and either one being true rejects the value.
        If txtLanBridgeCFLinkID.Value < 2 Or txtLanBridgeCFLinkID.Value > 239 Then
            MessageBox.Show("'CFLink ID' must be within the range 2 (02) to 239 (EF)!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLanBridgeCFLinkID.Focus()
            Exit Sub
        End If
        ' Nothing is sent when the entered ID equals the current one.
        If m_LANBridge.CFLinkID <> txtLanBridgeCFLinkID.Value Then
            ' CLANDID goes to the old ID because m_LANBridge.CFLinkID is updated only afterwards.
            ' Its data is the new ID in hex, a colon, then the serial-number text.
            SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANDID", Integer2HexString(CInt(txtLanBridgeCFLinkID.Value)) & ":" & txtLanBridgeSerialNo.Text), False)
            ' Blocks the UI thread for 500 ms. Only after that does the local ID switch, so later
            ' commands built from m_LANBridge.CFLinkID target the new ID.
            System.Threading.Thread.Sleep(500)
            m_LANBridge.CFLinkID = CInt(txtLanBridgeCFLinkID.Value)
            ' Relabels the selected tree node as "[hex ID] Model" so it reflects the new ID.
            m_SelectedNode.Text = "[" & Integer2HexString(CInt(txtLanBridgeCFLinkID.Value)) & "] " & m_LANBridge.Model
        End If
    End Sub
    ''' <summary>
    ''' Checks the four addresses with IsValidIP in order and stops at the first invalid one. All
    ''' four must pass even when chkDHCP is checked. It then sends the network, serial and clock
    ''' settings as separate commands to the current ID, and only tells the user that a reset is
    ''' needed.
    ''' </summary>
    Private Sub btnSaveLANBridge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveLANBridge.Click
        If Not IsValidIP(txtIPAddress.Text) Then
            MessageBox.Show("Invalid 'IP Address'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtIPAddress.Focus()
            Exit Sub
        End If
        If Not IsValidIP(txtSubnetMask.Text) Then
            MessageBox.Show("Invalid 'Subnet Mask'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtSubnetMask.Focus()
            Exit Sub
        End If
        If Not IsValidIP(txtGateway.Text) Then
            MessageBox.Show("Invalid 'Gateway'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtGateway.Focus()
            Exit Sub
        End If
        If Not IsValidIP(txtDNS.Text) Then
            MessageBox.Show("Invalid 'DNS Server'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDNS.Focus()
            Exit Sub
        End If
        ' Convert.ToByte on a Boolean gives 1 when checked and 0 when unchecked. CLANUDB and the
        ' NTP flag in the clock string use the same rule.
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANDHC", Convert.ToByte(chkDHCP.Checked)), False)
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANIP4", txtIPAddress.Text.Trim), False)
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANSNM", txtSubnetMask.Text.Trim), False)
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANGTW", txtGateway.Text.Trim), False)
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANDNS", txtDNS.Text.Trim), False)
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANUDB", Convert.ToByte(chkUDPBroadcast.Checked)), False)
        Dim lv_SerialString As String
        ' "OFF" is sent on its own. Any other port sends six colon-separated fields (port, baud,
        ' data bits, parity, stop bits, flow control) taken from the controls' text as is.
        If cboCOM.Text = "OFF" Then
            lv_SerialString = cboCOM.Text
        Else
            lv_SerialString = cboCOM.Text & ":" & cboBaudRate.Text & ":" & txtDataBits.Text & ":" &
                              cboParity.Text & ":" & cboStopBits.Text & ":" & cboFlowControl.Text
        End If
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANSPC", lv_SerialString), False)
        Dim lv_TMEString As String
        ' The clock string has ten colon-separated fields: year, month, day, weekday, hour,
        ' minute, second, time zone code, NTP flag and NTP server number. With chkSyncSYS checked
        ' the PC's local time is used; otherwise the time comes from dtTMETime.
        If chkSyncSYS.Checked Then
            Dim lv_Now As DateTime = Now
            ' Month, day, hour, minute and second are padded to two digits, so 5 becomes "05",
            ' while the year and weekday are not padded. DayOfWeek counts Sunday as 0, so adding 1
            ' sends Sunday as 1 and Saturday as 7. SelectedIndex + 1 sends the first NTP server as
            ' 1, and sends 0 when nothing is selected (-1).
            lv_TMEString = lv_Now.Year.ToString & ":" &
                           lv_Now.Month.ToString.PadLeft(2, "0"c) & ":" &
                           lv_Now.Day.ToString.PadLeft(2, "0"c) & ":" &
                           lv_Now.DayOfWeek + 1 & ":" &
                           lv_Now.Hour.ToString.PadLeft(2, "0"c) & ":" &
                           lv_Now.Minute.ToString.PadLeft(2, "0"c) & ":" &
                           lv_Now.Second.ToString.PadLeft(2, "0"c) & ":" &
                           cboTimeZone.SelectedValue & ":" &
                           Convert.ToByte(chkSyncNTP.Checked) & ":" &
                           (cboNTPServer.SelectedIndex + 1)
        Else
            ' Builds the same ten fields, reading every date part from dtTMETime.Value.
            lv_TMEString = dtTMETime.Value.Year.ToString & ":" &
                           dtTMETime.Value.Month.ToString.PadLeft(2, "0"c) & ":" &
                           dtTMETime.Value.Day.ToString.PadLeft(2, "0"c) & ":" &
                           dtTMETime.Value.DayOfWeek + 1 & ":" &
                           dtTMETime.Value.Hour.ToString.PadLeft(2, "0"c) & ":" &
                           dtTMETime.Value.Minute.ToString.PadLeft(2, "0"c) & ":" &
                           dtTMETime.Value.Second.ToString.PadLeft(2, "0"c) & ":" &
                           cboTimeZone.SelectedValue & ":" &
                           Convert.ToByte(chkSyncNTP.Checked) & ":" &
                           (cboNTPServer.SelectedIndex + 1)
        End If
        ' The entire clock configuration travels in this single CLANTME command.
        SendToCFLink(BuildCFLinkCommand(m_LANBridge.CFLinkID, "CLANTME", lv_TMEString), False)

        MessageBox.Show("Settings saved. The changes will only take effect after LANBridge reset.", "Save Settings", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
