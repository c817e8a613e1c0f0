Imports Easy_Email_Sender

''' <summary>
''' Walks the wizard's pages with scripted replies to its prompts, dialogs and toolbar, and checks
''' the lists, saved settings and links each page handles.
''' </summary>
Public Class ListPageTests

    <Fact>
    Public Sub RecipientPageAddsTypedAddressesAndRefusesBadOne()
        UI.Run(Sub()
                   ResetSettings()
                   Dim f = StartWizard()
                   ' The three prompts are answered in order, one per click below; the third
                   ' answer fails the address check.
                   Reply(Type("ann@example.com"), Type("bob@example.com"), Type("not-an-address"))
                   f.cmdAddIndividualAddress.PerformClick()
                   f.cmdAddIndividualAddress.PerformClick()
                   f.cmdAddIndividualAddress.PerformClick()
                   ' Pending UI events are processed before the list and Messages are read.
                   Pump()
                   Assert.Equal({"ann@example.com", "bob@example.com"}, f.lvIndividualAddresses.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                   Assert.Contains(Messages, Function(m) m.StartsWith("Invalid email address"))
                   ' Adding addresses enables the Remove button.
                   Assert.True(f.cmdRemoveIndividualAddress.Enabled)

                   ' Remove acts on the selected row: selecting the first one drops ann and leaves
                   ' bob.
                   f.lvIndividualAddresses.Items(0).Selected = True
                   f.cmdRemoveIndividualAddress.PerformClick()
                   Assert.Equal("bob@example.com", f.lvIndividualAddresses.Items.Cast(Of ListViewItem).Single().Text)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub RecipientFileImportedAsDelimitedWithHeaderRow()
        UI.Run(Sub()
                   ResetSettings()
                   Dim list = TempFile("list.csv", "Name,Email", "Ann,ann@example.com", "Bob,bob@example.com", "Bad,nobody")
                   Dim f = StartWizard()
                   Reply(PickFiles(list), [On](Of frmImport)(Sub(d)
                                                                  d.lstFileType.SelectedIndex = 1
                                                                  ' With the first row taken as column names, the
                                                                  ' "Name,Email" header is not counted, and
                                                                  ' "Bad,nobody" fails the check, so 2 of the 4 lines
                                                                  ' count.
                                                                  d.chk1stRowHasNames.Checked = True
                                                                  d.lstColumns.SelectedIndex = 1
                                                                  d.cmdImport.PerformClick()
                                                              End Sub))
                   f.cmdAddAddressFile.PerformClick()
                   Dim row = f.lvAddressFiles.Items.Cast(Of ListViewItem).Single()
                   ' The row text is the full path of the picked file.
                   Assert.Equal(list, row.Text)
                   Assert.Equal("Delimited", row.SubItems(1).Text)
                   Assert.Equal("2", row.SubItems(2).Text)

                   row.Selected = True
                   f.cmdRemoveAddressFile.PerformClick()
                   Assert.Empty(f.lvAddressFiles.Items)
                   ' Remove is disabled again once the file list is empty.
                   Assert.False(f.cmdRemoveAddressFile.Enabled)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub ListFolderGivesItsDefaultUntilOneIsSaved()
        UI.Run(Sub()
                   ' Deletes the program's key under HKLM\Software, so the lookup falls back to
                   ' the default passed in; False lets the delete run when the key is already
                   ' absent.
                   Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True).DeleteSubKeyTree("EasyEmailSender", False)
                   Assert.Equal("c:\", GetRegistrySetting("EasyEmailSender", "Settings", "RecipListFolderStartDir", "c:\"))
                   ' Once saved, the stored value is returned in place of the default.
                   SaveRegistrySetting("EasyEmailSender", "Settings", "RecipListFolderStartDir", "/tmp")
                   Assert.Equal("/tmp", GetRegistrySetting("EasyEmailSender", "Settings", "RecipListFolderStartDir", "c:\"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RemoveListPageTakesTypedAddressesAndFiles()
        UI.Run(Sub()
                   ResetSettings()
                   Dim list = TempFile("optout.txt", "gone@example.com", "junk", "left@example.com")
                   Dim f = StartWizard()
                   ' Replies in the order the clicks below ask for them: the recipient for page 0,
                   ' two addresses for the remove list, the second of them empty and refused, a
                   ' click on that warning, the picked file, and the Load List choice for the
                   ' list-file dialog.
                   Reply(Type("ann@example.com"), Type("stop@example.com"), Type(""), Click(), PickFiles(list), Click("Load List"))
                   f.cmdAddIndividualAddress.PerformClick()
                   f.cmdNext.PerformClick()
                   f.cmdAddToDontSendIndList.PerformClick()
                   f.cmdAddToDontSendIndList.PerformClick()
                   f.cmdAddToDontSendList.PerformClick()
                   Assert.Equal("stop@example.com", f.lvDontSendIndAddresses.Items.Cast(Of ListViewItem).Single().Text)
                   Assert.Contains("Please enter an email address!", Messages)
                   Dim row = f.lvDontSendAddressFiles.Items.Cast(Of ListViewItem).Single()
                   ' The opt-out file's three lines count 2 because "junk" is not a valid address,
                   ' and its layout shows as One Address Per Line.
                   Assert.Equal({list, "One Address Per Line", "2"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())

                   ' With no row selected, Remove leaves the typed list as it is.
                   f.cmdRemoveFromDontSendIndList.PerformClick()
                   Assert.Single(f.lvDontSendIndAddresses.Items)
                   row.Selected = True
                   f.cmdRemoveFromDontSendList.PerformClick()
                   Assert.Empty(f.lvDontSendAddressFiles.Items)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub ExcludeListsAreKeptForTheNextStart()
        UI.Run(Sub()
                   ResetSettings()
                   Dim f = StartWizard()
                   ' Answers in order: the recipient, two exclude words, an empty word that is
                   ' refused, a click on that warning, and two exclude domains.
                   Reply(Type("ann@example.com"), Type("casino"), Type("free money"), Type(""), Click(), Type("spam.test"), Type(".ru"))
                   f.cmdAddIndividualAddress.PerformClick()
                   f.cmdNext.PerformClick()
                   f.cmdNext.PerformClick()
                   ' The three clicks use the three word replies; the empty third one only raises
                   ' the warning checked below.
                   For i = 1 To 3
                       f.cmdAddWord.PerformClick()
                   Next
                   f.cmdAddDomain.PerformClick()
                   f.cmdAddDomain.PerformClick()
                   Assert.Contains("Please enter a word or phrase!", Messages)
                   f.lvWordExcludeList.Items(0).Selected = True
                   f.cmdRemoveWord.PerformClick()
                   f.Hide()

                   ' A new wizard reloads both exclude lists: casino was removed, so only "free
                   ' money" remains, and the domains keep the order they were added in.
                   Dim restarted = StartWizard()
                   Assert.Equal({"free money"}, restarted.lvWordExcludeList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                   Assert.Equal({"spam.test", ".ru"}, restarted.lvDomainExludeList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                   Assert.True(restarted.cmdRemoveWord.Enabled)

                   ' A list file that cannot be written is reported.
                   Dim words = Path.Combine(Application.StartupPath, "rwords.txt"), domains = Path.Combine(Application.StartupPath, "rdomains.txt")
                   File.Delete(words)
                   File.Delete(domains)
                   ' A directory at the path of each list file makes writing that file fail, so
                   ' each add below must report that its list could not be saved.
                   Directory.CreateDirectory(words)
                   Directory.CreateDirectory(domains)
                   Try
                       Reply(Type("ann@example.com"), Type("casino"), Click(), Type("spam2.test"))
                       restarted.cmdAddIndividualAddress.PerformClick()
                       restarted.cmdNext.PerformClick()
                       restarted.cmdNext.PerformClick()
                       restarted.cmdAddWord.PerformClick()
                       restarted.cmdAddDomain.PerformClick()
                       ' One report for the word list and one for the domain list.
                       Assert.Equal(2, Messages.Where(Function(m) m.Contains("could not be saved")).Count())
                   Finally
                       ' The directories are removed even when an assert fails, so later starts
                       ' can write the list files again.
                       Directory.Delete(words)
                       Directory.Delete(domains)
                   End Try
                   restarted.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub NextAndBackWalkThePagesAndTheMessageForm()
        UI.Run(Sub()
                   ResetSettings()
                   Dim f = StartWizard()
                   f.cmdNext.PerformClick()
                   ' Next with an empty recipient list shows the warning and stays on page 0.
                   Assert.Contains(Messages, Function(m) m.StartsWith("The recipient list is emply"))
                   Assert.Equal(0, f.XtraTabControl1.SelectedTabPageIndex)

                   Reply(Type("ann@example.com"))
                   f.cmdAddIndividualAddress.PerformClick()
                   f.cmdNext.PerformClick()
                   f.cmdNext.PerformClick()
                   Assert.Equal(2, f.XtraTabControl1.SelectedTabPageIndex)
                   f.cmdBack.PerformClick()
                   Assert.Equal(1, f.XtraTabControl1.SelectedTabPageIndex)
                   ' From page 2, Next leaves the wizard: the wizard hides and the message form
                   ' fMessage shows.
                   f.cmdNext.PerformClick()
                   f.cmdNext.PerformClick()
                   Assert.False(f.Visible)
                   Assert.True(fMessage.Visible)

                   ' The message form's Previous toolbar button brings the wizard back on the page
                   ' it left.
                   ClickToolbar("Previous")
                   Assert.True(f.Visible)
                   Assert.Equal(2, f.XtraTabControl1.SelectedTabPageIndex)
                   f.cmdBack.PerformClick()
                   f.cmdBack.PerformClick()
                   Assert.Equal(0, f.XtraTabControl1.SelectedTabPageIndex)
                   ' Back is disabled on the first page.
                   Assert.False(f.cmdBack.Enabled)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub MenuButtonsOpenTheirMenus()
        UI.Run(Sub()
                   ResetSettings()
                   Dim f = StartWizard()
                   ' Each toolbar button must show its own context menu; the button text names the
                   ' pair that fails.
                   For Each pair In {Tuple.Create(f.cmdHelp, f.ContextMenuStripHelp), Tuple.Create(f.cmdTools, f.ContextMenuStripTools),
                                     Tuple.Create(f.cmdSettings, f.ContextMenuStripSettings), Tuple.Create(f.cmdLogs, f.ContextMenuStripLogs)}
                       pair.Item1.PerformClick()
                       ' Events are pumped so the menu has been shown before Visible is read.
                       Pump(100)
                       Assert.True(pair.Item2.Visible, pair.Item1.Text)
                       ' Each menu is closed before the next button is tried.
                       pair.Item2.Close()
                   Next
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub OrderingAndHomePageOpenInTheSystemBrowser()
        UI.Run(Sub()
                   ResetSettings()
                   Dim f = StartWizard()
                   ' OpenedBySystemHandler returns the address the click hands to the system's URL
                   ' handler.
                   Assert.Equal("http://www.vendor.example/purchase.aspx", OpenedBySystemHandler(Sub() f.OrderingInformationToolStripMenuItem.PerformClick()))
                   Assert.Equal("http://www.vendor.example/VisitWebsite.aspx", OpenedBySystemHandler(Sub() f.ZaltaRioHomePagteToolStripMenuItem.PerformClick()))
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub TipsWindowWalksTheFiveTips()
        UI.Run(Sub()
                   ResetSettings()
                   Dim f = StartWizard()
                   f.TipsToolStripMenuItem.PerformClick()
                   Dim tips = Application.OpenForms.OfType(Of frmTips).Single()
                   ' Mono's WebBrowser has no HTML engine and shows nothing: read the tip it was sent to.
                   Dim index = GetType(frmTips).GetField("CurrentTipIndex", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   Dim files = CType(GetType(frmTips).GetField("TipFiles", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(tips), ArrayList)
                   Dim shown = Function() Path.GetFileName(CStr(files(CInt(index.GetValue(tips)))))
                   Assert.Equal("Tip1.html", shown())
                   ' Tip5.html must lie beside the tests, since Previous from the first tip wraps
                   ' round to it.
                   Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tip5.html")))
                   ' Previous from tip 1 wraps to tip 5; the two Nexts then wrap from tip 5 to tip
                   ' 1 and on to tip 2.
                   tips.cmdPreviousTip.PerformClick()
                   Assert.Equal("Tip5.html", shown())
                   tips.cmdNext.PerformClick()
                   tips.cmdNext.PerformClick()
                   Assert.Equal("Tip2.html", shown())
                   tips.cmdClose.PerformClick()
                   ' WaitFor polls until the closed window is disposed, with 5 as its limit.
                   WaitFor(Function() tips.IsDisposed, 5)
                   f.Hide()
               End Sub)
    End Sub

End Class
