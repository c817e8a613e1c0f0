Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Easy_Email_Sender

Public Class ToolsTests

    Private Function Wizard() As frmEmailWizard
        ResetSettings()
        Return StartWizard()
    End Function

    <Fact>
    Public Sub WhoisShowsSavesAndPrintsTheAnswerOfTheLocalServer()
        Dim listener As New TcpListener(IPAddress.Loopback, 43)
        listener.Start()
        Dim asked As String = Nothing
        ' Long enough for two printed pages.
        Dim lines = {"Domain Name: EXAMPLE.COM", "Registrar: Local Test"}.Concat(Enumerable.Range(1, 90).Select(Function(i) "Status line " & i)).ToArray()
        ' Serves exactly one connection: it reads one line as the query, answers with every line
        ' CRLF-terminated, then closes. As a background thread it cannot keep the process alive if
        ' no client comes.
        Dim server As New Thread(Sub()
                                     Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                                         asked = New StreamReader(stream).ReadLine()
                                         Dim answer = System.Text.Encoding.ASCII.GetBytes(String.Join(vbCrLf, lines) & vbCrLf)
                                         stream.Write(answer, 0, answer.Length)
                                     End Using
                                 End Sub) With {.IsBackground = True}
        server.Start()
        Try
            UI.Run(Sub()
                       Dim f = Wizard()
                       ' Saved after Wizard(), because the ResetSettings call inside it deletes
                       ' all settings.
                       SaveSetting("EasyEmailSender", "Settings", "WhoisServer", "127.0.0.1")
                       Dim saved = Path.Combine(Path.GetDirectoryName(TempFile("x.txt")), "whois.txt")
                       Dim shown As String = Nothing
                       Dim whois As frmWhois = Nothing
                       ' The default printer is the README's PDF printer, which writes each job to ~/PDF.
                       Dim pdfs = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
                       ' Snapshot of the existing PDFs, so the file from this print job can be
                       ' told apart from older ones.
                       Dim printed = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs), {})
                       ' The second queued reply goes to the next modal dialog after the whois
                       ' form, which is the save dialog that cmdSave opens.
                       Reply([On](Of frmWhois)(Sub(d)
                                                   whois = d
                                                   d.txtQuery.Text = "example.com"
                                                   d.cmdVerify.PerformClick()
                                                   shown = d.RichTextBox1.Text
                                                   d.cmdPrint.PerformClick()
                                                   d.cmdSave.PerformClick()
                                                   ' Verifying an empty query must raise the
                                                   ' domain-name message, which is answered with its
                                                   ' first button.
                                                   d.txtQuery.Text = ""
                                                   d.cmdVerify.PerformClick()
                                                   d.cmdClose.PerformClick()
                                               End Sub), PickFiles(saved))
                       f.WhoisQueryToolToolStripMenuItem.PerformClick()
                       ' whois is assigned inside the reply, so Nothing means the reply has not
                       ' run yet; messages are pumped until the form is hidden.
                       WaitFor(Function() whois IsNot Nothing AndAlso Not whois.Visible)
                       Assert.Equal("example.com", asked)
                       Assert.Contains("Registrar: Local Test", shown)
                       Assert.Contains("Registrar: Local Test", File.ReadAllText(saved))
                       Assert.Equal({"Please enter a domain name in the box provided."}, Messages)
                       ' The print job finishes after the dialog closes, so the test waits for a
                       ' new file and then pumps two more seconds before reading it.
                       WaitFor(Function() Directory.Exists(pdfs) AndAlso Directory.GetFiles(pdfs).Except(printed).Any())
                       Pump(2000)
                       Dim pdf = Directory.GetFiles(pdfs).Except(printed).Single()
                       Dim pdftotext = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                       ' Splitting on line feeds and form feeds (page breaks) and dropping empty
                       ' entries must give back all 92 lines (2 + 90). So nothing is lost or
                       ' repeated across the two pages.
                       Assert.Equal(lines, pdftotext.StandardOutput.ReadToEnd().Split({vbLf, vbFormFeed}, StringSplitOptions.RemoveEmptyEntries))
                       f.Hide()
                   End Sub)
        Finally
            ' In Finally, so port 43 is freed even when the test fails.
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub MergeWritesEveryValidAddressOnce()
        UI.Run(Sub()
                   Dim f = Wizard()
                   ' Only two lines of a hold addresses, one of them inside angle brackets. b
                   ' repeats ann with different case and a leading space, and repeats bob, so
                   ' three distinct addresses are expected.
                   Dim a = TempFile("a.txt", "ann@example.com", "Bob <bob@example.com>", "no address here")
                   Dim b = TempFile("b.txt", " ANN@example.com", "cy@example.org", "bob@example.com")
                   Dim merged = Path.Combine(Path.GetDirectoryName(a), "merged.txt")
                   Dim merge = [On](Of frmTools)(Sub(d)
                                                     d.cmdMerge.PerformClick()
                                                     d.cmdClose.PerformClick()
                                                 End Sub)
                   ' First open: the merge reply, then the open dialog gets both files (quoted by
                   ' PickFiles), then the save dialog gets the merged path.
                   Reply(merge, PickFiles(a, b), PickFiles(merged))
                   f.MergeEmailListsToolStripMenuItem.PerformClick()
                   ' Second open: the open dialog is cancelled. The success message from the first
                   ' run stays first in Messages because Messages is only cleared per Run.
                   Reply(merge, Click("Cancel"))
                   f.MergeEmailListsToolStripMenuItem.PerformClick()
                   Assert.Equal({"ann@example.com", "bob@example.com", "cy@example.org"}, File.ReadAllLines(merged))
                   Assert.Equal({"3 email addresses written to " & merged, "No email lists were selected."}, Messages)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub VerifyReportsMxHostAndAcceptanceOrTheReason()
        Using smtp As New LocalSmtp
            ' The address added to Refused is the one expected to be reported as refused by
            ' localhost.
            smtp.Refused.Add("gone@example.org")
            UI.Run(Sub()
                       Dim f = Wizard()
                       SaveSetting("EasyEmailSender", "Settings", "AutoDetect", "no")
                       SaveSetting("EasyEmailSender", "Settings", "AltDnsServer", "127.0.0.1")
                       Dim results As New List(Of String)
                       Reply([On](Of frmCheckOne)(Sub(d)
                                                      For Each address In {"ann@example.org", "gone@example.org", "ann@example", ""}
                                                          d.txtEmail.Text = address
                                                          d.cmdVerify.PerformClick()
                                                          ' Collects the second column of every result row
                                                          ' into one string per address.
                                                          results.Add(String.Join("|", d.lvResults.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text)))
                                                      Next
                                                      d.cmdClose.PerformClick()
                                                  End Sub))
                       f.VerifyEmailAddressToolStripMenuItem.PerformClick()
                       Assert.Equal("Valid|localhost|Accepted by localhost", results(0))
                       Assert.Equal("Valid|localhost|Refused by localhost", results(1))
                       ' "ann@example" has no period in its domain, so it yields a single row
                       ' instead of the MX and delivery rows. The empty address yields a message
                       ' box, and its results entry is not checked.
                       Assert.Equal("Invalid: Missing the period", results(2))
                       Assert.Equal({"Please enter an email address to verify."}, Messages)
                       f.Hide()
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheFreeVersion()
        UI.Run(Sub()
                   Dim f = Wizard()
                   Dim status As String = Nothing
                   Reply([On](Of frmAboutUs)(Sub(d)
                                                 status = d.lblProductName.Text & " " & d.lblVersion.Text & " " & d.lblRegStatus.Text
                                                 d.cmdClose.PerformClick()
                                             End Sub))
                   f.AboutEasyEmailSenderToolStripMenuItem.PerformClick()
                   Assert.Equal("Easy Email Sender Version 4.3 FREE Version", status)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsBrowseFillsTheLogPath()
        UI.Run(Sub()
                   Dim f = Wizard()
                   Dim folder = Path.GetDirectoryName(TempFile("x.txt"))
                   Dim logPath As String = Nothing
                   Reply([On](Of frmSettings)(Sub(d)
                                                  ' The browse button is looked up by Name among the
                                                  ' dialog's nested buttons.
                                                  UI.Controls(Of Button)(d).Single(Function(b) b.Name = "cmdBrowseLogFolder").PerformClick()
                                                  logPath = d.txtLogPath.Text
                                                  d.SimpleButton1.PerformClick()
                                              End Sub),
                         Sub(d)
                             ' The folder browser window keeps its dialog in the private owner
                             ' field. SelectedPath is set there before OK, so the dialog returns
                             ' this folder.
                             CType(d.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d), FolderBrowserDialog).SelectedPath = folder
                             Click("OK")(d)
                         End Sub)
                   f.mnuSettings.PerformClick()
                   ' The log path must end in a backslash appended to the chosen folder.
                   Assert.Equal(folder & "\", logPath)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub TextPrintSpreadsLinesOverPagesAndStartsAgainOnEachPrint()
        Dim pages = Function(lines As Integer)
                        ' Every tenth line is empty, so blank lines must also count toward a page.
                        Dim doc As New PagedText(String.Join(vbCrLf, Enumerable.Range(1, lines).Select(Function(i) If(i Mod 10 = 0, "", "line " & i))))
                        Dim first = doc.CountPages()
                        ' A second count must match, so each print starts again from the first
                        ' line.
                        Assert.Equal(first, doc.CountPages())
                        Return first
                    End Function
        Assert.Equal(1, pages(20))
        ' perPage is the smallest line count in 21..220 that makes two pages, minus one. For
        ' example, if 61 lines first give two pages, a page holds 60, so 180 lines make 3 pages
        ' and 181 make 4.
        Dim perPage = Enumerable.Range(21, 200).First(Function(n) pages(n) = 2) - 1
        Assert.Equal(3, pages(perPage * 3))
        Assert.Equal(4, pages(perPage * 3 + 1))
    End Sub

    ''' <summary>
    ''' Runs TextPrint's print job onto a blank bitmap (Mono's PrintDocument.Print needs an installed
    ''' printer) with 1-inch margins on a letter page, and counts the pages.
    ''' </summary>
    Private Class PagedText
        Inherits TextPrint

        Public Sub New(ByVal text As String)
            MyBase.New(text)
            ' Set after the base constructor, so line heights, and therefore page counts, come
            ' from 9-point Tahoma.
            Font = New Font("Tahoma", 9)
        End Sub

        ''' <summary>
        ''' Calls OnBeginPrint once, then OnPrintPage until HasMorePages is False. Each page gets
        ''' new event args because HasMorePages is set per page on the args it is given.
        ''' </summary>
        Public Function CountPages() As Integer
            Dim count As Integer = 0
            Dim e As PrintPageEventArgs
            OnBeginPrint(New PrintEventArgs)
            Using page As New Bitmap(850, 1100), g = Graphics.FromImage(page)
                Do
                    e = New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
                    OnPrintPage(e)
                    count += 1
                Loop While e.HasMorePages
            End Using
            Return count
        End Function
    End Class

End Class
