Imports System.Reflection
Imports Easy_Email_Sender

Public Class SettingsTests

    ''' <summary>
    ''' Clears every saved setting and the list files before opening the wizard, so each test starts
    ''' from the program's defaults. ResetSettings also stores ShowTips as False, so no tips window
    ''' opens alongside.
    ''' </summary>
    Private Shared Function Started() As frmEmailWizard
        ResetSettings()
        Return StartWizard()
    End Function

    ''' <summary>
    ''' Reads the value that the program stored under the same app and section names the tests write
    ''' with SaveSetting. It returns "" for a key that was never saved.
    ''' </summary>
    Private Shared Function Saved(ByVal key As String) As String
        Return GetSetting("EasyEmailSender", "Settings", key, "")
    End Function

    ''' <summary>
    ''' Joins sixteen control values with "|" so that a whole dialog state can be compared in one
    ''' assertion. Booleans print as True/False and numeric boxes as plain numbers, so the expected
    ''' strings must follow this exact order.
    ''' </summary>
    Private Shared Function Shown(ByVal d As frmSettings) As String
        Return String.Join("|", d.cboSendingMethod.SelectedIndex, d.ThreadsToUse.Value, d.chkTestMode.Checked, d.chkSaveLogs.Checked, d.txtLogPath.Text,
                           d.lstCharset.SelectedIndex, d.optUseThisDnsSvr.Checked, d.txtUseThisDnsServer.Text, d.TimeOutSetting.Value, d.SmtpTimeOut.Value,
                           d.textServer.Text, d.numPortNumber.Value, d.chkAuth.Checked, d.textUser.Text, d.textPassword.Text, d.chkSSL.Checked)
    End Function

    ''' <summary>
    ''' Opens the settings dialog three times. The first save covers direct-mode fields, the second
    ''' records what was saved and then saves relay fields, and the third records again and then
    ''' cancels.
    ''' </summary>
    <Fact>
    Public Sub SavedFieldsShowAgainAndCancelKeepsThem()
        UI.Run(Sub()
                   Dim f = Started()
                   Dim seen As New List(Of String)
                   ' Queued before the menu click, because the click shows the dialog modally and
                   ' only returns after the reply has closed it.
                   Reply([On](Of frmSettings)(Sub(d)
                                                  d.ThreadsToUse.Value = 7
                                                  d.chkTestMode.Checked = True
                                                  d.chkSaveLogs.Checked = True
                                                  d.txtLogPath.Text = "/tmp/logs/"
                                                  d.lstCharset.SelectedIndex = 24
                                                  d.optUseThisDnsSvr.Checked = True
                                                  d.txtUseThisDnsServer.Text = "127.0.0.1"
                                                  d.TimeOutSetting.Value = 9
                                                  ' A valid save must close the dialog; otherwise the
                                                  ' menu click never returns and Run gives up after
                                                  ' two minutes.
                                                  d.cmdSave.PerformClick()
                                              End Sub))
                   f.mnuSettings.PerformClick()
                   Reply([On](Of frmSettings)(Sub(d)
                                                  ' Recorded before anything is touched, so seen(0) is
                                                  ' exactly what the first save left behind.
                                                  seen.Add(Shown(d))
                                                  d.cboSendingMethod.SelectedIndex = 1
                                                  d.SmtpTimeOut.Value = 45
                                                  d.textServer.Text = "relay.example.test"
                                                  d.numPortNumber.Value = 587
                                                  d.chkAuth.Checked = True
                                                  d.textUser.Text = "ann"
                                                  d.textPassword.Text = "secret"
                                                  d.chkSSL.Checked = True
                                                  d.cmdSave.PerformClick()
                                              End Sub))
                   f.mnuSettings.PerformClick()
                   Reply([On](Of frmSettings)(Sub(d)
                                                  seen.Add(Shown(d))
                                                  d.textServer.Text = "changed.example.test"
                                                  ' SimpleButton1 acts as cancel here: the changed
                                                  ' server text must not be stored, so Saved("Server")
                                                  ' below still reads relay.example.test.
                                                  d.SimpleButton1.PerformClick()
                                              End Sub))
                   f.mnuSettings.PerformClick()
                   ' No message box came up in any of the three dialogs, so every save passed
                   ' validation.
                   Assert.Empty(Messages)
                   ' In the first string, SMTP timeout 30 and port 25 are untouched defaults. In
                   ' the second, threads reads 1 and test mode False because choosing sending
                   ' method 1 forces both, as the switch test below shows.
                   Assert.Equal({"0|7|True|True|/tmp/logs/|24|True|127.0.0.1|9|30||25|False|||False",
                                 "1|1|False|True|/tmp/logs/|24|True|127.0.0.1|9|45|relay.example.test|587|True|ann|secret|True"}, seen)
                   Assert.Equal("relay.example.test", Saved("Server"))
                   ' Only demands that the typed password does not appear in the stored value.
                   Assert.DoesNotContain("secret", Saved("Password"))
                   Assert.Equal(45, GetSmtpTOSetting())
                   f.Hide()
               End Sub)
    End Sub

    ''' <summary>
    ''' Saves three times in one dialog, each time with one required field missing. Each refused
    ''' save shows one message and keeps the dialog open, and filling that field lets the next check
    ''' be reached.
    ''' </summary>
    <Fact>
    Public Sub SaveRefusesLogsWithoutPathRelayWithoutServerAndAuthWithoutLogin()
        UI.Run(Sub()
                   Dim f = Started()
                   Dim stayedOpen As Boolean = True
                   ' The DNS server is filled first, so the expected messages cover only the log
                   ' path, the relay server and the login.
                   Reply([On](Of frmSettings)(Sub(d)
                                                  d.optUseThisDnsSvr.Checked = True
                                                  d.txtUseThisDnsServer.Text = "127.0.0.1"
                                                  d.chkSaveLogs.Checked = True
                                                  d.cmdSave.PerformClick()
                                                  d.txtLogPath.Text = "/tmp/logs/"
                                                  d.cboSendingMethod.SelectedIndex = 1
                                                  d.cmdSave.PerformClick()
                                                  d.textServer.Text = "relay.example.test"
                                                  d.chkAuth.Checked = True
                                                  ' The server is now set but authentication is on
                                                  ' with no user name, so the third refusal asks for
                                                  ' the username.
                                                  d.cmdSave.PerformClick()
                                                  ' Read before cancelling: after three refused saves
                                                  ' the dialog must still be visible.
                                                  stayedOpen = d.Visible
                                                  d.SimpleButton1.PerformClick()
                                              End Sub))
                   f.mnuSettings.PerformClick()
                   ' The only queued reply was used for the settings dialog itself, so each
                   ' message box is answered with its first button and its text is kept in order.
                   Assert.Equal({"Please enter a path to save the session logs to.",
                                 "Please enter an mail server address!",
                                 "Please enter the username that is required to authenticate with the mail server!"}, Messages)
                   Assert.True(stayedOpen)
                   ' The two reads are concatenated so that one check proves neither Server nor
                   ' SaveLogs was stored, since the dialog ended with cancel.
                   Assert.Equal("", Saved("Server") & Saved("SaveLogs"))
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub SendingMethodSwitchEnablesAndClearsRelayFields()
        UI.Run(Sub()
                   Dim f = Started()
                   Dim relay As String = "", direct As String = ""
                   Reply([On](Of frmSettings)(Sub(d)
                                                  ' Reads enabled flags and values on demand. Server,
                                                  ' user and password are concatenated, so "" means
                                                  ' all three were cleared.
                                                  Dim state = Function() String.Join("|", d.textServer.Enabled, d.textUser.Enabled, d.chkAuth.Enabled,
                                                      d.chkSSL.Enabled, d.numPortNumber.Enabled, d.ThreadsToUse.Enabled, d.ThreadsToUse.Value,
                                                      d.chkTestMode.Enabled, d.chkTestMode.Checked, d.textServer.Text & d.textUser.Text & d.textPassword.Text, d.numPortNumber.Value)
                                                  d.chkTestMode.Checked = True
                                                  ' Index 1 is relay mode. The expected relay state
                                                  ' enables server, user, auth, SSL and port, and
                                                  ' disables threads at 1 and test mode, unchecking
                                                  ' the box set just above.
                                                  d.cboSendingMethod.SelectedIndex = 1
                                                  d.textServer.Text = "relay.example.test"
                                                  d.chkAuth.Checked = True
                                                  d.textUser.Text = "ann"
                                                  d.textPassword.Text = "secret"
                                                  d.numPortNumber.Value = 587
                                                  relay = state()
                                                  ' Going back to index 0 must disable and empty the
                                                  ' relay fields, reset the port to 25 and re-enable
                                                  ' threads at 50. Test mode comes back enabled but
                                                  ' stays unchecked.
                                                  d.cboSendingMethod.SelectedIndex = 0
                                                  direct = state()
                                                  d.SimpleButton1.PerformClick()
                                              End Sub))
                   f.mnuSettings.PerformClick()
                   Assert.Equal("True|True|True|True|True|False|1|False|False|relay.example.testannsecret|587", relay)
                   Assert.Equal("False|False|False|False|False|True|50|True|False||25", direct)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub QueryAndAutoDetectFillTheMachinesNameServer()
        UI.Run(Sub()
                   Dim f = Started()
                   ' The expected name server comes from the program's own DnsQuery, computed
                   ' outside the dialog.
                   Dim ns As String = New DnsQuery().GetDefaultNS
                   Dim boxes As New List(Of String)
                   Reply([On](Of frmSettings)(Sub(d)
                                                  d.XtraTabControl1.SelectedTabPageIndex = 2
                                                  boxes.Add(d.txtAutoDetectDnsServer.Text)
                                                  d.cmdQueryServer.PerformClick()
                                                  boxes.Add(d.txtAutoDetectDnsServer.Text)
                                                  ' Choosing a fixed server clears the auto-detect box
                                                  ' and choosing auto-detect refills it, giving the
                                                  ' trace {"", ns, "", ns}.
                                                  d.optUseThisDnsSvr.Checked = True
                                                  boxes.Add(d.txtAutoDetectDnsServer.Text)
                                                  d.optAutoDetect.Checked = True
                                                  boxes.Add(d.txtAutoDetectDnsServer.Text)
                                                  d.cmdSave.PerformClick()
                                              End Sub))
                   f.mnuSettings.PerformClick()
                   ' Guards the test's meaning: with an empty ns the box checks would pass without
                   ' any query having run.
                   Assert.NotEqual("", ns)
                   Assert.Equal({"", ns, "", ns}, boxes)
                   Assert.Equal(ns, GetDnsServer())
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub EachThemeChecksItselfAloneAndIsCheckedAgainAtNextStart()
        UI.Run(Sub()
                   Dim f = Started()
                   ' Menu items and skin names are paired by index, so both arrays must keep the
                   ' same length and order.
                   Dim items = {f.CarmelToolStripMenuItem, f.mnuThemeLilian, f.TheAsphaltWorldToolStripMenuItem, f.IMaginaryToolStripMenuItem,
                                f.BlueTheme, f.Office2007BlueTheme, f.Office2007BlackTheme, f.Office2007SilverTheme, f.BlackTheme}
                   Dim skins = {"Caramel", "Lilian", "The Asphalt World", "iMaginary", "Blue", "Office 2007 Blue", "Office 2007 Black", "Office 2007 Silver", "Black"}
                   For i As Integer = 0 To items.Length - 1
                       items(i).PerformClick()
                       Assert.Equal(skins(i), f.DefaultLookAndFeel1.LookAndFeel.ActiveSkinName)
                       ' After each click exactly one item is checked: the one just clicked.
                       Assert.Equal({items(i).Text}, items.Where(Function(m) m.Checked).Select(Function(m) m.Text).ToArray())
                   Next
                   ' Silver is chosen last so it is the theme that closing must persist, and it
                   ' differs from the Carmel default used by StartWizard.
                   f.Office2007SilverTheme.PerformClick()
                   ' OnFormClosing is protected, so reflection calls it with UserClosing. This
                   ' raises the wizard's FormClosing handling, which must save the theme, without
                   ' actually closing the form.
                   GetType(Form).GetMethod("OnFormClosing", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New FormClosingEventArgs(CloseReason.UserClosing, False)})
                   f.Hide()

                   ' A fresh wizard reads the saved Theme, so it must show Silver and check only
                   ' the Silver menu item.
                   Dim g = StartWizard()
                   Assert.Equal("Office 2007 Silver", g.DefaultLookAndFeel1.LookAndFeel.ActiveSkinName)
                   Assert.True(g.Office2007SilverTheme.Checked)
                   Assert.False(g.CarmelToolStripMenuItem.Checked)
                   g.Hide()
               End Sub)
    End Sub

End Class
