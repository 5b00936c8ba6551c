Imports SystemCommander

''' <summary>
''' Job 13, firmware check: GitHubAPI against the firmware server stand-in (stubs/firmware_server.py).
''' </summary>
Public Class FirmwareTests
    Implements IDisposable

    Private ReadOnly served As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private server As Process

    Private Sub StartServer(ByVal options As String)
        IO.Directory.CreateDirectory(IO.Path.Combine(served, "AB 12"))
        IO.File.WriteAllBytes(IO.Path.Combine(served, "AB 12", "AB12_App_v1.2.3b.cfx"), {1, 2, 3, 250})
        IO.File.WriteAllText(IO.Path.Combine(served, "AB 12", "ReleaseNote.txt"), "notes")
        Dim stub = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(stub, "stubs", "firmware_server.py"))
            stub = IO.Path.GetDirectoryName(stub.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        server = Process.Start(New ProcessStartInfo("python3", """" & IO.Path.Combine(stub, "stubs", "firmware_server.py") & """ """ & served & """ --port 0 " & options) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim line = server.StandardOutput.ReadLine()
        SystemCommander.My.Settings.FirmwareServer = line.Substring(line.LastIndexOf(" ") + 1)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If server Is Nothing Then Return
        server.Kill()
        IO.Directory.Delete(served, True)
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

    <Fact>
    Public Sub RefusedQueryIsForbidden()
        StartServer("--limit 1")
        Assert.Equal(RestSharp.ResponseStatus.Completed, GitHubAPI.Methods.Tree("master", True).ResponseStatus)
        Assert.Equal(Net.HttpStatusCode.Forbidden, GitHubAPI.Methods.RepositoryContents("AB 12/ReleaseNote.txt", Nothing).StatusCode)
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
