' Handles the IR rule and IR macro parts of the configuration form: copying IR rules, with the
' macros they call, to the current device or another network and device, and renaming IR macros in
' the macro tree. Rule data is read from the Rule, Macro and Action tables of m_DSIRRules and
' written through msNonQueryIRRule, msNonQueryIRMacro and msNonQueryIRAction. The current device
' is CurrentNetwork plus the CFLinkID on m_SelectedNode.Tag, and that pair scopes every filter.
' Renaming takes a fixed order: mnuEditIRMacro_Click turns on label editing and opens the editor,
' then treeIRMacros_AfterLabelEdit checks the name, saves it and turns label editing off again.
Imports System.Linq
Imports System.ServiceProcess
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Permissions
Imports System.Security.Principal
Imports QuameDex
Imports QuameDex.CFLink
Imports QuameDex.Services
Imports CrashReporterDotNET
Imports IxdeNex
Imports QuameDex.BaudRateStandard
Imports QuameDex.SchProcessor
Imports QuameDex.SchProcessor.Scheduler
Imports RestSharp
Imports Newtonsoft.Json
Imports System.Web
Imports System.Web.Script.Serialization
Imports QuameDex.RulesProcessor
Imports IxdeNex.IR232


Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Macro"
   

#End Region
#Region "IR"


    
    ''' <summary>
    ''' Fills frmIRRuleDuplicate from the first selected rule row. On OK, copies either every
    ''' selected row or the single rule as edited in the dialog. A copy aimed at the current device
    ''' is also added to dgvIRR. A copy aimed at another device can also take its macro and that
    ''' macro's actions along.
    ''' </summary>
    Private Sub btnDuplicateIRRule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDuplicateIRRule.Click
        ' Move to existing rule setup
        ' Pre-Assign to all remaining parameter based on selected rule
        ' Except the rule name and matched the available selected device index
        ' Data matching
        Dim dr() As DataRow, drMac() As DataRow
        Dim Overwrite As Boolean
        Dim drExist() As DataRow
        Dim KeyField As String
        Dim Network As String, IRCode As String
        Dim ActionType As IxdeNex.ACTION_TYPE
        Dim DirectCommand As String = ""
        Dim Portnum As String
        Dim DeviceID As Integer
        Dim RuleName As String, MacroName As String

        Dim drMa As DataRow, drD As DataRow
        MacroName = ""
        Dim FindCriteria As String
        Dim FindCriteriaM As String


        Dim frm As New frmIRRuleDuplicate
        ' "MULTI" is only set for a multi-row selection, but every prefilled field below still
        ' comes from the first selected row.
        If dgvIRR.SelectedRows.Count > 1 Then
            frm.m_Option = "MULTI"
        End If
        frm.Networks = Networks
        frm.CurrentNetwork = CurrentNetwork
        frm.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        frm.m_CFDevice = "[" & CommonCode.Integer2HexString(m_SelectedNode.Tag.CFLinkID) & "] " & m_SelectedNode.Tag.Model
        frm.m_RuleName = dgvIRR.SelectedRows(0).Cells("colIRRuleName").Value
        ' The port is shown as two digits, so port 3 becomes "03".
        frm.m_PortNum = CInt(getIRPortNum(dgvIRR.SelectedRows(0).Cells("colIRPortNum").Value)).ToString("00")
        frm.m_IRCode = dgvIRR.SelectedRows(0).Cells("colIRCode").Value
        frm.m_ActionType = GetIRRuleActionTypeFromString(dgvIRR.SelectedRows(0).Cells("colIRActionType").Value)
        ' The action data column holds the direct command text or the macro name, depending on the
        ' action type, so it fills one dialog field and the other is cleared.
        If frm.m_ActionType = IxdeNex.ACTION_TYPE.DIRECT_CMD Then
            frm.m_DirectCommand = dgvIRR.SelectedRows(0).Cells("colIRActionData").Value
            frm.m_MacroName = ""
        Else
            frm.m_MacroName = dgvIRR.SelectedRows(0).Cells("colIRActionData").Value
            frm.m_DirectCommand = ""
        End If

        frm.m_DSRules = m_DSIRRules
        If frm.ShowDialog(Me) = DialogResult.OK Then
            If dgvIRR.SelectedRows.Count > 1 Then
                For Each dgvRow As DataGridViewRow In dgvIRR.SelectedRows
                    ' The target network and device are the same for every row, since they come
                    ' from the dialog.
                    Network = frm.cboCFNetwork.Text
                    ' Reads the two characters after the first one in the device text as hex, so
                    ' "[1A] ..." gives DeviceID 26. The dialog's OK refuses a text shorter than three
                    ' characters.
                    DeviceID = CommonCode.HexString2Integer(frm.cboCFDevice.Text.Substring(1, 2))
                    Overwrite = frm.chkOverwrite.Checked
                    ' A copy on the same network and device gets "Copy Of " in front of its name,
                    ' so "Power" is stored as "Copy Of Power" next to its source. The Overwrite
                    ' box is not used in this branch.
                    If CurrentNetwork.Name = Network And m_SelectedNode.Tag.CFLinkID = DeviceID Then
                        ' Add existing view too
                        Me.dgvIRR.Rows.Add({"Copy Of " & dgvRow.Cells("colIRRuleName").Value, getIRPortName(CInt(dgvRow.Cells("colIRPortNum").Value)), dgvRow.Cells("colIRCode").Value, GetIRRuleActionTypeString(dgvRow.Cells("colIRActionType").Value), dgvRow.Cells("colIRActionData").Value})
                        msNonQueryIRRule("ADD", Network, DeviceID, "Copy Of " & dgvRow.Cells("colIRRuleName").Value, CInt(dgvRow.Cells("colIRPortNum").Value), dgvRow.Cells("colIRCode").Value, GetIRRuleActionTypeFromString(dgvRow.Cells("colIRActionType").Value), dgvRow.Cells("colIRActionData").Value)
                    Else
                        If Overwrite Then
                            ' Let force table value updated without setup warning
                            msNonQueryIRRule("DELETE", Network, DeviceID, dgvRow.Cells("colIRRuleName").Value, IxdeNex.IRPORT_NO.PORT01, String.Empty, IxdeNex.ACTION_TYPE.MACRO, String.Empty)
                            msNonQueryIRRule("ADD", Network, DeviceID, dgvRow.Cells("colIRRuleName").Value, dgvRow.Cells("colIRPortNum").Value, dgvRow.Cells("colIRCode").Value, GetIRRuleActionTypeFromString(dgvRow.Cells("colIRActionType").Value), dgvRow.Cells("colIRActionData").Value)
                        Else
                            ' Quotes in the rule name are doubled for the DataTable.Select filter,
                            ' so "Kid's TV" becomes "Kid''s TV". Without Overwrite, a rule of the
                            ' same name already on the target is kept and this row adds nothing.
                            KeyField = "NetworkName = '" & Network & "'" & " AND DeviceID = '" & CStr(DeviceID) & "'" & " AND RuleName = '" & Replace(dgvRow.Cells("colIRRuleName").Value, "'", "''") & "'"
                            drExist = m_DSIRRules.Tables("Rule").Select(KeyField)
                            If drExist.Length = 0 Then
                                msNonQueryIRRule("ADD", Network, DeviceID, dgvRow.Cells("colIRRuleName").Value, dgvRow.Cells("colIRPortNum").Value, dgvRow.Cells("colIRCode").Value, GetIRRuleActionTypeFromString(dgvRow.Cells("colIRActionType").Value), dgvRow.Cells("colIRActionData").Value)
                            End If
                        End If
                        ' In this Else branch the target already differs from the current device,
                        ' so only a Macro action type decides whether the macro is copied.
                        If (Not CurrentNetwork.Name = Network Or m_SelectedNode.Tag.CFLinkID <> DeviceID) And GetIRRuleActionTypeFromString(dgvRow.Cells("colIRActionType").Value) = IxdeNex.ACTION_TYPE.Macro Then
                            MacroName = CStr(dgvRow.Cells("colIRActionData").Value)
                            ' FindCriteria finds the source macro's actions on the current network
                            ' and device. FindCriteriaM checks whether a macro of that name
                            ' already exists on the target.
                            FindCriteria = "NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroName = '" & Replace(MacroName, "'", "''") & "'"
                            Dim csn() As String = {"NetworkName = '", Network, "' AND DeviceID = '", CStr(DeviceID), "' AND MacroName = '", Replace(MacroName, "'", "''"), "'"}
                            FindCriteriaM = String.Concat(csn)
                            If Overwrite Then
                                ' Add command too 
                                msNonQueryIRAction("CLEAR", Network, DeviceID, dgvRow.Cells("colIRActionData").Value, 0, 0, 0, "")
                                msNonQueryIRMacro("DELETE", Network, DeviceID, dgvRow.Cells("colIRActionData").Value)
                                msNonQueryIRMacro("ADD", Network, DeviceID, dgvRow.Cells("colIRActionData").Value)
                                dr = m_DSIRRules.Tables("Action").Select(FindCriteria)
                                If dr.Length > 0 Then
                                    For Each drMa In dr
                                        msNonQueryIRAction("ADD", Network, DeviceID, dgvRow.Cells("colIRActionData").Value, drMa("ActionID"), drMa("ActionSeq"), drMa("Delay"), drMa("Command"))
                                    Next
                                End If

                            Else
                                ' Add command too and only if macro not exist
                                drMac = m_DSIRRules.Tables("Macro").Select(FindCriteriaM)
                                ' Without Overwrite, an existing target macro is left with its own
                                ' actions. Only a macro the target lacks is created and filled.
                                If drMac.Length = 0 Then
                                    msNonQueryIRMacro("ADD", Network, DeviceID, MacroName)
                                    dr = m_DSIRRules.Tables("Action").Select(FindCriteria)
                                    If dr.Length > 0 Then
                                        For Each drMa In dr
                                            msNonQueryIRAction("ADD", Network, DeviceID, dgvRow.Cells("colIRActionData").Value, drMa("ActionID"), drMa("ActionSeq"), drMa("Delay"), drMa("Command"))
                                        Next
                                    End If
                                End If
                            End If
                        End If
                    End If

                Next
            Else
                ' The single-row copy uses the dialog's edited values, so the user may change the
                ' rule name, port, code, action or macro, and no "Copy Of " prefix is added.
                Network = frm.cboCFNetwork.Text
                DeviceID = CommonCode.HexString2Integer(frm.cboCFDevice.Text.Substring(1, 2))
                ActionType = frm.m_ActionType
                Portnum = frm.m_PortNum
                IRCode = frm.txtIRCode.Text
                DirectCommand = frm.txtDirectCommand.Text

                MacroName = frm.cboMacro.Text
                Overwrite = frm.chkOverwrite.Checked
                ' The grid row is added before, and apart from, the overwrite and existence checks
                ' below.
                If CurrentNetwork.Name = Network And m_SelectedNode.Tag.CFLinkID = DeviceID Then
                    ' Add existing view too
                    Me.dgvIRR.Rows.Add({frm.txtRuleName.Text, getIRPortName(CInt(Portnum)), IRCode, GetIRRuleActionTypeString(ActionType), IIf(ActionType = IxdeNex.ACTION_TYPE.Macro, MacroName, DirectCommand)})
                End If
                If Overwrite Then
                    ' Let force table value updated without setup warning
                    msNonQueryIRRule("DELETE", Network, DeviceID, frm.txtRuleName.Text, IxdeNex.IRPORT_NO.PORT01, String.Empty, IxdeNex.ACTION_TYPE.MACRO, String.Empty)
                    msNonQueryIRRule("ADD", Network, DeviceID, frm.txtRuleName.Text, CInt(Portnum), IRCode, ActionType, CType(IIf(ActionType = IxdeNex.ACTION_TYPE.Macro, MacroName, DirectCommand), String))
                Else
                    Dim csn() As String = {"NetworkName = '", Network, "' AND DeviceID = '", CStr(DeviceID), "' AND RuleName = '", frm.txtRuleName.Text, "'"}
                    KeyField = String.Concat(csn)
                    drExist = m_DSIRRules.Tables("Rule").Select(KeyField)
                    If drExist.Length = 0 Then
                        msNonQueryIRRule("ADD", Network, DeviceID, frm.txtRuleName.Text, CInt(Portnum), IRCode, ActionType, CType(IIf(ActionType = IxdeNex.ACTION_TYPE.Macro, MacroName, DirectCommand), String))
                    End If
                End If
                ' Runs when the target network differs, or when the device differs and the action
                ' is a macro. A copy to the same network and device already shares the source
                ' macro.
                If Not CurrentNetwork.Name = Network Or (m_SelectedNode.Tag.CFLinkID <> DeviceID And ActionType = IxdeNex.ACTION_TYPE.Macro) Then
                    ' Source actions are looked up by the macro name in the first selected grid
                    ' row but written under MacroName from the dialog. If the source macro is
                    ' "Watch" and the dialog picks "WatchCopy", the actions of "Watch" are added
                    ' to "WatchCopy" on the target.
                    FindCriteria = "NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroName = '" & Replace(dgvIRR.SelectedRows(0).Cells("colIRActionData").Value, "'", "''") & "'"
                    Dim csn() As String = {"NetworkName = '", Network, "' AND DeviceID = '", CStr(DeviceID), "' AND MacroName = '", Replace(MacroName, "'", "''"), "'"}
                    FindCriteriaM = String.Concat(csn)
                    If Overwrite Then
                        ' Add command too 
                        msNonQueryIRAction("CLEAR", Network, DeviceID, MacroName, 0, 0, 0, "")
                        msNonQueryIRMacro("DELETE", Network, DeviceID, MacroName)
                        msNonQueryIRMacro("ADD", Network, DeviceID, MacroName)
                        dr = m_DSIRRules.Tables("Action").Select(FindCriteria)
                        If dr.Length > 0 Then
                            For Each drMa In dr
                                msNonQueryIRAction("ADD", Network, DeviceID, MacroName, drMa("ActionID"), drMa("ActionSeq"), drMa("Delay"), drMa("Command"))
                            Next
                        End If

                    Else
                        ' Add command too and only if macro not exist
                        drMac = m_DSIRRules.Tables("Macro").Select(FindCriteriaM)
                        ' As in the multi-row path, an existing target macro keeps its own
                        ' actions, and only a new one gets the source actions.
                        If drMac.Length = 0 Then
                            msNonQueryIRMacro("ADD", Network, DeviceID, MacroName)
                            dr = m_DSIRRules.Tables("Action").Select(FindCriteria)
                            If dr.Length > 0 Then
                                For Each drD In dr
                                    msNonQueryIRAction("ADD", Network, DeviceID, MacroName, drD("ActionID"), drD("ActionSeq"), drD("Delay"), drD("Command"))
                                Next
                            End If
                        End If
                    End If
                End If


            End If
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its values have been read.
        frm.Dispose()
    End Sub


    ''' <summary>
    ''' Remove and Duplicate work on any number of selected rows. Edit is only switched on in the
    ''' single-row branch and is switched off when nothing is selected.
    ''' </summary>
    Private Sub dgvIRR_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvIRR.SelectionChanged
        If dgvIRR.SelectedRows.Count > 0 Then
            If dgvIRR.SelectedRows.Count > 1 Then
                btnRemoveIRRule.Enabled = True
                btnDuplicateIRRule.Enabled = True
            Else
                btnEditIRRule.Enabled = True
                btnRemoveIRRule.Enabled = True
                btnDuplicateIRRule.Enabled = True
            End If
        Else
            btnEditIRRule.Enabled = False
            btnRemoveIRRule.Enabled = False
            btnDuplicateIRRule.Enabled = False
        End If
    End Sub


