' Lets the user pick a device ID and a function from lists fetched over the CFLink connection, and
' returns the pair as "device:function" in m_Data. On load it hooks the active link's DataReceived
' event and raises SendToCFLink with a QCFXIRD query; the host must handle that event to actually
' send the message. Replies arrive off the UI thread and are marshalled back to fill the device
' list; choosing a device sends QCFXIRF, whose reply fills the function list. A preset m_Data is
' split to preselect both lists, and the handler is removed on close.
Imports System.Threading

Public Class frmIRDataBuilderMEM
    ''' <summary>
    ''' Reset by QueryMEM before it sends, then waited on for up to one second; IncomingCFLinkData
    ''' sets it after each reply it handles.
    ''' </summary>
    Dim AckWait As New AutoResetEvent(False)

    Public m_Model As String
    Public m_CFLinkID As Integer
    Public Event SendToCFLink(ByVal msg As String, ByVal IsBroadcast As Boolean)
    Public m_PortNo As String
    Public m_Format As String
    ''' <summary>
    ''' On entry, an earlier "device:function" choice to preselect; after OK, the new choice.
    ''' </summary>
    Public m_Data As String

    Dim m_DeviceIDs As String
    Dim m_Functions As String
    ''' <summary>
    ''' Last device whose functions were requested, so picking the same device again sends nothing.
    ''' </summary>
    Dim m_DeviceID As String

    Dim m_QueryThread As Thread 'Declared here so it can be used by any routine so that it can be aborted if the user wants to cancel

    ''' <summary>
    ''' Any EthernetMode other than "UDP" is treated as TCP, so exactly one link object gets the
    ''' handler.
    ''' </summary>
    Public Function GoOnline() As Boolean
        Select Case My.Settings.ConnectionMode
            Case "Serial"
                AddHandler CFLinkSerial.DataReceived, AddressOf IncomingCFLinkData
            Case Else
                If My.Settings.EthernetMode = "UDP" Then
                    AddHandler CFLinkUDP.DataReceived, AddressOf IncomingCFLinkData
                Else 'Else TCP
                    AddHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
                End If
        End Select

        Return True
    End Function
    ''' <summary>
    ''' Must take the same branch as GoOnline, so the settings must not change while the dialog is
    ''' open. The link stays open: it is the main window's.
    ''' </summary>
    Public Function GoOffline() As Boolean
        Select Case My.Settings.ConnectionMode
            Case "Serial"
                RemoveHandler CFLinkSerial.DataReceived, AddressOf IncomingCFLinkData
            Case Else
                If My.Settings.EthernetMode = "UDP" Then
                    RemoveHandler CFLinkUDP.DataReceived, AddressOf IncomingCFLinkData
                Else 'Else TCP
                    RemoveHandler CFLinkTCP.DataReceived, AddressOf IncomingCFLinkData
                End If
        End Select

        Return True
    End Function

    Sub IncomingCFLinkData(ByVal Address As String, ByVal CFLinkID As Integer, ByVal Command As String, ByVal Data As String)

        ' Guards Substring(1, 3) below, which needs at least four characters.
        If Command.Length < 4 Then Exit Sub
        If Command.StartsWith("T") Or Command.StartsWith("C") Or Command.StartsWith("Q") Then Exit Sub 'This command is handled in another event
        Dim Prefix As String
        Dim Payload As String

        ' For a reply command such as "RCFXIRD", Prefix is "CFX" and Payload is "IRD", which
        ' selects the device-list case in msLoadCombo.
        Prefix = Command.Substring(1, 3)
        Payload = Command.Substring(4)

        msLoadCombo(Payload, Data)
        ' Set only after msLoadCombo returns, and its Invoke is synchronous, so a waiting QueryMEM
        ' wakes after the list is filled.
        AckWait.Set()
    End Sub

    ''' <summary>
    ''' Sends one of the two queries, blocks up to 1000 ms for a reply, then raises FinishQuery
    ''' whether or not a reply or an exception came.
    ''' </summary>
    Public Sub QueryMEM(ByVal Command As String)
        Try
            AckWait.Reset()
            Select Case Command
                Case "QCFXIRD"
                    RaiseEvent SendToCFLink(BuildCFLinkCommand(m_CFLinkID, "QCFXIRD", ""), False)
                Case "QCFXIRF"
                    RaiseEvent SendToCFLink(BuildCFLinkCommand(m_CFLinkID, "QCFXIRF", m_DeviceID), False)
            End Select

            If AckWait.WaitOne(1000) Then

            Else
            End If
        Catch ex As Exception

        Finally

        End Try
        RaiseEvent FinishQuery()
    End Sub

    Public Delegate Sub FinishQueryDelegate()
    Public Event FinishQuery()

    ''' <summary>
    ''' Re-enters itself on the UI thread through Invoke before touching m_QueryThread.
    ''' </summary>
    Public Sub FinishQueryHandler()
        If Me.InvokeRequired Then
            Dim d As New FinishQueryDelegate(AddressOf FinishQueryHandler)
            Me.Invoke(d)
        Else
            m_QueryThread.Abort() 'Kill the thread if the FinishQuery event is raised
        End If
    End Sub

    Public Delegate Sub LoadCombo(ByVal vCommandName As String, ByVal vData As String)

    ''' <summary>
    ''' Called from the link's thread, so it calls itself again through Invoke on the UI thread
    ''' before touching the combo boxes.
    ''' </summary>
    Private Sub msLoadCombo(ByVal vCommandName As String, ByVal vData As String)
        If Me.InvokeRequired Then
            Dim d As New LoadCombo(AddressOf msLoadCombo)
            Me.Invoke(d, New Object() {vCommandName, vData})
        Else
            Dim Data() As String
            Select Case vCommandName
                Case "IRD"
                    ' A reply such as "1:2:3" gives three device items.
                    Data = vData.Split(":"c)
                    cboDeviceID.Items.Clear()
                    For i = 0 To Data.Length - 1
                        cboDeviceID.Items.Add(Data(i))
                    Next

                    If m_Data <> "" Then
                        cboDeviceID.Text = m_Data.Split(":"c).GetValue(0)
                    End If

                Case "IRF"
                    Data = vData.Split(":"c)
                    cboFunction.Items.Clear()
                    For i = 0 To Data.Length - 1
                        cboFunction.Items.Add(Data(i))
                    Next

                    ' With m_Data "2:Power" the function box shows "Power"; with no preset the
                    ' first function is selected.
                    If m_Data <> "" Then
                        cboFunction.Text = m_Data.Split(":"c).GetValue(1)
                    Else
                        If cboFunction.Items.Count > 0 Then
                            cboFunction.SelectedIndex = 0
                        End If
                    End If
            End Select
        End If
    End Sub

    Private Sub frmIRDataBuilderMEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPortNo.Text = m_PortNo
        txtFormat.Text = m_Format

        GoOnline()

        ' Sent only after GoOnline, so the reply cannot arrive before the handler is attached.
        RaiseEvent SendToCFLink(BuildCFLinkCommand(m_CFLinkID, "QCFXIRD", ""), False)
    End Sub

    Private Sub cboDeviceID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDeviceID.SelectedIndexChanged
        If m_DeviceID <> cboDeviceID.Text Then
            m_DeviceID = cboDeviceID.Text
            RaiseEvent SendToCFLink(BuildCFLinkCommand(m_CFLinkID, "QCFXIRF", m_DeviceID), False)
        End If

    End Sub

    Private Sub frmIRDataBuilderMEM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the link from calling into a closed form.
        GoOffline()
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cboDeviceID.Text = "" Then
            MessageBox.Show("'Device ID' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboDeviceID.Focus()
            Exit Sub
        End If

        If cboFunction.Text = "" Then
            MessageBox.Show("'Function' must be selected !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboFunction.Focus()
            Exit Sub
        End If

        ' Device "2" and function "Power" give "2:Power", the same form msLoadCombo splits when
        ' the dialog is reopened.
        m_Data = cboDeviceID.Text & ":" & cboFunction.Text

        ' Setting DialogResult closes a modal dialog, so unlike Cancel no Close call is needed.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
