''' <summary>
''' Shows a tree of firmware builds per model by comparing a repository file listing with the .cfx
''' files under firmwareDataPath, and downloads the missing builds. A check starts on btnCheck:
''' CheckForFirmware runs FirmwareCheck on a worker thread, which rebuilds Models from the listing,
''' saves release note text files and raises FirmwareCheckFinished, whose handler calls RefreshTree.
''' RefreshTree moves to the UI thread and builds the tree from disk first, then adds listed
''' versions that have no local file. Such a node carries its FirmwareVersion in Tag, and the
''' download handlers fetch only nodes with a non-null Tag. Models is written by the worker thread
''' and read on the UI thread inside RefreshTree.
''' </summary>
Public Class frmFirmware
    ''' <summary>
    ''' Rebuilt from scratch by each FirmwareCheck, and extended by RefreshTree with versions found
    ''' only on disk.
    ''' </summary>
    Public Models As New List(Of FirmwareModel)
    ''' <summary>
    ''' Kept so that a new check can abort the one still running.
    ''' </summary>
    Public threadChecking As System.Threading.Thread

    ''' <summary>
    ''' Spaces are removed from both names before comparing, so "A B" matches "AB". Returns the
    ''' first match in Models, or Nothing when no model matches.
    ''' </summary>
    Public Function GetModelByName(model As String) As FirmwareModel
        For Each existingModel As FirmwareModel In Models
            If existingModel.model.Replace(" ", "") = model.Replace(" ", "") Then
                Return existingModel
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' The placeholder node and the disabled controls stay until RefreshTree clears the tree and
    ''' enables them again.
    ''' </summary>
    Private Sub btnCheck_Click(sender As System.Object, e As System.EventArgs) Handles btnCheck.Click
        Me.treeFirmware.BeginUpdate()
        Me.treeFirmware.Nodes.Clear()
        Me.treeFirmware.Nodes.Add("Checking for missing firmware...")
        Me.treeFirmware.Enabled = False
        Me.treeFirmware.EndUpdate()
        Me.treeFirmware.Refresh()

        Me.btnCheck.Enabled = False

        ' The handler is attached before the thread starts, so a quick check cannot raise the
        ' event unheard. FinishedChecking detaches it again, so each click gets one refresh.
        AddHandler FirmwareCheckFinished, AddressOf FinishedChecking

        CheckForFirmware()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, because RaiseEvent calls handlers on the raising thread.
    ''' RefreshTree marshals itself to the UI thread.
    ''' </summary>
    Private Sub FinishedChecking()
        RemoveHandler FirmwareCheckFinished, AddressOf FinishedChecking

        RefreshTree()
    End Sub

    ''' <summary>
    ''' On the first call threadChecking is Nothing and Abort throws, which the empty Catch
    ''' swallows.
    ''' </summary>
    Public Sub CheckForFirmware()

        Try
            threadChecking.Abort()
        Catch ex As Exception
        End Try

        threadChecking = New System.Threading.Thread(AddressOf FirmwareCheck)
        threadChecking.Start()
    End Sub

    ''' <summary>
    ''' The loop keeps the last directory entry as currentModel, so it relies on each model
    ''' directory coming before the paths under it in the listing. A subfolder inside a model folder
    ''' passes the StartsWith test, matches neither the .cfx pattern nor .txt, and is skipped rather
    ''' than made a model.
    ''' </summary>
    Private Sub FirmwareCheck()
        ' Without clearing, a second check would add every model again.
        Models.Clear()

        Dim tree = GitHubAPI.Methods.Tree("master", True)

        ' RestSharp counts any HTTP reply as Completed; only an OK one holds the listing (a refused
        ' query, 403, holds none).
        If tree Is Nothing OrElse tree.ResponseStatus <> RestSharp.ResponseStatus.Completed OrElse tree.StatusCode <> Net.HttpStatusCode.OK Then

            MsgBox("There was an error connecting to the firmware servers." & Environment.NewLine & "Please check your internet connection and try again later.")

            RaiseEvent FirmwareCheckFinished()

            Exit Sub
        End If

        Dim currentModel As FirmwareModel = Nothing
        Dim newFirmwareAvailable As Boolean = False

        ' Example: the entry "X" of type tree makes model X. Then "X/X_App_v1.2.3b.cfx" matches
        ' with group 1 = "1.2.3" and group 2 = "b", and it becomes a beta version 1.2.3.
        For Each node In tree.Data.tree
            If currentModel IsNot Nothing AndAlso node.path.StartsWith(currentModel.model & "/") Then
                ' The path prefix keeps the model's spaces but the file name does not: in folder
                ' "A B", a file must be named "AB_App_v…".
                Dim fileChecker = New System.Text.RegularExpressions.Regex(currentModel.model.Replace(" ", "") & "_App_v(\d+\.\d+\.\d+)(b?)\.cfx$")
                Dim match = fileChecker.Match(node.path)

                If match IsNot Nothing AndAlso match.Success Then
                    ' The local copy mirrors the repository layout, so firmwareDataPath must end
                    ' with a separator for this concatenation to be correct.
                    Dim filePath As String = firmwareDataPath & node.path

                    ' One missing file is enough for NewFirmwareAvailable to be raised at the end.
                    If Not IO.File.Exists(filePath) Then
                        newFirmwareAvailable = True
                    End If

                    Dim version = New FirmwareVersion()

                    version.version = New Version(match.Groups(1).Value)

                    If match.Groups(2).Value = "b" Then
                        version.beta = True
                    End If

                    version.size = node.size
                    version.path = node.path

                    currentModel.versions.Add(version)
                Else
                    If node.path.EndsWith(".txt") Then
                        currentModel.notes.Add(node)

                        Dim notePath As String = firmwareDataPath & node.path

                        If Not IO.File.Exists(notePath) Then

                            ' Notes are fetched during the check. Only .cfx files wait for an
                            ' explicit download.
                            Dim note = GitHubAPI.Methods.RepositoryContents(node.path, Nothing)

                            ' A refused query ends the whole check with Models only partly built.
                            ' The event is still raised so the UI is enabled again.
                            If note.StatusCode = Net.HttpStatusCode.Forbidden Then
                                MsgBox("You have reached the maximum number of firmware server queries for this hour. Please try again in the next hour.")

                                RaiseEvent FirmwareCheckFinished()

                                Exit Sub
                            Else
                                If note IsNot Nothing And Not note.Data Is Nothing Then
                                    ' The API returns the file body as base64. Only the first
                                    ' returned item is used.
                                    Dim file = Convert.FromBase64String(note.Data(0).content)

                                    ' The model folder may not exist yet on a first check.
                                    IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(notePath))

                                    ' CreateNew throws if the file exists, which the File.Exists
                                    ' check above rules out.
                                    Dim stream = New IO.FileStream(notePath, IO.FileMode.CreateNew)
                                    stream.Write(file, 0, file.Length)
                                    stream.Close()
                                End If
                            End If
                        End If
                    End If
                End If
            ElseIf node.type = "tree" Then
                ' Any directory that is not inside the current model starts a new model.
                currentModel = New FirmwareModel(node.path)

                Models.Add(currentModel)
            End If
        Next

        ' Covers callers of CheckForFirmware that did not attach FinishedChecking. After btnCheck,
        ' the tree is rebuilt a second time through the event.
        Me.RefreshTree()

        For Each model In Models
            model.versions.Sort(New VersionComparer())
        Next

        RaiseEvent FirmwareCheckFinished()

        If newFirmwareAvailable Then
            RaiseEvent NewFirmwareAvailable()
        End If
    End Sub

    ''' <summary>
    ''' Lets RefreshTree pass itself to Invoke.
    ''' </summary>
    Delegate Sub dlgRefreshTree()
    Private Event FirmwareCheckFinished()
    ''' <summary>
    ''' Raised only after a check that completed and found at least one .cfx file absent on disk.
    ''' </summary>
    Public Event NewFirmwareAvailable()

    ''' <summary>
    ''' Node images follow a fixed scheme: 1 for a file on disk, 2 for a missing one, 3 while
    ''' downloading, and plus 3 for the first child of a model. A non-null Tag on a version node
    ''' marks it as downloadable.
    ''' </summary>
    Public Sub RefreshTree()

        ' The check runs on a worker thread. Invoke runs this on the UI thread and waits until it
        ' finishes. A closed dialog has no window handle (Mono's InvokeRequired still says True
        ' then, where .NET says False), and the tree is filled on this thread.
        If Me.InvokeRequired AndAlso Me.IsHandleCreated Then
            Dim d As New dlgRefreshTree(AddressOf RefreshTree)
            Me.Invoke(d)
        Else
            ' Under Mono, expanding a node of a tree that is not updating scrolls its window, which
            ' makes the window on this thread and waits there for X events that never come.
            treeFirmware.BeginUpdate()
            treeFirmware.Nodes.Clear()
            treeFirmware.Enabled = True
            btnCheck.Enabled = True

            ' GetDirectories would throw on a folder that does not exist.
            If Not IO.Directory.Exists(firmwareDataPath) Then
                IO.Directory.CreateDirectory(firmwareDataPath)
            End If

            For Each directory In IO.Directory.GetDirectories(firmwareDataPath)
                Dim dir As New IO.DirectoryInfo(directory)
                ' The key is the folder name, so the Find(Model.model) in the second pass can
                ' locate this node.
                Dim parentnode = treeFirmware.Nodes.Add(dir.Name, dir.Name)

                For Each file In IO.Directory.GetFiles(dir.FullName, "*.cfx")
                    Dim fileChecker = New System.Text.RegularExpressions.Regex("(?!\.)" & dir.Name.Replace(" ", "") & "_App_v(\d+\.\d+\.\d+)(b?)\.cfx").Match(file)
                    If fileChecker IsNot Nothing AndAlso fileChecker.Success Then
                        ' Example: folder "A B" with file "AB_App_v1.2.3b.cfx" gives the key
                        ' "AB1.2.3b". The second pass builds keys the same way, which is how it
                        ' knows a version is already on disk.
                        Dim nodeName = dir.Name.Replace(" ", "") & fileChecker.Groups(1).Value & fileChecker.Groups(2).Value

                        ' Math.Round rounds half to even. 2560 bytes gives 2.5, which shows as
                        ' 2kb.
                        Dim size = " (" & Math.Round(New IO.FileInfo(file).Length / 1024) & "kb)"

                        ' A Tag of Nothing marks the file as present, so no download handler
                        ' touches it.
                        parentnode.Nodes.Add(nodeName, "v" & fileChecker.Groups(1).Value & IIf(fileChecker.Groups(2).Value = "b", " BETA", "") & size, 1, 1).Tag = Nothing

                        Dim model = GetModelByName(dir.Name)

                        If model IsNot Nothing Then
                            ' Adds disk-only versions to the model, so the model's version list
                            ' also covers files the listing lacks. These versions get no path.
                            If model.GetVersion(fileChecker.Groups(1).Value, fileChecker.Groups(2).Value = "b") Is Nothing Then

                                Dim version = New FirmwareVersion()
                                version.version = New Version(fileChecker.Groups(1).Value)

                                If fileChecker.Groups(2).Value = "b" Then
                                    version.beta = True
                                End If

                                version.size = New IO.FileInfo(file).Length

                                model.versions.Add(version)
                                model.versions.Sort(New VersionComparer())
                            End If
                        End If
                    End If
                Next
            Next

            ' The sum of the listed sizes of every version that has no node yet, which means every
            ' version not on disk.
            Dim missingFirmwareSize As Integer = 0

            Me.Models.Sort(Function(p1, p2) p1.model.CompareTo(p2.model))

            For Each Model In Models
                Dim modelPath As String = firmwareDataPath & Model.model & IO.Path.DirectorySeparatorChar

                Dim parentnode As TreeNode

                ' A model with no local folder gets its folder and an unkeyed root node here.
                ' Otherwise its node was made in the disk pass.
                If Not IO.Directory.Exists(modelPath) Then
                    IO.Directory.CreateDirectory(modelPath)

                    parentnode = New TreeNode(Model.model)

                    treeFirmware.Nodes.Add(parentnode)
                Else
                    parentnode = treeFirmware.Nodes.Find(Model.model, True)(0)
                End If

                parentnode.Tag = Model

                Model.versions.Sort(New VersionComparer())

                For Each version In Model.versions
                    Dim nodeName = Model.model.Replace(" ", "") & version.version.ToString() & IIf(version.beta, "b", "")
                    ' The search covers all levels. A hit means the file is already on disk, so
                    ' the version is skipped.
                    Dim node = parentnode.Nodes.Find(nodeName, True)

                    If node.Count = 0 Then
                        Dim size = " (" & Math.Round(version.size / 1024) & "kb)"

                        ' Example: two missing files of 1024 and 2048 bytes add up to 3072, which
                        ' shows on the button as "(3kb)".
                        missingFirmwareSize += version.size

                        parentnode.Nodes.Add(nodeName, "v" & version.version.ToString() & IIf(version.beta, " BETA", "") & size, 2, 2).Tag = version
                        parentnode.Expand()
                    End If
                Next
            Next

            If missingFirmwareSize > 0 Then
                btnDownload.Enabled = True
                btnDownload.Text = "Download Missing Firmware (" & Math.Round(missingFirmwareSize / 1024) & "kb)"
            Else
                btnDownload.Enabled = False
                btnDownload.Text = "Download Missing Firmware"
            End If

            ' Roots are ordered by name and each model's children newest first (see NodeSorter).
            Me.treeFirmware.TreeViewNodeSorter = New NodeSorter()
            Me.treeFirmware.Sort()

            ' After sorting, the first child is the newest build. Adding 3 turns its image 1 into
            ' 4 and image 2 into 5, which is what the download handlers restore for index 0.
            If Me.Models.Count > 0 Then
                For Each node As TreeNode In treeFirmware.Nodes
                    If node.Nodes.Count > 0 Then
                        node.Nodes.Item(0).ImageIndex = node.Nodes.Item(0).ImageIndex + 3
                        node.Nodes.Item(0).SelectedImageIndex = node.Nodes.Item(0).SelectedImageIndex + 3
                    End If
                Next
            End If
            treeFirmware.EndUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Shows what is already on disk before any check runs.
    ''' </summary>
    Private Sub frmFirmware_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshTree()
    End Sub

    ''' <summary>
    ''' Only nodes whose Tag is not Nothing can be downloaded, which means missing versions. The
    ''' download runs on the UI thread, so Refresh paints the downloading icon before the call
    ''' blocks.
    ''' </summary>
    Private Sub mnuDownloadNow_Click(sender As Object, e As EventArgs) Handles mnuDownloadNow.Click
        If treeFirmware.SelectedNode IsNot Nothing AndAlso treeFirmware.SelectedNode.Level = 1 AndAlso treeFirmware.SelectedNode.Tag IsNot Nothing Then
            Dim version As FirmwareVersion = treeFirmware.SelectedNode.Tag

            treeFirmware.SelectedNode.ImageIndex = 3
            treeFirmware.SelectedNode.SelectedImageIndex = 3
            treeFirmware.Refresh()

            Dim file = GitHubAPI.Methods.RepositoryContents(version.path, Nothing)

            If file IsNot Nothing And Not file.Data Is Nothing Then

                Dim fileContents = Convert.FromBase64String(file.Data(0).content)

                Dim filePath As String = firmwareDataPath & version.path

                ' A file that already exists is left alone, and no message is shown.
                If Not IO.File.Exists(filePath) Then

                    Dim stream = New IO.FileStream(filePath, IO.FileMode.CreateNew)
                    stream.Write(fileContents, 0, fileContents.Length)
                    stream.Close()

                    MsgBox("The firmware file '" & file.Data(0).name & "' was successfully downloaded.")
                End If

                ' The image depends on the node's place: index 0 uses the shifted 4.
                If treeFirmware.SelectedNode.Index = 0 Then
                    treeFirmware.SelectedNode.ImageIndex = 4
                    treeFirmware.SelectedNode.SelectedImageIndex = 4
                Else
                    treeFirmware.SelectedNode.ImageIndex = 1
                    treeFirmware.SelectedNode.SelectedImageIndex = 1
                End If

                ' The tree is built again from the files on disk, so the node is no longer offered
                ' for download and the missing size drops.
                RefreshTree()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the node on any button, so the right-click menus act on the node under the cursor.
    ''' </summary>
    Private Sub treeFirmware_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeFirmware.NodeMouseClick
        If e.Node IsNot Nothing Then
            treeFirmware.SelectedNode = e.Node
        Else
            treeFirmware.SelectedNode = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Wired to MouseUp. A missing version gets the version menu and a model node gets the folder
    ''' menu. The strip is assigned only for Show and cleared afterwards, so the tree keeps no
    ''' standing context menu.
    ''' </summary>
    Private Sub treeFirmware_MouseClick(sender As Object, e As MouseEventArgs) Handles treeFirmware.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If treeFirmware.SelectedNode IsNot Nothing AndAlso treeFirmware.SelectedNode.Level = 1 AndAlso treeFirmware.SelectedNode.Tag IsNot Nothing Then
                mnuTitle.Text = treeFirmware.SelectedNode.Parent.Text & " v" & CType(treeFirmware.SelectedNode.Tag, FirmwareVersion).version.ToString() & IIf(CType(treeFirmware.SelectedNode.Tag, FirmwareVersion).beta, " BETA", "")
                treeFirmware.ContextMenuStrip = cmnuFirmware
                treeFirmware.ContextMenuStrip.Show(treeFirmware, e.Location)
                treeFirmware.ContextMenuStrip = Nothing
            End If

            If treeFirmware.SelectedNode IsNot Nothing AndAlso treeFirmware.SelectedNode.Level = 0 Then
                ' A root node's Text is the model or folder name, which matches the folder layout
                ' under firmwareDataPath.
                Dim releaseNotesPath = firmwareDataPath & treeFirmware.SelectedNode.Text & IO.Path.DirectorySeparatorChar & "ReleaseNote.txt"

                mnuReleaseNotes.Enabled = IO.File.Exists(releaseNotesPath)

                treeFirmware.ContextMenuStrip = cmnuFolder
                treeFirmware.ContextMenuStrip.Show(treeFirmware, e.Location)
                treeFirmware.ContextMenuStrip = Nothing
            End If
        End If
    End Sub

    Private Sub mnuOpenFolder_Click(sender As Object, e As EventArgs) Handles mnuOpenFolder.Click
        If treeFirmware.SelectedNode IsNot Nothing AndAlso treeFirmware.SelectedNode.Level = 0 Then
            Dim path = firmwareDataPath & treeFirmware.SelectedNode.Text

            ' Process.Start on a folder path opens it with the shell.
            System.Diagnostics.Process.Start(path)
        End If
    End Sub

    Private Sub mnuReleaseNotes_Click(sender As Object, e As EventArgs) Handles mnuReleaseNotes.Click
        If treeFirmware.SelectedNode IsNot Nothing AndAlso treeFirmware.SelectedNode.Level = 0 Then
            Dim releaseNotesPath = firmwareDataPath & treeFirmware.SelectedNode.Text & IO.Path.DirectorySeparatorChar & "ReleaseNote.txt"

            If IO.File.Exists(releaseNotesPath) Then
                System.Diagnostics.Process.Start(releaseNotesPath)
            Else
                MsgBox("The release notes file could not be found. Please try checking for missing firmware again.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks every version node and fetches each one that still carries a Tag. A refused query
    ''' stops the remaining downloads at once.
    ''' </summary>
    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        For Each rootnode As TreeNode In treeFirmware.Nodes
            For Each node As TreeNode In rootnode.Nodes
                If node.Tag IsNot Nothing Then
                    Dim version As FirmwareVersion = node.Tag

                    node.ImageIndex = 3
                    node.SelectedImageIndex = 3
                    treeFirmware.Refresh()

                    Dim file = GitHubAPI.Methods.RepositoryContents(version.path, Nothing)

                    If file.StatusCode = Net.HttpStatusCode.Forbidden Then
                        MsgBox("You have reached the maximum number of firmware server queries for this hour. Please try again in the next hour.")

                        Exit Sub
                    Else
                        If file IsNot Nothing And Not file.Data Is Nothing Then

                            Dim fileContents = Convert.FromBase64String(file.Data(0).content)

                            Dim filePath As String = firmwareDataPath & version.path

                            If Not IO.File.Exists(filePath) Then

                                Dim stream = New IO.FileStream(filePath, IO.FileMode.CreateNew)
                                stream.Write(fileContents, 0, fileContents.Length)
                                stream.Close()
                            End If

                            If node.Index = 0 Then
                                node.ImageIndex = 4
                                node.SelectedImageIndex = 4
                            Else
                                node.ImageIndex = 1
                                node.SelectedImageIndex = 1
                            End If

                            ' Clearing Tag makes a later click skip this node.
                            node.Tag = Nothing
                        Else
                            ' With no data returned, the node goes back to the missing image.
                            node.ImageIndex = 2
                            node.SelectedImageIndex = 2
                        End If
                    End If
                End If
            Next
        Next

        MsgBox("All firmware files have finished downloading.")
    End Sub

    ''' <summary>
    ''' Orders root nodes alphabetically and a model's version nodes newest first.
    ''' </summary>
    Public Class NodeSorter
        Implements IComparer
        Private regexp As New System.Text.RegularExpressions.Regex("(\d+\.\d+\.\d+)(b?)")

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare

            Dim tx As TreeNode = CType(x, TreeNode)
            Dim ty As TreeNode = CType(y, TreeNode)

            If tx.Level = 0 Then
                Return tx.Text.CompareTo(ty.Text)
            End If

            ' The version comes from the node key, so "AB1.2.3b" gives "1.2.3" and "b".
            Dim txTag = regexp.Match(tx.Name)
            Dim tyTag = regexp.Match(ty.Name)

            Dim xVersion As New Version(txTag.Groups(1).Value)
            Dim yVersion As New Version(tyTag.Groups(1).Value)

            ' For the same version, "" sorts before "b", so the release comes before its beta.
            If xVersion = yVersion Then
                Return txTag.Groups(2).Value.CompareTo(tyTag.Groups(2).Value)
            End If

            ' The arguments are swapped to get a descending order. Version compares its parts as
            ' numbers, so 1.10.0 sorts above 1.9.0.
            Return yVersion.CompareTo(xVersion)
        End Function
    End Class
End Class
