Imports SystemCommander.My

Public Class SettingsTests

    ' What was changed comes back after a restart, and so does what this run never touched
    ' (on a new machine, the defaults).
    <Fact>
    Public Sub SavedSettingsAndUntouchedOnesSurviveARestart()
        Dim untouched As String = New MySettings().ConnectionMode

        Dim before As New MySettings()
        before.EthernetPort = "10300"
        before.StartupFormLocation = New Drawing.Point(12, 34)
        before.Save()

        Dim after As New MySettings()
        Assert.Equal("10300", after.EthernetPort)
        Assert.Equal(New Drawing.Point(12, 34), after.StartupFormLocation)
        Assert.Equal(untouched, after.ConnectionMode)
    End Sub

End Class
