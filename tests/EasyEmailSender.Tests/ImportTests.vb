Imports Easy_Email_Sender

''' <summary>
''' Drives frmImport through the wizard's Add Address File button and checks the preview and the
''' file list it fills.
''' </summary>
Public Class ImportTests

    ''' <summary>
    ''' ResetSettings runs before StartWizard, so each test begins from the same settings.
    ''' </summary>
    Private Shared Function Started() As frmEmailWizard
        ResetSettings()
        Return StartWizard()
    End Function

    ''' <summary>Adds a recipient file through frmImport with layout, returns the preview's rows (cells joined by ",").</summary>
    Private Shared Function Import(ByVal f As frmEmailWizard, ByVal file As String, ByVal layout As Integer, Optional ByVal delimited As Action(Of frmImport) = Nothing) As String()
        Dim preview As String() = Nothing
        ' The replies are queued before the click that opens the dialogs, in the order those
        ' dialogs appear: first the file picker, then frmImport.
        Reply(PickFiles(file), [On](Of frmImport)(Sub(d)
                                                      d.lstFileType.SelectedIndex = layout
                                                      ' Only the delimited layout passes this; the other
                                                      ' layouts pass Nothing and skip it.
                                                      delimited?.Invoke(d)
                                                      preview = d.lvEmails.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(",", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
                                                      d.cmdImport.PerformClick()
                                                  End Sub))
        f.cmdAddAddressFile.PerformClick()
        Return preview
    End Function

    <Fact>
    Public Sub EachLayoutPreviewsItsRecordsAndListsTheFileWithItsValidCount()
        UI.Run(Sub()
                   Dim f = Started()
                   ' Layout 0 previews every line, the invalid "nobody" included.
                   Assert.Equal({"ann@example.com", "bob@example.com", "nobody"},
                                Import(f, TempFile("one.txt", "ann@example.com", "bob@example.com", "nobody"), 0))
                   ' Semicolon-separated with quotes as text qualifier: the preview shows the
                   ' cells without their quotes, and column 1 is the address column.
                   Assert.Equal({"Ann,ann@example.com", "Bob,bob@example.com", "Bad,nobody"},
                                Import(f, TempFile("semi.csv", """Ann"";""ann@example.com""", """Bob"";""bob@example.com""", """Bad"";""nobody"""), 1,
                                       Sub(d)
                                           d.optSemicolon.Checked = True
                                           d.chkHasTextQualifier.Checked = True
                                           d.lstColumns.SelectedIndex = 1
                                       End Sub))
                   Assert.Equal({"Ann Lee,ann@example.com", "Bob,bob@example.com"},
                                Import(f, TempFile("pipe.txt", "Ann Lee|ann@example.com", "Bob|bob@example.com"), 1,
                                       Sub(d)
                                           d.optOther.Checked = True
                                           d.txtOtherDelimiter.Text = "|"
                                           d.lstColumns.SelectedIndex = 1
                                       End Sub))
                   ' Layout 2 pulls every address out of free text, several on one line if
                   ' present, and lines with none add no row.
                   Assert.Equal({"ann@example.com", "bob@example.com", "carl@example.com"},
                                Import(f, TempFile("text.txt", "Write to ann@example.com or bob@example.com today", "nothing here", "carl@example.com"), 2))
                   ' Layout 3 extracts the address from each record; a record without one appears
                   ' as "Invalid Mail List Format".
                   Assert.Equal({"ann@example.com", "bob@example.com", "carl@example.com", "Invalid Mail List Format"},
                                Import(f, TempFile("list.txt", "Ann Example <ann@example.com>", """Bob"" <bob@example.com>", "<carl@example.com>", "garbage"), 3))

                   ' Each imported file is listed with its layout name and the count of valid
                   ' addresses only. The one-per-line and semicolon files drop "nobody" and count
                   ' 2; the mail list drops "garbage" and counts 3.
                   Assert.Equal({"One Address Per Line 2", "Delimited 2", "Delimited 2", "Text 3", "Mail List 3"},
                                f.lvAddressFiles.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text & " " & r.SubItems(2).Text))
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelDiscardsTheStagedRecords()
        UI.Run(Sub()
                   Dim f = Started()
                   ' Cancelling frmImport must leave no file listed, nothing staged in
                   ' TempAddressFile and no message shown.
                   Reply(PickFiles(TempFile("one.txt", "ann@example.com")), [On](Of frmImport)(Sub(d) d.cmdCancel.PerformClick()))
                   f.cmdAddAddressFile.PerformClick()
                   Assert.Empty(f.lvAddressFiles.Items)
                   Assert.Empty(f.TempAddressFile)
                   Assert.Empty(Messages)
                   f.Hide()
               End Sub)
    End Sub

End Class
