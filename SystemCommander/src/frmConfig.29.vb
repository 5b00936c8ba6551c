' Event handlers that let the user edit scheduler macros and holiday macros, and their actions, in
' two tree views, plus a routine that pulls a device's schedule records. Most handlers choose the
' tree and SCHEDULER_TYPE from the sender's name. They then open a dialog or forward to a menu
' item, store the change through msNonQueryScheduleAction or msNonQueryScheduleMacro, and apply
' the same change to the tree. Level 0 nodes are macros and level 1 nodes are their actions. All
' handlers read the shared m_SelectedNode (its Tag supplies CFLinkID and Model), CurrentNetwork
' and the m_DSSchedules dataset. QuerySCH pairs each command it sends with a wait on AckWait.
Imports SystemCommander.FileIO
Imports System.IO.File
Imports System.Xml.XPath
Imports System.Linq
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports QuameDex
Imports QuameDex.SchProcessor
Imports QuameDex.RulesProcessor

Partial Public Class frmConfig
    Inherits Form

    ''' <summary>
    ''' Adds an action under the selected macro node, once the action dialog returns OK.
    ''' </summary>
    Private Sub mnuAddScheduleAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddHolAction.Click, mnuAddSchAction.Click
        Dim ID As Integer
        Dim MacroType As SCHEDULER_TYPE
        Dim nodeCount As Integer
        Dim mTree As TreeView = Nothing
        Dim frm As frmMacroAction
        Dim newNode As TreeNode

        ' sender.name is late-bound: the menu item's name decides which tree and macro type this
        ' shared handler works on.
        Select Case sender.name
            Case "mnuAddSchAction"
                mTree = treeSchMacro
                MacroType = SCHEDULER_TYPE.MACRO
            Case "mnuAddHolAction"
                mTree = treeHolMacro
                MacroType = SCHEDULER_TYPE.HOLIDAY
        End Select

        frm = New frmMacroAction
        AddHandler frm.SendToCFLinkRAW, AddressOf SendToCFLinkRAW
        frm.m_MacroType = MacroType
        frm.m_Option = "ADD"
        ' The selected node's own text is used as the macro name, so a macro (level 0) node must
        ' be selected; the new action node is added beneath it.
        frm.m_MacroName = mTree.SelectedNode.Text
        frm.CurrentNetwork = CurrentNetwork
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The new action's 1-based sequence comes after the macro's existing children: a macro
            ' with 3 actions gives 4.
            nodeCount = mTree.SelectedNode.Nodes.Count + 1
            ' ID has not been assigned before this call, and it becomes the new node's Name below,
            ' so the node name reflects whatever ID holds once this call returns.
            msNonQueryScheduleAction("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, MacroType, frm.m_MacroName, ID, nodeCount, frm.txtDelayRepeat.Value, frm.txtCommand.Text)
            newNode = New TreeNode
            newNode.Name = ID
            ' The duplicate handler later parses this text, expecting a "Repeats:" part for
            ' holidays or a "Delay:" part otherwise, then a comma and a "Command:" part.
            Select Case MacroType
                Case SCHEDULER_TYPE.HOLIDAY
                    newNode.Text = mfFormatHolActionNode(frm.txtDelayRepeat.Value, frm.txtCommand.Text)
                Case Else
                    newNode.Text = mfFormatActionNode(frm.txtDelayRepeat.Value, frm.txtCommand.Text)
            End Select
            newNode.ImageKey = "MacroAction.png"
            newNode.SelectedImageKey = "MacroAction.png"
            mTree.SelectedNode.Nodes.Add(newNode)
            mTree.ExpandAll()
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Edits the selected action node. The tree text is refreshed first, then the stored record is
    ''' updated.
    ''' </summary>
    Private Sub mnuEditScheduleAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditHolAction.Click, mnuEditSchAction.Click
        Dim MacroType As SCHEDULER_TYPE
        Dim mTree As TreeView = Nothing
        Dim frm As frmMacroAction

        Select Case sender.name
            Case "mnuEditSchAction"
                mTree = treeSchMacro
                MacroType = SCHEDULER_TYPE.MACRO
            Case "mnuEditHolAction"
                mTree = treeHolMacro
                MacroType = SCHEDULER_TYPE.HOLIDAY
        End Select

        frm = New frmMacroAction
        AddHandler frm.SendToCFLinkRAW, AddressOf SendToCFLinkRAW
        frm.m_MacroType = MacroType
        frm.m_Option = "UPDATE"
        ' The selected node must be an action (level 1): its parent's text gives the macro name,
        ' and its Name holds the action ID that CInt converts.
        frm.m_MacroName = mTree.SelectedNode.Parent.Text
        frm.CurrentNetwork = CurrentNetwork
        frm.m_ActionID = CInt(mTree.SelectedNode.Name)
        frm.m_ActionInfo = mTree.SelectedNode.Text
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Select Case MacroType
                Case SCHEDULER_TYPE.HOLIDAY
                    mTree.SelectedNode.Text = mfFormatHolActionNode(frm.txtDelayRepeat.Value, frm.txtCommand.Text)
                Case Else
                    mTree.SelectedNode.Text = mfFormatActionNode(frm.txtDelayRepeat.Value, frm.txtCommand.Text)
            End Select
            With mTree.SelectedNode
                ' The sequence argument is 0 here; action order changes only through the move
                ' handlers' UPDATE-SEQ calls.
                msNonQueryScheduleAction("UPDATE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, MacroType, frm.m_MacroName, .Name, 0, CInt(frm.txtDelayRepeat.Value), frm.txtCommand.Text)
            End With

        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the selected action's record, then removes its node. The action is identified by its
    ''' parent macro's text and its own Name.
    ''' </summary>
    Private Sub mnuRemoveScheduleAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRemoveHolAction.Click, mnuRemoveSchAction.Click
        Dim MacroType As SCHEDULER_TYPE
        Dim mTree As TreeView = Nothing

        Select Case sender.name
            Case "mnuRemoveSchAction"
                mTree = treeSchMacro
                MacroType = SCHEDULER_TYPE.MACRO
            Case "mnuRemoveHolAction"
                mTree = treeHolMacro
                MacroType = SCHEDULER_TYPE.HOLIDAY
        End Select
        Call msNonQueryScheduleAction("DELETE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, MacroType, mTree.SelectedNode.Parent.Text,
                                                    mTree.SelectedNode.Name, 0, 0, "")
        mTree.SelectedNode.Remove()
    End Sub

    ''' <summary>
    ''' Copies the selected action into a macro that the user picks. The target can be on any
    ''' network and device, so the dialog receives all networks and the whole schedules dataset.
    ''' </summary>
    Private Sub mnuDuplicationScheduleAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDuplicateHolAction.Click, mnuDuplicateSchAction.Click
        Dim MacroType As SCHEDULER_TYPE
        Dim mTree As TreeView = Nothing
        Dim frm As frmMacroActionDuplicate
        Dim My_Array() As String
        Dim ID As Integer
        Dim actionData As String
        Dim nodeCount As Integer
        Dim delay As Integer
        Dim CFDeviceIDDup As Integer
        Dim CFNetworkDup As String
        Dim MacroNameDup As String
        Dim ListOfNodes() As TreeNode
        Dim newNode As TreeNode

        Select Case sender.name
            Case "mnuDuplicateSchAction"
                mTree = treeSchMacro
                MacroType = SCHEDULER_TYPE.MACRO
            Case "mnuDuplicateHolAction"
                mTree = treeHolMacro
                MacroType = SCHEDULER_TYPE.HOLIDAY
        End Select


        frm = New frmMacroActionDuplicate
        frm.Networks = Networks
        frm.CurrentNetwork = CurrentNetwork
        frm.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
        frm.m_CFDevice = "[" & CommonCode.Integer2HexString(m_SelectedNode.Tag.CFLinkID) & "] " & m_SelectedNode.Tag.Model
        frm.m_Option = "SCHEDULE"
        frm.m_MacroType = MacroType
        frm.m_MacroName = mTree.SelectedNode.Parent.Text
        frm.m_Action = mTree.SelectedNode.Text
        frm.m_DS = m_DSSchedules
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            CFNetworkDup = frm.cboCFNetwork.Text
            CFDeviceIDDup = CommonCode.HexString2Integer(frm.cboCFDevice.Text.Substring(1, 2))
            MacroNameDup = frm.cboMacro.Text
            ' The copy goes after the target macro's own actions.
            nodeCount = m_DSSchedules.Tables("Action").Select(SchProps.SchProps.NETWORK_NAME & " = '" & CFNetworkDup & "' AND " &
                          SchProps.SchProps.CFLink_ID & " = '" & CFDeviceIDDup & "' AND MacroType = '" & MacroType & "'" &
                          " AND MacroName = '" & MacroNameDup.Replace("'", "''") & "'").Length + 1

            ' The source text is split on commas: element 0 holds the delay or repeat count after
            ' its label, and element 1 holds the command after "Command:". For example, "Delay: 5,
            ' Command: X" gives delay 5 and actionData "X".
            My_Array = frm.txtFromAction.Text.Split(",")
            If MacroType = SCHEDULER_TYPE.HOLIDAY Then
                ' delay is an Integer, so the trimmed text is converted implicitly; text that is
                ' not numeric raises a conversion error here.
                delay = My_Array(0).Replace("Repeats:", "").Trim
            Else
                delay = My_Array(0).Replace("Delay:", "").Trim
            End If
            actionData = My_Array(1).Replace("Command:", "").Trim

            ' As in the add handler, ID is not assigned beforehand and becomes the copied node's
            ' Name.
            msNonQueryScheduleAction("ADD", CFNetworkDup, CFDeviceIDDup, MacroType, MacroNameDup,
                                    ID, nodeCount, delay, actionData)

            ' The trees show only the current network and device, so a node is added only when the
            ' copy lands there; any other target changes only the stored data.
            If CurrentNetwork.Name = CFNetworkDup And m_SelectedNode.Tag.CFLinkID = CFDeviceIDDup Then 'UPDATE TREEVIEW
                ' Find matches on node Name without searching children; macro nodes created by
                ' btnAddScheduleMacro_Click have their Name set to the macro name.
                ListOfNodes = mTree.Nodes.Find(MacroNameDup, False)
                If ListOfNodes.Length > 0 Then
                    newNode = New TreeNode
                    newNode.Name = ID
                    ' The copied node keeps the source action's display text unchanged, rather
                    ' than being rebuilt by the formatters.
                    newNode.Text = frm.txtFromAction.Text
                    newNode.ImageKey = "MacroAction.png"
                    newNode.SelectedImageKey = "MacroAction.png"
                    ListOfNodes(0).Nodes.Add(newNode)

                End If

            End If
        End If
        frm.Dispose()
    End Sub


    ''' <summary>
    ''' Sends the selected holiday action's command to the device. It takes everything after the
    ''' first comma and removes the "Command:" label, so "Repeats: 2, Command: ABC" sends "ABC".
    ''' With no comma, IndexOf returns -1 and the whole text is used.
    ''' </summary>
    Private Sub mnuTestHolAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTestHolAction.Click
        Dim mIndex As Integer
        Dim s As String
        s = treeHolMacro.SelectedNode.Text
        mIndex = s.IndexOf(",")
        s = s.Substring(mIndex + 1).Replace("Command:", "").Trim
        SendToCFLinkRAW(s, False)

    End Sub

    ''' <summary>
    ''' Creates an empty macro node in the chosen tree and stores it, unless that device already has
    ''' a macro of this type with the same name.
    ''' </summary>
    Private Sub btnAddScheduleMacro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddHolMacro.Click, btnAddSchMacro.Click
        Dim strMacroName As String
        Dim MacroType As SCHEDULER_TYPE
        Dim strFind As String
        Dim mTree As TreeView = Nothing
        Dim newNode As TreeNode

        Select Case sender.name
            Case "btnAddSchMacro"
                MacroType = SCHEDULER_TYPE.MACRO
                mTree = treeSchMacro
            Case "btnAddHolMacro"
                MacroType = SCHEDULER_TYPE.HOLIDAY
                mTree = treeHolMacro
        End Select
        ' InputBox returns an empty string on Cancel, so a cancelled or blank entry does nothing.
        strMacroName = InputBox("Enter Macro Name", "Create New Macro").Trim
        If strMacroName.Trim <> "" Then
            ' Single quotes in the name are doubled so that the DataTable.Select filter stays
            ' valid; the match is limited to this network, device and macro type.
            strFind = SchProps.SchProps.NETWORK_NAME & " = '" & CurrentNetwork.Name & "'" & " AND " &
                          SchProps.SchProps.CFLink_ID & " = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND MacroType = '" & MacroType & "'" &
                          " AND MacroName = '" & strMacroName.Replace("'", "''") & "'"

            If m_DSSchedules.Tables("Macro").Select(strFind).Length > 0 Then
                MessageBox.Show("Macro '" & strMacroName & "' already exist.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Name, Text and Tag all hold the macro name; Name is the key that the duplicate
            ' handler's Nodes.Find relies on.
            newNode = New TreeNode
            newNode.Name = strMacroName
            newNode.Text = strMacroName
            newNode.Tag = strMacroName
            newNode.ImageKey = "Macro.png"
            newNode.SelectedImageKey = "Macro.png"
            mTree.Nodes.Add(newNode)
            mTree.SelectedNode = newNode
            msNonQueryScheduleMacro("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, MacroType, strMacroName)
        End If


    End Sub

    ''' <summary>
    ''' Forwards to the add-action menu item only when a node is selected, because that handler
    ''' reads the selected node.
    ''' </summary>
    Private Sub btnAddScheduleAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddHolAction.Click, btnAddSchAction.Click

        Select Case sender.name
            Case "btnAddSchAction"
                If treeSchMacro.SelectedNode IsNot Nothing Then
                    mnuAddSchAction.PerformClick()
                End If
            Case "btnAddHolAction"
                If treeHolMacro.SelectedNode IsNot Nothing Then
                    mnuAddHolAction.PerformClick()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Level 0 sends the click to the macro edit item and level 1 to the action edit item; any
    ''' deeper level is ignored.
    ''' </summary>
    Private Sub btnEditScheduleMacroAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditHolMacroAction.Click, btnEditSchMacroAction.Click

        Select Case sender.name
            Case "btnEditSchMacroAction"
                If treeSchMacro.SelectedNode IsNot Nothing Then
                    Select Case treeSchMacro.SelectedNode.Level
                        Case 0
                            mnuEditSchMacro.PerformClick()
                        Case 1
                            mnuEditSchAction.PerformClick()
                    End Select
                End If

            Case "btnEditHolMacroAction"
                If treeHolMacro.SelectedNode IsNot Nothing Then
                    Select Case treeHolMacro.SelectedNode.Level
                        Case 0
                            mnuEditHolMacro.PerformClick()
                        Case 1
                            mnuEditHolAction.PerformClick()
                    End Select
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Forwards the removal according to the level of the selected node, then disables the tree's
    ''' buttons once it holds no nodes.
    ''' </summary>
    Private Sub btnRemoveScheduleMacroAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveHolMacroAction.Click, btnRemoveSchMacroAction.Click
        Dim MacroType As SCHEDULER_TYPE
        Dim mTree As TreeView = Nothing


        Select Case sender.name
            Case "btnRemoveSchMacroAction"
                mTree = treeSchMacro
                MacroType = SCHEDULER_TYPE.MACRO

                If mTree.SelectedNode IsNot Nothing Then
                    Select Case mTree.SelectedNode.Level
                        Case 0
                            mnuRemoveSchMacro.PerformClick()
                        Case 1
                            mnuRemoveSchAction.PerformClick()
                    End Select
                End If

            Case "btnRemoveHolMacroAction"
                mTree = treeHolMacro
                MacroType = SCHEDULER_TYPE.HOLIDAY

                If mTree.SelectedNode IsNot Nothing Then
                    Select Case mTree.SelectedNode.Level
                        Case 0
                            mnuRemoveHolMacro.PerformClick()
                        Case 1
                            mnuRemoveHolAction.PerformClick()
                    End Select
                End If
        End Select

        ' After the last macro is removed, the add, edit, remove and duplicate buttons stay
        ' disabled until something else enables them again.
        If mTree.Nodes.Count = 0 Then
            Select Case MacroType
                Case SCHEDULER_TYPE.HOLIDAY
                    btnAddHolAction.Enabled = False
                    btnEditHolMacroAction.Enabled = False
                    btnRemoveHolMacroAction.Enabled = False
                    btnDuplicateHolMacroAction.Enabled = False
                Case Else
                    btnAddSchAction.Enabled = False
                    btnEditSchMacroAction.Enabled = False
                    btnRemoveSchMacroAction.Enabled = False
                    btnDuplicateSchMacroAction.Enabled = False
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Clears every macro and action of the current device, but only if none of this tree's macros
    ''' is referenced by a schedule.
    ''' </summary>
    Private Sub btnClearScheduleMacroAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearHolMacroAction.Click, btnClearSchMacroAction.Click
        Dim MacroType As SCHEDULER_TYPE
        Dim strFind As String
        Dim mTree As TreeView = Nothing
        Dim mnode As TreeNode

        Select Case sender.name
            Case "btnClearSchMacroAction"
                mTree = treeSchMacro
                MacroType = SCHEDULER_TYPE.MACRO
            Case "btnClearHolMacroAction"
                mTree = treeHolMacro
                MacroType = SCHEDULER_TYPE.HOLIDAY
        End Select
        ' A schedule refers to a macro through an ACTION_TYPE of MACRO and an ACTION_DATA equal to
        ' the macro name. The first match shows an error and leaves before anything is deleted.
        For Each mnode In mTree.Nodes
            strFind = SchProps.SchProps.NETWORK_NAME & " = '" & CurrentNetwork.Name & "'" & " AND " &
                                  SchProps.SchProps.CFLink_ID & " = '" & m_SelectedNode.Tag.CFLinkID & "'" & " AND " &
                                  SchProps.SchProps.ACTION_TYPE & " = '" & ACTION_TYPE.MACRO & "'" & " AND " &
                                  SchProps.SchProps.ACTION_DATA & " = '" & mnode.Text.Replace("'", "''") & "'"

            If m_DSSchedules.Tables("Schedule").Select(strFind).Length > 0 Then
                MessageBox.Show("Macro '" & mnode.Text & "' is being used in Schedules. ", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next
        ' Actions are cleared before macros. Both calls pass Nothing for the macro type and an
        ' empty name, and only the clicked tree is emptied on screen.
        msNonQueryScheduleAction("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, Nothing, "", 0, 0, 0, "")
        msNonQueryScheduleMacro("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, Nothing, "")
        mTree.Nodes.Clear()

    End Sub

    ''' <summary>
    ''' Forwards to the duplicate item for a macro or an action, according to the level of the
    ''' selected node.
    ''' </summary>
    Private Sub btnDuplicateScheduleMacroAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDuplicateHolMacroAction.Click, btnDuplicateSchMacroAction.Click
        Dim mTree As TreeView

        Select Case sender.name
            Case "btnDuplicateSchMacroAction"
                mTree = treeSchMacro
                If mTree.SelectedNode IsNot Nothing Then
                    Select Case mTree.SelectedNode.Level
                        Case 0
                            mnuDuplicateSchMacro.PerformClick()
                        Case 1
                            mnuDuplicateSchAction.PerformClick()
                    End Select
                End If
            Case "btnDuplicateHolMacroAction"
                mTree = treeHolMacro
                If mTree.SelectedNode IsNot Nothing Then
                    Select Case mTree.SelectedNode.Level
                        Case 0
                            mnuDuplicateHolMacro.PerformClick()
                        Case 1
                            mnuDuplicateHolAction.PerformClick()
                    End Select
                End If
        End Select
    End Sub

#Region "Event Handlers"
    Private Sub btnSchActionMoveUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSchActionMoveUp.Click
        mnuSchMoveUpAction.PerformClick()

    End Sub

    Private Sub btnSchActionMoveDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSchActionMoveDown.Click
        mnuSchMoveDownAction.PerformClick()

    End Sub
    ''' <summary>
    ''' The tree move comes first; the UPDATE-SEQ call then passes only the macro's identity, with
    ''' zero ID, sequence and delay. Parent.Text assumes an action node is still selected.
    ''' </summary>
    Private Sub mnuSchMoveUpAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSchMoveUpAction.Click
        Call MoveNodeUp(treeSchMacro.SelectedNode, treeSchMacro)
        'Update Seq
        Call msNonQueryScheduleAction("UPDATE-SEQ", CurrentNetwork.Name,
                                    m_SelectedNode.Tag.CFLinkID, SCHEDULER_TYPE.MACRO,
                                    treeSchMacro.SelectedNode.Parent.Text, 0, 0, 0, "")

    End Sub
    ''' <summary>
    ''' Mirrors the move-up handler: the node moves down in the tree and the macro's sequence update
    ''' follows.
    ''' </summary>
    Private Sub mnuSchMoveDownAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSchMoveDownAction.Click
        Call MoveNodeDown(treeSchMacro.SelectedNode, treeSchMacro)
        'Update Seq
        Call msNonQueryScheduleAction("UPDATE-SEQ", CurrentNetwork.Name,
                                    m_SelectedNode.Tag.CFLinkID, SCHEDULER_TYPE.MACRO,
                                    treeSchMacro.SelectedNode.Parent.Text, 0, 0, 0, "")

    End Sub

    ''' <summary>
    ''' Same command extraction as the holiday test: everything after the first comma, without the
    ''' "Command:" label, is sent raw.
    ''' </summary>
    Private Sub mnuTestSchAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTestSchAction.Click
        Dim mIndex As Integer
        Dim s As String
        s = treeSchMacro.SelectedNode.Text
        mIndex = s.IndexOf(",")
        s = s.Substring(mIndex + 1).Replace("Command:", "").Trim
        SendToCFLinkRAW(s, False)
    End Sub
#End Region


    ''' <summary>
    ''' Reads a device's schedule records through a START/ACK handshake and raises FinishSCHQuery
    ''' when it ends.
    ''' </summary>
    Public Sub QuerySCH(ByVal CFLinkID As Integer)
        Dim i As Integer

        Try
            ' Resetting before START makes sure a leftover signal is not taken as the reply to
            ' this request.
            AckWait.Reset()
            SendToCFLink(CommonCode.BuildCFLinkCommand(CFLinkID, "QCFXSCR", "START"), False)
            ' A reply must arrive within 5000 ms; a timeout jumps to Exit_Method, so the finish
            ' event is still raised.
            If AckWait.WaitOne(5000) = False Then GoTo Exit_Method
            ' m_NoofRecord is read only after START is acknowledged, and the bar's maximum is set
            ' to that count plus one.
            UpdateProgressBarSCH(0, m_NoofRecord + 1)
            i = 0
            ' m_Querying is not changed in this loop, so it runs until that flag is cleared
            ' outside it or a wait times out. Each pass sends ACK, waits for the reply and
            ' advances the bar by one.
            Do While m_Querying
                SendToCFLink(CommonCode.BuildCFLinkCommand(CFLinkID, "QCFXSCR", "ACK"), False)
                If AckWait.WaitOne(5000) = False Then GoTo Exit_Method
                i = i + 1
                UpdateProgressBarSCH(i, 0)
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
Exit_Method:
        ' Reached on normal exit, on timeout, and after a caught exception has been shown, so
        ' listeners are notified on each of these paths.
        RaiseEvent FinishSCHQuery()

    End Sub

End Class
