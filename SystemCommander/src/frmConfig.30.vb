' Handles the schedule side of the configuration form and an in-memory store of IR rules, macros
' and macro actions. Schedule queries and saves end in handlers that move themselves onto the UI
' thread, stop the worker thread, restore the buttons and hide the progress bar. SaveSCH streams
' schedule records to a device, waiting for an acknowledgment after each command. The Rule, Macro
' and Action tables all start their keys with NetworkName and DeviceID, and each msNonQuery
' routine picks an add, update, rename, delete or clear action from an option string. Renames read
' the previous name from form fields, so callers must set those fields first. msIRRLSDisplay reads
' the tables back into the macro tree and the rule grid.
Imports FastColoredTextBoxNS
Imports System.Threading

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Can be called from a worker thread. On the UI thread it stops m_QueryThread, turns the
    ''' refresh and save buttons back on and hides the progress bar. It then parses the returned
    ''' schedule text and shows it.
    ''' </summary>
    Public Sub FinishSCHQueryHandler()

        If Me.InvokeRequired = True Then

            Dim d As New FinishSCHQueryDelegate(AddressOf FinishSCHQueryHandler)

            ' Invoke blocks until the UI thread has run this same method again. On that second run
            ' InvokeRequired is False, so the Else branch does the work.
            Me.Invoke(d)
        Else
            Me.m_QueryThread.Abort()
            Me.btnSCHRefresh.Enabled = True
            Me.btnSCHSave.Enabled = True
            Me.pgbSCHStatus.Visible = False

            ' A query that did not finish, or that returned empty text, leaves m_Schedules
            ' unchanged and refreshes no display.
            If Me.m_QueryDone = True AndAlso Me.m_SCHString <> "" Then
                Try
                    Me.m_Schedules = QuameDex.SchProcessor.CFSCHBuilder.fromBytes(Me.m_SCHString)
                Catch ex As Exception
                    MsgBox("Failed loading schedules: " + ex.ToString)
                    ' Returning here skips the display refresh, so nothing from the failed parse
                    ' is shown. The buttons were already turned back on above, so the user can try
                    ' again.
                    Return
                End Try


                Me.msSCHDisplayFromDevice()


            End If
        End If

    End Sub

    ''' <summary>
    ''' Creates the three IR tables that every msNonQuery routine and msIRRLSDisplay look up by
    ''' name. It must run before any of them. A second call would fail, because a table name cannot
    ''' be added twice to one DataSet.
    ''' </summary>
    Private Sub msInitIRRulesDS()

        Dim v_PkStructure(3) As DataColumn
        Dim v_ActionPkStructure(4) As DataColumn
        Dim v_MacroPkStructure(3) As DataColumn


        ' Rule rows are keyed by network, device and rule name, so a rule name can appear only
        ' once per device. Adding a duplicate raises a constraint error.
        Me.m_DSIRRules.Tables.Add("Rule")
        Me.m_DSIRRules.Tables("Rule").Columns.Add("NetworkName", Type.GetType("System.String"))
        Me.m_DSIRRules.Tables("Rule").Columns.Add("DeviceID", Type.GetType("System.String"))
        Me.m_DSIRRules.Tables("Rule").Columns.Add("RuleName", Type.GetType("System.String"))
        Me.m_DSIRRules.Tables("Rule").Columns.Add("IRPort", Type.GetType("System.Decimal"))
        Me.m_DSIRRules.Tables("Rule").Columns.Add("IRCode", Type.GetType("System.String"))
        Me.m_DSIRRules.Tables("Rule").Columns.Add("ActionType", Type.GetType("System.Decimal"))
        Me.m_DSIRRules.Tables("Rule").Columns.Add("ActionData", Type.GetType("System.String"))

        v_PkStructure(0) = Me.m_DSIRRules.Tables("Rule").Columns("NetworkName")
        v_PkStructure(1) = Me.m_DSIRRules.Tables("Rule").Columns("DeviceID")
        v_PkStructure(2) = Me.m_DSIRRules.Tables("Rule").Columns("RuleName")
        Me.m_DSIRRules.Tables("Rule").PrimaryKey = v_PkStructure


        Me.m_DSIRRules.Tables.Add("Macro")
        Me.m_DSIRRules.Tables("Macro").Columns.Add("NetworkName", Type.GetType("System.String"))
        Me.m_DSIRRules.Tables("Macro").Columns.Add("DeviceID", Type.GetType("System.String"))
        Me.m_DSIRRules.Tables("Macro").Columns.Add("MacroName", Type.GetType("System.String"))

        v_MacroPkStructure(0) = Me.m_DSIRRules.Tables("Macro").Columns("NetworkName")
        v_MacroPkStructure(1) = Me.m_DSIRRules.Tables("Macro").Columns("DeviceID")
        v_MacroPkStructure(2) = Me.m_DSIRRules.Tables("Macro").Columns("MacroName")
        Me.m_DSIRRules.Tables("Macro").PrimaryKey = v_MacroPkStructure

        ' Actions are keyed by ActionID within their macro. ActionSeq is a separate column, so
        ' reordering changes only ActionSeq and never the key.
        Me.m_DSIRRules.Tables.Add("Action")
        Me.m_DSIRRules.Tables("Action").Columns.Add("NetworkName", Type.GetType("System.String"))
        Me.m_DSIRRules.Tables("Action").Columns.Add("DeviceID", Type.GetType("System.String"))
        Me.m_DSIRRules.Tables("Action").Columns.Add("MacroName", Type.GetType("System.String"))
        Me.m_DSIRRules.Tables("Action").Columns.Add("ActionID", Type.GetType("System.Decimal"))
        Me.m_DSIRRules.Tables("Action").Columns.Add("ActionSeq", Type.GetType("System.Decimal"))
        Me.m_DSIRRules.Tables("Action").Columns.Add("Delay", Type.GetType("System.Decimal"))
        Me.m_DSIRRules.Tables("Action").Columns.Add("Command", Type.GetType("System.String"))

        v_ActionPkStructure(0) = Me.m_DSIRRules.Tables("Action").Columns("NetworkName")
        v_ActionPkStructure(1) = Me.m_DSIRRules.Tables("Action").Columns("DeviceID")
        v_ActionPkStructure(2) = Me.m_DSIRRules.Tables("Action").Columns("MacroName")
        v_ActionPkStructure(3) = Me.m_DSIRRules.Tables("Action").Columns("ActionID")
        Me.m_DSIRRules.Tables("Action").PrimaryKey = v_ActionPkStructure

    End Sub


    ''' <summary>
    ''' Changes the Rule table according to v_Option: ADD, UPDATE, UPDATE-MACRONAME, DELETE or
    ''' CLEAR-DEVICE. Any other option string does nothing. Optional arguments are used only by the
    ''' options that need them.
    ''' </summary>
    Private Sub msNonQueryIRRule(ByVal v_Option As String, _
                                 ByVal v_NetworkName As String, _
                                 ByVal v_CFLinkID As String, _
                                 Optional ByVal v_RuleName As String = "", _
                                 Optional ByVal v_PortNum As IxdeNex.IRPORT_NO = IxdeNex.IRPORT_NO.PORT01, _
                                 Optional ByVal v_IRCode As String = "", _
                                 Optional ByVal v_ActionType As IxdeNex.ACTION_TYPE = IxdeNex.ACTION_TYPE.MACRO, _
                                 Optional ByVal v_ActionData As String = "")

        Dim v_DeleteArray() As DataRow
        Dim v_SelectString As String
        Dim v_Row As DataRow

        Select Case v_Option
            Case "ADD"
                ' The values are positional and must follow the column order set in
                ' msInitIRRulesDS. The enum arguments are stored in Decimal columns.
                Me.m_DSIRRules.Tables("Rule").Rows.Add(v_NetworkName, _
                                                       v_CFLinkID, _
                                                       v_RuleName, _
                                                       v_PortNum, _
                                                       v_IRCode, _
                                                       v_ActionType, _
                                                       v_ActionData)
            Case "UPDATE"
                ' The row is found by m_OldIRRuleName, so the caller must set that field to the
                ' current name before renaming. Only the first match is changed, and nothing
                ' happens if no row matches.
                v_SelectString = "NetworkName = '" + v_NetworkName + "' AND DeviceID = '" + v_CFLinkID + "' AND RuleName = '" + Me.m_OldIRRuleName + "'"
                v_DeleteArray = Me.m_DSIRRules.Tables("Rule").Select(v_SelectString)
                If v_DeleteArray.Length > 0 Then
                    v_DeleteArray(0)("RuleName") = v_RuleName
                    v_DeleteArray(0)("IRPort") = v_PortNum
                    v_DeleteArray(0)("IRCode") = v_IRCode
                    v_DeleteArray(0)("ActionType") = v_ActionType
                    v_DeleteArray(0)("ActionData") = v_ActionData

                End If
            ' Carries a macro rename over to the rules. Every rule on this device whose ActionData
            ' equals m_OldIRMacroName is given the new macro name.
            Case "UPDATE-MACRONAME"
                v_SelectString = "NetworkName = '" + v_NetworkName + "' AND DeviceID = '" + v_CFLinkID + "' AND ActionData = '" + Me.m_OldIRMacroName + "'"
                v_DeleteArray = Me.m_DSIRRules.Tables("Rule").Select(v_SelectString)
                For Each v_Row In v_DeleteArray
                    v_Row("ActionData") = v_ActionData
                Next

            Case "DELETE"
                Dim v_KeyToFind(2) As Object
                v_KeyToFind(0) = v_NetworkName
                v_KeyToFind(1) = v_CFLinkID
                v_KeyToFind(2) = v_RuleName

                ' Find looks the row up by its three-part primary key. A rule that is not there is
                ' silently ignored.
                v_Row = Me.m_DSIRRules.Tables("Rule").Rows.Find(v_KeyToFind)
                If v_Row IsNot Nothing Then
                    Me.m_DSIRRules.Tables("Rule").Rows.Remove(v_Row)
                End If

            Case "CLEAR-DEVICE"
                v_SelectString = "NetworkName = '" + v_NetworkName + "' AND DeviceID = '" + v_CFLinkID + "'"
                ' Select returns a separate array of rows, so removing rows from the table inside
                ' the loop does not upset the loop.
                v_DeleteArray = Me.m_DSIRRules.Tables("Rule").Select(v_SelectString)
                For Each v_Row In v_DeleteArray
                    Me.m_DSIRRules.Tables("Rule").Rows.Remove(v_Row)
                Next

        End Select

    End Sub

    ''' <summary>
    ''' Same option pattern as msNonQueryIRRule, applied to the Macro table.
    ''' </summary>
    Private Sub msNonQueryIRMacro(ByVal v_Option As String, _
                                  ByVal v_NetworkName As String, _
                                  ByVal v_CFLinkID As String, _
                                  Optional ByVal v_MacroName As String = "")

        Dim v_DeleteArray() As DataRow
        Dim v_SelectString As String
        Dim v_Row As DataRow

        Select Case v_Option
            Case "ADD"
                Me.m_DSIRRules.Tables("Macro").Rows.Add(v_NetworkName, _
                                                        v_CFLinkID, _
                                                        v_MacroName)
            Case "UPDATE"
                Dim v_KeyToFind(2) As Object
                v_KeyToFind(0) = v_NetworkName
                v_KeyToFind(1) = v_CFLinkID
                ' UPDATE finds the macro by m_OldMacroName. Writing the new name changes a key
                ' column, so it fails if another macro on the same device already has that name.
                v_KeyToFind(2) = Me.m_OldMacroName

                v_Row = Me.m_DSIRRules.Tables("Macro").Rows.Find(v_KeyToFind)
                If v_Row IsNot Nothing Then
                    v_Row("MacroName") = v_MacroName
                End If
            Case "DELETE"
                Dim v_KeyToFind(2) As Object
                v_KeyToFind(0) = v_NetworkName
                v_KeyToFind(1) = v_CFLinkID
                v_KeyToFind(2) = v_MacroName

                v_Row = Me.m_DSIRRules.Tables("Macro").Rows.Find(v_KeyToFind)
                If v_Row IsNot Nothing Then
                    Me.m_DSIRRules.Tables("Macro").Rows.Remove(v_Row)
                End If
            Case "CLEAR-DEVICE"
                v_SelectString = "NetworkName = '" + v_NetworkName + "' AND DeviceID = '" + v_CFLinkID + "'"
                v_DeleteArray = Me.m_DSIRRules.Tables("Macro").Select(v_SelectString)
                For Each v_Row In v_DeleteArray
                    Me.m_DSIRRules.Tables("Macro").Rows.Remove(v_Row)
                Next

        End Select

    End Sub

    ''' <summary>
    ''' Changes the Action table. v_ActionID is passed ByRef so that ADD can hand the newly assigned
    ''' ID back to the caller.
    ''' </summary>
    Private Sub msNonQueryIRAction(ByVal v_Option As String, _
                                   ByVal v_NetworkName As String, _
                                   ByVal v_CFLinkID As String, _
                                   Optional ByVal v_MacroName As String = "", _
                                   Optional ByRef v_ActionID As Integer = 0, _
                                   Optional ByVal v_ActionSeq As Integer = 0, _
                                   Optional ByVal v_Delay As Integer = 0, _
                                   Optional ByVal v_Command As String = "")

        Dim v_RowID As Integer
        Dim v_SelectString As String
        Dim v_SelectionArray() As DataRow
        Dim v_KeyToFind(3) As Object
        Dim v_ActionRow As DataRow
        Dim v_NewActionSeq As Integer
        Dim v_Node As TreeNode


        Select Case v_Option
            Case "ADD"
                v_SelectString = "NetworkName = '" + v_NetworkName + "' AND DeviceID = '" + v_CFLinkID + "' AND MacroName = '" + Replace(v_MacroName, "'", "''") + "'"
                ' MAX(ActionID) is taken only over this macro's actions and is DBNull when the
                ' macro has none. For example, with IDs 1, 2 and 5 the new ID is 6. If 5 is later
                ' deleted, the next new ID is 3.
                Dim v_MaxActionID As Object = Me.m_DSIRRules.Tables("Action").Compute("MAX(ActionID)", v_SelectString)
                If IsDBNull(v_MaxActionID) Then
                    'This is the first action for this macro name
                    v_RowID = 1
                Else
                    v_RowID = CType(v_MaxActionID, Integer) + 1
                End If

                ' ActionSeq is taken from the caller as given. Only ActionID is computed here.
                Me.m_DSIRRules.Tables("Action").Rows.Add(v_NetworkName, _
                                                            v_CFLinkID, _
                                                            v_MacroName, _
                                                            v_RowID, _
                                                            v_ActionSeq, _
                                                            v_Delay, _
                                                            v_Command)
                v_ActionID = v_RowID
            ' Only Delay and Command are rewritten. ActionID, ActionSeq and the macro name stay
            ' the same.
            Case "UPDATE"

                v_KeyToFind(0) = v_NetworkName
                v_KeyToFind(1) = v_CFLinkID
                v_KeyToFind(2) = v_MacroName
                v_KeyToFind(3) = v_ActionID

                v_ActionRow = Me.m_DSIRRules.Tables("Action").Rows.Find(v_KeyToFind)


                v_ActionRow("Delay") = v_Delay
                v_ActionRow("Command") = v_Command

            Case "UPDATE-MACRONAME"
                ' Moves every action of the macro from m_OldMacroName to the new name. It uses the
                ' same old-name field as the Macro table's UPDATE option.
                v_SelectString = "NetworkName = '" + v_NetworkName + "' AND DeviceID = '" + v_CFLinkID + "' AND MacroName = '" + Replace(Me.m_OldMacroName, "'", "''") + "'"
                v_SelectionArray = Me.m_DSIRRules.Tables("Action").Select(v_SelectString)
                For Each v_ActionRow In v_SelectionArray
                    v_ActionRow("MacroName") = v_MacroName
                Next

            ' Renumbers ActionSeq from 1 in the order of the sibling nodes of the selected tree
            ' node, so an action node must be selected. Each node's Name holds its ActionID, set
            ' in msIRRLSDisplay. For example, siblings with IDs 3, 1 and 2 get sequence numbers 1,
            ' 2 and 3.
            Case "UPDATE-SEQ"
                v_KeyToFind(0) = v_NetworkName
                v_KeyToFind(1) = v_CFLinkID
                v_KeyToFind(2) = v_MacroName

                v_NewActionSeq = 1
                For Each v_Node In Me.treeIRMacros.SelectedNode.Parent.Nodes
                    v_KeyToFind(3) = v_Node.Name
                    v_ActionRow = Me.m_DSIRRules.Tables("Action").Rows.Find(v_KeyToFind)
                    v_ActionRow("ActionSeq") = v_NewActionSeq
                    v_NewActionSeq = v_NewActionSeq + 1
                Next
            Case "DELETE"
                v_KeyToFind(0) = v_NetworkName
                v_KeyToFind(1) = v_CFLinkID
                v_KeyToFind(2) = v_MacroName
                v_KeyToFind(3) = v_ActionID

                ' An action that is not found is ignored, as DELETE does for rules and macros.
                v_ActionRow = Me.m_DSIRRules.Tables("Action").Rows.Find(v_KeyToFind)
                If v_ActionRow IsNot Nothing Then
                    Me.m_DSIRRules.Tables("Action").Rows.Remove(v_ActionRow)
                End If

            Case "CLEAR"
                ' Removes every action of one macro and leaves the macro row itself in place.
                v_SelectString = "NetworkName = '" + v_NetworkName + "' AND DeviceID = '" + v_CFLinkID + "' AND MacroName = '" + Replace(v_MacroName, "'", "''") + "'"
                v_SelectionArray = Me.m_DSIRRules.Tables("Action").Select(v_SelectString)
                For Each v_ActionRow In v_SelectionArray
                    Me.m_DSIRRules.Tables("Action").Rows.Remove(v_ActionRow)
                Next

            Case "CLEAR-DEVICE"
                ' Removes every action on the device, across all of its macros.
                v_SelectString = "NetworkName = '" + v_NetworkName + "' AND DeviceID = '" + v_CFLinkID + "'"
                v_SelectionArray = Me.m_DSIRRules.Tables("Action").Select(v_SelectString)
                For Each v_ActionRow In v_SelectionArray
                    Me.m_DSIRRules.Tables("Action").Rows.Remove(v_ActionRow)
                Next


        End Select

    End Sub

    ''' <summary>
    ''' Sends one start command, then one record command for each entry in m_SCHRecord, then a final
    ''' record command carrying END. Each step waits on AckWait, which must be signalled by the code
    ''' that handles the device's replies.
    ''' </summary>
    Public Sub SaveSCH(ByVal CFLinkID As Integer)
        Dim _SCHCommand As String
        Try
            ' Resetting AckWait before the first send means an old signal cannot count as the
            ' acknowledgment for this command.
            AckWait.Reset()
            SendToCFLink(CommonCode.BuildCFLinkCommand(CFLinkID, "CCFXSCD", ""), False)

            If AckWait.WaitOne(5000) = False Then
                ' If the device does not answer within 5000 ms, the Try block is left. No records
                ' and no END are sent.
                Exit Try
            End If

            Dim _SCHCounter As Integer = 0

            ' The first call passes the total record count. Later calls pass the running count
            ' with 0 as the second argument.
            UpdateProgressBarSCH(0, Me.m_SCHRecord.Count)

            For Each _SCHCommand In Me.m_SCHRecord
                SendToCFLink(CommonCode.BuildCFLinkCommand(CFLinkID, "CCFXSCW", _SCHCommand), False)
                If AckWait.WaitOne(5000) = False Then
                    ' A timeout on any record stops the rest of the records and skips the END
                    ' command.
                    Exit Try
                End If

                _SCHCounter += 1
                UpdateProgressBarSCH(_SCHCounter, 0)

            Next

            SendToCFLink(CommonCode.BuildCFLinkCommand(CFLinkID, "CCFXSCW", "END"), False)
            ' The final wait lasts at most one second, and its result is not checked.
            AckWait.WaitOne(1000)


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
        End Try

        ' This sits outside the Try block, so FinishSCHSave is raised after success, after a
        ' timeout and after an error alike.
        RaiseEvent FinishSCHSave()

    End Sub

    ''' <summary>
    ''' Mirrors FinishSCHQueryHandler for the save worker. On every completion path, AcceptChanges
    ''' marks all rows of m_DSSchedules as unchanged.
    ''' </summary>
    Public Sub FinishSCHSaveHandler()
        If Me.InvokeRequired = True Then

            Dim d As New FinishSCHSaveDelegate(AddressOf FinishSCHSaveHandler)

            Me.Invoke(d)
        Else
            m_SaveThread.Abort()
            Me.btnSCHRefresh.Enabled = True
            Me.btnSCHSave.Enabled = True
            Me.pgbSCHStatus.Visible = False
            Me.m_DSSchedules.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Turns an action type into the text shown in the rule grid.
    ''' </summary>
    Private Function GetIRRuleActionTypeString(ByVal action As IxdeNex.ACTION_TYPE) As String

        Select Case action
            Case IxdeNex.ACTION_TYPE.DIRECT_CMD
                Return ("Direct Command")
            ' Any value other than DIRECT_CMD is shown as "Macro".
            Case Else
                Return ("Macro")
        End Select


    End Function

    ''' <summary>
    ''' Reverses GetIRRuleActionTypeString. The match ignores case, so "MACRO" and "Macro" both give
    ''' MACRO.
    ''' </summary>
    Private Function GetIRRuleActionTypeFromString(ByVal action As String) As IxdeNex.ACTION_TYPE


        Select Case action.ToLower
            Case "direct command"
                Return IxdeNex.ACTION_TYPE.DIRECT_CMD
            Case "macro"
                Return IxdeNex.ACTION_TYPE.MACRO
        End Select


    End Function

    ''' <summary>
    ''' Gives the grid text for an IR port. getIRPortNum turns that text back into the port.
    ''' </summary>
    Private Function getIRPortName(ByVal portNum As IxdeNex.IRPORT_NO) As String
        Select Case portNum
            Case IxdeNex.IRPORT_NO.PORT01
                Return ("On-board Receiver")
            Case IxdeNex.IRPORT_NO.PORT02
                Return ("External Receiver")
            ' Only PORT01 and PORT02 have their own text. Every other port shows, and reads
            ' back, as PORTZZ.
            Case Else
                Return ("Any IR Receiver")
        End Select

    End Function

    Private Function getIRPortNum(ByVal portName As String) As IxdeNex.IRPORT_NO

        ' The match ignores case and uses the same strings as getIRPortName, so the text
        ' round-trips for PORT01 and PORT02.
        Select Case portName.ToLower
            Case "on-board receiver"

                Return IxdeNex.IRPORT_NO.PORT01


            Case "external receiver"

                Return IxdeNex.IRPORT_NO.PORT02

            Case Else
                Return IxdeNex.IRPORT_NO.PORTZZ
        End Select

    End Function


    ''' <summary>
    ''' Rebuilds the macro tree and the rule grid for one network and device from m_DSIRRules. The
    ''' macro buttons are turned off because clearing the tree leaves nothing selected.
    ''' </summary>
    Private Sub msIRRLSDisplay(ByVal v_NetworkName As String, _
                               ByVal v_CFLinkID As String)
        Dim v_Macros As Data.DataTable
        Dim v_Rules() As Data.DataRow
        Dim v_Filter As String
        Dim v_IRTable As DataTable
        Dim v_dv As DataView
        Dim v_Actions() As DataRow
        Dim v_MacroRow As Object
        Dim v_RowIdx As Integer
        Dim v_Node As TreeNode
        Dim v_ActionNode As TreeNode

        Me.btnAddIRAction.Enabled = False
        Me.btnEditIRMacro.Enabled = False
        Me.btnRemoveIRMacro.Enabled = False
        Me.btnDuplicateIRMacro.Enabled = False
        Me.btnMoveUpIRMacro.Enabled = False
        Me.btnMoveDownIRMacro.Enabled = False
        Me.treeIRMacros.Nodes.Clear()
        Me.dgvIRR.Rows.Clear()

        v_Filter = "NetworkName = '" + v_NetworkName + "' AND DeviceID = '" + v_CFLinkID + "'"
        ' CopyToDataTable throws when there are no rows, so the copy runs only when the filter
        ' matches at least one macro.
        If Me.m_DSIRRules.Tables("Macro").Select(v_Filter).Length > 0 Then
            v_IRTable = Me.m_DSIRRules.Tables("Macro").Select(v_Filter).CopyToDataTable()
            v_dv = New DataView(v_IRTable)
            ' ToTable with True keeps only distinct MacroName values, so each macro gets one tree
            ' node.
            v_Macros = v_dv.ToTable(True, "MacroName")

            For Each v_MacroRow In v_Macros.Rows
                v_Node = New System.Windows.Forms.TreeNode

                v_Node.Name = v_MacroRow("MacroName")
                v_Node.Text = v_MacroRow("MacroName")
                v_Node.ImageKey = "Macro.png"
                v_Node.SelectedImageKey = "Macro.png"

                Me.treeIRMacros.Nodes.Add(v_Node)

                ' Sorting by ActionSeq makes the child order follow the stored sequence.
                ' UPDATE-SEQ later writes this order back.
                v_Actions = Me.m_DSIRRules.Tables("Action").Select(v_Filter & "AND MacroName = '" & Replace(v_MacroRow("MacroName"), "'", "''") & "'", "ActionSeq ASC")

                For v_RowIdx = 0 To v_Actions.Length - 1
                    v_ActionNode = New System.Windows.Forms.TreeNode

                    ' The node Name holds the ActionID so that UPDATE-SEQ can rebuild the Action
                    ' key from the tree.
                    v_ActionNode.Name = v_Actions(v_RowIdx)("ActionID")
                    v_ActionNode.Text = mfFormatActionNode(v_Actions(v_RowIdx)("Delay"), v_Actions(v_RowIdx)("Command"))
                    v_ActionNode.ImageKey = "MacroAction.png"
                    v_ActionNode.SelectedImageKey = "MacroAction.png"

                    v_Node.Nodes.Add(v_ActionNode)

                Next

            Next

        End If


        ' Rules use the same device filter. Their port and action-type columns are turned into
        ' display text through the lookup helpers.
        v_Rules = Me.m_DSIRRules.Tables("Rule").Select(v_Filter)

        For v_RowIdx = 0 To v_Rules.Length - 1

            Me.dgvIRR.Rows.Add(v_Rules(v_RowIdx)("RuleName"), _
                               getIRPortName(CType(v_Rules(v_RowIdx)("IRPort"), IxdeNex.IRPORT_NO)), _
                               v_Rules(v_RowIdx)("IRCode"), _
                               GetIRRuleActionTypeString(CType(v_Rules(v_RowIdx)("ActionType"), IxdeNex.ACTION_TYPE)), _
                               v_Rules(v_RowIdx)("ActionData"))

        Next

    End Sub


End Class
