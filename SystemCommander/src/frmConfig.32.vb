' Manages the IR rules of the device selected in the configuration tree, within the current
' network. Each button handler keeps the dgvIRR grid and the stored rules in step: it changes the
' grid and passes the matching operation ("ADD", "UPDATE", "DELETE" or "CLEAR-DEVICE") to
' msNonQueryIRRule. The handlers share CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID and the
' m_DSIRRules data set. A rule can only be added once a macro exists for that device.
Imports IxdeNex
Imports QuameDex
Imports System.Data.SqlClient
Imports CFEvents
Imports SystemCommander.ImageShortcuts
Imports SystemCommander.LocalImports
Imports System.Web.Script.Serialization
Imports System.Media

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "GLOBAL_VARIABLES"

#End Region

#Region "IR_RULES"


    Private Sub btnAddIRRule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddIRRule.Click
        Dim l_NetworkClause As String = ""

        ' Single quotes are doubled so a name such as O'Brien becomes 'O''Brien' and stays inside
        ' the DataTable.Select string literal.
        l_NetworkClause = "NetworkName = '" + Replace(CurrentNetwork.Name, "'", "''") + "'"

        Dim sqlWhere As String = l_NetworkClause & " AND DeviceID = '" & Replace(CStr(m_SelectedNode.Tag.CFLinkID), "'", "''") & "'"

        ' A rule needs a macro to trigger, so Select must find at least one macro row for this
        ' network and device before the rule dialog opens.
        If m_DSIRRules.Tables("Macro").Select(sqlWhere).Length > 0 Then
            Dim frmIR As New frmIRRule

            frmIR.m_Option = "ADD"
            frmIR.m_NetworkName = CurrentNetwork.Name
            frmIR.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
            frmIR.m_DSIRRules = m_DSIRRules


            If frmIR.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The action data column holds either the chosen macro name or the direct command
                ' text, and the same value is sent to the store.
                If frmIR.radActionMacro.Checked Then
                    dgvIRR.Rows.Add(frmIR.txtRuleName.Text, getIRPortName(frmIR.m_PortNum), frmIR.txtIRCode.Text, GetIRRuleActionTypeString(frmIR.m_ActionType), frmIR.cboMacro.Text)
                    msNonQueryIRRule("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, frmIR.txtRuleName.Text, frmIR.m_PortNum, frmIR.txtIRCode.Text, frmIR.m_ActionType, frmIR.cboMacro.Text)
                Else
                    dgvIRR.Rows.Add(frmIR.txtRuleName.Text, getIRPortName(frmIR.m_PortNum), frmIR.txtIRCode.Text, GetIRRuleActionTypeString(frmIR.m_ActionType), frmIR.txtDirectCommand.Text)
                    msNonQueryIRRule("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, frmIR.txtRuleName.Text, frmIR.m_PortNum, frmIR.txtIRCode.Text, frmIR.m_ActionType, frmIR.txtDirectCommand.Text)
                End If

                dgvIRR.ClearSelection()
                ' The new row is appended at the end, so the last row is selected to highlight it.
                dgvIRR.Rows(dgvIRR.Rows.Count - 1).Selected = True
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            frmIR.Dispose()
        Else
            MessageBox.Show("You must create a macro first, because IR rules need macros to trigger.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Instead of adding the rule, the user is taken straight to macro creation.
            btnAddIRMacro.PerformClick()
            Exit Sub
        End If


    End Sub

    Private Sub dgvIRR_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvIRR.CellContentDoubleClick
        ' A double-click edits the currently selected row through the edit button's handler.
        btnEditIRRule.PerformClick()
    End Sub

    Private Sub btnEditIRRule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditIRRule.Click
        ' The old values come from the first selected row before the dialog opens. The grid stores
        ' the port as a display name, so getIRPortNum converts it back to a port number.
        m_OldIRRuleName = dgvIRR.SelectedRows(0).Cells("colIRRuleName").Value
        m_OldIRCodeString = dgvIRR.SelectedRows(0).Cells("colIRCode").Value
        m_OldIRPortNum = getIRPortNum(dgvIRR.SelectedRows(0).Cells("colIRPortNum").Value)
        m_OldIRActionData = dgvIRR.SelectedRows(0).Cells("colIRActionData").Value
        m_OldIRActionType = GetIRRuleActionTypeFromString(dgvIRR.SelectedRows(0).Cells("colIRActionType").Value)

        Dim frmIR As New frmIRRule
        frmIR.m_Option = "EDIT"
        frmIR.m_NetworkName = CurrentNetwork.Name
        frmIR.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        frmIR.m_OldRuleName = m_OldIRRuleName
        ' The old name is passed as both the original and the current rule name, so the dialog can
        ' tell which rule is being renamed.
        frmIR.m_RuleName = m_OldIRRuleName
        frmIR.m_PortNum = m_OldIRPortNum
        frmIR.m_IRCode = m_OldIRCodeString

        frmIR.m_ActionType = m_OldIRActionType

        ' Only the field that matches the action type is filled, and the other is blanked.
        If m_OldIRActionType = ACTION_TYPE.MACRO Then
            frmIR.m_MacroName = m_OldIRActionData
            frmIR.m_DirectCommand = ""
        Else
            frmIR.m_DirectCommand = m_OldIRActionData
            frmIR.m_MacroName = ""
        End If

        frmIR.m_DSIRRules = m_DSIRRules

        If frmIR.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            dgvIRR.SelectedRows(0).Cells("colIRRuleName").Value = frmIR.txtRuleName.Text
            dgvIRR.SelectedRows(0).Cells("colIRPortNum").Value = getIRPortName(frmIR.m_PortNum)
            dgvIRR.SelectedRows(0).Cells("colIRCode").Value = frmIR.txtIRCode.Text
            dgvIRR.SelectedRows(0).Cells("colIRActionType").Value = GetIRRuleActionTypeString(frmIR.m_ActionType)

            ' The cell is filled from the text that matches the chosen type. The UPDATE call below
            ' then reads this same cell, so the store matches the grid.
            If frmIR.m_ActionType = ACTION_TYPE.DIRECT_CMD Then
                dgvIRR.SelectedRows(0).Cells("colIRActionData").Value = frmIR.txtDirectCommand.Text
            Else
                dgvIRR.SelectedRows(0).Cells("colIRActionData").Value = frmIR.cboMacro.Text
            End If

            msNonQueryIRRule("UPDATE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, frmIR.txtRuleName.Text, frmIR.m_PortNum, frmIR.txtIRCode.Text, frmIR.m_ActionType, dgvIRR.SelectedRows(0).Cells("colIRActionData").Value)
        End If
        frmIR.Dispose()
    End Sub

    Private Sub btnRemoveIRRule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveIRRule.Click
        Dim row As DataGridViewRow

        ' Each selected row is deleted from the store by network, device and rule name before it
        ' is removed from the grid.
        For Each row In dgvIRR.SelectedRows
            msNonQueryIRRule("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, row.Cells("colIRRuleName").Value, IxdeNex.IRPORT_NO.PORT01, "", ACTION_TYPE.MACRO, "")
            dgvIRR.Rows.Remove(row)
        Next
    End Sub

    Private Sub btnClearIRRules_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearIRRules.Click
        ' All of this device's rules are cleared through one CLEAR-DEVICE call, and then the grid
        ' is emptied.
        msNonQueryIRRule("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", IxdeNex.IRPORT_NO.PORT01, "", ACTION_TYPE.MACRO, "")
        dgvIRR.Rows.Clear()
    End Sub

#End Region


End Class
