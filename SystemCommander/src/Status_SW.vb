''' <summary>
''' Exposes a set of action buttons as events and shows a reported device state. Each button click
''' only raises a matching event carrying this control, so the owner decides what command to send.
''' The owner later reports the resulting state back through SetLEDState and SetSwitchState, which
''' redraw the LED image, the mode label and which of the On and Off buttons may be pressed.
''' </summary>
Public Class Status_SW

    ''' <summary>
    ''' Each event passes the control itself, so one handler can serve several instances and still
    ''' tell which one was pressed.
    ''' </summary>
    Event OnPressed(ByVal sender As Status_SW)
    Event OffPressed(ByVal sender As Status_SW)
    Event TogglePressed(ByVal sender As Status_SW)
    Event PulsePressed(ByVal sender As Status_SW)
    Event BlinkPressed(ByVal sender As Status_SW)
    Event DimPressed(ByVal sender As Status_SW)
    Event RampPressed(ByVal sender As Status_SW)

    ''' <summary>
    ''' The Handles clause binds this to btnOn, not the method name, and likewise btnClose_Click
    ''' handles btnOff.
    ''' </summary>
    Private Sub btnOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnOn.Click
        RaiseEvent OnPressed(Me)
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnOff.Click
        RaiseEvent OffPressed(Me)
    End Sub

    Private Sub btnToggle_Click(sender As System.Object, e As System.EventArgs) Handles btnToggle.Click
        RaiseEvent TogglePressed(Me)
    End Sub

    Private Sub btnPulse_Click(sender As System.Object, e As System.EventArgs) Handles btnPulse.Click
        RaiseEvent PulsePressed(Me)
    End Sub

    Private Sub btnBlink_Click(sender As System.Object, e As System.EventArgs) Handles btnBlink.Click
        RaiseEvent BlinkPressed(Me)
    End Sub

    Private Sub btnDim_Click(sender As System.Object, e As System.EventArgs) Handles btnDIM.Click
        RaiseEvent DimPressed(Me)
    End Sub

    Private Sub btnRamp_Click(sender As System.Object, e As System.EventArgs) Handles btnRamp.Click
        RaiseEvent RampPressed(Me)
    End Sub

    ''' <summary>
    ''' The state letter picks the display. Any letter not listed leaves every control unchanged
    ''' except the Pulse button, which is re-enabled first.
    ''' </summary>
    Public Sub SetLEDState(ByVal state As String, ByVal level As Integer)
        ' Pulse is re-enabled on each call, so only a "P" state with a nonzero level leaves it
        ' disabled.
        btnPulse.Enabled = True
        Select Case state
            ' Only levels 0 and 1 change the image and buttons here; any other level keeps them as
            ' they were, though the mode label is still hidden.
            Case "X"
                If level = 0 Then
                    picLED.Image = LEDImages.Images(0)
                    btnOn.Enabled = True
                    btnOff.Enabled = False
                ElseIf level = 1 Then
                    picLED.Image = LEDImages.Images(1)
                    btnOn.Enabled = False
                    btnOff.Enabled = True
                End If
                lblMode.Visible = False
            Case "P"
                ' Any nonzero level counts as on; for example, level 50 shows image 1 and disables
                ' On and Pulse.
                If level = 0 Then
                    picLED.Image = LEDImages.Images(0)
                    btnOn.Enabled = True
                    btnOff.Enabled = False
                Else
                    picLED.Image = LEDImages.Images(1)
                    btnOn.Enabled = False
                    btnOff.Enabled = True
                    btnPulse.Enabled = False
                End If
                lblMode.Visible = False
            ' Blink and Dim ignore the level, replace the LED image with a text label and always
            ' allow only Off.
            Case "B"
                picLED.Image = Nothing
                lblMode.Text = "BLINK"
                lblMode.Visible = True
                btnOn.Enabled = False
                btnOff.Enabled = True
            Case "D"
                picLED.Image = Nothing
                lblMode.Text = "DIM"
                lblMode.Visible = True
                btnOn.Enabled = False
                btnOff.Enabled = True
            Case "R"
                picLED.Image = Nothing
                lblMode.Text = "RAMP"
                lblMode.Visible = True
                ' Level 0 is fully off and 100 fully on; for example, level 40 enables both
                ' buttons so the user can go either way.
                If level = 0 Then
                    btnOn.Enabled = True
                    btnOff.Enabled = False
                ElseIf level = 100 Then
                    btnOn.Enabled = False
                    btnOff.Enabled = True
                Else
                    btnOn.Enabled = True
                    btnOff.Enabled = True
                End If
        End Select

    End Sub

    Public Sub SetSwitchState(ByVal state As Boolean)
        ' The image index comes from CommonCode.BooleanToInt, so SwitchImages needs an image at
        ' each index it can return.
        picSwitch.Image = SwitchImages.Images(CommonCode.BooleanToInt(state))
    End Sub

End Class
