' Handles the I/O and COM port pages of the configuration form. Grid rows become CFLink command
' strings, and the COM grid follows pairing rules between its ports. Saving I/O ports first
' corrects out-of-range Min Change values, then joins the rows into one CIOXPRT payload, sends it,
' resets the I/O grid and asks for status with QIOXSTA. The Status_IO open, close and toggle
' events send TIOXSET for a single port, but only while online. A CFMini node is addressed by its
' own CFLinkID with no module prefix, while other nodes go through their owner device with an "M"
' module-number prefix.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Class Variables"

#End Region

#Region "CFLink - Input/Output"

    ''' <summary>
    ''' Works in two passes over dgvModuleIO, so any Min Change fixed by the first pass is already
    ''' in its cell when the second pass scales and packs it. Sending happens in a fixed order: the
    ''' CIOXPRT configuration, then msInitModuleIO, then the QIOXSTA status query.
    ''' </summary>
    Private Sub btnSaveIOPorts_Click(sender As Object, e As EventArgs) Handles btnSaveIOPorts.Click

        ' I/O Ports
        Dim l_strIOConfig As String = ""
        Dim l_strModIONumPorts As String = ""

        For Each l_objRow As DataGridViewRow In dgvModuleIO.Rows
            ' Only rows in these three modes are checked. Rows in other modes keep whatever Min
            ' Change they hold, and it is still packed in the second pass.
            Select Case l_objRow.Cells("colIOMode").Value
                Case "R", "V", "A" ' If mode=ratiometric or voltage or amplifier, then user must also specify the Min Change value
                    If Not IsValidMinChange(l_objRow.Cells("colIOMinChange").Value) Then
                        MessageBox.Show("IO Port " & l_objRow.Cells("colIOPort").FormattedValue & ": Invalid 'Min Change' value, " & _
                            "so we have automatically set it to 0.1 for you. " & Environment.NewLine & "Allowed range is 0.1 - 10.0", "Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' The user's entry is overwritten and the dialog only reports it. The save
                        ' carries on with 0.1 instead of stopping.
                        l_objRow.Cells("colIOMinChange").Value = 0.1
                    End If
            End Select
        Next

        ' Each row appends "|port:mode:minchange×10:POS", so the payload begins with a separator.
        ' Min Change goes out in tenths: 0.1 becomes 1 and 2.5 becomes 25.
        For Each l_objRow As DataGridViewRow In dgvModuleIO.Rows

            ' Update the LatchPOS hidden value for this port config item
            If l_objRow.Cells("colIOMode").Value = "L" Or l_objRow.Cells("colIOMode").Value = "E" Then
                l_strIOConfig = l_strIOConfig & ":" & l_objRow.Cells("colIOPOS").Value
            End If

            ' <port>:<Mode>:<Min_Change>:<POS>|<port>:<Mode>:<Min_Change>:<POS>
            l_strModIONumPorts = l_strModIONumPorts & "|" & _
                l_objRow.Cells("colIOPort").Value & ":" & _
                l_objRow.Cells("colIOMode").Value & ":" & _
                l_objRow.Cells("colIOMinChange").Value * 10 & ":" & l_objRow.Cells("colIOPOS").Value
        Next

        ' A CFMini is sent its payload directly under its own CFLinkID. Every other node is
        ' reached through its owner device with the module number in front.
        If m_SelectedNode.Tag.Model = "CFMini" Then

            ' Drops the leading "|", so the CFMini payload begins with the first port; for example
            ' "|A|B" becomes "A|B".
            Dim l_strCommand As String = l_strModIONumPorts.Substring(1)
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "CIOXPRT", l_strCommand), False)
            msInitModuleIO(m_CFMini.IONumPorts)
            SendToCFLink(BuildCFLinkCommand(m_CFMini.CFLinkID, "QIOXSTA", ""), False)
            ' Returning here keeps the module path below from also running for a CFMini.
            Return
        End If

        ' For a module, the leading "|" is kept as the separator after the prefix, giving
        ' "M2|port:mode:...". This is the same shape the TIOXSET handlers build.
        Dim l_strPorts As String = "M" & m_SelectedNode.Tag.ModuleNumber & l_strModIONumPorts
        SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "CIOXPRT", l_strPorts), False)
        msInitModuleIO(m_SelectedNode.Tag.NumPorts)
        SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "QIOXSTA", "M" & m_SelectedNode.Tag.ModuleNumber), False)

    End Sub

#End Region

#Region "Status_IO"

    Private Sub StatusIO_OpenPressed(ByVal sender As Status_IO) Handles Status_IO1.OpenPressed, Status_IO2.OpenPressed, Status_IO3.OpenPressed, Status_IO4.OpenPressed, Status_IO5.OpenPressed, Status_IO6.OpenPressed, Status_IO7.OpenPressed, Status_IO8.OpenPressed

        ' While offline, the press is ignored and nothing is sent.
        If Online = False Then Return

        If m_SelectedNode.Tag.Model = "CFMini" Then
            ' ":0" is sent for open, matching ":1" for close and ":T" for toggle in the sibling
            ' handlers. The port label text goes out exactly as displayed.
            Dim l_strCommand As String = sender.lblPort.Text & ":0"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TIOXSET", l_strCommand), False)
        Else
            ' A module port is addressed as "M<module>|<port>:<state>" through the owner device's
            ' CFLinkID.
            Dim l_strCommand As String = "M" & m_SelectedNode.Tag.ModuleNumber & "|" & sender.lblPort.Text & ":0"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "TIOXSET", l_strCommand), False)
        End If

    End Sub

    Private Sub StatusIO_ClosePressed(ByVal sender As Status_IO) Handles Status_IO1.ClosePressed, Status_IO2.ClosePressed, Status_IO3.ClosePressed, Status_IO4.ClosePressed, Status_IO5.ClosePressed, Status_IO6.ClosePressed, Status_IO7.ClosePressed, Status_IO8.ClosePressed

        If Online = False Then Return

        If m_SelectedNode.Tag.Model = "CFMini" Then
            Dim l_strCommand As String = sender.lblPort.Text & ":1"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TIOXSET", l_strCommand), False)
        Else
            Dim l_strCommand As String = "M" & m_SelectedNode.Tag.ModuleNumber & "|" & sender.lblPort.Text & ":1"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "TIOXSET", l_strCommand), False)
        End If

    End Sub

    Private Sub StatusIO_TogglePressed(ByVal sender As Status_IO) Handles Status_IO1.TogglePressed, Status_IO2.TogglePressed, Status_IO3.TogglePressed, Status_IO4.TogglePressed, Status_IO5.TogglePressed, Status_IO6.TogglePressed, Status_IO7.TogglePressed, Status_IO8.TogglePressed

        If Online = False Then Return

        If m_SelectedNode.Tag.Model = "CFMini" Then
            Dim l_strCommand As String = sender.lblPort.Text & ":T"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TIOXSET", l_strCommand), False)
        Else
            Dim l_strCommand As String = "M" & m_SelectedNode.Tag.ModuleNumber & "|" & sender.lblPort.Text & ":T"
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "TIOXSET", l_strCommand), False)
        End If

    End Sub

#End Region

#Region "COM Port"

    ''' <summary>
    ''' Attached only to the combo editor of colCOMMode, so it runs as the user picks a mode, before
    ''' the cell commits. It reads the editor's display text, which is why it compares against
    ''' descriptions such as "RS232" and not codes such as "232".
    ''' </summary>
    Private Sub cboCOMMode_SelectedIndexChanged(sender As Object, e As EventArgs)

        Dim l_cboComboBox As ComboBox = TryCast(sender, ComboBox)
        If l_cboComboBox Is Nothing Then Return

        Dim l_intRowInt = dgvModuleCOM.CurrentRow.Index
        If l_intRowInt = -1 Then Return

        ' Switching a port to OFF resets its line settings to the same defaults msInitModuleCOM
        ' gives new rows.
        If l_cboComboBox.Text = "OFF" Then

            dgvModuleCOM.Rows(l_intRowInt).Cells("colCOMBaud").Value = "9600"
            dgvModuleCOM.Rows(l_intRowInt).Cells("colCOMDataBits").Value = "8"
            dgvModuleCOM.Rows(l_intRowInt).Cells("colCOMParity").Value = "N"
            dgvModuleCOM.Rows(l_intRowInt).Cells("colCOMStopBits").Value = "1"
            dgvModuleCOM.Rows(l_intRowInt).Cells("colCOMFlowControl").Value = "0"
            ' Rows 0 and 2 (P01, P03) each govern the row after them (P02, P04). Turning the lead
            ' port off therefore releases its partner's mode cell.
            If l_intRowInt = 0 Or l_intRowInt = 2 Then dgvModuleCOM.Rows(l_intRowInt + 1).Cells("colCOMMode").ReadOnly = False

        Else

            If l_intRowInt = 0 Or l_intRowInt = 2 Then

                ' VB's And binds tighter than Or, so this reads as (RS232 with flow control 1) or
                ' either RS485 mode. Any of these claims the partner port, which is forced to OFF
                ' and locked.
                If l_cboComboBox.Text = "RS232" And dgvModuleCOM.Item("colCOMFlowControl", l_intRowInt).Value = 1 Or _
                l_cboComboBox.Text = "Half-duplex RS485" Or l_cboComboBox.Text = "Full-duplex RS485 or RS422" Then

                    dgvModuleCOM.Rows(l_intRowInt + 1).Cells("colCOMMode").Value = "OFF"
                    dgvModuleCOM.Rows(l_intRowInt + 1).Cells("colCOMMode").ReadOnly = True
                Else
                    ' Any other mode, such as RS232 with flow control 0, leaves the partner free
                    ' to edit.
                    dgvModuleCOM.Rows(l_intRowInt + 1).Cells("colCOMMode").ReadOnly = False
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs as flow control is picked in the editor, and only when the lead port's stored mode code
    ''' is "232". Flow control "1" then locks P02 or P04, and "0" unlocks it. Unlike the mode
    ''' handler, it does not force the partner to OFF.
    ''' </summary>
    Private Sub cboCOMFlowControl_SelectedIndexChanged(sender As Object, e As EventArgs)

        Dim l_cboComboBox As ComboBox = TryCast(sender, ComboBox)
        If l_cboComboBox Is Nothing Then Return

        Dim l_intRowInt = dgvModuleCOM.CurrentRow.Index
        If l_intRowInt = -1 Then Return

        If (l_intRowInt = 0 Or l_intRowInt = 2) AndAlso dgvModuleCOM.Item("colCOMMode", l_intRowInt).Value = "232" Then

            If l_cboComboBox.Text = "1" Then
                dgvModuleCOM.Rows(l_intRowInt + 1).Cells("colCOMMode").ReadOnly = True
            Else
                dgvModuleCOM.Rows(l_intRowInt + 1).Cells("colCOMMode").ReadOnly = False
            End If

        End If

    End Sub

    Private Sub gridModuleCOM_EditingControlShowing(ByVal sender As [Object], ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvModuleCOM.EditingControlShowing

        Dim l_cboModeEditor As ComboBox = TryCast(e.Control, ComboBox)

        If l_cboModeEditor IsNot Nothing Then
            ' The grid reuses its editing control for every combo column, so remove the handler
            ' before adding it, and add it only for the column it serves. Otherwise each edit would
            ' attach another copy, and a baud or parity choice would run the mode handler.
            RemoveHandler l_cboModeEditor.SelectedIndexChanged, AddressOf cboCOMMode_SelectedIndexChanged
            If dgvModuleCOM.CurrentCell.OwningColumn.Name = "colCOMMode" Then AddHandler l_cboModeEditor.SelectedIndexChanged, AddressOf cboCOMMode_SelectedIndexChanged
        End If

        ' This is the same editor instance as above. The flow-control handler is likewise removed
        ' every time and re-added only for colCOMFlowControl, so at most one copy is attached.
        Dim l_cboFlowControlEditor As ComboBox = TryCast(e.Control, ComboBox)

        If l_cboFlowControlEditor IsNot Nothing Then
            RemoveHandler l_cboFlowControlEditor.SelectedIndexChanged, AddressOf cboCOMFlowControl_SelectedIndexChanged
            If dgvModuleCOM.CurrentCell.OwningColumn.Name = "colCOMFlowControl" Then AddHandler l_cboFlowControlEditor.SelectedIndexChanged, AddressOf cboCOMFlowControl_SelectedIndexChanged
        End If

    End Sub

    Private Sub dgvModuleCOM_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgvModuleCOM.DataError
        ' Stops the grid from throwing on data errors, such as a cell value missing from its combo
        ' list; the error is dropped without a message.
        e.ThrowException = False
    End Sub

    ''' <summary>
    ''' Checks the text being committed (FormattedValue, the description) against the stored codes
    ''' of other rows. On a conflict it cancels, which keeps the cell in edit mode.
    ''' </summary>
    Private Sub dgvModuleCOM_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgvModuleCOM.CellValidating

        Dim l_strHeading = dgvModuleCOM.Columns(e.ColumnIndex).Name

        If l_strHeading = "colCOMMode" Then

            ' Rows 1 and 3 are P02 and P04. They may not themselves use RS485/RS422, or RS232
            ' together with flow control 1.
            If e.RowIndex = 1 Or e.RowIndex = 3 Then
                If (e.FormattedValue = "RS232" And dgvModuleCOM.Item("colCOMFlowControl", e.RowIndex).Value = 1) Or (e.FormattedValue = "Half-duplex RS485") Or (e.FormattedValue = "Full-duplex RS485 or RS422") Then
                    Dim l_strError As String = e.FormattedValue
                    ' For RS232, " RTS/CTS " is added to the message, because only the flow
                    ' control 1 variant is rejected.
                    If e.FormattedValue = "RS232" Then l_strError = e.FormattedValue & " RTS/CTS "

                    MessageBox.Show(l_strError & " is not valid for port P02 and P04 !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

            ' Individual row validation
            If e.RowIndex = 0 Or e.RowIndex = 1 Then
                ' RS232 on P01 or P02 is rejected while row 2 (P03) holds the stored code 485H or
                ' 4XXF.
                If e.FormattedValue = "RS232" AndAlso (dgvModuleCOM.Item("colCOMMode", 2).Value = "485H" Or dgvModuleCOM.Item("colCOMMode", 2).Value = "4XXF") Then

                    MessageBox.Show("When using any RS232 mode in combination with RS485 or RS422, " & vbNewLine & _
                                    "the RS232 must be on ports P03 and/or P04.", "Error", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

            ' Same rule checked from the other side: RS485/RS422 on P03 while P01 or P02 is
            ' already RS232.
            If e.RowIndex = 2 AndAlso (e.FormattedValue = "Half-duplex RS485" Or e.FormattedValue = "Full-duplex RS485 or RS422") AndAlso (dgvModuleCOM.Item("colCOMMode", 0).Value = "232" Or dgvModuleCOM.Item("colCOMMode", 1).Value = "232") Then

                MessageBox.Show("When using any RS232 mode in combination with RS485 or RS422, " & vbNewLine & _
                                "the RS232 must be on ports P03 and/or P04.", "Error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the COM grid with one row per port, each starting at OFF, 9600, 8, N, 1 with flow
    ''' control 0. It then binds each combo column to a Code/Desc table. The grid stores the Code
    ''' (for example "485H") and shows the Desc (for example "Half-duplex RS485"), which is why the
    ''' handlers compare stored values with codes and edited text with descriptions.
    ''' </summary>
    Private Sub msInitModuleCOM(ByVal v_NumPorts As Integer)

        ' COM Ports Tab

        dgvModuleCOM.Rows.Clear()

        Dim i As Integer

        For i = 1 To v_NumPorts
            ' PadLeft gives two-digit names: port 1 becomes "P01" and port 12 becomes "P12".
            dgvModuleCOM.Rows.Add("P" & i.ToString.PadLeft(2, "0"c), "OFF", "9600", "8", "N", "1", "0")
        Next

        Dim l_tblMode As New DataTable
        l_tblMode.Columns.Add("Code", Type.[GetType]("System.String"))
        l_tblMode.Columns.Add("Desc", Type.[GetType]("System.String"))
        l_tblMode.Rows.Add("OFF", "OFF")
        l_tblMode.Rows.Add("232", "RS232")
        l_tblMode.Rows.Add("485H", "Half-duplex RS485")
        l_tblMode.Rows.Add("4XXF", "Full-duplex RS485 or RS422")
        colCOMMode.DataSource = l_tblMode
        colCOMMode.DataPropertyName = "Code"
        colCOMMode.ValueMember = "Code"
        colCOMMode.DisplayMember = "Desc"

        Dim l_tblBaud As DataTable
        l_tblBaud = New DataTable()
        l_tblBaud.Columns.Add("Code", Type.[GetType]("System.String"))
        l_tblBaud.Columns.Add("Desc", Type.[GetType]("System.String"))
        l_tblBaud.Rows.Add("100", "100")
        l_tblBaud.Rows.Add("300", "300")
        l_tblBaud.Rows.Add("600", "600")
        l_tblBaud.Rows.Add("1200", "1200")
        l_tblBaud.Rows.Add("2400", "2400")
        l_tblBaud.Rows.Add("4800", "4800")
        l_tblBaud.Rows.Add("9600", "9600")
        l_tblBaud.Rows.Add("14400", "14400")
        l_tblBaud.Rows.Add("19200", "19200")
        l_tblBaud.Rows.Add("38400", "38400")
        l_tblBaud.Rows.Add("57600", "57600")
        l_tblBaud.Rows.Add("115200", "115200")
        l_tblBaud.Rows.Add("128000", "128000")
        l_tblBaud.Rows.Add("256000", "256000")
        colCOMBaud.DataSource = l_tblBaud
        colCOMBaud.DataPropertyName = "Code"
        colCOMBaud.ValueMember = "Code"
        colCOMBaud.DisplayMember = "Desc"

        Dim l_tblParity As New DataTable
        l_tblParity.Columns.Add("Code", Type.[GetType]("System.String"))
        l_tblParity.Columns.Add("Desc", Type.[GetType]("System.String"))
        l_tblParity.Rows.Add("N", "NONE")
        l_tblParity.Rows.Add("O", "ODD")
        l_tblParity.Rows.Add("E", "EVEN")
        colCOMParity.DataSource = l_tblParity
        colCOMParity.DataPropertyName = "Code"
        colCOMParity.ValueMember = "Code"
        colCOMParity.DisplayMember = "Desc"

        Dim l_tblStopBits As New DataTable
        l_tblStopBits.Columns.Add("Code", Type.[GetType]("System.String"))
        l_tblStopBits.Columns.Add("Desc", Type.[GetType]("System.String"))
        l_tblStopBits.Rows.Add("1", "1")
        l_tblStopBits.Rows.Add("2", "2")
        colCOMStopBits.DataSource = l_tblStopBits
        colCOMStopBits.DataPropertyName = "Code"
        colCOMStopBits.ValueMember = "Code"
        colCOMStopBits.DisplayMember = "Desc"

        Dim l_tblFlowControl As New DataTable
        l_tblFlowControl.Columns.Add("Code", Type.[GetType]("System.String"))
        l_tblFlowControl.Columns.Add("Desc", Type.[GetType]("System.String"))
        l_tblFlowControl.Rows.Add("0", "0")
        l_tblFlowControl.Rows.Add("1", "1")
        colCOMFlowControl.DataSource = l_tblFlowControl
        colCOMFlowControl.DataPropertyName = "Code"
        colCOMFlowControl.ValueMember = "Code"
        colCOMFlowControl.DisplayMember = "Desc"

        ' All MaxCOM status panels are cleared and hidden first. A module with fewer ports than
        ' the previous one therefore leaves no stale panels showing.
        For i = 1 To MaxCOM
            m_StatusCOM(i).cboPort.Items.Clear()
            m_StatusCOM(i).txtData.Clear()
            m_StatusCOM(i).Visible = False
        Next

        ' Panel i is shown with every port P01..Pn in its list and starts on its own port at
        ' SelectedIndex i - 1; for example, panel 3 selects "P03".
        For i = 1 To v_NumPorts

            m_StatusCOM(i).Visible = True

            Dim k As Integer
            For k = 1 To v_NumPorts
                m_StatusCOM(i).cboPort.Items.Add("P" & k.ToString.PadLeft(2, "0"c))
            Next
            m_StatusCOM(i).cboPort.SelectedIndex = i - 1
        Next

    End Sub

End Class
