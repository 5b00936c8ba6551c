' Handles two parts of the configuration form: copying rules (and the macros they use) to the
' current or another network and device, and editing the macro tree. Rule, macro and action data
' live in the tables of m_DSRules, which is used for lookups, while changes are written through
' msNonQueryRule, msNonQueryMacro and msNonQueryAction with verbs such as "ADD", "DELETE", "CLEAR"
' and "UPDATE". The selection handlers switch buttons and context menus on and off to match what
' is selected in dgvRLS and treeMacro. Renaming a macro needs a fixed order: mnuEditMacro_Click
' stores m_OldMacroName and turns on LabelEdit, then treeMacro_AfterLabelEdit checks the new name
' against that stored value, applies the rename everywhere and turns LabelEdit off again.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region " Rule Management "
    Private Sub btnDuplicateRule_Click(sender As Object, e As EventArgs) Handles btnDuplicateRule.Click
        Dim Sqlstr As String
        Dim SrcSqlstr As String
        Dim DestSqlstr As String
        Dim frmRuleDuplicate As New frmRuleDuplicate
        Dim row As DataGridViewRow
        Dim MacroFound() As DataRow
        Dim ActionFound() As DataRow
        Dim NewMacroName As String = ""
        Dim strNetworkName As String
        Dim m_CFUnit As Integer
        Dim m_Overwrite As Boolean
        Dim RuleFound() As DataRow
        Dim ActionRow As DataRow
        Dim ActionRow1 As DataRow


        ' With several rows selected the dialog runs in "MULTI" mode, but its starting name,
        ' search string and macro always come from the first selected row.
        If dgvRLS.SelectedRows.Count > 1 Then
            frmRuleDuplicate.m_Option = "MULTI"
        End If

        frmRuleDuplicate.Networks = Networks
        frmRuleDuplicate.CurrentNetwork = CurrentNetwork
        frmRuleDuplicate.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        frmRuleDuplicate.m_CFDevice = "[" & CommonCode.Integer2HexString(m_SelectedNode.Tag.CFLinkID) & "] " & m_SelectedNode.Tag.Model
        frmRuleDuplicate.m_RuleName = dgvRLS.SelectedRows(0).Cells("colRuleName").Value
        frmRuleDuplicate.m_SearchString = dgvRLS.SelectedRows(0).Cells("colRuleSearchString").Value
        frmRuleDuplicate.m_MacroName = dgvRLS.SelectedRows(0).Cells("colRuleMacroName").Value
        frmRuleDuplicate.m_DSRules = m_DSRules
        ' The dialog's fields are read only when it returns OK. The dialog is disposed at the end
        ' in every case.
        If frmRuleDuplicate.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            If dgvRLS.SelectedRows.Count > 1 Then

                For Each row In dgvRLS.SelectedRows

                    strNetworkName = frmRuleDuplicate.cboCFNetwork.Text
                    ' Takes the two hex digits after the bracket, for example "[0A] …" gives "0A",
                    ' which becomes unit 10. This expects the device text to be in the same
                    ' bracketed form.
                    m_CFUnit = CommonCode.HexString2Integer(frmRuleDuplicate.cboCFDevice.Text.Substring(1, 2))
                    m_Overwrite = frmRuleDuplicate.chkOverwrite.Checked

                    ' Same network and same unit means the rule is copied onto its own device, so
                    ' the copy is renamed "Copy Of …" to keep it apart from the original. It is
                    ' also added to the grid, because the grid shows this device.
                    If (CurrentNetwork.Name = strNetworkName And m_SelectedNode.Tag.CFLinkID = m_CFUnit) Then
                        dgvRLS.Rows.Add("Copy Of " & row.Cells("colRuleName").Value, row.Cells("colRuleSearchString").Value, row.Cells("colRuleMacroName").Value)
                        msNonQueryRule("ADD", strNetworkName, m_CFUnit, "Copy Of " & row.Cells("colRuleName").Value, row.Cells("colRuleSearchString").Value, row.Cells("colRuleMacroName").Value)
                    Else
                        ' For another target, overwrite deletes any rule with the same name before
                        ' adding. Without overwrite the rule is added only when the target has no
                        ' rule by that name, so existing rules there stay as they are.
                        If m_Overwrite Then
                            msNonQueryRule("DELETE", strNetworkName, m_CFUnit, row.Cells("colRuleName").Value, "", "")
                            msNonQueryRule("ADD", strNetworkName, m_CFUnit, row.Cells("colRuleName").Value, row.Cells("colRuleSearchString").Value, row.Cells("colRuleMacroName").Value)
                        Else
                            ' Doubling the apostrophes keeps names inside the quoted
                            ' DataTable.Select literal, so O'Neil becomes 'O''Neil'. DeviceID is
                            ' compared as quoted text.
                            Sqlstr = "NetworkName = '" & strNetworkName & "'" & " AND DeviceID = '" & m_CFUnit & "'" & " AND RuleName = '" & Replace(row.Cells("colRuleName").Value, "'", "''") & "'"
                            RuleFound = m_DSRules.Tables("Rule").Select(Sqlstr)
                            If RuleFound.Length = 0 Then
                                msNonQueryRule("ADD", strNetworkName, m_CFUnit, row.Cells("colRuleName").Value, row.Cells("colRuleSearchString").Value, row.Cells("colRuleMacroName").Value)
                            End If
                        End If

                        'If Macro Not Exist Create Them
                        If Not CurrentNetwork.Name = strNetworkName Or m_SelectedNode.Tag.CFLinkID <> m_CFUnit Then
                            ' The source filter finds the macro's actions on the current device.
                            ' The destination filter checks whether the target already has a macro
                            ' with that name.
                            SrcSqlstr = "NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroName = '" & Replace(row.Cells("colRuleMacroName").Value, "'", "''") & "'"

                            DestSqlstr = "NetworkName = '" & strNetworkName & "'" & " AND DeviceID = '" & m_CFUnit & "'" & " AND MacroName = '" & Replace(row.Cells("colRuleMacroName").Value, "'", "''") & "'"

                            ' Overwrite rebuilds the target macro: it clears its actions, deletes
                            ' and re-adds the macro, then copies each source action with its ID,
                            ' sequence, delay and command.
                            If m_Overwrite Then
                                msNonQueryAction("CLEAR", strNetworkName, m_CFUnit, row.Cells("colRuleMacroName").Value, 0, 0, 0, "")
                                msNonQueryMacro("DELETE", strNetworkName, m_CFUnit, row.Cells("colRuleMacroName").Value)
                                msNonQueryMacro("ADD", strNetworkName, m_CFUnit, row.Cells("colRuleMacroName").Value)

                                ActionFound = m_DSRules.Tables("Action").Select(SrcSqlstr)
                                If ActionFound.Length > 0 Then
                                    For Each ActionRow1 In ActionFound
                                        msNonQueryAction("ADD", strNetworkName, m_CFUnit, row.Cells("colRuleMacroName").Value, ActionRow1("ActionID"), ActionRow1("ActionSeq"), ActionRow1("Delay"), ActionRow1("Command"))
                                    Next
                                End If
                            Else
                                ' Without overwrite, the macro and its actions are copied only if
                                ' the target has no macro of that name, so an existing target
                                ' macro keeps its own actions.
                                MacroFound = m_DSRules.Tables("Macro").Select(DestSqlstr)
                                If MacroFound.Length = 0 Then
                                    'Create New Macro
                                    msNonQueryMacro("ADD", strNetworkName, m_CFUnit, row.Cells("colRuleMacroName").Value)

                                    ActionFound = m_DSRules.Tables("Action").Select(SrcSqlstr)

                                    If ActionFound.Length > 0 Then
                                        For Each ActionRow In ActionFound
                                            msNonQueryAction("ADD", strNetworkName, m_CFUnit, row.Cells("colRuleMacroName").Value, ActionRow("ActionID"), ActionRow("ActionSeq"), ActionRow("Delay"), ActionRow("Command"))
                                        Next
                                    End If
                                End If

                            End If
                        End If
                    End If

                Next
            Else

                ' In single mode the rule name, search string and macro name come from the
                ' dialog's edited fields, not from the grid row.
                strNetworkName = frmRuleDuplicate.cboCFNetwork.Text
                m_CFUnit = CommonCode.HexString2Integer(frmRuleDuplicate.cboCFDevice.Text.Substring(1, 2))
                NewMacroName = frmRuleDuplicate.cboMacroName.Text
                m_Overwrite = frmRuleDuplicate.chkOverwrite.Checked

                ' The grid is updated only when the target is the device being shown. The stored
                ' rule is written for any target, subject to the overwrite or existence check
                ' below.
                If (CurrentNetwork.Name = strNetworkName And m_SelectedNode.Tag.CFLinkID = m_CFUnit) Then
                    dgvRLS.Rows.Add(frmRuleDuplicate.txtRuleName.Text, frmRuleDuplicate.txtSearchString.Text, NewMacroName)
                End If

                If m_Overwrite Then
                    msNonQueryRule("DELETE", strNetworkName, m_CFUnit, frmRuleDuplicate.txtRuleName.Text, "", "")
                    msNonQueryRule("ADD", strNetworkName, m_CFUnit, frmRuleDuplicate.txtRuleName.Text, frmRuleDuplicate.txtSearchString.Text, NewMacroName)
                Else
                    Sqlstr = "NetworkName = '" & strNetworkName & "'" & " AND DeviceID = '" & m_CFUnit & "'" & " AND RuleName = '" & Replace(frmRuleDuplicate.txtRuleName.Text, "'", "''") & "'"
                    RuleFound = m_DSRules.Tables("Rule").Select(Sqlstr)
                    If RuleFound.Length = 0 Then
                        msNonQueryRule("ADD", strNetworkName, m_CFUnit, frmRuleDuplicate.txtRuleName.Text, frmRuleDuplicate.txtSearchString.Text, NewMacroName)
                    End If
                End If


                'If Macro Not Exist Create Them
                If Not CurrentNetwork.Name = strNetworkName Or m_SelectedNode.Tag.CFLinkID <> m_CFUnit Then
                    ' Actions are looked up under the selected row's original macro name, but they
                    ' are added under NewMacroName. This lets a macro be renamed while it is
                    ' copied.
                    SrcSqlstr = "NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroName = '" & Replace(dgvRLS.SelectedRows(0).Cells("colRuleMacroName").Value, "'", "''") & "'"

                    DestSqlstr = "NetworkName = '" & strNetworkName & "'" & " AND DeviceID = '" & m_CFUnit & "'" & " AND MacroName = '" & Replace(NewMacroName, "'", "''") & "'"

                    If m_Overwrite Then
                        msNonQueryAction("CLEAR", strNetworkName, m_CFUnit, NewMacroName, 0, 0, 0, "")
                        msNonQueryMacro("DELETE", strNetworkName, m_CFUnit, NewMacroName)
                        msNonQueryMacro("ADD", strNetworkName, m_CFUnit, NewMacroName)

                        ActionFound = m_DSRules.Tables("Action").Select(SrcSqlstr)
                        If ActionFound.Length > 0 Then
                            For Each ActionRow1 In ActionFound
                                msNonQueryAction("ADD", strNetworkName, m_CFUnit, NewMacroName, ActionRow1("ActionID"), ActionRow1("ActionSeq"), ActionRow1("Delay"), ActionRow1("Command"))
                            Next
                        End If
                    Else
                        MacroFound = m_DSRules.Tables("Macro").Select(DestSqlstr)
                        If MacroFound.Length = 0 Then
                            'Create New Macro
                            msNonQueryMacro("ADD", strNetworkName, m_CFUnit, NewMacroName)

                            ActionFound = m_DSRules.Tables("Action").Select(SrcSqlstr)

                            If ActionFound.Length > 0 Then
                                For Each ActionRow In ActionFound
                                    msNonQueryAction("ADD", strNetworkName, m_CFUnit, NewMacroName, ActionRow("ActionID"), ActionRow("ActionSeq"), ActionRow("Delay"), ActionRow("Command"))
                                Next
                            End If
                        End If

                    End If
                End If
            End If

        End If
        frmRuleDuplicate.Dispose()

    End Sub

    ''' <summary>
    ''' Edit is switched on only when exactly one row is selected. Remove and duplicate work with
    ''' any non-empty selection.
    ''' </summary>
    Private Sub dgvRules_SelectionChanged(sender As Object, e As EventArgs) Handles dgvRLS.SelectionChanged

        If dgvRLS.SelectedRows.Count > 0 Then
            If dgvRLS.SelectedRows.Count > 1 Then
                btnRemoveRule.Enabled = True
                btnDuplicateRule.Enabled = True
            Else
                btnEditRule.Enabled = True
                btnRemoveRule.Enabled = True
                btnDuplicateRule.Enabled = True
            End If
        Else
            btnEditRule.Enabled = False
            btnRemoveRule.Enabled = False
            btnDuplicateRule.Enabled = False
        End If

        ' Clear depends on whether the grid has any rows at all, not on the selection.
        If dgvRLS.RowCount = 0 Then
            btnClearRule.Enabled = False
        Else
            btnClearRule.Enabled = True
        End If

    End Sub

