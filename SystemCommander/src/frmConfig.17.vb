' Turns button presses on switch-panel status controls into text commands for the selected node,
' and manages the notification-target grid and the IR file list on the configuration form. Each
' switch handler reads shared parameter boxes on the form and builds a colon-separated parameter
' string that starts with the pressing control's port label. It sends that string only while
' Online. The target grid gets one row per target type the node's model supports in msTGTInit;
' msDisplayTGT fills it from m_TGT, the refresh button queries it and the save button writes it
' back once every row passes validation. The IR section adds, removes and clears top-level nodes
' in treeIRM, and reruns the tree's selection handler so the parts of the form tied to the tree
' keep up.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "SWITCH Controls"
    ''' <summary>
    ''' One handler serves all sixteen LED controls, and the sender's lblPort text tells which port
    ''' is meant. Pulse length is scaled by ten, so port label 3 with a length of 0.5 gives "3:P:5".
    ''' That string goes out with the "TSWXLED" command to the selected node's ID.
    ''' </summary>
    Private Sub btnLEDPulse_Click(ByVal sender As Status_SW) _
                                    Handles Status_LED1.PulsePressed, Status_LED2.PulsePressed, Status_LED3.PulsePressed, Status_LED4.PulsePressed, Status_LED5.PulsePressed, Status_LED6.PulsePressed, Status_LED7.PulsePressed, Status_LED8.PulsePressed, Status_LED9.PulsePressed, Status_LED10.PulsePressed, _
                                            Status_LED11.PulsePressed, Status_LED12.PulsePressed, Status_LED13.PulsePressed, Status_LED14.PulsePressed, Status_LED15.PulsePressed, Status_LED16.PulsePressed

        If Online Then
            Dim vCommand As String = sender.lblPort.Text & ":P:" & Convert.ToSingle(txtSWPulseLength.Value) * 10
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXLED", vCommand), False)
        End If
    End Sub

    ''' <summary>
    ''' Blink fields follow a fixed order: min, max, on time, off time, count. Only the two times
    ''' are scaled by ten; port 2, min 0, max 100, on 1.5, off 0.5 and count 3 give
    ''' "2:B:0:100:15:5:3".
    ''' </summary>
    Private Sub btnLEDBlink_Click(ByVal sender As Status_SW) _
                                   Handles Status_LED1.BlinkPressed, Status_LED2.BlinkPressed, Status_LED3.BlinkPressed, Status_LED4.BlinkPressed, Status_LED5.BlinkPressed, Status_LED6.BlinkPressed, Status_LED7.BlinkPressed, Status_LED8.BlinkPressed, Status_LED9.BlinkPressed, Status_LED10.BlinkPressed, _
                                           Status_LED11.BlinkPressed, Status_LED12.BlinkPressed, Status_LED13.BlinkPressed, Status_LED14.BlinkPressed, Status_LED15.BlinkPressed, Status_LED16.BlinkPressed
        If Online Then
            Dim vCommand As String = sender.lblPort.Text & ":B:" & Convert.ToInt32(txtSWBlinkMIN.Value) & ":" & Convert.ToInt32(txtSWBlinkMAX.Value) & ":" & _
                    Convert.ToSingle(txtSWBlinkTimeOn.Value) * 10 & ":" & Convert.ToSingle(txtSWBlinkTimeOff.Value) * 10 & ":" & Convert.ToInt32(txtSWBlinkCOUNT.Value)
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXLED", vCommand), False)
        End If
    End Sub

    ''' <summary>
    ''' Dim uses the same five-field layout as blink, but reads the dim boxes and uses the "D" mode
    ''' letter.
    ''' </summary>
    Private Sub btnLEDDim_Click(ByVal sender As Status_SW) _
                                   Handles Status_LED1.DimPressed, Status_LED2.DimPressed, Status_LED3.DimPressed, Status_LED4.DimPressed, Status_LED5.DimPressed, Status_LED6.DimPressed, Status_LED7.DimPressed, Status_LED8.DimPressed, Status_LED9.DimPressed, Status_LED10.DimPressed, _
                                           Status_LED11.DimPressed, Status_LED12.DimPressed, Status_LED13.DimPressed, Status_LED14.DimPressed, Status_LED15.DimPressed, Status_LED16.DimPressed
        If Online Then
            Dim vCommand As String = sender.lblPort.Text & ":D:" & Convert.ToInt32(txtSWDimMIN.Value) & ":" & Convert.ToInt32(txtSWDimMAX.Value) & ":" & _
                                                Convert.ToSingle(txtSWDimTimeOn.Value) * 10 & ":" & Convert.ToSingle(txtSWDimTimeOff.Value) * 10 & ":" & Convert.ToInt32(txtSWDimCOUNT.Value)
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXLED", vCommand), False)
        End If
    End Sub

    ''' <summary>
    ''' Ramp sends a target level and a time scaled by ten, so level 50 over 2.5 ends in ":R:50:25".
    ''' </summary>
    Private Sub btnLEDRamp_Click(ByVal sender As Status_SW) _
                               Handles Status_LED1.RampPressed, Status_LED2.RampPressed, Status_LED3.RampPressed, Status_LED4.RampPressed, Status_LED5.RampPressed, Status_LED6.RampPressed, Status_LED7.RampPressed, Status_LED8.RampPressed, Status_LED9.RampPressed, Status_LED10.RampPressed, _
                                       Status_LED11.RampPressed, Status_LED12.RampPressed, Status_LED13.RampPressed, Status_LED14.RampPressed, Status_LED15.RampPressed, Status_LED16.RampPressed
        If Online Then
            Dim vCommand As String = sender.lblPort.Text & ":R:" & Convert.ToInt32(txtSWRampLevel.Value) & ":" & Convert.ToSingle(txtSWRampTime.Value) * 10
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXLED", vCommand), False)
        End If
    End Sub

    ''' <summary>
    ''' The backlight handlers send "TSWXBKL" instead of "TSWXLED". They read the same parameter
    ''' boxes as the LED handlers, so one setting drives both groups.
    ''' </summary>
    Private Sub btnBKLOn_Click(ByVal sender As Status_SW) _
                              Handles Status_BKL1.OnPressed, Status_BKL2.OnPressed, Status_BKL3.OnPressed, Status_BKL4.OnPressed

        If Online Then
            ' "1" switches the backlight on, "0" below switches it off and "T" toggles it; no
            ' further fields follow.
            Dim vCommand As String = sender.lblPort.Text & ":1"
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXBKL", vCommand), False)
        End If
    End Sub

    Private Sub btnBKLOff_Click(ByVal sender As Status_SW) _
                                 Handles Status_BKL1.OffPressed, Status_BKL2.OffPressed, Status_BKL3.OffPressed, Status_BKL4.OffPressed

        If Online Then
            Dim vCommand As String = sender.lblPort.Text & ":0"
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXBKL", vCommand), False)
        End If
    End Sub

    Private Sub btnBKLToggle_Click(ByVal sender As Status_SW) _
                                    Handles Status_BKL1.TogglePressed, Status_BKL2.TogglePressed, Status_BKL3.TogglePressed, Status_BKL4.TogglePressed

        If Online Then
            Dim vCommand As String = sender.lblPort.Text & ":T"
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXBKL", vCommand), False)
        End If
    End Sub

    Private Sub btnBKLPulse_Click(ByVal sender As Status_SW) _
                               Handles Status_BKL1.PulsePressed, Status_BKL2.PulsePressed, Status_BKL3.PulsePressed, Status_BKL4.PulsePressed
        If Online Then
            Dim vCommand As String = sender.lblPort.Text & ":P:" & Convert.ToSingle(txtSWPulseLength.Value) * 10
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXBKL", vCommand), False)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the LED blink, this string stops after the off time and has no count field.
    ''' </summary>
    Private Sub btnBKLBlink_Click(ByVal sender As Status_SW) _
                                   Handles Status_BKL1.BlinkPressed, Status_BKL2.BlinkPressed, Status_BKL3.BlinkPressed, Status_BKL4.BlinkPressed
        If Online Then
            Dim vCommand As String = sender.lblPort.Text & ":B:" & Convert.ToInt32(txtSWBlinkMIN.Value) & ":" & Convert.ToInt32(txtSWBlinkMAX.Value) & ":" & _
                Convert.ToSingle(txtSWBlinkTimeOn.Value) * 10 & ":" & Convert.ToSingle(txtSWBlinkTimeOff.Value) * 10
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXBKL", vCommand), False)
        End If
    End Sub

    ''' <summary>
    ''' This uses the same four-field layout as the backlight blink, with no count.
    ''' </summary>
    Private Sub btnBKLDim_Click(ByVal sender As Status_SW) _
                               Handles Status_BKL1.DimPressed, Status_BKL2.DimPressed, Status_BKL3.DimPressed, Status_BKL4.DimPressed
        If Online Then
            Dim vCommand As String = sender.lblPort.Text & ":D:" & Convert.ToInt32(txtSWDimMIN.Value) & ":" & Convert.ToInt32(txtSWDimMAX.Value) & ":" & _
                                                Convert.ToSingle(txtSWDimTimeOn.Value) * 10 & ":" & Convert.ToSingle(txtSWDimTimeOff.Value) * 10
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXBKL", vCommand), False)
        End If
    End Sub

    Private Sub btnBKLRamp_Click(ByVal sender As Status_SW) _
                               Handles Status_BKL1.RampPressed, Status_BKL2.RampPressed, Status_BKL3.RampPressed, Status_BKL4.RampPressed

        If Online Then
            Dim vCommand As String = sender.lblPort.Text & ":R:" & Convert.ToInt32(txtSWRampLevel.Value) & ":" & Convert.ToSingle(txtSWRampTime.Value) * 10
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "TSWXBKL", vCommand), False)
        End If
    End Sub

#End Region

#Region "TARGETS"
    ''' <summary>
    ''' Rebuilds the target grid for the node's model, with one row per target type and only the
    ''' first cell set. The refresh and save handlers put these same type codes into their command
    ''' names. A model not listed here leaves the grid empty.
    ''' </summary>
    Private Sub msTGTInit(ByVal v_Node As TreeNode)
        ' Grid changes must run on the UI thread, so a call from another thread re-enters this
        ' method through Invoke and blocks until it finishes.
        If Me.InvokeRequired Then
            Dim x As New InitTGTDelegate(AddressOf msTGTInit)
            Me.Invoke(x, New Object() {v_Node})
        Else
            dgvTGT.Rows.Clear()

            Select Case v_Node.Tag.Model
                Case "LANBridge"
                    dgvTGT.Rows.Add("LAN")
                Case "MOD4", "DIN-MOD4"
                    dgvTGT.Rows.Add("MOD")
                    dgvTGT.Rows.Add("IOX")
                    dgvTGT.Rows.Add("COM")
                    dgvTGT.Rows.Add("RLY")
                Case "CFMini"
                    dgvTGT.Rows.Add("MIN")
                    dgvTGT.Rows.Add("IOX")
                Case "IRBlaster"
                    dgvTGT.Rows.Add("IRB")
                Case "SW16"
                    dgvTGT.Rows.Add("SWX")
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Copies the five IDs in m_TGT into the row whose type cell equals v_Command. m_TGT must
    ''' already hold the values for that type when this is called.
    ''' </summary>
    Private Sub msDisplayTGT(ByVal v_Command As String)
        If Me.InvokeRequired Then
            Dim x As New DisplayTGTDelegate(AddressOf msDisplayTGT)
            Me.Invoke(x, New Object() {v_Command})
        Else
            ' The loop stops at the first matching row. If reading a cell fails, the exception is
            ' swallowed and that index is skipped, leaving that row as it was.
            For i = 0 To dgvTGT.RowCount
                Try
                    If dgvTGT(0, i).Value = v_Command Then
                        dgvTGT(1, i).Value = m_TGT(0)
                        dgvTGT(2, i).Value = m_TGT(1)
                        dgvTGT(3, i).Value = m_TGT(2)
                        dgvTGT(4, i).Value = m_TGT(3)
                        dgvTGT(5, i).Value = m_TGT(4)
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Typed IDs are forced to upper case so the save handler's text comparisons, such as against
    ''' "XX" or IDs already entered, match however the user typed them.
    ''' </summary>
    Private Sub dgvTGT_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvTGT.EditingControlShowing
        If TypeOf e.Control Is TextBox Then
            CType(e.Control, TextBox).CharacterCasing = CharacterCasing.Upper
        End If
    End Sub

    ''' <summary>
    ''' Sends one query per row type that msTGTInit creates for the same model, each with an empty
    ''' parameter string. The query name is "Q" plus the type code plus "TGT", so the MOD row uses
    ''' QMODTGT.
    ''' </summary>
    Private Sub btnRefreshTGT_Click(sender As Object, e As EventArgs) Handles btnRefreshTGT.Click
        Select Case m_SelectedNode.Tag.Model
            Case "LANBridge"
                SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QLANTGT", ""), False)
            Case "MOD4", "DIN-MOD4"
                SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QMODTGT", ""), False)
                SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QIOXTGT", ""), False)
                SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QCOMTGT", ""), False)
                SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QRLYTGT", ""), False)
            Case "CFMini"
                SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QMINTGT", ""), False)
                SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QIOXTGT", ""), False)
            Case "IRBlaster"
                SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QIRBTGT", ""), False)
            Case "SW16"
                SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "QSWXTGT", ""), False)
        End Select
    End Sub

    ''' <summary>
    ''' Every row is validated before anything is sent, so one bad cell anywhere stops the whole
    ''' save before any command goes out. The offending cell is selected so the user can find it.
    ''' </summary>
    Private Sub btnSaveTGT_Click(sender As Object, e As EventArgs) Handles btnSaveTGT.Click
        Dim vCommand As String
        Dim vParams As String

        Dim vIDList As New List(Of String)
        ' The node's own ID is turned into hex text once, so each entered ID can be compared with
        ' it as a string.
        Dim vCurrID As String = CommonCode.Integer2HexString(m_SelectedNode.Tag.CFLinkID)

        ' ---------- check values in TGT Grid ----------
        For Each vRow As DataGridViewRow In dgvTGT.Rows
            ' The duplicate list is reset for each row, so the same ID may appear in different
            ' rows but not twice in one row.
            vIDList.Clear()

            ' Columns 1 to 5 are the five ID cells. "XX" and "00" both mean an empty slot: they
            ' skip the other checks and are not added to the duplicate list, so a row may have
            ' several empty slots.
            For cell As Integer = 1 To 5
                ' --- ID can not be blank ---
                If vRow.Cells(cell).FormattedValue = "" Then
                    MessageBox.Show("'CFLink ID " & cell & "' must be not be blank !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    vRow.Cells(cell).Selected = True
                    Return
                End If
                ' --- process "XX" or "00" as blank ID ---
                If vRow.Cells(cell).FormattedValue = "XX" Or vRow.Cells(cell).FormattedValue = "00" Then    ' (Blank)
                Else
                    ' --- Must be Hex value ---
                    If Not CommonCode.ValidHexChars(vRow.Cells(cell).Value) Then
                        MessageBox.Show("'CFLink ID " & cell & "' must be in Hex value !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        vRow.Cells(cell).Selected = True
                        Return
                    End If
                    ' --- ID Must be 02 to EF, or FF ---
                    If Not CommonCode.HexString2Integer(vRow.Cells(cell).FormattedValue) = 255 And (CommonCode.HexString2Integer(vRow.Cells(cell).FormattedValue) < 2 Or CommonCode.HexString2Integer(vRow.Cells(cell).FormattedValue) > 239) Then
                        ' The test accepts 255 outright and otherwise only 2 to 239. "01" (1) and
                        ' "F0" (240) land here, while "02", "EF" and "FF" pass.
                        MessageBox.Show("'CFLink ID " & cell & "' must be within the range 2 (02) to 239 (EF), or 255 (FF)!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        vRow.Cells(cell).Selected = True
                        Return
                    End If
                    ' --- Check ID already in list ---
                    Dim vValue As String = vRow.Cells(cell).FormattedValue
                    '    --- ID cannot be used multiple times per target ---
                    If vIDList.Exists(Function(x As String) x = vValue) Then
                        ' Only IDs already accepted earlier in this row are in the list, so the
                        ' second copy of a value is the cell that gets selected.
                        MessageBox.Show("The same ID cannot exist twice in the one command !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        vRow.Cells(cell).Selected = True
                        Return
                    End If
                    '    --- Device cannot target it's self ---
                    If vValue = vCurrID Then
                        MessageBox.Show("Target ID's cannot be the same as the ID of device being configured !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        vRow.Cells(cell).Selected = True
                        Return
                    End If
                    vIDList.Add(vRow.Cells(cell).FormattedValue)
                End If
            Next
        Next


        ' ---------- Build and send commands to current node ----------
        For Each vRow As DataGridViewRow In dgvTGT.Rows
            ' The command and parameters come from named columns. A MOD row holding 05, XX, XX,
            ' XX, XX becomes command "CMODTGT" with "05:XX:XX:XX:XX", and empty-slot markers are
            ' sent as typed.
            vCommand = "C" & vRow.Cells("colTGTType").FormattedValue & "TGT"
            vParams = vRow.Cells("colTGTID1").Value & ":" & vRow.Cells("colTGTID2").Value & ":" & vRow.Cells("colTGTID3").Value & ":" & vRow.Cells("colTGTID4").Value & ":" & vRow.Cells("colTGTID5").Value

            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, vCommand, vParams), False)
        Next
    End Sub

    Private Sub LinkTGT_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkTGT.LinkClicked
        ' Opens the help page with the system's default handler for the address.
        System.Diagnostics.Process.Start("http://www.vendor-docs.example/wiki2/hardware/cflink/notification-targets")
    End Sub
#End Region


#Region "IR Manager"
    ''' <summary>
    ''' Looks only at top-level nodes for one whose tag has the given file name. If none match, the
    ''' loop falls through and the function returns the Boolean default, False.
    ''' </summary>
    Private Function msIRMNodeExist(ByVal vFileName As String) As Boolean
        For Each vNode As TreeNode In treeIRM.Nodes
            If vNode.Level = 0 Then
                If vNode.Tag.FileName = vFileName Then
                    Return True
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Each selected file is converted and given its bare name, without the directory, before its
    ''' node is added, so the tree shows file names only.
    ''' </summary>
    Private Sub btnIRMAddFile_Click(sender As Object, e As EventArgs) Handles btnIRMAddFile.Click
        Dim vIRFile As New IxdeNex.IRFile

        dlgOpenFile.Title = "Select QuameDex IR File"
        dlgOpenFile.Filter = "QuameDex IR Files|*.cfir"
        dlgOpenFile.Multiselect = True

        If dlgOpenFile.ShowDialog() = DialogResult.OK Then
            For Each vFileName As String In dlgOpenFile.FileNames
                vIRFile = ConvertIRDeviceFileToIRFile(vFileName)
                vIRFile.FileName = My.Computer.FileSystem.GetName(vFileName)
                msIRMTreeAddNode(vIRFile)
            Next
        End If

        ' Multiselect is switched back off so later uses of the shared dialog pick a single file.
        dlgOpenFile.Multiselect = False
    End Sub

    Private Sub btnIRMRemove_Click(sender As Object, e As EventArgs) Handles btnIRMRemove.Click
        If treeIRM.SelectedNode IsNot Nothing Then
            treeIRM.SelectedNode.Remove()
            ' The selection handler is called directly with Nothing as its event args, so the
            ' parts of the form tied to the tree follow the removal; that handler must accept a
            ' missing e.
            treeIRM_AfterSelect(treeIRM, Nothing)
        End If
    End Sub

    Private Sub btnIRMClear_Click(sender As Object, e As EventArgs) Handles btnIRMClear.Click
        ' Making Button2 the default means pressing Enter answers No.
        If MessageBox.Show("All IR Files will be cleared from device memory." & vbCrLf & "Are you sure you want to clear all IR Files?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
            ' The tree is emptied locally before the clear command goes to the device, and the
            ' selection handler is rerun as after a remove.
            treeIRM.Nodes.Clear()
            treeIRM_AfterSelect(treeIRM, Nothing)
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "CCFXIRC", ""), False)
        End If
    End Sub

#End Region

End Class
