Imports RestSharp

''' <summary>
''' Queries the firmware server, a GitHub-style repository API whose base address is
''' My.Settings.FirmwareServer.
''' </summary>
Public Class GitHubAPI

    Public Class Tree
        Public Property tree As List(Of Node)

        Public Class Node
            Public Property path As String
            Public Property type As String
            Public Property size As Integer
        End Class
    End Class

    Public Class Content
        Public Property name As String
        Public Property path As String
        Public Property content As String
    End Class

    Public Class Methods

        ''' <summary>
        ''' Lists the files of a branch; with recursive the model folders' files follow each folder.
        ''' </summary>
        Public Shared Function Tree(ByVal branch As String, ByVal recursive As Boolean) As IRestResponse(Of GitHubAPI.Tree)
            Dim request As New RestRequest("git/trees/" & branch, Method.GET)
            If recursive Then request.AddQueryParameter("recursive", "1")
            Return New RestClient(My.Settings.FirmwareServer).Execute(Of GitHubAPI.Tree)(request)
        End Function

        ''' <summary>
        ''' Fetches a file; Data(0).content holds it in base64. A ref of Nothing reads the default branch.
        ''' </summary>
        Public Shared Function RepositoryContents(ByVal path As String, ByVal ref As String) As IRestResponse(Of List(Of Content))
            Dim request As New RestRequest("contents/" & path, Method.GET)
            If ref IsNot Nothing Then request.AddQueryParameter("ref", ref)
            Return New RestClient(My.Settings.FirmwareServer).Execute(Of List(Of Content))(request)
        End Function

    End Class

End Class
