' Manages the rules, macros and macro actions of the selected device. They are kept in the form's
' DataSet tables "Macro", "Action" and "Rule", shown in treeMacro and dgvRLS, and copied to and
' from a QuameDex RulesCollection. msNonQueryAction edits Action rows. msRLSDisplay rebuilds both
' views from the tables, and msRLSDisplayFromDevice rebuilds tables and views from m_Rules. Saving
' turns the tables into m_Rules and then strings, which SaveRLS gets on a background thread;
' refreshing starts QueryRLS the same way. Both disable the refresh and save buttons and show
' pgbRLSStatus, and UI work from other threads goes through Invoke.
Imports System.Threading
Imports System.Text.RegularExpressions

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one edit on the Action table, chosen by v_Option; an unknown option does nothing. Find
    ''' calls build a four-part key in the order network, device, macro name, action ID, which must
    ''' match the order of the table's primary key columns. ADD returns the new ID through the ByRef
    ''' v_ActionID.
    ''' </summary>
    Private Sub msNonQueryAction(ByVal v_Option As String, ByVal v_NetworkName As String, ByVal v_CFLinkID As String, Optional ByVal v_MacroName As String = "", Optional ByRef v_ActionID As Integer = 0, Optional ByVal v_ActionSeq As Integer = 0, Optional ByVal v_Delay As Integer = 0, Optional ByVal v_Command As String = "")
        Dim v_Filter As String
        Dim v_DataTempRow As DataRow
        Dim v_DataRows As DataRow()
        Dim v_Key(3) As Object

        Select Case v_Option
            Case "ADD"
                v_Filter = "NetworkName = '" & v_NetworkName & "' AND DeviceID = '" & v_CFLinkID & "' AND MacroName = '" & Replace(v_MacroName, "'", "''") & "'"
                ' IDs are numbered per macro, not per table. Existing IDs 1, 2 and 5 give 6, so
                ' gaps left by deleted actions are not reused. A macro with no actions gives
                ' DBNull, and its first ID is 1.
                Dim v_MaxID As Object = m_DSRules.Tables("Action").Compute("MAX(ActionID)", v_Filter)
                Dim v_NewID As Integer
                If IsDBNull(v_MaxID) Then v_NewID = 1 Else v_NewID = CInt(v_MaxID) + 1

                ' Values are added by position, so the table's columns must be NetworkName,
                ' DeviceID, MacroName, ActionID, ActionSeq, Delay, Command in that order.
                m_DSRules.Tables("Action").Rows.Add(v_NetworkName, v_CFLinkID, v_MacroName, v_NewID, v_ActionSeq, v_Delay, v_Command)
                v_ActionID = v_NewID
            Case "UPDATE"
                v_Key(0) = v_NetworkName
                v_Key(1) = v_CFLinkID
                v_Key(2) = v_MacroName
                v_Key(3) = v_ActionID
                ' UPDATE changes only Delay and Command; the key and ActionSeq stay as they were.
                v_DataTempRow = m_DSRules.Tables("Action").Rows.Find(v_Key)
                v_DataTempRow.Item("Delay") = v_Delay
                v_DataTempRow.Item("Command") = v_Command

            Case "UPDATE-MACRONAME"
                ' Rows are selected by m_OldMacroName, not v_MacroName, so the caller must set
                ' m_OldMacroName to the previous name first. v_MacroName is the new name written
                ' into each matching row.
                v_Filter = "NetworkName = '" & v_NetworkName & "' AND DeviceID = '" & v_CFLinkID & "' AND MacroName = '" & Replace(m_OldMacroName, "'", "''") & "'"
                v_DataRows = m_DSRules.Tables("Action").Select(v_Filter)
                For Each v_TempRow As DataRow In v_DataRows
                    v_TempRow("MACRONAME") = v_MacroName
                Next
            Case "UPDATE-SEQ"
                v_Key(0) = v_NetworkName
                v_Key(1) = v_CFLinkID
                v_Key(2) = v_MacroName
                Dim v_Seq As Integer = 1
                ' ActionSeq is renumbered 1, 2, 3… in the order of the selected node's siblings in
                ' treeMacro. This needs a selected action node under a macro node, and node Names
                ' equal to ActionIDs. For example, sibling IDs ordered 1, 3, 2 give ID 3 sequence
                ' 2 and ID 2 sequence 3.
                For Each v_Node As TreeNode In treeMacro.SelectedNode.Parent.Nodes
                    v_Key(3) = v_Node.Name
                    v_DataTempRow = m_DSRules.Tables("Action").Rows.Find(v_Key)
                    v_DataTempRow.Item("ActionSeq") = v_Seq
                    v_Seq += 1
                Next

            Case "DELETE"
                v_Key(0) = v_NetworkName
                v_Key(1) = v_CFLinkID
                v_Key(2) = v_MacroName
                v_Key(3) = v_ActionID
                v_DataTempRow = m_DSRules.Tables("Action").Rows.Find(v_Key)
                ' A missing row is ignored, so deleting twice does no harm.
                If v_DataTempRow IsNot Nothing Then m_DSRules.Tables("Action").Rows.Remove(v_DataTempRow)

            Case "CLEAR"
                ' CLEAR removes every action of one macro, while CLEAR-DEVICE below removes every
                ' action of the device. Select returns an array, so removing rows inside the loop
                ' does not disturb the iteration.
                v_Filter = "NetworkName = '" & v_NetworkName & "' AND DeviceID = '" & v_CFLinkID & "' AND MacroName = '" & Replace(v_MacroName, "'", "''") & "'"
                v_DataRows = m_DSRules.Tables("Action").Select(v_Filter)
                For Each v_DataQueryRow In v_DataRows
                    m_DSRules.Tables("Action").Rows.Remove(v_DataQueryRow)
                Next

            Case "CLEAR-DEVICE"
                v_Filter = "NetworkName = '" & v_NetworkName & "' AND DeviceID = '" & v_CFLinkID & "'"
                v_DataRows = m_DSRules.Tables("Action").Select(v_Filter)
                For Each v_DataQueryRow In v_DataRows
                    m_DSRules.Tables("Action").Rows.Remove(v_DataQueryRow)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Builds the tree text for one action. The full command is always included, and a Condition
    ''' and Then part are added when the command fits the pattern.
    ''' </summary>
    Private Function mfFormatActionNode(ByVal v_Delay As String, ByVal v_Command As String) As String
        Dim v_Exp As String
        Dim v_Regex As Regex
        Dim v_Match As Match

        ' In a .NET pattern, each doubled backslash matches one literal backslash. The pattern
        ' therefore matches these escape sequences as plain text inside the command string. Groups
        ' 3 and 4 supply the Condition and Then text.
        v_Exp = "\\xF2\\x(.*?)\\xF3(.*?)\\xF4(.*)\\xF6(.*)\\xF5\\xF5"
        v_Regex = New System.Text.RegularExpressions.Regex(v_Exp)
        v_Match = v_Regex.Match(v_Command)

        If v_Match.Success Then
            Return "Delay: " & v_Delay & ", Condition: " & v_Match.Groups(3).Value & ", Then: " & v_Match.Groups(4).Value & ", Command: " & v_Command
        Else
            ' A command that doesn't match is shown with its delay only.
            Return "Delay: " & v_Delay & ", Command: " & v_Command
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the macro tree and the rules grid from the DataSet for one device. The action
    ''' buttons are disabled because clearing the tree removes any selection they act on.
    ''' </summary>
    Private Sub msRLSDisplay(ByVal v_NetworkName As String, ByVal v_CFLinkID As String)
        Dim v_DataFilter As String
        Dim v_DataQueryRows As DataRow()

        btnAddAction.Enabled = False
        btnEditMacroAction.Enabled = False
        btnRemoveMacroAction.Enabled = False
        btnDuplicateMacroAction.Enabled = False
        btnActionMoveUp.Enabled = False
        btnActionMoveDown.Enabled = False

        treeMacro.Nodes.Clear()
        dgvRLS.Rows.Clear()

        v_DataFilter = "NetworkName = '" & v_NetworkName & "' AND DeviceID = '" & v_CFLinkID & "'"
        ' The length check is needed because CopyToDataTable throws on an empty set of rows.
        ' ToTable(True, "MacroName") then yields each macro name once.
        If m_DSRules.Tables("Macro").Select(v_DataFilter).Length > 0 Then
            Dim MacroTemp = m_DSRules.Tables("Macro").Select(v_DataFilter).CopyToDataTable()
            Dim MacroTempView = New DataView(MacroTemp)
            Dim MacroTempDistinctTable = MacroTempView.ToTable(True, "MacroName")
            For Each MacroTempDistinctTableRows In MacroTempDistinctTable.Rows
                Dim MacroNode = New TreeNode()
                MacroNode.Name = MacroTempDistinctTableRows("MacroName")
                MacroNode.Text = MacroTempDistinctTableRows("MacroName")
                MacroNode.ImageKey = "Macro.png"
                MacroNode.SelectedImageKey = "Macro.png"
                treeMacro.Nodes.Add(MacroNode)

                ' Actions are sorted by ActionSeq so the tree shows them in run order. Each node
                ' is named by its ActionID, which UPDATE-SEQ relies on for Find.
                v_DataQueryRows = m_DSRules.Tables("Action").Select(v_DataFilter & "AND MacroName = '" & Replace(MacroTempDistinctTableRows("MacroName"), "'", "''") & "'", "ActionSeq ASC")
                For v_Count As Integer = 0 To v_DataQueryRows.Length - 1
                    Dim v_ActionNode = New TreeNode()
                    v_ActionNode.Name = v_DataQueryRows(v_Count)("ActionID")
                    v_ActionNode.Text = mfFormatActionNode(v_DataQueryRows(v_Count)("Delay"), v_DataQueryRows(v_Count)("Command"))
                    v_ActionNode.ImageKey = "MacroAction.png"
                    v_ActionNode.SelectedImageKey = "MacroAction.png"
                    MacroNode.Nodes.Add(v_ActionNode)
                Next
            Next
        End If

        ' Rules are listed in the table's own order, with no sort.
        v_DataQueryRows = m_DSRules.Tables("Rule").Select(v_DataFilter)
        For v_Count As Integer = 0 To v_DataQueryRows.Length - 1
            dgvRLS.Rows.Add(v_DataQueryRows(v_Count)("RuleName"), v_DataQueryRows(v_Count)("SearchString"), v_DataQueryRows(v_Count)("MacroName"))
        Next
    End Sub

    ''' <summary>
    ''' Replaces everything stored for the selected device with the contents of m_Rules. It
    ''' re-invokes itself on the UI thread when called from another thread. The device's rows in all
    ''' three tables are cleared first. If m_Rules is Nothing, the tables and views stay empty.
    ''' </summary>
    Private Sub msRLSDisplayFromDevice()

        If Me.InvokeRequired Then
            Dim d As New msRLSDisplayFromDeviceDelegate(AddressOf msRLSDisplayFromDevice)
            Me.Invoke(d)
        Else
            btnAddAction.Enabled = False
            btnEditMacroAction.Enabled = False
            btnRemoveMacroAction.Enabled = False
            btnDuplicateMacroAction.Enabled = False
            btnActionMoveUp.Enabled = False
            btnActionMoveDown.Enabled = False

            treeMacro.Nodes.Clear()
            dgvRLS.Rows.Clear()

            msNonQueryAction("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID)
            msNonQueryMacro("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "")
            msNonQueryRule("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", "", "")

            Dim v_ActionID As Integer

            If m_Rules IsNot Nothing Then
                For Each v_macro As QuameDex.Rules.RuleMacro In m_Rules.macros
                    Dim MacroNode = New TreeNode()
                    MacroNode.Text = v_macro.name
                    MacroNode.Name = v_macro.name
                    MacroNode.ImageKey = "Macro.png"
                    MacroNode.SelectedImageKey = "Macro.png"
                    treeMacro.Nodes.Add(MacroNode)
                    msNonQueryMacro("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, v_macro.name)

                    Dim v_Seq As Integer = 1
                    For Each v_action As QuameDex.Rules.RuleMacroAction In v_macro.actions
                        Dim v_ActionNode = New TreeNode()
                        ' Nodes are named by sequence number. Each macro starts empty, so ADD
                        ' assigns IDs 1, 2, 3… in the same order, and the node names match the
                        ' ActionIDs.
                        v_ActionNode.Name = v_Seq.ToString
                        v_ActionNode.Text = mfFormatActionNode(v_action.delay, v_action.command)
                        v_ActionNode.ImageKey = "MacroAction.png"
                        v_ActionNode.SelectedImageKey = "MacroAction.png"
                        MacroNode.Nodes.Add(v_ActionNode)
                        ' v_ActionID receives the new ID by reference, but nothing reads it here.
                        msNonQueryAction("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, v_macro.name, v_ActionID, v_Seq, v_action.delay, v_action.command)
                        v_Seq += 1
                    Next
                Next

                For Each v_rule As QuameDex.Rules.Rule In m_Rules.rules
                    dgvRLS.Rows.Add(v_rule.name, v_rule.searchString, v_rule.macroName)
                    msNonQueryRule("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, v_rule.name, v_rule.searchString, v_rule.macroName)
                Next

            End If

            ' Rows loaded from m_Rules are accepted, so they count as unchanged rather than as
            ' pending additions.
            m_DSRules.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Sets the progress bar on the UI thread; a max of 0 leaves the current Maximum as it is.
    ''' </summary>
    Private Sub UpdateProgressBarRLS(ByVal newVal As Integer, Optional max As Integer = 0)
        If Me.InvokeRequired Then
            Dim d As New UpdateProgressBarRLSDelegate(AddressOf UpdateProgressBarRLS)
            Me.Invoke(d, New Object() {newVal, max})
        Else
            If max <> 0 Then
                pgbRLSStatus.Maximum = max
            End If

            ' A value outside Minimum..Maximum makes the setter throw. The exception is swallowed,
            ' so the bar keeps its previous value.
            Try
                pgbRLSStatus.Value = newVal
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saving requires every macro of the device to have at least one action and the device to have
    ''' at least one rule. Otherwise it shows an error, focuses the offending control and stops
    ''' before touching m_Rules.
    ''' </summary>
    Private Sub btnRLSSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRLSSave.Click
        Dim v_DataFilter As String
        Dim v_DataQueryRows As DataRow()
        Dim v_DataQueryRows1 As DataRow()

        Dim v_DataTempTable As DataTable
        Dim v_DataTempView As DataView
        Dim v_DataTempDistinctTable As DataTable
        Dim v_DataTempMacro As QuameDex.Rules.RuleMacro

        v_DataFilter = "NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'"
        If m_DSRules.Tables("Macro").Select(v_DataFilter).Length > 0 Then
            v_DataTempTable = m_DSRules.Tables("Macro").Select(v_DataFilter).CopyToDataTable()
            For Each v_DataTempTableRows In v_DataTempTable.Rows
                v_DataQueryRows1 = m_DSRules.Tables("Action").Select(v_DataFilter & "AND MacroName = '" & Replace(v_DataTempTableRows("MacroName"), "'", "''") & "'", "ActionSeq ASC")
                If v_DataQueryRows1.Length = 0 Then
                    MessageBox.Show("Macro '" & v_DataTempTableRows("MacroName") & "' must contain Actions !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    treeMacro.Focus()
                    Exit Sub
                End If
            Next
        End If

        v_DataQueryRows = m_DSRules.Tables("Rule").Select(v_DataFilter)
        If v_DataQueryRows.Length = 0 Then
            MessageBox.Show("Rules entry is empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            dgvRLS.Focus()
            Exit Sub
        End If

        ' m_Rules is reused and emptied, so after this it holds only what the tables hold for this
        ' device.
        If m_Rules Is Nothing Then m_Rules = New QuameDex.Rules.RulesCollection
        m_Rules.macros.Clear()
        m_Rules.rules.Clear()

        If m_DSRules.Tables("Macro").Select(v_DataFilter).Length > 0 Then
            v_DataTempTable = m_DSRules.Tables("Macro").Select(v_DataFilter).CopyToDataTable()
            v_DataTempView = New DataView(v_DataTempTable)
            v_DataTempDistinctTable = v_DataTempView.ToTable(True, "MacroName")
            For Each v_DataTempDistinctTableRows In v_DataTempDistinctTable.Rows
                ' One RuleMacro is built per distinct macro name, with its actions added in
                ' ActionSeq order.
                v_DataTempMacro = New QuameDex.Rules.RuleMacro(v_DataTempDistinctTableRows("MacroName"))
                v_DataQueryRows1 = m_DSRules.Tables("Action").Select(v_DataFilter & "AND MacroName = '" & Replace(v_DataTempDistinctTableRows("MacroName"), "'", "''") & "'", "ActionSeq ASC")
                For v_Count As Integer = 0 To v_DataQueryRows1.Length - 1
                    v_DataTempMacro.actions.Add(New QuameDex.Rules.RuleMacroAction(v_DataQueryRows1(v_Count)("Delay"), v_DataQueryRows1(v_Count)("Command")))
                Next
                m_Rules.macros.Add(v_DataTempMacro)
            Next
        End If


        v_DataQueryRows = m_DSRules.Tables("Rule").Select(v_DataFilter)
        For v_Count As Integer = 0 To v_DataQueryRows.Length - 1
            m_Rules.rules.Add(New QuameDex.Rules.Rule(v_DataQueryRows(v_Count)("RuleName"), v_DataQueryRows(v_Count)("SearchString"), v_DataQueryRows(v_Count)("MacroName")))
        Next

        ' The result is iterated as strings; Nothing is treated as a failed conversion and ends
        ' the save.
        m_RLSArray = m_RuleProcessor.getBytes(m_Rules)
        If m_RLSArray Is Nothing Then
            MessageBox.Show("Error during conversion of Rule Collection TO array", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' m_RLSRecord is refilled in order with each string from m_RLSArray, replacing the
        ' contents of any earlier save.
        m_RLSRecord.Clear()
        For Each v_item As String In m_RLSArray
            m_RLSRecord.Add(v_item)
        Next

        ' The saving flags are set before the thread starts, so they are in place when SaveRLS
        ' begins.
        m_Saving = True
        m_SaveDone = False

        btnRLSRefresh.Enabled = False
        btnRLSSave.Enabled = False

        pgbRLSStatus.Value = 0
        pgbRLSStatus.Visible = True

        ' Removing before adding keeps exactly one subscription across repeated saves. Removing a
        ' handler that isn't attached does nothing.
        RemoveHandler FinishRLSSave, AddressOf FinishRLSSaveHandler
        AddHandler FinishRLSSave, AddressOf FinishRLSSaveHandler

        ' The device ID is passed as the thread argument. A background thread does not keep the
        ' process alive when the form's application exits.
        m_SaveThread = New Thread(AddressOf SaveRLS)
        m_SaveThread.IsBackground = True
        m_SaveThread.Start(m_SelectedNode.Tag.CFLinkID)
    End Sub

    ''' <summary>
    ''' Starts a read of the device's rules on a background thread. The flags and m_RLSString are
    ''' reset first so the read starts with no earlier data.
    ''' </summary>
    Private Sub msRLSRefresh()
        dgvRLS.Rows.Clear()
        treeMacro.Nodes.Clear()

        m_FirstRecordRead = False
        m_Querying = True
        m_QueryDone = False
        m_RLSString = ""

        btnRLSRefresh.Enabled = False
        btnRLSSave.Enabled = False

        pgbRLSStatus.Value = 0
        pgbRLSStatus.Visible = True

        RemoveHandler FinishRLSQuery, AddressOf FinishRLSQueryHandler
        AddHandler FinishRLSQuery, AddressOf FinishRLSQueryHandler

        m_QueryThread = New Thread(AddressOf QueryRLS)
        m_QueryThread.IsBackground = True
        m_QueryThread.Start(m_SelectedNode.Tag.CFLinkID)
    End Sub

    Private Sub btnRLSRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRLSRefresh.Click
        msRLSRefresh()
    End Sub

    Private Sub btnRLSClear_Click(sender As Object, e As EventArgs) Handles btnRLSClear.Click
        ' Nothing is cleared unless the user answers Yes, and the default button is No. The local
        ' rows for the device are removed from all three tables and both views before the command
        ' is sent.
        If MessageBox.Show("All Rules and Macros will be cleared from the device memory." & vbNewLine & "Are you sure to Clear ?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            msNonQueryAction("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID)
            msNonQueryMacro("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "")
            msNonQueryRule("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", "", "")
            dgvRLS.Rows.Clear()
            treeMacro.Nodes.Clear()
            SendToCFLink(CommonCode.BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "CCFXRLD", ""), False)
        End If
    End Sub

End Class
