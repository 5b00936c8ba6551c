''' <summary>
''' Shown by frmConfig while the TCP connection to a LAN Bridge is down and TCPCComms retries it.
''' frmConfig hides it with DialogResult OK once connected; a close by the user only hides it too,
''' without OK, which frmConfig takes as going offline.
''' </summary>
Public Class frmTCPConnection

    Private Sub frmTCPConnection_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.DialogResult = DialogResult.Cancel
            Me.Hide()
        End If
    End Sub

End Class
