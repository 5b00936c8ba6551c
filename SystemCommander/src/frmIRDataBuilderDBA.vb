''' <summary>
''' Dialog for an IR code of the controller's IR database (DBA format). The panel's manufacturer,
''' device type, code set and command come in and go back on OK, when m_Data holds
''' "device type:code set:command", the data the panel sends as "port:DBA:data". The manufacturer
''' only names the maker the code set belongs to.
''' </summary>
Public Class frmIRDataBuilderDBA

    Public m_PortNo As String
    Public m_Format As String
    Public m_Manufacturer As String
    Public m_DeviceType As String
    Public m_CodeSet As String
    Public m_Command As String
    Public m_Data As String

    Private Sub frmIRDataBuilderDBA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPortNo.Text = m_PortNo
        txtFormat.Text = m_Format
        txtManufacturer.Text = m_Manufacturer
        txtDeviceType.Text = m_DeviceType
        txtCodeSet.Text = m_CodeSet
        txtCommand.Text = m_Command
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Returning without setting DialogResult keeps the dialog open.
        For Each txt As TextBox In New TextBox() {txtDeviceType, txtCodeSet, txtCommand}
            If txt.Text.Trim = "" Then
                MessageBox.Show("'" & txt.Tag & "' must be entered !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt.Focus()
                Exit Sub
            End If
        Next

        m_Manufacturer = txtManufacturer.Text.Trim
        m_DeviceType = txtDeviceType.Text.Trim
        m_CodeSet = txtCodeSet.Text.Trim
        m_Command = txtCommand.Text.Trim
        m_Data = m_DeviceType & ":" & m_CodeSet & ":" & m_Command

        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
