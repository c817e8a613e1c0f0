Imports Easy_Email_Sender

Public Class ListPageTests

    <Fact>
    Public Sub RecipientPageAddsTypedAddressesAndRefusesBadOne()
        UI.Run(Sub()
                   ResetSettings()
                   SaveSetting("EasyEmailSender", "Settings", "ShowTips", "False")
                   Dim f = StartWizard()
                   Reply(Type("ann@example.com"), Type("bob@example.com"), Type("not-an-address"))
                   f.cmdAddIndividualAddress.PerformClick()
                   f.cmdAddIndividualAddress.PerformClick()
                   f.cmdAddIndividualAddress.PerformClick()
                   Pump()
                   Assert.Equal({"ann@example.com", "bob@example.com"}, f.lvIndividualAddresses.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                   Assert.Contains(Messages, Function(m) m.StartsWith("Invalid email address"))
                   Assert.True(f.cmdRemoveIndividualAddress.Enabled)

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
                   SaveSetting("EasyEmailSender", "Settings", "ShowTips", "False")
                   Dim list = TempFile("list.csv", "Name,Email", "Ann,ann@example.com", "Bob,bob@example.com", "Bad,nobody")
                   Dim f = StartWizard()
                   Reply(PickFiles(list), [On](Of frmImport)(Sub(d)
                                                                  d.lstFileType.SelectedIndex = 1
                                                                  d.chk1stRowHasNames.Checked = True
                                                                  d.lstColumns.SelectedIndex = 1
                                                                  d.cmdImport.PerformClick()
                                                              End Sub))
                   f.cmdAddAddressFile.PerformClick()
                   Dim row = f.lvAddressFiles.Items.Cast(Of ListViewItem).Single()
                   Assert.Equal(list, row.Text)
                   Assert.Equal("Delimited", row.SubItems(1).Text)
                   Assert.Equal("2", row.SubItems(2).Text)

                   row.Selected = True
                   f.cmdRemoveAddressFile.PerformClick()
                   Assert.Empty(f.lvAddressFiles.Items)
                   Assert.False(f.cmdRemoveAddressFile.Enabled)
                   f.Hide()
               End Sub)
    End Sub

End Class
