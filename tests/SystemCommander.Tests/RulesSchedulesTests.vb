Imports System.Windows.Forms
Imports SystemCommander

''' <summary>
''' Through the main window against the device stand-in: rules, IR rules and
''' schedules are made with their dialogs, saved to a device and loaded back, backed up to a file
''' and restored; IR files are added, sent to a port and kept in the device's IR memory.
''' </summary>
Public Class RulesSchedulesTests
    Implements IClassFixture(Of ProgramWindow), IDisposable

    ''' <summary>
    ''' RelayOn and RelayOff are frames in the program's escaped text form, for device 04 with
    ''' command TRLYSET and data M2|P01:1 or M2|P01:0. The macro test below hears them as "&lt;- 04
    ''' TRLYSET M2|P01:1" and ":0".
    ''' </summary>
    Private Const RelayOn As String = "\xF2\x04\xF3TRLYSET\xF4M2|P01:1\xF5\xF5"
    Private Const RelayOff As String = "\xF2\x04\xF3TRLYSET\xF4M2|P01:0\xF5\xF5"
    ''' <summary>
    ''' IRCode is the code the IR rules match. The duplicated rule gets a second code by replacing
    ''' 0108 with 0109, so the two rules' codes differ.
    ''' </summary>
    Private Const IRCode As String = "0034030000100014006D0120001000FF00FF01080004010800FF00FF"
    Private ReadOnly p As ProgramWindow
    Private ReadOnly m As frmConfig
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own folder under the temp
    ''' path for backups and IR files.
    ''' </summary>
    Private ReadOnly files As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    Public Sub New(ByVal window As ProgramWindow)
        p = window
        m = window.Main
        IO.Directory.CreateDirectory(files)
        ' Mono's file dialogs open where the last one was left, which may be gone.
        p.Program.OnUi(Sub()
                 m.dlgOpenFile.InitialDirectory = files
                 m.dlgSaveDialog.InitialDirectory = files
             End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The delete is recursive, so the backups and .cfir files a test wrote go with the folder.
        IO.Directory.Delete(files, True)
    End Sub

    ''' <summary>Shows device's tab (Show) and clears what it shows with the clear buttons.</summary>
    Private Sub Cleared(ByVal device As String, ByVal tab As TabPage, ByVal refresh As Button, ParamArray ByVal clear() As Button)
        ' The tab counts as ready once refresh is enabled. All clear buttons are clicked in one UI
        ' call, in the order given.
        p.Show(device, tab, Function() refresh.Enabled)
        p.Program.OnUi(Sub() Array.ForEach(clear, Sub(b) b.PerformClick()))
    End Sub

    ''' <summary>Clicks button (Add Macro) and names the macro in the input box.</summary>
    Private Sub NewMacro(ByVal button As Button, ByVal name As String)
        ' The click goes through p.Later, not OnUi, so that the test thread stays free to answer
        ' the name box the click opens.
        p.Later(AddressOf button.PerformClick)
        ProgramWindow.Answer(p.Message("Enter Macro Name"), name)
    End Sub

    ''' <summary>Fills in frmMacroAction, opened by button or already open.</summary>
    Private Sub NewAction(ByVal button As Button, ByVal delay As Integer, ByVal command As String)
        ' With no button, the action dialog must already be open, as after NewMacro on the IR tab,
        ' which opens frmMacroAction for the macro's first action.
        If button IsNot Nothing Then p.Later(AddressOf button.PerformClick)
        ' The dialog must be shown before its fields are set, and they are set inside OnUi because
        ' the controls belong to the program's UI thread.
        Dim f = p.Window(Of frmMacroAction)()
        p.Program.OnUi(Sub()
                 f.txtDelayRepeat.Value = delay
                 f.txtCommand.Text = command
             End Sub)
        ' Close waits until the dialog is hidden, so the next step sees the new action in the
        ' tree.
        Close(f, f.btnOK)
    End Sub

    ''' <summary>
    ''' kind is the index in cboScheduleType; as the schedules test uses it, 0 gives Once Off, 1
    ''' Daily, 2 Weekly, 3 Monthly and 4 Holiday, as the Settings strings show.
    ''' </summary>
    Private Sub NewSchedule(ByVal name As String, ByVal kind As Integer, ByVal action As String, Optional ByVal settings As Action(Of frmSchedule) = Nothing)
        p.Later(AddressOf m.btnAddSchedule.PerformClick)
        Dim f = p.Window(Of frmSchedule)()
        p.Program.OnUi(Sub()
                 f.txtScheduleName.Text = name
                 f.cboScheduleType.SelectedIndex = kind
                 ' An action starting with "\x" is a frame typed directly and any other is a macro
                 ' name. For example, "Morning" selects the macro option and RelayOn selects a
                 ' command.
                 f.radActionTypeMacro.Checked = Not action.StartsWith("\x")
                 f.cboActionData.Text = action
                 ' settings runs last in the same UI call, so it can set the controls of the
                 ' schedule's own kind after the common fields.
                 If settings IsNot Nothing Then settings(f)
             End Sub)
        Close(f, f.btnOK)
    End Sub

    Private Sub Close(ByVal f As Form, ByVal button As Button)
        ' This serves OK and Cancel alike. The test waits on Visible, so a dialog that stays open
        ' leaves the wait unmet.
        p.Later(AddressOf button.PerformClick)
        ProgramWindow.WaitUntil(Function() Not f.Visible)
    End Sub

    ''' <summary>Clicks button and answers the message box it shows with OK.</summary>
    Private Sub Refused(ByVal button As Button, ByVal message As String)
        ' The refused dialog stays open after the box is answered, so callers close it afterwards
        ' with Cancel.
        p.Later(AddressOf button.PerformClick)
        ProgramWindow.Press(p.Message(message), "OK")
    End Sub

    Private Function Shown(ByVal grid As DataGridView, ParamArray ByVal trees() As TreeView) As String()
        ' Grid rows come first, then the nodes of each tree in the order given, in one array, so
        ' the Equal checks also compare order.
        Return p.Rows(grid).Concat(trees.SelectMany(Function(t) p.Nodes(t))).ToArray()
    End Function

    ''' <summary>Saves what shown() gives to the device and loads it back, then, altered by change and not
    ''' saved, backs it up to file and restores it (answering warning), each time giving the same again;
    ''' Load From Device after the restore gives the device's again.</summary>
    Private Sub SavedAndRestored(ByVal save As Button, ByVal refresh As Button, ByVal backup As Button, ByVal restore As Button,
                                 ByVal file As String, ByVal warning As String, ByVal shown As Func(Of String()), ByVal change As Action)
        ' refresh.Enabled is the sign that a device operation has finished, for the save and the
        ' load alike.
        Dim idle As Func(Of Boolean) = Function() refresh.Enabled
        ' before is taken ahead of the save, and the load from the device must give exactly it
        ' back.
        Dim before = shown()
        p.Run(save, idle)
        p.Run(refresh, idle)
        Assert.Equal(before, shown())
        ' change is made on the UI thread and never saved, so the device keeps before while the
        ' backup gets changed.
        p.Program.OnUi(change)
        Dim changed = shown()
        ' The file lands in the test's folder, where both file dialogs were set to open.
        file = IO.Path.Combine(files, file)
        p.File(AddressOf backup.PerformClick, file, "successfully backed up")
        ' The restore answers the warning that it clears the current entries, then expects
        ' success. The check after it must give changed, not before, which shows the data came
        ' from the file.
        p.File(AddressOf restore.PerformClick, file, warning, "successfully loaded")
        Assert.Equal(changed, shown())
        ' Reloading gives before again, because change was never saved to the device.
        p.Run(refresh, idle)
        Assert.Equal(before, shown())
    End Sub

    ''' <summary>The settings of each schedule's kind, as its dialog stores them.</summary>
    Private Function Settings() As String()
        ' kinds maps each schedule type name to the Schedule table columns that hold its settings.
        ' Once Off has none, so its line ends after ": ".
        Dim kinds As New Dictionary(Of String, String()) From {
            {"Once Off", {}}, {"Daily", {"D_Interval"}}, {"Weekly", {"W_Interval", "W_Days"}}, {"Holiday", {"H_End"}},
            {"Monthly", {"M_ByDay_Days", "M_ByDay_Months", "M_ByDayofWeek_Nth", "M_ByDayofWeek_Days", "M_ByDayofWeek_Months"}}}
        ' Each Schedule row becomes "name: values", with the row's kind found through mfGetName on
        ' SCHEDULETYPE and its columns joined by spaces. The lines are sorted so the order of
        ' adding does not matter. For example, Weekly with interval 2 and days 1 and 5 ticked
        ' gives "Weekly: 2 0100010".
        Return p.Program.OnUi(Function() (From r In p.Field(Of DataSet)("m_DSSchedules").Tables("Schedule").Select()
                                Let kind = CStr(CommonCode.mfGetName("SCHEDULETYPE", CStr(r("ScheduleType"))))
                                Select CStr(r("ScheduleName")) & ": " & String.Join(" ", kinds(kind).Select(Function(c) r(c)))).OrderBy(Function(s) s).ToArray())
    End Function

    <Fact>
    Public Sub RulesGoToTheDeviceComeBackAndRestoreFromABackup()
        ' Only LANBridge's rules and rule macros are cleared, in the window.
        Cleared("[02] LANBridge", m.tabRules, m.btnRLSRefresh, m.btnClearRule, m.btnClearMacroAction)
        NewMacro(m.btnAddMacro, "Lights")
        ' Lights gets RelayOff with no delay as its first action.
        NewAction(m.btnAddAction, 0, RelayOff)
        ' The second action comes from the action builder and is moved up to be the first.
        p.Later(AddressOf m.btnAddAction.PerformClick)
        Dim action = p.Window(Of frmMacroAction)()
        p.Later(AddressOf action.btnActionBuilder.PerformClick)
        Dim builder = p.Window(Of frmMacroActionBuilder)()
        p.Program.OnUi(Sub()
                 ' The builder's device MOD4, command and data make up RelayOn, device 04
                 ' included, as the assertion further down shows.
                 builder.cboDevice.SelectedItem = "[04] MOD4"
                 builder.txtCommand.Text = "TRLYSET"
                 builder.txtData.Text = "M2|P01:1"
             End Sub)
        Close(builder, builder.btnOK)
        ' The delay is set on the action dialog once the builder has closed.
        p.Program.OnUi(Sub() action.txtDelayRepeat.Value = 1000)
        Close(action, action.btnOK)
        p.Program.OnUi(Sub()
                 ' Nodes(0) is Lights and Nodes(1) is its second action. Moving it up puts
                 ' RelayOn, with delay 1000, first.
                 m.treeMacro.SelectedNode = m.treeMacro.Nodes(0).Nodes(1)
                 m.btnActionMoveUp.PerformClick()
             End Sub)
        p.Later(AddressOf m.btnAddRule.PerformClick)
        Dim rule = p.Window(Of frmRule)()
        p.Program.OnUi(Sub()
                 rule.txtRuleName.Text = "Button 1"
                 rule.txtSearchString.Text = "RSWXSTA\xF4P01:1"
             End Sub)
        Close(rule, rule.btnOK)
        ' Rows read "name|search string|macro" and a macro node reads "name: action / action".
        Assert.Equal({"Button 1|RSWXSTA\xF4P01:1|Lights", "Lights: Delay: 1000, Command: " & RelayOn & " / Delay: 0, Command: " & RelayOff}, Shown(m.dgvRLS, m.treeMacro))
        ' The unsaved change removes Lights' second action, which is RelayOff after the move.
        SavedAndRestored(m.btnRLSSave, m.btnRLSRefresh, m.btnRLSBackup, m.btnRLSRestore, "rules.cfrls", "will clear any rules", Function() Shown(m.dgvRLS, m.treeMacro),
                         Sub()
                             m.treeMacro.SelectedNode = m.treeMacro.Nodes(0).Nodes(1)
                             m.btnRemoveMacroAction.PerformClick()
                         End Sub)

        ' The macro test sends the actions in turn, as the device would run them.
        p.Program.OnUi(Sub() m.treeMacro.SelectedNode = m.treeMacro.Nodes(0))
        p.Later(AddressOf m.mnuTestMacro.PerformClick)
        Dim test = p.Window(Of frmMacroTest)()
        p.Program.OnUi(AddressOf test.btnStart.PerformClick)
        ' The frames are heard in macro order: RelayOn first, then RelayOff.
        p.Heard("<- 04 TRLYSET M2|P01:1")
        p.Heard("<- 04 TRLYSET M2|P01:0")
        p.Program.OnUi(AddressOf test.Close)

        ' A macro name may hold an apostrophe.
        NewMacro(m.btnAddMacro, "Kid's Room")
        NewAction(m.btnAddAction, 0, RelayOff)
        ' Contains, not Equal, because Lights is still there.
        Assert.Contains("Kid's Room: Delay: 0, Command: " & RelayOff, Shown(m.dgvRLS, m.treeMacro))

        ' So may the name of a rule copied to another device.
        p.Program.OnUi(Sub()
                 ' Only the first row, Button 1, stays selected for duplication.
                 m.dgvRLS.ClearSelection()
                 m.dgvRLS.Rows(0).Selected = True
             End Sub)
        p.Later(AddressOf m.btnDuplicateRule.PerformClick)
        Dim dup = p.Window(Of frmRuleDuplicate)()
        p.Program.OnUi(Sub()
                 dup.cboCFDevice.SelectedItem = "[04] MOD4"
                 dup.txtRuleName.Text = "Kid's button"
             End Sub)
        Close(dup, dup.btnOK)
        ' The DataTable filter doubles the apostrophe inside its quoted name.
        ProgramWindow.WaitUntil(Function() p.Program.OnUi(Function() p.Field(Of DataSet)("m_DSRules").Tables("Rule").Select("RuleName = 'Kid''s button'").Length = 1))
    End Sub

    <Fact>
    Public Sub IRRulesGoToTheDeviceComeBackAndRestoreFromABackup()
        ' Only IRBlaster's IR rules and IR macros are cleared.
        Cleared("[06] IRBlaster", m.tabIRRules, m.btnIRRRefresh, m.btnClearIRRules, m.btnClearIRMacros)
        ' With the last macro removed, Add Macro still works.
        NewMacro(m.btnAddIRMacro, "Spare")
        Dim spare = p.Window(Of frmMacroAction)()
        ' Cancel leaves Spare without an action. Removing it empties the tree, so TV On below is
        ' added to an empty tree.
        Close(spare, spare.btnCancel)
        p.Program.OnUi(Sub()
                 m.treeIRMacros.SelectedNode = m.treeIRMacros.Nodes(0)
                 m.btnRemoveIRMacro.PerformClick()
             End Sub)
        NewMacro(m.btnAddIRMacro, "TV On")
        ' The action dialog opened by adding TV On is filled directly.
        NewAction(Nothing, 1000, "\xF2\x06\xF3TIRBSND\xF4P01:MEM:TV1:POWER\xF5\xF5")
        ' The action is duplicated into its own macro.
        p.Program.OnUi(Sub() m.treeIRMacros.SelectedNode = m.treeIRMacros.Nodes(0).Nodes(0))
        p.Later(AddressOf m.btnDuplicateIRMacro.PerformClick)
        Dim copy = p.Window(Of frmMacroActionDuplicate)()
        Close(copy, copy.btnOK)
        p.Later(AddressOf m.btnAddIRRule.PerformClick)
        Dim rule = p.Window(Of frmIRRule)()
        p.Program.OnUi(Sub()
                 rule.txtRuleName.Text = "Power"
                 rule.txtIRCode.Text = IRCode
             End Sub)
        Close(rule, rule.btnOK)
        ' The duplicate starts from the rule's receiver and action, and takes others.
        p.Program.OnUi(Sub() m.dgvIRR.Rows(0).Selected = True)
        p.Later(AddressOf m.btnDuplicateIRRule.PerformClick)
        Dim dup = p.Window(Of frmIRRuleDuplicate)()
        ' The dialog starts with port 01 and a macro action. The test then switches to port 02 and
        ' a direct command.
        Assert.True(p.Program.OnUi(Function() dup.radPort01.Checked AndAlso dup.radActionMacro.Checked))
        p.Program.OnUi(Sub()
                 dup.txtRuleName.Text = "Power ext"
                 dup.txtIRCode.Text = IRCode.Replace("0108", "0109")
                 dup.radPort02.Checked = True
                 dup.radActionDirect.Checked = True
                 dup.txtDirectCommand.Text = RelayOn
             End Sub)
        Close(dup, dup.btnOK)
        ' Take(2) keeps only the two grid rows, since Shown also returns the macro nodes. Port 01
        ' reads "On-board Receiver" and port 02 reads "External Receiver".
        Assert.Equal({"Power ext|External Receiver|" & IRCode.Replace("0108", "0109") & "|Direct Command|" & RelayOn,
                      "Power|On-board Receiver|" & IRCode & "|Macro|TV On"}, Shown(m.dgvIRR, m.treeIRMacros).Take(2))
        ' The unsaved change removes the first IR rule row.
        SavedAndRestored(m.btnIRRSave, m.btnIRRRefresh, m.btnIRRBackup, m.btnIRRRestore, "ir.cfirrls", "will clear any IR rules", Function() Shown(m.dgvIRR, m.treeIRMacros),
                         Sub()
                             m.dgvIRR.ClearSelection()
                             m.dgvIRR.Rows(0).Selected = True
                             m.btnRemoveIRRule.PerformClick()
                         End Sub)

        ' After a restore from a file that is no backup, of IR rules or of schedules, the device is read again.
        Dim saved = Shown(m.dgvIRR, m.treeIRMacros)
        Dim junk = IO.Path.Combine(files, "notes.txt")
        ' Plain text, not a backup, makes the restore fail.
        IO.File.WriteAllText(junk, "not a backup")
        ' The warning is answered, then the error message is expected. The tab is left empty.
        p.File(AddressOf m.btnIRRRestore.PerformClick, junk, "will clear any IR rules", "Error restoring IR rules from backup file")
        Assert.Empty(Shown(m.dgvIRR, m.treeIRMacros))
        ' Load From Device stays off after it; going to another tab and back reads the device.
        p.Program.OnUi(Sub() m.tabMain.SelectedIndex = 0)
        p.Show("[06] IRBlaster", m.tabIRRules, Function() m.btnIRRRefresh.Enabled)
        Assert.Equal(saved, Shown(m.dgvIRR, m.treeIRMacros))
        ' The same file given to the schedule restore empties the schedule grid and both schedule
        ' macro trees.
        p.Show("[02] LANBridge", m.tabSchedule, Function() m.btnSCHRefresh.Enabled)
        p.File(AddressOf m.btnSCHRestore.PerformClick, junk, "will clear any scheduling", "error occurred restoring the Schedule data")
        Assert.Empty(Shown(m.dgvSCH, m.treeSchMacro, m.treeHolMacro))
        Cleared("[06] IRBlaster", m.tabIRRules, m.btnIRRRefresh, m.btnClearIRRules, m.btnClearIRMacros)
        ' Clearing only touched the window, so a reload from the device brings saved back.
        p.Run(m.btnIRRRefresh, Function() m.btnIRRRefresh.Enabled)
        Assert.Equal(saved, Shown(m.dgvIRR, m.treeIRMacros))
    End Sub

    <Fact>
    Public Sub SchedulesOfEachKindGoToTheDeviceComeBackAndRestoreFromABackup()
        p.Show("[02] LANBridge", m.tabSchedule, Function() m.btnSCHRefresh.Enabled)
        p.Program.OnUi(Sub()
                 m.btnClearSchedule.PerformClick()
                 ' The holiday macros are on TabPage2 and the schedule macros on TabPage1. Each
                 ' clear runs with its page selected, and TabPage1 is left selected for the macros
                 ' added next.
                 m.tabScheduleMacro.SelectedTab = m.TabPage2
                 m.btnClearHolMacroAction.PerformClick()
                 m.tabScheduleMacro.SelectedTab = m.TabPage1
                 m.btnClearSchMacroAction.PerformClick()
             End Sub)
        NewMacro(m.btnAddSchMacro, "Morning")
        ' Morning gets RelayOn with a delay of 1000.
        NewAction(m.btnAddSchAction, 1000, RelayOn)
        p.Program.OnUi(Sub() m.treeSchMacro.SelectedNode = m.treeSchMacro.Nodes(0).Nodes(0))
        p.Later(AddressOf m.btnDuplicateSchMacroAction.PerformClick)
        Dim copy = p.Window(Of frmMacroActionDuplicate)()
        Close(copy, copy.btnOK)
        ' A copy into another macro goes after that macro's own actions, so before one added next.
        NewMacro(m.btnAddSchMacro, "Evening")
        ' Morning's first action is selected again and copied into Evening through cboMacro.
        p.Program.OnUi(Sub() m.treeSchMacro.SelectedNode = m.treeSchMacro.Nodes(0).Nodes(0))
        p.Later(AddressOf m.btnDuplicateSchMacroAction.PerformClick)
        copy = p.Window(Of frmMacroActionDuplicate)()
        p.Program.OnUi(Sub() copy.cboMacro.Text = "Evening")
        Close(copy, copy.btnOK)
        ' Nodes(1) is Evening, so RelayOff goes in after the copied action.
        p.Program.OnUi(Sub() m.treeSchMacro.SelectedNode = m.treeSchMacro.Nodes(1))
        NewAction(m.btnAddSchAction, 0, RelayOff)
        p.Program.OnUi(Sub() m.tabScheduleMacro.SelectedTab = m.TabPage2)
        NewMacro(m.btnAddHolMacro, "Xmas")
        NewAction(m.btnAddHolAction, 3, RelayOff)
        ' Once is kind 0 with RelayOn sent directly, and it has no further settings.
        NewSchedule("Once", 0, RelayOn)
        ' Every 3 days is stored as D_Interval 3, giving "Daily: 3".
        NewSchedule("Daily", 1, "Morning", Sub(f) f.txtD_EveryXDay.Value = 3)
        NewSchedule("Weekly", 2, RelayOff, Sub(f)
                                                f.txtW_EveryXWeek.Value = 2
                                                ' Ticking indexes 1 and 5 of the seven days gives
                                                ' W_Days "0100010", with a 1 at each ticked index.
                                                f.clbW_DayOfWeek.SetItemChecked(1, True)
                                                f.clbW_DayOfWeek.SetItemChecked(5, True)
                                            End Sub)
        ' Two schedules may send the same command.
        NewSchedule("Monthly 15th", 3, RelayOn, Sub(f)
                                                     f.rdM_ByDayOfMonth.Checked = True
                                                     ' Day index 14 sets the 15th of 32 characters in
                                                     ' M_ByDay_Days, and month index 6 sets the 7th of 12
                                                     ' in M_ByDay_Months.
                                                     f.clbM_DayOfMonth.SetItemChecked(14, True)
                                                     f.clbM_MonthOfYear.SetItemChecked(6, True)
                                                 End Sub)
        NewSchedule("Monthly 2nd Tue", 3, RelayOff.Replace("P01", "P02"), Sub(f)
                                                         ' The day-of-week variant fills the three
                                                         ' M_ByDayofWeek columns instead: Nth index 1 gives
                                                         ' "01000", weekday index 2 gives "0010000" and month
                                                         ' 0 gives "100000000000". The by-day columns stay
                                                         ' all zeros.
                                                         f.rdM_ByCustomDayOfWeek.Checked = True
                                                         f.clbM_CustomDay.SetItemChecked(1, True)
                                                         f.clbM_CustomDayOfWeek.SetItemChecked(2, True)
                                                         f.clbM_MonthOfYear.SetItemChecked(0, True)
                                                     End Sub)
        ' Today plus 18.5 hours stores H_End as 18:30:00.
        NewSchedule("Christmas", 4, "Xmas", Sub(f) f.dtpH_StopTime.Value = Today.AddHours(18.5))
        Assert.Equal({"Christmas: 18:30:00", "Daily: 3", "Monthly 15th: 00000000000000100000000000000000 000000100000 00000 0000000 000000000000",
                      "Monthly 2nd Tue: 00000000000000000000000000000000 000000000000 01000 0010000 100000000000", "Once: ", "Weekly: 2 0100010"}, Settings())
        Dim pick As Action(Of String) = Sub(name)
                                             m.dgvSCH.ClearSelection()
                                             ' Single fails unless exactly one row has that name.
                                             m.dgvSCH.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colScheduleName").Value) = name).Selected = True
                                         End Sub
        SavedAndRestored(m.btnSCHSave, m.btnSCHRefresh, m.btnSCHBackup, m.btnSCHRestore, "schedules.cfsch", "will clear any scheduling",
                         Function() Shown(m.dgvSCH, m.treeSchMacro, m.treeHolMacro).Concat(Settings()).ToArray(),
                         Sub()
                             ' The unsaved change removes Once.
                             pick("Once")
                             m.btnRemoveSchedule.PerformClick()
                         End Sub)

        ' Edit shows the months of a monthly schedule of either kind, and OK keeps them.
        Dim kept = Settings()
        ' Each monthly schedule is paired with the month indexes it was given: 6 for the 15th and
        ' 0 for the 2nd Tuesday.
        For Each months In New Dictionary(Of String, Integer()) From {{"Monthly 15th", {6}}, {"Monthly 2nd Tue", {0}}}
            p.Program.OnUi(Sub() pick(months.Key))
            p.Later(AddressOf m.btnEditSchedule.PerformClick)
            Dim f = p.Window(Of frmSchedule)()
            ' The ticked months are read before OK. OK must then leave every schedule's settings
            ' as kept.
            Dim ticked = p.Program.OnUi(Function() f.clbM_MonthOfYear.CheckedIndices.Cast(Of Integer)().ToArray())
            Close(f, f.btnOK)
            Assert.Equal(months.Value, ticked)
        Next
        Assert.Equal(kept, Settings())
    End Sub

    <Fact>
    Public Sub IRFilesGoToTheDeviceMemoryComeBackAndSaveAsFiles()
        ' btnIRMRefresh being enabled marks the IR file tab as idle.
        Dim idle As Func(Of Boolean) = Function() m.btnIRMRefresh.Enabled
        p.Show("[06] IRBlaster", m.tabIRFileManage, idle)
        Dim remove As Action = Sub()
                                   m.treeIRM.SelectedNode = m.treeIRM.Nodes(0)
                                   m.btnIRMRemove.PerformClick()
                               End Sub
        ' The first node is removed, in its own UI call, until the count read back is zero.
        Do While p.Program.OnUi(Function() m.treeIRM.Nodes.Count) > 0
            p.Program.OnUi(remove)
        Loop
        Dim added = IO.Path.Combine(files, "tv.cfir")
        ' The node text below is made from Manufacturer, DeviceModel and RemoteID, followed by the
        ' function IDs in file order.
        IO.File.WriteAllText(added, "{""RemoteInfo"": {""DeviceFamily"": ""TV"", ""Manufacturer"": ""Acme"", ""DeviceModel"": ""X100"", ""RemoteModel"": ""RC1"", ""RemoteID"": ""TV1""}," &
                             """RemoteFunctions"": [{""ID"": ""POWER"", ""HeaderData"": ""0120001000FF00FF"", ""RepeaterData"": ""01080004010800FF00FF"", ""MinRepeats"": 1, ""FreqDivider"": 109}," &
                             "{""ID"": ""VOLUP"", ""HeaderData"": ""0120001000FF00FF"", ""RepeaterData"": ""01090004010900FF00FF"", ""MinRepeats"": 2, ""FreqDivider"": 109}]}")
        p.File(AddressOf m.btnIRMAddFile.PerformClick, added)
        Assert.Equal({"Acme, X100, TV1: POWER / VOLUP"}, p.Nodes(m.treeIRM))
        p.Program.OnUi(Sub()
                 ' Nodes(0).Nodes(0) is POWER, and port index 1 gives P02 in the frame heard.
                 m.treeIRM.SelectedNode = m.treeIRM.Nodes(0).Nodes(0)
                 m.cboIRMPort.SelectedIndex = 1
                 m.btnIRMSendCmd.PerformClick()
             End Sub)
        p.Heard("<- 06 TIRBSND P02:MEM:TV1:POWER")

        ' After the save to IR memory, the remote is removed in the window only, and the reload
        ' shows it came back from the device.
        p.Run(m.btnIRMSave, idle)
        p.Program.OnUi(remove)
        p.Run(m.btnIRMRefresh, idle)
        Assert.Equal({"Acme, X100, TV1: POWER / VOLUP"}, p.Nodes(m.treeIRM))

        ' The file as the device gave it back, saved as a .cfir file, adds the same again.
        Dim saved = IO.Path.Combine(files, "saved.cfir")
        ' The remote's node, not a function, is selected before Save As .cfir.
        p.Program.OnUi(Sub() m.treeIRM.SelectedNode = m.treeIRM.Nodes(0))
        p.File(AddressOf m.mnuIRMSaveCFIR.PerformClick, saved)
        p.Program.OnUi(remove)
        p.File(AddressOf m.btnIRMAddFile.PerformClick, saved)
        Assert.Equal({"Acme, X100, TV1: POWER / VOLUP"}, p.Nodes(m.treeIRM))
    End Sub

    <Fact>
    Public Sub EmptySetsMacrosWithoutActionsAndBadEntriesAreRefused()
        Cleared("[05] CFMini", m.tabRules, m.btnRLSRefresh, m.btnClearRule, m.btnClearMacroAction)
        ' Saving with no rules is refused.
        Refused(m.btnRLSSave, "Rules entry is empty")
        NewMacro(m.btnAddMacro, "M")
        ' A macro without actions is refused by name.
        Refused(m.btnRLSSave, "'M' must contain Actions")
        NewMacro(m.btnAddMacro, "M")
        ' The same name again is answered with a message instead of a second macro.
        ProgramWindow.Press(p.Message("Macro 'M' already exist"), "OK")

        ' An action must be a CFLink frame; the builder wants a command of seven letters.
        p.Later(AddressOf m.btnAddAction.PerformClick)
        Dim action = p.Window(Of frmMacroAction)()
        ' Plain text without the frame markers is refused.
        p.Program.OnUi(Sub() action.txtCommand.Text = "TRLYSET M2|P01:1")
        Refused(action.btnOK, "is not a valid CFLink protocol message")
        p.Later(AddressOf action.btnActionBuilder.PerformClick)
        Dim builder = p.Window(Of frmMacroActionBuilder)()
        ' The builder refuses "relay" with a message about the command's first letter.
        p.Program.OnUi(Sub() builder.txtCommand.Text = "relay")
        Refused(builder.btnOK, "must be Q, T, R or C")
        Close(builder, builder.btnCancel)
        ' A real frame gives M its one action.
        p.Program.OnUi(Sub() action.txtCommand.Text = RelayOn)
        Close(action, action.btnOK)

        ' A rule needs a name of its own.
        For Each name In {"R", "", "R"}
            p.Later(AddressOf m.btnAddRule.PerformClick)
            Dim rule = p.Window(Of frmRule)()
            p.Program.OnUi(Sub()
                     rule.txtRuleName.Text = name
                     rule.txtSearchString.Text = "RSWXSTA\xF4P0" & name.Length & ":1"
                 End Sub)
            If p.Rows(m.dgvRLS).Length = 0 Then
                Close(rule, rule.btnOK)
            Else
                Refused(rule.btnOK, If(name = "", "'Rule Name' cannot be blank", "'Rule Name' already exists"))
                Close(rule, rule.btnCancel)
            End If
        Next
        ' Only the first rule was kept.
        Assert.Equal({"R|RSWXSTA\xF4P01:1|M"}, p.Rows(m.dgvRLS))

        ' No schedules, no save; a schedule needs a name of its own.
        Cleared("[02] LANBridge", m.tabSchedule, m.btnSCHRefresh, m.btnClearSchedule)
        Refused(m.btnSCHSave, "Schedule entry is empty")
        ' S is accepted, so the second pass meets a duplicate name.
        NewSchedule("S", 0, RelayOn)
        For Each name In {"", "S"}
            p.Later(AddressOf m.btnAddSchedule.PerformClick)
            Dim f = p.Window(Of frmSchedule)()
            p.Program.OnUi(Sub()
                     f.txtScheduleName.Text = name
                     f.cboActionData.Text = RelayOn
                 End Sub)
            Refused(f.btnOK, If(name = "", "'Schedule Name' cannot be blank", "'Schedule Name' already exists"))
            Close(f, f.btnCancel)
        Next
    End Sub

End Class
