Imports System.Reflection
Imports Easy_Email_Sender

Public Class MessageFormTests

    ''' <summary>Starts the wizard with one recipient and goes on with Next to the message form.</summary>
    Private Shared Function OnMessageForm() As frmEmailWizard
        ' Fresh settings and one typed recipient. The three Next clicks pass the recipient,
        ' remove-list and excluded-domain pages, and Pump lets the message form show before it is
        ' checked.
        ResetSettings()
        Dim f = StartWizard()
        Reply(Type("ann@example.com"))
        f.cmdAddIndividualAddress.PerformClick()
        For i As Integer = 1 To 3
            f.cmdNext.PerformClick()
        Next
        Pump()
        Assert.True(fMessage.Visible)
        ' Valid values and an empty attachment list give each test a known form from which to
        ' break one field.
        Fill("ann@example.org", "Ann", "Hello", "<p>Hello</p>", "")
        fMessage.lvAttachments.Items.Clear()
        Return f
    End Function

    ''' <summary>
    ''' The arguments fill, in order, the from address, from name, subject, HTML body and text body;
    ''' an empty string blanks that field.
    ''' </summary>
    Private Shared Sub Fill(ByVal from As String, ByVal name As String, ByVal subject As String, ByVal html As String, ByVal text As String)
        fMessage.txtFromAddress.Text = from
        fMessage.txtFromName.Text = name
        fMessage.txtSubject.Text = subject
        fMessage.HtmlEditor1.HTMLSource = html
        fMessage.TextEditor1.txtTextMessage.Text = text
    End Sub

    ''' <summary>
    ''' Hides both forms instead of closing them, leaving the wizard's state in place.
    ''' </summary>
    Private Shared Sub Done(ByVal f As frmEmailWizard)
        fMessage.Hide()
        f.Hide()
    End Sub

    <Fact>
    Public Sub BackReturnsToExcludePageAndNextShowsSendPage()
        UI.Run(Sub()
                   Dim f = OnMessageForm()
                   ' Previous goes back to tab index 2, the page that Next left to reach the
                   ' message form.
                   ClickToolbar("Previous")
                   Assert.False(fMessage.Visible)
                   Assert.True(f.Visible)
                   Assert.Equal(2, f.XtraTabControl1.SelectedTabPageIndex)

                   f.cmdNext.PerformClick()
                   Pump()
                   ClickToolbar("Next")
                   ' A valid form raises no message box on the way to the send page.
                   Assert.Empty(Messages)
                   Assert.False(fMessage.Visible)
                   Assert.True(f.Visible)
                   Assert.Equal(3, f.XtraTabControl1.SelectedTabPageIndex)
                   ' Reaching index 3 enables Send.
                   Assert.True(f.cmdSendMail.Enabled)
                   Done(f)
               End Sub)
    End Sub

    <Fact>
    Public Sub NextRefusesBlockedDomainBadSenderAndMissingFields()
        UI.Run(Sub()
                   Dim f = OnMessageForm()
                   ' Each row breaks one rule while the others stay valid: blocked domain, empty
                   ' sender, sender without "@", empty name, empty subject, both bodies empty.
                   For Each bad In {({"me@zaltario.biz", "Ann", "Hello", "<p>Hi</p>", ""}),
                                    ({"", "Ann", "Hello", "<p>Hi</p>", ""}),
                                    ({"ann.example.org", "Ann", "Hello", "<p>Hi</p>", ""}),
                                    ({"ann@example.org", "", "Hello", "<p>Hi</p>", ""}),
                                    ({"ann@example.org", "Ann", "", "<p>Hi</p>", ""}),
                                    ({"ann@example.org", "Ann", "Hello", "", ""})}
                       Fill(bad(0), bad(1), bad(2), bad(3), bad(4))
                       ClickToolbar("Next")
                       ' After each refusal the message form stays open.
                       Assert.True(fMessage.Visible)
                   Next
                   ' One message per row, in the same order as the rows.
                   Assert.Equal({"This program won't let you send an email using the zaltario.biz domain!  Use your own valid email address.",
                                 "From address missing! Please enter a from address",
                                 "Invalid email address! Please enter a valid from email address",
                                 "From name missing!  Please enter a from name",
                                 "Subject missing! Please enter a subject for the message",
                                 "Message missing! An Html or Text message is required."}, Messages)

                   ' A text body alone is enough; the HTML body may be empty.
                   Fill("ann@example.org", "Ann", "Hello", "", "Plain text only")
                   ClickToolbar("Next")
                   Assert.Equal(3, f.XtraTabControl1.SelectedTabPageIndex)
                   Done(f)
               End Sub)
    End Sub

    <Fact>
    Public Sub AttachAddsFilesAndDeleteKeyRemovesSelectedOnes()
        UI.Run(Sub()
                   Dim f = OnMessageForm()
                   Dim a = TempFile("a.txt", "a"), b = TempFile("b.txt", "b")
                   Reply(PickFiles(a))
                   ClickToolbar("Attach")
                   Reply(PickFiles(b))
                   ClickToolbar("Attach")
                   ' Attachments are listed by full path, in the order they were picked.
                   Assert.Equal({a, b}, fMessage.lvAttachments.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

                   fMessage.lvAttachments.Items(0).Selected = True
                   ' OnKeyDown is protected, so it is invoked by reflection to act as a Delete key
                   ' press on the list. Only the selected first item is removed.
                   GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(fMessage.lvAttachments, {New KeyEventArgs(Keys.Delete)})
                   Assert.Equal({b}, fMessage.lvAttachments.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                   Done(f)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearAsksAndEmptiesTheMessage()
        UI.Run(Sub()
                   Dim f = OnMessageForm()
                   ' A single attachment makes the clear visible in the item count.
                   fMessage.lvAttachments.Items.Add("/tmp/a.txt")
                   Reply(Click("No"))
                   ClickToolbar("Clear")
                   ' The five values are joined with "|" so that one assertion covers them all;
                   ' after "No" nothing has changed.
                   Assert.Equal("ann@example.org|Ann|Hello|<p>Hello</p>|1", String.Join("|", fMessage.txtFromAddress.Text, fMessage.txtFromName.Text,
                                fMessage.txtSubject.Text, fMessage.HtmlEditor1.HTMLSource, fMessage.lvAttachments.Items.Count))
                   Reply(Click("Yes"))
                   ClickToolbar("Clear")
                   ' After "Yes" all four fields are empty and the attachment list is empty too.
                   Assert.Equal("||||0", String.Join("|", fMessage.txtFromAddress.Text, fMessage.txtFromName.Text,
                                fMessage.txtSubject.Text, fMessage.HtmlEditor1.HTMLSource, fMessage.lvAttachments.Items.Count))
                   ' The same question is asked for both clicks.
                   Assert.Equal({"Are you sure you want to clear the contents of this message?", "Are you sure you want to clear the contents of this message?"}, Messages)
                   Done(f)
               End Sub)
    End Sub

    <Fact>
    Public Sub PreviewWritesTempHtmAndHandsItToTheSystemHandler()
        UI.Run(Sub()
                   Dim f = OnMessageForm()
                   Dim page As String = IO.Path.Combine(Application.StartupPath, "temp.htm")
                   ' The page is deleted first, so the later read proves that Preview wrote it.
                   File.Delete(page)
                   fMessage.HtmlEditor1.HTMLSource = "<p>Preview me</p>"
                   ' The path returned is the one the click handed to the system handler, which is
                   ' the page under the startup path.
                   Assert.Equal(page, OpenedBySystemHandler(Sub() ClickToolbar("Preview")))
                   Assert.Equal("<p>Preview me</p>", File.ReadAllText(page))
                   Done(f)
               End Sub)
    End Sub

End Class
