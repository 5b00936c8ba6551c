''' <summary>
''' Dialog for copying a rule, or in "MULTI" mode a group of rules, to a chosen network and device,
''' checking the choices against the shared m_DSRules tables before closing with OK. Before showing
''' it the caller must set m_Option, Networks, CurrentNetwork, m_CFDevice and m_CFLinkID, plus
''' m_RuleName, m_SearchString and m_MacroName for a single rule. Load fills the controls from those
''' fields. Picking a network rebuilds the device list and decides whether the overwrite box is
''' shown. In "MULTI" mode the per-rule fields are hidden, overwrite is forced on, and OK runs no
''' checks.
''' </summary>
Public Class frmRuleDuplicate

    ''' <summary>
    ''' "MULTI" selects the multi-rule layout; any other value, including Nothing, gives single-rule
    ''' mode.
    ''' </summary>
    Public m_Option As String
    ''' <summary>
    ''' Queried through filter expressions on its "Macro" and "Rule" tables, keyed by NetworkName
    ''' and DeviceID.
    ''' </summary>
    Public m_DSRules As New DataSet
    Public m_CFDevice As String
    ''' <summary>
    ''' Source device ID, compared with the ID read back from the target device combo text to tell
    ''' whether source and target are the same device.
    ''' </summary>
    Public m_CFLinkID As Integer
    Public m_RuleName As String
    Public m_SearchString As String
    Public m_MacroName As String

    Public Networks As New List(Of CFLinkNetwork)
    Public CurrentNetwork As CFLinkNetwork

    ''' <summary>
    ''' Linear scan that returns the first network whose IPAddress equals the argument, or Nothing
    ''' when none matches.
    ''' </summary>
    Public Function GetNetwork(IPAddress As String) As CFLinkNetwork
        For Each _network In Networks
            If _network.IPAddress = IPAddress Then
                Return _network
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Only "MACRO" is handled: it lists the source network's macros for m_CFLinkID and selects the
    ''' first, leaving the combo empty when there are none.
    ''' </summary>
    Private Sub msLoadCombo(ByVal v_Option As String)

        Dim drwRows() As DataRow
        Dim strRowFilter As String
        Dim d_Row As DataRow

        Select Case v_Option
            Case "MACRO"
                cboMacroName.Items.Clear()

                ' Single quotes are doubled so names containing them stay valid inside the
                ' DataTable filter literal.
                strRowFilter = "NetworkName = '" & txtFromCFNetwork.Text.Replace("'", "''") & "' AND DeviceID = '" & m_CFLinkID & "'"
                drwRows = m_DSRules.Tables("Macro").Select(strRowFilter)

                If drwRows.Length > 0 Then
                    For Each d_Row In drwRows
                        cboMacroName.Items.Add(d_Row("MacroName"))
                    Next
                    cboMacroName.SelectedIndex = 0
                End If
        End Select

    End Sub

    Private Sub frmRuleDuplicate_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The hidden label and field pairs take up two rows, so the groups shrink by 35 each and
        ' the controls below move up 70 in total.
        If m_Option = "MULTI" Then
            lblFromRuleName.Visible = False
            txtFromRuleName.Visible = False
            lblRuleName.Visible = False
            txtRuleName.Visible = False
            lblSearchString.Visible = False
            txtSearchString.Visible = False
            lblMacroName.Visible = False
            cboMacroName.Visible = False

            ' Multi copies always overwrite, so the user cannot clear this box.
            chkOverwrite.Checked = True
            chkOverwrite.Enabled = False

            gbCopyFrom.Height = gbCopyFrom.Height - 35
            gbCopyTo.Top = gbCopyTo.Top - 35
            gbCopyTo.Height = gbCopyTo.Height - 35

            chkOverwrite.Top = chkOverwrite.Top - 70
            btnOK.Top = btnOK.Top - 70
            btnCancel.Top = btnCancel.Top - 70

            Me.Height = Me.Height - 70

            txtFromCFNetwork.Text = CurrentNetwork.Name
            txtFromCFDevice.Text = m_CFDevice

            ' In serial mode only the current network can be a target; otherwise every known
            ' network is offered.
            If My.Settings.ConnectionMode = "Serial" Then
                cboCFNetwork.Items.Clear()
                cboCFNetwork.Items.Add(CurrentNetwork.Name)
                cboCFNetwork.SelectedIndex = 0
            Else
                For Each network As CFLinkNetwork In Networks
                    cboCFNetwork.Items.Add(network.Name)
                Next
            End If

            ' Selecting the source network by default raises SelectedIndexChanged, which fills the
            ' device list for it.
            cboCFNetwork.Text = CurrentNetwork.Name

            cboCFDevice.Focus()

        Else
            txtFromCFNetwork.Text = CurrentNetwork.Name
            txtFromCFDevice.Text = m_CFDevice
            txtFromRuleName.Text = m_RuleName

            If My.Settings.ConnectionMode = "Serial" Then
                cboCFNetwork.Items.Clear()
                cboCFNetwork.Items.Add(CurrentNetwork.Name)
                cboCFNetwork.SelectedIndex = 0
            Else
                For Each network As CFLinkNetwork In Networks
                    cboCFNetwork.Items.Add(network.Name)
                Next
            End If

            cboCFNetwork.Text = CurrentNetwork.Name
            ' The target name defaults to the source name, so a copy to the same device is
            ' rejected on OK until the name is changed.
            txtRuleName.Text = txtFromRuleName.Text
            txtSearchString.Text = m_SearchString
            msLoadCombo("MACRO")
            ' Overrides the first-macro default set by msLoadCombo with the source rule's macro.
            cboMacroName.Text = m_MacroName

            txtRuleName.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the target device list from the selected network and picks a default device.
    ''' </summary>
    Private Sub cboToCFNetwork_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCFNetwork.SelectedIndexChanged
        cboCFDevice.Items.Clear()

        CurrentNetwork = GetNetwork(cboCFNetwork.Text)

        For Each _device In CurrentNetwork.DeviceList
            ' Entries read "[" + hex ID + "] " + model, so Substring(1, 2) elsewhere takes the two
            ' characters after the bracket, for example "05" from "[05] Model".
            cboCFDevice.Items.Add("[" + Integer2HexString(_device.CFLinkID) + "] " + _device.Model)
        Next

        If cboCFDevice.Items.Count > 0 Then
            ' Preselects the entry whose text matches the source device, falling back to the first
            ' device.
            Dim n_index As Integer = cboCFDevice.FindStringExact(txtFromCFDevice.Text)
            If n_index <> -1 Then
                cboCFDevice.SelectedIndex = n_index
            Else
                cboCFDevice.SelectedIndex = 0
            End If
        End If

        ' The overwrite option matters only when the target differs from the source by network or
        ' device; for example, the same network with ID 5 on both sides hides it.
        If m_Option <> "MULTI" AndAlso cboCFDevice.Text <> "" Then
            If txtFromCFNetwork.Text <> cboCFNetwork.Text Or m_CFLinkID <> HexString2Integer(cboCFDevice.Text.Substring(1, 2)) Then
                chkOverwrite.Visible = True
            Else
                chkOverwrite.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the same overwrite visibility rule when only the device changes.
    ''' </summary>
    Private Sub cboCFDevice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCFDevice.SelectedIndexChanged
        If m_Option <> "MULTI" AndAlso cboCFDevice.Text <> "" Then
            If txtFromCFNetwork.Text <> cboCFNetwork.Text Or m_CFLinkID <> HexString2Integer(cboCFDevice.Text.Substring(1, 2)) Then
                chkOverwrite.Visible = True
            Else
                chkOverwrite.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaves the dialog open on the first failed check, showing an error and focusing the field at
    ''' fault.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If m_Option <> "MULTI" Then

            ' Declare variables
            Dim drwMacroRows() As DataRow
            Dim drwRuleRows() As DataRow
            Dim strRowFilter As String
            Dim intCFDeviceID As Integer

            If cboCFDevice.Text = "" Then
                MessageBox.Show("Target device cannot be empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboCFDevice.Focus()
                Return
            End If

            ' Depends on the "[XX] " prefix added when the device list was built.
            intCFDeviceID = HexString2Integer(cboCFDevice.Text.Substring(1, 2))


            If txtRuleName.Text = "" Then
                MessageBox.Show("'Rule Name' cannot be empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtRuleName.Focus()
                Return
            End If


            ' For a copy inside one device, the new name must not exist yet and the SearchString
            ' and MacroName pair must differ from every existing rule.
            If txtFromCFNetwork.Text = cboCFNetwork.Text And m_CFLinkID = intCFDeviceID Then
                ' copying rule to the same network + same device
                strRowFilter = "NetworkName = '" & cboCFNetwork.Text.Replace("'", "''") & "' AND DeviceID = '" & intCFDeviceID & "' AND RuleName = '" & txtRuleName.Text.Replace("'", "''") & "'"
                drwRuleRows = m_DSRules.Tables("Rule").Select(strRowFilter)
                If drwRuleRows.Length > 0 Then
                    MessageBox.Show("'Rule Name' already exists in target device!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtRuleName.Focus()
                    Return
                End If

                strRowFilter = "NetworkName = '" & cboCFNetwork.Text.Replace("'", "''") & "' AND DeviceID = '" & intCFDeviceID & "' AND SearchString = '" & txtSearchString.Text.Replace("'", "''") & "' AND MacroName = '" & cboMacroName.Text.Replace("'", "''") & "'"
                drwRuleRows = m_DSRules.Tables("Rule").Select(strRowFilter)
                If drwRuleRows.Length > 0 Then
                    MessageBox.Show("'Each rule must use a unique combination of SearchString and MacroName !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtSearchString.Focus()
                    Return
                End If
            Else
                ' copying from different network and / or different device
                If chkOverwrite.Checked = False Then
                    ' don't overwrite - check for existing macro in target network / device
                    strRowFilter = "NetworkName = '" & cboCFNetwork.Text.Replace("'", "''") & "' AND DeviceID = '" & intCFDeviceID & "' AND MacroName = '" & cboMacroName.Text.Replace("'", "''") & "'"
                    ' The macro travels with the rule, so a macro with the same name on the target
                    ' would clash unless overwriting.
                    drwMacroRows = m_DSRules.Tables("Macro").Select(strRowFilter)
                    If drwMacroRows.Length > 0 Then
                        MessageBox.Show("Macro Name '" & cboMacroName.Text & "' already exist in target device." + ControlChars.CrLf + _
                                        "Please remove or rename macro in target device, then try again !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        cboMacroName.Focus()
                        Return
                    End If

                    ' check for existing rule whose searchstring + macro name are the same as those in the source network / device
                    strRowFilter = "NetworkName = '" & cboCFNetwork.Text.Replace("'", "''") & "' AND DeviceID = '" & intCFDeviceID & "' AND SearchString = '" & txtSearchString.Text.Replace("'", "''") & "' AND MacroName = '" & cboMacroName.Text.Replace("'", "''") & "'"
                    drwRuleRows = m_DSRules.Tables("Rule").Select(strRowFilter)
                    If drwRuleRows.Length > 0 Then
                        MessageBox.Show("'Rule in target device already has this combination of SearchString and MacroName !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtSearchString.Focus()
                        Return
                    End If
                End If
            End If

        End If

        ' Reached when every check passes, or at once in MULTI mode; setting DialogResult on a
        ' modal form closes it.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' The caller sees Cancel and ignores the choices in the controls.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
