' Runs the IR tab of the configuration form: it reads the IR files stored on a selected CFLink
' device into a tree and writes the tree's files back. Refresh and Save look up the device's
' CFLink ID from the selected node's model and start a background thread (QueryIRR or SaveIRR).
' That thread exchanges QCFXIRR or CCFXIRW commands, waits on AckWait for each reply with retries
' and reports progress through UpdateProgressBarIRM. When it ends it raises an event whose handler
' runs on the UI thread, stops the worker, restores the buttons and, after a completed query,
' parses m_IRFileRecord into IRFile objects shown in treeIRM. The tree has one top-level node per
' device ID with one child per IR function.
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "IRM_TAB"
    Private Sub btnIRMRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIRMRefresh.Click
        treeIRM.Nodes.Clear()
        ' Resets the query flags and empties both collections so records from an earlier query are
        ' not mixed with the new ones.
        m_FirstRecordRead = False
        m_Querying = True
        m_QueryDone = False
        m_IRFile.Clear()
        m_IRFileRecord.Clear()
        ' Both buttons stay disabled until the finish handler runs or the device lookup fails.
        ' This keeps a query and a save from sharing m_IRFileRecord and AckWait at the same time.
        Me.btnIRMRefresh.Enabled = False
        Me.btnIRMSave.Enabled = False
        pgbIRMStatus.Value = 0
        pgbIRMStatus.Visible = True
        Dim v_CFLinkID As Integer
        Try

            ' Picks the CFLink ID by the selected node's model: "IRBlaster", "CFMini" and "CFSOLO"
            ' map to their own device objects, and any other model falls through to m_MOD4.
            If m_SelectedNode.Tag.Model = "IRBlaster" Then
                v_CFLinkID = m_IRBlaster.CFLinkID
            ElseIf m_SelectedNode.Tag.Model = "CFMini" Then
                v_CFLinkID = m_CFMini.CFLinkID
            ElseIf m_SelectedNode.Tag.Model = "CFSOLO" Then
                v_CFLinkID = m_CFSolo.CFLinkID
            Else
                v_CFLinkID = m_MOD4.CFLinkID
            End If
        Catch ex As Exception
            ' Reached if the selected node, its Tag or the matching device object cannot be read;
            ' the buttons and progress bar are put back because no thread will raise the finish
            ' event.
            MsgBox("An error has occured communicating with the selected device. Please rescan your CFLink network.")
            Me.btnIRMRefresh.Enabled = True
            Me.btnIRMSave.Enabled = True
            pgbIRMStatus.Visible = False
            Exit Sub
        End Try
        ' Removing before adding keeps exactly one subscription, so repeated clicks do not run the
        ' finish handler once per earlier click.
        RemoveHandler FinishIRRQuery, AddressOf FinishIRRQueryHandler
        AddHandler FinishIRRQuery, AddressOf FinishIRRQueryHandler
        m_QueryThread = New Threading.Thread(AddressOf QueryIRR)
        m_QueryThread.IsBackground = True

        ' The CFLink ID is passed as the thread's start argument and arrives in QueryIRR as its
        ' parameter.
        m_QueryThread.Start(v_CFLinkID)
    End Sub
    Private Sub btnIRMSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIRMSave.Click
        m_Saving = True
        m_SaveDone = False
        Me.btnIRMRefresh.Enabled = False
        Me.btnIRMSave.Enabled = False
        pgbIRMStatus.Value = 0
        pgbIRMStatus.Visible = True
        Dim v_CFLinkID As Integer

        ' Uses the same model-to-device mapping as the refresh button.
        If m_SelectedNode.Tag.Model = "IRBlaster" Then
            v_CFLinkID = m_IRBlaster.CFLinkID
        ElseIf m_SelectedNode.Tag.Model = "CFMini" Then
            v_CFLinkID = m_CFMini.CFLinkID
        ElseIf m_SelectedNode.Tag.Model = "CFSOLO" Then
            v_CFLinkID = m_CFSolo.CFLinkID
        Else
            v_CFLinkID = m_MOD4.CFLinkID
        End If

        RemoveHandler FinishIRMSave, AddressOf FinishIRMSaveHandler
        AddHandler FinishIRMSave, AddressOf FinishIRMSaveHandler
        m_SaveThread = New Threading.Thread(AddressOf SaveIRR)
        m_SaveThread.IsBackground = True
        m_SaveThread.Start(v_CFLinkID)

    End Sub
    ''' <summary>
    ''' Refills the port list and, for MOD4 devices, the slot list; slots come only from modules
    ''' whose ModuleType is "IR", and the test group is hidden when a MOD4 has none.
    ''' </summary>
    Private Sub msIRMInitIRPort(ByVal v_Node As TreeNode, ByVal v_NumPorts As Integer)
        txtIRMFunction.Text = ""
        treeIRM.Nodes.Clear()
        cboIRMSlot.Items.Clear()
        cboIRMPort.Items.Clear()
        gbIRMFileInfo.Visible = False
        gbIRMPortTest.Visible = False
        If v_Node.Tag.Model = "DIN-MOD4" Or v_Node.Tag.Model = "MOD4" Then
            Dim v_IR_Found As Boolean = 0
            For Each Module_Mod4 As DeviceModuleBase In m_MOD4.Modules
                If Module_Mod4.ModuleType = "IR" Then
                    cboIRMSlot.Items.Add(Module_Mod4.ModuleNumber)
                    v_IR_Found = 1
                End If
            Next

            If v_IR_Found Then
                gbIRMPortTest.Visible = 1
                cboIRMSlot.SelectedIndex = 0
                lblIRMSlot.Visible = 1
                cboIRMSlot.Visible = 1
            Else
                gbIRMPortTest.Visible = 0
            End If

            For v_counter = 1 To v_NumPorts
                ' Port names are zero-padded to two digits, so 3 ports give P01, P02, P03 and port
                ' 12 stays P12.
                cboIRMPort.Items.Add("P" & v_counter.ToString.PadLeft(2, "0"))
            Next
            cboIRMPort.SelectedIndex = 0
        Else
            gbIRMPortTest.Visible = 1
            lblIRMSlot.Visible = 0
            cboIRMSlot.Visible = 0
            For v_counter = 1 To v_NumPorts
                cboIRMPort.Items.Add("P" & v_counter.ToString.PadLeft(2, "0"))
            Next
            cboIRMPort.SelectedIndex = 0
        End If
    End Sub
    Private Sub msIRMTreeAddNode(v_IRFile As IxdeNex.IRFile)
        ' Calls from a worker thread are re-run on the UI thread, because tree nodes can only be
        ' changed there.
        If Me.InvokeRequired Then
            Dim d As New msIRMTreeAddNodeDelegate(AddressOf msIRMTreeAddNode)
            Me.Invoke(d, New Object() {v_IRFile})
        Else
            Dim newNodeIRM As TreeNode = New TreeNode
            newNodeIRM.Text = v_IRFile.Manufacturer & ", " & v_IRFile.DeviceModel & ", " & v_IRFile.DeviceID
            newNodeIRM.Name = v_IRFile.DeviceID
            newNodeIRM.Tag = v_IRFile

            ' Top-level nodes are keyed by DeviceID, so a second file with the same device ID is
            ' ignored rather than added twice.
            Dim FoundNodes() As TreeNode = treeIRM.Nodes.Find(newNodeIRM.Name, False)
            If FoundNodes.Length > 0 Then
                Exit Sub
            Else
                ' A file with no FileName is shown green; saving it to a .cfir file turns it
                ' black.
                If v_IRFile.FileName = "" Then
                    newNodeIRM.ForeColor = Color.Green
                Else
                    newNodeIRM.ForeColor = Color.Black
                End If
                treeIRM.Nodes.Add(newNodeIRM)

                For Each Function_IR As IxdeNex.IRFunction In v_IRFile.IRFunctions
                    Dim newFunctionNode As TreeNode = New TreeNode
                    newFunctionNode.Text = Function_IR.FunctionID
                    newFunctionNode.Name = newFunctionNode.Text
                    ' Function nodes carry the parent's IRFile as their Tag, so selecting a
                    ' function still fills the file detail fields.
                    newFunctionNode.Tag = v_IRFile

                    FoundNodes = treeIRM.Nodes.Find(newNodeIRM.Name, False)

                    If FoundNodes.Length > 0 Then
                        FoundNodes(0).Nodes.Add(newFunctionNode)
                    End If
                Next

            End If
        End If
    End Sub
    Private Sub treeIRM_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeIRM.AfterSelect
        Try
            ' sender and Tag are used late-bound; any failure reading them is swallowed by the
            ' empty Catch below.
            If sender.SelectedNode Is Nothing Then
                btnIRMRemove.Enabled = False
                gbIRMFileInfo.Visible = False
                Exit Sub
            End If
            m_SelectedNodeIRM = sender.SelectedNode
            IRMAssignContextMenu()
            txtIRMDeviceID.Text = m_SelectedNodeIRM.Tag.DeviceID
            txtIRMDeviceModel.Text = m_SelectedNodeIRM.Tag.DeviceModel
            txtIRMManufacturer.Text = m_SelectedNodeIRM.Tag.Manufacturer
            txtIRMRemoteModel.Text = m_SelectedNodeIRM.Tag.RemoteModel
            txtIRMDescription.Text = m_SelectedNodeIRM.Tag.Description
            txtIRMFilename.Text = m_SelectedNodeIRM.Tag.FileName

            ' Only top-level (file) nodes can be removed; a function node also shows its function
            ' ID.
            If sender.SelectedNode.Level = 0 Then
                btnIRMRemove.Enabled = True
                gbIRMFileInfo.Visible = True
            Else
                txtIRMFunction.Text = m_SelectedNodeIRM.Text
                btnIRMRemove.Enabled = False
                gbIRMFileInfo.Visible = True
            End If

        Catch ex As Exception
        Finally
        End Try
    End Sub
    Public Sub IRMAssignContextMenu()
        If m_SelectedNodeIRM Is Nothing Then
            Me.treeIRM.ContextMenuStrip = Nothing
            Exit Sub
        End If
        If m_SelectedNodeIRM.Level = 0 Then
            treeIRM.ContextMenuStrip = Me.cmsIRM
            ' Edit is offered only when the file has a FileName to open.
            If m_SelectedNodeIRM.Tag.FileName = "" Then
                mnuIRMEditFile.Enabled = False
            Else
                mnuIRMEditFile.Enabled = True
            End If
        Else
            treeIRM.ContextMenuStrip = Nothing
        End If
    End Sub
    Private Sub mnuIRMRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIRMRemove.Click
        btnIRMRemove.PerformClick()
    End Sub
    Private Sub mnuIRMSaveCFIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIRMSaveCFIR.Click
        dlgSaveDialog.Title = "Save IR File As..."
        dlgSaveDialog.Filter = "CF IR files (*.cfir)|*.cfir|All files|*.*"
        If dlgSaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Filepath As String = dlgSaveDialog.FileName

            ' The IRFile in the node's Tag is converted to a device file and written to the chosen
            ' path.
            m_IRDeviceFile = ConvertIRFileToIRDeviceFile(m_SelectedNodeIRM.Tag)
            m_IRDeviceFile.Save(Filepath)
            m_SelectedNodeIRM.ForeColor = Color.Black
        End If
    End Sub
    Private Sub mnuIRMEditFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIRMEditFile.Click
        ' Process.Start opens the file with whatever program the system associates with it.
        If m_SelectedNodeIRM.Tag.FileName <> "" Then Process.Start(m_SelectedNodeIRM.Tag.FileName)
    End Sub
    Private Sub UpdateProgressBarIRM(ByVal newVal As Integer, Optional ByVal max As Integer = 0)
        If Me.InvokeRequired Then
            Dim d As New UpdateProgressBarIRMDelegate(AddressOf UpdateProgressBarIRM)
            Me.Invoke(d, New Object() {newVal, max})
        Else
            ' A max of 0 keeps the current Maximum, so callers pass 0 for ordinary progress steps.
            If max <> 0 Then
                Me.pgbIRMStatus.Maximum = max
            End If

            ' Clamps the value: with Maximum 11, a count of 14 is shown as 11 instead of going
            ' past the bar's range.
            If newVal > Me.pgbIRMStatus.Maximum Then
                newVal = Me.pgbIRMStatus.Maximum
            End If

            Me.pgbIRMStatus.Value = newVal

        End If
    End Sub
    Sub QueryIRR(ByVal CFLinkID As Integer)

        Try

            AckWait.Reset()
            SendToCFLink(CommonCode.BuildCFLinkCommand(CFLinkID, "QCFXIRR", "START"), False)

            ' No acknowledgement of START within five seconds ends the query at once.
            If AckWait.WaitOne(5000) = False Then
                GoTo FinishQuery
            End If

            ' The bar's range is the expected record count plus one, e.g. 10 records give a
            ' Maximum of 11.
            UpdateProgressBarIRM(0, m_NoofRecord + 1)
            Dim v_counter As Integer = 0
            Dim retryCounter As Integer = 0
            ' Each ACK asks the device for the next record; this loop only paces the exchange and
            ' counts replies, and runs while m_Querying stays True.
            Do While m_Querying
