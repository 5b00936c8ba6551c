' Lets the user pick a target network, device and name to copy a macro to, then checks that the
' copy would not clash with an existing macro. The caller fills the public fields, above all
' CurrentNetwork, Networks, m_DS and m_Option, before showing the form. Load fills the network
' list, and the network selection in turn refills the device list. OK closes the dialog only when
' a device and a name are given and no matching row exists in m_DS's "Macro" table.
Imports QuameDex.SchProcessor

Public Class frmMacroDuplicate
    Public m_Option As String
    Public m_DS As New DataSet()
    Public m_CFDevice As String
    Public m_CFLinkID As Integer
    Public m_MacroType As SCHEDULER_TYPE
    Public m_MacroName As String
    Public Networks As New List(Of CFLinkNetwork)
    Public CurrentNetwork As CFLinkNetwork

    ''' <summary>
    ''' Returns the first network whose IPAddress equals the argument, or Nothing if none does.
    ''' </summary>
    Public Function GetNetwork(ByVal IPAddress As String) As CFLinkNetwork
        For Each item As CFLinkNetwork In Networks
            If item.IPAddress = IPAddress Then
                Return item
            End If
        Next
        Return Nothing
    End Function

    Private Sub frmMacroDuplicate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FROM Network
        txtFromCFNetwork.Text = CurrentNetwork.Name
        txtFromCFDevice.Text = m_CFDevice
        txtFromMacroName.Text = m_MacroName

        'TO Network
        If My.Settings.ConnectionMode = "Serial" Then
            cboCFNetwork.Items.Clear()
            cboCFNetwork.Items.Add(CurrentNetwork.Name)
            cboCFNetwork.SelectedIndex = 0
        Else
            For Each item As CFLinkNetwork In Networks
                With item
                    cboCFNetwork.Items.Add(.Name)
                End With
            Next
        End If
        ' Selects the current network's entry by its text, so the device list starts on the source
        ' network.
        cboCFNetwork.Text = CurrentNetwork.Name

        txtMacroName.Text = txtFromMacroName.Text
        txtMacroName.Focus()
    End Sub

    Private Sub cboToCFNetwork_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCFNetwork.SelectedIndexChanged
        cboCFDevice.Items.Clear()

        If My.Settings.ConnectionMode <> "Serial" Then
            ' In serial mode CurrentNetwork keeps the value set by the caller.
            CurrentNetwork = GetNetwork(cboCFNetwork.Text)
        End If

        For Each device As DeviceBase In CurrentNetwork.DeviceList
            Select Case m_MacroType
                ' Network macros can only target LANBridge devices, so other models are left out
                ' of the list.
                Case SCHEDULER_TYPE.MACRO_NETWORK
                    If device.Model = "LANBridge" Then
                        ' Entries take the form "[hh] Model", and btnOK_Click reads the ID back
                        ' from the two characters after the bracket.
                        cboCFDevice.Items.Add("[" & Integer2HexString(device.CFLinkID) & "] " & device.Model)
                    End If
                Case Else
                    cboCFDevice.Items.Add("[" & Integer2HexString(device.CFLinkID) & "] " & device.Model)
            End Select
        Next

        If cboCFDevice.Items.Count > 0 Then
            ' Defaults to the source device when the same entry exists here, and otherwise to the
            ' first device.
            Dim pos As Integer = cboCFDevice.FindStringExact(txtFromCFDevice.Text)
            If pos <> -1 Then
                cboCFDevice.SelectedIndex = pos
            Else
                cboCFDevice.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim filter As String = ""
        Dim toCFLinkID As Integer

        ' Any entry in the "[hh] Model" form is longer than two characters, so a shorter text
        ' means no device is chosen.
        If cboCFDevice.Text.Length < 3 Then
            MessageBox.Show("'Device' cannot be empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        toCFLinkID = HexString2Integer(cboCFDevice.Text.Substring(1, 2))

        If txtMacroName.Text = "" Then
            MessageBox.Show("'Macro Name' cannot be empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtMacroName.Focus()
            Exit Sub
        Else
            Select Case m_Option
                Case "RULES"
                    ' Single quotes are doubled so that names containing them stay valid in a
                    ' DataTable.Select expression.
                    filter = "NetworkName = '" & cboCFNetwork.Text.Replace("'", "''") & "'" & " AND DeviceID = '" & toCFLinkID & "' AND MacroName = '" & txtMacroName.Text.Replace("'", "''") & "'"
                Case "SCHEDULE"
                    filter = SchProps.SchProps.NETWORK_NAME & " = '" & cboCFNetwork.Text.Replace("'", "''") & "' AND " & SchProps.SchProps.CFLink_ID & " = '" & toCFLinkID & "' AND MacroType = '" & CInt(m_MacroType) & "' AND MacroName = '" & txtMacroName.Text.Replace("'", "''") & "'"
            End Select

            ' With any other m_Option the filter stays empty, so Select returns every row and any
            ' existing row blocks the copy.
            Dim _dr() As DataRow = m_DS.Tables("Macro").Select(filter)
            If _dr.Length > 0 Then
                MessageBox.Show("'Macro Name' already exists in target device !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtMacroName.Focus()
                Exit Sub
            End If
        End If

        ' Setting DialogResult closes a modal dialog, so the caller can then read the chosen
        ' network, device and name.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

End Class
