' Drives the configuration form's panels for a serial-port module, IR output modules, an IR
' blaster and a 16-port switch device. Display routines copy parsed replies held in shared fields
' (m_COM4, m_COMPorts, m_IR8, m_IRBlaster, m_SW16, m_SwitchStates, m_LEDStates, m_BKLStates) into
' labels, grids and status controls, and marshal onto the UI thread with Invoke when called from
' elsewhere. Button handlers build payload strings and pass them through BuildCFLinkCommand to
' SendToCFLink. Commands for a module go to the owning device's ID with an "M<module number>|"
' prefix; commands for a standalone device go to that device's own ID with no prefix.
Imports UI = System.Windows.Forms

Partial Public Class frmConfig
    Inherits Form

#Region "Methods - ModuleCOMPort"

    ''' <summary>
    ''' Applies a port-settings reply to both the m_COM4 model and the dgvModuleCOM grid, then locks
    ''' or unlocks partner ports whose mode depends on their neighbour.
    ''' </summary>
    Private Sub msDisplayModuleCOMPort()

        If Me.InvokeRequired Then

            ' Invoke re-enters this same method on the UI thread, where InvokeRequired is False so
            ' the Else branch runs; the calling thread blocks until it finishes.
            Dim d As New msDisplayModuleCOMPortDelegate(AddressOf msDisplayModuleCOMPort)
            Me.Invoke(d)

        Else
            ' Does nothing until a module object has been assigned.
            If m_COM4 Is Nothing Then Exit Sub

            lblDeviceModel.Text = m_COM4.Model & " :"
            lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_COM4.Model).Desc

            ' Entry 0 of m_COMPorts names the module as "M<n>", so a reply for a module other than
            ' m_COM4 is ignored. Each later entry is seven colon-separated fields: port, mode,
            ' baud, data bits, parity, stop bits, flow control.
            If m_COMPorts(0) = "M" & m_COM4.ModuleNumber Then
                ' Entry i is written to Ports(i - 1), so the reply's port order must match
                ' m_COM4.Ports; the grid row, by contrast, is found by matching the port name
                ' against column 0.
                For i As Integer = 1 To m_COMPorts.Length - 1
                    Dim s() As String = m_COMPorts(i).Split(CChar(":"))

                    For j As Integer = 0 To dgvModuleCOM.RowCount - 1
                        If dgvModuleCOM.RowCount > j _
                        AndAlso dgvModuleCOM.Rows(j).Cells(0).Value = s(0) Then

                            Dim v_Mode As String
                            Dim v_BaudRate As Integer
                            Dim v_DataBit As Byte
                            Dim v_Parity As String
                            Dim v_StopBit As Byte
                            Dim v_FlowCtrl As Byte
                            v_Mode = s(1)
                            ' Implicit string-to-number conversions: non-numeric text throws
                            ' InvalidCastException, and a data, stop or flow value above 255
                            ' overflows the Byte.
                            v_BaudRate = s(2)
                            v_DataBit = s(3)
                            v_Parity = s(4)
                            v_StopBit = s(5)
                            v_FlowCtrl = s(6)

                            ' The model stores mode and parity as integers via the Port_COM
                            ' helpers, while the grid keeps the original text.
                            m_COM4.Ports(i - 1).Mode = DeviceCommon.Port_COM.GetModeInteger(v_Mode)
                            m_COM4.Ports(i - 1).BaudRate = v_BaudRate
                            m_COM4.Ports(i - 1).DataBits = v_DataBit
                            m_COM4.Ports(i - 1).Parity = DeviceCommon.Port_COM.GetParityInteger(v_Parity)
                            m_COM4.Ports(i - 1).StopBits = v_StopBit
                            m_COM4.Ports(i - 1).FlowControl = CType(v_FlowCtrl, DeviceCommon.Port_COM.ComPortFlowControl)

                            dgvModuleCOM.Rows(j).Cells(1).Value = v_Mode
                            dgvModuleCOM.Rows(j).Cells(2).Value = v_BaudRate
                            dgvModuleCOM.Rows(j).Cells(3).Value = v_DataBit
                            dgvModuleCOM.Rows(j).Cells(4).Value = v_Parity
                            dgvModuleCOM.Rows(j).Cells(5).Value = v_StopBit
                            dgvModuleCOM.Rows(j).Cells(6).Value = v_FlowCtrl

                            ' Rows 0 and 2 each lead a pair with the row after them. Since And
                            ' binds tighter than Or, the test is (mode "232" with flow 1) or mode
                            ' "485H" or mode "4XXF". Example: row 0 in "485H" sets row 1's mode to
                            ' "OFF" and makes it read-only. Row j + 1 must exist, so a lead row
                            ' needs its partner row in the grid.
                            If j = 0 Or j = 2 Then
                                If v_Mode = "232" And v_FlowCtrl = 1 _
                                Or v_Mode = "485H" Or v_Mode = "4XXF" Then
                                    dgvModuleCOM.Rows(j + 1).Cells("colCOMMode").Value = "OFF"
                                    dgvModuleCOM.Rows(j + 1).Cells("colCOMMode").ReadOnly = True
                                Else
                                    ' Unlocking leaves the partner's current mode value as it was;
                                    ' only the read-only flag changes.
                                    dgvModuleCOM.Rows(j + 1).Cells("colCOMMode").ReadOnly = False
                                End If
                            End If

                        End If
                    Next

                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Queries the module's port settings with "QCOMSPC"; the selected node is a module, so the
    ''' owning device's ID is the address.
    ''' </summary>
    Private Sub btnRefreshCOM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefreshCOM.Click
        SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "QCOMSPC", "M" & m_SelectedNode.Tag.ModuleNumber), False)
    End Sub

    Private Sub btnSaveCOM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveCOM.Click
        Dim strData As String = ""
        Dim strCmd As String = ""

        ' Serializes every grid row in the same seven-field order that msDisplayModuleCOMPort
        ' parses, each block prefixed with "|". An empty cell contributes an empty field, so the
        ' colon count stays fixed.
        For Each dgvRow As UI.DataGridViewRow In dgvModuleCOM.Rows
            strData &= "|" & dgvRow.Cells("colCOMPort").Value _
                    & ":" & dgvRow.Cells("colCOMMode").Value _
                    & ":" & dgvRow.Cells("colCOMBaud").Value _
                    & ":" & dgvRow.Cells("colCOMDataBits").Value _
                    & ":" & dgvRow.Cells("colCOMParity").Value _
                    & ":" & dgvRow.Cells("colCOMStopBits").Value _
                    & ":" & dgvRow.Cells("colCOMFlowControl").Value
        Next

        ' Final payload is "M<n>" followed by one block per row, e.g. "M3|<row 1>|<row 2>", sent
        ' as "CCOMSPC".
        strCmd = "M" & m_SelectedNode.Tag.ModuleNumber & strData
        SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "CCOMSPC", strCmd), False)
    End Sub

    ''' <summary>
    ''' Shared by all four serial status controls; sender tells which one was pressed. Sends the
    ''' typed text out the chosen port as "M&lt;n&gt;|&lt;port&gt;:&lt;data&gt;" with "TCOMSPW".
    ''' </summary>
    Private Sub btnCOMSendCmd_Click(ByVal sender As Status_COM) Handles Status_COM4.SendCmdPressed, Status_COM3.SendCmdPressed, Status_COM2.SendCmdPressed, Status_COM1.SendCmdPressed
        Dim v_Command As String = ""

        v_Command = "M" & m_SelectedNode.Tag.ModuleNumber _
                & "|" & sender.cboPort.Text _
                & ":" & sender.txtData.Text

        SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "TCOMSPW", v_Command), False)
    End Sub

