#Region "Imports"

Imports System.Threading
Imports System.IO.Ports
Imports IxdeNex
Imports RestSharp
Imports Newtonsoft.Json

#End Region ' Imports

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

#Region "Comms Error"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' This is where we handle a comms error
    ''' </summary>
    ''' <param name="errorMsg"></param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub CommsError(ByVal errorMsg As String)
    End Sub

#End Region ' Comms Error

#Region "Get Network Methods"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' this gets a network by comparing IP address
    ''' </summary>
    ''' <param name="IPAddress"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetNetwork(ByVal IPAddress As String) As CFLinkNetwork
        ' Returns the first network whose IPAddress equals the argument, or Nothing when none
        ' does, so callers must check the result.
        For Each n As CFLinkNetwork In Networks
            If n.IPAddress = IPAddress Then
                Return n
            End If
        Next
        Return Nothing
    End Function 'GetNetwork

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' this gets a network by comparing Name
    ''' </summary>
    ''' <param name="Name"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetNetworkByName(ByVal Name As String) As CFLinkNetwork
        ' Returns the first network whose Name equals the argument. With duplicate names later
        ' ones are never found, and Nothing means no match.
        For Each n As CFLinkNetwork In Networks
            If n.Name = Name Then
                Return n

            End If
        Next
        Return Nothing
    End Function 'GetNetworkByName

#End Region ' Get Network Methods

