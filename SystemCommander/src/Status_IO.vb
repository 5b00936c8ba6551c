''' <summary>
''' Displays one input/output point and reports its button presses to whoever owns it. SetMode picks
''' which widgets are shown for a one-letter mode code and formats the state string for display.
''' SetState later refreshes only the picture for that mode. The three button handlers raise events
''' that pass this instance, so one handler can serve many of these controls.
''' </summary>
Public Class Status_IO
    'Raise events on open/close/toggle commands
    Public Event OpenPressed(ByVal sender As Status_IO)
    Public Event ClosePressed(ByVal sender As Status_IO)
    Public Event TogglePressed(ByVal sender As Status_IO)

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        RaiseEvent OpenPressed(Me)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        RaiseEvent ClosePressed(Me)
    End Sub

    Private Sub btnToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToggle.Click
        RaiseEvent TogglePressed(Me)
    End Sub

    ''' <summary>
    ''' Sets up the control for a mode and shows IOState. IOState is parsed according to the mode,
    ''' so a string that doesn't fit the mode (such as "abc" for "D") throws a cast exception. An
    ''' unknown mode only updates the label.
    ''' </summary>
    Public Sub SetMode(ByVal IOMode As String, ByVal IOState As String)
        lblMode.Text = IOMode
        Select Case IOMode
            Case "D" 'Digital Input/Outputs (from Cresnet "D" or 8-Bit Binary input ports)
                ' CBool accepts "True"/"False" or a numeric string, where nonzero gives True, and
                ' the result selects the image.
                pic1.Image = RelayImages.Images(BooleanToInt(CBool(IOState)))
                txtValue.Visible = False
                btnOpen.Visible = False
                btnClose.Visible = False
                btnToggle.Visible = False

            Case "R", "A"     'Resistance inputs (from Cresnet "R"), Analog input (from Cresnet "A")
                pic1.Image = Nothing
                txtValue.Visible = True
                txtValue.Text = CStr(CSng(IOState))
                If IOMode = "R" Then
                    ' The raw value is scaled by 100 ohms, so "12" shows "1200 Ω".
                    txtValue.Text = CInt(IOState) * 100 & " Ω"
                ElseIf IOMode = "A" Then
                    ' The value is in tenths of a volt, so "125" shows "12.5 V".
                    txtValue.Text = CSng(IOState) / 10 & " V"
                End If

                btnOpen.Visible = False
                btnClose.Visible = False
                btnToggle.Visible = False

            Case "V", "S"     'Volume control (from Cresnet "V"), Serial send (from Cresnet "S")
                pic1.Image = Nothing
                txtValue.Visible = True
                ' Serial text that isn't numeric is shown as it is. Otherwise the value is rounded
                ' to an integer, so "3.7" shows "4".
                txtValue.Text = If(IOMode = "S" AndAlso Not IsNumeric(IOState), IOState, CStr(CInt(IOState)))

                btnOpen.Visible = False
                btnClose.Visible = False
                btnToggle.Visible = False


            Case "L"     'DigitalAll
                pic1.Image = LEDImages.Images(BooleanToInt(CBool(IOState)))
                txtValue.Visible = False
                ' In this mode btnOpen reads OFF but still raises OpenPressed, and btnClose reads
                ' ON and raises ClosePressed.
                btnOpen.Text = "OFF"
                btnClose.Text = "ON"
                btnOpen.Visible = True
                btnClose.Visible = True
                btnToggle.Visible = True
                ' Only the button that would change the current state is enabled: a true state
                ' enables OFF, and a false state enables ON.
                If CBool(IOState) Then
                    btnOpen.Enabled = True
                    btnClose.Enabled = False
                Else
                    btnOpen.Enabled = False
                    btnClose.Enabled = True
                End If


            Case "E"     'Only use for Crestron IO with RO relays
                pic1.Image = RelayImages.Images(BooleanToInt(CBool(IOState)))
                txtValue.Visible = False

                btnOpen.Visible = True
                btnClose.Visible = True
                btnToggle.Visible = True
                If CBool(IOState) Then
                    btnOpen.Enabled = True
                    btnClose.Enabled = False
                Else
                    btnOpen.Enabled = False
                    btnClose.Enabled = True
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Refreshes only the picture. The text and button enabling set by SetMode stay as they were,
    ''' so a changed "L" or "E" state needs SetMode to update the buttons.
    ''' </summary>
    Public Sub SetState(ByVal IOMode As String, ByVal IOState As String)
        Select Case IOMode
            Case "D" 'Digital Input/Outputs (from Cresnet "D" or 8-Bit Binary input ports)
                pic1.Image = RelayImages.Images(BooleanToInt(CBool(IOState)))

            Case "R", "V", "A", "S"     'Resistance, Volume control, Analog input, Serial send (from Cresnet)
                pic1.Image = Nothing

            Case "L"     'DigitalAll
                pic1.Image = LEDImages.Images(BooleanToInt(CBool(IOState)))

            Case "E"     'Only use for Crestron IO with RO relays
                pic1.Image = RelayImages.Images(BooleanToInt(CBool(IOState)))

            ' Unlike SetMode, an unknown mode clears the picture here.
            Case Else
                pic1.Image = Nothing

        End Select
    End Sub
End Class
