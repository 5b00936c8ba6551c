''' <summary>
''' A dialog for adding or editing one IR rule: its name, IR code, receiver port, and either a
''' direct command or a macro. Duplicates are checked against the "Rule" and "Macro" tables of a
''' DataSet supplied by the caller. The caller sets the public fields, including m_Option as "ADD"
''' or "EDIT", before showing the form, and Load copies them into the controls. The radio handlers
''' keep m_PortNum and m_ActionType in step with the selection, while btnOK copies no other values
''' back into the fields. OK sets DialogResult to OK only after every validation and duplicate check
''' passes.
''' </summary>
Public Class frmIRRule
    ''' <summary>
    ''' Only "ADD" and "EDIT" get special handling; any other value leaves the controls empty and
    ''' skips both duplicate checks in btnOK.
    ''' </summary>
    Public m_Option As String
    ''' <summary>
    ''' The form reads "Macro" and "Rule" tables from this DataSet by name and filters them by
    ''' NetworkName and DeviceID.
    ''' </summary>
    Public m_DSIRRules As New DataSet
    Public m_NetworkName As String
    Public m_CFLinkID As String
    ''' <summary>
    ''' In edit mode, the rule's name before editing, used to exclude the rule's own row from the
    ''' duplicate checks.
    ''' </summary>
    Public m_OldRuleName As String
    Public m_RuleName As String
    Public m_PortNum As IxdeNex.IRPORT_NO
    Public m_ActionType As IxdeNex.ACTION_TYPE
    Public m_IRCode As String
    Public m_DirectCommand As String
    Public m_MacroName As String

    Private Sub frmIRRule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The macro list is loaded before the edit values are copied, so the saved macro name is
        ' set after the default first-item selection.
        msLoadCombo("MACRO")

        Select Case m_Option
            Case "ADD"
                Me.Text = "Add IR Rule"
            Case "EDIT"
                Me.Text = "Edit IR Rule"
                txtRuleName.Text = m_RuleName
                txtIRCode.Text = m_IRCode
                txtDirectCommand.Text = m_DirectCommand
                cboMacro.Text = m_MacroName
                ' Any port value other than PORT01 or PORT02 is shown as Any Receiver.
                Select Case m_PortNum
                    Case IxdeNex.IRPORT_NO.PORT01
                        radPort01.Checked = True
                    Case IxdeNex.IRPORT_NO.PORT02
                        radPort02.Checked = True
                    Case Else
                        ' Checking a radio button raises the shared port handler, which rewrites
                        ' m_PortNum, so an unrecognised port ends up as PORTZZ.
                        radPort03.Checked = True
                End Select
                ' Any action type other than DIRECT_CMD is shown as a macro action.
                If m_ActionType = IxdeNex.ACTION_TYPE.DIRECT_CMD Then
                    radActionDirect.Checked = True
                Else
                    ' This raises the action handler, which enables the matching input and sets
                    ' m_ActionType again.
                    radActionMacro.Checked = True

                End If
        End Select
    End Sub

    Private Function msEscapeFilter(ByVal v_Value As String) As String
        ' Doubles single quotes so a value can sit inside a quoted literal in a DataTable.Select
        ' filter; for example, Bob's becomes Bob''s.
        Return Replace(v_Value, "'", "''")
    End Function

    Private Sub msLoadCombo(ByVal v_Option As String)
        Dim lsFilter As String
        Dim larSelect() As DataRow
        Dim lrDataRow As DataRow

        Select Case v_Option
            Case "MACRO"
                cboMacro.Items.Clear()
                ' Only macros for this network and device are offered.
                lsFilter = "NetworkName = '" & msEscapeFilter(m_NetworkName) & "' AND DeviceID = '" & msEscapeFilter(m_CFLinkID) & "'"
                larSelect = m_DSIRRules.Tables("Macro").Select(lsFilter)
                If larSelect.Length > 0 Then
                    For Each lrDataRow In larSelect
                        cboMacro.Items.Add(lrDataRow.Item("MacroName"))
                    Next
                    ' With no matching macros the list stays empty, so choosing the macro action
                    ' fails the Macro Name check in btnOK.
                    cboMacro.SelectedIndex = 0
                End If
        End Select

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim lsFilter As String
        Dim larSelect() As DataRow

        ' On the first failed check a message is shown, that field gets focus, and the sub returns
        ' without setting DialogResult, so the dialog stays open.
        If txtRuleName.Text = "" Then
            System.Windows.Forms.MessageBox.Show("'Rule Name' cannot be blank !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtRuleName.Focus()
            Exit Sub
        End If

        If txtIRCode.Text = "" Then
            System.Windows.Forms.MessageBox.Show("'Search String' cannot be blank !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtIRCode.Focus()
            Exit Sub
        End If

        ' Only the field for the chosen action is required; the other may stay blank.
        If radActionMacro.Checked And cboMacro.Text = "" Then
            System.Windows.Forms.MessageBox.Show("'Macro Name' cannot be blank !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboMacro.Focus()
            Exit Sub
        End If

        If radActionDirect.Checked And txtDirectCommand.Text = "" Then
            System.Windows.Forms.MessageBox.Show("'Direct Command' cannot be blank !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDirectCommand.Focus()
            Exit Sub
        End If

        Select Case m_Option
            Case "ADD"
                ' User wants to Add a New rule
                'Ensure that the users doesn't try & Add a rule with the same name again

                lsFilter = "NetworkName = '" & msEscapeFilter(m_NetworkName) & "' AND DeviceID = '" & msEscapeFilter(m_CFLinkID) & "' AND RuleName = '" & msEscapeFilter(txtRuleName.Text) & "'"

                larSelect = m_DSIRRules.Tables("Rule").Select(lsFilter)

                If larSelect.Length > 0 Then
                    System.Windows.Forms.MessageBox.Show("'Rule Name' already exists !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtRuleName.Focus()
                    Exit Sub
                End If

                ' No other rule on this device may share the same IR code, action type and action
                ' data; CStr turns the enum into its numeric text for the comparison.
                lsFilter = "NetworkName = '" & msEscapeFilter(m_NetworkName) & "' AND DeviceID = '" & msEscapeFilter(m_CFLinkID) & "' AND IRCode = '" & _
                            msEscapeFilter(txtIRCode.Text) & "' AND ActionType = '" & CStr(m_ActionType) & "' AND ActionData = '" & _
                            msEscapeFilter(If(radActionDirect.Checked, txtDirectCommand.Text, cboMacro.Text)) & "'"
                larSelect = m_DSIRRules.Tables("Rule").Select(lsFilter)

                If larSelect.Length > 0 Then
                    System.Windows.Forms.MessageBox.Show("'Each rule must use a unique combination of IR Code and MacroName !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtIRCode.Focus()
                    Exit Sub
                End If

            Case "EDIT"
                ' User wants to change a Rule description
                'Ensure that the users doesn't try & change the Rule Name of a existing event to an
                'Rule name which already exists 
                lsFilter = "NetworkName = '" & msEscapeFilter(m_NetworkName) & "' AND DeviceID = '" & msEscapeFilter(m_CFLinkID) & "' AND RuleName = '" & msEscapeFilter(txtRuleName.Text) & "' AND RuleName <> '" & msEscapeFilter(m_OldRuleName) & "'"

                larSelect = m_DSIRRules.Tables("Rule").Select(lsFilter)

                If larSelect.Length > 0 Then
                    System.Windows.Forms.MessageBox.Show("'Rule Name' already exists !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtRuleName.Focus()
                    Exit Sub
                End If

                lsFilter = "NetworkName = '" & msEscapeFilter(m_NetworkName) & "' AND DeviceID = '" & msEscapeFilter(m_CFLinkID) & "' AND IRCode = '" & _
                            msEscapeFilter(txtIRCode.Text) & "' AND ActionType = '" & CStr(m_ActionType) & "' AND ActionData = '" & _
                            msEscapeFilter(If(radActionDirect.Checked, txtDirectCommand.Text, cboMacro.Text)) & "' AND RuleName <> '" & msEscapeFilter(m_OldRuleName) & "'"
                larSelect = m_DSIRRules.Tables("Rule").Select(lsFilter)

                If larSelect.Length > 0 Then
                    System.Windows.Forms.MessageBox.Show("'Each rule must use a unique combination of IR Code and MacroName !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtIRCode.Focus()
                    Exit Sub
                End If

        End Select

        ' everything checks out !
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel is returned, though the radio handlers may already have changed m_PortNum and
        ' m_ActionType.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shared by all three port buttons, so it runs for the button being unchecked as well as the
    ''' one being checked, and the final state decides the value; radPort03 maps to PORTZZ.
    ''' </summary>
    Private Sub radPort01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPort01.CheckedChanged, radPort02.CheckedChanged, radPort03.CheckedChanged
        If radPort01.Checked Then
            m_PortNum = IxdeNex.IRPORT_NO.PORT01
        Else
            If radPort02.Checked Then
                m_PortNum = IxdeNex.IRPORT_NO.PORT02
            Else
                If radPort03.Checked Then
                    m_PortNum = IxdeNex.IRPORT_NO.PORTZZ
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by both action buttons; exactly one of cboMacro and txtDirectCommand is enabled,
    ''' matching the field btnOK validates.
    ''' </summary>
    Private Sub radActionMacro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radActionMacro.CheckedChanged, radActionDirect.CheckedChanged
        If radActionMacro.Checked Then
            cboMacro.Enabled = True
            txtDirectCommand.Enabled = False
            m_ActionType = IxdeNex.ACTION_TYPE.Macro
        Else
            cboMacro.Enabled = False
            txtDirectCommand.Enabled = True
            m_ActionType = IxdeNex.ACTION_TYPE.DIRECT_CMD
        End If
    End Sub
End Class
