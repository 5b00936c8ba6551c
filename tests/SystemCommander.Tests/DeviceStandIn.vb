''' <summary>
''' Starts the CFLink hardware stand-in (stubs/device_standin.sh) in a network namespace of its own for one test
''' class, and points the program's connection settings at it. Needs root, ip (iproute2) and python3.
''' </summary>
Public Class DeviceStandIn
    Implements IDisposable

    ''' <summary>
    ''' Names are per process, so concurrent test runs get separate namespaces: process id 1234
    ''' gives "sct1234".
    ''' </summary>
    Public ReadOnly Link As String = "sct" & Process.GetCurrentProcess().Id
    ''' <summary>
    ''' Three octets from the process id modulo 250: process id 1234 gives "10.207.234", and Bridge
    ''' appends ".2".
    ''' </summary>
    Public ReadOnly Net As String = "10.207." & (Process.GetCurrentProcess().Id Mod 250)
    Public ReadOnly Lines As New Concurrent.BlockingCollection(Of String)
    Private ReadOnly standIn As Process

    Public Sub New()
        Me.New("")
    End Sub

    Public Sub New(ByVal options As String)
        Dim stub = AppDomain.CurrentDomain.BaseDirectory
        ' Climbs up from the test binaries' folder until one holds stubs/device_standin.sh.
        Do Until IO.File.Exists(IO.Path.Combine(stub, "stubs", "device_standin.sh"))
            stub = IO.Path.GetDirectoryName(stub.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Dim start As New ProcessStartInfo("sh", """" & IO.Path.Combine(stub, "stubs", "device_standin.sh") & """ --serial-link '' " & options) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("CFLINK_NS") = Link
        start.EnvironmentVariables("CFLINK_IF") = Link
        start.EnvironmentVariables("CFLINK_NET") = Net
        standIn = Process.Start(start)
        ' The handler is attached before BeginOutputReadLine, so no early line is missed.
        AddHandler standIn.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Lines.Add(e.Data)
        standIn.BeginOutputReadLine()
        Dim line As String = Nothing
        Do
            ' Waits up to 10 seconds for each line and drops lines until the port announcement.
            Assert.True(Lines.TryTake(line, 10000), "the device stand-in did not start")
        Loop Until line.StartsWith("UDP and TCP port")

        ' The program then reaches the bridge over UDP port 10207 through the namespace's
        ' interface.
        SystemCommander.My.Settings.ConnectionMode = "Ethernet"
        SystemCommander.My.Settings.EthernetMode = "UDP"
        SystemCommander.My.Settings.AdapterName = Link
        SystemCommander.My.Settings.TCPIP = Bridge
        SystemCommander.My.Settings.TCPPort = 10207
        SystemCommander.My.Settings.EthernetPort = "10207"
    End Sub

    ''' <summary>The LAN Bridge's address (the CF Solo is at .3).</summary>
    Public ReadOnly Property Bridge As String
        Get
            Return Net & ".2"
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("pkill", "-f ""device_standin.py --bridge " & Bridge & " """).WaitForExit()
        standIn.WaitForExit(5000)
    End Sub

End Class
