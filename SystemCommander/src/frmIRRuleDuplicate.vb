' Runs a dialog that copies IR rules from one source network and device to a target that the user
' picks, and validates the choice before returning OK. The caller fills the public fields and
' Networks/CurrentNetwork first. The Load handler fills the network list, and setting its
' selection raises the network handler, which rebuilds the device list and replaces
' CurrentNetwork. In "MULTI" mode the per-rule controls are hidden and OK skips every check.
' Otherwise OK queries the shared m_DSRules tables "Rule" and "Macro" for duplicates on the
' target. The radio handlers write the port and action choices back into m_PortNum and
' m_ActionType for the caller to read.
Imports IxdeNex
Public Class frmIRRuleDuplicate
    ''' <summary>
    ''' "MULTI" selects the bulk-copy layout; any other value is treated as a single-rule copy.
    ''' </summary>
    Public m_Option As String
    ''' <summary>
    ''' Holds the "Rule" and "Macro" tables that the duplicate checks filter by NetworkName and
    ''' DeviceID.
    ''' </summary>
    Public m_DSRules As New DataSet
    Public m_CFDevice As String
    Public m_CFLinkID As Integer
    Public m_RuleName As String
    Public m_PortNum As String
    Public m_IRCode As String
    Public m_ActionType As ACTION_TYPE
    Public m_MacroName As String
    Public m_DirectCommand As String

    ''' <summary>
    ''' Networks feeds the target combo, and CurrentNetwork supplies the source name at load. After
    ''' the user changes the target network, CurrentNetwork holds that target network.
    ''' </summary>
    Public Networks As New List(Of CFLinkNetwork)
    Public CurrentNetwork As CFLinkNetwork

    ''' <summary>
    ''' Returns the first network whose IPAddress equals the argument exactly, or Nothing when no
    ''' network matches or the list is empty.
    ''' </summary>
    Public Function GetNetwork(ByVal IPAddress As String) As CFLinkNetwork
        For Each n As CFLinkNetwork In Networks
            If n.IPAddress = IPAddress Then
                Return n
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Only "MACRO" is handled, and any other option leaves the controls untouched. The filter uses
    ''' the source network text and m_CFLinkID, so txtFromCFNetwork must already be filled. Single
    ''' quotes are doubled so names containing them stay valid in the DataTable.Select expression.
    ''' </summary>
    Private Sub msLoadCombo(ByVal v_Option As String)
        Dim dra() As DataRow
        Dim dra1 As DataRow
        Dim strQuery As String
        Select Case v_Option
            Case "MACRO"
                cboMacro.Items.Clear()
                strQuery = "NetworkName = '" & txtFromCFNetwork.Text.Replace("'", "''") & "' AND DeviceID = '" & m_CFLinkID & "'"
                dra = m_DSRules.Tables("Macro").Select(strQuery)
                ' When nothing matches, the combo is left empty with no selection.
                If dra.Length > 0 Then
                    For Each dra1 In dra
                        cboMacro.Items.Add(dra1("MacroName"))
                    Next
                    cboMacro.SelectedIndex = 0
                End If
        End Select
    End Sub

    Private Sub frmRuleDuplicate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Bulk copy hides all per-rule inputs and forces overwrite on, so the user cannot opt out
        ' of overwriting.
        If m_Option = "MULTI" Then
            lblFromRuleName.Visible = False
            txtFromRuleName.Visible = False

            lblIRRuleName.Visible = False
            txtRuleName.Visible = False

            lblIRCode.Visible = False
            txtIRCode.Visible = False

            lblMacroName.Visible = False
            cboMacro.Visible = False

            lblDirectCommand.Visible = False
            txtDirectCommand.Visible = False

            radPort01.Visible = False
            radPort02.Visible = False
            radPort03.Visible = False

            radActionDirect.Visible = False
            radActionMacro.Visible = False

            chkOverwrite.Checked = True
            chkOverwrite.Enabled = False

            ' The offsets add up: the target box loses 35 from its top plus 155 from its height,
            ' which is 190. The controls below it and the form itself move up by that same 190.
            gbCopyFrom.Height = gbCopyFrom.Height - 35
            gbCopyTo.Top = gbCopyTo.Top - 35
            gbCopyTo.Height = gbCopyTo.Height - 155
            chkOverwrite.Top = chkOverwrite.Top - 190
            btnOK.Top = btnOK.Top - 190
            btnCancel.Top = btnCancel.Top - 190
            Me.Height = Me.Height - 190

            txtFromCFNetwork.Text = CurrentNetwork.Name
            txtFromCFDevice.Text = m_CFDevice

            ' Serial mode offers only the current network as a target. Selecting index 0 raises
            ' the network handler, which fills the device list.
            If My.Settings.ConnectionMode = "Serial" Then
                cboCFNetwork.Items.Clear()
                cboCFNetwork.Items.Add(CurrentNetwork.Name)
                cboCFNetwork.SelectedIndex = 0
            Else
                For Each n As CFLinkNetwork In Networks
                    cboCFNetwork.Items.Add(n.Name)
                Next
            End If
            ' Setting Text to an existing item selects it, which raises the network handler for
            ' the non-serial list as well.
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
                For Each n As CFLinkNetwork In Networks
                    cboCFNetwork.Items.Add(n.Name)
                Next
            End If
            cboCFNetwork.Text = CurrentNetwork.Name

            txtRuleName.Text = txtFromRuleName.Text
            txtIRCode.Text = m_IRCode
            txtDirectCommand.Text = m_DirectCommand
            ' Only "01" and "02" are matched explicitly, so any other value, empty included,
            ' checks port 3.
            If m_PortNum = "01" Then
                radPort01.Checked = True
            ElseIf m_PortNum = "02" Then
                radPort02.Checked = True
            Else
                radPort03.Checked = True
            End If
            ' Any action type other than DIRECT_CMD is shown as Trigger Macro.
            If m_ActionType = ACTION_TYPE.DIRECT_CMD Then
                radActionDirect.Checked = True
            Else
                radActionMacro.Checked = True
            End If
            ' Must run after txtFromCFNetwork is set above, because the macro filter reads it. The
            ' next line then overrides the first-item default with the rule's own macro.
            msLoadCombo("MACRO")
            cboMacro.Text = m_MacroName

            txtRuleName.Focus()
        End If
    End Sub

    Private Sub cboToCFNetwork_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCFNetwork.SelectedIndexChanged
        cboCFDevice.Items.Clear()
        CurrentNetwork = GetNetwork(cboCFNetwork.Text)
        ' Only IR blaster devices are listed, shown as "[<hex id>] <model>". For example, "[0A] X"
        ' gives Substring(1, 2) = "0A", which later code converts back to the device ID.
        For Each o As DeviceBase In CurrentNetwork.DeviceList
            If TypeOf o Is DeviceIRBlaster Then
                cboCFDevice.Items.Add("[" & Integer2HexString(o.CFLinkID) & "] " & o.Model)
            End If
        Next
        If cboCFDevice.Items.Count > 0 Then
            Dim index As Integer
            ' Preselects the source device when its text matches an entry exactly; otherwise the
            ' first device is used.
            index = cboCFDevice.FindStringExact(txtFromCFDevice.Text)
            If index <> -1 Then
                cboCFDevice.SelectedIndex = index
            Else
                cboCFDevice.SelectedIndex = 0
            End If
        End If

        If Not m_Option = "MULTI" Then
            ' The overwrite option appears only when the target differs from the source, either
            ' another network or another device ID. The length check keeps Substring from failing
            ' when no device is selected.
            If txtFromCFNetwork.Text <> cboCFNetwork.Text OrElse cboCFDevice.Text.Length < 3 OrElse m_CFLinkID <> HexString2Integer(cboCFDevice.Text.Substring(1, 2)) Then
                chkOverwrite.Visible = True
            Else
                chkOverwrite.Visible = False
            End If
        End If
    End Sub

    Private Sub cboCFDevice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCFDevice.SelectedIndexChanged
        If Not m_Option = "MULTI" Then
            ' Repeats the same-target test whenever the device changes, so the overwrite checkbox
            ' follows the current choice.
            If txtFromCFNetwork.Text <> cboCFNetwork.Text Or m_CFLinkID <> HexString2Integer(cboCFDevice.Text.Substring(1, 2)) Then
                chkOverwrite.Visible = True
            Else
                chkOverwrite.Visible = False
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Bulk copy returns OK with no validation.
        If Not m_Option = "MULTI" Then
            'for SINGLE-TARGET only!
            Dim intCFDeviceID As Integer
            Dim dra() As DataRow
            Dim dra1 As DataRow
            Dim strQuery As String

            ' Text shorter than 3 characters cannot hold the bracketed two-character ID, so it is
            ' treated as no device selected.
            If cboCFDevice.Text.Length < 3 Then
                MessageBox.Show("'CF Device' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboCFDevice.Focus()
                Return
            End If
            intCFDeviceID = HexString2Integer(cboCFDevice.Text.Substring(1, 2))

            If txtRuleName.Text = "" Then
                MessageBox.Show("'Rule Name' cannot be empty !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtRuleName.Focus()
                Return
            Else
                ' Copying to the same device requires a new rule name and a new IR code plus macro
                ' pairing, because the copy would otherwise duplicate an existing rule.
                If txtFromCFNetwork.Text = cboCFNetwork.Text And m_CFLinkID = intCFDeviceID Then
                    'if copy to same CF Network/Device, only ONE UNIQUE "Rule Name" is allowed !
                    strQuery = "NetworkName = '" & cboCFNetwork.Text.Replace("'", "''") & "' AND DeviceID = '" & intCFDeviceID & "' AND RuleName = '" & txtRuleName.Text.Replace("'", "''") & "'"
                    dra = m_DSRules.Tables("Rule").Select(strQuery)
                    If dra.Length > 0 Then
                        MessageBox.Show("'Rule Name' already exists in target device!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtRuleName.Focus()
                        Return
                    End If
                    'if copy to same CF Network/Device, only ONE UNIQUE combination of "IRCode" & "ActionData" is allowed !
                    strQuery = "NetworkName = '" & cboCFNetwork.Text.Replace("'", "''") & "' AND DeviceID = '" & intCFDeviceID & "' AND IRCode = '" _
                             & txtIRCode.Text.Replace("'", "''") & "' AND ActionType = '" & ACTION_TYPE.MACRO & "' AND ActionData = '" & cboMacro.Text.Replace("'", "''") & "'"
                    dra = m_DSRules.Tables("Rule").Select(strQuery)
                    If dra.Length > 0 Then
                        MessageBox.Show("'Each rule must use a unique combination of IR Code and MacroName !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtIRCode.Focus()
                        Return
                    End If
                Else
                    ' When overwrite is checked, a different target is accepted without any
                    ' lookup.
                    If chkOverwrite.Checked = False Then
                        'check if "MacroName" already exist in target CF Network/Device...
                        strQuery = "NetworkName = '" & cboCFNetwork.Text.Replace("'", "''") & "' AND DeviceID = '" & intCFDeviceID & "' AND MacroName = '" & cboMacro.Text.Replace("'", "''") & "'"
                        dra = m_DSRules.Tables("Macro").Select(strQuery)
                        If dra.Length > 0 Then
                            MessageBox.Show("Macro Name '" & cboMacro.Text & "' already exist in target device." & vbNewLine & _
                                            "Please remove or rename the macro in the target device, then try again!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            cboMacro.Focus()
                            Return
                        End If
                        'only ONE UNIQUE combination of "IRCode" & "ActionData" is allowed in target CF Network/Device !
                        strQuery = "NetworkName = '" & cboCFNetwork.Text.Replace("'", "''") & "' AND DeviceID = '" & intCFDeviceID & "' AND IRCode = '" _
                                 & txtIRCode.Text.Replace("'", "''") & "' AND ActionType = '" & ACTION_TYPE.MACRO & "' AND ActionData = '" & cboMacro.Text.Replace("'", "''") & "'"
                        dra = m_DSRules.Tables("Rule").Select(strQuery)
                        If dra.Length > 0 Then
                            MessageBox.Show("'Rule in target device already has this combination of IR Code and MacroName !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtIRCode.Focus()
                            Return
                        End If
                    End If
                End If
            End If
        End If

        ' Setting DialogResult closes the modal dialog with OK. The caller then reads the public
        ' fields and the selected target.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all three port radios. Changing the selection fires it for the radio
    ''' being unchecked and the one being checked, and m_PortNum ends on whichever is checked.
    ''' </summary>
    Private Sub radPort01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPort01.CheckedChanged, radPort02.CheckedChanged, radPort03.CheckedChanged
        If radPort01.Checked Then
            m_PortNum = "01"
        ElseIf radPort02.Checked Then
            m_PortNum = "02"
        ElseIf radPort03.Checked Then
            m_PortNum = "03"
        End If
    End Sub

    ''' <summary>
    ''' Keeps the enabled input in step with the action type. When neither radio is checked, the
    ''' direct-command state is applied.
    ''' </summary>
    Private Sub radActionMacro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radActionMacro.CheckedChanged, radActionDirect.CheckedChanged
        If radActionMacro.Checked Then
            cboMacro.Enabled = True
            txtDirectCommand.Enabled = False
            m_ActionType = ACTION_TYPE.MACRO
        Else
            cboMacro.Enabled = False
            txtDirectCommand.Enabled = True
            m_ActionType = ACTION_TYPE.DIRECT_CMD
        End If
    End Sub

End Class
