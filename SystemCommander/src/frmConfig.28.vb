' Handles the schedule grid and the two macro trees on the configuration form. One tree holds
' scheduled macros and the other holiday macros, each with macro nodes at level 0 and their action
' nodes at level 1. Every edit changes the control on screen and then writes the same change
' through msNonQuerySchedule, msNonQueryScheduleMacro or msNonQueryScheduleAction, keyed by
' CurrentNetwork.Name and the CFLinkID in m_SelectedNode.Tag. Duplicate and in-use checks run
' against the Schedule, Macro and Action tables of m_DSSchedules. Renaming takes two steps: an
' edit menu handler records m_OldScheduleMacroName and starts label editing, and AfterLabelEdit
' then validates the new name and pushes it to every store.
Imports System.Data.OleDb
Imports IxdeNex
Imports System.Data
Imports System.Data.SqlClient
Imports QuameDex
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports CrashReporterDotNET
Imports C4Environment
Imports System.Runtime.InteropServices
Imports System.Security.Principal

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Schedule Macro Tree View"

    ''' <summary>
    ''' Edits the single selected schedule row in frmSchedule. SelectedRows(0) needs at least one
    ''' selected row, which dgvSCH_SelectionChanged ensures by enabling this button only when
    ''' exactly one row is selected.
    ''' </summary>
    Private Sub btnEditSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditSchedule.Click

        ' Both old values are read before the dialog opens, because the dialog can change them.
        ' m_OldScheduleMacroName gets the row's action data, which is also the field the rename
        ' handler compares against.
        m_OldScheduleName = dgvSCH.SelectedRows(0).Cells("colScheduleName").Value
        m_OldScheduleMacroName = dgvSCH.SelectedRows(0).Cells("colActionData").Value

        Dim objfrmSchedule As New frmSchedule

        objfrmSchedule.m_Option = "EDIT"
        objfrmSchedule.m_NetworkName = CurrentNetwork.Name
        objfrmSchedule.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        objfrmSchedule.m_OldScheduleName = m_OldScheduleName
        ' The dialog gets the form's own dataset object, not a new one, so anything it looks up
        ' matches what this form shows.
        objfrmSchedule.m_DSSchedules = m_DSSchedules

        ' The grid and the store change only on OK. On Cancel the row stays as it was, and the
        ' dialog is disposed either way after the If.
        If objfrmSchedule.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            dgvSCH.SelectedRows(0).Cells("colScheduleName").Value = objfrmSchedule.txtScheduleName.Text
            dgvSCH.SelectedRows(0).Cells("colScheduleType").Value = objfrmSchedule.cboScheduleType.Text
            If objfrmSchedule.radActionTypeDirect.Checked Then
                ' The action type cell holds the display name of the chosen type, from mfGetName,
                ' and not the enum value. The radio button picks between direct command and macro.
                dgvSCH.SelectedRows(0).Cells("colActionType").Value = CommonCode.mfGetName("ACTIONTYPE", QuameDex.SchProcessor.ACTION_TYPE.DIRECT_CMD)
            Else
                dgvSCH.SelectedRows(0).Cells("colActionType").Value = CommonCode.mfGetName("ACTIONTYPE", QuameDex.SchProcessor.ACTION_TYPE.MACRO)
            End If
            dgvSCH.SelectedRows(0).Cells("colActionData").Value = objfrmSchedule.cboActionData.Text
            ' The date as the dialog stored it, dd/MM/yyyy, as in the rows added or read from the
            ' device.
            dgvSCH.SelectedRows(0).Cells("colStartDate").Value = objfrmSchedule.m_ScheduleRow(SchProps.START_DATE)
            ' TimeOfDay.ToString gives hh:mm:ss, followed by a fraction when there is one; the
            ' first 8 characters keep hh:mm:ss only. For example, 14:05:09.1234567 becomes
            ' "14:05:09".
            dgvSCH.SelectedRows(0).Cells("colStartTime").Value = objfrmSchedule.dtpStartTime.Value.TimeOfDay.ToString.Substring(0, 8)
            dgvSCH.SelectedRows(0).Cells("colScheduleEnabled").Value = objfrmSchedule.chkScheduleEnabled.Checked

            ' The UPDATE carries the new schedule name, the action data and the dialog's full
            ' schedule row. After the write, Refresh and Save are enabled.
            msNonQuerySchedule("UPDATE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, objfrmSchedule.txtScheduleName.Text, objfrmSchedule.cboActionData.Text, objfrmSchedule.m_ScheduleRow, Nothing)
            btnSCHRefresh.Enabled = True
            btnSCHSave.Enabled = True
        End If
        objfrmSchedule.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes each selected schedule from the store, keyed by the name in its grid row, and
    ''' removes that row from the grid.
    ''' </summary>
    Private Sub btnRemoveSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSchedule.Click

        For Each row As DataGridViewRow In dgvSCH.SelectedRows
            msNonQuerySchedule("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, row.Cells("colScheduleName").Value, "", Nothing, Nothing)
            dgvSCH.Rows.Remove(row)
        Next

        btnSCHRefresh.Enabled = True
        btnSCHSave.Enabled = True

    End Sub

    Private Sub btnClearSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSchedule.Click

        ' CLEAR-DEVICE passes empty names and no row, so it works on the whole device. The grid is
        ' then emptied to match.
        msNonQuerySchedule("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", "", Nothing, Nothing)
        dgvSCH.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Edit needs exactly one selected row, while Remove works on one or more. With no selection
    ''' both buttons are disabled.
    ''' </summary>
    Private Sub dgvSCH_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSCH.SelectionChanged

        If dgvSCH.SelectedRows.Count > 0 Then
            If dgvSCH.SelectedRows.Count > 1 Then
                btnEditSchedule.Enabled = False
                btnRemoveSchedule.Enabled = True
            Else
                btnEditSchedule.Enabled = True
                btnRemoveSchedule.Enabled = True
            End If
        Else
            btnEditSchedule.Enabled = False
            btnRemoveSchedule.Enabled = False
        End If

    End Sub

#End Region

#Region "Schedule Macro Tree View"

    ''' <summary>
    ''' Sets the context menu and toolbar buttons from the depth of the selected node. A macro node
    ''' (level 0) gets the macro menu with Add and Clear, and can't be moved. An action node (level
    ''' 1) gets the action menu with Move Up/Down, and has no Add or Clear. Any deeper level leaves
    ''' the previous state unchanged.
    ''' </summary>
    Public Sub msSchMacroAssignContextMenu()

        If treeSchMacro.SelectedNode Is Nothing Then
            treeSchMacro.ContextMenuStrip = Nothing

            btnAddSchAction.Enabled = False
            btnEditSchMacroAction.Enabled = False
            btnRemoveSchMacroAction.Enabled = False
            btnClearSchMacroAction.Enabled = False
            btnDuplicateSchMacroAction.Enabled = False

            btnSchActionMoveUp.Enabled = False
            btnSchActionMoveDown.Enabled = False

        Else
            Select Case treeSchMacro.SelectedNode.Level
                Case 0 ' Macros Root
                    treeSchMacro.ContextMenuStrip = cmsSchMacro

                    btnAddSchAction.Enabled = True
                    btnEditSchMacroAction.Enabled = True
                    btnRemoveSchMacroAction.Enabled = True
                    btnClearSchMacroAction.Enabled = True
                    btnDuplicateSchMacroAction.Enabled = True

                    btnSchActionMoveUp.Enabled = False
                    btnSchActionMoveDown.Enabled = False

                Case 1
                    treeSchMacro.ContextMenuStrip = cmsSchAction

                    btnAddSchAction.Enabled = False
                    btnEditSchMacroAction.Enabled = True
                    btnRemoveSchMacroAction.Enabled = True
                    btnClearSchMacroAction.Enabled = False
                    btnDuplicateSchMacroAction.Enabled = True

                    btnSchActionMoveUp.Enabled = True
                    btnSchActionMoveDown.Enabled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Works like the scheduled-macro version but for the holiday tree, which has no move buttons.
    ''' </summary>
    Public Sub msHolMacroAssignContextMenu()

        If treeHolMacro.SelectedNode Is Nothing Then
            treeHolMacro.ContextMenuStrip = Nothing

            btnAddHolAction.Enabled = False
            btnEditHolMacroAction.Enabled = False
            btnRemoveHolMacroAction.Enabled = False
            btnClearHolMacroAction.Enabled = False
            btnDuplicateHolMacroAction.Enabled = False

        Else
            Select Case treeHolMacro.SelectedNode.Level
                Case 0 ' Macros Root
                    treeHolMacro.ContextMenuStrip = cmsHolMacro

                    btnAddHolAction.Enabled = True
                    btnEditHolMacroAction.Enabled = True
                    btnRemoveHolMacroAction.Enabled = True
                    btnClearHolMacroAction.Enabled = True
                    btnDuplicateHolMacroAction.Enabled = True

                Case 1
                    treeHolMacro.ContextMenuStrip = cmsHolAction

                    btnAddHolAction.Enabled = False
                    btnEditHolMacroAction.Enabled = True
                    btnRemoveHolMacroAction.Enabled = True
                    btnClearHolMacroAction.Enabled = False
                    btnDuplicateHolMacroAction.Enabled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each selection change refreshes which menu and buttons apply to the new node.
    ''' </summary>
    Private Sub treeSchMacro_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeSchMacro.AfterSelect

        msSchMacroAssignContextMenu()
    End Sub

    Private Sub treeHolMacro_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeHolMacro.AfterSelect

        msHolMacroAssignContextMenu()
    End Sub

    ''' <summary>
    ''' Shared by both trees; the sender's name chooses the tree and the macro type used in the
    ''' filters and writes. e.Label is Nothing when the edit is cancelled or the text is left
    ''' unchanged, and then only label editing is switched off.
    ''' </summary>
    Private Sub treeScheduleMacro_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles treeHolMacro.AfterLabelEdit, treeSchMacro.AfterLabelEdit

        Dim l_strQuery As String

        Dim l_TreeView As TreeView = Nothing
        Dim l_ScheduleType As QuameDex.SchProcessor.SCHEDULER_TYPE

        Select Case sender.name
            Case "treeSchMacro"
                l_TreeView = treeSchMacro
                l_ScheduleType = SchProcessor.SCHEDULER_TYPE.MACRO

            Case "treeHolMacro"
                l_TreeView = treeHolMacro
                l_ScheduleType = SchProcessor.SCHEDULER_TYPE.HOLIDAY
        End Select

        If e.Label IsNot Nothing Then
            ' An empty name cancels the edit, shows an error and reopens the editor. It returns
            ' before LabelEdit is turned off, so the user stays in edit mode until a valid name or
            ' a cancel.
            If e.Label.Length = 0 Then
                e.CancelEdit = True
                MessageBox.Show("Macro Name must not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Node.BeginEdit()
                Return
            End If

            ' Duplicates are checked only when the name actually changed, and only among macros of
            ' the same network, device and macro type. Single quotes are doubled for the DataTable
            ' filter, so O'Brien is matched as 'O''Brien'.
            If e.Label <> m_OldScheduleMacroName Then
                l_strQuery = SchProps.SchProps.NETWORK_NAME & " = '" & CurrentNetwork.Name & "'" & " AND " & _
                             SchProps.SchProps.CFLink_ID & " = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroType = '" & l_ScheduleType & "'"

                If m_DSSchedules.Tables("Macro").Select(l_strQuery & "AND MacroName = '" & e.Label.Replace("'", "''") & "'").Length > 0 Then
                    MessageBox.Show("Macro Name already exist. Duplicate Macro Name is not allowed !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.CancelEdit = True
                    e.Node.BeginEdit()
                    Return
                End If
            End If

            ' The node's Name is set to the label so that later lookups by key find the new name.
            ' The rename then goes to the macro record, to schedules that use it and to its
            ' actions, each call given only the new name.
            If e.Label <> m_OldScheduleMacroName Then

                e.Node.Name = e.Label

                msNonQueryScheduleMacro("UPDATE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, l_ScheduleType, e.Label)
                msNonQuerySchedule("UPDATE-MACRONAME", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", e.Label, Nothing, Nothing)
                msNonQueryScheduleAction("UPDATE-MACRONAME", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, l_ScheduleType, e.Label, 0, 0, 0, "")

                ' Grid rows whose action data still holds the old macro name get the new one, so
                ' the visible schedules match the stored rename.
                For Each l_Row As DataGridViewRow In dgvSCH.Rows
                    If l_Row.Cells("colActionData").Value = m_OldScheduleMacroName Then
                        l_Row.Cells("colActionData").Value = e.Label
                    End If
                Next
            End If
        End If

        ' Turn label editing off for the tree once the edit is done.
        l_TreeView.LabelEdit = False

    End Sub

    ''' <summary>
    ''' A right click first makes the clicked node the selected one. AfterSelect then assigns the
    ''' matching context menu, so the menu acts on the node under the pointer.
    ''' </summary>
    Private Sub treeScheduleMacro_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeSchMacro.NodeMouseClick, treeHolMacro.NodeMouseClick

        Dim l_TreeView As TreeView = Nothing

        Select Case sender.name
            Case "treeSchMacro"
                l_TreeView = treeSchMacro

            Case "treeHolMacro"
                l_TreeView = treeHolMacro
        End Select

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Select the node under the mouse pointer.
            l_TreeView.SelectedNode = e.Node
        End If

    End Sub

    ''' <summary>
    ''' A double click runs the same edit menu item the context menu would: a macro node (level 0)
    ''' starts a rename and an action node (level 1) opens the action editor.
    ''' </summary>
    Private Sub treeScheduleMacro_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles treeSchMacro.DoubleClick, treeHolMacro.DoubleClick

        Dim l_TreeView As TreeView = Nothing

        Select Case sender.name
            Case "treeSchMacro"
                l_TreeView = treeSchMacro

            Case "treeHolMacro"
                l_TreeView = treeHolMacro
        End Select

        If l_TreeView.SelectedNode IsNot Nothing Then
            Select Case sender.name
                Case "treeSchMacro"
                    Select Case l_TreeView.SelectedNode.Level
                        Case 0
                            mnuEditSchMacro.PerformClick()
                        Case 1
                            mnuEditSchAction.PerformClick()
                    End Select

                Case "treeHolMacro"
                    Select Case l_TreeView.SelectedNode.Level
                        Case 0
                            mnuEditHolMacro.PerformClick()
                        Case 1
                            mnuEditHolAction.PerformClick()
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Records the current node text as the old name for AfterLabelEdit to compare against.
    ''' LabelEdit has to be on before BeginEdit, and AfterLabelEdit turns it off again.
    ''' </summary>
    Private Sub mnuEditScheduleMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditSchMacro.Click, mnuEditHolMacro.Click

        Dim l_TreeView As TreeView = Nothing

        Select Case sender.name
            Case "mnuEditSchMacro"
                l_TreeView = treeSchMacro

            Case "mnuEditHolMacro"
                l_TreeView = treeHolMacro
        End Select

        m_OldScheduleMacroName = l_TreeView.SelectedNode.Text

        l_TreeView.LabelEdit = True
        l_TreeView.SelectedNode.BeginEdit()
    End Sub

    ''' <summary>
    ''' Copies the selected macro and all its actions to a name, network and device chosen in
    ''' frmMacroDuplicate. The copy can go to another device.
    ''' </summary>
    Private Sub mnuDuplicateScheduleMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDuplicateSchMacro.Click, mnuDuplicateHolMacro.Click

        Dim l_ScheduleType As QuameDex.SchProcessor.SCHEDULER_TYPE
        Dim l_TreeView As TreeView = Nothing

        Select Case sender.name
            Case "mnuDuplicateSchMacro"
                l_TreeView = treeSchMacro
                l_ScheduleType = SchProcessor.SCHEDULER_TYPE.MACRO

            Case "mnuDuplicateHolMacro"
                l_TreeView = treeHolMacro
                l_ScheduleType = SchProcessor.SCHEDULER_TYPE.HOLIDAY
        End Select

        Dim objfrmMacroDuplicate As New frmMacroDuplicate

        objfrmMacroDuplicate.Networks = Networks
        objfrmMacroDuplicate.CurrentNetwork = CurrentNetwork
        objfrmMacroDuplicate.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        ' The device is shown as "[hex id] model", the same form that is parsed back from the
        ' dialog's device combo below.
        objfrmMacroDuplicate.m_CFDevice = "[" & CommonCode.Integer2HexString(m_SelectedNode.Tag.CFLinkID) & "] " & m_SelectedNode.Tag.Model
        objfrmMacroDuplicate.m_Option = "SCHEDULE"
        objfrmMacroDuplicate.m_MacroType = l_ScheduleType
        objfrmMacroDuplicate.m_MacroName = l_TreeView.SelectedNode.Text
        objfrmMacroDuplicate.m_DS = m_DSSchedules

        If objfrmMacroDuplicate.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            Dim l_SchMacroNode As New TreeNode
            Dim l_CFNetwork As String
            Dim l_CFLinkID As Integer
            Dim l_DupMacroName As String

            l_CFNetwork = objfrmMacroDuplicate.cboCFNetwork.Text
            ' Reads the two characters after the opening bracket as a hex id, so the combo text
            ' has to follow the "[hex id] model" form. For example, "[1A] ..." gives 26.
            l_CFLinkID = CommonCode.HexString2Integer(objfrmMacroDuplicate.cboCFDevice.Text.Substring(1, 2))
            l_DupMacroName = objfrmMacroDuplicate.txtMacroName.Text

            ' A tree node is added only when the target is the device this form is showing. For
            ' any other target the copy is written to the store only.
            If CurrentNetwork.Name = l_CFNetwork And m_SelectedNode.Tag.CFLinkID = l_CFLinkID Then
                l_SchMacroNode.Name = l_DupMacroName
                l_SchMacroNode.Text = l_DupMacroName
                l_SchMacroNode.Tag = l_DupMacroName
                l_SchMacroNode.ImageKey = "Macro.png"
                l_SchMacroNode.SelectedImageKey = "Macro.png"

                l_TreeView.Nodes.Add(l_SchMacroNode)
            End If

            ' Save to database
            Dim l_SourceAction As DataRow
            Dim l_SourceActionFilter As String

            ' The macro record is added before its actions are copied into it.
            msNonQueryScheduleMacro("ADD", l_CFNetwork, l_CFLinkID, l_ScheduleType, l_DupMacroName)

            ' The source actions are found by the current device and the selected node's text. The
            ' new node was added without being selected, so SelectedNode is still the original
            ' macro.
            l_SourceActionFilter = SchProps.SchProps.NETWORK_NAME & " = '" & CurrentNetwork.Name & "'" & " AND " & _
                                    SchProps.SchProps.CFLink_ID & " = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroType = '" & l_ScheduleType & "'" & _
                                    " AND MacroName = '" & l_TreeView.SelectedNode.Text.Replace("'", "''") & "'"

            Dim l_SourceActions() As DataRow = m_DSSchedules.Tables("Action").Select(l_SourceActionFilter)

            If l_SourceActions.Length > 0 Then
                For Each l_SourceAction In l_SourceActions
                    ' Each action keeps its ActionID, ActionSeq, DelayRepeats and Command; only
                    ' the network, device and macro name change.
                    msNonQueryScheduleAction("ADD", l_CFNetwork, l_CFLinkID, l_ScheduleType, l_DupMacroName, l_SourceAction("ActionID"), l_SourceAction("ActionSeq"), l_SourceAction("DelayRepeats"), l_SourceAction("Command"))

                    If (CurrentNetwork.Name = l_CFNetwork And m_SelectedNode.Tag.CFLinkID = l_CFLinkID) Then
                        Dim l_SchActionNode As New TreeNode

                        l_SchActionNode.Name = l_SourceAction("ActionID")
                        Select Case l_ScheduleType
                            Case SchProcessor.SCHEDULER_TYPE.HOLIDAY
                                ' Holiday actions and schedule-macro actions use different text
                                ' formatters for their node captions.
                                l_SchActionNode.Text = mfFormatHolActionNode(l_SourceAction("DelayRepeats"), l_SourceAction("Command"))
                            Case Else
                                l_SchActionNode.Text = mfFormatActionNode(l_SourceAction("DelayRepeats"), l_SourceAction("Command"))
                        End Select

                        l_SchActionNode.ImageKey = "MacroAction.png"
                        l_SchActionNode.SelectedImageKey = "MacroAction.png"

                        l_SchMacroNode.Nodes.Add(l_SchActionNode)

                        ' The new macro is expanded after each action is added, so it ends up
                        ' fully expanded.
                        l_SchMacroNode.ExpandAll()
                    End If
                Next
            End If
        End If
        objfrmMacroDuplicate.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the selected macro. It refuses when any schedule on this device has action type
    ''' MACRO with this macro's name as its action data.
    ''' </summary>
    Private Sub mnuRemoveScheduleMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveSchMacro.Click, mnuRemoveHolMacro.Click

        Dim l_ScheduleType As QuameDex.SchProcessor.SCHEDULER_TYPE
        Dim l_TreeView As TreeView = Nothing

        Select Case sender.name
            Case "mnuRemoveSchMacro"
                l_TreeView = treeSchMacro
                l_ScheduleType = SchProcessor.SCHEDULER_TYPE.MACRO

            Case "mnuRemoveHolMacro"
                l_TreeView = treeHolMacro
                l_ScheduleType = SchProcessor.SCHEDULER_TYPE.HOLIDAY
        End Select


        Dim l_StrQuery As String

        l_StrQuery = SchProps.SchProps.NETWORK_NAME & " = '" & CurrentNetwork.Name & "'" & " AND " & _
                     SchProps.SchProps.CFLink_ID & " = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND " & _
                     SchProps.SchProps.ACTION_TYPE & " = '" & SchProcessor.ACTION_TYPE.MACRO & "'" & " AND " & _
                     SchProps.SchProps.ACTION_DATA & " = '" & l_TreeView.SelectedNode.Text.Replace("'", "''") & "'"

        If m_DSSchedules.Tables("Schedule").Select(l_StrQuery).Length > 0 Then
            MessageBox.Show("Macro '" & l_TreeView.SelectedNode.Text & "' is being used in Schedules. Deletion is not allowed.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Confirmation is asked only when the macro has action nodes, with No as the default
        ' button. A macro with no actions is deleted straight away.
        If l_TreeView.SelectedNode.Nodes.Count > 0 Then
            If MessageBox.Show("Macro contains some Actions. Are you sure to delete?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                msNonQueryScheduleMacro("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, l_ScheduleType, l_TreeView.SelectedNode.Text)
                l_TreeView.SelectedNode.Remove()
            End If
        Else
            msNonQueryScheduleMacro("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, l_ScheduleType, l_TreeView.SelectedNode.Text)
            l_TreeView.SelectedNode.Remove()
        End If
    End Sub

    ''' <summary>
    ''' Clears all actions of the selected macro. The node text is used as the macro name, so the
    ''' selected node has to be a macro (level 0) node. The tree's child nodes are removed to match
    ''' the store.
    ''' </summary>
    Private Sub mnuClearScheduleAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearSchAction.Click, mnuClearHolAction.Click

        Dim l_ScheduleType As QuameDex.SchProcessor.SCHEDULER_TYPE
        Dim l_TreeView As TreeView = Nothing

        Select Case sender.name
            Case "mnuClearSchAction"
                l_TreeView = treeSchMacro
                l_ScheduleType = SchProcessor.SCHEDULER_TYPE.MACRO

            Case "mnuClearHolAction"
                l_TreeView = treeHolMacro
                l_ScheduleType = SchProcessor.SCHEDULER_TYPE.HOLIDAY
        End Select

        msNonQueryScheduleAction("CLEAR", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, l_ScheduleType, l_TreeView.SelectedNode.Text, 0, 0, 0, "")
        l_TreeView.SelectedNode.Nodes.Clear()
    End Sub

#End Region

End Class
