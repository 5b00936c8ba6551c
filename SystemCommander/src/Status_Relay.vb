''' <summary>
''' User control for one relay that turns its open, close, toggle and pulse buttons into events
''' carrying itself as sender. The host reports the relay state back through SetState, which updates
''' the LED picture and which buttons can be pressed.
''' </summary>
Public Class Status_Relay


    '-----------
    ' EVENTS
    '-----------

    Public Event OpenPressed(ByVal sender As Status_Relay)
    Public Event ClosePressed(ByVal sender As Status_Relay)
    Public Event TogglePressed(ByVal sender As Status_Relay)
    Public Event PulsePressed(ByVal sender As Status_Relay)


    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        RaiseEvent OpenPressed(Me)
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        RaiseEvent ClosePressed(Me)
    End Sub


    Private Sub btnToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToggle.Click
        RaiseEvent TogglePressed(Me)
    End Sub


    Public Sub SetState(ByVal state As Boolean)
        ' The LED image index comes from CommonCode.BooleanToInt applied to the state.
        picLED.Image = portImages.Images(CommonCode.BooleanToInt(state))

        ' True enables only Open, while False enables Close and Pulse instead; Toggle is never
        ' changed here, so it keeps whatever enabled state it already had.
        If state = True Then
            btnOpen.Enabled = True
            btnClose.Enabled = False
            btnPulse.Enabled = False
        Else
            btnOpen.Enabled = False
            btnClose.Enabled = True
            btnPulse.Enabled = True
        End If
    End Sub


    Private Sub btnPulse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPulse.Click
        RaiseEvent PulsePressed(Me)
    End Sub
End Class