altReturnQCFXIRR:
                SendToCFLink(CommonCode.BuildCFLinkCommand(CFLinkID, "QCFXIRR", "ACK"), False)

                If AckWait.WaitOne(3000) = False Then
                    ' A record is sent at most six times (first try plus five retries, up to about
                    ' 18 seconds) before the query is abandoned.
                    If retryCounter < 5 Then
                        retryCounter += 1
                        GoTo altReturnQCFXIRR
                    Else
                        GoTo FinishQuery
                    End If
                End If

                ' The retry count is per record, so it restarts after every successful reply.
                retryCounter = 0
                v_counter += 1
                UpdateProgressBarIRM(v_counter, 0)
            Loop

        Catch ex As Exception
            ' The type check keeps an abort of this thread from showing an error box.
            If Not TypeOf ex Is Threading.ThreadAbortException Then MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
FinishQuery:
        ' This is reached on success, on timeout and after an error has been shown, so the
        ' buttons are always re-enabled.
        RaiseEvent FinishIRRQuery()
    End Sub

    Sub FinishIRRQueryHandler()
        Try
            If Me.InvokeRequired Then
                Dim d As New FinishIRRQueryDelegate(AddressOf FinishIRRQueryHandler)
                Me.Invoke(d)
            Else
                ' The worker is stopped here, after it has raised the event.
                m_QueryThread.Abort()
                Me.btnIRMRefresh.Enabled = True
                Me.btnIRMSave.Enabled = True
                pgbIRMStatus.Visible = False
                ' The received records are parsed and shown only when m_QueryDone has been set; a
                ' timed-out or failed query leaves the tree empty.
                If m_QueryDone = True Then

                    m_IRFile = IxdeNex.CFIRXBuilder.fromBytes(m_IRFileRecord)

                    For Each file As IxdeNex.IRFile In m_IRFile
                        msIRMTreeAddNode(file)
                    Next


                End If
            End If

        Catch ex As Exception
        Finally

        End Try

    End Sub

    '=============================== IRM save IRR
    Sub SaveIRR(ByVal CFLinkID As Integer)
        Dim ListOfSelectedIRFiles As List(Of IxdeNex.IRFile)
        Try
            m_IRFileRecord.Clear()
            ListOfSelectedIRFiles = msIRMSelectedIRFiles()
            ' Only the String elements of the builder's output are kept; each one becomes a single
            ' CCFXIRW payload.
            m_IRFileRecord = IxdeNex.CFIRXBuilder.getBytes(ListOfSelectedIRFiles).OfType(Of String).ToList
            Dim v_counter As Integer = 0
            Dim retryCounter As Integer = 0
            ' The bar's Maximum equals the number of records to send, so it fills exactly when the
            ' last one is acknowledged.
            UpdateProgressBarIRM(0, m_IRFileRecord.Count)
            AckWait.Reset()
            For Each singleEntry As String In m_IRFileRecord
