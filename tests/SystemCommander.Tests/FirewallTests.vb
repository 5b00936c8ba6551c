''' <summary>
''' Calls Firewall.OpenCFLinkPort twice and checks that the FwPolicy2 stub then holds one enabled
''' UDP rule (protocol 17) for port 10207.
''' </summary>
Public Class FirewallTests

    <Fact>
    Public Sub OpensTheCFLinkUDPPortOnce()
        Firewall.OpenCFLinkPort()
        Firewall.OpenCFLinkPort()
        Dim rule = Assert.Single(New Stubs.FwPolicy2().Rules)
        Assert.Equal({17, 1, 1}, {rule.Protocol, rule.Direction, rule.Action})
        Assert.Equal("10207", rule.LocalPorts)
        Assert.True(rule.Enabled)
    End Sub

End Class
