' Event handlers for a form's macro tree, with device-wide rule query and save routines. The menu
' handlers edit the macro tree and mirror each change through msNonQueryMacro and
' msNonQueryAction, keyed by network name, device CFLinkID and macro name; the toolbar buttons
' mostly forward to those menu items through PerformClick. Duplicate and remove handlers check
' m_DSRules (Macro, Action and Rule tables) before writing. QueryRLS and SaveRLS exchange commands
' with a device, pausing on the AckWait signal between steps, and raise a finish event when done.
Imports QuameDex.SchProcessor

Partial Public Class frmConfig
    Inherits Form

    ''' <summary>
    ''' MACRO
    ''' </summary>
    Private Sub mnuDuplicateMacro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDuplicateMacro.Click
        Dim frmDlg As New frmMacroDuplicate()
        frmDlg.Networks = Networks
        frmDlg.CurrentNetwork = CurrentNetwork
        ' The selected device node's Tag supplies CFLinkID and Model, and the dialog uses them as
        ' the default source device.
        frmDlg.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        ' The device label is the bracketed hex ID, then the model, e.g. "[0A] " plus the model
        ' when the hex text is "0A".
        frmDlg.m_CFDevice = "[" & Integer2HexString(m_SelectedNode.Tag.CFLinkID) & "] " & m_SelectedNode.Tag.Model
        frmDlg.m_Option = "RULES"
        frmDlg.m_MacroType = SCHEDULER_TYPE.MACRO
        frmDlg.m_MacroName = treeMacro.SelectedNode.Text
        frmDlg.m_DS = m_DSRules
        If frmDlg.ShowDialog(Me) = DialogResult.OK Then
            Dim nn As New TreeNode
            Dim NetworkName As String
            Dim DeviceID As Integer
            Dim MacroName As String
            NetworkName = frmDlg.cboCFNetwork.Text
            ' Substring(1, 2) reads the two characters after "[" in the chosen label. For "[0A]
            ' ..." it gives "0A", which is 10, so this parse relies on a two-character hex ID.
            DeviceID = HexString2Integer(frmDlg.cboCFDevice.Text.Substring(1, 2))
            MacroName = frmDlg.txtMacroName.Text
            ' A node is added to the tree only when the target is the network and device on
            ' display. Otherwise the copy is only stored.
            If CurrentNetwork.Name = NetworkName And m_SelectedNode.Tag.CFLinkID = DeviceID Then
                nn.Name = MacroName
                nn.Text = MacroName
                nn.Tag = MacroName
                nn.ImageKey = "Macro.png"
                nn.SelectedImageKey = "Macro.png"
                treeMacro.Nodes.Add(nn)
            End If

            msNonQueryMacro("ADD", NetworkName, DeviceID, MacroName)

            'ADD M ACT
            Dim sFilter As String
            Dim DataRows() As DataRow
            Dim row As DataRow
            Dim cNewNode As TreeNode

            ' The filter still names the source macro, since adding nn did not change the selected
            ' node. Quotes in names are doubled for DataTable.Select syntax, e.g. it's becomes
            ' it''s.
            sFilter = "NetworkName = '" & Replace(CurrentNetwork.Name, "'", "''") & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroName = '" & Replace(treeMacro.SelectedNode.Text, "'", "''") & "'"
            DataRows = m_DSRules.Tables("Action").Select(sFilter)
            ' If the source has no stored actions, only the empty macro is copied.
            If DataRows.Length > 0 Then
                For Each row In DataRows
                    ' Each action row is written under the new network, device and macro, keeping
                    ' its ActionID, ActionSeq, Delay and Command.
                    msNonQueryAction("ADD", NetworkName, DeviceID, MacroName, row("ActionID"), row("ActionSeq"), row("Delay"), row("Command"))
                    If CurrentNetwork.Name = NetworkName And m_SelectedNode.Tag.CFLinkID = DeviceID Then
                        cNewNode = New TreeNode
                        cNewNode.Name = row("ActionID")
                        cNewNode.Text = mfFormatActionNode(row("Delay"), row("Command"))
                        cNewNode.ImageKey = "MacroAction.png"
                        cNewNode.SelectedImageKey = "MacroAction.png"
                        nn.Nodes.Add(cNewNode)
                        nn.ExpandAll()
                    End If
                Next
            End If

        End If
        frmDlg.Dispose()
    End Sub

    Private Sub mnuRemoveMacro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRemoveMacro.Click
        Dim sFilter As String
        sFilter = "NetworkName = '" & Replace(CurrentNetwork.Name, "'", "''") & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroName = '" & Replace(treeMacro.SelectedNode.Text, "'", "''") & "'"
        ' If any Rule row references this macro on this network and device, deletion is refused.
        Dim RuleDR() As DataRow = m_DSRules.Tables("Rule").Select(sFilter)
        If RuleDR.Length > 0 Then
            MessageBox.Show("Macro '" & treeMacro.SelectedNode.Text & "' is being used in Rules. Deletion is not allowed.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Confirmation is asked only when the macro has action child nodes. The default button
            ' is No.
            If treeMacro.SelectedNode.Nodes.Count > 0 Then
                If MessageBox.Show("Macro contains some Actions. Are you sure you want to remove it?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    ' The stored delete reads SelectedNode.Text before Remove(), because removing
                    ' the node changes the selection.
                    msNonQueryMacro("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, treeMacro.SelectedNode.Text)
                    treeMacro.SelectedNode.Remove()
                End If
            Else
                msNonQueryMacro("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, treeMacro.SelectedNode.Text)
                treeMacro.SelectedNode.Remove()
            End If
        End If

    End Sub

    Private Sub mnuClearAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClearAction.Click
        ' CLEAR passes zeros and an empty command as unused action fields. The child nodes are
        ' then cleared to match.
        msNonQueryAction("CLEAR", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, treeMacro.SelectedNode.Text, 0, 0, 0, "")
        treeMacro.SelectedNode.Nodes.Clear()
    End Sub

    Private Sub mnuAddAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddAction.Click
        Dim frmDlg As New frmMacroAction()
        Dim iActionID As Integer
        Dim iActionSeq As Integer
        AddHandler frmDlg.SendToCFLinkRAW, AddressOf SendToCFLinkRAW
        frmDlg.m_MacroType = ACTION_TYPE.MACRO
        frmDlg.m_Option = "ADD"
        frmDlg.m_MacroName = treeMacro.SelectedNode.Text
        frmDlg.CurrentNetwork = CurrentNetwork
        If frmDlg.ShowDialog(Me) = DialogResult.OK Then
            ' The new sequence is one past the current child count, e.g. 3 actions give 4.
            iActionSeq = treeMacro.SelectedNode.Nodes.Count + 1
            msNonQueryAction("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, frmDlg.m_MacroName, iActionID, iActionSeq, frmDlg.txtDelayRepeat.Value, frmDlg.txtCommand.Text)
            'ADDNODE
            Dim nn As New TreeNode
            ' iActionID is passed into the store call and then used as the node's Name.
            nn.Name = iActionID
            nn.Text = mfFormatActionNode(frmDlg.txtDelayRepeat.Value, frmDlg.txtCommand.Text)
            nn.ImageKey = "MacroAction.png"
            nn.SelectedImageKey = "MacroAction.png"
            treeMacro.SelectedNode.Nodes.Add(nn)
            treeMacro.ExpandAll()
        End If
        frmDlg.Dispose()
    End Sub

    Private Sub mnuTestMacro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTestMacro.Click
        msNonQueryMacro("TEST", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, treeMacro.SelectedNode.Text)
    End Sub

    ''' <summary>
    ''' ACTION
    ''' </summary>
    Private Sub mnuEditAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditAction.Click
        Dim frmDlg As New frmMacroAction()
        AddHandler frmDlg.SendToCFLinkRAW, AddressOf SendToCFLinkRAW
        frmDlg.m_MacroType = ACTION_TYPE.MACRO
        frmDlg.m_Option = "UPDATE"
        ' An action node's parent is its macro, so the parent's text is the macro name.
        frmDlg.m_MacroName = treeMacro.SelectedNode.Parent.Text
        frmDlg.CurrentNetwork = CurrentNetwork
        ' The node Name holds the action ID, and UPDATE below identifies the row by it.
        frmDlg.m_ActionID = treeMacro.SelectedNode.Name
        frmDlg.m_ActionInfo = treeMacro.SelectedNode.Text
        If frmDlg.ShowDialog(Me) = DialogResult.OK Then
            treeMacro.SelectedNode.Text = mfFormatActionNode(frmDlg.txtDelayRepeat.Value, frmDlg.txtCommand.Text)
            msNonQueryAction("UPDATE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, frmDlg.m_MacroName, treeMacro.SelectedNode.Name, 0, frmDlg.txtDelayRepeat.Value, frmDlg.txtCommand.Text)
        End If
        frmDlg.Dispose()
    End Sub

    Private Sub mnuRemoveAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRemoveAction.Click
        ' The parent's text is read before Remove(), because a removed node has no parent.
        msNonQueryAction("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, treeMacro.SelectedNode.Parent.Text, treeMacro.SelectedNode.Name, 0, 0, "")
        treeMacro.SelectedNode.Remove()
    End Sub

    Private Sub mnuDuplicateAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDuplicateAction.Click
        Dim frmDlg As New frmMacroActionDuplicate()
        frmDlg.Networks = Networks
        frmDlg.CurrentNetwork = CurrentNetwork
        frmDlg.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        frmDlg.m_CFDevice = "[" & Integer2HexString(m_SelectedNode.Tag.CFLinkID) & "] " & m_SelectedNode.Tag.Model
        frmDlg.m_Option = "RULES"
        frmDlg.m_MacroType = SCHEDULER_TYPE.MACRO
        frmDlg.m_MacroName = treeMacro.SelectedNode.Parent.Text
        frmDlg.m_Action = treeMacro.SelectedNode.Text
        frmDlg.m_DS = m_DSRules
        If frmDlg.ShowDialog(Me) = DialogResult.OK Then
            Dim NetworkName As String
            Dim DeviceID As Integer
            Dim MacroName As String
            Dim iActionSeq As Integer
            Dim iActionID As Integer
            'ADD -> NETWORK -> DEVICE -> MACRO
            NetworkName = frmDlg.cboCFNetwork.Text
            DeviceID = HexString2Integer(frmDlg.cboCFDevice.Text.Substring(1, 2))
            MacroName = frmDlg.cboMacro.Text

            ' The sequence counts the stored actions of the macro the action is copied into.
            Dim sSeqFilter As String = "NetworkName = '" & Replace(NetworkName, "'", "''") & "'" & " AND DeviceID = '" & DeviceID & "'" & " AND MacroName = '" & Replace(MacroName, "'", "''") & "'"
            ' For example, 2 stored actions in the target macro give a sequence of 3.
            iActionSeq = m_DSRules.Tables("Action").Select(sSeqFilter).Length + 1
            Dim sAction As String = frmDlg.txtFromAction.Text
            ' The split is limited to 2 parts so commas inside the command stay in it. "Delay: 5,
            ' Command: A,B" becomes delay 5 and command "A,B".
            Dim sActionArray() As String = sAction.Split(New Char() {","c}, 2)
            ' The trimmed text is converted implicitly to Integer, and non-numeric text throws an
            ' InvalidCastException.
            Dim iDelayRepeat As Integer = sActionArray(0).Replace("Delay:", "").Trim()
            Dim sCommand As String = sActionArray(1).Replace("Command:", "").Trim()
            msNonQueryAction("ADD", NetworkName, DeviceID, MacroName, iActionID, iActionSeq, iDelayRepeat, sCommand)
            If CurrentNetwork.Name = NetworkName And m_SelectedNode.Tag.CFLinkID = DeviceID Then
                'ADD NODE
                Dim MacroNN As TreeNode() = treeMacro.Nodes.Find(MacroName, False)
                If MacroNN.Length > 0 Then
                    Dim nn As New TreeNode
                    nn.Name = iActionID
                    ' The node shows the copied text unchanged rather than reformatting it with
                    ' mfFormatActionNode.
                    nn.Text = frmDlg.txtFromAction.Text
                    nn.ImageKey = "MacroAction.png"
                    nn.SelectedImageKey = "MacroAction.png"
                    MacroNN(0).Nodes.Add(nn)
                End If
            End If

        End If
        frmDlg.Dispose()
    End Sub

    Private Sub mnuMoveUpAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMoveUpAction.Click
        MoveNodeUp(treeMacro.SelectedNode, treeMacro)
        ' The tree is reordered first. UPDATE-SEQ then passes only the macro's identity, with
        ' zeros and an empty command.
        msNonQueryAction("UPDATE-SEQ", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, treeMacro.SelectedNode.Parent.Text, 0, 0, 0, "")
    End Sub

    Private Sub mnuMoveDownAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMoveDownAction.Click
        MoveNodeDown(treeMacro.SelectedNode, treeMacro)
        msNonQueryAction("UPDATE-SEQ", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, treeMacro.SelectedNode.Parent.Text, 0, 0, 0, "")
    End Sub

    Private Sub mnuTestAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTestAction.Click
        Dim sStr As String
        Dim iCharPos As Integer
        sStr = treeMacro.SelectedNode.Text
        ' The command is whatever follows the first comma, minus "Command:". "Delay: 2, Command:
        ' X" sends "X", and with no comma, IndexOf gives -1 so the whole text is used.
        iCharPos = sStr.IndexOf(",")
        sStr = sStr.Substring(iCharPos + 1).Replace("Command:", "").Trim()
        SendToCFLinkRAW(sStr, False)
    End Sub

    ''' <summary>
    ''' Tool
    ''' </summary>
    Private Sub btnAddMacro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddMacro.Click
        Dim sMacroName As String = InputBox("Enter Macro Name", "Create New Macro", "").Trim()
        ' Blank or whitespace-only input creates nothing.
        If sMacroName.Trim <> "" Then
            Dim sFilter As String
            sFilter = "NetworkName = '" & Replace(CurrentNetwork.Name, "'", "''") & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroName = '" & Replace(sMacroName, "'", "''") & "'"
            ' Names are unique per network and device, checked against the stored Macro table.
            Dim macroDR() As DataRow = m_DSRules.Tables("Macro").Select(sFilter)
            If macroDR.Length > 0 Then
                MessageBox.Show("Macro '" & sMacroName & "' already exist.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                'ADD NODE
                Dim nn As New TreeNode
                nn.Name = sMacroName
                nn.Text = sMacroName

                nn.Tag = sMacroName

                nn.ImageKey = "Macro.png"
                nn.SelectedImageKey = "Macro.png"

                treeMacro.Nodes.Add(nn)
                ' Selecting the new node makes later action commands target it.
                treeMacro.SelectedNode = nn
                msNonQueryMacro("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, sMacroName)
            End If
        End If
    End Sub

    Private Sub btnAddAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddAction.Click
        If treeMacro.SelectedNode IsNot Nothing Then
            ' The toolbar forwards to the menu item so both share one handler.
            mnuAddAction.PerformClick()
        End If
    End Sub

    Private Sub btnEditMacroAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditMacroAction.Click
        If treeMacro.SelectedNode IsNot Nothing Then
            ' Level 0 is a macro node and level 1 is an action node. Other levels are ignored.
            Select Case treeMacro.SelectedNode.Level
                Case 0
                    'Macro
                    mnuEditMacro.PerformClick()
                Case 1
                    mnuEditAction.PerformClick()
            End Select
        End If
    End Sub

    Private Sub btnRemoveMacroAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveMacroAction.Click
        If treeMacro.SelectedNode IsNot Nothing Then
            Select Case treeMacro.SelectedNode.Level
                Case 0
                    'Macro
                    mnuRemoveMacro.PerformClick()
                Case 1
                    mnuRemoveAction.PerformClick()
            End Select
        End If
        ' With no macros left, the buttons that need a selection are disabled.
        If treeMacro.Nodes.Count = 0 Then
            btnAddAction.Enabled = False
            btnEditMacroAction.Enabled = False
            btnRemoveMacroAction.Enabled = False
            btnDuplicateMacroAction.Enabled = False
            btnActionMoveUp.Enabled = False
            btnActionMoveDown.Enabled = False
        End If
    End Sub

    Private Sub btnClearMacroAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearMacroAction.Click
        Dim sFilter As String
        ' Every macro is checked first. If any is used by a rule, the whole clear stops before
        ' anything is deleted.
        For Each TN As TreeNode In treeMacro.Nodes
            sFilter = "NetworkName = '" & Replace(CurrentNetwork.Name, "'", "''") & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroName = '" & Replace(TN.Text, "'", "''") & "'"
            Dim RuleDR() As DataRow = m_DSRules.Tables("Rule").Select(sFilter)
            If RuleDR.Length > 0 Then
                MessageBox.Show("Macro '" & TN.Text & "' is being used in Rules. ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next

        ' Actions are cleared before macros for the device, then the tree is emptied to match.
        msNonQueryAction("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", 0, 0, 0, "")
        msNonQueryMacro("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "")
        treeMacro.Nodes.Clear()

    End Sub

    Private Sub btnDuplicateMacroAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDuplicateMacroAction.Click
        If treeMacro.SelectedNode IsNot Nothing Then
            Select Case treeMacro.SelectedNode.Level
                Case 0
                    'Macro
                    mnuDuplicateMacro.PerformClick()
                Case 1
                    mnuDuplicateAction.PerformClick()
            End Select
        End If
    End Sub

    Private Sub btnActionMoveUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnActionMoveUp.Click
        mnuMoveUpAction.PerformClick()
    End Sub

    Private Sub btnActionMoveDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnActionMoveDown.Click
        mnuMoveDownAction.PerformClick()
    End Sub

#Region " RULE "
    Public Sub QueryRLS(ByVal CFLinkID As Integer)
        Try
            ' Reset clears any earlier signal so the first WaitOne waits for the reply to this
            ' START command.
            AckWait.Reset()
            SendToCFLink(BuildCFLinkCommand(CFLinkID, "QCFXRLR", "START"), False)
            ' If no signal arrives within 5 seconds, the read loop is skipped and only the finish
            ' event follows.
            If AckWait.WaitOne(5000) Then
                ' The bar's maximum is m_NoofRecord + 1, as read at this point.
                UpdateProgressBarRLS(0, m_NoofRecord + 1)
                Dim iCount As Integer = 0
                ' One ACK is sent per signal received. The loop ends when m_Querying is False or a
                ' 5-second wait times out.
                While m_Querying
                    SendToCFLink(BuildCFLinkCommand(CFLinkID, "QCFXRLR", "ACK"), False)
                    If AckWait.WaitOne(5000) Then
                        iCount = iCount + 1
                        UpdateProgressBarRLS(iCount, 0)
                    Else
                        Exit While
                    End If
                End While
            End If
        Catch ex As Exception
            ' A ThreadAbortException is not reported to the user, while other errors are shown in
            ' a message box.
            If Not TypeOf ex Is Threading.ThreadAbortException Then MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
        ' FinishRLSQuery is raised on every path, including timeouts and errors.
        RaiseEvent FinishRLSQuery()
    End Sub

    Public Sub FinishRLSQueryHandler()

        ' When called off the UI thread, the handler re-invokes itself on the UI thread and
        ' returns. All control updates happen in the Else branch.
        If Me.InvokeRequired Then
            Dim d As New FinishRLSQueryDelegate(AddressOf FinishRLSQueryHandler)
            Me.Invoke(d)
        Else
            m_QueryThread.Abort()
            btnRLSRefresh.Enabled = True
            btnRLSSave.Enabled = True
            pgbRLSStatus.Visible = False

            ' Rules are parsed and displayed only when m_QueryDone is True and m_RLSString holds
            ' text. Otherwise only the controls are reset.
            If m_QueryDone = True AndAlso m_RLSString <> "" Then
                m_Rules = m_RuleProcessor.fromBytes(m_RLSString)
                msRLSDisplayFromDevice()
            End If

        End If
    End Sub


    Public Sub SaveRLS(ByVal CFLinkID As Integer)
        Try
            AckWait.Reset()
            ' CCFXRLD is sent first and must be acknowledged within 5 seconds before any record is
            ' written.
            SendToCFLink(BuildCFLinkCommand(CFLinkID, "CCFXRLD", ""), False)
            If AckWait.WaitOne(5000) Then
                Dim iCount As Integer = 0
                UpdateProgressBarRLS(0, m_RLSRecord.Count)
                ' Each record in m_RLSRecord goes out as its own CCFXRLW command, and each waits
                ' for a signal before the next is sent.
                For Each sData As String In m_RLSRecord
                    SendToCFLink(BuildCFLinkCommand(CFLinkID, "CCFXRLW", sData), False)
                    If AckWait.WaitOne(5000) Then
                        iCount = iCount + 1
                        UpdateProgressBarRLS(iCount, 0)
                    Else
                        ' On a timeout, Exit Try skips the remaining records and the final wait,
                        ' but FinishRLSSave is still raised.
                        Exit Try
                    End If
                Next
                ' This waits up to one more second after the last record. The result is not
                ' checked.
                AckWait.WaitOne(1000)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
        RaiseEvent FinishRLSSave()
    End Sub

#End Region

End Class
