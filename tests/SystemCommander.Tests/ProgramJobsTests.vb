Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq

''' <summary>
''' The program started through its own start, online to the device stand-in (its CF Mini without its application) and
''' scanned. Every device is at version 1.2.0; 1.3.0 of each model lies in the program's firmware folder, and the
''' firmware server stand-in also holds SW16 1.4.0.
''' </summary>
Public Class FirmwareProgram
    Implements IDisposable

    Public ReadOnly Devices As New DeviceStandIn("--no-app 05")
    Public ReadOnly Program As TheProgram
    Public ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()) & IO.Path.DirectorySeparatorChar

    Public Sub New()
        CommonCode.firmwareDataPath = Folder & "firmware" & IO.Path.DirectorySeparatorChar
        CommonCode.discoveryDataPath = Folder & "discovery" & IO.Path.DirectorySeparatorChar
        For Each model In {"LANBridge", "MOD4", "DIN-MOD4", "CFMini", "IRBlaster", "SW16"}
            FirmwareServerStandIn.Firmware(CommonCode.firmwareDataPath, model, "1.3.0")
        Next
        Program = New TheProgram(Sub(served) FirmwareServerStandIn.Firmware(served, "SW16", "1.4.0"))
        Try
            Program.OnUi(Sub() Program.Main.btnOnlineState.PerformClick())
            Device("[08] CFSOLO")
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>The device's node in the main window's tree, once a scan has put it there.</summary>
    Public Function Device(ByVal text As String) As TreeNode
        Return TheProgram.WaitFor(Function() Program.OnUi(Function() If(CBool(Program.Field("m_Scanning")), Nothing,
            Program.Main.treeDevices.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).FirstOrDefault(Function(n) n.Text = text))), text & " is not in the device tree", 60)
    End Function

    ''' <summary>Selects the device in the tree, as a click does.</summary>
    Public Sub SelectDevice(ByVal text As String)
        Dim node = Device(text)
        Program.OnUi(Sub() Program.Main.treeDevices.SelectedNode = node)
    End Sub

    ''' <summary>Sends the device a command (asks who it is, or sets a setting to data) through the main window and waits for the stand-in's reply holding answer.</summary>
    Public Sub Asks(ByVal id As Integer, ByVal command As String, ByVal answer As String, Optional ByVal data As String = "")
        Program.OnUi(Sub() Program.Main.SendToCFLink(CommonCode.BuildCFLinkCommand(id, command, data), False))
        TheProgram.WaitFor(Function() Devices.Lines.Any(Function(l) l.Contains(answer)), "no reply " & answer)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Dispose()
        Devices.Dispose()
        IO.Directory.Delete(Folder, True)
    End Sub

End Class

''' <summary>
''' In the running program: firmware updates that the device stand-in takes as its new version (main
''' window, Single, Multi, Fixed), the discovery export, About, a control's help text and the new-firmware popup.
''' </summary>
Public Class ProgramJobsTests
    Implements IClassFixture(Of FirmwareProgram)

    Private ReadOnly online As FirmwareProgram
    Private ReadOnly program As TheProgram

    Public Sub New(ByVal online As FirmwareProgram)
        Me.online = online
        program = online.Program
    End Sub

    <Fact>
    Public Sub MainWindowUploadGivesTheDeviceTheChosenFirmware()
        online.SelectDevice("[03] DIN-MOD4")
        Dim main = program.Main
        program.OnUi(Sub() main.tabMain.SelectedTab = main.tabFirmware)
        TheProgram.WaitFor(Function() program.OnUi(Function() main.cboFirmware.Items.Count > 0), "no firmware offered")
        ' Without the chosen file the device is not sent to its bootloader, so its firmware is not erased.
        Dim file = CommonCode.firmwareDataPath & "DIN-MOD4/DIN-MOD4_App_v1.3.0.cfx"
        IO.File.Move(file, file & ".away")
        program.OnUi(Sub() main.btnStartUpload.PerformClick())
        TheProgram.WaitFor(Function() program.OnUi(Function() main.taskFirmware.Controls.OfType(Of Label).Any(Function(l) l.Text = "Upload firmware failed. Firmware file not found.")), "the missing file was not told")
        Assert.DoesNotContain(online.Devices.Lines, Function(l) l.Contains("<- 03 TCFXLDR"))
        IO.File.Move(file & ".away", file)
        program.OnUi(Sub() main.btnStartUpload.PerformClick())
        TheProgram.WaitFor(Function() program.OnUi(Function() main.taskFirmware.Controls.OfType(Of Label).Any(Function(l) l.Text = "Firmware Upload Complete.")), "the upload did not complete")
        online.Asks(3, "QMODWHO", "-> 03 RMODWHO DIN-MOD4:DIN0003:1.3.0:")
    End Sub

    <Fact>
    Public Sub SingleUpdateGivesTheScannedDeviceTheFile()
        online.SelectDevice("[04] MOD4")
        program.Main.BeginInvoke(New Action(AddressOf program.Main.mnuUpdateFirmwareSingle.PerformClick))
        Dim form = TheProgram.Window(Of frmFirmwareUpdSingle)()
        TheProgram.WaitFor(Function() program.OnUi(Function() form.cboCFNetwork.Items.Count > 0), "no LAN Bridge found")
        ' What Browse sets from the chosen file
        program.OnUi(Sub() form.txtFirmware.Text = CommonCode.firmwareDataPath & "MOD4/MOD4_App_v1.3.0.cfx")
        program.OnUi(Sub() form.cboModel.Text = "MOD4")
        TheProgram.WaitFor(Function() program.OnUi(Function() form.cboCFDevice.Text = "04 (v1.2.0)"), "the MOD4 was not found")
        program.OnUi(Sub() form.btnUpload.PerformClick())
        TheProgram.WaitFor(Function() program.OnUi(Function() form.taskList.Items.Contains("DONE.") AndAlso form.btnCancel.Text = "Close"), "the upload did not complete")
        program.OnUi(Sub() form.btnCancel.PerformClick())
        TheProgram.WaitFor(Function() online.Device("[04] MOD4").Tag.AppVersion = "1.3.0", "the rescan did not show 1.3.0")
    End Sub

    ' The folder holds a folder per model; only the models found there are updated (a MOD4 file without a version is
    ' not one). A selected LAN Bridge changes nothing. A second run, by selection, refuses a file name shorter than the
    ' model's, then uploads only the model checked then.
    <Fact>
    Public Sub MultiUpdateGivesEachDeviceItsModelsLatestFile()
        Dim folder = online.Folder & "multi"
        FirmwareServerStandIn.Firmware(folder, "SW16", "1.3.0")
        Dim irBlasterFile = FirmwareServerStandIn.Firmware(folder, "IRBlaster", "1.3.0")
        IO.File.WriteAllText(IO.Path.Combine(folder, "MOD4_notes.cfx"), "")
        online.SelectDevice("[02] LANBridge")
        program.Main.BeginInvoke(New Action(AddressOf program.Main.mnuUpdateFirmwareMulti.PerformClick))
        Dim form = TheProgram.Window(Of frmFirmwareUpdMulti)()
        program.OnUi(Sub() form.txtFolder.Text = folder)
        program.OnUi(Sub() form.btnUpload.PerformClick())
        TheProgram.WaitFor(Function() program.OnUi(Function() form.taskList.Items.Contains("UPLOAD COMPLETED FOR 2 DEVICE(S).") AndAlso form.btnCancel.Text = "Close"), "the uploads did not complete", 60)

        Dim row = program.OnUi(Function() form.dgvSELECT.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("colModel").Value = "IRBlaster"))
        program.OnUi(Sub()
                         form.rbSELECT.Checked = True
                         form.chkOverwrite.Checked = True
                         row.Cells("colModelCheck").Value = True
                         row.Cells("colFirmwareFile").Value = "D.cfx"
                     End Sub)
        form.BeginInvoke(New Action(AddressOf form.btnUpload.PerformClick))
        TheProgram.Answer(DialogResult.OK, "wrong type of firmware")
        program.OnUi(Sub() row.Cells("colFirmwareFile").Value = irBlasterFile)
        program.OnUi(Sub() form.btnUpload.PerformClick())
        TheProgram.WaitFor(Function() program.OnUi(Function() form.taskList.Items.Contains("UPLOAD COMPLETED FOR 1 DEVICE(S).") AndAlso form.btnCancel.Text = "Close"), "the second run did not complete", 60)
        program.OnUi(Sub() form.btnCancel.PerformClick())
        TheProgram.WaitFor(Function() online.Device("[07] SW16").Tag.AppVersion = "1.3.0" AndAlso online.Device("[06] IRBlaster").Tag.AppVersion = "1.3.0", "the rescan did not show 1.3.0")
    End Sub

    ' A file of another model is refused before anything is sent; the CF Mini's own file brings it back.
    <Fact>
    Public Sub FixedModeRefusesAnotherModelsFileAndUploadsItsOwn()
        online.SelectDevice("[05] CFMini (App_Err)")
        program.Main.BeginInvoke(New Action(AddressOf program.Main.mnuUpdateFirmwareSingle.PerformClick))
        Dim form = TheProgram.Window(Of frmFirmwareUpdFixed)()
        program.OnUi(Sub() form.txtFirmware.Text = CommonCode.firmwareDataPath & "MOD4/MOD4_App_v1.3.0.cfx")
        form.BeginInvoke(New Action(AddressOf form.btnUpload.PerformClick))
        TheProgram.Answer(DialogResult.OK, "wrong type of firmware")
        Assert.DoesNotContain(online.Devices.Lines, Function(l) l.Contains("<- 05 TCFXLDR"))

        program.OnUi(Sub() form.txtFirmware.Text = CommonCode.firmwareDataPath & "CFMini/CFMini_App_v1.3.0.cfx")
        program.OnUi(Sub() form.btnUpload.PerformClick())
        TheProgram.WaitFor(Function() program.OnUi(Function() form.taskList.Items.Contains("Firmware Update Complete.") AndAlso form.btnCancel.Text = "Close"), "the upload did not complete")
        program.OnUi(Sub() form.btnCancel.PerformClick())
        online.Asks(5, "QMINWHO", "-> 05 RMINWHO CFMini:CFM0005:1.3.0:")
    End Sub

    ' A name with characters a file name can't hold (and a backslash, a folder separator under Mono) loses them. The
    ' LAN Bridge's own settings are the device's, here a DNS set first.
    <Fact>
    Public Sub ExportWritesEachNetworksDevicesAsJson()
        online.Device("[08] CFSOLO")
        online.SelectDevice("[02] LANBridge")
        online.Asks(2, "CLANDNS", "-> 02 RLANDNS 10.207.9.9", "10.207.9.9")
        program.Main.BeginInvoke(New Action(AddressOf program.Main.mnuExportProject.PerformClick))
        TheProgram.Answer(DialogResult.OK, "requested to reply with their current configuration")
        Dim form = TheProgram.WaitFor(Function() Application.OpenForms.OfType(Of frmExport).FirstOrDefault(Function(f) f.Visible), "frmExport did not open", 90)
        program.OnUi(Sub() form.txtProjectName.Text = "Home\Theatre/1")
        program.OnUi(Sub() form.OK_Button.PerformClick())
        TheProgram.Answer(DialogResult.No, "Discovered devices have been exported")

        Dim file = CommonCode.discoveryDataPath & "HomeTheatre1_" & online.Devices.Bridge & "_" & Today.ToShortDateString.Replace("/", "-") & ".json"
        Dim network = JObject.Parse(IO.File.ReadAllText(file))
        Assert.Equal(online.Devices.Bridge, network("IPAddress").ToString())
        Assert.Contains("SW16", network("DeviceList").Select(Function(d) d("Model").ToString()))
        Assert.Equal("10.207.9.9", network("DeviceList").Single(Function(d) d("Model").ToString() = "LANBridge")("DNS").ToString())
    End Sub

    <Fact>
    Public Sub AboutAndAControlsHelpText()
        program.Main.BeginInvoke(New Action(AddressOf program.Main.mnuAbout.PerformClick))
        Dim about = TheProgram.Window(Of frmAbout)()
        Assert.Equal("Version 1.0.0.0", program.OnUi(Function() about.lblVersion.Text))
        program.OnUi(Sub() about.Close())

        ' F1 on a control
        Dim field = program.Main.txtTestCFLinkID
        program.Main.BeginInvoke(New Action(Sub() GetType(Control).GetMethod("OnHelpRequested", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(field, {New HelpEventArgs(Drawing.Point.Empty)})))
        TheProgram.Answer(DialogResult.OK, "Enter the CFLink ID of the device to direct the test command to.")
    End Sub

    ' A check that finds firmware not yet downloaded (SW16 1.4.0) makes the main window mark its devices and pop up.
    <Fact>
    Public Sub NewFirmwareFoundByACheckPopsUp()
        online.Device("[07] SW16")
        Dim popups = Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "PopupForm")
        TheProgram.WaitFor(Function() Not popups(), "the scan's popups did not close")
        Dim downloader = CType(program.Field("FormFirmwareDownloader"), frmFirmware)
        downloader.CheckForFirmware()
        TheProgram.WaitFor(popups, "no popup came")
        Assert.Equal("Firmware Update Available!", program.OnUi(Function() online.Device("[07] SW16").ToolTipText))
    End Sub

End Class
