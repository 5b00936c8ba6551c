' Drives the IO tab of the configuration form, which holds a port grid, per-port status indicators
' and the module-wide report settings. msInitModuleIO builds one grid row and one visible
' indicator per port, and binds the mode and position combo columns to code/description tables.
' The display methods read colon-separated port strings from m_IOPorts and m_IOStates, where
' element 0 names the module as "M" plus its number. They marshal onto the UI thread before
' touching controls. The buttons send query or configure commands through SendToCFLink, addressing
' a CFMini by its own ID and any other module through its owner device plus "M" and its number.
Imports RestSharp
Imports IxdeNex

Partial Public Class frmConfig
   Inherits System.Windows.Forms.Form

#Region "IO Module Events"

   ''' <summary>
   ''' Reformats numeric cell values with the cell's own Style.Format, so the unit text set per row
   ''' appears beside the number. For example, 2.5 in a cell formatted "0.0 (V)" shows as "2.5 (V)".
   ''' </summary>
   Private Sub dgvModuleIO_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvModuleIO.CellFormatting
      If Not IsNothing(e.Value) Then
         If IsNumeric(e.Value) Then
            e.Value = Format(CDbl(e.Value), e.CellStyle.Format)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Matches the combo's display text against the descriptions in msInitModuleIO's table, not
   ''' against the codes. A renamed description there must be renamed here too. It applies the same
   ''' cell locking as the Select Case in msDisplayModuleIOPort.
   ''' </summary>
   Private Sub cboIOFunction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
      Dim cb As ComboBox = TryCast(sender, ComboBox)
      If cb Is Nothing Then Exit Sub

      Dim row As Integer = dgvModuleIO.CurrentRow.Index
      If row <> -1 Then
         ' Reacts only while the current cell is the mode column (index 1).
         If dgvModuleIO.CurrentCell.ColumnIndex = 1 Then
            Dim text As String = cb.Text
            ' These inputs have no threshold, so the minimum-change cell is greyed and locked. Its
            ' format is cleared so any leftover number shows without a unit. Position applies only
            ' to outputs, so it is locked too.
            If text = "Dry Contact Input" OrElse text = "Video Sense Input" Then
               dgvModuleIO.Rows(row).Cells("colIOMinChange").ReadOnly = True
               dgvModuleIO.Rows(row).Cells("colIOMinChange").Style.ForeColor = Color.Gray
               dgvModuleIO.Rows(row).Cells("colIOMinChange").Style.Format = ""
               dgvModuleIO.Rows(row).Cells("colIOPOS").ReadOnly = True
               dgvModuleIO.Rows(row).Cells("colIOPOS").Style.ForeColor = Color.Gray
            ElseIf text = "Resistance Input" Then
               dgvModuleIO.Rows(row).Cells("colIOMinChange").ReadOnly = False
               dgvModuleIO.Rows(row).Cells("colIOMinChange").Style.ForeColor = Color.Black
               dgvModuleIO.Rows(row).Cells("colIOMinChange").Style.Format = "0.0 (kOhm)"
               dgvModuleIO.Rows(row).Cells("colIOPOS").ReadOnly = True
               dgvModuleIO.Rows(row).Cells("colIOPOS").Style.ForeColor = Color.Gray
            ElseIf text = "Analog Voltage Input" Then
               dgvModuleIO.Rows(row).Cells("colIOMinChange").ReadOnly = False
               dgvModuleIO.Rows(row).Cells("colIOMinChange").Style.ForeColor = Color.Black
               dgvModuleIO.Rows(row).Cells("colIOMinChange").Style.Format = "0.0 (V)"
               dgvModuleIO.Rows(row).Cells("colIOPOS").ReadOnly = True
               dgvModuleIO.Rows(row).Cells("colIOPOS").Style.ForeColor = Color.Gray
            ElseIf text = "Digital Voltage Input" Then
               dgvModuleIO.Rows(row).Cells("colIOMinChange").ReadOnly = False
               dgvModuleIO.Rows(row).Cells("colIOMinChange").Style.ForeColor = Color.Black
               dgvModuleIO.Rows(row).Cells("colIOMinChange").Style.Format = "0.0 (V Threshold)"
               dgvModuleIO.Rows(row).Cells("colIOPOS").ReadOnly = True
               dgvModuleIO.Rows(row).Cells("colIOPOS").Style.ForeColor = Color.Gray
            ElseIf text = "LED Output" OrElse text = "External Relay Output" Then
               dgvModuleIO.Rows(row).Cells("colIOMinChange").ReadOnly = True
               dgvModuleIO.Rows(row).Cells("colIOMinChange").Style.ForeColor = Color.Gray
               dgvModuleIO.Rows(row).Cells("colIOMinChange").Style.Format = ""
               dgvModuleIO.Rows(row).Cells("colIOPOS").ReadOnly = False
               dgvModuleIO.Rows(row).Cells("colIOPOS").Style.ForeColor = Color.Black
            End If
         End If
      End If
   End Sub

   ''' <summary>
   ''' Setting ThrowException to False stops the grid from raising its default error dialog. That
   ''' dialog would appear, for example, when a cell holds a mode code that the combo's ValueMember
   ''' list lacks.
   ''' </summary>
   Private Sub dgvModuleIO_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgvModuleIO.DataError
      e.ThrowException = False
   End Sub

   ''' <summary>
   ''' Resets the grid to v_NumPorts rows. m_StatusIO is indexed from 1, so v_NumPorts must not
   ''' exceed MaxIO.
   ''' </summary>
   Private Sub msInitModuleIO(ByVal v_NumPorts As Integer)

      dgvModuleIO.Rows.Clear()

      ' Every indicator is cleared and hidden first, so a module with fewer ports leaves none from
      ' a previous module visible.
      For i As Integer = 1 To MaxIO
         m_StatusIO(i).SetState("", False)
         m_StatusIO(i).Visible = False
      Next


      For i As Integer = 1 To v_NumPorts
         ' Each row starts with mode "D" and threshold and position "0". PadLeft makes port 3
         ' "P03" and port 10 "P10".
         dgvModuleIO.Rows.Add("P" & i.ToString.PadLeft(2, "0"), "D", "0", "0")
         m_StatusIO(i).Visible = True
         m_StatusIO(i).lblPort.Text = "P" & i.ToString.PadLeft(2, "0")
      Next

      Dim moduleIODT As New DataTable
      moduleIODT.Columns.Add("Code", Type.GetType("System.String"))
      moduleIODT.Columns.Add("Desc", Type.GetType("System.String"))

      ' The codes are the values stored in grid cells and carried in port strings. The
      ' descriptions are what the combo shows and what cboIOFunction_SelectedIndexChanged
      ' compares.
      moduleIODT.Rows.Add("D", "Dry Contact Input")
      moduleIODT.Rows.Add("R", "Resistance Input")
      moduleIODT.Rows.Add("A", "Analog Voltage Input")
      moduleIODT.Rows.Add("V", "Digital Voltage Input")
      moduleIODT.Rows.Add("S", "Video Sense Input")
      moduleIODT.Rows.Add("L", "LED Output")
      moduleIODT.Rows.Add("E", "External Relay Output")

      ' With ValueMember "Code" and DisplayMember "Desc", a cell holding "A" displays "Analog
      ' Voltage Input".
      colIOMode.DataSource = moduleIODT
      colIOMode.DataPropertyName = "Code"
      colIOMode.ValueMember = "Code"
      colIOMode.DisplayMember = "Desc"

      Dim posDT As New DataTable
      posDT.Columns.Add("Code", Type.GetType("System.String"))
      posDT.Columns.Add("Desc", Type.GetType("System.String"))
      ' Position is stored as "0" or "1" and shown as OFF or ON.
      posDT.Rows.Add("0", "OFF")
      posDT.Rows.Add("1", "ON")

      colIOPOS.DataSource = posDT
      colIOPOS.DataPropertyName = "Code"
      colIOPOS.ValueMember = "Code"
      colIOPOS.DisplayMember = "Desc"

   End Sub


   ''' <summary>
   ''' Reruns itself through Invoke when called off the UI thread, and does nothing while
   ''' isExporting is set.
   ''' </summary>
   Private Sub msDisplayModuleIO8Info()
      If Me.InvokeRequired Then
         Dim d As New msDisplayModuleIOInfoDelegate(AddressOf msDisplayModuleIO8Info)
         Me.Invoke(d)
      Else
         If isExporting Then Exit Sub

         lblDeviceModel.Text = m_IO8.Model & " :"
         lblDeviceDesc.Text = DeviceLibrary.GetProduct(m_IO8.Model).Desc

         chkIOEnabled.Checked = m_IO8.Enabled
         chkIOReportOnChange.Checked = m_IO8.ReportOnChange
         ' The interval is held in tenths, so 25 shows as "2.5". btnSaveIO_Click multiplies the
         ' entered value back by 10.
         txtIOReportInterval.Text = CStr(m_IO8.ReportInterval / 10)

      End If
   End Sub


   ''' <summary>
   ''' Requires either an IO8 module or a CFMini to be loaded. The port array is taken from
   ''' whichever one matches the selected node's model.
   ''' </summary>
   Private Sub msDisplayModuleIOPort()
      If m_IO8 Is Nothing AndAlso m_CFMini Is Nothing Then Exit Sub

      If InvokeRequired Then
         Dim d As New msDisplayModuleIOPortDelegate(AddressOf msDisplayModuleIOPort)
         Invoke(d)
      Else
         Dim v_IOPorts As DeviceCommon.Port_IO()
         If m_SelectedNode.Tag.Model <> "CFMini" Then
            ' For modules, the data is ignored unless element 0 names the module that is currently
            ' loaded.
            If m_IOPorts(0) <> "M" & m_IO8.ModuleNumber Then
               Exit Sub
            End If
            v_IOPorts = m_IO8.Ports
         Else
            v_IOPorts = m_CFMini.IOPorts
         End If
         Dim strMode As String
         Dim intThres As Integer
         Dim strPOS As String
         Dim strPrts() As String


         ' Each element after 0 is "port:mode:threshold:position", and all four fields are read.
         ' For example, element 3 "P03:A:25:0" fills grid row 2 with mode A and threshold 2.5,
         ' shown "2.5 (V)", and position "0".
         For loopCounter As Integer = 1 To m_IOPorts.Length - 1
            strPrts = m_IOPorts(loopCounter).Split(":")
            strMode = strPrts(1)
            intThres = CInt(strPrts(2))
            strPOS = strPrts(3)

            ' Elements beyond the grid's row count are skipped.
            If dgvModuleIO.RowCount > loopCounter - 1 Then
               dgvModuleIO.Rows(loopCounter - 1).Cells(1).Value = strMode
               dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Value = intThres / 10
               dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").Value = strPOS

               Select Case strMode
                  Case "D", "S"
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").ReadOnly = True
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Style.ForeColor = Color.Gray
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Style.Format = ""
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").ReadOnly = True
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").Style.ForeColor = Color.Gray
                     ' Besides styling the row, the mode is written into the port array by row
                     ' index. D and S both map to DryContactIn, A and V both map to VoltageIn, and
                     ' L and E both map to ExternalRelayOut.
                     v_IOPorts(loopCounter - 1).Mode = DeviceCommon.Port_IO.IOMode.DryContactIn

                  Case "R"
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").ReadOnly = False
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Style.ForeColor = Color.Black
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Style.Format = "0.0 (kOhm)"
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").ReadOnly = True
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").Style.ForeColor = Color.Gray
                     v_IOPorts(loopCounter - 1).Mode = DeviceCommon.Port_IO.IOMode.ResistanceIn

                  Case "A"
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").ReadOnly = False
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Style.ForeColor = Color.Black
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Style.Format = "0.0 (V)"
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").ReadOnly = True
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").Style.ForeColor = Color.Gray
                     v_IOPorts(loopCounter - 1).Mode = DeviceCommon.Port_IO.IOMode.VoltageIn

                  Case "V"
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").ReadOnly = False
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Style.ForeColor = Color.Black
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Style.Format = "0.0 (V Threshold)"
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").ReadOnly = True
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").Style.ForeColor = Color.Gray
                     v_IOPorts(loopCounter - 1).Mode = DeviceCommon.Port_IO.IOMode.VoltageIn

                  Case "L", "E"
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").ReadOnly = True
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Style.ForeColor = Color.Gray
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOMinChange").Style.Format = ""
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").ReadOnly = False
                     dgvModuleIO.Rows(loopCounter - 1).Cells("colIOPOS").Style.ForeColor = Color.Black
                     v_IOPorts(loopCounter - 1).Mode = DeviceCommon.Port_IO.IOMode.ExternalRelayOut
               End Select
            End If

         Next


      End If

   End Sub


   ''' <summary>
   ''' Applies a full status list to the indicators. It runs only when a non-root node with a "MOD-"
   ''' or CFMini model is selected, and for modules only when element 0 matches its module number.
   ''' </summary>
   Private Sub msDisplayModuleIOStatus()
      If Me.InvokeRequired Then
         Dim d As New msDisplayModuleIOStatusDelegate(AddressOf msDisplayModuleIOStatus)
         Me.Invoke(d)
      Else

         If IsNothing(m_SelectedNode) Then Exit Sub
         If m_SelectedNode.Level = 0 Then Exit Sub

         If Not m_SelectedNode.Tag.Model.ToString.Substring(0, 4) = "MOD-" And
            m_SelectedNode.Tag.Model <> "CFMini" Then Exit Sub

         If m_SelectedNode.Tag.Model <> "CFMini" AndAlso _
            m_IOStates(0) <> "M" & m_SelectedNode.Tag.ModuleNumber Then Exit Sub

         Dim strIOMode As String
         Dim strPrts() As String
         Dim strValue As String

         ' Elements are applied by position, so element 1 goes to indicator 1. The list must
         ' therefore start at port 1 with no gaps.
         For loopCounter As Integer = 1 To m_IOStates.Length - 1
            strPrts = m_IOStates(loopCounter).Split(":")
            strIOMode = strPrts(1)
            strValue = strPrts(2)

            m_StatusIO(loopCounter).SetMode(strIOMode, strValue)

         Next

      End If

   End Sub


   ''' <summary>
   ''' Uses the same guards as msDisplayModuleIOStatus, but it locates each indicator by the port
   ''' number in the string instead of by position. This lets a partial list update only the ports
   ''' it names.
   ''' </summary>
   Private Sub msDisplayModuleIOChange()
      If Me.InvokeRequired Then
         Dim d As New msDisplayModuleIOChangeDelegate(AddressOf msDisplayModuleIOChange)
         Me.Invoke(d)
      Else

         If IsNothing(m_SelectedNode) Then Exit Sub
         If m_SelectedNode.Level = 0 Then Exit Sub

         If Not m_SelectedNode.Tag.Model.ToString.Substring(0, 4) = "MOD-" And
            m_SelectedNode.Tag.Model <> "CFMini" Then Exit Sub

         If m_SelectedNode.Tag.Model <> "CFMini" AndAlso _
            m_IOStates(0) <> "M" & m_SelectedNode.Tag.ModuleNumber Then Exit Sub

         Dim strMode As String
         Dim strPrts() As String
         Dim intIOPort As Integer
         Dim strValue As String

         For loopCounter As Integer = 1 To m_IOStates.Length - 1
            strPrts = m_IOStates(loopCounter).Split(":")
            ' For "P05:D:1", Substring(1) of "P05" is "05", so indicator 5 receives mode "D" and
            ' value "1".
            intIOPort = CInt(strPrts(0).Substring(1))
            strMode = strPrts(1)
            strValue = strPrts(2)
            m_StatusIO(intIOPort).SetMode(strMode, strValue)
         Next

      End If

   End Sub

   ''' <summary>
   ''' Sends QIOXCFG. A CFMini is addressed by its own ID with an empty payload; a module goes
   ''' through its owner device's ID with "M" and its number as payload.
   ''' </summary>
   Private Sub btnRefreshIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshIO.Click

      If m_SelectedNode.Tag.Model = "CFMini" Then
         SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QIOXCFG", ""), False)
      Else
         SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "QIOXCFG", "M" & m_SelectedNode.Tag.ModuleNumber), False)
      End If

   End Sub

   Private Sub btnSaveIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveIO.Click

      ' ensure values for report interval are numeric.

      If Not IsNumeric(txtIOReportInterval.Text) Then
         ' Validation stops here, so a non-numeric interval never reaches CSng below.
         MessageBox.Show("'Interval' must be in numeric value !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
         txtIOReportInterval.Focus()
         Exit Sub
      End If

      If m_SelectedNode.Tag.Model = "CFMini" Then
         ' Payload is "enabled:reportOnChange:interval". CheckState converts to 0 for unchecked
         ' and 1 for checked, and the interval is scaled to tenths. For example, both boxes
         ' checked with 2.5 gives "1:1:25".
         SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "CIOXCFG", CStr(chkIOEnabled.CheckState) & ":" & CStr(chkIOReportOnChange.CheckState) & ":" & CStr(CSng(txtIOReportInterval.Text) * 10)), False)
      Else
         ' Uses the same fields as the CFMini form, but prefixed by "M" and the module number and
         ' sent through the owner device's ID.
         SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "CIOXCFG", "M" & m_SelectedNode.Tag.ModuleNumber & ":" & chkIOEnabled.CheckState & ":" & chkIOReportOnChange.CheckState & ":" & CSng(txtIOReportInterval.Text) * 10), False)
      End If

   End Sub

   ''' <summary>
   ''' Sends QIOXPRT with the same addressing as btnRefreshIO_Click.
   ''' </summary>
   Private Sub btnRefreshIOPorts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshIOPorts.Click

      If m_SelectedNode.Tag.Model = "CFMini" Then
         SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QIOXPRT", ""), False)
      Else
         SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.OwnerDevice.CFLinkID, "QIOXPRT", "M" & m_SelectedNode.Tag.ModuleNumber), False)
      End If

   End Sub

#End Region

End Class
