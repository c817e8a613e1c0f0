Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' A small SMTP server on 127.0.0.1:25 for the tests: it takes EHLO/HELO, AUTH LOGIN and PLAIN
''' (refusing each login when RefuseLogins is set), MAIL, RCPT (refusing the addresses in Refused),
''' DATA, RSET, NOOP and QUIT, and keeps each message's text and every login.
''' </summary>
Public Class LocalSmtp
    Implements IDisposable

    ''' <summary>
    ''' Each entry is the DATA body of one message, its lines joined with line breaks and without
    ''' the lone "." that ends it. Serve threads add entries under a lock on this list, and
    ''' MessageCount reads it under the same lock.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Each entry is "user:password" after base64 decoding. It is recorded before the reply is
    ''' chosen, so logins refused through RefuseLogins are kept too.
    ''' </summary>
    Public ReadOnly Logins As New List(Of String)
    Public ReadOnly Refused As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Holds every line read at command level, in arrival order across all connections. Lines read
    ''' inside DATA, and AUTH answers read after a 334, are not added here.
    ''' </summary>
    Public ReadOnly Commands As New List(Of String)
    ''' <summary>Milliseconds the server waits before it answers a message.</summary>
    Public Delay As Integer
    ''' <summary>
    ''' Read each time an AUTH exchange ends, so it can be set in an object initializer right after
    ''' construction.
    ''' </summary>
    Public RefuseLogins As Boolean
    ''' <summary>
    ''' Bound to port 25 on loopback, so only one instance can listen at a time; tests hold each
    ''' server in a Using block.
    ''' </summary>
    Private ReadOnly Listener As New TcpListener(IPAddress.Loopback, 25)

    ''' <summary>
    ''' Listening starts before the constructor returns, so a client can connect at once. The accept
    ''' loop runs on a background thread, which does not keep the test process alive.
    ''' </summary>
    Public Sub New()
        Listener.Start()
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
        t.Start()
    End Sub

    ''' <summary>
    ''' A locked read, so the test thread can poll while Serve threads are still adding messages.
    ''' </summary>
    Public ReadOnly Property MessageCount As Integer
        Get
            SyncLock Messages
                Return Messages.Count
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Each accepted client gets its own background thread, so several sending threads can hold
    ''' sessions at once. The loop ends only when AcceptTcpClient throws; Dispose causes this by
    ''' stopping the listener, and the two empty catches absorb it.
    ''' </summary>
    Private Sub AcceptLoop()
        Try
            Do
                Dim client As TcpClient = Listener.AcceptTcpClient()
                Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True}
                t.Start()
            Loop
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    ''' <summary>
    ''' Answers one session command by command until QUIT or until the client closes the connection
    ''' (ReadLine returns Nothing). An IOException from a dropped connection ends the session
    ''' quietly.
    ''' </summary>
    Private Sub Serve(ByVal client As TcpClient)
        Try
            Using client
                Dim stream = client.GetStream()
                Dim reader As New IO.StreamReader(stream, Encoding.ASCII)
                ' AutoFlush sends each reply at once, and CRLF line endings are what SMTP clients
                ' expect.
                Dim writer As New IO.StreamWriter(stream, Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
                writer.WriteLine("220 localhost test SMTP")
                Do
                    Dim line As String = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    SyncLock Commands
                        Commands.Add(line)
                    End SyncLock
                    ' The verb is the text before the first space, upper-cased, so "ehlo" matches.
                    ' MAIL, HELO, RSET and NOOP all fall into Case Else and get "250 OK".
                    Dim verb As String = line.Split(" "c)(0).ToUpperInvariant()
                    Select Case verb
                        Case "EHLO"
                            ' A multi-line reply: "250-" marks the lines that continue and "250 "
                            ' marks the last. The middle line advertises both AUTH mechanisms.
                            writer.WriteLine("250-localhost" & vbCrLf & "250-AUTH LOGIN PLAIN" & vbCrLf & "250 OK")
                        Case "AUTH"
                            Dim parts = line.Split(" "c)
                            ' PLAIN credentials come either inline as the third word or on the
                            ' next line, after an empty 334 challenge.
                            If parts(1).ToUpperInvariant() = "PLAIN" Then
                                Dim blob As String = If(parts.Length > 2, parts(2), Nothing)
                                If blob Is Nothing Then
                                    writer.WriteLine("334 ")
                                    blob = reader.ReadLine()
                                End If
                                ' The decoded PLAIN blob holds three NUL-separated fields, and the
                                ' second and third are recorded as user and password.
                                Dim fields = Encoding.UTF8.GetString(Convert.FromBase64String(blob)).Split(ChrW(0))
                                AddLogin(fields(1) & ":" & fields(2))
                            Else
                                Dim user As String
                                ' LOGIN may carry the base64 user inline. Otherwise a 334
                                ' challenge asks for it, and a second 334 always asks for the
                                ' password.
                                If parts.Length > 2 Then
                                    user = parts(2)
                                Else
                                    writer.WriteLine("334 VXNlcm5hbWU6")
                                    user = reader.ReadLine()
                                End If
                                writer.WriteLine("334 UGFzc3dvcmQ6")
                                Dim pass As String = reader.ReadLine()
                                AddLogin(Encoding.UTF8.GetString(Convert.FromBase64String(user)) & ":" & Encoding.UTF8.GetString(Convert.FromBase64String(pass)))
                            End If
                            ' One reply serves both mechanisms, sent after the login has been
                            ' recorded.
                            writer.WriteLine(If(RefuseLogins, "535 5.7.8 Authentication credentials invalid", "235 Authenticated"))
                        Case "RCPT"
                            Dim address As String = line.Substring(line.IndexOf("<"c) + 1).TrimEnd(">"c)
                            writer.WriteLine(If(Refused.Contains(address), "550 No such user", "250 OK"))
                        Case "DATA"
                            writer.WriteLine("354 Go ahead")
                            Dim text As New StringBuilder
                            Do
                                Dim dataLine As String = reader.ReadLine()
                                ' A lone "." ends the body. Lines starting with an extra dot are
                                ' kept exactly as they were sent.
                                If dataLine Is Nothing OrElse dataLine = "." Then Exit Do
                                text.AppendLine(dataLine)
                            Loop
                            SyncLock Messages
                                Messages.Add(text.ToString())
                            End SyncLock
                            ' The message is stored before this wait, so MessageCount already
                            ' counts it while the client is still waiting for "250". The cancel
                            ' test relies on this gap.
                            Thread.Sleep(Delay)
                            writer.WriteLine("250 Queued")
                        Case "QUIT"
                            writer.WriteLine("221 Bye")
                            Exit Do
                        Case Else
                            writer.WriteLine("250 OK")
                    End Select
                Loop
            End Using
        Catch ex As IO.IOException
        End Try
    End Sub

    Private Sub AddLogin(ByVal login As String)
        SyncLock Logins
            Logins.Add(login)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Stopping the listener makes the pending AcceptTcpClient throw, which ends AcceptLoop.
    ''' Sessions that are already open go on until their clients leave.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Stop()
    End Sub
End Class
