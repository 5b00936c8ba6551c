' Replays a macro from a grid whose rows hold a status (column 0), a delay (column 1) and a raw
' message (column 2). Start clears the statuses and runs the rows on a BackgroundWorker, which
' marks each row Waiting, sleeps, sends its message and marks it Sent. Sending rewrites marked
' text, then routes by My.Settings.ConnectionMode to the serial or UDP link and raises
' OutgoingCFLink. Stop and form closing request cancellation, which the worker checks before and
' after each delay.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Public Class frmMacroTest

    ''' <summary>
    ''' Supplies the target IPAddress for non-broadcast UDP sends, so it must be set before one
    ''' happens.
    ''' </summary>
    Public CurrentNetwork As CFLinkNetwork

#Region "Events"
    ''' <summary>
    ''' Raised after each send with the destination (COM port or IP address) and the message text.
    ''' </summary>
    Public Event OutgoingCFLink(ByVal Address As String, ByVal msg As String)
#End Region

#Region "Form Controls"

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        If dgvActions.Rows.Count = 0 Or bgwMacroTesting.IsBusy Then Exit Sub

        btnStart.Enabled = False
        btnStop.Enabled = True

        ' Clears old statuses so a rerun shows progress from the start.
        For Each row As DataGridViewRow In dgvActions.Rows
            row.Cells(0).Value = ""
        Next

        bgwMacroTesting.RunWorkerAsync()
    End Sub

    Private Sub RunMacro() Handles bgwMacroTesting.DoWork
        For Each MacroStep As DataGridViewRow In dgvActions.Rows
            If bgwMacroTesting.CancellationPending Then Exit For

            ' DoWork runs on a worker thread, so grid updates are marshalled to the UI thread
            ' through Invoke.
            dgvActions.Invoke(New MethodInvoker(Sub() dgvActions.Rows(MacroStep.Index).Cells(0).Value = "Waiting"))

            ' The delay is in milliseconds; for example "500" waits half a second before sending,
            ' while "0" sends at once.
            If MacroStep.Cells(1).Value <> "0" Then
                Threading.Thread.Sleep(MacroStep.Cells(1).Value)
            End If

            ' Checked again so a Stop during the delay keeps that step from being sent.
            If bgwMacroTesting.CancellationPending Then Exit For

            SendToCFLinkRAW(MacroStep.Cells(2).Value)
            dgvActions.Invoke(New MethodInvoker(Sub() dgvActions.Rows(MacroStep.Index).Cells(0).Value = "Sent"))
        Next
    End Sub

    ''' <summary>
    ''' Runs after normal completion and after cancellation alike.
    ''' </summary>
    Private Sub MacroCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgwMacroTesting.RunWorkerCompleted
        btnStop.Enabled = False
        btnStart.Enabled = True
    End Sub

    Public Sub SendToCFLinkRAW(ByVal msg As String, Optional IsBroadcast As Boolean = False)

        ' Text between literal \xF4 and \xF5\xF5 markers on one line gets Chr(197) on each side,
        ' so "\xF4AB\xF5\xF5" becomes "\xF4", Chr(197), "AB", Chr(197), "\xF5\xF5".
        msg = Regex.Replace(msg, "\\xF4(.*)\\xF5\\xF5", "\xF4" & Chr(197) & "$1" & Chr(197) & "\xF5\xF5", RegexOptions.Multiline)

        SendToCFLink(msg, IsBroadcast)
    End Sub

    Private Sub SendToCFLink(ByVal msg As String, Optional IsBroadcast As Boolean = False)

        ' Only the Serial and Ethernet/UDP branches send anything.
        Select Case My.Settings.ConnectionMode
            Case "Serial"
                CFLinkSerial.SendMsg(msg)
                RaiseEvent OutgoingCFLink(My.Settings.COMPort, msg)

            Case "Ethernet"

                Select Case My.Settings.EthernetMode

                    Case "UDP"
                        If IsBroadcast Then
                            ' Each broadcast closes the socket, ignoring close errors, then
                            ' reopens it on the broadcast address.
                            Try
                                CFLinkUDP.Close()
                            Catch ex As Exception
                            End Try

                            CFLinkUDP.IsBroadcast = True
                            CFLinkUDP.IPAddress = Net.IPAddress.Broadcast.ToString
                            CFLinkUDP.Init()

                            CFLinkUDP.SendMsg(msg)
                            RaiseEvent OutgoingCFLink(CFLinkUDP.IPAddress, msg)
                        Else
                            ' The open UDP link is reused while its address matches CurrentNetwork
                            ' and reopened only when it differs.
                            If CFLinkUDP.IPAddress <> CurrentNetwork.IPAddress Then
                                Try
                                    CFLinkUDP.Close()
                                Catch ex As Exception

                                End Try

                                CFLinkUDP.IsBroadcast = False
                                CFLinkUDP.IPAddress = CurrentNetwork.IPAddress
                                CFLinkUDP.Init()
                            End If

                            CFLinkUDP.SendMsg(msg)
                            RaiseEvent OutgoingCFLink(CFLinkUDP.IPAddress, msg)
                        End If

                    Case "TCP"

                End Select

        End Select

    End Sub


    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        ' CancelAsync only requests a stop; the worker exits at its next check.
        bgwMacroTesting.CancelAsync()
        btnStop.Enabled = False
        btnStart.Enabled = True
    End Sub

    Private Sub frmMacroTest_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        btnStop.PerformClick()
    End Sub

#End Region



End Class
