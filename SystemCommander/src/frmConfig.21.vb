' Backs up, restores and edits the system rules of the device selected in the configuration tree.
' Every handler filters the shared m_DSRules DataSet by the current network name and the CFLinkID
' in m_SelectedNode.Tag, so a device node must be selected first. Backup checks the Macro, Action
' and Rule tables, rebuilds m_Rules from them and writes the lines from m_RuleProcessor.getBytes
' to a .cfrls file. Restore does the reverse through fromBytes and redraws the tab with
' msRLSDisplayFromDevice. Add, edit, remove and clear change the grid and pass the same change to
' msNonQueryRule with an operation keyword.
Imports System.IO
Imports QuameDex
Partial Public Class frmConfig
    Inherits Form

    'Current select node in the tree

#Region "System Rules"
#End Region

#Region "System Rules"
    ''' <summary>
    ''' Refuses to back up when the grid has no rows, before any dialog is shown or any table is
    ''' read.
    ''' </summary>
    Private Sub btnRLSBackup_Click(sender As Object, e As EventArgs) Handles btnRLSBackup.Click
        If dgvRLS.Rows.Count = 0 Then
            'No Rules
            MsgBox("There are currently no rules defined. Backup was aborted.")
            Exit Sub
        End If

        Dim Device As DeviceBase = m_SelectedNode.Tag
        ' The default name joins model, hex CFLinkID, serial number and today's short date, with
        ' its slashes turned into dashes so the date can be part of a file name.
        dlgSaveDialog.FileName = Device.Model & "_" & CommonCode.Integer2HexString(Device.CFLinkID) & "_" & Device.SerialNo & "_" & Today.ToShortDateString.Replace("/", "-") & ".cfrls"
        dlgSaveDialog.Filter = "CF Rules Backup|*.cfrls"
        If dlgSaveDialog.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' Filter and FileName are cleared once the chosen path is saved, so the shared save dialog
        ' does not carry them into later uses.
        dlgSaveDialog.Filter = ""
        Dim fName As String = dlgSaveDialog.FileName
        dlgSaveDialog.FileName = ""

        ' Limits every table Select below to rows of this network and device. Macro names added
        ' later have quotes doubled so an apostrophe in a name does not end the string literal.
        Dim SelectString As String = "NetworkName = '" & CurrentNetwork.Name & "'" _
                & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'"
        Dim newDT As DataTable
        Dim DataRows() As DataRow
        ' First pass only checks the data: the first macro with no actions stops the backup and
        ' moves focus to the macro tree, before m_Rules is touched.
        If m_DSRules.Tables("Macro").Select(SelectString).Length > 0 Then
            'CFLinkID exists in rules table
            newDT = m_DSRules.Tables("Macro").Select(SelectString).CopyToDataTable()
            For Each Row In newDT.Rows
                DataRows = m_DSRules.Tables("Action").Select(SelectString & "AND MacroName = '" & Row("MacroName").ToString().Replace("'", "''") & "'", "ActionSeq ASC")
                If DataRows.Length = 0 Then
                    MessageBox.Show("Macro '" & Row("MacroName") & "' must contain Actions !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    treeMacro.Focus()
                    Exit Sub
                End If
            Next
        End If
        ' A backup also needs at least one Rule row for this device, even when the grid is not
        ' empty.
        DataRows = m_DSRules.Tables("Rule").Select(SelectString)
        If DataRows.Length = 0 Then
            MessageBox.Show("Rules entry is empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgvRLS.Focus()
            Exit Sub
        End If

        ' m_Rules is emptied and refilled, so the file holds only this device's macros and rules.
        m_Rules.macros.Clear()
        m_Rules.rules.Clear()

        If m_DSRules.Tables("Macro").Select(SelectString).Length > 0 Then
            'CFLinkID exists in rules table
            newDT = m_DSRules.Tables("Macro").Select(SelectString).CopyToDataTable()
            Dim view As DataView
            view = New DataView(newDT)
            Dim distinctValues As DataTable
            ' ToTable with distinct set to True keeps one row per MacroName, so a macro on several
            ' Macro rows is added only once.
            distinctValues = view.ToTable(True, "MacroName")
            For Each Row In distinctValues.Rows
                Dim newMacro As New Rules.RuleMacro(Row("MacroName"))
                DataRows = m_DSRules.Tables("Action").Select(SelectString & "AND MacroName = '" & Row("MacroName").ToString().Replace("'", "''") & "'", "ActionSeq ASC")
                ' Actions are added in ActionSeq order, each with its Delay and Command.
                For i As Integer = 0 To DataRows.Length() - 1
                    newMacro.actions.Add(New Rules.RuleMacroAction(DataRows(i)("Delay"), DataRows(i)("Command")))
                Next
                m_Rules.macros.Add(newMacro)
            Next
        End If

        DataRows = m_DSRules.Tables("Rule").Select(SelectString)
        For i As Integer = 0 To DataRows.Length() - 1
            m_Rules.rules.Add(New Rules.Rule(DataRows(i)("RuleName"), DataRows(i)("SearchString"), DataRows(i)("MacroName")))
        Next
        'Write to disk
        m_RLSArray = m_RuleProcessor.getBytes(m_Rules)
        ' getBytes returning Nothing is its failure signal, and nothing is written in that case.
        If m_RLSArray Is Nothing Then
            'Error
            MessageBox.Show("Error during conversion of Rule Collection TO array", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            'Not sure if we want to strip out the leading "START" and trailing "END"
            'Leaving it for now
            Try
                ' With a START marker the copy drops the first and last elements. Example: START,
                ' a, b, END gives NewArray of three (b's index is 2), the copy fills it with a, b,
                ' END, and ReDim Preserve cuts it to a, b.
                If m_RLSArray(0) = "START" Then
                    'Remove the START and END
                    Dim NewArray(m_RLSArray.Length - 2) As String
                    Array.Copy(m_RLSArray, 1, NewArray, 0, m_RLSArray.Length - 1)
                    ReDim Preserve NewArray(NewArray.Length - 2)
                    File.WriteAllLines(fName, NewArray)
                Else
                    ' Without the marker every element is copied and written, because the ReDim
                    ' keeps the same size.
                    Dim NewArray(m_RLSArray.Length - 1) As String
                    Array.Copy(m_RLSArray, 0, NewArray, 0, m_RLSArray.Length)
                    ReDim Preserve NewArray(NewArray.Length - 1)
                    File.WriteAllLines(fName, NewArray)
                End If
                MsgBox("Rules data has been successfully backed up.")
            Catch ex As Exception
                ' A failed write is shown briefly and the full exception goes to the log.
                MsgBox("Error saving rules backup file. See the log for details.")
                CommonCode.WriteToLog("Rules Backup Error: " & ex.ToString, True)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Restoring replaces the rules being edited, so it runs only after the user clicks OK.
    ''' </summary>
    Private Sub btnRLSRestore_Click(sender As Object, e As EventArgs) Handles btnRLSRestore.Click
        If MsgBox("Restoring rules will clear any rules that are currently being configured." & Environment.NewLine & _
                  "Are you sure you want to continue?", _
                  MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            dlgOpenFile.Filter = "CF Rules Backups|*.cfrls"
            If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The grid, tree and status are reset before the file is read. Refresh and Save
                ' are switched back on after a successful load; if reading or parsing throws, only
                ' Refresh is.
                dgvRLS.Rows.Clear()
                treeMacro.Nodes.Clear()
                ' These flags and the cleared m_RLSString put the tab in a fresh query state
                ' before msRLSDisplayFromDevice fills it again.
                m_FirstRecordRead = False
                m_Querying = True
                m_QueryDone = False
                m_RLSString = ""
                btnRLSRefresh.Enabled = False
                btnRLSSave.Enabled = False
                pgbRLSStatus.Value = 0
                pgbRLSStatus.Visible = True
                Dim fname As String = dlgOpenFile.FileName
                Try
                    'Read the file and remove the EOL characters, they screw with the JSON 
                    'deserialization and CFRLS processing
                    Dim fileText As String = File.ReadAllText(fname)
                    ' Strips START and END lines split on CRLF. Example: "START\r\nX\r\nEND\r\n"
                    ' becomes "X\r\nEND\r\n" here, and the next check cuts it to "X".
                    If fileText.StartsWith("START") Then
                        Dim linesArray() As String = Split(fileText, vbCrLf)
                        fileText = String.Join(vbCrLf, linesArray, 1, linesArray.Length - 1)
                    End If
                    If fileText.EndsWith("END" & vbCrLf) Then
                        Dim linesArray() As String = Split(fileText, vbCrLf)
                        fileText = String.Join(vbCrLf, linesArray, 0, linesArray.Length - 2)
                    End If

                    'Remove any newline characters (WriteAllLines ends lines with LF alone under Mono)
                    fileText = fileText.Replace(vbCrLf, "").Replace(vbLf, "")
                    ' fromBytes replaces m_Rules with what it parses from the joined text. Any
                    ' exception it throws goes to the Catch below.
                    m_Rules = m_RuleProcessor.fromBytes(fileText)
                    btnRLSRefresh.Enabled = True
                    btnRLSSave.Enabled = True
                    ' The grid and tree are rebuilt from the new m_Rules before querying ends.
                    msRLSDisplayFromDevice()
                    m_Querying = False
                    MsgBox("Rule data has been successfully loaded. If you want to save these rules to the hardware device memory, click the 'Save To Device' button.")
                Catch ex As Exception
                    ' On failure Save stays disabled, so rules that failed to load cannot be sent
                    ' to the device.
                    m_Querying = False
                    MsgBox("Error restoring rules from backup file. See the log for details.")
                    CommonCode.WriteToLog("Rules Restore Error: " & ex.ToString, True)
                    btnRLSRefresh.Enabled = True
                End Try
            End If
            ' The filter is cleared whether or not a file was chosen.
            dlgOpenFile.Filter = ""
        End If
    End Sub
    Private Sub btnAddRule_Click(sender As Object, e As EventArgs) Handles btnAddRule.Click
        Dim SelectString As String = "NetworkName = '" & CurrentNetwork.Name & "'" _
                & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'"

        ' A rule must name a macro, so with no macros for this device the user is sent to add one.
        If m_DSRules.Tables("Macro").Select(SelectString).Length > 0 Then
            'Nodeinfo is an array with device info to be passed to the rules dialog box. This includes Network Name, serial, CFLinkID, and the Model
            Dim frmRLS As New frmRule
            frmRLS.m_Option = "ADD"
            'Pass in the list of macros based upon the device 
            'Pass in the rules data
            frmRLS.m_NetworkName = CurrentNetwork.Name
            frmRLS.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
            frmRLS.m_DSRules = m_DSRules
            If frmRLS.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The new row is added and selected in the grid, then ADD passes the same three
                ' dialog values to msNonQueryRule.
                dgvRLS.Rows.Add(frmRLS.txtRuleName.Text, frmRLS.txtSearchString.Text, frmRLS.cboMacro.Text)
                dgvRLS.ClearSelection()
                dgvRLS.Rows(dgvRLS.Rows.Count - 1).Selected = True
                'Do Query
                msNonQueryRule("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, frmRLS.txtRuleName.Text, frmRLS.txtSearchString.Text, frmRLS.cboMacro.Text)
            End If
            ' Forms shown with ShowDialog are not disposed when they close, so it is done here.
            frmRLS.Dispose()
        Else
            MessageBox.Show("You must create a macro first, because rules need macros to trigger.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            btnAddMacro.PerformClick()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking a cell does the same as the Edit button.
    ''' </summary>
    Private Sub dgvRLS_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvRLS.CellContentDoubleClick
        'just fire the edit sub
        btnEditRule.PerformClick()
    End Sub

    ''' <summary>
    ''' Needs at least one selected row, since SelectedRows(0) is read at once.
    ''' </summary>
    Private Sub btnEditRule_Click(sender As Object, e As EventArgs) Handles btnEditRule.Click
        'Store the original in case the user just presses cancel
        m_OldRuleName = dgvRLS.SelectedRows(0).Cells("colRuleName").Value
        m_OldSearchString = dgvRLS.SelectedRows(0).Cells("colRuleSearchString").Value
        m_OldMacroName = dgvRLS.SelectedRows(0).Cells("colRuleMacroName").Value

        Dim frmRLS As New frmRule
        frmRLS.m_Option = "EDIT"
        'Pass in: NetworkName, CFLinkID, RuleName, SearchString and Macro from the selected row
        frmRLS.m_NetworkName = CurrentNetwork.Name
        frmRLS.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        ' The dialog gets the original name as well as the editable values.
        frmRLS.m_OldRuleName = m_OldRuleName
        frmRLS.m_RuleName = m_OldRuleName
        frmRLS.m_SearchString = m_OldSearchString
        frmRLS.m_MacroName = m_OldMacroName
        frmRLS.m_DSRules = m_DSRules
        If frmRLS.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            dgvRLS.SelectedRows(0).Cells("colRuleName").Value = frmRLS.txtRuleName.Text
            dgvRLS.SelectedRows(0).Cells("colRuleSearchString").Value = frmRLS.txtSearchString.Text
            dgvRLS.SelectedRows(0).Cells("colRuleMacroName").Value = frmRLS.cboMacro.Text
            ' UPDATE receives only the edited values. The old name stays in m_OldRuleName.
            msNonQueryRule("UPDATE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, frmRLS.txtRuleName.Text, frmRLS.txtSearchString.Text, frmRLS.cboMacro.Text)
        End If
        frmRLS.Dispose()
    End Sub
    Private Sub btnRemoveRule_Click(sender As Object, e As EventArgs) Handles btnRemoveRule.Click
        ' Each selected rule is deleted by name through msNonQueryRule, then its row leaves the
        ' grid.
        For Each Row As DataGridViewRow In dgvRLS.SelectedRows
            msNonQueryRule("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, Row.Cells("colRuleName").Value, "", "")
            dgvRLS.Rows.Remove(Row)
        Next
    End Sub
    Private Sub btnClearRule_Click(sender As Object, e As EventArgs) Handles btnClearRule.Click
        ' CLEAR-DEVICE covers every rule for this network and device, so the whole grid is
        ' emptied.
        msNonQueryRule("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", "", "")
        dgvRLS.Rows.Clear()
    End Sub
#End Region

End Class
