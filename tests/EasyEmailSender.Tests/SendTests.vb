Imports Easy_Email_Sender

Public Class SendTests

    ''' <summary>Settings for direct send through the local DNS (dnsmasq on 127.0.0.1) and SMTP servers.</summary>
    Friend Shared Sub UseLocalServers()
        ' Starts from reset settings. AutoDetect off, with the alternate DNS server on loopback,
        ' sends MX lookups to a local resolver; TimeOut and SmtpTo are set to 2 and 10.
        ResetSettings()
        SaveSetting("EasyEmailSender", "Settings", "AutoDetect", "no")
        SaveSetting("EasyEmailSender", "Settings", "AltDnsServer", "127.0.0.1")
        SaveSetting("EasyEmailSender", "Settings", "TimeOut", "2")
        SaveSetting("EasyEmailSender", "Settings", "SmtpTo", "10")
    End Sub

    ''' <summary>Settings for sending through the local SMTP server as a relay, logging in as mailer.</summary>
    Friend Shared Sub UseLocalRelay(ByVal password As String)
        ' Builds on UseLocalServers, then switches SendingMethod to "1" with localhost:25 and
        ' authentication. The password is stored in the form ProtectSetting gives, not as plain
        ' text.
        UseLocalServers()
        SaveSetting("EasyEmailSender", "Settings", "SendingMethod", "1")
        SaveSetting("EasyEmailSender", "Settings", "Server", "localhost")
        SaveSetting("EasyEmailSender", "Settings", "Port", "25")
        SaveSetting("EasyEmailSender", "Settings", "SmtpAuth", "True")
        SaveSetting("EasyEmailSender", "Settings", "Username", "mailer")
        SaveSetting("EasyEmailSender", "Settings", "Password", ProtectSetting(password))
    End Sub

    ''' <summary>
    ''' Walks the wizard as a user does: typed recipients, remove-list addresses, excluded domains,
    ''' then the message form, and stops on the send page; onListPage acts on the recipient page and
    ''' on the remove-list page before Next.
    ''' </summary>
    Friend Shared Function ReachSendPage(ByVal recipients() As String, Optional ByVal removed() As String = Nothing,
                                          Optional ByVal excluded() As String = Nothing, Optional ByVal attachment As String = Nothing,
                                          Optional ByVal recipientFile As String = Nothing, Optional ByVal onListPage As Action(Of frmEmailWizard) = Nothing) As frmEmailWizard
        Dim f = StartWizard()
        For Each address In recipients
            ' Each typed answer is set up before the click that asks for it.
            Reply(Type(address))
            f.cmdAddIndividualAddress.PerformClick()
        Next
        If recipientFile IsNot Nothing Then
            ' The recipient file needs two answers: the file dialog, then the "Load List" button.
            Reply(PickFiles(recipientFile), Click("Load List"))
            f.cmdAddAddressFile.PerformClick()
        End If
        ' onListPage runs twice, once on tab 0 and once on tab 1, so callers check
        ' SelectedTabPageIndex to tell the pages apart.
        onListPage?.Invoke(f)
        f.cmdNext.PerformClick()
        ' If(..., {}) lets a missing list mean no entries.
        For Each address In If(removed, {})
            Reply(Type(address))
            f.cmdAddToDontSendIndList.PerformClick()
        Next
        onListPage?.Invoke(f)
        f.cmdNext.PerformClick()
        For Each domain In If(excluded, {})
            Reply(Type(domain))
            f.cmdAddDomain.PerformClick()
        Next
        f.cmdNext.PerformClick()

        fMessage.txtFromAddress.Text = "me@sender.org"
        fMessage.txtFromName.Text = "Me Sender"
        fMessage.txtSubject.Text = "Greetings"
        fMessage.TextEditor1.txtTextMessage.Text = "Hello in text"
        fMessage.HtmlEditor1.HTMLSource = "<p>Hello in HTML</p>"
        ' DirectSendDeliversOnlyToRecipientsLeftByTheLists expects priority index 2 to arrive as
        ' "X-Priority: 1".
        fMessage.cboMessagePriority.SelectedIndex = 2
        fMessage.lvAttachments.Items.Clear()
        If attachment IsNot Nothing Then
            Reply(PickFiles(attachment))
            ClickToolbar("Attach")
        End If
        ' The toolbar's Next checks the message form and returns to the wizard on tab 3, which the
        ' assertions confirm.
        ClickToolbar("Next")
        Assert.True(f.Visible)
        Assert.Equal(3, f.XtraTabControl1.SelectedTabPageIndex)
        Return f
    End Function

    ''' <summary>
    ''' A finished run adds a row to lvCompletedTasks. Counting rows before the click lets this work
    ''' after earlier runs on the same form, and the wait is passed 60 as its limit.
    ''' </summary>
    Friend Shared Sub SendAndWait(ByVal f As frmEmailWizard)
        Dim jobs = f.lvCompletedTasks.Items.Count
        f.cmdSendMail.PerformClick()
        WaitFor(Function() f.lvCompletedTasks.Items.Count > jobs, 60)
    End Sub

    ''' <summary>
    ''' Single throws if the address is missing or appears twice among the remaining records.
    ''' </summary>
    Private Shared Function Record(ByVal f As frmEmailWizard, ByVal address As String) As EmailRecord
        Return f.TempAddressFile.Single(Function(r) r.EmailAddress = address)
    End Function

    <Fact>
    Public Sub DirectSendDeliversOnlyToRecipientsLeftByTheLists()
        UI.Run(Sub()
                   UseLocalServers()
                   Dim attachment = TempFile("report.txt", "quarterly figures")
                   Using smtp As New LocalSmtp
                       ' bob is removed although entered in upper case, and carl is excluded by
                       ' domain, so only ann is left to receive the one message.
                       Dim f = ReachSendPage({"ann@example.org", "bob@example.org", "carl@excluded.net"}, {"BOB@example.org"}, {"excluded.net"}, attachment)
                       SendAndWait(f)

                       Dim message = smtp.Messages.Single()
                       Assert.Contains("Subject: Greetings", message)
                       Assert.Contains("ann@example.org", message)
                       Assert.Contains("X-Priority: 1", message)
                       Assert.Contains("Hello in text", message)
                       Assert.Contains("text/html", message)
                       Assert.Contains("report.txt", message)
                       Assert.Equal("ann@example.org", f.TempAddressFile.Single().EmailAddress)
                       Assert.True(Record(f, "ann@example.org").ValidAddress)
                       Assert.Equal("localhost", Record(f, "ann@example.org").MxServer)
                       ' Total, sent and undeliverable counts, in that order.
                       Assert.Equal({"1", "1", "0"}, {f.txtTotalEmails.Text, f.txtSentEmails.Text, f.txtUndeliverableEmails.Text})
                       ' One send thread, whose row shows it finished with one sent and none
                       ' failed.
                       Assert.Equal({"Thread 1", "Finished", "1", "0"}, f.lvSendStatus.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
                       Assert.Equal("Completed: 1 sent, 0 failed", f.lvCompletedTasks.Items(0).SubItems(1).Text)
                       Assert.Equal("Send Mail", f.cmdSendMail.Text)
                       f.Hide()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub RelayLogsInAndSendsThroughTheServer()
        UI.Run(Sub()
                   UseLocalRelay("secret")
                   Using smtp As New LocalSmtp
                       ' The nomx.net addresses have no MX record, yet both arrive, because every
                       ' message goes to the relay.
                       Dim f = ReachSendPage({"ann@nomx.net", "bob@nomx.net"})
                       SendAndWait(f)
                       Assert.Equal(2, smtp.MessageCount)
                       ' The login is recorded as "user:password" after decoding.
                       Assert.Contains("mailer:secret", smtp.Logins)
                       Assert.Single(f.lvSendStatus.Items)
                       Assert.Equal("Completed: 2 sent, 0 failed", f.lvCompletedTasks.Items(0).SubItems(1).Text)
                       f.Hide()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TestModeChecksRecipientsWithoutSending()
        UI.Run(Sub()
                   UseLocalServers()
                   SaveSetting("EasyEmailSender", "Settings", "TestMode", "True")
                   Using smtp As New LocalSmtp
                       smtp.Refused.Add("gone@example.org")
                       Dim f = ReachSendPage({"ann@example.org", "gone@example.org", "who@nomx.net"})
                       SendAndWait(f)
                       Assert.Equal(0, smtp.MessageCount)
                       ' No DATA command was sent, so recipients were only checked.
                       Assert.DoesNotContain("DATA", smtp.Commands)
                       Assert.True(Record(f, "ann@example.org").ValidAddress)
                       ' The per-record SessionLog keeps the RCPT line that the server accepted.
                       Assert.Contains("RCPT TO:<ann@example.org>", Record(f, "ann@example.org").SessionLog)
                       Assert.False(Record(f, "gone@example.org").ValidAddress)
                       ' The refused address fails on the server's 550 reply.
                       Assert.Contains("550", Record(f, "gone@example.org").SessionLog)
                       Dim noMx = Record(f, "who@nomx.net")
                       Assert.False(noMx.ValidAddress)
                       ' The local DNS has no MX for nomx.net, so this record fails without any
                       ' SMTP contact but is still marked finished.
                       Assert.Equal("No MX record found for nomx.net", noMx.Comments)
                       Assert.True(noMx.Finished)
                       ' In test mode an accepted recipient counts as sent: one accepted, two
                       ' undeliverable.
                       Assert.Equal("1", f.txtSentEmails.Text)
                       Assert.Equal("2", f.txtUndeliverableEmails.Text)
                       f.Hide()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelStopsTheRunBeforeTheNextRecipient()
        UI.Run(Sub()
                   UseLocalServers()
                   ' One thread, six recipients and a 400 ms wait per message make the run slow
                   ' enough to be cancelled partway.
                   SaveSetting("EasyEmailSender", "Settings", "Threads", "1")
                   Using smtp As New LocalSmtp With {.Delay = 400}
                       Dim f = ReachSendPage(Enumerable.Range(1, 6).Select(Function(i) "user" & i & "@example.org").ToArray())
                       f.cmdSendMail.PerformClick()
                       Assert.Equal("Cancel", f.cmdSendMail.Text)
                       ' Cancels only after at least one message has been stored.
                       WaitFor(Function() smtp.MessageCount >= 1)
                       f.cmdSendMail.PerformClick()
                       WaitFor(Function() f.lvCompletedTasks.Items.Count = 1, 60)
                       Assert.StartsWith("Cancelled:", f.lvCompletedTasks.Items(0).SubItems(1).Text)
                       ' The upper bound of 3 allows for messages already in progress when Cancel
                       ' was clicked.
                       Assert.InRange(smtp.MessageCount, 1, 3)
                       Assert.Equal("Send Mail", f.cmdSendMail.Text)
                       Assert.True(f.cmdSendMail.Enabled)
                       f.Hide()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub FilesRemovedFromTheListPagesNoLongerCountAtSend()
        UI.Run(Sub()
                   UseLocalServers()
                   ' Each file is added on its name column first, which gives no valid address, then on
                   ' its address column, and that row is removed.
                   Dim addTwiceAndRemove = Sub(file As String, add As Button, rows As ListView, remove As Button)
                                               For Each column In {0, 1}
                                                   Reply(PickFiles(file), [On](Of frmImport)(Sub(d)
                                                                                                  d.lstFileType.SelectedIndex = 1
                                                                                                  d.lstColumns.SelectedIndex = column
                                                                                                  d.cmdImport.PerformClick()
                                                                                              End Sub))
                                                   add.PerformClick()
                                               Next
                                               rows.Items.Cast(Of ListViewItem).Single().Selected = True
                                               remove.PerformClick()
                                           End Sub
                   Dim recipients = TempFile("recipients.csv", "Bob Lee,bob@example.org")
                   Dim optOut = TempFile("optout.csv", "Ann Lee,ann@example.org")
                   Using smtp As New LocalSmtp
                       ' ann is typed directly and also listed in the opt-out file, but that file
                       ' row is removed, so ann still gets the single message.
                       Dim f = ReachSendPage({"ann@example.org"}, onListPage:=Sub(w)
                                                                                  If w.XtraTabControl1.SelectedTabPageIndex = 0 Then
                                                                                      ' On the recipient page the file goes through
                                                                                      ' cmdAddAddressFile; on the remove-list page it goes
                                                                                      ' through the don't-send buttons.
                                                                                      addTwiceAndRemove(recipients, w.cmdAddAddressFile, w.lvAddressFiles, w.cmdRemoveAddressFile)
                                                                                  Else
                                                                                      addTwiceAndRemove(optOut, w.cmdAddToDontSendList, w.lvDontSendAddressFiles, w.cmdRemoveFromDontSendList)
                                                                                  End If
                                                                              End Sub)
                       SendAndWait(f)
                       ' One "No valid email addresses" message per file, from the import that
                       ' read the name column.
                       Assert.Equal(2, Messages.Where(Function(m) m.StartsWith("No valid email addresses")).Count())
                       Assert.Contains("ann@example.org", smtp.Messages.Single())
                       f.Hide()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub FreeVersionSendsToTwentyFiveOfThirty()
        UI.Run(Sub()
                   UseLocalServers()
                   ' Thirty addresses in a text file, loaded with no typed recipients.
                   Dim list = TempFile("thirty.txt", Enumerable.Range(1, 30).Select(Function(i) "user" & i & "@example.org").ToArray())
                   Using smtp As New LocalSmtp
                       Dim f = ReachSendPage({}, recipientFile:=list)
                       SendAndWait(f)
                       ' The free version stops at 25. The five left over are not counted as
                       ' failures, as the "0 failed" summary shows.
                       Assert.Equal(25, smtp.MessageCount)
                       Assert.Contains(Messages, Function(m) m.StartsWith("The FREE version sends to the first 25 recipients only"))
                       Assert.Equal("Completed: 25 sent, 0 failed", f.lvCompletedTasks.Items(0).SubItems(1).Text)
                       f.Hide()
                   End Using
               End Sub)
    End Sub

End Class
