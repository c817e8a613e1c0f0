Option Compare Text

Partial Public Class frmEmailWizard

#Region "Designer Code"

    Inherits DevExpress.XtraEditors.XtraForm

#End Region

#Region " NEW CODE FOR SECOND RELEASE "


    ''' <summary>
    ''' Steps the tab control forward one page at a time: 0 to 1, 1 to 2, and 2 to 3. Moving from 2
    ''' to 3 also hides the wizard and shows fMessage. No case handles page 3, so clicking there
    ''' does nothing, though Next is already disabled by then.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Move to the next screen
      'Trigger        : When the Forward button has been clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' The recipient check runs before every step, not just the first, so the wizard cannot
      ' advance from any page while both lists are empty. Both counts are evaluated because And
      ' does not short-circuit.
      If (lvIndividualAddresses.Items.Count = 0) And (lvAddressFiles.Items.Count = 0) Then
        MsgBox("The recipient list is emply.  Please add some recipient addresses!", MsgBoxStyle.Critical)
        Exit Sub
      End If

      Select Case XtraTabControl1.SelectedTabPageIndex
        Case 0
          XtraTabControl1.SelectedTabPageIndex = 1
          cmdBack.Enabled = True
        Case 1
          cmdBack.Enabled = True
          XtraTabControl1.SelectedTabPageIndex = 2
        Case 2
          ' The wizard is hidden before fMessage is shown, so only the message form is visible.
          ' The page switch and the disabling of Next happen while the wizard is hidden, and it
          ' reappears already on the final page.
          Me.Visible = False
          fMessage.Show()
          XtraTabControl1.SelectedTabPageIndex = 3
          cmdNext.Enabled = False
      End Select

    End Sub

    ''' <summary>
    ''' The button does two jobs, chosen by its caption. If the caption does not end in "Cancel",
    ''' the click starts a send run; if it does, the click only requests cancellation. EndsWith here
    ''' is a .NET string method, so Option Compare Text does not affect this test.
    ''' </summary>
    Private Sub cmdSendMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendMail.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Start sending or telll the sending process to quit pre-maturly
      'Trigger        : When the Send Mail button has been clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      If cmdSendMail.Text.EndsWith("Cancel") = False Then

        ' The three list steps run in this fixed order on the shared recipient data before Timer1
        ' is enabled and StartDirectSendEmail is called, so sending begins with whatever list they
        ' leave behind.
        MergeRecipientLists()
        ProcessRemoveListsOnRecipLists()
        ProcessExcludeLists()
        Timer1.Enabled = True
        StartDirectSendEmail()

      Else
        'here we change the function of the button to "CANCEL" sending
        cmdSendMail.Enabled = False
        ' The button is disabled first so a second click cannot repeat the request. The flag is
        ' the only signal given here; nothing in this handler stops the send run directly.
        m_bcancel = True

      End If

    End Sub


    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Just for the fun of it :D make the menu work...
      'Trigger        : When clicking on the settings menu of fmain
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      Dim fSettings As New frmSettings
      ' Opens the settings form modally. Theme, LogPath and SaveLogs, which this form reads with
      ' GetSetting, come from the same "EasyEmailSender"/"Settings" section.
      fSettings.ShowDialog()

    End Sub

    Private Sub CarmelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CarmelToolStripMenuItem.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Set the skin to carmel
      'Trigger        : When the menu option called Carmel is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' The skin is set through the DefaultLookAndFeel component, so it applies to every
      ' DevExpress control that uses the default look and feel, not only this form. Because of On
      ' Error Resume Next, the menu checkmarks below are updated even if the skin name is
      ' rejected.
      DefaultLookAndFeel1.LookAndFeel.SetSkinStyle("Caramel")

      'uncheck the rest
      CarmelToolStripMenuItem.Checked = True
      ' Each theme handler checks its own item and clears the other eight by hand, so exactly one
      ' theme item shows as checked. Adding a theme means adding a line for it to every handler,
      ' and to LoadTheme.
      mnuThemeLilian.Checked = False
      Office2007BlueTheme.Checked = False
      Office2007BlackTheme.Checked = False
      Office2007SilverTheme.Checked = False
      TheAsphaltWorldToolStripMenuItem.Checked = False
      IMaginaryToolStripMenuItem.Checked = False
      BlueTheme.Checked = False
      BlackTheme.Checked = False

    End Sub

    Private Sub mnuThemeLilian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuThemeLilian.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Set the skin to Lilian
      'Trigger        : When the menu is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' Same pattern as the Carmel handler: apply the named skin, then make this item the only
      ' checked one.
      DefaultLookAndFeel1.LookAndFeel.SetSkinStyle("Lilian")

      'uncheck the rest
      CarmelToolStripMenuItem.Checked = False
      mnuThemeLilian.Checked = True
      Office2007BlueTheme.Checked = False
      Office2007BlackTheme.Checked = False
      Office2007SilverTheme.Checked = False
      TheAsphaltWorldToolStripMenuItem.Checked = False
      IMaginaryToolStripMenuItem.Checked = False
      BlueTheme.Checked = False
      BlackTheme.Checked = False

    End Sub

    Private Sub TheAsphaltWorldToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TheAsphaltWorldToolStripMenuItem.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Set the skin to The Asphalt World
      'Trigger        : When the menu is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' Skin names are matched by the DevExpress skin manager, so this string must match a
      ' registered skin name exactly, spaces included.
      DefaultLookAndFeel1.LookAndFeel.SetSkinStyle("The Asphalt World")

      'uncheck the rest
      CarmelToolStripMenuItem.Checked = False
      mnuThemeLilian.Checked = False
      Office2007BlueTheme.Checked = False
      Office2007BlackTheme.Checked = False
      Office2007SilverTheme.Checked = False
      TheAsphaltWorldToolStripMenuItem.Checked = True
      IMaginaryToolStripMenuItem.Checked = False
      BlueTheme.Checked = False
      BlackTheme.Checked = False

    End Sub

    Private Sub IMaginaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMaginaryToolStripMenuItem.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Set the skin to iMaginary
      'Trigger        : When the menu is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' Applies the iMaginary skin and leaves IMaginaryToolStripMenuItem as the single checked
      ' theme item.
      DefaultLookAndFeel1.LookAndFeel.SetSkinStyle("iMaginary")

      'uncheck the rest
      CarmelToolStripMenuItem.Checked = False
      mnuThemeLilian.Checked = False
      Office2007BlueTheme.Checked = False
      Office2007BlackTheme.Checked = False
      Office2007SilverTheme.Checked = False
      TheAsphaltWorldToolStripMenuItem.Checked = False
      IMaginaryToolStripMenuItem.Checked = True
      BlueTheme.Checked = False
      BlackTheme.Checked = False

    End Sub

    Private Sub BlueTheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueTheme.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Set the skin to Blue
      'Trigger        : When the menu is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' Applies the Blue skin and leaves BlueTheme as the single checked theme item.
      DefaultLookAndFeel1.LookAndFeel.SetSkinStyle("Blue")

      'uncheck the rest
      CarmelToolStripMenuItem.Checked = False
      mnuThemeLilian.Checked = False
      Office2007BlueTheme.Checked = False
      Office2007BlackTheme.Checked = False
      Office2007SilverTheme.Checked = False
      TheAsphaltWorldToolStripMenuItem.Checked = False
      IMaginaryToolStripMenuItem.Checked = False
      BlueTheme.Checked = True
      BlackTheme.Checked = False

    End Sub

    Private Sub Office2007BlackTheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Office2007BlackTheme.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Set the skin to Office 2007 Black
      'Trigger        : When the menu is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' Applies the Office 2007 Black skin and leaves Office2007BlackTheme as the single checked
      ' theme item.
      DefaultLookAndFeel1.LookAndFeel.SetSkinStyle("Office 2007 Black")

      'uncheck the rest
      CarmelToolStripMenuItem.Checked = False
      mnuThemeLilian.Checked = False
      Office2007BlueTheme.Checked = False
      Office2007BlackTheme.Checked = True
      Office2007SilverTheme.Checked = False
      TheAsphaltWorldToolStripMenuItem.Checked = False
      IMaginaryToolStripMenuItem.Checked = False
      BlueTheme.Checked = False
      BlackTheme.Checked = False

    End Sub

    Private Sub Office2007SilverTheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Office2007SilverTheme.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Set the skin to office 2007 Silve
      'Trigger        : When the menu is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' Applies the Office 2007 Silver skin and leaves Office2007SilverTheme as the single checked
      ' theme item.
      DefaultLookAndFeel1.LookAndFeel.SetSkinStyle("Office 2007 Silver")

      'uncheck the rest
      CarmelToolStripMenuItem.Checked = False
      mnuThemeLilian.Checked = False
      Office2007BlueTheme.Checked = False
      Office2007BlackTheme.Checked = False
      Office2007SilverTheme.Checked = True
      TheAsphaltWorldToolStripMenuItem.Checked = False
      IMaginaryToolStripMenuItem.Checked = False
      BlueTheme.Checked = False
      BlackTheme.Checked = False

    End Sub

    Private Sub BlackTheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlackTheme.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Set the skin to blak
      'Trigger        : When the menu is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' Applies the Black skin and leaves BlackTheme as the single checked theme item.
      DefaultLookAndFeel1.LookAndFeel.SetSkinStyle("Black")

      'uncheck the rest
      CarmelToolStripMenuItem.Checked = False
      mnuThemeLilian.Checked = False
      Office2007BlueTheme.Checked = False
      Office2007BlackTheme.Checked = False
      Office2007SilverTheme.Checked = False
      TheAsphaltWorldToolStripMenuItem.Checked = False
      IMaginaryToolStripMenuItem.Checked = False
      BlueTheme.Checked = False
      BlackTheme.Checked = True

    End Sub

    Private Sub Office2007BlueTheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Office2007BlueTheme.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Set the skin to office 2007 blue
      'Trigger        : When the menu is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' Applies the Office 2007 Blue skin and leaves Office2007BlueTheme as the single checked
      ' theme item.
      DefaultLookAndFeel1.LookAndFeel.SetSkinStyle("Office 2007 Blue")

      'uncheck the rest
      CarmelToolStripMenuItem.Checked = False
      mnuThemeLilian.Checked = False
      Office2007BlueTheme.Checked = True
      Office2007BlackTheme.Checked = False
      Office2007SilverTheme.Checked = False
      TheAsphaltWorldToolStripMenuItem.Checked = False
      IMaginaryToolStripMenuItem.Checked = False
      BlueTheme.Checked = False
      BlackTheme.Checked = False

    End Sub

    ''' <summary>
    ''' Restores only the menu checkmarks from the stored Theme setting; it never calls SetSkinStyle
    ''' itself.
    ''' </summary>
    Private Sub LoadTheme()
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Loads theme on application start up
      'Trigger        : Starting the program
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' GetSetting reads the per-user VB program settings store and returns "Carmel" when no Theme
      ' value has been saved yet, so a first run checks the Carmel item.
      Dim sTheme As String = GetSetting("EasyEmailSender", "Settings", "Theme", "Carmel")

      ' Under Option Compare Text these Case matches ignore letter case, so a stored "black" still
      ' selects BlackTheme. Each non-Carmel case clears only the Carmel item; the other items keep
      ' whatever state they already had. For example, a stored "Black" checks BlackTheme and
      ' unchecks Carmel. A value matching no case changes nothing.
      Select Case sTheme
        Case "Carmel"
          CarmelToolStripMenuItem.Checked = True
        Case "Lilian"
          mnuThemeLilian.Checked = True
          CarmelToolStripMenuItem.Checked = False
        Case "Office 2007 Blue"
          Office2007BlueTheme.Checked = True
          CarmelToolStripMenuItem.Checked = False
        Case "Office 2007 Black"
          Office2007BlackTheme.Checked = True
          CarmelToolStripMenuItem.Checked = False
        Case "Office 2007 Silver"
          Office2007SilverTheme.Checked = True
          CarmelToolStripMenuItem.Checked = False
        Case "Black"
          BlackTheme.Checked = True
          CarmelToolStripMenuItem.Checked = False
        Case "Blue"
          BlueTheme.Checked = True
          CarmelToolStripMenuItem.Checked = False
        Case "The Asphalt World"
          TheAsphaltWorldToolStripMenuItem.Checked = True
          CarmelToolStripMenuItem.Checked = False
        Case "iMaginary"
          IMaginaryToolStripMenuItem.Checked = True
          CarmelToolStripMenuItem.Checked = False
      End Select

    End Sub


    Private Sub cmdLogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogs.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Show the popup menu
      'Trigger        : Clicking commandbutton on screen 4
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' Builds a screen point at a fixed offset from the form's outer top-left corner. For
      ' example, a form at Left 100, Top 50 opens the menu at (356, 492). If the button moves in
      ' the layout, these offsets no longer line up with it.
      Dim mp As New Drawing.Point

      mp.X = 256 + Me.Left
      mp.Y = 442 + Me.Top

      ContextMenuStripLogs.Show(mp)

    End Sub

    Private Sub LogViewerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogViewerToolStripMenuItem.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : View the csv logs
      'Trigger        : When the event is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      Dim f As New frmCSV_Viewer
      ' Opens the CSV viewer modally without loading a file, unlike ViewCurrentSessionLog, which
      ' calls LoadSessionLog before showing it.
      f.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItemExportLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemExportLog.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Export the current email session log
      'Trigger        : When the menu option is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      ExportSessionLog()

    End Sub

    Private Sub ToolStripMenuItemViewOutPutFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemViewOutPutFolder.Click
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Open the log output folder
      'Trigger        : When the menu option is clicked
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      Dim logPath As String = ""

      Try
        ' A missing LogPath setting comes back as an empty string. That is caught by the length
        ' test below, so explorer is never started without a folder.
        logPath = GetSetting("EasyEmailSender", "Settings", "LogPath", "")


        If logPath.Length = 0 Then
          MsgBox("The log output folder hasn't been configured!", MsgBoxStyle.Exclamation)
          Exit Sub
        End If

        ' Shell is called with Wait set to False, so the handler returns as soon as explorer
        ' starts. The /e switch opens the folder in the explorer tree view.
        Shell("explorer.exe /e, " & logPath, AppWinStyle.NormalFocus, False)
      Catch ex As Exception
        ' Any exception is shown with its full ToString text, stack trace included, and the
        ' handler then ends.
        MsgBox(ex.ToString)
      End Try
    End Sub

    Private Sub ViewCurrentSessionLog()
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Shows the current session log
      'Trigger        : When user clicks View Session log
      'Modifications  : 09-25-2007 Added function to view the log
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' The viewer always reads from templog.txt in the application's startup folder, so each view
      ' replaces the previous temporary log. The content is CSV despite the .txt extension.
      Dim LogFilePath As String = Application.StartupPath & "\templog.txt"
      Dim f As frmCSV_Viewer

      ' An empty session list shows a message and returns before any file is touched.
      If TempAddressFile.Count = 0 Then
        MsgBox("No log data to view!" & vbTab, MsgBoxStyle.Information)
        Exit Sub
      End If

      'first delete the file if it exists
      If System.IO.File.Exists(LogFilePath) Then

        ' The old temporary file is removed before the export writes a fresh one at the same path.
        System.IO.File.Delete(LogFilePath)

      End If

      'Now create the new file
      Call ExportCurrentSessionLogToExcel(LogFilePath)

      'show the log
      f = New frmCSV_Viewer
      ' LoadSessionLog receives the file just written, and the caption set next distinguishes this
      ' view from the general log viewer.
      f.LoadSessionLog(LogFilePath)
      f.Text = "Current Email Session Log"
      f.ShowDialog()

    End Sub

    Private Sub SaveCurrentSessionLog()
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Save the current session log to excel if log option is set
      'Trigger        : When application is closing!
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------

      On Error Resume Next

      ' Nothing is written when no records exist, even if saving logs is enabled.
      If TempAddressFile.Count = 0 Then
        Exit Sub
      End If

      Dim LogFilePath As String
      ' GetSetting returns a string, so a stored "True" or "False" is converted implicitly to
      ' Boolean. When the value is missing, the default False becomes "False" and converts back to
      ' False.
      Dim Saved As Boolean = GetSetting("EasyEmailSender", "Settings", "SaveLogs", False)

      'if not saved then exit
      If Saved = False Then
        Exit Sub
      End If

      ' A trailing backslash is added only when missing, so "C:\Logs" and "C:\Logs\" both lead to
      ' a file directly inside that folder.
      LogFilePath = GetSetting("EasyEmailSender", "Settings", "LogPath", "")

      If Not LogFilePath.EndsWith("\") Then
        LogFilePath &= "\"
      End If

      'Create the timestamp
      LogFilePath &= "Session Log " & GetFileTimeStamp() & ".csv"

      ' Each save gets a new timestamped name such as "Session Log <month>-<day> <year>
      ' 14-05-09.csv", so earlier session logs are not overwritten unless two saves land in the
      ' same second.
      Call ExportCurrentSessionLogToExcel(LogFilePath)

    End Sub

    Private Function GetFileTimeStamp() As String
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Gets a filename friendly string
      'Trigger        : When creating a file session log
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------
      Dim sTimeStamp As String = ""
      Dim sTime As String = ""

      On Error Resume Next

      ' ToLongTimeString follows the current culture, so the text may include an AM/PM suffix.
      ' Only the colons are replaced, because they are not allowed in Windows file names; for
      ' example, "14:05:09" becomes "14-05-09".
      sTime = Now().ToLongTimeString
      sTime = Replace(sTime, ":", "-")


      ' Month and day are not zero-padded and are followed by a space and the year. Now() is read
      ' separately for each part rather than once.
      sTimeStamp = Month(Now()) & "-" & DateAndTime.Day(Now()) & " " & Year(Now()) & " " & sTime

      Return sTimeStamp

    End Function

    Private Sub ExportCurrentSessionLogToExcel(ByVal FileName As String)
      '------------------------------------------------------------------------------------------------------------
      'Purpose        : Exports current session log to csv
      'Trigger        : When user clicks export log and also when sxporting automatically
      'Modifications  : None
      '------------------------------------------------------------------------------------------------------------
      On Error Resume Next

      ' Append is False, so an existing file at FileName is overwritten. A file that cannot be
      ' created is reported and nothing more is written.
      Dim sw As New System.IO.StreamWriter(FileName, False)
      If Err.Number <> 0 Then
        MsgBox("The log could not be written: " & Err.Description, MsgBoxStyle.Critical)
        Exit Sub
      End If

      ' Five columns; every data row below must supply values in this same order.
      Dim sHeaders As String = "Email,Status,Comments,MX Server,Time Finished"
      Dim i As Integer
      Dim sTemp As String
      Dim ValidStatus As String

      'write the headers
      sw.WriteLine(sHeaders)

      For i = 0 To TempAddressFile.Count - 1
        If TempAddressFile(i).ValidAddress Then
          ValidStatus = "VALID"
        Else
          ValidStatus = "IN-VALID"
        End If


        ' Fields are joined with plain commas and written as they are, without quotes.
        ' ValidAddress is written as the text VALID or IN-VALID, not True or False.
        sTemp = TempAddressFile(i).EmailAddress & "," & ValidStatus & "," & TempAddressFile(i).Comments & "," & TempAddressFile(i).MxServer & "," & TempAddressFile(i).TimeFinished
        ' Records that are not Finished are left out of the CSV. Such a record still advances the
        ' progress count on the next line.
        If TempAddressFile(i).Finished Then
          sw.WriteLine(sTemp)
        End If

        ' fProgress.Count follows the loop index for every record. For 10 records it ends at 9,
        ' not 10.
        fProgress.Count = i

      Next

      ' Closing the writer flushes the rows to disk. The viewer opened by ViewCurrentSessionLog
      ' reads the file only after this call returns.
      sw.Close()

    End Sub

    Private Sub ViewSessionLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSessionLogToolStripMenuItem.Click

      ' Writes the current session to the temporary file and shows it; see ViewCurrentSessionLog.
      ViewCurrentSessionLog()

    End Sub

    ''' <summary>
    ''' The valid addresses of one imported file, read by the settings it was imported with, by the
    ''' rules ProccessRecipList counts with.
    ''' </summary>
    Private Function ReadAddressFile(ByVal nfo As AddressFileInfo) As List(Of String)
      Dim sAddresses As New List(Of String)
      Dim sCandidates As New List(Of String)
      Dim sCommas() As String
      Dim i As Integer = 0

      For Each sLine As String In System.IO.File.ReadAllLines(nfo.ImportFilePath)
        Select Case nfo.ImportFileRecType
          Case RecordType.ONE_ADDRESS_PER_LINE
            sCandidates.Add(sLine)
          Case RecordType.DELIMITED
            sCommas = Split(sLine, nfo.Delimiter)
            If Not (nfo.FirstRowContainsFeildNames And i = 0) And nfo.VerifyColumnIndex < sCommas.Length Then
              If nfo.TextQualifier <> "" Then
                sCandidates.Add(Replace(sCommas(nfo.VerifyColumnIndex), nfo.TextQualifier, ""))
              Else
                sCandidates.Add(sCommas(nfo.VerifyColumnIndex))
              End If
            End If
          Case RecordType.PLAIN_TEXT
            sCandidates.AddRange(Split(sLine, " "))
          Case RecordType.MAIL_LIST_FORMAT
            sCandidates.Add(GetEmailFromMailListRecord(sLine))
        End Select
        i += 1
      Next

      For Each sCandidate As String In sCandidates
        If IsEMailAddress(sCandidate, "") Then sAddresses.Add(Trim(sCandidate))
      Next
      Return sAddresses
    End Function

    ''' <summary>
    ''' TempAddressFile becomes the session list: the individual addresses, then those of every
    ''' recipient file, each valid address once.
    ''' </summary>
    Private Sub MergeRecipientLists()
      Dim sAddresses As New List(Of String)
      Dim rec As EmailRecord

      For Each lstItem As ListViewItem In lvIndividualAddresses.Items
        sAddresses.Add(Trim(lstItem.Text))
      Next
      For Each nfo As AddressFileInfo In SendAddressFiles
        sAddresses.AddRange(ReadAddressFile(nfo))
      Next

      TempAddressFile.Clear()
      For Each sAddress As String In sAddresses.Distinct(StringComparer.OrdinalIgnoreCase)
        rec = New EmailRecord
        rec.EmailAddress = sAddress
        rec.RawAddressRecord = sAddress
        rec.SessionLog = ""
        TempAddressFile.Add(rec)
      Next
    End Sub

    ''' <summary>
    ''' Drops from the session list every address of the remove list and of its files.
    ''' </summary>
    Private Sub ProcessRemoveListsOnRecipLists()
      Dim sRemove As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

      For Each lstItem As ListViewItem In lvDontSendIndAddresses.Items
        sRemove.Add(Trim(lstItem.Text))
      Next
      For Each nfo As AddressFileInfo In RemoveAddressFiles
        sRemove.UnionWith(ReadAddressFile(nfo))
      Next

      TempAddressFile.RemoveAll(Function(rec) sRemove.Contains(rec.EmailAddress))
    End Sub

    ''' <summary>
    ''' Drops the addresses that hold an excluded word or phrase, and those whose domain is, or ends
    ''' in, an excluded domain or top level domain.
    ''' </summary>
    Private Sub ProcessExcludeLists()
      Dim sWords As New List(Of String)
      Dim sDomains As New List(Of String)

      For Each lstItem As ListViewItem In lvWordExcludeList.Items
        If Trim(lstItem.Text) <> "" Then sWords.Add(Trim(lstItem.Text))
      Next
      For Each lstItem As ListViewItem In lvDomainExludeList.Items
        If Trim(lstItem.Text) <> "" Then sDomains.Add(Trim(lstItem.Text).TrimStart("@"c, "."c))
      Next

      TempAddressFile.RemoveAll(Function(rec)
                                  Dim sDomain As String = Mid(rec.EmailAddress, InStr(rec.EmailAddress, "@") + 1)
                                  Return sWords.Exists(Function(w) InStr(rec.EmailAddress, w, CompareMethod.Text) > 0) _
                                      Or sDomains.Exists(Function(d) String.Equals(sDomain, d, StringComparison.OrdinalIgnoreCase) _
                                                           Or sDomain.EndsWith("." & d, StringComparison.OrdinalIgnoreCase))
                                End Function)
    End Sub

    ''' <summary>
    ''' Reads the settings and the message, then starts the worker threads that send to the session
    ''' list; Timer1 follows them.
    ''' </summary>
    Private Sub StartDirectSendEmail()
      SendMode = CInt(GetSetting("EasyEmailSender", "Settings", "SendingMethod", "0"))
      UseTestMode = CBool(GetSetting("EasyEmailSender", "Settings", "TestMode", "False")) And SendMode = SendingMode.DIRECT_SEND
      Charset = CShort(GetSetting("EasyEmailSender", "Settings", "Charset", "27"))
      ServerAddress = GetSetting("EasyEmailSender", "Settings", "Server", "")
      PortNumber = CInt(GetSetting("EasyEmailSender", "Settings", "Port", "25"))
      UseAuthentication = CBool(GetSetting("EasyEmailSender", "Settings", "SmtpAuth", "False"))
      UserName = GetSetting("EasyEmailSender", "Settings", "Username", "")
      Password = UnprotectSetting(GetSetting("EasyEmailSender", "Settings", "Password", ""))
      UseSSL = CBool(GetSetting("EasyEmailSender", "Settings", "UseSSLConnection", "False"))
      Threads = CInt(GetSetting("EasyEmailSender", "Settings", "Threads", "50"))
      DnsServer = GetDnsServer()
      DnsTo = GetDnsTOSetting()
      SmtpTo = GetSmtpTOSetting()
      Helo = System.Net.Dns.GetHostName()

      FromEmail = fMessage.txtFromAddress.Text
      FromName = fMessage.txtFromName.Text
      Subject = fMessage.txtSubject.Text
      TextBody = fMessage.TextEditor1.txtTextMessage.Text
      HtmlBody = fMessage.GetHtml
      UsePriority = True
      Select Case fMessage.cboMessagePriority.SelectedIndex
        Case 1
          MessagePriority = EASendMail.MailPriority.Low
        Case 2
          MessagePriority = EASendMail.MailPriority.High
        Case 3
          UsePriority = False
        Case Else
          MessagePriority = EASendMail.MailPriority.Normal
      End Select
      Attachments.Clear()
      For Each lstItem As ListViewItem In fMessage.lvAttachments.Items
        Attachments.Add(lstItem.Text)
      Next

      If TempAddressFile.Count = 0 Then
        Timer1.Enabled = False
        MsgBox("No recipients are left to send to after the remove and exclude lists!", MsgBoxStyle.Exclamation)
        Exit Sub
      End If

      If gbRegStatus = False And TempAddressFile.Count > 25 Then
        TempAddressFile.RemoveRange(25, TempAddressFile.Count - 25)
        MsgBox("The FREE version sends to the first 25 recipients only. Please register for the full version.", MsgBoxStyle.Information)
      End If

      m_ntotal = TempAddressFile.Count
      m_nsent = 0
      m_nsuccess = 0
      m_nfailure = 0
      m_bcancel = False
      CheckIndex = 0
      If SendMode = SendingMode.SMTP_RELAY Then Threads = 1
      Threads = Math.Max(1, Math.Min(Threads, TempAddressFile.Count))

      cmdSendMail.Text = "Cancel"
      txtTotalEmails.Text = m_ntotal.ToString
      txtSentEmails.Text = "0"
      txtUndeliverableEmails.Text = "0"
      ProgressBarControl1.Properties.Maximum = CInt(m_ntotal)
      ProgressBarControl1.Position = 0
      lvSendStatus.Items.Clear()
      ConnectionStatus.Clear()

      For i As Integer = 0 To Threads - 1
        Dim lstItem As New ListViewItem("Thread " & (i + 1).ToString, 9)
        lstItem.SubItems.Add("Starting")
        lstItem.SubItems.Add("0")
        lstItem.SubItems.Add("0")
        lvSendStatus.Items.Add(lstItem)
        ConnectionStatus.Add("Running")
      Next
      For i As Integer = 0 To Threads - 1
        Dim worker As New Threading.Thread(AddressOf SendWorker)
        worker.IsBackground = True
        worker.Start(i)
      Next
    End Sub

    ''' <summary>
    ''' One sending thread: takes the next recipient until the list is done or m_bcancel is set.
    ''' </summary>
    Private Sub SendWorker(ByVal oThreadIndex As Object)
      Dim ThreadIndex As Integer = CInt(oThreadIndex)
      Dim nSent, nFailed As Integer
      Dim rec As EmailRecord

      Do While Not m_bcancel
        SyncLock TempAddressFile
          If CheckIndex >= TempAddressFile.Count Then Exit Do
          rec = TempAddressFile(CInt(CheckIndex))
          CheckIndex += 1
        End SyncLock

        BeginInvoke(New SetConnectionStatusColumnTextDelegate(AddressOf SetConnectionStatusColumnText), ThreadIndex, "Sending to " & rec.EmailAddress)
        SendOneEmail(rec, ThreadIndex)

        SyncLock TempAddressFile
          m_nsent += 1
          If rec.ValidAddress Then m_nsuccess += 1 Else m_nfailure += 1
        End SyncLock
        If rec.ValidAddress Then
          nSent += 1
          BeginInvoke(New SetSentOkColumnTextDelegate(AddressOf SetSentOkColumnText), ThreadIndex, nSent.ToString)
        Else
          nFailed += 1
          BeginInvoke(New SetSendFailedColumnTextDelegate(AddressOf SetSendFailedColumnText), ThreadIndex, nFailed.ToString)
        End If
        BeginInvoke(New SetProgressBarValueDelegate(AddressOf SetProgressBarValue), CInt(m_nsent))
      Loop

      BeginInvoke(New SetConnectionStatusColumnTextDelegate(AddressOf SetConnectionStatusColumnText), ThreadIndex, If(m_bcancel, "Cancelled", "Finished"))
      SyncLock ConnectionStatus
        ConnectionStatus(ThreadIndex) = "Finished"
      End SyncLock
    End Sub

    ''' <summary>
    ''' Sends to, or in test mode only checks, one recipient and records the outcome in rec.
    ''' The session log joins its fields with plain commas, one row a line, so the comments written
    ''' here hold no comma and no line break.
    ''' </summary>
    Private Sub SendOneEmail(ByVal rec As EmailRecord, ByVal ThreadIndex As Integer)
      Dim smtp As New EASendMail.SmtpClient
      Dim server As New EASendMail.SmtpServer
      Dim mail As New EASendMail.SmtpMail
      Dim sTranscript As String = ""

      mail.From = FromEmail
      mail.FromName = FromName
      mail.To = rec.EmailAddress
      mail.Subject = Subject
      mail.TextBody = TextBody
      mail.HtmlBody = HtmlBody
      mail.Charset = m_arCharset(Charset, 1)
      If UsePriority Then mail.Priority = MessagePriority
      mail.Attachments.AddRange(Attachments)
      server.Timeout = SmtpTo
      server.HeloDomain = Helo

      Try
        If SendMode = SendingMode.SMTP_RELAY Then
          server.Server = ServerAddress
          server.Port = PortNumber
          server.UseSSL = UseSSL
          If UseAuthentication Then
            server.User = UserName
            server.Password = Password
          End If
          rec.MxServer = ServerAddress
          smtp.SendMail(server, mail)
          rec.ValidAddress = True
          rec.Comments = "Sent through " & ServerAddress
          rec.SessionLog = "Message accepted by " & ServerAddress & ":" & PortNumber
        Else
          Dim sDomain As String = Mid(rec.EmailAddress, InStr(rec.EmailAddress, "@") + 1)
          Dim Dns As New DnsQuery
          Dim sMxHosts() As String = Dns.GetMXRecords(sDomain, DnsServer, DnsTo)
          rec.Comments = "No MX record found for " & sDomain
          For Each sMx As String In sMxHosts
            server.Server = sMx
            rec.MxServer = sMx
            Try
              If UseTestMode Then
                rec.ValidAddress = smtp.TestRecipient(server, mail, sTranscript)
                rec.SessionLog &= sTranscript
                rec.Comments = If(rec.ValidAddress, "Recipient accepted (test mode; nothing sent)", "Recipient refused by " & sMx)
              Else
                smtp.SendMail(server, mail)
                rec.ValidAddress = True
                rec.Comments = "Delivered to " & sMx
                rec.SessionLog &= "Message accepted by " & sMx & ":25"
              End If
              Exit For
            Catch ex As System.Net.Mail.SmtpFailedRecipientException
              rec.Comments = "Recipient refused by " & sMx
              rec.SessionLog &= ex.Message
              Exit For
            Catch ex As Exception
              rec.Comments = "Delivery failed: " & Replace(Replace(Replace(ex.Message, ",", ";"), vbCr, ""), vbLf, " ")
              rec.SessionLog &= sMx & ": " & ex.Message & vbCrLf
            End Try
          Next
        End If
      Catch ex As Exception
        rec.ValidAddress = False
        rec.Comments = "Delivery failed: " & Replace(Replace(Replace(ex.Message, ",", ";"), vbCr, ""), vbLf, " ")
        rec.SessionLog &= ex.Message
      End Try

      rec.TimeFinished = Now.ToString
      rec.ThreadIndex = ThreadIndex
      rec.Finished = True
    End Sub

    Private Sub SetConnectionStatusColumnText(ByVal ListIndex As Integer, ByVal Message As String)
      lvSendStatus.Items(ListIndex).SubItems(1).Text = Message
    End Sub

    Private Sub SetSentOkColumnText(ByVal ListIndex As Integer, ByVal Message As String)
      lvSendStatus.Items(ListIndex).SubItems(2).Text = Message
    End Sub

    Private Sub SetSendFailedColumnText(ByVal ListIndex As Integer, ByVal Message As String)
      lvSendStatus.Items(ListIndex).SubItems(3).Text = Message
    End Sub

    Private Sub SetProgressBarValue(ByVal val As Integer)
      ProgressBarControl1.Position = val
    End Sub

    ''' <summary>
    ''' Shows the counts while the workers run; once all have ended, records the job in
    ''' lvCompletedTasks and puts the send page back at rest.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
      txtTotalEmails.Text = m_ntotal.ToString
      txtSentEmails.Text = m_nsuccess.ToString
      txtUndeliverableEmails.Text = m_nfailure.ToString
      ProgressBarControl1.Position = CInt(m_nsent)

      SyncLock ConnectionStatus
        If ConnectionStatus.Count = 0 Or ConnectionStatus.Contains("Running") Then Exit Sub
      End SyncLock

      Timer1.Enabled = False
      Dim lstItem As New ListViewItem(If(UseTestMode, "Test ", "Send ") & m_ntotal & " emails, " & Now.ToString, 7)
      If m_bcancel Then
        lstItem.SubItems.Add("Cancelled: " & m_nsuccess & " sent, " & m_nfailure & " failed")
      Else
        lstItem.SubItems.Add("Completed: " & m_nsuccess & " sent, " & m_nfailure & " failed")
      End If
      lvCompletedTasks.Items.Add(lstItem)
      ConnectionStatus.Clear()
      ResetForm()
    End Sub

    ''' <summary>
    ''' Puts the send page back at rest for the next run.
    ''' </summary>
    Private Sub ResetForm()
      cmdSendMail.Text = "Send Mail"
      cmdSendMail.Enabled = True
      m_bcancel = False
    End Sub

    ''' <summary>
    ''' Writes the session log to a .csv file the user picks, showing the export's progress.
    ''' </summary>
    Private Sub ExportSessionLog()
      If TempAddressFile.Count = 0 Then
        MsgBox("No log data to export!" & vbTab, MsgBoxStyle.Information)
        Exit Sub
      End If

      SaveFileDialog1.Title = "Export Session Log"
      SaveFileDialog1.Filter = "Comma Separated|*.csv"
      SaveFileDialog1.FileName = "Session Log " & GetFileTimeStamp() & ".csv"
      If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

      fProgress = New frmProgress
      fProgress.Total = TempAddressFile.Count
      fProgress.Show()
      Call ExportCurrentSessionLogToExcel(SaveFileDialog1.FileName)
      fProgress.Close()
      fProgress = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Holds the settings for one imported address file: its path, its record layout, and how
    ''' delimited text is split and quoted. VerifyColumnIndex selects a column of a delimited row,
    ''' and Delimiter is typed Object, not String.
    ''' </summary>
    Private Class AddressFileInfo
      Public ImportFileRecType As frmEmailWizard.RecordType
      Public TextQualifier As String
      Public FirstRowContainsFeildNames As Boolean
      Public Delimiter As Object
      Public VerifyColumnIndex As Integer
      Public ImportFilePath As String
      Public EmailRecords As Long
    End Class

    ''' <summary>
    ''' The values start at 1, and AddressFileInfo.ImportFileRecType holds one of them.
    ''' </summary>
    Public Enum RecordType As Integer
      ONE_ADDRESS_PER_LINE = 1
      DELIMITED = 2
      PLAIN_TEXT = 3
      MAIL_LIST_FORMAT = 4
    End Enum

    ''' <summary>
    ''' Explicit values 0 and 1 keep the numeric form of each mode fixed if members are reordered.
    ''' </summary>
    Private Enum SendingMode As Integer
      DIRECT_SEND = 0
      SMTP_RELAY = 1
    End Enum

    ''' <summary>
    ''' Each of these delegate types matches a setter that takes a list row index and a message, or
    ''' a progress value. An instance can be passed to Control.Invoke so the setter runs on the
    ''' form's own thread.
    ''' </summary>
    Protected Delegate Sub SetConnectionStatusColumnTextDelegate(ByVal ListIndex As Integer, ByVal Message As String)
    Protected Delegate Sub SetProgressBarValueDelegate(ByVal val As Integer)
    Protected Delegate Sub SetSendFailedColumnTextDelegate(ByVal ListIndex As Integer, ByVal Message As String)
    Protected Delegate Sub SetSentOkColumnTextDelegate(ByVal ListIndex As Integer, ByVal Message As String)

  End Class