altReturnCFXIRW:
                SendToCFLink(CommonCode.BuildCFLinkCommand(CFLinkID, "CCFXIRW", singleEntry), False)

                ' Same retry rule as the query: six sends per record, and exhausting them skips
                ' all remaining records.
                If AckWait.WaitOne(3000) = False Then
                    If retryCounter < 5 Then
                        retryCounter += 1
                        GoTo altReturnCFXIRW
                    Else
                        GoTo FinishSave
                    End If
                End If

                retryCounter = 0
                v_counter += 1
                UpdateProgressBarIRM(v_counter, 0)
            Next
            ' Waits up to one more second after the last record before raising the finish event.
            AckWait.WaitOne(1000)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
FinishSave:
        RaiseEvent FinishIRMSave()
    End Sub
    Private Function msIRMSelectedIRFiles() As List(Of IxdeNex.IRFile)
        If Me.InvokeRequired Then
            ' The tree is read on the UI thread; when called from the save thread, the call is
            ' re-run there through Invoke and its list returned.
            Return CType(Me.Invoke(New Func(Of List(Of IxdeNex.IRFile))(AddressOf msIRMSelectedIRFiles)), List(Of IxdeNex.IRFile))
        End If
        Dim ListOfSelectedIRFiles As New List(Of IxdeNex.IRFile)
        For Each singleNode As TreeNode In treeIRM.Nodes
            ' Only top-level nodes are collected, so every file in the tree is saved, not just the
            ' selected one.
            If singleNode.Level = 0 Then
                ListOfSelectedIRFiles.Add(singleNode.Tag)
            End If
        Next
        Return ListOfSelectedIRFiles
    End Function
    Sub FinishIRMSaveHandler()
        If Me.InvokeRequired Then
            Dim d As New FinishIRMSaveDelegate(AddressOf FinishIRMSaveHandler)
            Me.Invoke(d)
        Else
            ' Stops the save thread, then restores the controls as the query handler does.
            m_SaveThread.Abort()
            Me.btnIRMRefresh.Enabled = True
            Me.btnIRMSave.Enabled = True
            pgbIRMStatus.Visible = False
        End If
    End Sub
#End Region
End Class
