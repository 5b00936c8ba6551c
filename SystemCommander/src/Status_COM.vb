''' <summary>
''' Forwards each send-button click as a SendCmdPressed event carrying this instance.
''' </summary>
Public Class Status_COM
    Event SendCmdPressed(ByVal sender As Status_COM)
    Private Sub btnSendCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCmd.Click
        RaiseEvent SendCmdPressed(Me)
    End Sub
End Class
