''' <summary>
''' A dialog for choosing the target network, CFLink device and macro that an action should be
''' duplicated into, with the source network, device, macro and action shown alongside. The caller
''' fills the public fields, Networks and CurrentNetwork before showing it, and CurrentNetwork must
''' be set for Load to read its name. The selections cascade: picking a network rebuilds the device
''' list, and picking a device reloads the macros from the "Macro" table of m_DS. OK checks that a
''' device and a macro are chosen and returns the choices in the combo boxes.
''' </summary>
Public Class frmMacroActionDuplicate
    Public m_Option As String
    Public m_DS As New DataSet
    Public m_CFDevice As String
    Public m_CFLinkID As Integer
    Public m_MacroType As QuameDex.SchProcessor.SCHEDULER_TYPE
    Public m_MacroName As String
    Public m_Action As String

    Public Networks As New List(Of CFLinkNetwork)
    Public CurrentNetwork As CFLinkNetwork

    ''' <summary>
    ''' Linear search over Networks that returns the first entry whose IPAddress equals the
    ''' argument, or Nothing when none match.
    ''' </summary>
    Function GetNetwork(ByVal IPAddress As String) As CFLinkNetwork
        For Each Network As CFLinkNetwork In Networks
            If Network.IPAddress = IPAddress Then
                Return Network
            End If
        Next
        ' No network found matching that IP Address, so return nothing
        Return Nothing
    End Function

    Private Sub msLoadCombo(ByVal v_Option As String)
        Dim v_SQL As String = ""
        Dim v_SQL2 As String = ""
        Dim v_DataRows() As DataRow

        Select Case v_Option
            Case "MACRO"
                cboMacro.Items.Clear()
                If m_Option = "SCHEDULE" Then
                    ' The macro-type filter is added only when m_Option is "SCHEDULE". The enum
                    ' goes into the filter as its integer value, in quotes.
                    v_SQL2 = " AND MacroType = '" & CInt(m_MacroType) & "'"
                End If
                ' Single quotes in the network name are doubled so the DataTable.Select filter
                ' stays valid. Device entries look like "[0A] LANBridge", so Substring(1, 2) takes
                ' "0A", the two hex digits after the bracket.
                v_SQL = SchProps.SchProps.NETWORK_NAME & " = '" & cboCFNetwork.Text.Replace("'", "''") & "' AND " & SchProps.SchProps.CFLink_ID & " = '" & CommonCode.HexString2Integer(cboCFDevice.Text.Substring(1, 2)) & "'" & v_SQL2

                v_DataRows = m_DS.Tables("Macro").Select(v_SQL)
                If v_DataRows.Length > 0 Then
                    Dim row_ As DataRow
                    For Each row_ In v_DataRows
                        cboMacro.Items.Add(row_("MacroName"))
                    Next
                    ' Preselects the first matching macro.
                    cboMacro.SelectedIndex = 0
                Else
                    MsgBox("No Macros exist to duplicate the action into. Choose a different CFLink device or create a macro first.")
                End If
        End Select
    End Sub
    Private Sub frmMacroActionDuplicate_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtFromCFNetwork.Text = CurrentNetwork.Name
        txtFromCFDevice.Text = m_CFDevice
        txtFromMacroName.Text = m_MacroName
        txtFromAction.Text = m_Action

        ' Setup the list of CFLink Networks
        If My.Settings.ConnectionMode = "Serial" Then
            ' Limit the list to the specific network
            cboCFNetwork.Items.Clear()
            ' In serial mode only the current network is offered. Setting SelectedIndex raises
            ' SelectedIndexChanged, which fills the device list.
            cboCFNetwork.Items.Add(CurrentNetwork.Name)
            cboCFNetwork.SelectedIndex = 0
        Else
            ' Networked
            ' Populate the network drop down
            For Each Network As CFLinkNetwork In Networks
                cboCFNetwork.Items.Add(Network.Name)
            Next
        End If
        cboCFNetwork.Text = CurrentNetwork.Name
        cboMacro.Text = m_MacroName

        cboMacro.Focus()
    End Sub

    Private Sub cboToCFNetwork_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboCFNetwork.SelectedIndexChanged
        Dim NewItem As String
        cboCFDevice.Items.Clear()
        CurrentNetwork = GetNetwork(cboCFNetwork.Text)
        ' Macro_Network macros may only target LANBridge devices, while other macro types list
        ' every device. The "[hex] Model" label format is what msLoadCombo and btnOK parse back.
        For Each Device As DeviceBase In CurrentNetwork.DeviceList
            Select Case m_MacroType
                Case QuameDex.SchProcessor.SCHEDULER_TYPE.Macro_Network
                    If Device.Model = "LANBridge" Then
                        NewItem = "[" & CommonCode.Integer2HexString(Device.CFLinkID) & "] " & Device.Model
                        cboCFDevice.Items.Add(NewItem)
                    End If
                Case Else
                    NewItem = "[" & CommonCode.Integer2HexString(Device.CFLinkID) & "] " & Device.Model
                    cboCFDevice.Items.Add(NewItem)
            End Select
        Next
        If cboCFDevice.Items.Count > 0 Then
            ' The source device is preferred when it exists on this network, otherwise the first
            ' device is used. Either assignment triggers the macro reload.
            Dim index As Integer = cboCFDevice.FindStringExact(txtFromCFDevice.Text)
            If index <> -1 Then
                cboCFDevice.SelectedIndex = index
            Else
                cboCFDevice.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub cboCFDevice_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboCFDevice.SelectedIndexChanged
        msLoadCombo("MACRO")
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If cboCFDevice.Text = "" Then
            MessageBox.Show("'CFLink Device' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboCFDevice.Focus()
            Return
        End If
        Dim v_CFDevice As Integer = CommonCode.HexString2Integer(cboCFDevice.Text.Substring(1, 2))

        If cboMacro.Text = "" Then
            MessageBox.Show("'Macro Name' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboMacro.Focus()
            Return
        End If

        ' Setting DialogResult on a modal form closes it and returns OK to the caller.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
