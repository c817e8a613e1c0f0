Option Compare Text

''' <summary>
''' Loads nothing from disk itself: it previews the raw records already held in frm.TempAddressFile,
''' rebuilds that preview whenever a layout control changes, and writes the chosen settings back
''' onto frm when the list is loaded.
''' </summary>
Public Class frmImport
    ''' <summary>
    ''' The wizard that owns the raw records and receives the import settings; it must be assigned
    ''' before the form loads, because LoadRecords reads frm.TempAddressFile from the Load handler
    ''' onward.
    ''' </summary>
    Public frm As frmEmailWizard

    ''' <summary>
    ''' Maps the selected layout index to the wizard's record type and copies the qualifier, header
    ''' flag, delimiter and address column onto frm. It then saves the window size and closes.
    ''' </summary>
    Private Sub ImportList()
        On Error Resume Next
        Select Case lstFileType.SelectedIndex
            Case 0 'One address per line
                frm.ImportFileRecType = frmEmailWizard.RecordType.ONE_ADDRESS_PER_LINE
            Case 1 'delimited
                frm.ImportFileRecType = frmEmailWizard.RecordType.DELIMITED
            Case 2 'plain text
                frm.ImportFileRecType = frmEmailWizard.RecordType.PLAIN_TEXT
            Case 3 'Mail List Format
                frm.ImportFileRecType = frmEmailWizard.RecordType.MAIL_LIST_FORMAT
        End Select

        ' The qualifier box's text is passed as it stands, whatever the state of
        ' chkHasTextQualifier.
        frm.TextQualifier = txtQualifier.Text
        frm.FirstRowContainsFeildNames = chk1stRowHasNames.Checked
        ' The radio buttons are exclusive, so exactly one of these assignments takes effect; Other
        ' passes whatever was typed, including an empty string.
        If optComma.Checked Then frm.Delimiter = ","
        If optSemicolon.Checked Then frm.Delimiter = ";"
        If optTab.Checked Then frm.Delimiter = ControlChars.Tab
        If optOther.Checked Then frm.Delimiter = txtOtherDelimiter.Text
        ' With one or no entries in lstColumns (one-per-line, text and mail-list layouts clear
        ' it), the first column is used.
        If lstColumns.Items.Count > 1 Then
            frm.VerifyColumnIndex = lstColumns.SelectedIndex
        Else
            frm.VerifyColumnIndex = 0
        End If
        SaveFormSize()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the checked-list box behaving like a single choice: every check is cleared, then only
    ''' the selected row is checked. Clicking where no row is selected leaves SelectedIndex at -1,
    ''' and SetItemChecked then throws; the empty Catch absorbs that.
    ''' </summary>
    Private Sub lstFileType_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFileType.MouseUp
        Try
            Dim y As Int16
            For y = 0 To lstFileType.Items.Count - 1
                lstFileType.SetItemChecked(y, False)
            Next
            lstFileType.SetItemChecked(lstFileType.SelectedIndex, True)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Checking restores a double quote as the default qualifier, and unchecking empties and locks
    ''' the box. Changing the text also fires txtQualifier_TextChanged, so the preview is rebuilt
    ''' there as well as here.
    ''' </summary>
    Private Sub chkHasTextQualifier_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHasTextQualifier.CheckedChanged
        On Error Resume Next

        If Me.chkHasTextQualifier.Checked Then
            txtQualifier.Enabled = True
            txtQualifier.Text = ControlChars.Quote
        Else
            txtQualifier.Enabled = False
            txtQualifier.Text = ""
        End If

        LoadRecords()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the option being left as well as the one being chosen. Clearing
    ''' lstColumns forces LoadRecords to rebuild the column list from a split with the new
    ''' delimiter.
    ''' </summary>
    Private Sub optOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOther.CheckedChanged
        On Error Resume Next

        If optOther.Checked = True Then
            txtOtherDelimiter.Enabled = True
        Else
            txtOtherDelimiter.Enabled = False
            txtOtherDelimiter.Text = ""
        End If

        lstColumns.Items.Clear()
        LoadRecords()
    End Sub

    ''' <summary>
    ''' Enables only the groups that apply to the chosen layout and resets the settings that do not
    ''' apply.
    ''' </summary>
    Private Sub lstFileType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFileType.SelectedIndexChanged
        On Error Resume Next
        Select Case lstFileType.SelectedIndex
            Case 0 'One Address Per Line
                chk1stRowHasNames.Enabled = False
                chk1stRowHasNames.Checked = False
                lblFirstRowHasFieldNames.Enabled = False
                ' One-per-line keeps the qualifier group active so quotes can still be stripped,
                ' but it has no delimiter or address column.
                grpTextQualifiers.Enabled = True
                grpDelimiters.Enabled = False
                txtOtherDelimiter.Text = ""
                chkHasTextQualifier.Checked = False
                txtQualifier.Text = ControlChars.Quote
                lstColumns.Items.Clear()
                grpAddressField.Enabled = False
                lvEmails.Columns(0).Text = "Email Address"
            Case 1 'Delimited
                chk1stRowHasNames.Enabled = True
                lblFirstRowHasFieldNames.Enabled = True
                grpTextQualifiers.Enabled = True
                grpDelimiters.Enabled = True
                grpAddressField.Enabled = True
                ' The delimited case rebuilds the preview here and again after the Select.
                LoadRecords()
            ' Text and mail-list layouts find addresses themselves, so every parsing option is
            ' reset and disabled.
            Case Else
                chk1stRowHasNames.Checked = False
                lblFirstRowHasFieldNames.Enabled = False
                chkHasTextQualifier.Checked = False
                chk1stRowHasNames.Enabled = False
                grpTextQualifiers.Enabled = False
                grpDelimiters.Enabled = False
                txtOtherDelimiter.Text = ""
                txtQualifier.Text = ""
                lstColumns.Items.Clear()
                grpAddressField.Enabled = False
                lvEmails.Columns(0).Text = "Email Address"

        End Select
        grpAddressField.Refresh()
        grpDelimiters.Refresh()
        grpTextQualifiers.Refresh()
        LoadRecords()
    End Sub

    Private Sub LoadFormSize()
        On Error Resume Next

        ' GetSetting returns the current size as the default when nothing has been stored yet.
        Width = GetSetting("EasyEmailSender", _
                  "Settings", _
                  "ImportFormWidth", Me.Width)
        Height = GetSetting("EasyEmailSender", _
                  "Settings", _
                  "ImportFormHeight", Me.Height)
    End Sub

    Private Sub SaveFormSize()
        On Error Resume Next
        SaveSetting("EasyEmailSender", _
                   "Settings", _
                   "ImportFormWidth", Width)
        SaveSetting("EasyEmailSender", _
                   "Settings", _
                   "ImportFormHeight", Height)
    End Sub
    
    ''' <summary>
    ''' Setting SelectedIndex raises SelectedIndexChanged, which configures the groups and previews
    ''' the file. The item is checked explicitly because the MouseUp handler only runs for clicks.
    ''' </summary>
    Private Sub frmImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        LoadFormSize()

        lstFileType.SelectedIndex = 0
        lstFileType.SetItemChecked(lstFileType.SelectedIndex, True)
        LoadRecords()
    End Sub

    
    ''' <summary>
    ''' Fills lvEmails with at most about ten records parsed by the current layout, so the user can
    ''' judge the settings before loading. Returns at once, leaving the old preview, when frm holds
    ''' no records.
    ''' </summary>
    Private Sub LoadRecords()
        On Error Resume Next
        Dim i, x, s As Integer
        Dim sTextLine, SEP_CHAR, arrColumns() As String
        Dim lsiEmail, lsiNext, lsiLine As ListViewItem

        SEP_CHAR = ""

        If frm.TempAddressFile.Count = 0 Then Exit Sub
        lvEmails.Items.Clear()

        Select Case lstFileType.SelectedIndex
            Case 0
                lvEmails.Columns.Clear()
                ' Leaves 25 pixels below the list width for the single column, for example 412 -
                ' 25 = 387.
                s = lvEmails.Width - 25
                lvEmails.Columns.Add("Email Address", _
                    s, HorizontalAlignment.Left)
                i = 0

                Do
                    lsiEmail = New ListViewItem

                    If chkHasTextQualifier.Checked = True Then
                        lsiEmail.Text = Replace(frm.TempAddressFile(i).RawAddressRecord, _
                           txtQualifier.Text, _
                           "", 1, frm.TempAddressFile(i).RawAddressRecord.Length)
                    Else
                        lsiEmail.Text = frm.TempAddressFile(i).RawAddressRecord
                    End If

                    lvEmails.Items.Add(lsiEmail)
                    ' Stops after the last record when the file has fewer than ten.
                    If frm.TempAddressFile.Count = i + 1 Then Exit Sub
                    i = i + 1
                Loop Until i = 10

            Case 1


                lvEmails.Columns.Clear()

                ' The delimiter is chosen the same way as in ImportList, so the preview matches
                ' what is handed to the wizard.
                If optComma.Checked Then SEP_CHAR = ","
                If optSemicolon.Checked Then SEP_CHAR = ";"
                If optTab.Checked Then SEP_CHAR = ControlChars.Tab
                If optOther.Checked Then SEP_CHAR = txtOtherDelimiter.Text

                ' Only the first record decides how many columns exist. The explicit Binary
                ' comparison overrides Option Compare Text, so a letter typed as the Other
                ' delimiter matches case exactly.
                arrColumns = Split(frm.TempAddressFile(0).RawAddressRecord, _
                            SEP_CHAR, -1, CompareMethod.Binary)

                ' The column list is rebuilt only when a delimiter handler has cleared it, so the
                ' user's chosen column survives other changes.
                If lstColumns.Items.Count = 0 Then
                    For x = 1 To arrColumns.Length
                        lstColumns.Items.Add("Column " & x.ToString)
                    Next x

                    lstColumns.SelectedIndex = 0
                End If

                ' Splits the list width evenly and rounds to Integer, for example 412 / 3 - 5 =
                ' 132.33, giving 132 pixels per column.
                s = lvEmails.Width / arrColumns.Length - 5


                For i = 0 To arrColumns.Length - 1
                    ' With a header row, the first record's fields become the column captions;
                    ' otherwise the columns are numbered from 1.
                    If chk1stRowHasNames.Checked = True Then
                        lvEmails.Columns.Add(arrColumns(i), _
                           s, HorizontalAlignment.Left)
                    Else
                        lvEmails.Columns.Add("Column " & i + 1, _
                             s, HorizontalAlignment.Left)
                    End If


                    lvEmails.Columns( _
                    lstColumns.SelectedIndex).Text = "Email Address"

                Next i


                For i = 0 To 9
                    lsiNext = New ListViewItem
                    ' This branch skips the header row, so at most nine data rows are previewed
                    ' when the first row holds field names, and none when it is the only row.
                    If chk1stRowHasNames.Checked = True And i = 0 Then
                        If frm.TempAddressFile.Count = i + 1 Then Exit Sub
                    Else
                        If chkHasTextQualifier.Checked = True Then
                            ' Qualifiers are removed before splitting, so a delimiter inside a
                            ' quoted field also splits it. This Split uses the file's text
                            ' comparison.
                            arrColumns = Split(Replace(frm.TempAddressFile(i).RawAddressRecord, _
                                                       txtQualifier.Text, _
                                                       "", 1, frm.TempAddressFile(i).RawAddressRecord.Length), _
                                               SEP_CHAR)

                            ' The first field becomes the row text and the rest become subitems,
                            ' one per column.
                            lsiNext.Text = arrColumns(0)
                            If arrColumns.Length > 1 Then
                                For x = 1 To arrColumns.Length - 1
                                    lsiNext.SubItems.Add(arrColumns(x))
                                Next
                            End If
                        Else
                            arrColumns = Split(frm.TempAddressFile(i).RawAddressRecord, _
                                                    SEP_CHAR, -1, CompareMethod.Binary)
                            lsiNext.Text = arrColumns(0)
                            If arrColumns.Length > 1 Then
                                For x = 1 To arrColumns.Length - 1
                                    lsiNext.SubItems.Add(arrColumns(x))
                                Next
                            End If
                        End If
                        lvEmails.Items.Add(lsiNext)
                        If frm.TempAddressFile.Count = i + 1 Then Exit Sub
                    End If

                Next i

            ' Plain text has no record structure: each line is split on spaces, and only the words
            ' that IsEMailAddress accepts are listed.
            Case 2 'Plain text
                For i = 0 To frm.TempAddressFile.Count - 1

                    arrColumns = Split(frm.TempAddressFile(i).RawAddressRecord)

                    For x = 0 To arrColumns.Length - 1
                        If IsEMailAddress(arrColumns(x), "") Then
                            lsiLine = New ListViewItem
                            lsiLine.Text = arrColumns(x)
                            lvEmails.Items.Add(lsiLine)
                            ' Reaching ten rows ends the preview.
                            If lvEmails.Items.Count >= 10 Then Exit Sub
                        End If
                    Next x
                    If frm.TempAddressFile.Count = i + 1 Then Exit Sub
                Next i
            Case 3

                For i = 0 To 9

                    lsiNext = New ListViewItem

                    ' A record from which GetEmailFromMailListRecord returns an empty string is
                    ' still listed, with a marker text in place of an address.
                    sTextLine = GetEmailFromMailListRecord(frm.TempAddressFile(i).RawAddressRecord)
                    If sTextLine <> "" Then
                        lsiNext.Text = sTextLine
                    Else
                        lsiNext.Text = "Invalid Mail List Format"
                    End If
                    lvEmails.Items.Add(lsiNext)
                    If frm.TempAddressFile.Count = i + 1 Then Exit Sub
                Next i
        End Select
    End Sub

    Private Sub txtQualifier_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQualifier.TextChanged
        LoadRecords()
    End Sub

    Private Sub chk1stRowHasNames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1stRowHasNames.CheckedChanged
        LoadRecords()

    End Sub

    Private Sub optTab_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTab.CheckedChanged
        lstColumns.Items.Clear()
        LoadRecords()
    End Sub

    Private Sub optSemicolon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSemicolon.CheckedChanged
        lstColumns.Items.Clear()
        LoadRecords()
    End Sub

    Private Sub optComma_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optComma.CheckedChanged
        lstColumns.Items.Clear()
        LoadRecords()
    End Sub

    Private Sub txtOtherDelimiter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherDelimiter.TextChanged
        lstColumns.Items.Clear()
        LoadRecords()
    End Sub

    ''' <summary>
    ''' Resets every header to "Column n" and then marks the chosen column. This replaces any field
    ''' names taken from a header row.
    ''' </summary>
    Private Sub lstColumns_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstColumns.SelectedIndexChanged
        On Error Resume Next
        Dim x As Integer
        For x = 0 To lvEmails.Columns.Count - 1
            lvEmails.Columns(x).Text = "Column " & (x + 1).ToString
        Next x
        lvEmails.Columns(lstColumns.SelectedIndex).Text = "Email Address"
    End Sub


    ''' <summary>
    ''' Discards the records held in frm.TempAddressFile and does not change the wizard's import
    ''' settings.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        On Error Resume Next
        SaveFormSize()
        frm.TempAddressFile.Clear()
        Me.Close()
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ImportList()
    End Sub
End Class
