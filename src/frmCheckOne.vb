''' <summary>
''' Verify Email Address: checks one typed address the way the send job does and lists each step's
''' result: the address rules (IsEMailAddress and its reason), the domain's MX hosts from the
''' configured DNS server, and whether the first MX host accepts the recipient (the test-mode
''' recipient test; nothing is sent).
''' </summary>
Public Class frmCheckOne

    Private Sub cmdVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerify.Click
        Dim sEmail As String = Trim(txtEmail.Text)
        Dim sReason As String = ""
        If sEmail = "" Then
            MsgBox("Please enter an email address to verify.", MsgBoxStyle.Exclamation, "Verify Email Address")
            Exit Sub
        End If

        lvResults.Items.Clear()
        If Not IsEMailAddress(sEmail, sReason) Then
            AddResult("Address", "Invalid: " & sReason)
            Exit Sub
        End If
        AddResult("Address", "Valid")

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sDomain As String = Mid(sEmail, InStr(sEmail, "@") + 1)
            Dim sMxHosts() As String = New DnsQuery().GetMXRecords(sDomain, GetDnsServer(), GetDnsTOSetting())
            If sMxHosts.Length = 0 Then
                AddResult("MX hosts", "No MX record found for " & sDomain)
            Else
                AddResult("MX hosts", Join(sMxHosts, ", "))
                Dim server As New EASendMail.SmtpServer
                Dim mail As New EASendMail.SmtpMail
                Dim sTranscript As String = ""
                server.Server = sMxHosts(0)
                server.Timeout = GetSmtpTOSetting()
                mail.To = sEmail
                If New EASendMail.SmtpClient().TestRecipient(server, mail, sTranscript) Then
                    AddResult("Recipient", "Accepted by " & sMxHosts(0))
                Else
                    AddResult("Recipient", "Refused by " & sMxHosts(0))
                End If
            End If
        Catch ex As Exception
            AddResult("Error", ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AddResult(ByVal sCheck As String, ByVal sResult As String)
        lvResults.Items.Add(New ListViewItem(New String() {sCheck, sResult}))
        Application.DoEvents()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
