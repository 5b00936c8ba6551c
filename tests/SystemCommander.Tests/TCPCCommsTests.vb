Imports System.Collections.Concurrent
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' TCPCComms against a local listener standing where the LAN Bridge would be.
''' </summary>
Public Class TCPCCommsTests
    Implements IDisposable

    ''' <summary>
    ''' Port 0 lets the system pick a free port, which is read back for comms.
    ''' </summary>
    Private ReadOnly bridge As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly comms As New TCPCComms
    ''' <summary>
    ''' Each ConnectionChange value is queued in the order it is raised.
    ''' </summary>
    Private ReadOnly states As New BlockingCollection(Of Boolean)

    Public Sub New()
        bridge.Start()
        comms.IPAddress = "127.0.0.1"
        comms.Port = CType(bridge.LocalEndpoint, IPEndPoint).Port
        ' The handler is attached before Init, so the first connection is seen.
        AddHandler comms.ConnectionChange, Sub(state) states.Add(state)
        comms.Init()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        comms.Close()
        bridge.Stop()
    End Sub

    Private Shared Function Take(Of T)(items As BlockingCollection(Of T)) As T
        Dim item As T
        ' Take fails after 5000 ms instead of blocking forever.
        Assert.True(items.TryTake(item, 5000), "nothing came")
        Return item
    End Function

    Private Function Accept() As TcpClient
        Dim pending = bridge.AcceptTcpClientAsync()
        Assert.True(pending.Wait(5000), "no connection came")
        Return pending.Result
    End Function

    Private Shared Function Frame(id As Integer, command As String, data As String) As Byte()
        ' Frame is F2, id, F3, command, F4, data, F5, F5, in code page 1252 so that each character
        ' is one byte.
        Return Encoding.GetEncoding(1252).GetBytes(ChrW(&HF2) & ChrW(id) & ChrW(&HF3) & command & ChrW(&HF4) & data & ChrW(&HF5) & ChrW(&HF5))
    End Function

    <Fact>
    Public Sub FramesGoToTheBridgeAndItsRepliesComeBack()
        Dim replies As New BlockingCollection(Of String)
        ' The id comes out in decimal, so &HC8 appears as 200.
        AddHandler comms.DataReceived, Sub(address, id, command, data) replies.Add(address & " " & id & " " & command & " " & data)
        Using client As TcpClient = Accept()
            Dim stream As NetworkStream = client.GetStream()
            Assert.True(Take(states))

            ' The Å marks around the data do not appear in the expected bytes.
            comms.SendMsg("\xF2\xC8\xF3TSWXLED\xF4ÅP01:ONÅ\xF5\xF5")
            Dim expected() As Byte = Frame(&HC8, "TSWXLED", "P01:ON")
            Dim sent(expected.Length - 1) As Byte
            Dim count As Integer = 0
            stream.ReadTimeout = 5000
            ' The read loops because Read may return fewer bytes than asked.
            While count < sent.Length
                count += stream.Read(sent, count, sent.Length - count)
            End While
            Assert.Equal(expected, sent)

            ' The first reply arrives in two pieces, the second right behind it.
            Dim reply() As Byte = Frame(&HC8, "RSWXSTA", "P01:1|P02:0").Concat(Frame(&H2, "RLANWHO", "LANBridge:1234")).ToArray()
            ' Five bytes, a 200 ms pause, then the rest: comms must hold a partial frame and split
            ' two frames out of one chunk.
            stream.Write(reply, 0, 5)
            Threading.Thread.Sleep(200)
            stream.Write(reply, 5, reply.Length - 5)
            Assert.Equal("127.0.0.1 200 RSWXSTA P01:1|P02:0", Take(replies))
            Assert.Equal("127.0.0.1 2 RLANWHO LANBridge:1234", Take(replies))
        End Using
    End Sub

    <Fact>
    Public Sub ALostConnectionIsToldAndRetried()
        Dim errors As New BlockingCollection(Of String)
        AddHandler comms.Error, Sub(msg) errors.Add(msg)
        ' The listener accepts and closes at once, so a true state comes, then false, then an
        ' error containing "failed".
        Accept().Close()
        Assert.True(Take(states))
        Assert.False(Take(states))
        Assert.Contains("failed", Take(errors))
        Assert.False(comms.IsConnected)
        ' While disconnected, SendMsg raises "Data could not be sent!".
        comms.SendMsg("\xF2\x02\xF3TLANRST\xF4ÅÅ\xF5\xF5")
        Assert.Equal("Data could not be sent!", Take(errors))

        ' The retry connects again without any further call.
        Using client As TcpClient = Accept()
            Assert.True(Take(states))
            Assert.True(comms.IsConnected)
        End Using
    End Sub

End Class
