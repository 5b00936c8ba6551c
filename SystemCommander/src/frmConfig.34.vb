' Handles the IR macro tree for the selected device: level-0 nodes are macros and level-1 nodes
' are their actions. Each edit is written through msNonQueryIRMacro or msNonQueryIRAction and
' mirrored in treeIRMacros. The toolbar buttons pick a context-menu handler by node level and fire
' it with PerformClick, so the menu handlers hold the logic. Filters on the Macro, Action and Rule
' tables of m_DSIRRules find duplicates, in-use macros and action counts. QueryIRRLS pulls rules
' from the device in a START/ACK exchange paced by AckWait, then raises FinishIRRLSQuery, whose
' handler moves to the UI thread and parses m_IRRLSString.
#Region " Imports "

Imports IxdeNex
Imports QuameDex.SchProcessor
Imports QuameDex.RulesProcessor

#End Region

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "File Handling"

#Region "IR"

#Region "IR Schedule"

#Region "IR Rules to CFLink delegates"

#End Region

#End Region

#End Region

#End Region

#Region "Context Menus"

#Region "IR Rules"

#Region "Handlers"

    ''' <summary>
    ''' Copies the selected macro, with all its actions, to a macro name, network and device chosen
    ''' in the dialog. The data store is always written. Tree nodes are added only when the target
    ''' is the current network and device, because the tree shows just that device's macros.
    ''' </summary>
    Private Sub mnuDuplicateIRMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDuplicateIRMacro.Click
        Dim _DuplicateMacro As New frmMacroDuplicate

        'Local UDP
        _DuplicateMacro.Networks = Networks
        _DuplicateMacro.CurrentNetwork = CurrentNetwork

        'IR Rules
        _DuplicateMacro.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        ' The bracketed form matters: the OK branch reads the device back with Substring(1, 2), so
        ' "[1A] Model" yields "1A", the two characters after "[".
        _DuplicateMacro.m_CFDevice = "[" & Integer2HexString(m_SelectedNode.Tag.CFLinkID) & "] " & m_SelectedNode.Tag.Model
        _DuplicateMacro.m_Option = "RULES"
        _DuplicateMacro.m_MacroType = SCHEDULER_TYPE.CFIR
        _DuplicateMacro.m_MacroName = treeIRMacros.SelectedNode.Text
        _DuplicateMacro.m_DS = m_DSIRRules
        'End of IR Rules

        If _DuplicateMacro.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim _DuplicateMacroName As String
            Dim _DuplicateDeviceID As Integer
            Dim _DuplicateNetworkName As String

            ' The node is built in every case but is attached to the tree, and given child
            ' actions, only inside the current-device checks.
            Dim _DuplicateMacroNode As New TreeNode
            _DuplicateNetworkName = _DuplicateMacro.cboCFNetwork.Text
            ' Substring(1, 2) skips the "[" and takes two characters, so only two-character hex
            ' IDs come back whole.
            _DuplicateDeviceID = HexString2Integer(_DuplicateMacro.cboCFDevice.Text.Substring(1, 2))
            _DuplicateMacroName = _DuplicateMacro.txtMacroName.Text

            'Local UDP
            If CurrentNetwork.Name = _DuplicateNetworkName And m_SelectedNode.Tag.CFLinkID = _DuplicateDeviceID Then
                ' Node Name, Text and Tag all hold the macro name, and later lookups with
                ' Nodes.Find depend on the Name key.
                _DuplicateMacroNode.Name = _DuplicateMacroName
                _DuplicateMacroNode.Text = _DuplicateMacroName
                _DuplicateMacroNode.Tag = _DuplicateMacroName
                _DuplicateMacroNode.ImageKey = "Macro.png"
                _DuplicateMacroNode.SelectedImageKey = "Macro.png"

                treeIRMacros.Nodes.Add(_DuplicateMacroNode)
            End If
            'End of Local UDP

            'Cfx
            msNonQueryIRMacro("ADD", _DuplicateNetworkName, _DuplicateDeviceID, _DuplicateMacroName)

            'Update TreeView 
            Dim _newFilterString As String
            ' The filter selects the source macro's actions, so it uses the current network, the
            ' current device and the still-selected node. The new node is added but not selected.
            ' Single quotes are doubled because that is the DataTable filter syntax for a literal
            ' quote.
            _newFilterString =
                    "NetworkName = '" & CurrentNetwork.Name.Replace("'", "''") & "'" &
                    " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" &
                    " AND MacroName = '" & treeIRMacros.SelectedNode.Text.Replace("'", "''") & "'"

            Dim _macroActions_rows() As DataRow
            _macroActions_rows = m_DSIRRules.Tables("Action").Select(_newFilterString)

            ' A source macro with no actions yields an empty macro on the target.
            If _macroActions_rows.Length > 0 Then
                Dim _macroActions_row As DataRow

                For Each _macroActions_row In _macroActions_rows
                    ' Each source row is re-added under the target macro with its ActionSeq, Delay
                    ' and Command unchanged, so the copy keeps the same order.
                    msNonQueryIRAction("ADD", _DuplicateNetworkName, _DuplicateDeviceID, _DuplicateMacroName,
                                       _macroActions_row("ActionID"), _macroActions_row("ActionSeq"),
                                       _macroActions_row("Delay"), _macroActions_row("Command"))

                    'Local UDP
                    If CurrentNetwork.Name = _DuplicateNetworkName And m_SelectedNode.Tag.CFLinkID = _DuplicateDeviceID Then
                        Dim _ActionNode As New TreeNode
                        ' The tree node is keyed by the source row's ActionID, and edit and remove
                        ' later pass this Name as the action's ID.
                        _ActionNode.Name = _macroActions_row("ActionID")
                        _ActionNode.Text = mfFormatActionNode(_macroActions_row("Delay"), _macroActions_row("Command"))
                        _ActionNode.ImageKey = "MacroAction.png"
                        _ActionNode.SelectedImageKey = "MacroAction.png"

                        _DuplicateMacroNode.Nodes.Add(_ActionNode)
                        _DuplicateMacroNode.ExpandAll()
                    End If
                    'End of Local UDP
                Next
            End If
        End If
        ' Dispose runs whether the dialog returned OK or not.
        _DuplicateMacro.Dispose()
    End Sub

    ''' <summary>
    ''' Deletion is refused when any Rule row for this network and device has ActionData equal to
    ''' the macro name. A macro with actions needs confirmation, and the default button is No.
    ''' </summary>
    Private Sub mnuRemoveIRMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveIRMacro.Click
        Dim _Macros_where As String
        _Macros_where = "NetworkName = '" & CurrentNetwork.Name.Replace("'", "''") & "'" &
                        " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" &
                        " AND ActionData = '" & treeIRMacros.SelectedNode.Text.Replace("'", "''") & "'"

        'Check if there is any rule uses the macro (the Rule table holds it as ActionData)
        If m_DSIRRules.Tables("Rule").Select(_Macros_where).Length > 0 Then
            System.Windows.Forms.MessageBox.Show(
                "Macro '" & treeIRMacros.SelectedNode.Text & "' is being used in IR Rules. Deletion is not allowed.",
                "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only a macro that has child action nodes is confirmed. An empty macro is deleted without
        ' asking.
        If treeIRMacros.SelectedNode.Nodes.Count > 0 Then
            If System.Windows.Forms.MessageBox.Show("Macro contains some Actions. Are you sure to delete?",
                                                    "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning,
                                                    MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes _
                Then
                ' The store is changed before the node is removed, so the macro name is still
                ' readable from SelectedNode when the call is made.
                msNonQueryIRMacro("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID,
                                  treeIRMacros.SelectedNode.Text)
                treeIRMacros.SelectedNode.Remove()
            End If
        Else
            msNonQueryIRMacro("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, treeIRMacros.SelectedNode.Text)
            treeIRMacros.SelectedNode.Remove()
        End If
    End Sub

    Private Sub mnuClearIRActions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuClearIRActions.Click
        ' CLEAR needs only network, device and macro, so the ID, sequence, delay and command are
        ' passed as 0 and "". The child nodes are cleared to match.
        msNonQueryIRAction("CLEAR", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, treeIRMacros.SelectedNode.Text, 0, 0, 0, "")
        treeIRMacros.SelectedNode.Nodes.Clear()
    End Sub

    ''' <summary>
    ''' Appends one action to the selected macro. Its sequence is one past the current child count,
    ''' so a macro with 3 actions gets sequence 4.
    ''' </summary>
    Private Sub mnuAddIRAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddIRAction.Click
        Dim _MacroAction As New frmMacroAction
        Dim _Seq As Integer
        Dim _ActionID As Integer
        AddHandler _MacroAction.SendToCFLinkRAW, AddressOf SendToCFLinkRAW

        _MacroAction.m_MacroType = SCHEDULER_TYPE.CFIR
        _MacroAction.m_Option = "ADD"
        _MacroAction.m_MacroName = treeIRMacros.SelectedNode.Text
        _MacroAction.CurrentNetwork = CurrentNetwork
        If _MacroAction.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The sequence comes from the tree rather than the Action table, so the tree must hold
            ' all of this macro's actions.
            _Seq = treeIRMacros.SelectedNode.Nodes.Count + 1

            'Cfx
            msNonQueryIRAction("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, _MacroAction.m_MacroName,
                               _ActionID, _Seq, _MacroAction.txtDelayRepeat.Value, _MacroAction.txtCommand.Text)

            'Update TreeView 
            Dim _ActionNode As New TreeNode
            ' The ADD call above sets _ActionID (passed ByRef) to the new action's ID.
            _ActionNode.Name = _ActionID
            ' The duplicate and test handlers parse this text back by splitting on commas and
            ' stripping "Delay:" and "Command:", so the formatted text must keep that shape.
            _ActionNode.Text = mfFormatActionNode(_MacroAction.txtDelayRepeat.Value, _MacroAction.txtCommand.Text)
            _ActionNode.ImageKey = "MacroAction.png"
            _ActionNode.SelectedImageKey = "MacroAction.png"
            treeIRMacros.SelectedNode.Nodes.Add(_ActionNode)
            treeIRMacros.ExpandAll()
        End If
        _MacroAction.Dispose()
    End Sub

    ''' <summary>
    ''' Edits one action. It is identified by the parent macro's text and the node Name, which holds
    ''' the ActionID. The node text is updated before the store, and the sequence is passed as 0
    ''' because UPDATE keeps the position.
    ''' </summary>
    Private Sub mnuEditIRAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditIRAction.Click
        Dim _MacroAction As New frmMacroAction
        AddHandler _MacroAction.SendToCFLinkRAW, AddressOf SendToCFLinkRAW

        _MacroAction.m_MacroType = SCHEDULER_TYPE.CFIR
        _MacroAction.m_Option = "UPDATE"
        _MacroAction.m_MacroName = treeIRMacros.SelectedNode.Parent.Text
        _MacroAction.CurrentNetwork = CurrentNetwork
        ' The node Name string holds the ActionID that was assigned when the action was added or
        ' duplicated.
        _MacroAction.m_ActionID = treeIRMacros.SelectedNode.Name
        _MacroAction.m_ActionInfo = treeIRMacros.SelectedNode.Text
        If _MacroAction.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            treeIRMacros.SelectedNode.Text = mfFormatActionNode(_MacroAction.txtDelayRepeat.Value,
                                                                _MacroAction.txtCommand.Text)
            msNonQueryIRAction("UPDATE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, _MacroAction.m_MacroName,
                               treeIRMacros.SelectedNode.Name, 0, _MacroAction.txtDelayRepeat.Value,
                               _MacroAction.txtCommand.Text)
        End If
        _MacroAction.Dispose()
    End Sub

    Private Sub mnuRemoveIRAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveIRAction.Click
        ' Deletes by parent macro and ActionID. Other actions' sequence numbers are not resent
        ' here.
        msNonQueryIRAction("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID,
                           treeIRMacros.SelectedNode.Parent.Text, treeIRMacros.SelectedNode.Name, 0, 0, "")
        treeIRMacros.SelectedNode.Remove()
    End Sub

    ''' <summary>
    ''' Copies one action into a macro chosen in the dialog's cboMacro, which may be on another
    ''' network or device. The delay and command are taken back out of the source node's text.
    ''' </summary>
    Private Sub mnuDuplicateIRAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDuplicateIRAction.Click
        Dim _DuplicateMacro As New frmMacroActionDuplicate

        'Local UDP
        _DuplicateMacro.Networks = Networks
        _DuplicateMacro.CurrentNetwork = CurrentNetwork

        'IR Rules
        _DuplicateMacro.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        _DuplicateMacro.m_CFDevice = "[" & Integer2HexString(m_SelectedNode.Tag.CFLinkID) & "] " & m_SelectedNode.Tag.Model
        _DuplicateMacro.m_Option = "IRRULES"
        _DuplicateMacro.m_MacroType = SCHEDULER_TYPE.CFIR
        _DuplicateMacro.m_MacroName = treeIRMacros.SelectedNode.Parent.Text
        _DuplicateMacro.m_Action = treeIRMacros.SelectedNode.Text
        _DuplicateMacro.m_DS = m_DSIRRules
        'End of IR Rules

        If _DuplicateMacro.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim _DuplicateMacroName As String
            Dim _DuplicateDeviceID As Integer
            Dim _DuplicateNetworkName As String
            Dim _DuplicateSequence As Integer
            Dim _DuplicateDelay As Integer
            Dim _DuplicateCommand As String
            Dim _DuplicateActionID As Integer
            _DuplicateNetworkName = _DuplicateMacro.cboCFNetwork.Text
            ' Same two-character hex read as in macro duplication: "[1A] ..." gives "1A".
            _DuplicateDeviceID = HexString2Integer(_DuplicateMacro.cboCFDevice.Text.Substring(1, 2))
            _DuplicateMacroName = _DuplicateMacro.cboMacro.Text

            'Cfx
            ' The copy goes after the target macro's own actions.
            _DuplicateSequence = m_DSIRRules.Tables("Action").Select("NetworkName = '" & _DuplicateNetworkName & "' AND DeviceID = '" & _DuplicateDeviceID & "' AND MacroName = '" & _DuplicateMacroName.Replace("'", "''") & "'").Length + 1

            ' Text such as "Delay: 5, Command: ABC" splits into "Delay: 5" and " Command: ABC",
            ' giving delay 5 and command "ABC". The delay goes into an Integer by implicit
            ' conversion, so non-numeric text raises InvalidCastException.
            Dim _Duplicateaction() As String = _DuplicateMacro.txtFromAction.Text.Split(",")
            _DuplicateDelay = _Duplicateaction(0).Replace("Delay:", "").Trim
            _DuplicateCommand = _Duplicateaction(1).Replace("Command:", "").Trim

            'Cfx
            msNonQueryIRAction("ADD", _DuplicateNetworkName, _DuplicateDeviceID, _DuplicateMacroName, _DuplicateActionID,
                               _DuplicateSequence, _DuplicateDelay, _DuplicateCommand)

            'Local UDP
            If CurrentNetwork.Name = _DuplicateNetworkName And
               m_SelectedNode.Tag.CFLinkID = _DuplicateDeviceID Then
                Dim _node() As TreeNode
                ' Non-recursive Find on the Name key locates the target macro among top-level
                ' nodes. If no node matches, the store is still written but the tree is left
                ' unchanged.
                _node = treeIRMacros.Nodes.Find(_DuplicateMacroName, False)
                If _node.Length > 0 Then
                    Dim _ActionNode As New TreeNode
                    _ActionNode.Name = _DuplicateActionID
                    ' The source node's text is reused as is rather than rebuilt with
                    ' mfFormatActionNode.
                    _ActionNode.Text = _DuplicateMacro.txtFromAction.Text
                    _ActionNode.ImageKey = "MacroAction.png"
                    _ActionNode.SelectedImageKey = "MacroAction.png"

                    _node(0).Nodes.Add(_ActionNode)
                    ' EnsureVisible expands the target macro and scrolls the new action into view.
                    _ActionNode.EnsureVisible()
                End If
            End If
            'End of Local UDP

            'End of Cfx
        End If
        _DuplicateMacro.Dispose()
    End Sub

    ''' <summary>
    ''' The tree is reordered first, and then UPDATE-SEQ is sent with only network, device and macro
    ''' name. The macro comes from the selected node's parent as read after the move.
    ''' </summary>
    Private Sub mnuMoveUpIRAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoveUpIRAction.Click
        MoveNodeUp(treeIRMacros.SelectedNode, treeIRMacros)

        'Cfx
        msNonQueryIRAction("UPDATE-SEQ", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID,
                           treeIRMacros.SelectedNode.Parent.Text, 0, 0, 0, "")
    End Sub

    ''' <summary>
    ''' Mirror of the move-up handler: it reorders in the tree, then sends UPDATE-SEQ for the parent
    ''' macro.
    ''' </summary>
    Private Sub mnuMoveDownIRAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoveDownIRAction.Click
        MoveNodeDown(treeIRMacros.SelectedNode, treeIRMacros)

        'Cfx
        msNonQueryIRAction("UPDATE-SEQ", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID,
                           treeIRMacros.SelectedNode.Parent.Text, 0, 0, 0, "")
    End Sub

    ''' <summary>
    ''' Sends the selected action's command to the device without saving anything.
    ''' </summary>
    Private Sub mnuTestIRAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTestIRAction.Click
        Dim _Command As String = treeIRMacros.SelectedNode.Text
        Dim _commaIndex As Integer = _Command.IndexOf(",")
        ' Text after the first comma is kept, so "Delay: 2, Command: XYZ" becomes "XYZ". With no
        ' comma, IndexOf gives -1 and Substring(0) keeps the whole text.
        _Command = _Command.Substring(_commaIndex + 1).Replace("Command:", "").Trim
        SendToCFLinkRAW(_Command, False)
    End Sub

    ''' <summary>
    ''' Asks for a name and rejects blanks; InputBox returns an empty string on Cancel. It then
    ''' checks the Macro table for this network and device, and creates both the node and the store
    ''' row.
    ''' </summary>
    Private Sub btnAddIRMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddIRMacro.Click
        Dim _NewMacroName As String

        _NewMacroName = InputBox("Enter Macro Name", "Create New Macro").Trim
        If _NewMacroName.Trim = "" Then Exit Sub

        'Check for duplicate
        Dim _Macros_filterString As String
        _Macros_filterString = SchProps.NETWORK_NAME & " = '" & CurrentNetwork.Name.Replace("'", "''") & "'" &
                               " AND " & SchProps.CFLink_ID & " = '" & m_SelectedNode.Tag.CFLinkID & "'" &
                               " AND MacroName = '" & _NewMacroName.Replace("'", "''") & "'"

        ' The duplicate check uses the SchProps column names, whereas the other filters in this
        ' code use literal column names.
        If m_DSIRRules.Tables("Macro").Select(_Macros_filterString).Length > 0 Then
            MessageBox.Show("Macro '" & _NewMacroName & "' already exist.", "Error", MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        Else
            'Local UDP
            Dim _NewMacroNode As New TreeNode
            _NewMacroNode.Name = _NewMacroName
            _NewMacroNode.Text = _NewMacroName
            _NewMacroNode.Tag = _NewMacroName
            _NewMacroNode.ImageKey = "Macro.png"
            _NewMacroNode.SelectedImageKey = "Macro.png"

            treeIRMacros.Nodes.Add(_NewMacroNode)
            ' Selecting the new node makes the add-action step below target the new macro.
            treeIRMacros.SelectedNode = _NewMacroNode
            'End of Local UDP

            'IR
            msNonQueryIRMacro("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, _NewMacroName)
        End If
        ' Runs in both branches, so after a duplicate-name error the action dialog opens for
        ' whatever node is selected.
        btnAddIRAction.PerformClick()
    End Sub

    ''' <summary>
    ''' Guards against no selection, because the add-action handler reads SelectedNode.Text.
    ''' </summary>
    Private Sub btnAddIRAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddIRAction.Click
        If Not treeIRMacros.SelectedNode Is Nothing Then
            mnuAddIRAction.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Level 0 is a macro and level 1 an action; any other level does nothing.
    ''' </summary>
    Private Sub btnEditIRMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditIRMacro.Click
        If Not treeIRMacros.SelectedNode Is Nothing Then
            Select Case treeIRMacros.SelectedNode.Level
                Case 0
                    mnuEditIRMacro.PerformClick()
                Case 1
                    mnuEditIRAction.PerformClick()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' After removal the button state is reset once the tree is empty, because the other buttons
    ''' need a selected node.
    ''' </summary>
    Private Sub btnRemoveIRMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveIRMacro.Click
        If Not treeIRMacros.SelectedNode Is Nothing Then
            Select Case treeIRMacros.SelectedNode.Level
                Case 0
                    mnuRemoveIRMacro.PerformClick()
                Case 1
                    mnuRemoveIRAction.PerformClick()
            End Select
        End If

        ' Once the tree is empty every macro button is disabled except Add.
        If treeIRMacros.Nodes.Count = 0 Then
            btnAddIRMacro.Enabled = True
            btnEditIRMacro.Enabled = False
            btnRemoveIRMacro.Enabled = False
            btnDuplicateIRMacro.Enabled = False
            btnMoveUpIRMacro.Enabled = False
            btnMoveDownIRMacro.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checks every macro before deleting anything, so one in-use macro stops the whole clear and
    ''' nothing is partly removed.
    ''' </summary>
    Private Sub btnClearIRMacros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearIRMacros.Click
        Dim _Macros_where As String
        For Each _oneNode As TreeNode In treeIRMacros.Nodes
            ' In this check a macro counts as in use when a Rule row's ActionData equals its name,
            ' as in the single-macro removal.
            _Macros_where = "NetworkName = '" & CurrentNetwork.Name.Replace("'", "''") & "'" &
                            " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" &
                            " AND ActionData = '" & _oneNode.Text.Replace("'", "''") & "'"

            If m_DSIRRules.Tables("Rule").Select(_Macros_where).Length > 0 Then
                System.Windows.Forms.MessageBox.Show("Macro '" & _oneNode.Text & "' is being used in IR Rules. ",
                                                     "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next

        ' Actions are cleared before macros for the whole device, then the tree is emptied to
        ' match.
        msNonQueryIRAction("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", 0, 0, 0, "")
        msNonQueryIRMacro("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "")
        treeIRMacros.Nodes.Clear()
    End Sub

    ''' <summary>
    ''' Level 0 duplicates a whole macro, and level 1 duplicates a single action.
    ''' </summary>
    Private Sub btnDuplicateIRMacro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDuplicateIRMacro.Click
        If Not treeIRMacros.SelectedNode Is Nothing Then
            Select Case treeIRMacros.SelectedNode.Level
                Case 0
                    mnuDuplicateIRMacro.PerformClick()
                Case 1
                    mnuDuplicateIRAction.PerformClick()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the action move handler without checking the node level.
    ''' </summary>
    Private Sub btnMoveUpIRMacro_Click(sender As System.Object, e As System.EventArgs) Handles btnMoveUpIRMacro.Click
        mnuMoveUpIRAction.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to the action move-down handler without checking the node level.
    ''' </summary>
    Private Sub btnMoveDownIRMacro_Click(sender As System.Object, e As System.EventArgs) Handles btnMoveDownIRMacro.Click
        mnuMoveDownIRAction.PerformClick()
    End Sub

#End Region

#End Region

#End Region

#Region "Methods"

    ''' <summary>
    ''' Reads the rule set from the device one record at a time. It sends START, then one ACK per
    ''' record while m_Querying stays True. Each step waits up to 5 seconds on AckWait, and a
    ''' timeout or exception ends the loop.
    ''' </summary>
    Public Sub QueryIRRLS(ByVal CFLinkID As Integer)

        Try
            ' Reset comes before the send so an earlier signal cannot pass for this reply.
            AckWait.Reset()
            SendToCFLink(BuildCFLinkCommand(CFLinkID, "QCFXRRR", "START"), False)
            ' WaitOne returns False after 5000 ms without a signal, and Exit Try then jumps to
            ' Finally.
            If Not AckWait.WaitOne(5000) Then
                Exit Try
            End If
            ' m_NoofRecord is read only after the START reply arrives. The range is one larger
            ' than the record count, so 10 records gives a maximum of 11.
            UpdateProgressBarIRRLS(0, m_NoofRecord + 1)

            Dim _nStep As Integer = 0
            ' m_Querying is changed outside this loop, and Finally sets it False on every exit
            ' path.
            While (m_Querying)
                SendToCFLink(BuildCFLinkCommand(CFLinkID, "QCFXRRR", "ACK"), False)
                If Not AckWait.WaitOne(5000) Then
                    Exit Try
                End If
                _nStep += 1

                'Update Progress bar step value
                UpdateProgressBarIRRLS(_nStep, 0)

            End While

        Catch _e As Exception
        Finally
            m_Querying = False
        End Try

        ' Raised after success, timeout or exception alike, so the finish handler always runs.
        RaiseEvent FinishIRRLSQuery()

    End Sub

    ''' <summary>
    ''' Complete querying
    ''' </summary>
    Public Sub FinishIRRLSQueryHandler()
        ' When called off the UI thread, it re-invokes itself through the delegate so the control
        ' updates below run on the UI thread.
        If Me.InvokeRequired Then
            Dim d As New FinishIRRLSQueryDelegate(AddressOf FinishIRRLSQueryHandler)
            Me.Invoke(d)
        Else

            ' Ends the query thread before the controls are re-enabled.
            m_QueryThread.Abort()

            btnIRRRefresh.Enabled = True
            btnIRRSave.Enabled = True
            pgbIRRStatus.Visible = False

            ' Parsing happens only for a completed query with data. Otherwise the display is not
            ' refreshed.
            If m_QueryDone AndAlso m_IRRLSString <> "" Then
                Try

                    ' On a parse failure, the message and log entry appear only while the IR Rules
                    ' tab is showing, and m_IRRules keeps its previous value.
                    m_IRRules = CFIRRLSBuilder.fromBytes(m_IRRLSString)

                Catch _e As Exception
                    If tabMain.SelectedTab Is tabIRRules Then
                        MsgBox(
                            "An error has occurred whilst loading IR Rules from the device. Please try again. If the problem persists, please clear your rule data and try again.")
                        WriteToLog("An error has occurred whilst loading IR Rules from the device." & Environment.NewLine & _e.ToString, True)
                    End If

                End Try
                ' Runs even after a parse failure, showing whatever m_IRRules holds.
                msIRRLSDisplayFromDevice()
            End If


        End If
    End Sub

#End Region

End Class
