' Dialog for choosing how to connect (serial COM port, UDP over a chosen Ethernet adapter, or
' direct TCP to an address and port) and for testing a TCP target. On load it opens the tab
' matching the saved mode, fills the fields from My.Settings, then builds the adapter and COM port
' lists, each of which can be rebuilt by its refresh button. OK and Cancel only set DialogResult
' and close the form.
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.NetworkInformation

Public Class frmConnectionSettings

    ''' <summary>
    ''' Filled in step with cboAdapter's items, so an item's index finds its interface here; an
    ''' interface with several short addresses is added once per address.
    ''' </summary>
    Public NICs As New List(Of NetworkInterface)

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmConnectionSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Set the selected tab to mirror the selected mode.
        If My.Settings.ConnectionMode = "Ethernet" Then

            ' Ethernet with any EthernetMode other than "UDP" opens the direct TCP tab, and any
            ' ConnectionMode other than "Ethernet" opens the serial tab.
            If My.Settings.EthernetMode = "UDP" Then
                Me.tabModes.SelectedTab = tabEthernet
            Else
                Me.tabModes.SelectedTab = tabDirectTCP
            End If

        Else
            Me.tabModes.SelectedTab = tabSerial
        End If

        'Update the named Ethernet adapters list.
        UpdateAdapters()

        'Populate the various related fields.
        txtPort.Text = My.Settings.EthernetPort
        txtTCPPort.Text = My.Settings.TCPPort
        txtIPAddress.Text = My.Settings.TCPIP

        chkShowAllLogs.Checked = My.Settings.ShowAllLogs

        lblTest.Text = ""

        'Update the Comm ports list.
        UpdateCommPorts()

    End Sub

    Private Sub UpdateAdapters()
        ' Both lists are cleared together so their indexes stay aligned.
        NICs.Clear()
        cboAdapter.Items.Clear()

        Dim allNICs As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()

        For Each NIC As NetworkInterface In allNICs

            If (NIC.OperationalStatus = OperationalStatus.Up) Then
                ' Only interfaces that are up and of these wired, wireless or PPP types are
                ' offered, so loopback and tunnel interfaces never appear.
                If NIC.NetworkInterfaceType = NetworkInterfaceType.GigabitEthernet Or _
                   NIC.NetworkInterfaceType = NetworkInterfaceType.Ethernet Or _
                   NIC.NetworkInterfaceType = NetworkInterfaceType.Ethernet3Megabit Or _
                   NIC.NetworkInterfaceType = NetworkInterfaceType.FastEthernetFx Or _
                   NIC.NetworkInterfaceType = NetworkInterfaceType.FastEthernetT Or _
                   NIC.NetworkInterfaceType = NetworkInterfaceType.Wireless80211 Or _
                   NIC.NetworkInterfaceType = NetworkInterfaceType.Ppp Then

                    For Each UnicastAddress As UnicastIPAddressInformation In NIC.GetIPProperties().UnicastAddresses

                        'cut off IPv6 addresses since we can't parse them yet
                        If UnicastAddress.Address.ToString.Length <= 15 Then

                            NICs.Add(NIC)
                            cboAdapter.Items.Add(NIC.Name & " - " & UnicastAddress.Address.ToString)

                            ' Each matching entry overwrites the selection, so when the saved
                            ' adapter has several addresses its last one ends up selected.
                            If My.Settings.AdapterName = NIC.Name Then
                                cboAdapter.SelectedIndex = cboAdapter.Items.Count - 1
                            End If

                        End If
                    Next

                End If


            End If

        Next
    End Sub

    Private Sub UpdateCommPorts()

        'Clear the current list.
        cboPorts.Items.Clear()
        cboPorts.Enabled = True

        'Make sure we have a Serial Comms object to work with.
        If CFLinkSerial Is Nothing Then
            ' The serial object is created on first use and kept, so later refreshes reuse it.
            CFLinkSerial = New SerialComms
        End If

        'Get the current total number of available comms ports.
        PortCount = CFLinkSerial.GetCommPorts.Length

        'Check if we found any comms ports:
        If PortCount = 0 Then
            'There are no comms ports detected.
            cboPorts.Items.Add("No COM Ports Found!")
            ' The placeholder is selected and the box disabled so it cannot be picked as a port.
            cboPorts.SelectedIndex = 0
            cboPorts.Enabled = False
        Else
            'There is at least one comms port detected.

            Dim PortName As String
            For Each PortName In CFLinkSerial.GetCommPorts
                'Add each one to the list.
                cboPorts.Items.Add(PortName)
            Next

            ' If the saved port is no longer present, nothing is selected and the check below
            ' falls back to the first port.
            cboPorts.SelectedItem = My.Settings.COMPort

            If cboPorts.Items.Count > 0 Then
                If cboPorts.SelectedIndex < 0 Then
                    cboPorts.SelectedIndex = 0
                End If
            End If

        End If

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        'Update the Comm ports list.
        UpdateCommPorts()
    End Sub

    Private Sub btnRefreshAdapters_Click(sender As Object, e As EventArgs) Handles btnRefreshAdapters.Click
        'Update the named Ethernet adapters list.
        UpdateAdapters()
    End Sub

    Private Sub btnTestTCP_Click(sender As Object, e As EventArgs) Handles btnTestTCP.Click
        'Test the TCP connection:

        lblTest.ForeColor = Color.Black
        lblTest.Text = "Testing..."
        ' Forces "Testing..." to paint now, because the connect attempt below blocks the UI thread
        ' for up to five seconds.
        lblTest.Refresh()

        Try

            Using sock As New System.Net.Sockets.Socket(Sockets.AddressFamily.InterNetwork, Sockets.SocketType.Stream, Sockets.ProtocolType.Tcp)

            ' CInt throws on non-numeric port text, which lands in the Catch and shows "Fail!".
            Dim result As IAsyncResult = sock.BeginConnect(txtIPAddress.Text, CInt(txtTCPPort.Text), Nothing, Nothing)
            Dim success As Boolean = result.AsyncWaitHandle.WaitOne(5000, True)

            ' The outcome is read from sock.Connected, so a connection still pending after the
            ' five-second wait counts as a failure.
            If sock.Connected Then
                lblTest.ForeColor = Color.Green
                lblTest.Text = "Success!"
            Else
                lblTest.ForeColor = Color.Red
                lblTest.Text = "Fail!"
            End If

            sock.Close()

            End Using

        Catch ex As Exception
            ' Any error, such as an unresolvable host or a malformed port, is reported the same
            ' way as a refused connection.
            lblTest.ForeColor = Color.Red
            lblTest.Text = "Fail!"
        End Try

    End Sub
End Class
