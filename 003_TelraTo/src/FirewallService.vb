''' <summary>
''' Adds the program to the firewall's allowed applications through the firewall's COM objects
''' (HNetCfg.FwPolicy2 and HNetCfg.FWRule).
''' </summary>
Public Class FirewallService

    Private Const NET_FW_ACTION_ALLOW As Integer = 1
    Private Const NET_FW_PROFILE2_ALL As Integer = &H7FFFFFFF

    ''' <summary>True when the rule was added; False when the firewall refused it or is not there.</summary>
    Public Shared Function AddApp(ByVal Name As String, ByVal Desc As String, ByVal Path As String) As Boolean
        Try
            Dim Policy As Object = CreateObject("HNetCfg.FwPolicy2")
            Dim Rule As Object = CreateObject("HNetCfg.FWRule")
            Rule.Name = Name
            Rule.Description = Desc
            Rule.ApplicationName = Path
            Rule.Action = NET_FW_ACTION_ALLOW
            Rule.Profiles = NET_FW_PROFILE2_ALL
            Rule.Enabled = True
            Policy.Rules.Add(Rule)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
