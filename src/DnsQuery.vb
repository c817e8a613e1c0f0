Imports System.Net
Imports DnsClient

''' <summary>
''' DNS look-ups for the sending, verify and settings jobs: the machine's default name server and a
''' domain's mail exchangers, asked of a given name server through the DnsClient package.
''' </summary>
Public Class DnsQuery

    ''' <summary>The first DNS server address this machine is configured with, or "" when there is none.</summary>
    Public Function GetDefaultNS() As String
        For Each nic As NetworkInformation.NetworkInterface In NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            For Each ns As IPAddress In nic.GetIPProperties().DnsAddresses
                Return ns.ToString
            Next
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Asks DnsServer for the MX records of sDomain, waiting at most TimeOut seconds, and returns the
    ''' mail hosts in order of preference (lowest first); an empty array when the domain has none.
    ''' </summary>
    Public Function GetMXRecords(ByVal sDomain As String, ByVal DnsServer As String, ByVal TimeOut As Integer) As String()
        Dim options As New LookupClientOptions(New NameServer(Dns.GetHostAddresses(DnsServer)(0), 53))
        options.Timeout = TimeSpan.FromSeconds(Math.Max(TimeOut, 1))
        options.UseCache = False
        options.ThrowDnsErrors = False
        Dim client As New LookupClient(options)
        Dim response As IDnsQueryResponse = client.Query(sDomain, QueryType.MX)
        Return response.Answers.MxRecords().OrderBy(Function(mx) mx.Preference) _
            .Select(Function(mx) mx.Exchange.Value.TrimEnd("."c)).ToArray()
    End Function

End Class
