Imports System.Text.RegularExpressions

''' <summary>
''' Builds one macro action: a CFLink command to a device of CurrentNetwork. On OK, m_Action holds
''' it in the form frmMacroAction's Command box and the macro images read,
''' "\xF2\x&lt;id&gt;\xF3&lt;command&gt;\xF4&lt;data&gt;\xF5\xF5", with the data as typed.
''' </summary>
Public Class frmMacroActionBuilder

    Public CurrentNetwork As CFLinkNetwork
    Public m_Action As String

    Private Sub frmMacroActionBuilder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CurrentNetwork Is Nothing Then Exit Sub

        lblNetworkName.Text = CurrentNetwork.Name
        For Each _device As DeviceBase In CurrentNetwork.DeviceList
            ' "[hex ID] model", as frmRuleDuplicate lists devices; btnOK reads the ID back from
            ' Substring(1, 2).
            cboDevice.Items.Add("[" & Integer2HexString(_device.CFLinkID) & "] " & _device.Model)
        Next
        If cboDevice.Items.Count > 0 Then
            cboDevice.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Returning without setting DialogResult keeps the dialog open.
        If cboDevice.Text = "" Then
            MessageBox.Show("'Device' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboDevice.Focus()
            Exit Sub
        End If

        ' Q, T, R or C and six capitals or digits, as the raw test send checks a packet's command.
        If Not Regex.IsMatch(txtCommand.Text, "^[QTRC][A-Z0-9]{6}$") Then
            MessageBox.Show("'Command' must be Q, T, R or C followed by six letters or digits, e.g. TRLYSET !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCommand.Focus()
            Exit Sub
        End If

        ' The RAW form: the macro images parse the text back to bytes, so the data's \xHH escapes
        ' become bytes there.
        m_Action = BuildCFLinkCommandRAW(HexString2Integer(cboDevice.Text.Substring(1, 2)), txtCommand.Text, txtData.Text)

        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
