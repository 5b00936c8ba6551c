''' <summary>
''' The system firewall, reached through its COM objects.
''' </summary>
Module Firewall

    ''' <summary>
    ''' Adds an inbound rule that allows the CFLink UDP port, unless a rule of that name is there.
    ''' Without a firewall to create, nothing is done.
    ''' </summary>
    Public Sub OpenCFLinkPort()
        Const RuleName As String = "System Commander CFLink"
        Try
            Dim policy As Object = CreateObject("HNetCfg.FwPolicy2")
            For Each existing As Object In policy.Rules
                If existing.Name = RuleName Then Exit Sub
            Next
            Dim rule As Object = CreateObject("HNetCfg.FWRule")
            rule.Name = RuleName
            rule.Protocol = 17 'UDP
            rule.LocalPorts = "10207"
            rule.Direction = 1 'Inbound
            rule.Action = 1 'Allow
            rule.Enabled = True
            policy.Rules.Add(rule)
        Catch ex As Exception
        End Try
    End Sub

End Module
