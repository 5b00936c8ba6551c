' Holds firmware release data: each model keeps its versions and a list of GitHub tree nodes, and
' a version is found by its number string and beta flag. Two comparers sort firmware, one over
' version objects newest first, the other over file names by the version inside "_App_v…cfx",
' oldest first.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft
Imports System.Text.RegularExpressions

Public Class FirmwareVersion
#Region "Properties"

    Public Property version As System.Version
    Public Property beta As Boolean = False
    Public Property size As Integer
    Public Property path As String

#End Region

    Public Overrides Function ToString() As String
        ' Appends " BETA" for beta builds, so version 1.2.3 with beta set reads "1.2.3 BETA".
        Return version.ToString & IIf(beta, " BETA", "")
    End Function

End Class


Public Class FirmwareModel
#Region "Properties"
    Public Property model As String
    Public Property versions As New List(Of FirmwareVersion)
    Public Property notes As New List(Of GitHubAPI.Tree.Node)
#End Region


    Public Sub New(ByVal m As String)
        model = m
    End Sub

    Public Function GetVersion(ByVal version As String, Optional ByVal beta As Boolean = False) As FirmwareVersion
        For Each v As FirmwareVersion In versions
            ' Matches on the version's string form, so "1.2.0" does not find a version built from
            ' "1.2".
            If v.version.ToString = version And v.beta = beta Then Return v
        Next
        Return Nothing
    End Function

End Class

Public Class VersionComparer
    Implements System.Collections.Generic.IComparer(Of FirmwareVersion)

    Public Function Compare(ByVal x As FirmwareVersion, ByVal y As FirmwareVersion) As Integer Implements IComparer(Of FirmwareVersion).Compare
        ' For equal numbers, False sorts before True, so the release precedes its beta.
        If x.version = y.version Then
            'return compare of beta setting
            Return x.beta.CompareTo(y.beta)
        Else
            ' Arguments are swapped so higher versions sort first.
            Return y.version.CompareTo(x.version)
        End If
    End Function
End Class

Public Class VersionStringComparer
    Implements System.Collections.Generic.IComparer(Of String)

    Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements IComparer(Of String).Compare
        Dim match As Text.RegularExpressions.Match, matchY As Text.RegularExpressions.Match
        match = New Regex("_App_v(\d+\.\d+\.\d+)(b?)\.cfx").Match(x)
        matchY = New Regex("_App_v(\d+\.\d+\.\d+)(b?)\.cfx").Match(y)
        If match.Success And matchY.Success Then
            If match.Groups.Count > 1 And matchY.Groups.Count > 1 Then
                If match.Groups(1).Value = matchY.Groups(1).Value Then
                    ' Swapped order puts "b" first, so "_App_v1.0.0b.cfx" sorts before
                    ' "_App_v1.0.0.cfx".
                    Return matchY.Groups(2).Value.CompareTo(match.Groups(2).Value) 'return compare of beta setting
                Else
                    Dim ver1 As New Version(match.Groups(1).Value)
                    Dim ver2 As New Version(matchY.Groups(1).Value)
                    Return ver1.CompareTo(ver2)
                End If
            End If
        End If

        ' Names without the version pattern fall back to plain string order.
        Return x.CompareTo(y)
    End Function

End Class