#End Region

#Region " Macro Actions Management "

    ''' <summary>
    ''' Level 0 nodes are macros and level 1 nodes are their actions. Each level gets its own
    ''' context menu. Adding and clearing actions apply to a macro, while moving up or down applies
    ''' only to an action.
    ''' </summary>
    Public Sub msMacroAssignContextMenu()
        If treeMacro.SelectedNode Is Nothing Then
            treeMacro.ContextMenuStrip = Nothing
            btnAddAction.Enabled = False

            btnEditMacroAction.Enabled = False
            btnRemoveMacroAction.Enabled = False
            btnClearMacroAction.Enabled = False
            btnDuplicateMacroAction.Enabled = False
            btnActionMoveUp.Enabled = False
            btnActionMoveDown.Enabled = False
        Else
            Select Case treeMacro.SelectedNode.Level
                Case 0
                    treeMacro.ContextMenuStrip = cmsMacro
                    btnAddAction.Enabled = True

                    btnEditMacroAction.Enabled = True
                    btnRemoveMacroAction.Enabled = True
                    btnClearMacroAction.Enabled = True
                    btnDuplicateMacroAction.Enabled = True
                    btnActionMoveUp.Enabled = False
                    btnActionMoveDown.Enabled = False
                Case 1
                    treeMacro.ContextMenuStrip = cmsAction
                    btnAddAction.Enabled = False

                    btnEditMacroAction.Enabled = True
                    btnRemoveMacroAction.Enabled = True
                    btnClearMacroAction.Enabled = False
                    btnDuplicateMacroAction.Enabled = True
                    btnActionMoveUp.Enabled = True
                    btnActionMoveDown.Enabled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Button and menu state is recomputed after every selection change, including selections set
    ''' in code by the move routines.
    ''' </summary>
    Private Sub treeMacro_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeMacro.AfterSelect
        msMacroAssignContextMenu()
    End Sub

    ''' <summary>
    ''' Moves a node up by inserting a copy above the previous sibling and then removing the
    ''' original. For a node at index 2, the copy goes in at 1, the original shifts to 3 and is
    ''' removed, which leaves the copy at 1. The node must have a parent, and any exception is shown
    ''' in a message box.
    ''' </summary>
    Public Sub MoveNodeUp(ByVal Nod As TreeNode, ByVal Tree As TreeView)
        Try
            If Nod.PrevNode IsNot Nothing Then
                Dim newNode As TreeNode = Nod.Clone

                Nod.Parent.Nodes.Insert(Nod.Index - 1, newNode)
                Nod.Remove()
                Tree.SelectedNode = newNode
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Public Sub MoveNodeDown(ByVal Nod As TreeNode, ByVal Tree As TreeView)
        Try
            If Nod.NextNode IsNot Nothing Then
                Dim newNode As TreeNode = Nod.Clone

                ' The copy is inserted at Index + 2 so it lands after the next sibling. For a node
                ' at index 1, the copy goes in at 3; removing the original at 1 shifts the sibling
                ' to 1 and the copy to 2.
                Nod.Parent.Nodes.Insert(Nod.Index + 2, newNode)
                Nod.Remove()
                ' Selecting the copy raises AfterSelect, which refreshes the action buttons. Only
                ' the tree order changes here; nothing is written to storage.
                Tree.SelectedNode = newNode
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub treeMacro_AfterLabelEdit(sender As Object, e As NodeLabelEditEventArgs) Handles treeMacro.AfterLabelEdit
        Dim Sqlstr As String
        Dim row As DataGridViewRow
        ' A Nothing label means the edit was cancelled, so nothing is saved. LabelEdit is still
        ' turned off below.
        If Not e.Label Is Nothing Then
            If e.Label.Length = 0 Then
                e.CancelEdit = True
                MessageBox.Show("Macro Name must not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Restarting the edit keeps the user in the label, and the early Return leaves
                ' LabelEdit on so that restart works.
                e.Node.BeginEdit()
                Return
            ElseIf Not e.Label = m_OldMacroName Then

                ' Duplicate names are checked only among macros of the current network and device.
                Sqlstr = "NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'"
                If m_DSRules.Tables("Macro").Select(Sqlstr & "AND MacroName = '" & e.Label.Replace("'", "''") & "'").Length > 0 Then
                    MessageBox.Show("Macro Name already exist. Duplicate Macro Name is not allowed !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.CancelEdit = True
                    e.Node.BeginEdit()
                    Return
                End If
            End If

            ' A rename is written to the macro, then to rules and actions that refer to it, and
            ' finally to grid cells still holding m_OldMacroName. This keeps the grid's macro
            ' column in step with the tree.
            If Not e.Label = m_OldMacroName Then

                ' The node's Name is kept equal to its label so the node can be found by the new
                ' macro name.
                e.Node.Name = e.Label
                msNonQueryMacro("UPDATE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, e.Label)

                msNonQueryRule("UPDATE-MACRONAME", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", "", e.Label)

                msNonQueryAction("UPDATE-MACRONAME", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, e.Label, 0, 0, 0, "")

                For Each row In dgvRLS.Rows
                    If row.Cells("colRuleMacroName").Value = m_OldMacroName Then
                        row.Cells("colRuleMacroName").Value = e.Label
                    End If
                Next

            End If
        End If

        ' Turning LabelEdit off again means labels can only be edited through mnuEditMacro_Click,
        ' which first records m_OldMacroName.
        treeMacro.LabelEdit = False


    End Sub

    Private Sub treeMacro_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treeMacro.NodeMouseClick

        ' Right-clicking selects the node first, so the context menu set in AfterSelect matches
        ' the node that was clicked.
        If e.Button = MouseButtons.Right Then
            treeMacro.SelectedNode = e.Node


        End If

    End Sub

    ''' <summary>
    ''' Double-clicking runs the same menu handler as the context menu for the node's level: a
    ''' rename for a macro, an edit for an action.
    ''' </summary>
    Private Sub treeMacro_DoubleClick(sender As Object, e As EventArgs) Handles treeMacro.DoubleClick
        If treeMacro.SelectedNode Is Nothing Then
            Return
        End If

        Select Case treeMacro.SelectedNode.Level
            Case 0
                mnuEditMacro.PerformClick()
            Case 1
                mnuEditAction.PerformClick()
        End Select

    End Sub

    Private Sub mnuEditMacro_Click(sender As Object, e As EventArgs) Handles mnuEditMacro.Click
        ' The name is stored before editing starts because AfterLabelEdit needs it to detect a
        ' change and to find the grid rows to update.
        m_OldMacroName = treeMacro.SelectedNode.Text
        treeMacro.LabelEdit = True
        treeMacro.SelectedNode.BeginEdit()
    End Sub

#End Region

End Class
