''' <summary>
''' Dialog for adding or editing one macro action, made of a delay in milliseconds and a raw CFLink
''' command string. The caller sets the public fields before showing it modally. In "UPDATE" mode
''' the load handler fills the controls by parsing m_ActionInfo. OK and Test both check the command
''' through the same conversion and validation step. Test also raises SendToCFLinkRAW so a listener
''' can send the command, and the action builder opens a nested dialog that can replace the command
''' text.
''' </summary>
Public Class frmMacroAction

    ''' <summary>
    ''' Handed to the action builder dialog so it can work against the same network.
    ''' </summary>
    Public CurrentNetwork As CFLinkNetwork
    Public Event SendToCFLinkRAW(ByVal Msg As String, ByVal IsBroadcast As String)

    Public m_MacroType As QuameDex.SchProcessor.ACTION_TYPE
    Public m_MacroName As String

    ''' <summary>
    ''' Expected to be "ADD" or "UPDATE"; any other value leaves the title and controls at their
    ''' designer defaults.
    ''' </summary>
    Public m_Option As String
    Public m_ActionID As Integer
    Public m_ActionInfo As String

    Private Sub frmMacroAction_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.lblDelayRepeat.Text = "Delay (ms):"
        lblMacro.Text = m_MacroName

        Select Case m_Option
            Case "ADD"
                Me.Text = "Add Macro Action"
            Case "UPDATE"
                Me.Text = "Edit Macro Action"

                ' Splits "Key: value" pairs separated by ", ". For example, "Delay: 500, Command:
                ' abc" yields ("Delay", "500") and then ("Command", "abc"), because the lazy value
                ' stops at the first comma-space or at the end.
                Dim regex As String = "\s?(.*?): (.*?)(?:,\s|$)"
                Dim myRegex As New System.Text.RegularExpressions.Regex(regex)
                Dim mymatches As System.Text.RegularExpressions.MatchCollection = myRegex.Matches(m_ActionInfo)
                If Not mymatches Is Nothing Then
                    For Each match As System.Text.RegularExpressions.Match In mymatches
                        Select Case match.Groups(1).Value
                            ' Repeats and Delay both load into the same numeric control, so
                            ' whichever pair appears later in the text wins.
                            Case "Repeats"
                                txtDelayRepeat.Value = CDec(match.Groups(2).Value)
                            Case "Delay"
                                txtDelayRepeat.Value = CDec(match.Groups(2).Value)
                            Case "Command"
                                txtCommand.Text = match.Groups(2).Value
                        End Select
                    Next
                End If

        End Select

    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Rejects an empty command before validation, so the user sees a specific message.
        If txtCommand.Text = "" Then
            MessageBox.Show("'Command' cannot be empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCommand.Focus()
            Exit Sub
        End If

        Dim IsValid As Boolean = False

        'Test validity of raw message
        Try
            Dim byteArray = IxdeNex.Helper.cmd_string_to_cmd_bytes(txtCommand.Text)
            IsValid = IxdeNex.Helper.validate_cf_command_byte(byteArray)
        Catch ex As Exception
        End Try

        If Not IsValid Then
            MessageBox.Show("'Command' is not a valid CFLink protocol message. All commands must adhere to the CFLink Protocol specification." & Environment.NewLine & "Hex bytes should be entered in \x00 to \xFF format.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCommand.Focus()
            Exit Sub
        End If

        ' Setting DialogResult on a modal form closes it and returns OK from ShowDialog; the
        ' caller reads the controls afterwards.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnActionBuilder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActionBuilder.Click

        Dim act As New frmMacroActionBuilder()
        act.CurrentNetwork = CurrentNetwork
        ' The builder's result is copied only on OK, so cancelling keeps the current command text.
        Dim res As DialogResult = act.ShowDialog(Me)

        If res = System.Windows.Forms.DialogResult.OK Then
            Me.txtCommand.Text = act.m_Action
        End If
        ' Forms shown with ShowDialog are not disposed on close, so the builder is disposed here.
        act.Dispose()

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.txtDelayRepeat.Value = 0
    End Sub

    Private Sub btnSecond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSecond.Click
        ' The preset buttons add to the current value rather than replace it. For example, 1s
        ' followed by 5s gives 6000 ms; Clear resets it to 0.
        Me.txtDelayRepeat.Value += 1000
    End Sub

    Private Sub btnSecond5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSecond5.Click
        Me.txtDelayRepeat.Value += 5000
    End Sub

    Private Sub btnSecond10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSecond10.Click
        Me.txtDelayRepeat.Value += 10000
    End Sub

    Private Sub btnSecond30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSecond30.Click
        Me.txtDelayRepeat.Value += 30000
    End Sub

    Private Sub btnMinute1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinute1.Click
        Me.txtDelayRepeat.Value += 60000
    End Sub

    Private Sub btnMinute5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinute5.Click
        Me.txtDelayRepeat.Value += 300000
    End Sub

    Private Sub btnMinute10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinute10.Click
        Me.txtDelayRepeat.Value += 600000
    End Sub

    Private Sub btnHour1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHour1.Click
        Me.txtDelayRepeat.Value += 3600000
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Dim IsValid As Boolean = False

        'Test validity of raw message
        Try
            Dim byteArray = IxdeNex.Helper.cmd_string_to_cmd_bytes(txtCommand.Text)
            IsValid = IxdeNex.Helper.validate_cf_command_byte(byteArray)
        Catch ex As Exception
        End Try

        If Not IsValid Then
            MessageBox.Show("'Command' is not a valid CFLink protocol message. All commands must adhere to the CFLink Protocol specification." & Environment.NewLine & "Hex bytes should be entered in \x00 to \xFF format.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCommand.Focus()
            Exit Sub
        End If

        ' Sends only after validation succeeds, with the broadcast flag False; whoever handles the
        ' event does the actual send.
        RaiseEvent SendToCFLinkRAW(txtCommand.Text, False)

    End Sub
End Class
