Imports Easy_Email_Sender

Public Class LogTests

    ''' <summary>
    ''' Flattens each list view row into its subitem texts joined with commas, the same form as a
    ''' CSV line, so rows can be compared as strings.
    ''' </summary>
    Private Shared Function Rows(ByVal viewer As frmCSV_Viewer) As String()
        Return viewer.lvLog.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(",", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>A send run to two recipients, one of whom the server refuses (test mode).</summary>
    Private Shared Function AfterSendRun() As frmEmailWizard
        SendTests.UseLocalServers()
        SaveSetting("EasyEmailSender", "Settings", "TestMode", "True")
        ' Test mode checks each recipient without DATA, and the refused address makes one of the
        ' two rows IN-VALID. The server is disposed on return, but the wizard keeps the run's log
        ' for the caller.
        Using smtp As New LocalSmtp
            smtp.Refused.Add("gone@example.org")
            Dim f = SendTests.ReachSendPage({"ann@example.org", "gone@example.org"})
            SendTests.SendAndWait(f)
            Return f
        End Using
    End Function

    <Fact>
    Public Sub ExportWritesTheSessionLogAsCsv()
        UI.Run(Sub()
                   Dim f = AfterSendRun()
                   ' The export goes into the folder TempFile uses, next to the tests' other
                   ' temporary files.
                   Dim csv = Path.Combine(Path.GetDirectoryName(TempFile("x.txt")), "log.csv")
                   ' The answer to the file dialog is set up before the click that opens it.
                   Reply(PickFiles(csv))
                   f.ToolStripMenuItemExportLog.PerformClick()
                   Dim lines = File.ReadAllLines(csv)
                   Assert.Equal("Email,Status,Comments,MX Server,Time Finished", lines(0))
                   ' One header plus one line for each of the two recipients gives 3.
                   Assert.Equal(3, lines.Length)
                   ' Each line must split into exactly five fields, so no column text may contain
                   ' a comma.
                   Assert.All(lines, Sub(l) Assert.Equal(5, l.Split(","c).Length))
                   Assert.Contains(lines, Function(l) l.StartsWith("ann@example.org,VALID,Recipient accepted (test mode; nothing sent),localhost,"))
                   Assert.Contains(lines, Function(l) l.StartsWith("gone@example.org,IN-VALID,Recipient refused by localhost,localhost,"))
                   Assert.Null(fProgress)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportKeepsFiveFieldsWhenTheRelayRefusesTheLogin()
        UI.Run(Sub()
                   SendTests.UseLocalRelay("wrong")
                   Dim f As frmEmailWizard
                   ' The relay refuses both logins, so both recipients fail and carry the server's
                   ' 535 text in their Comments column.
                   Using smtp As New LocalSmtp With {.RefuseLogins = True}
                       f = SendTests.ReachSendPage({"ann@nomx.net", "bob@nomx.net"})
                       SendTests.SendAndWait(f)
                   End Using
                   Dim csv = Path.Combine(Path.GetDirectoryName(TempFile("x.txt")), "refused.csv")
                   Reply(PickFiles(csv))
                   f.ToolStripMenuItemExportLog.PerformClick()
                   Dim lines = File.ReadAllLines(csv)
                   Assert.Equal(3, lines.Length)
                   ' The 535 reply contains no comma, so the five-field check confirms it did not
                   ' shift the columns.
                   Assert.All(lines, Sub(l) Assert.Equal(5, l.Split(","c).Length))
                   Assert.Contains(lines, Function(l) l.StartsWith("ann@nomx.net,IN-VALID,Delivery failed: 535 5.7.8 Authentication credentials invalid,localhost,"))
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewSessionLogAndLogViewerShowTheRows()
        UI.Run(Sub()
                   Dim f = AfterSendRun()
                   Dim shown As String() = Nothing
                   ' The handler runs while the viewer is shown. It records the rows and the title
                   ' and then closes the viewer so the test can continue.
                   Reply([On](Of frmCSV_Viewer)(Sub(v)
                                                     shown = Rows(v)
                                                     Assert.Equal("Current Email Session Log", v.Text)
                                                     Assert.Equal("Email", v.lvLog.Columns(0).Text)
                                                     v.Close()
                                                 End Sub))
                   f.ViewSessionLogToolStripMenuItem.PerformClick()
                   ' The session view shows two rows, one per recipient, and no header row, unlike
                   ' the exported file's three lines.
                   Assert.Equal(2, shown.Length)
                   Assert.Contains(shown, Function(r) r.StartsWith("ann@example.org,VALID,"))

                   ' The file's header line gives the column names rather than a row, so only the
                   ' two data lines come back.
                   Dim csv = TempFile("old.csv", "Email,Status", "a@example.org,VALID", "b@example.org,IN-VALID")
                   Dim picked As String() = Nothing
                   Reply(PickFiles(csv), [On](Of frmCSV_Viewer)(Sub(v)
                                                                      picked = Rows(v)
                                                                      v.Close()
                                                                  End Sub))
                   f.LogViewerToolStripMenuItem.PerformClick()
                   Assert.Equal({"a@example.org,VALID", "b@example.org,IN-VALID"}, picked)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub WithoutARunThereIsNoLogData()
        UI.Run(Sub()
                   ResetSettings()
                   Dim f = StartWizard()
                   f.ToolStripMenuItemExportLog.PerformClick()
                   f.ViewSessionLogToolStripMenuItem.PerformClick()
                   Assert.Equal({"No log data to export!" & vbTab, "No log data to view!" & vbTab}, Messages.ToArray())
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingSavesTheSessionLogWhenSaveLogsIsOn()
        UI.Run(Sub()
                   Dim f = AfterSendRun()
                   Dim folder = Path.GetDirectoryName(TempFile("x.txt"))
                   ' SaveLogs and LogPath are set only after the run, so they take effect when the
                   ' form closes, not during sending.
                   SaveSetting("EasyEmailSender", "Settings", "SaveLogs", "True")
                   SaveSetting("EasyEmailSender", "Settings", "LogPath", folder)
                   ' The closing handler alone: FormClosed ends the process.
                   GetType(Form).GetMethod("OnFormClosing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                       .Invoke(f, {New FormClosingEventArgs(CloseReason.UserClosing, False)})
                   ' Single requires exactly one matching file, and it holds the header plus the
                   ' two recipient rows.
                   Dim saved = Directory.GetFiles(folder, "Session Log *.csv").Single()
                   Assert.Equal(3, File.ReadAllLines(saved).Length)
                   f.Hide()
               End Sub)
    End Sub

End Class
