''' <summary>
''' Pairs an integer delay with command text; it holds data only.
''' </summary>
Public Class StartupCommand
    Public Delay As Integer
    Public CommandData As String
End Class