#End Region
#Region "IR Macro"
    ''' <summary>
    ''' Picks the context menu and button states from the selected tree node's level: 0 is a macro
    ''' and 1 is one of its actions. With no selection, every button is off and no menu is shown. A
    ''' node at any other level leaves the current states as they were.
    ''' </summary>
    Public Sub msIRMacroAssignContextMenu()
        If treeIRMacros.SelectedNode Is Nothing Then
            treeIRMacros.ContextMenuStrip = Nothing
            btnAddIRAction.Enabled = False
            btnEditIRMacro.Enabled = False
            btnRemoveIRMacro.Enabled = False
            btnClearIRMacros.Enabled = False
            btnDuplicateIRMacro.Enabled = False
            btnMoveUpIRMacro.Enabled = False
            btnMoveDownIRMacro.Enabled = False
            Exit Sub
        End If
        Select Case treeIRMacros.SelectedNode.Level
            Case 0 ' Macro Level
                ' At macro level, actions can be added and all macros cleared, but moving is off.
                treeIRMacros.ContextMenuStrip = cmsIRMacro
                btnAddIRAction.Enabled = True
                btnEditIRMacro.Enabled = True
                btnRemoveIRMacro.Enabled = True
                btnClearIRMacros.Enabled = True
                btnDuplicateIRMacro.Enabled = True
                btnMoveUpIRMacro.Enabled = False
                btnMoveDownIRMacro.Enabled = False
            Case 1 ' Action Level
                ' At action level, only moving, editing, removing and duplicating apply.
                treeIRMacros.ContextMenuStrip = cmsIRAction
                btnAddIRAction.Enabled = False
                btnEditIRMacro.Enabled = True
                btnRemoveIRMacro.Enabled = True
                btnClearIRMacros.Enabled = False
                btnDuplicateIRMacro.Enabled = True
                btnMoveUpIRMacro.Enabled = True
                btnMoveDownIRMacro.Enabled = True
          
        End Select
    End Sub

    
    ''' <summary>
    ''' Every selection change, including the right-click selection below, refreshes the menu and
    ''' buttons.
    ''' </summary>
    Private Sub treeIRMacros_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeIRMacros.AfterSelect
        msIRMacroAssignContextMenu()
    End Sub

    ''' <summary>
    ''' Checks and saves a macro renamed in the tree, then updates the data tables and the rule grid
    ''' to the new name.
    ''' </summary>
    Private Sub treeIRMacros_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles treeIRMacros.AfterLabelEdit

        ' Label is Nothing when the user cancels the edit; then nothing is saved and label editing
        ' is only switched off.
        If Not e.Label Is Nothing Then
            If e.Label.Length = 0 Then
                e.CancelEdit = True
                MessageBox.Show("Macro Name must not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Cancelling and then reopening the editor keeps the user in the edit until they
                ' give a valid name or cancel.
                e.Node.BeginEdit()
                Exit Sub
            End If
            ' Check if new macro name still valid without duplicate like the existing macro name on this device + network combination
            If Not e.Label = m_OldIRMacroName Then
                ' Duplicates are only checked on the current network and device, so another device
                ' may use the same name. Keeping the old name skips the check, which would
                ' otherwise match the macro itself.
                Dim FindNetwork As String = "NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'"
                If m_DSIRRules.Tables("Macro").Select(FindNetwork & "AND MacroName = '" & e.Label.Replace("'", "''") & "'").Length > 0 Then
                    MessageBox.Show("Macro Name already exist. Duplicate Macro Name is not allowed !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.CancelEdit = True
                    e.Node.BeginEdit()
                    Exit Sub
                End If
            End If

            If Not e.Label = m_OldIRMacroName Then
                ' The node's Name key is changed along with its label.
                e.Node.Name = e.Label

                ' update in the data table
                msNonQueryIRMacro("UPDATE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, e.Label)
                ' The macro row, the rules that call it and its actions are all updated with the
                ' new label. Apart from network, device and label, the arguments passed are fixed
                ' values.
                msNonQueryIRRule("UPDATE-MACRONAME", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, Nothing, 0, Nothing, 0, e.Label)
                msNonQueryIRAction("UPDATE-MACRONAME", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, e.Label, 0, 0, 0, "")

                ' Update Macro Name in the rule dgv
                For Each myRow As DataGridViewRow In dgvIRR.Rows
                    ' Grid rows whose action data equals the old name are changed in place, so the
                    ' view matches the tables without reloading.
                    If myRow.Cells("colIRActionData").Value = m_OldIRMacroName Then
                        myRow.Cells("colIRActionData").Value = e.Label
                    End If
                Next
            End If
        End If
        ' Label editing is switched back off, so labels can only be edited through
        ' mnuEditIRMacro_Click.
        treeIRMacros.LabelEdit = False
    End Sub

    ''' <summary>
    ''' A right-click selects the node under the mouse first, so the context menu set in AfterSelect
    ''' fits that node.
    ''' </summary>
    Private Sub treeIRMacros_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeIRMacros.NodeMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            treeIRMacros.SelectedNode = e.Node
        End If
    End Sub

    ''' <summary>
    ''' A double-click goes to the same edit menu item as the context menu for the node's level.
    ''' </summary>
    Private Sub treeIRMacros_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles treeIRMacros.DoubleClick
        If treeIRMacros.SelectedNode IsNot Nothing Then
            Select Case treeIRMacros.SelectedNode.Level
                Case 0 ' Macro Level
                    mnuEditIRMacro.PerformClick()
                Case 1 ' Action Level
                    mnuEditIRAction.PerformClick()
            End Select
        End If

    End Sub

   
    ''' <summary>
    ''' Needs a selected node. The old name is stored before the editor opens, and editing ends in
    ''' treeIRMacros_AfterLabelEdit.
    ''' </summary>
    Private Sub mnuEditIRMacro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditIRMacro.Click
        m_OldMacroName = treeIRMacros.SelectedNode.Text
        treeIRMacros.LabelEdit = True
        treeIRMacros.SelectedNode.BeginEdit()
    End Sub
#End Region
End Class
