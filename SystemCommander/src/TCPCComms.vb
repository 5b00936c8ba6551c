Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>
''' The TCP twin of UDPComms: one connection to a LAN Bridge at IPAddress and Port. Init connects
''' on a background thread, which reconnects every second until Close, and ConnectionChange tells
''' each change of state.
''' </summary>
Public Class TCPCComms
    Public IPAddress As String
    Public Port As Integer

    Public Event DataReceived(ByVal Address As String, ByVal CFLinkID As Integer, ByVal Command As String, ByVal Data As String)
    Public Event [Error](ByVal ErrorMsg As String)
    Public Event ConnectionChange(ByVal state As Boolean)

    Private tcp As Net.Sockets.TcpClient
    ''' <summary>
    ''' The running receive thread. Close sets it to Nothing, which ends the old thread quietly.
    ''' </summary>
    Private tcpReceive As Thread

    Public ReadOnly Property IsConnected As Boolean
        Get
            SyncLock Me
                Return tcp IsNot Nothing AndAlso tcp.Connected
            End SyncLock
        End Get
    End Property

    Public Sub Init()
        Close()
        tcpReceive = New Thread(AddressOf Receive)
        tcpReceive.IsBackground = True
        tcpReceive.Start()
        ' Going online starts a scan that sends at once, so the first connect is waited for (2 s at most).
        SpinWait.SpinUntil(Function() IsConnected, 2000)
    End Sub

    Public Sub Close()
        SyncLock Me
            tcpReceive = Nothing
            If tcp IsNot Nothing Then tcp.Close()
            tcp = Nothing
        End SyncLock
    End Sub

    Public Sub SendMsg(ByVal msg As String)
        Try
            ' Encoded as UDPComms does, with the data flag starting afresh for each message.
            Dim f() As Byte = CFLinkFrame.EncodeMsg(msg, False)
            SyncLock Me
                tcp.GetStream.Write(f, 0, f.Length)
            End SyncLock
        Catch ex As Exception
            RaiseEvent [Error]("Data could not be sent!")
        End Try
    End Sub

    Private Sub Receive()
        Dim enc As Encoding = Encoding.GetEncoding(1252)
        Dim b(4095) As Byte
        Dim buffer As String = ""
        Dim s As Net.Sockets.TcpClient = Nothing
        ' The state last told through ConnectionChange; Nothing before the first attempt.
        Dim connected As Boolean? = Nothing
        Do
            Try
                If s Is Nothing Then
                    SyncLock Me
                        If tcpReceive IsNot Thread.CurrentThread Then Exit Do
                        s = New Net.Sockets.TcpClient
                        tcp = s
                    End SyncLock
                    s.Connect(IPAddress, Port)
                    buffer = ""
                    connected = True
                    RaiseEvent ConnectionChange(True)
                End If
                Dim n As Integer = s.GetStream.Read(b, 0, b.Length)
                If n = 0 Then Throw New IO.IOException("The connection was closed by the LAN Bridge.")
                ' A read can end partway through a frame, so the text after the last whole frame
                ' waits for the next read. Code page 1252 keeps one character per byte, as in
                ' UDPComms.
                buffer &= enc.GetString(b, 0, n)
                Dim used As Integer = 0
                Dim frame As Match = CFLinkFrame.FrameRegex.Match(buffer)
                While frame.Success
                    RaiseEvent DataReceived(IPAddress, enc.GetBytes(frame.Groups(1).Value)(0), frame.Groups(2).Value, frame.Groups(3).Value)
                    used = frame.Index + frame.Length
                    frame = frame.NextMatch()
                End While
                buffer = buffer.Substring(used)
            Catch ex As Exception
                SyncLock Me
                    If s IsNot Nothing Then s.Close()
                    If tcp Is s Then tcp = Nothing
                    s = Nothing
                End SyncLock
                If tcpReceive IsNot Thread.CurrentThread Then Exit Do
                If connected.GetValueOrDefault(True) Then
                    connected = False
                    RaiseEvent [Error]("TCP connection to " & IPAddress & ":" & Port & " failed: " & ex.Message)
                    RaiseEvent ConnectionChange(False)
                End If
                Thread.Sleep(1000)
            End Try
        Loop
    End Sub

End Class
