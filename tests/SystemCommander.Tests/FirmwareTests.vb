Imports System.Windows.Forms
Imports SystemCommander

''' <summary>
''' The firmware server stand-in (stubs/firmware_server.py) serving a folder of its own, with My.Settings.FirmwareServer
''' pointed at it. What is put in Served is served from then on.
''' </summary>
Public Class FirmwareServerStandIn
    Implements IDisposable

    Public ReadOnly Served As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly server As Process

    Public Sub New(ByVal options As String)
        IO.Directory.CreateDirectory(Served)
        Dim stub = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(stub, "stubs", "firmware_server.py"))
            stub = IO.Path.GetDirectoryName(stub.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        server = Process.Start(New ProcessStartInfo("python3", """" & IO.Path.Combine(stub, "stubs", "firmware_server.py") & """ """ & Served & """ --port 0 " & options) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        server.BeginErrorReadLine() ' its request log
        Dim line = server.StandardOutput.ReadLine()
        SystemCommander.My.Settings.FirmwareServer = line.Substring(line.LastIndexOf(" ") + 1)
    End Sub

    ''' <summary>Writes a firmware file of the model in its own folder below folder; its records hold the version.</summary>
    Public Shared Function Firmware(ByVal folder As String, ByVal model As String, ByVal version As String) As String
        Dim file = IO.Path.Combine(folder, model, model & "_App_v" & version & ".cfx")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        IO.File.WriteAllLines(file, {model & " application " & version, "0123456789ABCDEF"})
        Return file
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        IO.Directory.Delete(Served, True)
    End Sub

End Class

''' <summary>
''' Firmware check: GitHubAPI and the Firmware window (frmFirmware) against the firmware server stand-in.
''' </summary>
Public Class FirmwareTests
    Implements IDisposable

    Private server As FirmwareServerStandIn
    Private ReadOnly local As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()) & IO.Path.DirectorySeparatorChar

    Private Sub StartServer(ByVal options As String)
        server = New FirmwareServerStandIn(options)
        IO.Directory.CreateDirectory(IO.Path.Combine(server.Served, "AB 12"))
        IO.File.WriteAllBytes(IO.Path.Combine(server.Served, "AB 12", "AB12_App_v1.2.3b.cfx"), {1, 2, 3, 250})
        IO.File.WriteAllText(IO.Path.Combine(server.Served, "AB 12", "ReleaseNote.txt"), "notes")
        CommonCode.firmwareDataPath = local
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If server Is Nothing Then Return
        server.Dispose()
        If IO.Directory.Exists(local) Then IO.Directory.Delete(local, True)
    End Sub

    <Fact>
    Public Sub CheckListsServedFilesAndDownloadsOne()
        StartServer("")
        Dim tree = GitHubAPI.Methods.Tree("master", True)
        Assert.Equal(RestSharp.ResponseStatus.Completed, tree.ResponseStatus)
        Assert.Equal({"AB 12 tree 0", "AB 12/AB12_App_v1.2.3b.cfx blob 4", "AB 12/ReleaseNote.txt blob 5"},
                     tree.Data.tree.Select(Function(n) n.path & " " & n.type & " " & n.size))
        Dim file = GitHubAPI.Methods.RepositoryContents(tree.Data.tree(1).path, Nothing)
        Assert.Equal("AB12_App_v1.2.3b.cfx", file.Data(0).name)
        Assert.Equal(New Byte() {1, 2, 3, 250}, Convert.FromBase64String(file.Data(0).content))
    End Sub

    ' The check lists what the server holds and fetches the notes; Download Now fetches the chosen version.
    <Fact>
    Public Sub CheckShowsWhatIsMissingAndDownloadsIt()
        StartServer("")
        Dim form As New frmFirmware()
        Dim missing As New Threading.ManualResetEventSlim()
        AddHandler form.NewFirmwareAvailable, AddressOf missing.Set
        form.CheckForFirmware()
        Assert.True(missing.Wait(10000), "no new firmware was reported")
        Assert.Equal("notes", IO.File.ReadAllText(local & "AB 12/ReleaseNote.txt"))
        form.treeFirmware.SelectedNode = form.treeFirmware.Nodes(0).Nodes(0)
        Assert.Equal("v1.2.3 BETA (0kb)", form.treeFirmware.SelectedNode.Text)

        Dim said = Task.Run(Sub() TheProgram.Answer(DialogResult.OK, "successfully downloaded"))
        form.mnuDownloadNow.PerformClick()
        said.Wait()
        Assert.Equal(New Byte() {1, 2, 3, 250}, IO.File.ReadAllBytes(local & "AB 12/AB12_App_v1.2.3b.cfx"))
    End Sub

    ' With one query allowed, the first check gets the listing and is refused the note; the second is refused the
    ' listing itself. Each ends with its message.
    <Fact>
    Public Sub RefusedQueriesEndTheCheckWithTheirMessages()
        StartServer("--limit 1")
        Dim form As New frmFirmware()
        form.CheckForFirmware()
        TheProgram.Answer(DialogResult.OK, "maximum number of firmware server queries")
        form.threadChecking.Join()
        form.CheckForFirmware()
        TheProgram.Answer(DialogResult.OK, "error connecting to the firmware servers")
        Assert.True(form.threadChecking.Join(5000))
    End Sub

    <Fact>
    Public Sub VersionsSortNewestFirstReleaseBeforeBeta()
        Dim model As New FirmwareModel("AB 12")
        For Each v In {"1.9.0", "1.10.0b", "1.10.0"}
            model.versions.Add(New FirmwareVersion With {.version = New Version(v.TrimEnd("b"c)), .beta = v.EndsWith("b")})
        Next
        model.versions.Sort(New VersionComparer())
        Assert.Equal({"1.10.0", "1.10.0 BETA", "1.9.0"}, model.versions.Select(Function(v) v.ToString()))
        Assert.True(model.GetVersion("1.10.0", True).beta)
        Assert.Null(model.GetVersion("1.9", False))
    End Sub

End Class
