''' <summary>
''' Dialog that collects a rule's name, search string and macro for one network and device, and
''' checks them against the rule rows already in the shared DataSet. The caller sets m_Option,
''' m_DSRules, m_NetworkName and m_CFLinkID before showing it, and for EDIT also sets the old and
''' current values. Load fills the macro list from the "Macro" table filtered by network and device,
''' then pre-fills the fields in EDIT mode. On OK, blank fields and duplicates are rejected; the
''' form changes no rows itself and only reports the outcome through DialogResult.
''' </summary>
Public Class frmRule

    ''' <summary>
    ''' Expected to be "ADD" or "EDIT"; any other value keeps the default title and skips all
    ''' duplicate checks on OK.
    ''' </summary>
    Public m_Option As String
    Public m_DSRules As New DataSet
    Public m_NetworkName As String
    Public m_CFLinkID As String
    ''' <summary>
    ''' Used only by the EDIT queries to exclude the rule being edited, so it does not collide with
    ''' itself.
    ''' </summary>
    Public m_OldRuleName As String
    Public m_RuleName As String
    Public m_SearchString As String
    Public m_MacroName As String

    Private Sub frmRule_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' The list is filled before EDIT sets cboMacro.Text, so the saved macro name overrides the
        ' default first-item selection.
        msLoadCombo("MACRO")
        Select Case m_Option
            Case "ADD"
                Me.Text = "Add Rule"
            Case "EDIT"
                Me.Text = "Edit Rule"
                txtRuleName.Text = m_RuleName
                txtSearchString.Text = m_SearchString
                cboMacro.Text = m_MacroName
        End Select
    End Sub

    Private Sub msLoadCombo(v_Option As String)

        Dim dbxs() As DataRow
        Dim v_Query As String
        Dim dbx As DataRow

        Select Case v_Option
            Case "MACRO"
                cboMacro.Items.Clear()
                ' Single quotes are doubled so a value such as A'B becomes 'A''B' inside the
                ' DataTable.Select filter literal instead of ending it early.
                v_Query = "NetworkName = '" & Replace(m_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(m_CFLinkID, "'", "''") & "'"
                dbxs = m_DSRules.Tables("Macro").Select(v_Query)
                If dbxs.Length > 0 Then
                    For Each dbx In dbxs
                        cboMacro.Items.Add(dbx("MacroName"))
                    Next
                    ' Runs only when at least one macro matches; otherwise the combo stays empty
                    ' and OK rejects the blank macro name.
                    cboMacro.SelectedIndex = 0
                End If
        End Select

    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        If txtRuleName.Text = "" Then
            MessageBox.Show("'Rule Name' cannot be blank !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtRuleName.Focus()
            Exit Sub
        End If

        If txtSearchString.Text = "" Then
            MessageBox.Show("'Search String' cannot be blank !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtSearchString.Focus()
            Exit Sub
        End If

        If cboMacro.Text = "" Then
            MessageBox.Show("'Macro Name' cannot be blank !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboMacro.Focus()
            Exit Sub
        End If

        Dim dbxs() As DataRow
        Dim v_Query As String

        Select Case m_Option
            Case "ADD"

                ' Rule names must be unique within the same network and device.
                v_Query = "NetworkName = '" & Replace(m_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(m_CFLinkID, "'", "''") & "' AND RuleName = '" & Replace(txtRuleName.Text, "'", "''") & "'"
                dbxs = m_DSRules.Tables("Rule").Select(v_Query)
                If dbxs.Length > 0 Then
                    MessageBox.Show("'Rule Name' already exists !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtRuleName.Focus()
                    Exit Sub
                End If

                ' The search string and macro pair must also be unique within the same network and
                ' device, whatever the rule name.
                v_Query = "NetworkName = '" & Replace(m_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(m_CFLinkID, "'", "''") & "' AND SearchString = '" & Replace(txtSearchString.Text, "'", "''") & "' AND MacroName = '" & Replace(cboMacro.Text, "'", "''") & "'"
                dbxs = m_DSRules.Tables("Rule").Select(v_Query)
                If dbxs.Length > 0 Then
                    MessageBox.Show("'Each rule must use a unique combination of SearchString and MacroName !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtSearchString.Focus()
                    Exit Sub
                End If

            Case "EDIT"

                ' Same checks as ADD, plus a clause that ignores the edited rule; for example,
                ' keeping the name "R1" finds no conflict, while renaming it to an existing "R2"
                ' does.
                v_Query = "NetworkName = '" & Replace(m_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(m_CFLinkID, "'", "''") & "' AND RuleName = '" & Replace(txtRuleName.Text, "'", "''") & "' AND RuleName <> '" & Replace(m_OldRuleName, "'", "''") & "'"
                dbxs = m_DSRules.Tables("Rule").Select(v_Query)
                If dbxs.Length > 0 Then
                    MessageBox.Show("'Rule Name' already exists !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtRuleName.Focus()
                    Exit Sub
                End If

                v_Query = "NetworkName = '" & Replace(m_NetworkName, "'", "''") & "' AND DeviceID = '" & Replace(m_CFLinkID, "'", "''") & "' AND SearchString = '" & Replace(txtSearchString.Text, "'", "''") & "' AND MacroName = '" & Replace(cboMacro.Text, "'", "''") & "' AND RuleName <> '" & Replace(m_OldRuleName, "'", "''") & "'"
                dbxs = m_DSRules.Tables("Rule").Select(v_Query)
                If dbxs.Length > 0 Then
                    MessageBox.Show("'Each rule must use a unique combination of SearchString and MacroName !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtSearchString.Focus()
                    Exit Sub
                End If

        End Select

        ' Reached only when every check passes; setting DialogResult closes a modal form and hands
        ' the result to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' F1 opens the rule-properties help page through the system's default handler.
    ''' </summary>
    Private Sub frmRule_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested

        Process.Start("http://www.vendor-docs.example/wiki2/hardware/cflink/rules#rule-properties")

    End Sub

End Class
