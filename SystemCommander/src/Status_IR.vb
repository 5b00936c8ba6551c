''' <summary>
''' User control that reports its send and build-data buttons and its format choice to a host
''' through events, each passing itself as sender so the host can read its public fields. Picking a
''' format also reshapes the layout.
''' </summary>
Public Class Status_IR


    '-----------
    ' EVENTS
    '-----------

    Public Event SendCmdPressed(ByVal sender As Status_IR)
    Public Event FormatSelectedIndexChanged(ByVal sender As Status_IR)
    Public Event BuildDataPressed(ByVal sender As Status_IR)

    '-----------
    ' VARIABLES
    '-----------

    Public m_Manufacturer As String
    Public m_DeviceType As String
    Public m_CodeSet As String
    Public m_Command As String


    Private Sub cboFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFormat.SelectedIndexChanged

        Select Case cboFormat.Text

            ' DBA and MEM show the build-data button, so the data box narrows to 450 to make room;
            ' other formats hide it and widen the box by 55.
            Case "DBA", "MEM"
                btnBuildData.Visible = True
                txtData.Width = 450

            Case Else
                btnBuildData.Visible = False
                txtData.Width = 450 + 55

        End Select

        ' Raised after the layout change, so handlers see the updated button and box.
        RaiseEvent FormatSelectedIndexChanged(Me)

    End Sub

    Private Sub btnData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuildData.Click

        RaiseEvent BuildDataPressed(Me)

    End Sub

    Private Sub btnSendCmd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendCmd.Click

        RaiseEvent SendCmdPressed(Me)

    End Sub
End Class
