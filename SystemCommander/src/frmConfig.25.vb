' Keeps the scheduler tab of the configuration form in step with the in-memory m_DSSchedules data
' set, whose Action, Macro and Schedule tables hold macros, their ordered actions and schedules
' for each network name and CFLink ID. msNonQueryScheduleAction is the editor for the Action
' table, with the operation picked by an option string. The display routines read the tables back
' into the schedule and holiday macro trees and the dgvSCH grid. msSCHDisplayFromDevice works the
' other way: it takes the schedules loaded from a device, wipes that device's rows from all three
' tables, rebuilds both the views and the tables, then accepts the changes. Tree nodes carry the
' macro name or ActionID in Name, and the action editor uses these as lookup keys, so the two must
' stay aligned.
Imports System.Data
Imports System.Drawing.Image
Imports System.Runtime.InteropServices
Imports IxdeNex.IRProcessor
Imports IxdeNex.ReturnData
Imports QuameDex
Imports QuameDex.RulesProcessor
Imports QuameDex.SchProcessor
Imports Microsoft.Win32
Imports System.Net.Mail


Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Scheduler Functions"

    'SCHEDULER TAB
    Private Sub msNonQueryScheduleAction(ByVal v_Option As String,
                                         ByVal v_NetworkName As String,
                                         ByVal v_CFLinkID As String,
                                         Optional ByVal v_SchType As SCHEDULER_TYPE = Nothing,
                                         Optional ByVal v_MacroName As String = "",
                                         Optional ByRef v_ActionID As Integer = Nothing,
                                         Optional ByVal v_ActionSeq As Integer = 0,
                                         Optional ByVal v_DelayRepeats As Integer = 0,
                                         Optional ByVal v_Command As String = "")

        ' Holds a DataTable filter expression. Names are embedded inside single-quoted literals,
        ' so every ' in a name is doubled to '' to keep it inside its literal.
        Dim v_SQL1 As String

        ' The option string picks the operation. A string matching no case does nothing.
        Select Case v_Option
            Case "ADD"

                ' Scopes the filter to one macro of one type on one device, so ActionIDs are
                ' numbered separately within each macro.
                v_SQL1 = SchProps.SchProps.NETWORK_NAME & " = '" & Replace(v_NetworkName, "'", "''") & "' AND " &
                         SchProps.SchProps.CFLink_ID & " = '" & Replace(v_CFLinkID, "'", "''") & "' AND MacroType = '" & v_SchType &
                         "' AND MacroName = '" & Replace(v_MacroName, "'", "''") & "'"

                ' Compute returns DBNull when no row matches the filter, which is the case for a
                ' macro's first action.
                Dim v_Max = m_DSSchedules.Tables("Action").Compute("MAX(ActionID)", v_SQL1)
                ' With no existing actions the first ActionID is 1. Because v_ActionID is ByRef,
                ' the caller receives the new ID.
                If IsDBNull(v_Max) = True Then
                    v_ActionID = 1
                Else
                    ' Takes the highest ID plus one, so gaps are not reused. For example, existing
                    ' IDs 1, 2 and 4 give 5.
                    v_ActionID = CInt(v_Max) + 1
                End If

                ' Values are added by position and must follow the table's column order: network,
                ' CFLink ID, type, macro name, ActionID, sequence, delay/repeats, command.
                m_DSSchedules.Tables("Action").Rows.Add(v_NetworkName,
                                                        v_CFLinkID,
                                                        v_SchType,
                                                        v_MacroName,
                                                        v_ActionID,
                                                        v_ActionSeq,
                                                        v_DelayRepeats,
                                                        v_Command)

            Case "UPDATE"
                ' Find looks the row up by the table's primary key, which is these five values in
                ' this order. Only DelayRepeats and Command change; the key columns and ActionSeq
                ' stay as they were.
                Dim v_SCH As DataRow = m_DSSchedules.Tables("Action").Rows.Find(New Object() {v_NetworkName,
                                                                                              v_CFLinkID,
                                                                                              v_SchType,
                                                                                              v_MacroName,
                                                                                              v_ActionID})

                v_SCH("DelayRepeats") = v_DelayRepeats
                v_SCH("Command") = v_Command


            ' Renames a macro's actions. m_OldScheduleMacroName must already hold the name from
            ' before the edit, because the rows are still stored under it.
            Case "UPDATE-MACRONAME"

                v_SQL1 = SchProps.SchProps.NETWORK_NAME & " = '" & Replace(v_NetworkName, "'", "''") & "' AND " &
                         SchProps.SchProps.CFLink_ID & " = '" & Replace(v_CFLinkID, "'", "''") & "' AND MacroType = '" & v_SchType &
                         "' AND MacroName = '" & Replace(m_OldScheduleMacroName, "'", "''") & "'"

                ' Every matching action receives v_MacroName, so the whole macro moves to the new
                ' name together.
                Dim v_SCH() As DataRow = m_DSSchedules.Tables("Action").Select(v_SQL1)
                For Each v_SchRow As DataRow In v_SCH
                    v_SchRow("MacroName") = v_MacroName
                Next

            ' Rewrites ActionSeq from the order shown in treeSchMacro. The selected node must be
            ' an action under a macro, because its parent's children are the nodes walked.
            Case "UPDATE-SEQ"
                Dim v_Keys As Object() = New Object() {v_NetworkName,
                                                       v_CFLinkID,
                                                       v_SchType,
                                                       v_MacroName,
                                                       Nothing}
                Dim v_SCH As DataRow
                Dim v_LoopIDX As Integer = 1

                ' Each sibling's Name holds its ActionID, and the first node gets sequence 1. For
                ' example, nodes named 3, 1, 2 in display order receive ActionSeq 1, 2, 3
                ' respectively.
                For Each v_Node As TreeNode In treeSchMacro.SelectedNode.Parent.Nodes
                    v_Keys(4) = v_Node.Name
                    v_SCH = m_DSSchedules.Tables("Action").Rows.Find(v_Keys)
                    v_SCH("ActionSeq") = v_LoopIDX
                    v_LoopIDX += 1
                Next

            ' Removes a single action by its full key. A key that is not found leaves the table
            ' unchanged.
            Case "DELETE"

                Dim v_SCH As DataRow = m_DSSchedules.Tables("Action").Rows.Find(New Object() {v_NetworkName,
                                                                                              v_CFLinkID,
                                                                                              v_SchType,
                                                                                              v_MacroName,
                                                                                              v_ActionID})

                If v_SCH IsNot Nothing Then
                    m_DSSchedules.Tables("Action").Rows.Remove(v_SCH)
                End If

            ' Removes every action of one macro. Select returns an array, so removing rows from
            ' the table does not disturb the loop.
            Case "CLEAR"
                v_SQL1 = SchProps.SchProps.NETWORK_NAME & " = '" & Replace(v_NetworkName, "'", "''") & "' AND " &
                        SchProps.SchProps.CFLink_ID & " = '" & Replace(v_CFLinkID, "'", "''") & "' AND MacroType = '" & v_SchType &
                        "' AND MacroName = '" & Replace(v_MacroName, "'", "''") & "'"

                Dim v_SCH() As DataRow = m_DSSchedules.Tables("Action").Select(v_SQL1)
                For Each v_Row As DataRow In v_SCH
                    m_DSSchedules.Tables("Action").Rows.Remove(v_Row)
                Next

            ' Drops the type and macro terms from the filter, so all actions of both macro kinds
            ' for the device are removed.
            Case "CLEAR-DEVICE"
                v_SQL1 = SchProps.SchProps.NETWORK_NAME & " = '" & Replace(v_NetworkName, "'", "''") & "' AND " &
                        SchProps.SchProps.CFLink_ID & " = '" & Replace(v_CFLinkID, "'", "''") & "'"

                Dim v_SCH() As DataRow = m_DSSchedules.Tables("Action").Select(v_SQL1)
                For Each v_Row As DataRow In v_SCH
                    m_DSSchedules.Tables("Action").Rows.Remove(v_Row)
                Next
        End Select

    End Sub

    ''' <summary>
    ''' Builds the tree label for a holiday action; for example, "2" and "ON" give "Repeats: 2,
    ''' Command: ON".
    ''' </summary>
    Private Function mfFormatHolActionNode(ByVal v_Repeats As String, ByVal v_Command As String) As String
        Return "Repeats: " & v_Repeats & ", " & "Command: " & v_Command
    End Function

    ''' <summary>
    ''' v_SQL1 arrives as the network and CFLink filter, and a MacroType term is appended to it
    ''' here.
    ''' </summary>
    Private Sub msSCHDisplayMacro(ByVal v_SQL1 As String, ByVal v_SchType As SCHEDULER_TYPE)
        Dim v_Drs() As DataRow
        Dim v_SchTree As New TreeView
        Dim v_Tree As TreeNode

        ' The holiday tree gets only HOLIDAY macros. The other tree gets every macro type except
        ' HOLIDAY, not only MACRO.
        Select Case v_SchType
            Case SCHEDULER_TYPE.HOLIDAY
                v_SchTree = treeHolMacro
                v_SQL1 = v_SQL1 & " AND MacroType = '" & CStr(SCHEDULER_TYPE.HOLIDAY) & "'"
            Case Else
                v_SchTree = treeSchMacro
                v_SQL1 = v_SQL1 & " AND MacroType <> '" & CStr(SCHEDULER_TYPE.HOLIDAY) & "'"
        End Select

        ' The length is checked first because CopyToDataTable throws when given no rows.
        If m_DSSchedules.Tables("Macro").Select(v_SQL1).Length > 0 Then
            Dim dr As DataTable = m_DSSchedules.Tables("Macro").Select(v_SQL1).CopyToDataTable()
            Dim view1 As New DataView(dr)
            Dim v_Dt1 As DataTable

            ' ToTable with distinct set to True yields one row per macro name, even if the Macro
            ' table repeats a name.
            v_Dt1 = view1.ToTable(True, New String() {"MacroName"})

            For Each v_MACRORow In v_Dt1.Rows
                v_Tree = New TreeNode                                                           'Create a new Tree Node
                v_Tree.Text = v_MACRORow("MacroName")
                v_Tree.Name = v_MACRORow("MacroName")
                v_Tree.ImageKey = "Macro.png"
                v_Tree.SelectedImageKey = "Macro.png"
                v_SchTree.Nodes.Add(v_Tree)

                ' Reuses the same filter, including the MacroType term, on the Action table.
                ' Sorting by ActionSeq makes the child order match the stored sequence, which
                ' UPDATE-SEQ later writes back.
                v_Drs = m_DSSchedules.Tables("Action").Select(v_SQL1 & "AND MacroName = '" & Replace(CStr(v_MACRORow("MacroName")), "'", "''") & "'", "ActionSeq ASC")

                For LoopCounter As Integer = 0 To v_Drs.Length - 1                              'Loop through Action Table
                    Dim v_Tree1 As New TreeNode
                    ' The node Name holds the ActionID, which UPDATE-SEQ reads back as a key.
                    v_Tree1.Name = v_Drs(LoopCounter)("ActionID")

                    Select Case v_SchType
                        Case SCHEDULER_TYPE.HOLIDAY
                            v_Tree1.Text = mfFormatHolActionNode(v_Drs(LoopCounter)("DelayRepeats"), v_Drs(LoopCounter)("Command"))
                        Case Else
                            v_Tree1.Text = mfFormatActionNode(v_Drs(LoopCounter)("DelayRepeats"), v_Drs(LoopCounter)("Command"))
                    End Select
                    v_Tree1.ImageKey = "MacroAction.png"                                    'Image to display next to node
                    v_Tree1.SelectedImageKey = "MacroAction.png"
                    v_Tree.Nodes.Add(v_Tree1)                                               'This action is loaded under the root node (SubTree).
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the scheduler views for one device entirely from the data set, without touching the
    ''' data itself.
    ''' </summary>
    Private Sub msSCHDisplay(ByVal v_NetworkName As String, ByVal v_CFLinkID As String)
        Dim v_Drs() As DataRow
        Dim v_SQL1 As String

        ' The action buttons are disabled because the trees are about to be rebuilt and no action
        ' node is selected.
        btnAddAction.Enabled = False
        btnEditMacroAction.Enabled = False
        btnRemoveMacroAction.Enabled = False
        btnAddHolAction.Enabled = False
        btnEditHolMacroAction.Enabled = False
        btnRemoveHolMacroAction.Enabled = False
        treeSchMacro.Nodes.Clear()                                                              'Clear the schedule Macros Treeview
        treeHolMacro.Nodes.Clear()                                                              'Clear the holiday Macros Treeview
        dgvSCH.Rows.Clear()                                                                     'Clear the Scheduler Settings DataGridView

        ' This device filter is shared by the macro, action and schedule lookups below.
        v_SQL1 = SchProps.SchProps.NETWORK_NAME & " = '" & Replace(v_NetworkName, "'", "''") & "' AND " &
                 SchProps.SchProps.CFLink_ID & " = '" & Replace(v_CFLinkID, "'", "''") & "'"

        ' Although MACRO is passed, msSCHDisplayMacro treats any non-holiday type the same way, so
        ' every ordinary macro is listed.
        msSCHDisplayMacro(v_SQL1, SCHEDULER_TYPE.MACRO)                                'Load the normal Macros
        msSCHDisplayMacro(v_SQL1, SCHEDULER_TYPE.HOLIDAY)                            'Load the Holiday Macros

        v_Drs = m_DSSchedules.Tables("Schedule").Select(v_SQL1)

        For LoopCounter As Integer = 0 To v_Drs.Length - 1
            ' Grid cells are added by position, in the grid's column order. Stored type codes go
            ' through mfGetName to get their display text.
            dgvSCH.Rows.Add(v_Drs(LoopCounter)(SchProps.SchProps.NAME),
                           mfGetName("SCHEDULETYPE", v_Drs(LoopCounter)(SchProps.SchProps.SCH_TYPE)),
                           mfGetName("ACTIONTYPE", v_Drs(LoopCounter)(SchProps.SchProps.ACTION_TYPE)),
                           v_Drs(LoopCounter)(SchProps.SchProps.ACTION_DATA),
                           v_Drs(LoopCounter)(SchProps.SchProps.START_DATE),
                           v_Drs(LoopCounter)(SchProps.SchProps.START_TIME),
                           v_Drs(LoopCounter)(SchProps.SchProps.ENABLED))
        Next
    End Sub

    ''' <summary>
    ''' Loads the device's schedules from m_Schedules into both the views and the data set,
    ''' replacing whatever the data set held for this device.
    ''' </summary>
    Private Sub msSCHDisplayFromDevice()

        ' When called off the UI thread, the method re-invokes itself on the UI thread. Invoke
        ' waits until that call finishes.
        If Me.InvokeRequired Then
            Dim CB = New msSCHDisplayFromDeviceDelegate(AddressOf msSCHDisplayFromDevice)
            Me.Invoke(CB)
        Else
            btnAddAction.Enabled = False
            btnEditMacroAction.Enabled = False
            btnRemoveMacroAction.Enabled = False
            btnDuplicateMacroAction.Enabled = False
            btnActionMoveUp.Enabled = False
            btnActionMoveDown.Enabled = False
            treeSchMacro.Nodes.Clear()                                                      'Clear the schedule Macros Treeview
            treeHolMacro.Nodes.Clear()                                                      'Clear the holiday Macros Treeview
            dgvSCH.Rows.Clear()                                                             'Clear the Scheduler Settings DataGridView

            'CLEAR ENTIRE DATASET BEFORE LOADING NEW
            msNonQueryScheduleAction("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID)
            ' Because the device's rows are removed first, the ActionID numbering below restarts
            ' at 1 for each macro.
            msNonQueryScheduleMacro("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, 0, "")
            msNonQuerySchedule("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", "", Nothing, Nothing)

            For Each v_Schmacro As SchMacro In m_Schedules.macros
                Dim newNode As New TreeNode                                                 'Create a new Tree Node
                newNode.Text = v_Schmacro.name
                newNode.Name = v_Schmacro.name
                newNode.ImageKey = "Macro.png"
                newNode.SelectedImageKey = "Macro.png"
                treeSchMacro.Nodes.Add(newNode)

                msNonQueryScheduleMacro("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, SCHEDULER_TYPE.MACRO, v_Schmacro.name)
                ' v_IDX is the 1-based position of the action, used both as ActionSeq and as the
                ' node Name.
                Dim v_IDX As Integer = 1
                Dim v_ID As Integer
                For Each v_Action As SchMacroAction In v_Schmacro.actions                   'Loop through Action Table

                    Dim v_actionTree As New TreeNode
                    v_actionTree.Name = v_IDX.ToString
                    v_actionTree.Text = mfFormatActionNode(v_Action.delay, v_Action.command)
                    v_actionTree.ImageKey = "MacroAction.png"                               'Image to display next to node
                    v_actionTree.SelectedImageKey = "MacroAction.png"
                    newNode.Nodes.Add(v_actionTree)                                         'This action is loaded under the root node (SubTree).
                    ' After the clear, ADD returns IDs 1, 2, 3 in turn for a macro's actions, so
                    ' the ActionID written into v_ID equals v_IDX and the node Name matches the
                    ' stored key. This holds as long as no two macros in the list share a name.
                    msNonQueryScheduleAction("ADD",
                                             CurrentNetwork.Name,
                                             m_SelectedNode.Tag.CFLinkID,
                                             SCHEDULER_TYPE.MACRO,
                                             v_Schmacro.name,
                                             v_ID,
                                             v_IDX,
                                             v_Action.delay,
                                             v_Action.command)
                    v_IDX += 1
                Next
            Next

            ' Holiday macros follow the same pattern. Each action's repeats value is stored in the
            ' DelayRepeats column.
            For Each v_SchHolidayMacro As SchHolidayMacro In m_Schedules.holiday_macros
                Dim newNode As New TreeNode                                                 'Create a new Tree Node
                newNode.Text = v_SchHolidayMacro.name
                newNode.Name = v_SchHolidayMacro.name
                newNode.ImageKey = "Macro.png"
                newNode.SelectedImageKey = "Macro.png"
                treeHolMacro.Nodes.Add(newNode)

                msNonQueryScheduleMacro("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, SCHEDULER_TYPE.HOLIDAY, v_SchHolidayMacro.name)
                Dim v_IDX As Integer = 1
                Dim v_ID As Integer
                For Each v_HolidayAction As SchHolidayAction In v_SchHolidayMacro.actions   'Loop through Action Table

                    Dim v_actionTree As New TreeNode
                    v_actionTree.Name = v_IDX.ToString
                    v_actionTree.Text = mfFormatHolActionNode(v_HolidayAction.repeats, v_HolidayAction.command)
                    v_actionTree.ImageKey = "MacroAction.png"                               'Image to display next to node
                    v_actionTree.SelectedImageKey = "MacroAction.png"
                    newNode.Nodes.Add(v_actionTree)                                         'This action is loaded under the root node (SubTree).
                    msNonQueryScheduleAction("ADD",
                                             CurrentNetwork.Name,
                                             m_SelectedNode.Tag.CFLinkID,
                                             SCHEDULER_TYPE.HOLIDAY,
                                             v_SchHolidayMacro.name,
                                             v_ID,
                                             v_IDX,
                                             v_HolidayAction.repeats,
                                             v_HolidayAction.command)
                    v_IDX += 1
                Next
            Next

            'Loop through all scheduler objects
            For Each v_Scheduler As Scheduler In m_Schedules.schedulers
                ' Each scheduler fills a grid row in the same column order that msSCHDisplay uses.
                dgvSCH.Rows.Add(v_Scheduler.name,
                                mfGetName("SCHEDULETYPE", v_Scheduler.COMMON_SCH_Type),
                                mfGetName("ACTIONTYPE", v_Scheduler.type),
                                v_Scheduler.action_data,
                                v_Scheduler.COMMON_StartDate,
                                v_Scheduler.COMMON_StartTime,
                                v_Scheduler.COMMON_SCH_Enable)

                ' The whole Scheduler object is passed on so that its fields can become a Schedule
                ' row.
                msNonQuerySchedule("ADD-OBJECT",
                                   CurrentNetwork.Name,
                                   m_SelectedNode.Tag.CFLinkID,
                                   v_Scheduler.name, Nothing, Nothing, v_Scheduler)

            Next
            ' Marks every row as unchanged, so that row-state tracking afterwards reflects only
            ' edits made after this load.
            m_DSSchedules.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Sets the scheduler progress bar, marshalling to the UI thread when needed.
    ''' </summary>
    Private Sub UpdateProgressBarSCH(ByVal newVal As Integer, Optional ByVal max As Integer = 0)
        If Me.InvokeRequired Then
            Dim CB = New UpdateProgressBarSCHDelegate(AddressOf UpdateProgressBarSCH)
            Me.Invoke(CB, New Object() {newVal, max})
        Else
            ' A max of 0 means the current Maximum is kept.
            If max <> 0 Then
                pgbSCHStatus.Maximum = max
            End If
            ' Maximum is set before Value because Value must lie within the range. For example,
            ' going from a Maximum of 10 to newVal 50 with max 100 only works in this order.
            pgbSCHStatus.Value = newVal
        End If
    End Sub

#End Region


End Class
