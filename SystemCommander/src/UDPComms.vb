' Sends and receives framed text messages over one UDP socket, using three background threads that
' share two locked lists. SendMsg only queues strings, and the send loop takes them in order,
' encodes each with CFLinkFrame.EncodeMsg and sends it to IPAddress (or the derived broadcast
' address) on Port. The receive loop stores each datagram's bytes followed by its sender endpoint,
' so the receive list holds pairs. The parse loop takes one pair at a time and raises DataReceived
' for each frame matched by CFLinkFrame.FrameRegex. Init must run before anything is sent or
' received, and Close ends the send and receive loops by closing their socket.
Imports System.Text
Imports System.Text.RegularExpressions

<Serializable()> _
Public Class UDPComms
    Private m_Port As Integer
    Private m_IPAddress As String
    ''' <summary>
    ''' Init reads both flags when it configures the socket, and the send loop reads IsBroadcast
    ''' again for every message to choose the destination.
    ''' </summary>
    Public IsBroadcast As Boolean = False
    Public IsMulticast As Boolean = False
    Public startChar As Char = Chr(242)
    Public endChar As Char = Chr(245)

    Public Event Listening(ByVal Status As Boolean, ByVal Port As Integer)
    Public Event DataReceivedRaw(ByVal IPAddress As String, ByVal Port As Integer, ByVal Data As String)
    ''' <summary>
    ''' CFLinkID carries the second byte of the whole datagram, and Command and Data carry regex
    ''' groups 2 and 3 of one matched frame.
    ''' </summary>
    Public Event DataReceived(ByVal Address As String, ByVal CFLinkID As Integer, ByVal Command As String, ByVal Data As String)
    Public Event DataSent(ByVal IPAddress As String, ByVal Port As Integer, ByVal Data As String)
    Public Event [Error](ByVal IPAddress As String, ByVal Port As Integer, ByVal ErrorMsg As String)

    <NonSerialized()> _
    Private udp As Net.Sockets.UdpClient
    <NonSerialized()> _
    Private udpSend, udpReceive, udpReceiveParse As System.Threading.Thread
    <NonSerialized()> _
    Private m_SendQueue As New ArrayList
    <NonSerialized()> _
    Private m_ReceiveQueue As New ArrayList

    Public Property IPAddress() As String
        Get
            Return m_IPAddress
        End Get
        Set(value As String)
            m_IPAddress = value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return m_Port
        End Get
        Set(value As Integer)
            m_Port = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to the limited broadcast address and port 10207. Init must still be called to open
    ''' the socket.
    ''' </summary>
    Public Sub New()
        m_IPAddress = "255.255.255.255"
        m_Port = 10207
    End Sub

    Public Sub Close()
        ' A missing socket (for example when Init never ran) is ignored. The send and receive
        ' threads end by themselves once their socket is closed (a blocked Receive returns); they
        ' are not aborted, as Mono can crash aborting a thread blocked in Receive.
        Try
            udp.Close()
        Catch ex As Exception
        End Try
        ' The reply parser keeps running: Close also comes from a window that re-targets the link
        ' while a reply is being handed to the DataReceived handlers, and aborting the parser then
        ' would drop that reply for the handlers still to come. Init starts it only once.
        RaiseEvent Listening(False, Me.Port)
    End Sub

    ''' <summary>
    ''' When there is no socket the message is dropped, and Listening(False) tells handlers that the
    ''' link is down.
    ''' </summary>
    Public Sub SendMsg(ByVal msg As String)
        If udp IsNot Nothing Then
            SyncLock m_SendQueue
                m_SendQueue.Add(msg)
            End SyncLock
        Else
            RaiseEvent Listening(False, Me.Port)
        End If
    End Sub

    Private Sub Send()
        Dim GreaterThan255 As Boolean = False
        ' Loop stops when this copied socket's Client becomes Nothing after Close.
        Dim client = udp
        Do
            ' The loop ends once Close has closed the socket it was started with.
            Try
                If client Is Nothing OrElse client.Client Is Nothing Then Exit Do

                ' Count is checked without the lock as a cheap test. Because only this thread
                ' removes items, the entry is still there once the lock is taken.
                If m_SendQueue.Count > 0 Then
                    Dim m As String
                    SyncLock m_SendQueue
                        m = m_SendQueue(0)
                        m_SendQueue.RemoveAt(0)
                    End SyncLock

                    Dim f() As Byte = CFLinkFrame.EncodeMsg(m, GreaterThan255)
                    Dim ipEndPoint As Net.IPEndPoint

                    ' With IsBroadcast set, the destination is the broadcast address CommonCode
                    ' derives from IPAddress and its mask. An IPAddress that cannot be parsed
                    ' throws here, and the catch below logs it after the message has already been
                    ' dequeued.
                    If IsBroadcast Then
                        ipEndPoint = New Net.IPEndPoint(CommonCode.GetBroadcastAddress(System.Net.IPAddress.Parse(Me.IPAddress), CommonCode.GetSubnetMask(Me.IPAddress)), Me.Port)
                    Else
                        ipEndPoint = New Net.IPEndPoint(System.Net.IPAddress.Parse(Me.IPAddress), Me.Port)
                    End If
                    Dim bytesSent As Integer = client.Send(f, f.Length, ipEndPoint)
                    If bytesSent > 0 Then
                        RaiseEvent DataSent(Me.IPAddress, Me.Port, m)
                    Else
                        RaiseEvent [Error](Me.IPAddress, Me.Port, "Data could not be sent!")
                    End If
                Else
                    System.Threading.Thread.Sleep(10)
                End If
            Catch ex As Threading.ThreadAbortException
            Catch ex As Exception
                CommonCode.WriteToLog("SEND ERROR: " & ex.ToString, True)
            End Try
        Loop
    End Sub


    Private Sub ParseReply()
        Dim myRegex As Regex = CFLinkFrame.FrameRegex
        Do
            Try
                ' Waits until at least one full bytes-and-endpoint pair is present.
                If m_ReceiveQueue.Count < 2 Then
                    System.Threading.Thread.Sleep(10)
                    Continue Do
                End If

                Dim endPoint As System.Net.IPEndPoint
                Dim b() As Byte
                SyncLock m_ReceiveQueue
                    Try
                        endPoint = m_ReceiveQueue(1)
                        b = m_ReceiveQueue(0)
                    Catch ex As Exception
                        m_ReceiveQueue.RemoveAt(0)
                        Continue Do
                    End Try
                    m_ReceiveQueue.RemoveAt(0)
                    m_ReceiveQueue.RemoveAt(0)
                End SyncLock
                ' At least two bytes are required because b(1) becomes CFLinkID. A one-byte
                ' datagram is discarded.
                If b IsNot Nothing AndAlso b.Length > 1 Then


                    ' Code page 1252 is single-byte, so each received byte becomes exactly one
                    ' character before matching.
                    Dim replyMsg As String = Encoding.GetEncoding(1252).GetString(b)
                    Dim myMatch As Match = myRegex.Match(replyMsg)

                    ' NextMatch continues after the current match in the original text. A datagram
                    ' holding three frames therefore raises three events, all with the same
                    ' CFLinkID.
                    While (myMatch.Success)
                        RaiseEvent DataReceived(endPoint.Address.ToString, b(1), myMatch.Groups(2).Value, myMatch.Groups(3).Value)
                        replyMsg = replyMsg.Replace(myMatch.Value, "")
                        myMatch = myMatch.NextMatch()
                    End While

                End If
            Catch ex As Threading.ThreadAbortException
            Catch ex As Exception
                CommonCode.WriteToLog("PARSEREPLY ERROR: " & ex.ToString, True)
            End Try
        Loop
    End Sub

    Private Sub Receive()
        ' Each Receive call overwrites this with the sender. The initial Any/0 value only sets the
        ' address family.
        Dim ipEndPoint As Net.IPEndPoint = New Net.IPEndPoint(Net.IPAddress.Any, 0)
        Dim client = udp
        Do
            If client Is Nothing Then Exit Do
            If client.Client Is Nothing Then Exit Do
            Try
                ' This blocks until a datagram arrives. Socket and disposal errors are ignored,
                ' and the loop re-checks its socket.
                Dim b() As Byte = client.Receive(ipEndPoint)
                ' Adding both entries under one lock keeps the parser from ever seeing bytes
                ' without their endpoint.
                SyncLock m_ReceiveQueue
                    m_ReceiveQueue.Add(b)
                    m_ReceiveQueue.Add(ipEndPoint)
                End SyncLock
            Catch ex As Threading.ThreadAbortException
            Catch ex As System.Net.Sockets.SocketException
            Catch ex As ObjectDisposedException
            Catch ex As Exception
                CommonCode.WriteToLog("RECEIVE ERROR: " & ex.ToString, True)
                ' Pausing after an unexpected error stops a repeating failure from spinning the
                ' CPU.
                System.Threading.Thread.Sleep(10)
            End Try
        Loop
    End Sub

    Public Sub Init()
        Try
            ' Binds Port on all local interfaces. If the port is taken, this throws and the user
            ' sees the message box below.
            udp = New Net.Sockets.UdpClient(Me.Port)
            If Me.IsBroadcast Then
                udp.EnableBroadcast = True
                udp.Client.SetSocketOption(Net.Sockets.SocketOptionLevel.Socket, Net.Sockets.SocketOptionName.Broadcast, True)
                udp.MulticastLoopback = False
            ElseIf Me.IsMulticast Then
                udp.EnableBroadcast = True

                Dim strHostName As String
                Dim iphostentry As System.Net.IPHostEntry

                strHostName = System.Net.Dns.GetHostName()
                iphostentry = System.Net.Dns.GetHostEntry(strHostName)

                Dim addresses As System.Net.IPAddress() = iphostentry.AddressList
                For Each address As System.Net.IPAddress In addresses
                    If address.ToString.Length <= 15 Then
                        Dim jip As New Net.Sockets.MulticastOption(System.Net.IPAddress.Parse(Me.IPAddress), address)
                        udp.Client.SetSocketOption(Net.Sockets.SocketOptionLevel.IP, Net.Sockets.SocketOptionName.AddMembership, jip)
                    End If
                Next
            End If
            udp.Client.SetSocketOption(Net.Sockets.SocketOptionLevel.Socket, Net.Sockets.SocketOptionName.ReuseAddress, True)

            ' The parser thread and the receive list outlive Close, so pairs still queued from an
            ' earlier socket are parsed after a new Init.
            If udpReceiveParse Is Nothing OrElse Not udpReceiveParse.IsAlive Then
                udpReceiveParse = New System.Threading.Thread(AddressOf ParseReply)
                udpReceiveParse.IsBackground = True
                udpReceiveParse.Start()
            End If

            ' Fresh send and receive threads are started on every Init, and each one binds to the
            ' socket just created.
            udpReceive = New System.Threading.Thread(AddressOf Receive)
            udpReceive.IsBackground = True
            udpReceive.Start()
            udpSend = New System.Threading.Thread(AddressOf Send)
            udpSend.IsBackground = True
            udpSend.Start()

            RaiseEvent Listening(True, Me.Port)
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As System.Threading.ThreadStartException
        Catch ex As Exception
            MsgBox("UDP Listening port could not be opened. Please make sure no other software is open and using the same UDP port.")
        End Try
    End Sub

    ''' <summary>
    ''' Printable ASCII bytes 33 to 126 are copied as they are, and all other bytes, including
    ''' space, become \xHH. For example, bytes 41 0D give "A\x0D". The hexonly argument is appended
    ''' to rather than reset, so the caller must pass an empty string to get only these bytes.
    ''' </summary>
    Public Sub GenerateReadable(ByVal bytes() As Byte, ByRef readable As String, ByRef hexonly As String)
        Dim Ascii = System.Text.Encoding.ASCII.GetString(bytes)
        Dim i As Integer = 0
        readable = ""
        For Each b As Byte In bytes
            If Int32.Parse(b) >= 33 And Int32.Parse(b) < 127 Then
                ' Index i lines up with the byte because ASCII decoding yields one character per
                ' byte.
                readable = readable & Ascii.Chars(i)
            Else
                readable = readable & "\x" & Hex(b).PadLeft(2, "0")
            End If
            hexonly = hexonly & Hex(b).PadLeft(2, "0")
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Encodes the text as UTF-16 little-endian and then decodes those bytes as ASCII. "A" becomes
    ''' bytes 41 00 and so returns "A" followed by a NUL character.
    ''' </summary>
    Public Function ToAscii(ByVal Data As String) As String
        Return System.Text.Encoding.ASCII.GetString(System.Text.Encoding.Unicode.GetBytes(Data))
    End Function

    ''' <summary>
    ''' The ASCII decoder turns each byte above 127 into "?".
    ''' </summary>
    Public Function BytesToAscii(ByVal Data() As Byte) As String
        Return System.Text.Encoding.ASCII.GetString(Data)
    End Function

End Class
