' Stand-in for the Mentalis.org WhoisResolver, which no package registry serves. Only what frmWhois
' calls: one query to the whois server of the domain's top-level domain on TCP port 43.
Imports System.IO
Imports System.Net.Sockets

Namespace Org.Mentalis.Utilities
    Public Class WhoisResolver
        ''' <summary>
        ''' Sends the domain and CRLF to &lt;tld&gt;.whois-servers.net:43 and returns the whole answer,
        ''' read until the server closes the connection. The WhoisServer setting, when not empty,
        ''' names the server to ask instead. A failure to connect or read throws.
        ''' </summary>
        Public Shared Function Whois(ByVal domain As String) As String
            domain = Trim(domain)
            Dim sServer As String = GetSetting("EasyEmailSender", "Settings", "WhoisServer", "")
            If sServer = "" Then sServer = Mid(domain, InStrRev(domain, ".") + 1) & ".whois-servers.net"
            Using tcp As New TcpClient(sServer, 43)
                Dim stream As NetworkStream = tcp.GetStream()
                Dim query() As Byte = System.Text.Encoding.UTF8.GetBytes(domain & vbCrLf)
                stream.Write(query, 0, query.Length)
                Using reader As New StreamReader(stream, System.Text.Encoding.UTF8)
                    Return reader.ReadToEnd()
                End Using
            End Using
        End Function
    End Class
End Namespace