#End Region

#Region "Methods - IR8"

    ''' <summary>
    ''' Hides every IR status control, then shows the first v_NumPorts, each listing all ports
    ''' "P01".."Pnn" with its own port preselected. Example: v_NumPorts = 3 shows controls 1-3, each
    ''' listing P01, P02, P03, and control 2 selects P02. m_StatusIR is used 1-based.
    ''' </summary>
    Private Sub msInitModuleIR(ByVal v_NumPorts As Integer)
        For i As Integer = 1 To MaxIR
            m_StatusIR(i).cboPort.Items.Clear()
            m_StatusIR(i).txtData.Clear()
            ' Clearing all controls first means switching to a module with fewer ports leaves no
            ' visible leftovers or duplicated combo items.
            m_StatusIR(i).Visible = False
        Next

        For i As Integer = 1 To v_NumPorts
            m_StatusIR(i).Visible = True
            For p As Integer = 1 To v_NumPorts
                m_StatusIR(i).cboPort.Items.Add("P" & p.ToString.PadLeft(2, "0"c))
            Next
            m_StatusIR(i).cboPort.SelectedIndex = i - 1
            ' Every visible control starts in the "STR" format.
            m_StatusIR(i).cboFormat.SelectedItem = "STR"
        Next
    End Sub

    ''' <summary>
    ''' Only the model label and product description are shown for this module type.
    ''' </summary>
    Private Sub msDisplayIRInfo()
        If Me.InvokeRequired Then

            Dim d As New DisplayIRInfoDelegate(AddressOf msDisplayIRInfo)
            Me.Invoke(d)

        Else
            lblDeviceModel.Text = m_IR8.Model & " :"
            lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_IR8.Model).Desc

        End If
    End Sub

    ''' <summary>
    ''' Shared by all eight IR controls. The chosen format picks the builder dialog: "DBA"
    ''' round-trips manufacturer, device type, code set, command and data, and copies them back only
    ''' on OK; "MEM" passes the device ID so the dialog can talk to hardware itself. Any other
    ''' format opens nothing.
    ''' </summary>
    Private Sub btnIRBuildData_Click(ByVal sender As Status_IR) Handles Status_IR8.BuildDataPressed, Status_IR7.BuildDataPressed, Status_IR6.BuildDataPressed, Status_IR5.BuildDataPressed, Status_IR4.BuildDataPressed, Status_IR3.BuildDataPressed, Status_IR2.BuildDataPressed, Status_IR1.BuildDataPressed
        Select Case sender.cboFormat.Text
            Case "DBA"
                Dim frm As New frmIRDataBuilderDBA

                frm.m_PortNo = sender.cboPort.Text
                frm.m_Format = sender.cboFormat.Text
                frm.m_Manufacturer = sender.m_Manufacturer
                frm.m_DeviceType = sender.m_DeviceType
                frm.m_CodeSet = sender.m_CodeSet
                frm.m_Command = sender.m_Command
                frm.m_Data = sender.txtData.Text

                If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    sender.m_Manufacturer = frm.m_Manufacturer
                    sender.m_DeviceType = frm.m_DeviceType
                    sender.m_CodeSet = frm.m_CodeSet
                    sender.m_Command = frm.m_Command
                    sender.txtData.Text = frm.m_Data
                End If
                ' Forms shown with ShowDialog are not disposed on close, so each branch disposes
                ' its dialog explicitly.
                frm.Dispose()

            Case "MEM"
                Dim frm As New frmIRDataBuilderMEM
                Dim v_CFLinkID As Integer

                ' A level 1 node is the device itself; a level 2 node is a module whose parent
                ' holds the device. Any other level leaves v_CFLinkID at 0.
                Select Case m_SelectedNode.Level
                    Case 1 ' Selected Node is CFLINK Device
                        v_CFLinkID = m_SelectedNode.Tag.CFLinkID
                    Case 2 ' Selected Node is Module
                        v_CFLinkID = m_SelectedNode.Parent.Tag.CFLinkID
                End Select

                frm.m_CFLinkID = v_CFLinkID
                frm.m_PortNo = sender.cboPort.Text
                frm.m_Format = sender.cboFormat.Text
                frm.m_Data = sender.txtData.Text

                ' Lets the dialog send its own commands through this form's SendToCFLink while it
                ' is open.
                AddHandler frm.SendToCFLink, AddressOf SendToCFLink

                If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    sender.txtData.Text = frm.m_Data
                End If
                frm.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Models "CFMini" and "CFSOLO" are addressed directly, with no module prefix. Any other
    ''' selection is treated as a module. Example: module 2, port P03, format STR, data X gives
    ''' "M2|P03:STR:X" sent to the owner device.
    ''' </summary>
    Private Sub btnIRSendCmd_Click(ByVal sender As Status_IR) Handles Status_IR8.SendCmdPressed, Status_IR7.SendCmdPressed, Status_IR6.SendCmdPressed, Status_IR5.SendCmdPressed, Status_IR4.SendCmdPressed, Status_IR3.SendCmdPressed, Status_IR2.SendCmdPressed, Status_IR1.SendCmdPressed
        Dim v_Command As String = ""

        If m_SelectedNode.Tag.Model = "CFMini" _
        Or m_SelectedNode.Tag.Model = "CFSOLO" Then
            v_Command = sender.cboPort.Text & ":" & sender.cboFormat.Text & ":" & sender.txtData.Text
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TIRXSND", v_Command), False)
        Else
            v_Command = "M" & m_SelectedNode.Tag.ModuleNumber _
                    & "|" & sender.cboPort.Text _
                    & ":" & sender.cboFormat.Text _
                    & ":" & sender.txtData.Text

            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "TIRXSND", v_Command), False)
        End If
    End Sub

#End Region

#Region "Methods - IRB"

    ''' <summary>
    ''' Same setup as msInitModuleIR, applied to the m_StatusIRB controls up to MaxIRB.
    ''' </summary>
    Private Sub msInitIRB(ByVal v_NumPorts As Integer)
        For i As Integer = 1 To MaxIRB
            m_StatusIRB(i).cboPort.Items.Clear()
            m_StatusIRB(i).txtData.Clear()
            m_StatusIRB(i).Visible = False
        Next

        For i As Integer = 1 To v_NumPorts
            m_StatusIRB(i).Visible = True
            For p As Integer = 1 To v_NumPorts
                m_StatusIRB(i).cboPort.Items.Add("P" & p.ToString.PadLeft(2, "0"c))
            Next
            m_StatusIRB(i).cboPort.SelectedIndex = i - 1
            m_StatusIRB(i).cboFormat.SelectedItem = "STR"
        Next
    End Sub

    ''' <summary>
    ''' Besides model and description, fills the ID, serial number and version fields that
    ''' btnSetIRBID_Click reads.
    ''' </summary>
    Private Sub msDisplayIRBInfo()
        If Me.InvokeRequired Then

            Dim d As New DisplayIRBInfoDelegate(AddressOf msDisplayIRBInfo)
            Me.Invoke(d)

        Else
            lblDeviceModel.Text = m_IRBlaster.Model & " :"
            lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_IRBlaster.Model).Desc

            txtIRBCFLinkID.Value = m_IRBlaster.CFLinkID
            txtIRBSerialNo.Text = m_IRBlaster.SerialNo
            txtIRBVer.Text = m_IRBlaster.AppVersion

        End If
    End Sub

    ''' <summary>
    ''' Same dialog flow as btnIRBuildData_Click, for the two IR blaster controls.
    ''' </summary>
    Private Sub btnIRBBuildData_Click(ByVal sender As Status_IR) Handles Status_IRB2.BuildDataPressed, Status_IRB1.BuildDataPressed
        Select Case sender.cboFormat.Text
            Case "DBA"
                Dim frm As New frmIRDataBuilderDBA

                frm.m_PortNo = sender.cboPort.Text
                frm.m_Format = sender.cboFormat.Text
                frm.m_Manufacturer = sender.m_Manufacturer
                frm.m_DeviceType = sender.m_DeviceType
                frm.m_CodeSet = sender.m_CodeSet
                frm.m_Command = sender.m_Command
                frm.m_Data = sender.txtData.Text

                If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    sender.m_Manufacturer = frm.m_Manufacturer
                    sender.m_DeviceType = frm.m_DeviceType
                    sender.m_CodeSet = frm.m_CodeSet
                    sender.m_Command = frm.m_Command
                    sender.txtData.Text = frm.m_Data
                End If
                frm.Dispose()

            Case "MEM"
                Dim frm As New frmIRDataBuilderMEM
                Dim v_CFLinkID As Integer

                Select Case m_SelectedNode.Level
                    Case 1 ' Selected Node is CFLINK Device
                        v_CFLinkID = m_SelectedNode.Tag.CFLinkID
                    Case 2 ' Selected Node is Module
                        v_CFLinkID = m_SelectedNode.Parent.Tag.CFLinkID
                End Select

                frm.m_CFLinkID = v_CFLinkID
                frm.m_PortNo = sender.cboPort.Text
                frm.m_Format = sender.cboFormat.Text
                frm.m_Data = sender.txtData.Text

                AddHandler frm.SendToCFLink, AddressOf SendToCFLink

                If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    sender.txtData.Text = frm.m_Data
                End If
                frm.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Sends only when the selected node's model is "IRBlaster"; otherwise the press is ignored.
    ''' The payload has no module prefix.
    ''' </summary>
    Private Sub btnIRBSendCmd_Click(ByVal sender As Status_IR) Handles Status_IRB2.SendCmdPressed, Status_IRB1.SendCmdPressed
        Dim v_Command As String = ""

        If m_SelectedNode.Tag.Model = "IRBlaster" Then
            v_Command = sender.cboPort.Text & ":" & sender.cboFormat.Text & ":" & sender.txtData.Text
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TIRBSND", v_Command), False)
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: hex characters, then the 2 to 239 range, then whether the ID differs.
    ''' An unchanged ID sends nothing.
    ''' </summary>
    Private Sub btnSetIRBID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetIRBID.Click
        If Not ValidHexChars(txtIRBCFLinkID.Value) Then
            MessageBox.Show("'CFLink ID' must be in Hex value !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtIRBCFLinkID.Focus()
            Exit Sub
        ElseIf txtIRBCFLinkID.Value < 2 Or txtIRBCFLinkID.Value > 239 Then
            MessageBox.Show("'CFLink ID' must be within the range 2 (02) to 239 (EF)!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtIRBCFLinkID.Focus()
            Exit Sub
        ElseIf m_IRBlaster.CFLinkID <> txtIRBCFLinkID.Value Then
            ' Addressed to the current ID, because the device has not switched yet; the payload is
            ' the new ID in hex, a colon, then the serial number from the text box.
            SendToCFLink(BuildCFLinkCommand(m_IRBlaster.CFLinkID, "CIRBDID", Integer2HexString(CInt(txtIRBCFLinkID.Value)) & ":" & txtIRBSerialNo.Text), False)
            ' The pause blocks the form. The local ID and the tree node text "[<hex id>] <model>"
            ' are updated after it, with no check of any reply.
            Threading.Thread.Sleep(500)
            m_IRBlaster.CFLinkID = CInt(txtIRBCFLinkID.Value)
            m_SelectedNode.Text = "[" & Integer2HexString(CInt(txtIRBCFLinkID.Value)) & "] " & m_IRBlaster.Model
        End If
    End Sub


    ''' <summary>
    ''' Reset takes an empty payload.
    ''' </summary>
    Private Sub btnResetIRB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnResetIRB.Click
        SendToCFLink(BuildCFLinkCommand(m_IRBlaster.CFLinkID, "TIRBRST", ""), False)

    End Sub

