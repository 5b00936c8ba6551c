' Loads, edits, validates, saves, clears, backs up and restores the IR rules and macros of the
' device held in m_SelectedNode.Tag. Rules come in from a device query or a backup file as
' m_IRRules, and msIRRLSDisplayFromDevice copies them into the macro tree, the rule grid and the
' Macro, Action and Rule tables of m_DSIRRules. Save and Backup run the reverse path: they check
' the dataset rows for the current network and device, rebuild m_IRRules from them, and turn it
' into records with CFIRRLSBuilder.getBytes. Save hands the records to a background thread, and
' Backup writes them to a text file. The m_Querying and m_Saving flags, together with the disabled
' Refresh and Save buttons, keep a query or save from starting while another runs.
Imports SystemCommander.CrestronDatabase
Imports SystemCommander.VariableDBExtensions.frmConfig
Imports System.Data.SqlClient
Imports IxdeNex
Imports System.IO
Imports System.IO.IsolatedStorage
Imports NotificationWindow
Imports SystemCommander.CommonCode

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    'IR Rules


    Private Sub msIRRLSDisplayFromDevice()

        Dim actionIndex As Integer

        ' When called from a worker thread, the method re-invokes itself synchronously on the
        ' form's thread, because the tree, grid and buttons below may only be touched there.
        If Me.InvokeRequired Then

            Dim d As New msIRRLSDisplayFromDeviceDelegate(AddressOf msIRRLSDisplayFromDevice)
            Me.Invoke(d)

        Else

            ' The tree is about to be rebuilt with nothing selected, so buttons that act on a
            ' selected macro or action are turned off.
            btnAddIRAction.Enabled = False
            btnEditIRMacro.Enabled = False
            btnRemoveIRMacro.Enabled = False
            btnDuplicateIRMacro.Enabled = False
            btnMoveUpIRMacro.Enabled = False
            btnMoveDownIRMacro.Enabled = False

            treeIRMacros.Nodes.Clear()
            dgvIRR.Rows.Clear()

            ' Existing dataset rows for this network and device are removed first, so reloading
            ' replaces the device's data instead of adding duplicate macro, action and rule rows.
            msNonQueryIRAction("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", 0, 0, 0, "")
            msNonQueryIRMacro("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "")
            msNonQueryIRRule("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", IxdeNex.IRPORT_NO.PORT01, "", IxdeNex.ACTION_TYPE.MACRO, "")

            Dim macroNode As TreeNode

            ' Each macro becomes a top-level tree node whose Name is the macro name, plus one
            ' Macro row, so tree nodes and dataset rows share the same key.
            For Each macro As IxdeNex.IRMacro In m_IRRules.macros

                macroNode = New TreeNode

                With macroNode
                    .Text = macro.name
                    .Name = macro.name
                    .ImageKey = "Macro.png"
                    .SelectedImageKey = "Macro.png"
                End With

                treeIRMacros.Nodes.Add(macroNode)
                msNonQueryIRMacro("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, macro.name)

                ' The sequence restarts at 1 for every macro. A macro with three actions gets
                ' child nodes named "1", "2" and "3" and ActionSeq values 1 to 3, and Save and
                ' Backup later re-sort by that value.
                Dim actionSeq As Integer = 1
                Dim actionNode As TreeNode

                For Each action As IxdeNex.IRMacroAction In macro.actions

                    actionNode = New TreeNode

                    actionNode.Name = actionSeq.ToString
                    actionNode.Text = mfFormatActionNode(action.delay, action.command)
                    actionNode.ImageKey = "MacroAction.png"
                    actionNode.SelectedImageKey = "MacroAction.png"

                    macroNode.Nodes.Add(actionNode)
                    msNonQueryIRAction("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, macro.name, actionIndex, actionSeq, action.delay, action.command)

                    actionSeq = actionSeq + 1
                Next

            Next

            ' The grid shows readable port and action-type strings, while the Rule row stores the
            ' raw port and type values that Save passes back into IRRule.
            For Each rule As IxdeNex.IRRule In m_IRRules.irrules
                dgvIRR.Rows.Add(rule.name, getIRPortName(rule.port), rule.ircode_str, GetIRRuleActionTypeString(rule.type), rule.action_data)
                msNonQueryIRRule("ADD", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, rule.name, rule.port, rule.ircode_str, rule.type, rule.action_data)
            Next

            ' The freshly loaded rows are marked unchanged, so the dataset treats the device
            ' contents as its baseline.
            m_DSIRRules.AcceptChanges()

        End If

    End Sub

    ''' <summary>
    ''' Sets the save/load progress bar and, when max is not zero, its maximum first. A max of 0
    ''' keeps the current maximum.
    ''' </summary>
    Private Sub UpdateProgressBarIRRLS(ByVal newVal As Integer, Optional ByVal max As Integer = 0)

        If Me.InvokeRequired Then
            Dim d As New UpdateProgressBarIRRLSDelegate(AddressOf UpdateProgressBarIRRLS)
            ' Both arguments are forwarded so the UI-thread call receives the same max, including
            ' 0.
            Me.Invoke(d, newVal, max)
        Else
            If max <> 0 Then
                Me.pgbIRRStatus.Maximum = max
            End If

            ' ProgressBar.Value throws if set above Maximum, so the value is clamped. With Maximum
            ' 100, newVal 120 gives Value 100, and newVal 40 gives 40.
            If Me.pgbIRRStatus.Maximum >= newVal Then
                Me.pgbIRRStatus.Value = newVal
            Else
                Me.pgbIRRStatus.Value = Me.pgbIRRStatus.Maximum
            End If

        End If
    End Sub

    ''' <summary>
    ''' Validates the dataset rows for this device, rebuilds m_IRRules from them, converts it to
    ''' records, and starts SaveIRRLS on a background thread with the device ID. Any failed check
    ''' returns before any flag, button or thread is changed.
    ''' </summary>
    Private Sub btnIRRSave_Click(sender As System.Object, e As System.EventArgs) Handles btnIRRSave.Click

        ' Every filter in this method selects rows by network name and device ID, so other
        ' devices' rows in the shared dataset are ignored.
        Dim qMatchesArray As DataRow() = m_DSIRRules.Tables("Macro").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'")
        Dim qMatches As DataTable
        Dim qMacroMatchesArray As DataRow()
        Dim qRuleMatchesArray As DataRow()

        Dim pMacro As Object 'DataRow
        Dim pMacroName As Object

        Dim n As Object 'DataRow
        Dim i As Object

        'First check if all macros have at least one Action assigned
        If m_DSIRRules.Tables("Macro").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'").Length > 0 Then
            qMatches = m_DSIRRules.Tables("Macro").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'").CopyToDataTable
            For Each pMacro In qMatches.Rows
                ' Single quotes in macro names are doubled for the Select expression. A name such
                ' as O'Neil becomes 'O''Neil' in the filter, so the quote does not end the string
                ' literal.
                qMacroMatchesArray = m_DSIRRules.Tables("Action").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & "AND MacroName = '" & Replace(pMacro("MacroName"), "'", "''") & "'", "ActionSeq ASC")
                If qMacroMatchesArray.Length = 0 Then
                    MessageBox.Show("Macro '" & pMacro("MacroName") & "' must contain Actions !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    treeIRMacros.Focus()
                    Exit Sub
                End If
            Next
        End If

        'Then check if there's at least one Rule assigned
        qMatchesArray = m_DSIRRules.Tables("Rule").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'")
        ' At least one rule is required, even when macros with actions exist.
        If qMatchesArray.Length = 0 Then
            MessageBox.Show("Rules entry is empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgvIRR.Focus()
            Exit Sub
        End If

        'And finally, create a new IRRuleColection from the data sets        
        m_IRRules = New IxdeNex.IRRuleCollection

        'Load macros with their actions
        If m_DSIRRules.Tables("Macro").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'").Length > 0 Then

            qMatches = m_DSIRRules.Tables("Macro").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'").CopyToDataTable
            Dim view As New DataView(qMatches)
            ' Distinct macro names are taken, so a name stored in more than one Macro row still
            ' produces one IRMacro.
            Dim distinctValues As DataTable = view.ToTable(True, "MacroName")

            For Each pMacroName In distinctValues.Rows

                Dim pMacro2 As New IxdeNex.IRMacro(pMacroName("MacroName"))
                ' Actions are ordered by ActionSeq, so each macro's actions keep the order shown
                ' in the tree.
                qMacroMatchesArray = m_DSIRRules.Tables("Action").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & "AND MacroName = '" & Replace(pMacroName("MacroName"), "'", "''") & "'", "ActionSeq ASC")
                For i = 0 To qMacroMatchesArray.Length - 1
                    ' IRMacroAction takes the command first and the delay second, the reverse of
                    ' the order used for the tree node text.
                    pMacro2.actions.Add(New IxdeNex.IRMacroAction(qMacroMatchesArray(i).Item("Command"), qMacroMatchesArray(i).Item("Delay")))
                Next
                m_IRRules.macros.Add(pMacro2)

            Next

        End If


        'Load Rules
        qRuleMatchesArray = m_DSIRRules.Tables("Rule").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'")
        For i = 0 To qRuleMatchesArray.Length - 1
            ' Columns map positionally to IRRule's name, port, IR code, action type and action
            ' data.
            m_IRRules.irrules.Add(New IxdeNex.IRRule(qRuleMatchesArray(i).Item("RuleName"), qRuleMatchesArray(i).Item("IRPort"), qRuleMatchesArray(i).Item("IRCode"), qRuleMatchesArray(i).Item("ActionType"), qRuleMatchesArray(i).Item("ActionData")))
        Next

        'Try to convert to RLS format to see if the data in the data grid is valid
        m_IRRLSArray = Nothing

        Try
            ' The conversion also acts as validation. An invalid IR code surfaces here as an
            ' exception or a Nothing result, and either one stops the save.
            m_IRRLSArray = IxdeNex.CFIRRLSBuilder.getBytes(m_IRRules)
        Catch ex As Exception
            MsgBox("An error occured when processing the IR Rule data. Please make sure your IR codes are valid." & _
                   Environment.NewLine & _
                   ex.ToString)
            Exit Sub
        End Try

        If m_IRRLSArray Is Nothing Then
            'Something nasty happened
            MessageBox.Show("An error occured when processing the IR Rule data. Please make sure your IR codes are valid.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The built records are copied one by one into m_IRRLSRecord, which holds them for the
        ' save that follows.
        m_IRRLSRecord.Clear()

        For Each n In m_IRRLSArray
            m_IRRLSRecord.Add(n)
        Next

        ' The flags are set and Refresh/Save are disabled before the thread starts, so no second
        ' save or refresh can begin while this one runs.
        m_Saving = True
        m_SaveDone = False

        btnIRRRefresh.Enabled = False
        btnIRRSave.Enabled = False

        pgbIRRStatus.Value = 0
        pgbIRRStatus.Visible = True

        ' Removing before adding leaves exactly one subscription, so repeated saves do not run
        ' FinishIRRLSSaveHandler several times.
        RemoveHandler FinishIRRLSSave, AddressOf FinishIRRLSSaveHandler
        AddHandler FinishIRRLSSave, AddressOf FinishIRRLSSaveHandler

        m_SaveThread = New Threading.Thread(AddressOf SaveIRRLS)

        ' A background thread does not keep the process alive if the form closes during a save.
        m_SaveThread.IsBackground = True
        m_SaveThread.Start(m_SelectedNode.Tag.CFLinkID)


    End Sub

    ''' <summary>
    ''' Clears the displayed rules, resets the query state and received text, and starts QueryIRRLS
    ''' on a background thread for the selected device. FinishIRRLSQueryHandler is subscribed
    ''' exactly once for the result.
    ''' </summary>
    Private Sub msIRRLSRefresh()

        dgvIRR.Rows.Clear()
        treeIRMacros.Nodes.Clear()

        m_FirstRecordRead = False
        m_Querying = True
        m_QueryDone = False
        m_IRRLSString = ""

        btnIRRRefresh.Enabled = False
        btnIRRSave.Enabled = False

        pgbIRRStatus.Value = 0
        pgbIRRStatus.Visible = True

        RemoveHandler FinishIRRLSQuery, AddressOf FinishIRRLSQueryHandler
        AddHandler FinishIRRLSQuery, AddressOf FinishIRRLSQueryHandler

        m_QueryThread = New Threading.Thread(AddressOf QueryIRRLS)

        m_QueryThread.IsBackground = True
        m_QueryThread.Start(m_SelectedNode.Tag.CFLinkID)

    End Sub
    Private Sub btnIRRRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnIRRRefresh.Click

        ' A click during a running query is ignored, so only one query thread runs at a time.
        If Not m_Querying Then
            msIRRLSRefresh()
        End If

    End Sub

    Private Sub btnIRRClear_Click(sender As System.Object, e As System.EventArgs) Handles btnIRRClear.Click

        ' No is the default button, so pressing Enter does not wipe the rules.
        Dim rv = MessageBox.Show("All IR Rules and Macros will be cleared from memory and device." & vbNewLine & _
                         "Are you sure to Clear ?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        If rv = Windows.Forms.DialogResult.Yes Then
            ' The dataset rows are removed in the same order as in msIRRLSDisplayFromDevice:
            ' actions, then macros, then rules. The placeholder port, type and zero values are
            ' passed only to fill the parameters of a CLEAR-DEVICE call.
            msNonQueryIRAction("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", 0, 0, 0, "")
            msNonQueryIRMacro("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "")
            msNonQueryIRRule("CLEAR-DEVICE", CurrentNetwork.Name, m_SelectedNode.Tag.CFLinkID, "", IxdeNex.IRPORT_NO.PORT01, "", IxdeNex.ACTION_TYPE.MACRO, "")
            dgvIRR.Rows.Clear()
            treeIRMacros.Nodes.Clear()
            ' After the local data is cleared, the CCFXRRD command addressed to this device is
            ' sent, so the rules are also removed on the device itself.
            SendToCFLink(BuildCFLinkCommand(m_SelectedNode.Tag.CFLinkID, "CCFXRRD", ""), False)
        End If
    End Sub


    ''' <summary>
    ''' Runs the same checks and rebuild as Save, but writes the records to a user-chosen .cfirrls
    ''' text file instead of sending them.
    ''' </summary>
    Private Sub btnIRRBackup_Click(sender As System.Object, e As System.EventArgs) Handles btnIRRBackup.Click

        If dgvIRR.Rows.Count = 0 Then
            MsgBox("There are currently no rules defined. Backup was aborted.")
            Exit Sub
        End If

        Dim cLinkDevice As DeviceBase = DirectCast(m_SelectedNode.Tag, DeviceBase)

        ' The default name is model, hex device ID, serial number and today's date. Slashes in the
        ' short date are replaced with dashes because a slash cannot appear in a file name.
        dlgSaveDialog.FileName = cLinkDevice.Model & "_" & Integer2HexString(cLinkDevice.CFLinkID) & "_" & cLinkDevice.SerialNo & "_" & Today.ToShortDateString.Replace("/", "-") & ".cfirrls"
        dlgSaveDialog.Filter = "CF IR Rules Backup|*.cfirrls"

        If dlgSaveDialog.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' The filter and file name are reset after use because the dialog is shared, so the next
        ' use does not inherit them.
        dlgSaveDialog.Filter = ""

        Dim fName As String = dlgSaveDialog.FileName
        dlgSaveDialog.FileName = ""

        Dim qMatchesArray As DataRow()
        Dim qMatches As DataTable
        Dim qMacroMatchesArray As DataRow()
        Dim qRuleMatchesArray As DataRow()

        Dim pMacro As Object 'DataRow
        Dim pMacroName As Object

        'First check if all macros have at least one Action assigned
        If m_DSIRRules.Tables("Macro").Select("NetworkName = '" + CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'").Length > 0 Then
            qMatches = m_DSIRRules.Tables("Macro").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'").CopyToDataTable
            For Each pMacro In qMatches.Rows
                qMacroMatchesArray = m_DSIRRules.Tables("Action").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & "AND MacroName = '" & Replace(pMacro("MacroName"), "'", "''") & "'", "ActionSeq ASC")
                If qMacroMatchesArray.Length = 0 Then
                    MessageBox.Show("Macro '" & pMacro("MacroName") & "' must contain Actions !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    treeIRMacros.Focus()
                    Exit Sub
                End If
            Next
        End If

        'Then check if there's at least one Rule assigned
        qMatchesArray = m_DSIRRules.Tables("Rule").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'")
        If qMatchesArray.Length = 0 Then
            MessageBox.Show("Rules entry is empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgvIRR.Focus()
            Exit Sub
        End If

        'And finally, create a new IRRuleColection from the data sets
        m_IRRules = New IxdeNex.IRRuleCollection

        'Load macros with their actions
        If m_DSIRRules.Tables("Macro").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'").Length > 0 Then

            qMatches = m_DSIRRules.Tables("Macro").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'").CopyToDataTable
            Dim view As New DataView(qMatches)
            Dim distinctValues As DataTable = view.ToTable(True, "MacroName")

            For Each pMacroName In distinctValues.Rows

                Dim pMacro2 As New IxdeNex.IRMacro(pMacroName("MacroName"))
                qMacroMatchesArray = m_DSIRRules.Tables("Action").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'" & "AND MacroName = '" & Replace(pMacroName("MacroName"), "'", "''") & "'", "ActionSeq ASC")
                For i As Integer = 0 To qMacroMatchesArray.Length - 1
                    pMacro2.actions.Add(New IxdeNex.IRMacroAction(qMacroMatchesArray(i).Item("Command"), qMacroMatchesArray(i).Item("Delay")))
                Next
                m_IRRules.macros.Add(pMacro2)

            Next

        End If


        'Load Rules
        qRuleMatchesArray = m_DSIRRules.Tables("Rule").Select("NetworkName = '" & CurrentNetwork.Name & "'" & " AND DeviceID = '" & m_SelectedNode.Tag.CFLinkID & "'")
        For i As Integer = 0 To qRuleMatchesArray.Length - 1
            m_IRRules.irrules.Add(New IxdeNex.IRRule(qRuleMatchesArray(i).Item("RuleName"), qRuleMatchesArray(i).Item("IRPort"), qRuleMatchesArray(i).Item("IRCode"), qRuleMatchesArray(i).Item("ActionType"), qRuleMatchesArray(i).Item("ActionData")))
        Next

        'Try to convert to RLS format to see if the data in the data grid is valid
        m_IRRLSArray = Nothing

        Try
            ' Unlike Save, the catch does not exit. m_IRRLSArray was set to Nothing first, so the
            ' check below stops the backup after a failed conversion.
            m_IRRLSArray = IxdeNex.CFIRRLSBuilder.getBytes(m_IRRules)
        Catch ex As Exception
            MsgBox("An error occured when processing the IR Rule data. Please make sure your IR codes are valid." & _
                   Environment.NewLine & _
                   ex.ToString)
        End Try

        If m_IRRLSArray Is Nothing Then
            'Something nasty happened
            MessageBox.Show("An error occured when processing the IR Rule data. Please make sure your IR codes are valid.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            ' The first and last records are dropped before writing. With 5 records, lines starts
            ' as 4 slots and receives records 1 to 4. ReDim Preserve then shrinks it to 3 slots,
            ' keeping records 1 to 3.
            Dim lines(m_IRRLSArray.Length - 2) As String
            Array.Copy(m_IRRLSArray, 1, lines, 0, m_IRRLSArray.Length - 1)
            ReDim Preserve lines(lines.Length - 2)

            ' Each remaining record becomes one line of the file. Restore strips the line breaks
            ' and parses the text as a single string.
            File.WriteAllLines(fName, lines)
            MsgBox("IR Rules data has been successfully backed up.")
        Catch ex As Exception
            MsgBox("Error saving IR rules backup file. See the log for details.")
            WriteToLog("IR Rules Backup Error: " & ex.ToString, True)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation, loads a backup file into m_IRRules and displays it. Nothing is sent
    ''' to the device until Save is clicked.
    ''' </summary>
    Private Sub btnIRRRestore_Click(sender As System.Object, e As System.EventArgs) Handles btnIRRRestore.Click

        If MsgBox("Restoring IR rules will clear any IR rules that are currently being configured." & Environment.NewLine & _
                  "Are you sure you want to continue?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            dlgOpenFile.Filter = "CF IR Rules Backups|*.cfirrls"

            If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then

                dgvIRR.Rows.Clear()
                treeIRMacros.Nodes.Clear()

                ' The same query state as a refresh is set, so other code sees a load in progress
                ' while the file is parsed.
                m_FirstRecordRead = False
                m_Querying = True
                m_QueryDone = False
                m_IRRLSString = ""

                btnIRRRefresh.Enabled = False
                btnIRRSave.Enabled = False

                pgbIRRStatus.Value = 0
                pgbIRRStatus.Visible = True

                Dim fName As String = dlgOpenFile.FileName

                Try
                    Dim fileData As String = File.ReadAllText(fName)
                    ' Removing all CR and LF characters joins the lines into one string. A file
                    ' holding "A", CR LF, "B", CR LF is parsed as "AB".
                    fileData = fileData.Replace(vbCr, "").Replace(vbLf, "")

                    'We have this flavor of function from the IxdeNex module
                    'which takes a single data string.
                    m_IRRules = IxdeNex.CFIRRLSBuilder.fromBytes(fileData)

                    ' Both buttons are enabled again after a successful parse. On failure only
                    ' Refresh is.
                    btnIRRRefresh.Enabled = True
                    btnIRRSave.Enabled = True

                    ' The call happens on the UI thread, so the display runs directly, and it must
                    ' follow the parse because it reads m_IRRules.
                    msIRRLSDisplayFromDevice()
                    m_Querying = False

                    MsgBox("IR Rule data has been successfully loaded. If you want to save these IR rules to the hardware device memory, click the 'Save To Device' button.")
                Catch ex As Exception
                    ' The query flag is cleared on failure too, otherwise the Refresh button
                    ' handler would ignore every later click.
                    m_Querying = False
                    MsgBox("Error restoring IR rules from backup file. See the log for details.")
                    WriteToLog("IR Rules Restore Error: " & ex.ToString, True)
                    btnIRRRefresh.Enabled = True
                End Try

            End If

            ' The filter is reset whether or not a file was chosen, since the open dialog is
            ' shared with other features.
            dlgOpenFile.Filter = ""

        End If

    End Sub

End Class