#Region "Main Menu Code"

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Application.Exit()
    End Sub 'mnuExit_Click

    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
        Dim settings As New frmConnectionSettings()
        Dim res As DialogResult = settings.ShowDialog(Me)
        ' Settings are written only when the dialog closes with OK. The selected tab decides the
        ' connection mode.
        If res = Windows.Forms.DialogResult.OK Then
            ' we need to check which pane is visible, as we need to decide what type of
            ' connection we are making.
            If settings.tabModes.SelectedTab Is settings.tabEthernet Then
                My.Settings.ConnectionMode = "Ethernet"
                My.Settings.EthernetMode = "UDP"
                ' The UDP port is stored as the raw text, unlike the TCP port below.
                My.Settings.EthernetPort = settings.txtPort.Text
            ElseIf settings.tabModes.SelectedTab Is settings.tabDirectTCP Then
                My.Settings.ConnectionMode = "Ethernet"
                My.Settings.EthernetMode = "TCP"
                My.Settings.TCPIP = settings.txtIPAddress.Text
                ' A port that is not a number leaves the saved port as it was.
                If IsNumeric(settings.txtTCPPort.Text) Then My.Settings.TCPPort = CInt(settings.txtTCPPort.Text)
            Else
                My.Settings.ConnectionMode = "Serial"
                ' SelectedItem must be set before ToString is called. Any entry not starting with
                ' "COM" stores an empty port.
                If settings.cboPorts.SelectedItem.ToString().StartsWith("COM") Then
                    My.Settings.COMPort = settings.cboPorts.SelectedItem
                Else
                    My.Settings.COMPort = ""
                End If
            End If

            ' set the adapter name if we have changed it
            If settings.cboAdapter.SelectedIndex <> -1 Then
                ' The combo index is used as a position in NICs, so both lists must keep the same
                ' order. With no selection the stored adapter is left unchanged.
                My.Settings.AdapterName = settings.NICs(settings.cboAdapter.SelectedIndex).Name
            End If
            ' retrieve the show all logs, it may have changed.....
            My.Settings.ShowAllLogs = settings.chkShowAllLogs.Checked
            ' lets go back offline....
            If btnOnlineState.Text <> "OFFLINE" Then
                btnOnlineState.PerformClick()
                btnOnlineState.Text = "PLEASE WAIT..."
                ' The Sleep below blocks the UI thread, so the tool strip is repainted first or
                ' the wait message would not show.
                tsDeviceTree.Refresh()
                Thread.Sleep(3000)
                btnOnlineState.PerformClick()
            End If
        End If
        settings.Dispose()
    End Sub 'mnuSettings_Click

    Private Sub mnuAbout_Click(sender As Object, e As EventArgs) Handles mnuAbout.Click
        Dim about As New frmAbout()
        about.ShowDialog()
    End Sub 'mnuAbout_Click

    Private Sub mnuUpdateFirmwareMulti_Click(sender As Object, e As EventArgs) Handles mnuUpdateFirmwareMulti.Click
        Dim updMulti As New frmFirmwareUpdMulti()
        ' The handler is attached before ShowDialog so messages the dialog sends during the update
        ' reach this form.
        AddHandler updMulti.OutgoingCFLink, New frmFirmwareUpdMulti.OutgoingCFLinkEventHandler(AddressOf OutgoingCFLink)
        ' The dialog scans through this form's link: as in this form's own scan, the WHO replies
        ' are not taken as answers to this form, which would re-read the selected device each time
        ' and hold up the dialog's handler behind it.
        m_Scanning = True
        Dim result = updMulti.ShowDialog(Me)
        m_Scanning = False
        ' Only an OK result triggers a rescan of the devices.
        If result = Windows.Forms.DialogResult.OK Then
            btnScan.PerformClick()
        End If
        updMulti.Dispose()
    End Sub 'mnuUpdateFirmwareMulti_Click

    Private Sub mnuUpdateFirmwareSingle_Click(sender As Object, e As EventArgs) Handles mnuUpdateFirmwareSingle.Click
        ' are we a single device? or multi-device?
        ' we can work this out if we have selected an item in the tree, and that item is
        ' a device. and if thats not null then we are dealing with a single item....
        Dim [Single] As Integer = If((m_SelectedNode IsNot Nothing AndAlso m_SelectedNode.Level = 1), 1, 0)
        ' OrElse stops here when nothing at level 1 is selected, so Tag.Model is never read on a
        ' missing node. Only a selected device whose model ends in "(App_Err)" takes the recovery
        ' branch; every other case opens the standard firmware dialog.
        If [Single] = 0 OrElse Not m_SelectedNode.Tag.Model Like "*(App_Err)" Then
            Dim updSingle As New frmFirmwareUpdSingle()
            updSingle.m_UpdateType = "FIRMWARE"
            AddHandler updSingle.OutgoingCFLink, New frmFirmwareUpdSingle.OutgoingCFLinkEventHandler(AddressOf OutgoingCFLink)
            If updSingle.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                btnScan.PerformClick()
            End If
            updSingle.Dispose()
        Else
            ' we need to use a different window for this, as its a split-window that will 
            ' also show a terminal.
            Dim updSingleFixed As New frmFirmwareUpdFixed()
            updSingleFixed.m_CurrentNetwork = CurrentNetwork
            ' The recovery dialog gets the model without its suffix, for example "X (App_Err)"
            ' becomes "X". Only the form with a leading space is removed.
            updSingleFixed.m_Model = m_SelectedNode.Tag.Model.ToString().Replace(" (App_Err)", "")
            updSingleFixed.m_CFLinkID = m_SelectedNode.Tag.CFLinkID
            ' This dialog reports through SendToCFLink, while the other firmware dialogs raise
            ' OutgoingCFLink.
            AddHandler updSingleFixed.SendToCFLink, New frmFirmwareUpdFixed.SendToCFLinkEventHandler(AddressOf SendToCFLink)
            ' On success the recovered device's node is removed directly, with no rescan like the
            ' other firmware paths.
            If updSingleFixed.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' remove the device from the list....
                m_SelectedNode.Remove()
            End If
            updSingleFixed.Dispose()
        End If
    End Sub 'mnuUpdateFirmwareSingle_Click

    Private Sub mnuGoOnline_Click(sender As Object, e As EventArgs) Handles mnuGoOnline.Click
        ' This and the go-offline item click the same toggle, so each flips the current state
        ' rather than forcing online or offline.
        btnOnlineState.PerformClick()
    End Sub 'mnuGoOnline_Click

    Private Sub mnuGoOffline_Click(sender As Object, e As EventArgs) Handles mnuGoOffline.Click
        btnOnlineState.PerformClick()
    End Sub 'mnuGoOffline_Click

#End Region ' Main Menu Code

End Class
