' Stand-in for the EASendMail SMTP component, which no package registry serves. Only what the
' sending job and the address check call: a mail, a server, a client that hands the delivery on to
' System.Net.Mail, and a recipient test that holds the SMTP conversation itself.
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports NetMail = System.Net.Mail

Namespace Global.EASendMail

    Public Enum MailPriority
        High
        Normal
        Low
    End Enum

    Public Class SmtpServer
        Public Server As String = ""
        Public Port As Integer = 25
        Public User As String = ""
        Public Password As String = ""
        Public UseSSL As Boolean
        ''' <summary>Seconds to wait for the server.</summary>
        Public Timeout As Integer = 30
        ''' <summary>The name the recipient test greets with (System.Net.Mail greets with the host name).</summary>
        Public HeloDomain As String = Dns.GetHostName()
    End Class

    Public Class SmtpMail
        Public From As String = ""
        Public FromName As String = ""
        Public [To] As String = ""
        Public Subject As String = ""
        Public TextBody As String = ""
        Public HtmlBody As String = ""
        Public Charset As String = "utf-8"
        ''' <summary>Nothing: the mail carries no priority header.</summary>
        Public Priority As Nullable(Of MailPriority)
        Public ReadOnly Attachments As New List(Of String)
    End Class

    Public Class SmtpClient

        ''' <summary>Delivers the mail through the server; a refusal or a failure throws.</summary>
        Public Sub SendMail(ByVal server As SmtpServer, ByVal mail As SmtpMail)
            Dim enc As Text.Encoding = Text.Encoding.GetEncoding(mail.Charset)
            Using msg As New NetMail.MailMessage
                msg.From = New NetMail.MailAddress(mail.From, mail.FromName, enc)
                msg.To.Add(mail.To)
                msg.Subject = mail.Subject
                msg.SubjectEncoding = enc
                msg.HeadersEncoding = enc
                msg.BodyEncoding = enc
                If mail.TextBody <> "" OrElse mail.HtmlBody = "" Then
                    msg.Body = mail.TextBody
                    If mail.HtmlBody <> "" Then
                        msg.AlternateViews.Add(NetMail.AlternateView.CreateAlternateViewFromString(mail.HtmlBody, enc, "text/html"))
                    End If
                Else
                    msg.Body = mail.HtmlBody
                    msg.IsBodyHtml = True
                End If
                If mail.Priority.HasValue Then
                    Select Case mail.Priority.Value
                        Case MailPriority.High
                            msg.Priority = NetMail.MailPriority.High
                            msg.Headers.Add("X-Priority", "1")
                        Case MailPriority.Low
                            msg.Priority = NetMail.MailPriority.Low
                            msg.Headers.Add("X-Priority", "5")
                        Case Else
                            msg.Headers.Add("X-Priority", "3")
                    End Select
                End If
                For Each sFile As String In mail.Attachments
                    msg.Attachments.Add(New NetMail.Attachment(sFile))
                Next
                Using client As New NetMail.SmtpClient(server.Server, server.Port)
                    client.DeliveryMethod = NetMail.SmtpDeliveryMethod.Network
                    client.EnableSsl = server.UseSSL
                    client.Timeout = server.Timeout * 1000
                    If server.User <> "" Then client.Credentials = New NetworkCredential(server.User, server.Password)
                    client.Send(msg)
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' Asks the server whether it takes mail for mail.To (greeting, EHLO or HELO, MAIL FROM, RCPT
        ''' TO, QUIT) and sends nothing. Returns True when RCPT TO is answered 2xx; transcript gets the
        ''' whole conversation. A connection failure throws.
        ''' </summary>
        Public Function TestRecipient(ByVal server As SmtpServer, ByVal mail As SmtpMail, ByRef transcript As String) As Boolean
            Dim log As New Text.StringBuilder
            Dim accepted As Boolean = False
            Using tcp As New TcpClient
                If Not tcp.ConnectAsync(server.Server, server.Port).Wait(server.Timeout * 1000) Then
                    Throw New TimeoutException("No answer from " & server.Server & ":" & server.Port)
                End If
                tcp.ReceiveTimeout = server.Timeout * 1000
                tcp.SendTimeout = server.Timeout * 1000
                Dim stream As NetworkStream = tcp.GetStream()
                Dim reader As New StreamReader(stream, Text.Encoding.ASCII)
                Dim writer As New StreamWriter(stream, Text.Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
                Dim reply As Func(Of String) =
                    Function()
                        Dim sLine As String
                        Do
                            sLine = reader.ReadLine()
                            If sLine Is Nothing Then Throw New IOException("Connection closed by " & server.Server)
                            log.AppendLine(sLine)
                        Loop While sLine.Length > 3 AndAlso sLine.Chars(3) = "-"c
                        Return sLine
                    End Function
                Dim ask As Func(Of String, String) =
                    Function(sCommand As String)
                        log.AppendLine(sCommand)
                        writer.WriteLine(sCommand)
                        Return reply()
                    End Function

                If reply().StartsWith("2") Then
                    If Not ask("EHLO " & server.HeloDomain).StartsWith("2") Then ask("HELO " & server.HeloDomain)
                    If ask("MAIL FROM:<" & mail.From & ">").StartsWith("2") Then
                        accepted = ask("RCPT TO:<" & mail.To & ">").StartsWith("2")
                    End If
                    ask("QUIT")
                End If
            End Using
            transcript = log.ToString
            Return accepted
        End Function

    End Class

End Namespace