#End Region

#Region "Methods - SW16"

    ''' <summary>
    ''' Sets the port labels "P01" upward on the LED and backlight controls; the LED labels become
    ''' the port field of the "TSWXLED" commands below.
    ''' </summary>
    Private Sub msInitSW16()
        For i As Integer = 1 To MaxLED
            m_StatusLED(i).lblPort.Text = "P" & i.ToString.PadLeft(2, "0"c)
        Next

        For i As Integer = 1 To MaxBKL
            m_StatusBKL(i).lblPort.Text = "P" & i.ToString.PadLeft(2, "0"c)
        Next
    End Sub

    ''' <summary>
    ''' Fills the ID, serial number and version fields used by btnSetSW16IDClick.
    ''' </summary>
    Private Sub msDisplaySW16Info()
        If Me.InvokeRequired Then

            Dim d As New DisplaySW16InfoDelegate(AddressOf msDisplaySW16Info)
            Me.Invoke(d)

        Else
            lblDeviceModel.Text = m_SW16.Model & " :"
            lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_SW16.Model).Desc

            txtSW16CFLinkID.Value = m_SW16.CFLinkID
            txtSW16SerialNo.Text = m_SW16.SerialNo
            txtSW16Ver.Text = m_SW16.AppVersion

        End If
    End Sub

    ''' <summary>
    ''' Each entry is "P&lt;nn&gt;:&lt;state&gt;". The digits after the first character select the
    ''' control, so "P07:x" updates m_StatusLED(7) whatever the entry's position.
    ''' </summary>
    Private Sub msDisplaySWXSwitchStatus()
        If Me.InvokeRequired Then

            Dim d As New DisplaySWXSwitchStatusDelegate(AddressOf msDisplaySWXSwitchStatus)
            Me.Invoke(d)

        Else
            For i As Integer = 1 To m_SwitchStates.Length
                Dim s() As String = m_SwitchStates(i - 1).Split(CChar(":"))
                Dim v_PortNo As Integer = CInt(s(0).Substring(1))
                Dim v_PortState As String = s(1)

                m_StatusLED(v_PortNo).SetSwitchState(v_PortState)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Unlike the switch states, each entry is placed by its position: entry i - 1 goes to control
    ''' i, and field 0 is not read. Field 1 is the type and field 2 an integer state.
    ''' </summary>
    Private Sub msDisplaySWXLEDStatus()
        If Me.InvokeRequired Then

            Dim d As New DisplaySWXLEDStatusDelegate(AddressOf msDisplaySWXLEDStatus)
            Me.Invoke(d)

        Else
            For i As Integer = 1 To m_LEDStates.Length
                Dim s() As String = m_LEDStates(i - 1).Split(CChar(":"))
                Dim v_PortType As String = s(1)
                Dim v_PortState As String = s(2)

                m_StatusLED(i).SetLEDState(v_PortType, CInt(v_PortState))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same position-based mapping as msDisplaySWXLEDStatus, applied to the backlight controls.
    ''' </summary>
    Private Sub msDisplaySWXBKLStatus()
        If Me.InvokeRequired Then

            Dim d As New DisplaySWXBKLStatusDelegate(AddressOf msDisplaySWXBKLStatus)
            Me.Invoke(d)

        Else
            For i As Integer = 1 To m_BKLStates.Length
                Dim s() As String = m_BKLStates(i - 1).Split(CChar(":"))
                Dim v_PortType As String = s(1)
                Dim v_PortState As String = s(2)

                m_StatusBKL(i).SetLEDState(v_PortType, CInt(v_PortState))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same validation, command and pause as btnSetIRBID_Click, using "CSWXDID" and the m_SW16
    ''' fields.
    ''' </summary>
    Private Sub btnSetSW16IDClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetSW16ID.Click
        If Not ValidHexChars(txtSW16CFLinkID.Value) Then
            MessageBox.Show("'CFLink ID' must be in Hex value !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtSW16CFLinkID.Focus()
            Exit Sub
        ElseIf txtSW16CFLinkID.Value < 2 Or txtSW16CFLinkID.Value > 239 Then
            MessageBox.Show("'CFLink ID' must be within the range 2 (02) to 239 (EF)!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtSW16CFLinkID.Focus()
            Exit Sub
        ElseIf m_SW16.CFLinkID <> txtSW16CFLinkID.Value Then
            SendToCFLink(BuildCFLinkCommand(m_SW16.CFLinkID, "CSWXDID", Integer2HexString(CInt(txtSW16CFLinkID.Value)) & ":" & txtSW16SerialNo.Text), False)
            Threading.Thread.Sleep(500)
            m_SW16.CFLinkID = CInt(txtSW16CFLinkID.Value)
            m_SelectedNode.Text = "[" & Integer2HexString(CInt(txtSW16CFLinkID.Value)) & "] " & m_SW16.Model
        End If
    End Sub

    ''' <summary>
    ''' Reset takes an empty payload.
    ''' </summary>
    Private Sub btnResetSWX_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnResetSWX.Click
        SendToCFLink(BuildCFLinkCommand(m_SW16.CFLinkID, "TSWXRST", ""), False)

    End Sub

    ''' <summary>
    ''' On, Off and Toggle send "&lt;port label&gt;:1", ":0" or ":T" with "TSWXLED" to the selected
    ''' node's own ID, e.g. "P05:T". Presses while Online is False send nothing.
    ''' </summary>
    Private Sub btnLEDOn_Click(ByVal sender As Status_SW) Handles Status_LED1.OnPressed, Status_LED5.OnPressed, Status_LED4.OnPressed, Status_LED3.OnPressed, Status_LED2.OnPressed, Status_LED16.OnPressed, Status_LED15.OnPressed, Status_LED14.OnPressed, Status_LED13.OnPressed, Status_LED12.OnPressed, Status_LED11.OnPressed, Status_LED10.OnPressed, Status_LED9.OnPressed, Status_LED8.OnPressed, Status_LED7.OnPressed, Status_LED6.OnPressed
        If Online Then
            Dim v_Cmd As String = sender.lblPort.Text & ":" & "1"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXLED", v_Cmd), False)
        End If
    End Sub

    Private Sub btnLEDOff_Click(ByVal sender As Status_SW) Handles Status_LED1.OffPressed, Status_LED5.OffPressed, Status_LED4.OffPressed, Status_LED3.OffPressed, Status_LED2.OffPressed, Status_LED16.OffPressed, Status_LED15.OffPressed, Status_LED14.OffPressed, Status_LED13.OffPressed, Status_LED12.OffPressed, Status_LED11.OffPressed, Status_LED10.OffPressed, Status_LED9.OffPressed, Status_LED8.OffPressed, Status_LED7.OffPressed, Status_LED6.OffPressed
        If Online Then
            Dim v_Cmd As String = sender.lblPort.Text & ":" & "0"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXLED", v_Cmd), False)
        End If
    End Sub

    Private Sub btnLEDToggle_Click(ByVal sender As Status_SW) Handles Status_LED1.TogglePressed, Status_LED5.TogglePressed, Status_LED4.TogglePressed, Status_LED3.TogglePressed, Status_LED2.TogglePressed, Status_LED16.TogglePressed, Status_LED15.TogglePressed, Status_LED14.TogglePressed, Status_LED13.TogglePressed, Status_LED12.TogglePressed, Status_LED11.TogglePressed, Status_LED10.TogglePressed, Status_LED9.TogglePressed, Status_LED8.TogglePressed, Status_LED7.TogglePressed, Status_LED6.TogglePressed
        If Online Then
            Dim v_Cmd As String = sender.lblPort.Text & ":" & "T"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXLED", v_Cmd), False)
        End If
    End Sub

#End Region

End Class
