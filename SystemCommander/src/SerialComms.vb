' Wraps one serial port for a framed byte protocol. Outgoing text is converted to bytes by SendMsg
' and queued, and a sender thread drains that queue and writes to the port. Incoming text collects
' in a buffer, and complete frames are raised as DataReceived events. Open configures the port and
' restarts the sender thread if it has stopped, and Shutdown aborts the thread and closes the
' port. The queue is shared between SendMsg callers and the sender thread under SyncLock.
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Threading

Public Class SerialComms
    Public SerialPortClosing As Boolean
    Public ReceiveBuffer As String
    Public DeviceDescription As String = "CF IR Learner"
    Public startChar As Char = Chr(&HF2)
    Public endChar As Char = Chr(&HF5)
    ''' <summary>
    ''' A frame is the F2 start byte, one ID character, F3, a lazy field, F4, a lazy field, then a
    ''' doubled F5. Singleline lets the dot match newlines inside the fields.
    ''' </summary>
    Private RegexStr As String = "\xF2(.)\xF3(.*?)\xF4(.*?)\xF5\xF5"
    Private r As New System.Text.RegularExpressions.Regex(RegexStr, System.Text.RegularExpressions.RegexOptions.Singleline)
    Public WithEvents SerialPort As New SerialPort
    Event ConnectionChanged(ByVal Status As Boolean)
    Event DataReceivedRaw(ByVal ComPort As String, ByVal Data As String)
    Event DataReceived(ByVal Address As String, ByVal CFLinkID As Integer, ByVal Command As String, ByVal Data As String)
    Event DataSent(ByVal ComPort As String, ByVal Data As String)
    Event [Error](ByVal ComPort As String, ByVal Msg As String)
    ''' <summary>
    ''' Holds received text that has not yet been consumed by a complete frame.
    ''' </summary>
    Private COMBuffer As String = ""
    Private SendProcessor As New Thread(AddressOf Send)
    Public Delegate Sub LogUpdateInvoker(ByVal msg As String)
    ''' <summary>
    ''' Entries alternate: the message text, then its encoded byte array, added as a pair.
    ''' </summary>
    Private m_SendQueue As New ArrayList()

    ''' <summary>
    ''' Starting a Thread twice throws, so Init can run only once per instance.
    ''' </summary>
    Public Sub Init()
        SendProcessor.Start()
    End Sub
    ' //////////////////////////////////////////////////////////////////////////////////////
    Public Function GetCommPorts() As String()
        Return SerialPort.GetPortNames()
    End Function

    ' //////////////////////////////////////////////////////////////////////////////////////
    Public Function Open(ByVal portName As String) As Boolean

        Try
            ' Open starts a sender thread only when none is running. It is marked background so it
            ' does not keep the process alive.
            If Not SendProcessor.IsAlive OrElse (SendProcessor.ThreadState And ThreadState.AbortRequested) <> 0 Then
                SendProcessor = New Thread(AddressOf Send)
                SendProcessor.IsBackground = True
                SendProcessor.Start()
            End If

        Catch ex As Exception

        End Try

        Try
            ' A fresh SerialPort replaces the old one, so no settings carry over, and WithEvents
            ' moves the handlers to the new instance.
            If SerialPort.IsOpen Then SerialPort.Close()
            SerialPort = New SerialPort(portName)
            SerialPort.BaudRate = 115200
            ' Code page 1252 maps bytes F2 to F5 to single characters, so they match the
            ' \xF2-style escapes in the pattern.
            SerialPort.Encoding = System.Text.Encoding.GetEncoding(1252)
            SerialPort.Handshake = Handshake.None
            SerialPort.StopBits = StopBits.One
            SerialPort.Parity = Parity.None
            SerialPort.DataBits = 8
            SerialPort.Open()
            RaiseEvent ConnectionChanged(True)
            Return True
        Catch ex As Exception
            MsgBox("Cannot open COM port " & portName)
            RaiseEvent ConnectionChanged(False)
            Return False
        End Try
    End Function
    ' //////////////////////////////////////////////////////////////////////////////////////
    Private Sub ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort.ErrorReceived
        ' Any port error is reported as a disconnect, although the port is not closed here.
        MsgBox("ERROR RECEIVED: " & e.ToString)
        RaiseEvent ConnectionChanged(False)
    End Sub
    ' //////////////////////////////////////////////////////////////////////////////////////
    Private Sub ReceiveData(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort.DataReceived
        Try
            ' Appending keeps a frame that arrives across several events until it is complete.
            COMBuffer = COMBuffer & SerialPort.ReadExisting()
            If COMBuffer.Length > 0 Then
                Dim matches As System.Text.RegularExpressions.MatchCollection = r.Matches(COMBuffer)
                For Each amatch As System.Text.RegularExpressions.Match In matches
                    Try
                        ' Example: Chr(&HF2) & Chr(3) & Chr(&HF3) & "AB" & Chr(&HF4) & "12" &
                        ' Chr(&HF5) & Chr(&HF5) raises DataReceived(port, 3, "AB", "12").
                        RaiseEvent DataReceived(SerialPort.PortName, Asc(amatch.Groups(1).Value(0)), amatch.Groups(2).Value, amatch.Groups(3).Value)
                    Catch ex As Exception
                        MsgBox(ex.ToString())
                    End Try
                Next

                If matches.Count > 0 Then
                    ' Only text after the last match is kept. For example, a 30-character buffer
                    ' whose last match starts at 5 with length 12 keeps the final 13 characters, a
                    ' possible partial frame. Any unmatched text before that point is dropped.
                    COMBuffer = COMBuffer.Substring(matches(matches.Count - 1).Index + matches(matches.Count - 1).Length)
                Else
                    ' With no match, the whole buffer is kept so a later read can complete the
                    ' frame.
                    System.Threading.Thread.Sleep(10)
                End If
            Else
                System.Threading.Thread.Sleep(10)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ' //////////////////////////////////////////////////////////////////////////////////////
    Public Sub Shutdown()
        SerialPortClosing = True
        Try

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

        Try
            SendProcessor.Abort()
        Catch ex As Exception

        End Try

        Try
            SerialPort.Close()
        Catch ex As Exception

        End Try
    End Sub
    ' //////////////////////////////////////////////////////////////////////////////////////
    Public Sub SendMsg(ByVal msg As String) 'Please make sure that a \x escaped byte is followed by a 2 digit hex value
        Dim IsData As Boolean = False
        Dim sendbytes As New ArrayList()
        Dim i As Integer = 0
        While i < msg.Length
            ' After F4, IsData is set, so later escapes are sent as plain characters.
            If msg(i) = "\" AndAlso i + 1 < msg.Length AndAlso msg(i + 1) = "x" AndAlso (Not IsData) Then
                Dim hex As String = msg(i + 2) & msg(i + 3)
                If hex = "F4" Then ' Expect Data after the header
                    IsData = True
                    sendbytes.Add(Byte.Parse(hex, Globalization.NumberStyles.HexNumber))
                    i += 4
                Else
                    sendbytes.Add(Byte.Parse(hex, Globalization.NumberStyles.HexNumber))
                    i += 3
                End If
            ElseIf msg(i) = "Å" Then
                IsData = False
            Else
                sendbytes.Add(System.Text.Encoding.Default.GetBytes(msg(i))(0))
            End If
            i += 1
        End While
        ' The array is sized exactly, and an empty msg still queues an empty array.
        Dim bytesOut As Byte() = New Byte(sendbytes.Count - 1) {}
        sendbytes.CopyTo(bytesOut)
        SyncLock m_SendQueue
            m_SendQueue.Add(msg)
            m_SendQueue.Add(bytesOut)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Polls every 10 ms and takes one text and byte pair under the lock. It writes outside the
    ''' lock so SendMsg callers are not blocked. A failed write raises Error, and the loop keeps
    ''' running.
    ''' </summary>
    Private Sub Send()
        While (1 > 0)
            Try
                If Me.m_SendQueue.Count > 0 Then
                    Dim data As String = ""

                    ' Entries are added in pairs under the lock, so text and bytes are taken
                    ' together.
                    Dim theBytes As Byte()
                    SyncLock Me.m_SendQueue
                        ' If only one entry remains, it is sent as bytes with empty text.
                        If (Me.m_SendQueue.Count > 1) Then
                            data = CStr(Me.m_SendQueue(0))
                            Me.m_SendQueue.RemoveAt(0)
                        End If

                        theBytes = DirectCast(Me.m_SendQueue(0), Byte())
                        Me.m_SendQueue.RemoveAt(0)
                    End SyncLock

                    Try
                        SerialPort.Write(theBytes, 0, theBytes.Length)
                        ' DataSent reports the escaped input text, not the bytes written.
                        RaiseEvent DataSent(SerialPort.PortName, data)
                    Catch ex As Exception
                        RaiseEvent [Error](SerialPort.PortName, "Data could not be sent!")
                    End Try
                Else
                    System.Threading.Thread.Sleep(10)
                End If
            Catch ex As Exception
            End Try
        End While
    End Sub

End Class
