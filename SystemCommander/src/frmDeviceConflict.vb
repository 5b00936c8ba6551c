Imports System.Threading
Public Class frmDeviceConflict

    ''' <summary>
    ''' Set NetworkName, ConflictDeviceList and UsedIDList before the form is shown, because the
    ''' Load handler reads them. In Ethernet UDP mode NetworkName is used as the target IP address.
    ''' </summary>
    Public NetworkName As String
    Public ConflictDeviceList As List(Of DeviceBase)
    Public UsedIDList As List(Of Integer)

    Private m_IDTable As New DataTable

    Public Event OutgoingCFLink(ByVal Address As String, ByVal msg As String)


#Region "OutgoingCFLink"
    ''' <summary>
    ''' In TCP mode, or with any other connection mode, nothing is sent and no event is raised.
    ''' </summary>
    Private Sub SendToCFLink(ByVal msg As String, Optional ByVal IsBroadcast As Boolean = False)

        If My.Settings.ConnectionMode = "Serial" Then
            'We just send via serial interface
            CFLinkSerial.SendMsg(msg)
            RaiseEvent OutgoingCFLink(CFLinkUDP.IPAddress, msg)
        ElseIf My.Settings.ConnectionMode = "Ethernet" Then
            'We send via ethernet interface

            If My.Settings.EthernetMode = "UDP" Then

                If IsBroadcast Then
                    Try
                        ' Any error from closing is ignored so the socket is still set up again
                        ' for broadcast.
                        CFLinkUDP.Close()
                    Catch ex As Exception

                    End Try
                    CFLinkUDP.IsBroadcast = True
                    CFLinkUDP.IPAddress = Net.IPAddress.Broadcast.ToString()
                    CFLinkUDP.Init()

                    CFLinkUDP.SendMsg(msg)
                    RaiseEvent OutgoingCFLink(CFLinkUDP.IPAddress, msg)
                Else
                    ' The broadcast path leaves CFLinkUDP on the broadcast address, so the next
                    ' direct send sees a different address and reopens it.
                    If CFLinkUDP.IPAddress <> NetworkName Then
                        'we need to change IP first
                        Try
                            CFLinkUDP.Close()
                        Catch ex As Exception

                        End Try

                        CFLinkUDP.IsBroadcast = False
                        CFLinkUDP.IPAddress = NetworkName
                        CFLinkUDP.Init()
                    End If

                    CFLinkUDP.SendMsg(msg)
                    RaiseEvent OutgoingCFLink(CFLinkUDP.IPAddress, msg)
                End If

            ElseIf My.Settings.EthernetMode = "TCP" Then
                'We don't support TCP connection any more
            End If
        End If

    End Sub
#End Region

#Region "Load & Display"
    Private Sub frmDeviceConflict_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under Mono the new ID's cells get their list from the main window's handler. Made at their first edit, the
        ' form's binding context would move the current cell to the first row and the pick to that row: it is made here.
        BindingContext = New BindingContext
        AddHandler dgvConflict.CellBeginEdit, AddressOf frmConfig.dgvCombo_CellBeginEdit
        msDisplayConflict()
    End Sub

    ''' <summary>
    ''' Display conflict devices
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub msDisplayConflict()


        Dim tmpDevice As DeviceBase
        Dim idRowIndex As Integer

        Dim tmpList As New List(Of Integer)

        dgvConflict.Rows.Clear()

        lblNetworkName.Text = NetworkName

        'First display the conflict devices list
        For Each tmpDevice In ConflictDeviceList
            dgvConflict.Rows.Add(tmpDevice.Model, _
                                 tmpDevice.SerialNo, _
                                 Integer2HexString(tmpDevice.CFLinkID), _
                                 Integer2HexString(tmpDevice.CFLinkID))
            tmpList.Add(tmpDevice.CFLinkID)
        Next

        Dim k As Integer
        Dim tmpRows() As DataRow


        'Reload all available IDs:
        '-- Excluding used ID by other devices
        '-- Including available ID for the changing devices
        m_IDTable.Columns.Add("Code", Type.GetType("System.String"))
        m_IDTable.Columns.Add("Desc", Type.GetType("System.String"))

        ' An ID held by a conflicting device stays selectable, but an ID held only by other
        ' devices is left out.
        For k = 2 To 239 '< cfCommUnknown
            If UsedIDList.Contains(k) And tmpList.Contains(k) Then
                'This is available ID from this group of device with conflicted ID
                m_IDTable.Rows.Add(Integer2HexString(k), Integer2HexString(k))
            ElseIf UsedIDList.Contains(k) And (Not tmpList.Contains(k)) Then
                'This ID is used by other devices, so jump to the next ID

            Else
                'This ID is not used by any device
                m_IDTable.Rows.Add(Integer2HexString(k), Integer2HexString(k))

            End If
        Next

        ' The cells store the Code string, so later lookups and the duplicate check compare those
        ' strings.
        colCFLinkID.DataSource = m_IDTable
        colCFLinkID.DataPropertyName = "Code"
        colCFLinkID.ValueMember = "Code"
        colCFLinkID.DisplayMember = "Desc"

        m_IDTable.AcceptChanges()


        Dim rowsDone As Integer = 0

        ' The first row keeps its current ID, and each later row takes the next listed ID after
        ' the previous row's. Say the list holds 05, 06 and 09 and three devices share 05: they
        ' get 05, 06 and 09.
        For Each tmpRow As DataGridViewRow In dgvConflict.Rows

            If rowsDone = 0 Then
                tmpRows = m_IDTable.Select("Code = '" & tmpRow.Cells("colCFLinkID").Value & "'")

                idRowIndex = m_IDTable.Rows.IndexOf(tmpRows(0))
                rowsDone = rowsDone + 1
            Else
                'We don't want to assign the same ID
                If m_IDTable.Rows.Count > idRowIndex + 1 Then
                    'Get the next ID
                    tmpRow.Cells("colCFLinkID").Value = m_IDTable.Rows(idRowIndex + 1)(0)

                    tmpRows = m_IDTable.Select("Code = '" & tmpRow.Cells("colCFLinkID").Value & "'")

                    idRowIndex = m_IDTable.Rows.IndexOf(tmpRows(0))
                    rowsDone = rowsDone + 1
                Else
                    'if the next ID is overflow
                    idRowIndex = 0

                    ' Past the end of the list the proposal wraps to the first listed ID.
                    tmpRow.Cells("colCFLinkID").Value = m_IDTable.Rows(idRowIndex)(0)

                    tmpRows = m_IDTable.Select("Code = '" & tmpRow.Cells("colCFLinkID").Value & "'")

                    idRowIndex = m_IDTable.Rows.IndexOf(tmpRows(0))
                    rowsDone = rowsDone + 1
                End If

            End If

        Next
    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Let's make sure all ID are all different
        Dim tmpList As New List(Of Integer)

        ' Nothing is sent if any two rows hold the same new ID.
        For Each devRow As DataGridViewRow In dgvConflict.Rows
            If tmpList.Contains(HexString2Integer(CStr(devRow.Cells("colCFLinkID").Value))) Then
                MessageBox.Show("Conflicting ID !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            tmpList.Add(HexString2Integer(CStr(devRow.Cells("colCFLinkID").Value)))
        Next

        'Now we send command to the device
        For Each devRow As DataGridViewRow In dgvConflict.Rows
            ' Every row is addressed to the shared current ID, and the serial number in the
            ' payload is the only part that differs per row.
            SendToCFLink(BuildCFLinkCommand(HexString2Integer(CStr(devRow.Cells("colCurrCFLinkID").Value)), "CCFXDID", devRow.Cells("colCFLinkID").Value & ":" & devRow.Cells("colSerialNo").Value))
            ' This blocks the UI thread, so four devices freeze the dialog for about 2 seconds.
            Thread.Sleep(500)
        Next

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
#End Region

    Private Sub frmDeviceConflict_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.Cancel Then
            'Warnings
            If MessageBox.Show("If you proceed without resolving devices ID conflicts, " & vbNewLine & _
                               "application may produce unexpected results. Proceed? ", "Warning!", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' Abort lets the caller tell an unresolved close from OK. Answering No keeps the
                ' dialog open.
                Me.DialogResult = Windows.Forms.DialogResult.Abort
                Me.Close()
            Else
                e.Cancel = True
            End If
        End If
    End Sub
End Class
