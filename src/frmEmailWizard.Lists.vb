Option Compare Text
Imports System.IO
Imports System.Text
Partial Public Class frmEmailWizard
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Typed as Object and passed straight to Split as the separator, so it is converted to a
    ''' string when used.
    ''' </summary>
    Public Delimiter As Object

    ''' <summary>
    ''' Each pair takes the next row, so inserting an entry shifts the row index of every later one.
    ''' The array must already have at least 28 rows and 2 columns when this runs, or the first
    ''' assignment past its bounds throws.
    ''' </summary>
    Private Sub InitCharset()
        Dim i As Integer
        i = 0

        ' Row 0. The index i advances after every pair.
        m_arCharset(i, 0) = "Arabic(Windows)"
        m_arCharset(i, 1) = "windows-1256"
        i += 1

        m_arCharset(i, 0) = "Baltic(ISO)"
        m_arCharset(i, 1) = "iso-8859-4"
        i += 1

        m_arCharset(i, 0) = "Baltic(Windows)"
        m_arCharset(i, 1) = "windows-1257"
        i += 1

        m_arCharset(i, 0) = "Central Euporean(ISO)"
        m_arCharset(i, 1) = "iso-8859-2"
        i += 1

        m_arCharset(i, 0) = "Central Euporean(Windows)"
        m_arCharset(i, 1) = "windows-1250"
        i += 1

        m_arCharset(i, 0) = "Chinese Simplified(GB18030)"
        m_arCharset(i, 1) = "GB18030"
        i += 1

        m_arCharset(i, 0) = "Chinese Simplified(GB2312)"
        m_arCharset(i, 1) = "gb2312"
        i += 1

        m_arCharset(i, 0) = "Chinese Simplified(HZ)"
        m_arCharset(i, 1) = "hz-gb-2312"
        i += 1

        m_arCharset(i, 0) = "Chinese Traditional(Big5)"
        m_arCharset(i, 1) = "big5"
        i += 1

        m_arCharset(i, 0) = "Cyrillic(ISO)"
        m_arCharset(i, 1) = "iso-8859-5"
        i += 1

        m_arCharset(i, 0) = "Cyrillic(KOI8-R)"
        m_arCharset(i, 1) = "koi8-r"
        i += 1

        m_arCharset(i, 0) = "Cyrillic(KOI8-U)"
        m_arCharset(i, 1) = "koi8-u"
        i += 1

        m_arCharset(i, 0) = "Cyrillic(Windows)"
        m_arCharset(i, 1) = "windows-1251"
        i += 1

        m_arCharset(i, 0) = "Greek(ISO)"
        m_arCharset(i, 1) = "iso-8859-7"
        i += 1

        m_arCharset(i, 0) = "Greek(Windows)"
        m_arCharset(i, 1) = "windows-1253"
        i += 1

        m_arCharset(i, 0) = "Hebrew(Windows)"
        m_arCharset(i, 1) = "windows-1255"
        i += 1

        m_arCharset(i, 0) = "Japanese(JIS)"
        m_arCharset(i, 1) = "iso-2022-jp"
        i += 1

        m_arCharset(i, 0) = "Korean"
        m_arCharset(i, 1) = "ks_c_5601-1987"
        i += 1

        m_arCharset(i, 0) = "Korean(EUC)"
        m_arCharset(i, 1) = "euc-kr"
        i += 1

        m_arCharset(i, 0) = "Latin 9(ISO)"
        m_arCharset(i, 1) = "iso-8859-15"
        i += 1

        m_arCharset(i, 0) = "Thai(Windows)"
        m_arCharset(i, 1) = "windows-874"
        i += 1

        m_arCharset(i, 0) = "Turkish(ISO)"
        m_arCharset(i, 1) = "iso-8859-9"
        i += 1

        m_arCharset(i, 0) = "Turkish(Windows)"
        m_arCharset(i, 1) = "windows-1254"
        i += 1

        m_arCharset(i, 0) = "Unicode(UTF-7)"
        m_arCharset(i, 1) = "utf-7"
        i += 1

        m_arCharset(i, 0) = "Unicode(UTF-8)"
        m_arCharset(i, 1) = "utf-8"
        i += 1

        m_arCharset(i, 0) = "Vietnames(Windows)"
        m_arCharset(i, 1) = "windows-1258"
        i += 1

        m_arCharset(i, 0) = "Western European(ISO)"
        m_arCharset(i, 1) = "iso-8859-1"
        i += 1

        ' Last row, index 27. After this i equals 28, the number of rows filled.
        m_arCharset(i, 0) = "Western European(Windows)"
        m_arCharset(i, 1) = "Windows-1252"
        i += 1

    End Sub

    Private Sub UserManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserManualToolStripMenuItem.Click
        Call RunHelp()
    End Sub

    ''' <summary>
    ''' Opens Help.chm from the application folder. On Error Resume Next means any exception from
    ''' ShowHelp is dropped rather than raised to the menu handler.
    ''' </summary>
    Private Sub RunHelp()
        On Error Resume Next

        Help.ShowHelp(Me, Application.StartupPath & "\Help.chm")
    End Sub

    ''' <summary>
    ''' The registration form is shown modally. Me.Refresh repaints this form only after that dialog
    ''' has closed.
    ''' </summary>
    Private Sub RegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        On Error Resume Next

        Dim frReg As New Register
        frReg.ShowDialog()
        Me.Refresh()

    End Sub


    ''' <summary>
    ''' OpenWithSystemHandler hands the address to the system's default handler. Any failure is ignored by
    ''' On Error Resume Next.
    ''' </summary>
    Private Sub OrderingInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderingInformationToolStripMenuItem.Click
        On Error Resume Next

        OpenWithSystemHandler("http://www.vendor.example/purchase.aspx")

    End Sub

    Private Sub ZaltaRioHomePagteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZaltaRioHomePagteToolStripMenuItem.Click
        On Error Resume Next

        OpenWithSystemHandler("http://www.vendor.example/VisitWebsite.aspx")

    End Sub

    ''' <summary>
    ''' Launches the helper executable from the application folder with normal focus. The empty
    ''' Catch drops any failure, such as the file being absent.
    ''' </summary>
    Private Sub SystemInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemInformationToolStripMenuItem.Click
        Try
            Shell(Application.StartupPath & "\SystemInformation.exe", AppWinStyle.NormalFocus)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub AboutEasyEmailSenderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutEasyEmailSenderToolStripMenuItem.Click
        On Error Resume Next

        Dim frAboutUs As frmAboutUs
        frAboutUs = New frmAboutUs
        frAboutUs.ShowDialog()
        Me.Refresh()
    End Sub

    Private Sub MergeEmailListsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MergeEmailListsToolStripMenuItem.Click
        Dim frm As New frmTools

        frm.ShowDialog()
    End Sub

    Private Sub WhoisQueryToolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WhoisQueryToolToolStripMenuItem.Click
        Dim frm As New frmWhois

        frm.ShowDialog()
    End Sub

    Private Sub VerifyEmailAddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerifyEmailAddressToolStripMenuItem.Click
        Dim frm As New frmCheckOne

        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' On the first activation only, the theme is loaded and the tips window may be shown. On every
    ''' activation the two Remove buttons are re-enabled or disabled to match whether their lists
    ''' have items.
    ''' </summary>
    Private Sub frmEmailWizard_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next

        If FormLoadedFlag = False Then


            Call LoadTheme()


            ' The stored setting is read as a string, with "True" as the default, then converted
            ' to Boolean, so tips appear until a different value is saved. If the stored text
            ' cannot be converted, Resume Next skips the assignment and bShowTips keeps its
            ' default of False.
            Dim bShowTips As Boolean = GetSetting("EasyEmailSender", "Settings", "ShowTips", "True")

            If bShowTips Then
                Dim frm As New frmTips
                ' Show, not ShowDialog, so the tips window is modeless and the wizard stays usable
                ' beside it.
                frm.Show()
            End If

            ' Set only after the theme and tips steps, so that block never repeats during the
            ' form's lifetime.
            FormLoadedFlag = True


        End If

        ' Rechecked on each activation because the lists may have changed while another window had
        ' focus.
        If lvWordExcludeList.Items.Count = 0 Then
            cmdRemoveWord.Enabled = False
        Else
            cmdRemoveWord.Enabled = True
        End If

        If lvDomainExludeList.Items.Count = 0 Then
            cmdRemoveDomain.Enabled = False
        Else
            cmdRemoveDomain.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' End stops the whole process at once, so any other open forms are closed without their own
    ''' closing events.
    ''' </summary>
    Private Sub frmEmailWizard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End


    End Sub


    ''' <summary>
    ''' FormClosing runs before FormClosed, so the session log and skin name are saved before the
    ''' End statement stops the process.
    ''' </summary>
    Private Sub frmEmailWizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        Call SaveCurrentSessionLog()

        Call SaveTheme()

    End Sub


    ''' <summary>
    ''' Under On Error Resume Next, a failure in any step here does not stop the later steps from
    ''' running.
    ''' </summary>
    Private Sub frmEmailWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' With tab headers hidden, pages change only through code that sets SelectedTabPageIndex,
        ' as ShowEmailSendScreen and ShowExcludeListScreen do.
        XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False

        ' Gives fMessage a reference to this form.
        fMessage.fMain = Me


        ' Runs before anything else in Load, so the charset table is filled before the form is
        ' shown.
        Call InitCharset()

        Call LoadRemoveWordsList()
        Call LoadDomainList()

        ' The title suffix depends only on gbRegStatus as it stands when the form loads.
        If gbRegStatus = True Then
            Me.Text = Me.Text + " (Pro Version)"
        Else
            Me.Text = Me.Text + " (FREE Version)"


        End If
    End Sub


    ''' <summary>
    ''' Stores the active skin name under Settings, key Theme. A failure to write is ignored.
    ''' </summary>
    Private Sub SaveTheme()
        On Error Resume Next

        SaveSetting("EasyEmailSender", "Settings", "Theme", Me.DefaultLookAndFeel1.LookAndFeel.ActiveSkinName)

    End Sub

    ''' <summary>
    ''' Makes the form visible and jumps to the fourth tab page, index 3. On that page Next is
    ''' disabled and Send is enabled.
    ''' </summary>
    Public Sub ShowEmailSendScreen()
        On Error Resume Next

        Me.Visible = True
        XtraTabControl1.SelectedTabPageIndex = 3
        cmdNext.Enabled = False
        cmdSendMail.Enabled = True

    End Sub

    ''' <summary>
    ''' Jumps to tab page index 2 with both Back and Next enabled.
    ''' </summary>
    Public Sub ShowExcludeListScreen()
        On Error Resume Next


        Me.Visible = True
        XtraTabControl1.SelectedTabPageIndex = 2
        cmdBack.Enabled = True
        cmdNext.Enabled = True


    End Sub

    ''' <summary>
    ''' If rwords.txt is missing, the list is left untouched. Otherwise the list is cleared and
    ''' refilled with one item per line, blank lines included. DoEvents keeps the window responsive
    ''' during long files, and any error ends loading silently, keeping the items added so far.
    ''' </summary>
    Private Sub LoadRemoveWordsList()
        Try
            If Not (File.Exists(Application.StartupPath & "\rwords.txt")) Then Exit Sub

            Dim m_Reader As StreamReader
            m_Reader = New StreamReader(Application.StartupPath & "\rwords.txt", False)

            Dim lstItem As ListViewItem
            lvWordExcludeList.Items.Clear()
            While m_Reader.Peek() <> -1
                lstItem = New System.Windows.Forms.ListViewItem
                ' Index into the list view's image list.
                lstItem.ImageIndex = 12
                lstItem.Text = m_Reader.ReadLine
                lvWordExcludeList.Items.Add(lstItem)
                Application.DoEvents()
            End While

            m_Reader.Close()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Overwrites rwords.txt (append is False) with one item per line. This is the same format
    ''' LoadRemoveWordsList reads back.
    ''' </summary>
    Private Sub SaveRemoveWordsList()
        Try
            Using m_Writer As New StreamWriter(Application.StartupPath & "\rwords.txt", False)
                Dim i As Short

                ' The loop counter is a Short, so a list longer than 32,767 items overflows and the
                ' Catch ends the save with a message.
                For i = 0 To lvWordExcludeList.Items.Count - 1
                    m_Writer.WriteLine(lvWordExcludeList.Items(i).Text)
                Next

            End Using

        Catch ex As Exception
            MsgBox("The word list could not be saved: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the domain list to rdomains.txt in the same one-item-per-line format that
    ''' LoadDomainList reads.
    ''' </summary>
    Private Sub SaveDomainList()
        Try
            Using m_Writer As New StreamWriter(Application.StartupPath & "\rdomains.txt", False)
                Dim i As Short

                For i = 0 To lvDomainExludeList.Items.Count - 1
                    m_Writer.WriteLine(lvDomainExludeList.Items(i).Text)
                Next

            End Using

        Catch ex As Exception
            MsgBox("The domain list could not be saved: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike LoadRemoveWordsList, this does not clear the list first, so each call appends to the
    ''' rows already present.
    ''' </summary>
    Private Sub LoadDomainList()
        Try
            If Not (File.Exists(Application.StartupPath & "\rdomains.txt")) Then Exit Sub


            Dim m_Reader As StreamReader
            m_Reader = New StreamReader(Application.StartupPath & "\rdomains.txt", False)

            Dim lstItem As ListViewItem

            While m_Reader.Peek() <> -1
                lstItem = New System.Windows.Forms.ListViewItem
                lstItem.Text = m_Reader.ReadLine
                lstItem.ImageIndex = 12
                lvDomainExludeList.Items.Add(lstItem)
                Application.DoEvents()
            End While

            m_Reader.Close()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Flow: pick a file, stage every line in TempAddressFile, then let frmImport set the import
    ''' fields. Next, record an AddressFileInfo in RemoveAddressFiles and have ProccessRemoveList
    ''' replace its line count with the valid-address count. A row is added to
    ''' lvDontSendAddressFiles only when that count is above 0; otherwise the entry is dropped again.
    ''' </summary>
    Private Sub OpenRemoveList()

        Dim m_Reader As StreamReader

        Dim lLineCount As Long
        Dim nfo As New AddressFileInfo

        Dim sFullPathName As String

        ' The last folder used is kept in the registry. "c:\" is the starting folder the first
        ' time.
        Dim sStartDir As String = GetRegistrySetting("EasyEmailSender", "Settings", "RemoveListFolderStartDir", "c:\")
        Try
            OpenFileDialog1.Title = "Open Email Address File"
            OpenFileDialog1.Filter = "Text|*.txt|Comma Separated|*.csv|All|*.*"
            ' Cleared so that a cancelled dialog leaves an empty name, which fails File.Exists
            ' below instead of reusing the previous path.
            OpenFileDialog1.FileName = ""

            OpenFileDialog1.InitialDirectory = sStartDir
            OpenFileDialog1.ShowDialog()


            sFullPathName = OpenFileDialog1.FileName
            If Not (File.Exists(sFullPathName)) Then Exit Sub


            sStartDir = System.IO.Path.GetDirectoryName(sFullPathName)
            ' The folder is saved as soon as a real file is chosen, even if the import is later
            ' abandoned.
            SaveRegistrySetting("EasyEmailSender", "Settings", "RemoveListFolderStartDir", sStartDir)

            ' Cleared so records from a previously opened file cannot mix with this one.
            TempAddressFile.Clear()

            nfo.ImportFilePath = sFullPathName


            Me.Cursor = Cursors.WaitCursor

            m_Reader = New StreamReader(sFullPathName, False)
            Dim rec As EmailRecord

            While m_Reader.Peek() <> -1
                rec = New EmailRecord
                rec.EmailAddress = ""
                rec.Comments = ""
                rec.MxServer = ""
                rec.SessionLog = ""
                rec.ValidAddress = False
                ' Only the raw line is kept here. The address is pulled out later by the Proccess
                ' routine according to the record type.
                rec.RawAddressRecord = m_Reader.ReadLine

                TempAddressFile.Add(rec)
                ' Total lines read, valid or not. It becomes the entry's starting EmailRecords
                ' before the Proccess routine overwrites it.
                lLineCount += 1
            End While
            m_Reader.Close()

            Me.Cursor = Cursors.Default


            Dim frImport As frmImport = New frmImport
            frImport.frm = Me
            ' The dialog is given this form. The import fields copied below are read only after it
            ' closes.
            frImport.ShowDialog()

            ' Also true for an empty file, since no lines were staged, so no entry is created.
            If TempAddressFile.Count = 0 Then Exit Sub

            nfo.FirstRowContainsFeildNames = FirstRowContainsFeildNames
            nfo.Delimiter = Delimiter
            nfo.EmailRecords = lLineCount
            nfo.TextQualifier = TextQualifier
            nfo.VerifyColumnIndex = VerifyColumnIndex
            nfo.ImportFileRecType = ImportFileRecType

            RemoveAddressFiles.Add(nfo)

            ' Passes the index of the entry just added. Example: with two remove lists already
            ' loaded, this one is index 2. If its file has 5 lines and 3 of them pass
            ' IsEMailAddress, EmailRecords for index 2 goes from 5 to 3.
            Call ProccessRemoveList(RemoveAddressFiles.Count - 1)
            If RemoveAddressFiles(RemoveAddressFiles.Count - 1).EmailRecords = 0 Then
                RemoveAddressFiles.RemoveAt(RemoveAddressFiles.Count - 1)
                MsgBox("No valid email addresses could be extracted from the text file!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim lstItem As New ListViewItem
            lstItem.Text = sFullPathName
            lstItem.SubItems.Add(Me.GetFileTypeDescription(ImportFileRecType))
            lstItem.SubItems.Add(nfo.EmailRecords.ToString)
            lstItem.ImageIndex = 11
            lvDontSendAddressFiles.Items.Add(lstItem)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Counts the valid addresses in the newest staged file and stores the count in
    ''' RemoveAddressFiles(ListIndex). It switches on the form-level ImportFileRecType and other
    ''' import fields, not on the entry's stored copies, so it is only correct right after the
    ''' import dialog. Under On Error Resume Next, a failing statement is skipped. For example, a
    ''' delimited row with too few fields keeps the empty address it was created with.
    ''' </summary>
    Private Sub ProccessRemoveList(ByVal ListIndex As Int16)
        Dim rCount As Long = 0
        Dim i As Long
        Dim sCommas() As String
        Dim sLine As String
        Dim j As Integer
        On Error Resume Next

        Select Case ImportFileRecType
            ' The whole raw line is the candidate address, untrimmed.
            Case RecordType.ONE_ADDRESS_PER_LINE
                For i = 0 To TempAddressFile.Count - 1
                    TempAddressFile.Item(i).EmailAddress = TempAddressFile.Item(i).RawAddressRecord
                    If IsEMailAddress(TempAddressFile.Item(i).EmailAddress, "") Then
                        rCount += 1
                    End If
                Next
                RemoveAddressFiles(ListIndex).EmailRecords = rCount

            Case RecordType.DELIMITED
                For i = 0 To TempAddressFile.Count - 1
                    sCommas = Split(TempAddressFile.Item(i).RawAddressRecord, Delimiter)
                    ' The header row is flagged Finished but still tested below, so it adds to the
                    ' count only if its column text passes IsEMailAddress.
                    If FirstRowContainsFeildNames = True And i = 0 Then
                        TempAddressFile.Item(i).Finished = True
                    End If

                    If TextQualifier <> "" Then
                        TempAddressFile.Item(i).EmailAddress = Replace(sCommas(VerifyColumnIndex), TextQualifier, "", , sCommas(VerifyColumnIndex).Length)
                    Else
                        TempAddressFile.Item(i).EmailAddress = sCommas(VerifyColumnIndex)
                    End If
                    If IsEMailAddress(TempAddressFile.Item(i).EmailAddress, "") Then
                        rCount += 1
                    End If
                Next
                RemoveAddressFiles(ListIndex).EmailRecords = rCount

            Case RecordType.PLAIN_TEXT
                TempAddressFile.Clear()

                Dim m_Reader As StreamReader
                m_Reader = New StreamReader(RemoveAddressFiles(ListIndex).ImportFilePath.ToString, False)

                While m_Reader.Peek() <> -1
                    sLine = m_Reader.ReadLine

                    sCommas = Split(sLine, " ")
                    For j = 0 To sCommas.Length - 1
                        If IsEMailAddress(sCommas(j), "") Then
                            rCount += 1
                        End If
                    Next
                End While

                m_Reader.Close()
                RemoveAddressFiles(ListIndex).EmailRecords = rCount

            ' Each raw line goes through GetEmailFromMailListRecord, and only its result is
            ' tested.
            Case RecordType.MAIL_LIST_FORMAT
                For i = 0 To TempAddressFile.Count - 1
                    TempAddressFile.Item(i).EmailAddress = GetEmailFromMailListRecord(TempAddressFile.Item(i).RawAddressRecord)

                    If IsEMailAddress(TempAddressFile.Item(i).EmailAddress, "") Then
                        rCount += 1
                    End If

                Next
                RemoveAddressFiles(ListIndex).EmailRecords = rCount


        End Select


    End Sub


    ''' <summary>
    ''' The same flow as OpenRemoveList, but the result goes to SendAddressFiles and lvAddressFiles,
    ''' with its own registry key for the start folder and image index 0.
    ''' </summary>
    Private Sub OpenRecipList()

        Dim m_Reader As StreamReader

        Dim lLineCount As Long
        Dim nfo As New AddressFileInfo

        Dim sFullPathName As String

        Dim sStartDir As String = GetRegistrySetting("EasyEmailSender", "Settings", "RecipListFolderStartDir", "c:\")
        Try
            OpenFileDialog1.Title = "Open Email Address File"
            OpenFileDialog1.Filter = "Text|*.txt|Comma Separated|*.csv|All|*.*"
            OpenFileDialog1.FileName = ""

            OpenFileDialog1.InitialDirectory = sStartDir
            OpenFileDialog1.ShowDialog()


            sFullPathName = OpenFileDialog1.FileName
            If Not (File.Exists(sFullPathName)) Then Exit Sub


            sStartDir = System.IO.Path.GetDirectoryName(sFullPathName)
            SaveRegistrySetting("EasyEmailSender", "Settings", "RecipListFolderStartDir", sStartDir)

            TempAddressFile.Clear()

            nfo.ImportFilePath = sFullPathName


            Me.Cursor = Cursors.WaitCursor

            m_Reader = New StreamReader(sFullPathName, False)
            Dim rec As EmailRecord

            While m_Reader.Peek() <> -1
                rec = New EmailRecord
                rec.EmailAddress = ""
                rec.Comments = ""
                rec.MxServer = ""
                rec.SessionLog = ""
                rec.ValidAddress = False
                rec.RawAddressRecord = m_Reader.ReadLine

                TempAddressFile.Add(rec)
                lLineCount += 1
            End While
            m_Reader.Close()

            Me.Cursor = Cursors.Default


            Dim frImport As frmImport = New frmImport
            frImport.frm = Me
            frImport.ShowDialog()

            If TempAddressFile.Count = 0 Then Exit Sub

            nfo.FirstRowContainsFeildNames = FirstRowContainsFeildNames
            nfo.Delimiter = Delimiter
            nfo.EmailRecords = lLineCount
            nfo.TextQualifier = TextQualifier
            nfo.VerifyColumnIndex = VerifyColumnIndex
            nfo.ImportFileRecType = ImportFileRecType

            SendAddressFiles.Add(nfo)

            ' As in OpenRemoveList, the entry's line count is replaced by the number of addresses
            ' that pass IsEMailAddress, and a count of 0 drops the entry before a row is added.
            Call ProccessRecipList(SendAddressFiles.Count - 1)
            If SendAddressFiles(SendAddressFiles.Count - 1).EmailRecords = 0 Then
                SendAddressFiles.RemoveAt(SendAddressFiles.Count - 1)
                MsgBox("No valid email addresses could be extracted from the text file!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim lstItem As New ListViewItem
            lstItem.Text = sFullPathName
            lstItem.SubItems.Add(Me.GetFileTypeDescription(ImportFileRecType))
            lstItem.SubItems.Add(nfo.EmailRecords.ToString)
            lstItem.ImageIndex = 0
            lvAddressFiles.Items.Add(lstItem)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ProccessRemoveList but writes to SendAddressFiles. A parsing change made in one
    ''' should be made in the other, or counts for the two list types will disagree.
    ''' </summary>
    Private Sub ProccessRecipList(ByVal ListIndex As Int16)
        Dim rCount As Long = 0
        Dim i As Long
        Dim sCommas() As String
        Dim sLine As String
        Dim j As Integer
        On Error Resume Next

        Select Case ImportFileRecType
            Case RecordType.ONE_ADDRESS_PER_LINE
                For i = 0 To TempAddressFile.Count - 1
                    TempAddressFile.Item(i).EmailAddress = TempAddressFile.Item(i).RawAddressRecord
                    If IsEMailAddress(TempAddressFile.Item(i).EmailAddress, "") Then
                        rCount += 1
                    End If
                Next
                SendAddressFiles(ListIndex).EmailRecords = rCount

            Case RecordType.DELIMITED
                For i = 0 To TempAddressFile.Count - 1
                    sCommas = Split(TempAddressFile.Item(i).RawAddressRecord, Delimiter)
                    If FirstRowContainsFeildNames = True And i = 0 Then
                        TempAddressFile.Item(i).Finished = True
                    End If

                    If TextQualifier <> "" Then
                        TempAddressFile.Item(i).EmailAddress = Replace(sCommas(VerifyColumnIndex), TextQualifier, "", , sCommas(VerifyColumnIndex).Length)
                    Else
                        TempAddressFile.Item(i).EmailAddress = sCommas(VerifyColumnIndex)
                    End If
                    If IsEMailAddress(TempAddressFile.Item(i).EmailAddress, "") Then
                        rCount += 1
                    End If
                Next
                SendAddressFiles(ListIndex).EmailRecords = rCount

            Case RecordType.PLAIN_TEXT
                TempAddressFile.Clear()

                Dim m_Reader As StreamReader
                m_Reader = New StreamReader(SendAddressFiles(ListIndex).ImportFilePath.ToString, False)

                While m_Reader.Peek() <> -1
                    sLine = m_Reader.ReadLine

                    sCommas = Split(sLine, " ")
                    For j = 0 To sCommas.Length - 1
                        If IsEMailAddress(sCommas(j), "") Then
                            rCount += 1
                        End If
                    Next
                End While

                m_Reader.Close()
                SendAddressFiles(ListIndex).EmailRecords = rCount

            Case RecordType.MAIL_LIST_FORMAT
                For i = 0 To TempAddressFile.Count - 1
                    TempAddressFile.Item(i).EmailAddress = GetEmailFromMailListRecord(TempAddressFile.Item(i).RawAddressRecord)

                    If IsEMailAddress(TempAddressFile.Item(i).EmailAddress, "") Then
                        rCount += 1
                    End If

                Next
                SendAddressFiles(ListIndex).EmailRecords = rCount


        End Select

    End Sub

    ''' <summary>
    ''' Supplies the type column text for both list views. A value not matched by any Case returns
    ''' Nothing, the default for a String function.
    ''' </summary>
    Private Function GetFileTypeDescription(ByVal RecType As RecordType) As String

        On Error Resume Next

        Select Case RecType
            Case RecordType.DELIMITED
                GetFileTypeDescription = "Delimited"
            Case RecordType.MAIL_LIST_FORMAT
                GetFileTypeDescription = "Mail List"
            Case RecordType.ONE_ADDRESS_PER_LINE
                GetFileTypeDescription = "One Address Per Line"
            Case RecordType.PLAIN_TEXT
                GetFileTypeDescription = "Text"

        End Select

    End Function

    ''' <summary>
    ''' Asks for one line of text; an empty answer is refused with sEmptyMessage and gives "".
    ''' </summary>
    Private Function AskForEntry(ByVal sPrompt As String, ByVal sTitle As String, ByVal sEmptyMessage As String) As String
        Dim sEntry As String = Trim(InputBox(sPrompt, sTitle))
        If sEntry = "" Then MsgBox(sEmptyMessage, MsgBoxStyle.Exclamation)
        Return sEntry
    End Function

    ''' <summary>
    ''' Asks for an email address and adds it to lv; an empty or invalid address is refused with a
    ''' message that gives IsEMailAddress's reason.
    ''' </summary>
    Private Sub AddTypedAddress(ByVal lv As ListView, ByVal cmdRemove As Control, ByVal sTitle As String, ByVal nImage As Integer)
        Dim sReason As String = ""
        Dim sAddress As String = AskForEntry("Enter the email address:", sTitle, "Please enter an email address!")
        If sAddress = "" Then Exit Sub
        If Not IsEMailAddress(sAddress, sReason) Then
            MsgBox("Invalid email address: " & sReason & "!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        lv.Items.Add(sAddress, nImage)
        cmdRemove.Enabled = True
    End Sub

    ''' <summary>
    ''' Asks for a word or domain and adds it to the exclusion list lv; False when the answer was empty.
    ''' </summary>
    Private Function AddExcludeEntry(ByVal lv As ListView, ByVal cmdRemove As Control, ByVal sPrompt As String, ByVal sTitle As String, ByVal sEmptyMessage As String) As Boolean
        Dim sEntry As String = AskForEntry(sPrompt, sTitle, sEmptyMessage)
        If sEntry = "" Then Return False
        lv.Items.Add(sEntry, 12)
        cmdRemove.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Removes the selected rows of lv (nothing when none is selected) and leaves cmdRemove enabled
    ''' only while rows remain.
    ''' </summary>
    Private Sub RemoveSelectedItems(ByVal lv As ListView, ByVal cmdRemove As Control)
        For i As Integer = lv.SelectedItems.Count - 1 To 0 Step -1
            lv.Items.Remove(lv.SelectedItems(i))
        Next
        cmdRemove.Enabled = lv.Items.Count > 0
    End Sub

    ''' <summary>
    ''' Removes the selected file row of lv together with its import settings in Files.
    ''' </summary>
    Private Sub RemoveSelectedFile(ByVal lv As ListView, ByVal Files As ArrayList, ByVal cmdRemove As Control)
        For Each lstItem As ListViewItem In lv.SelectedItems
            For Each nfo As AddressFileInfo In Files
                If nfo.ImportFilePath = lstItem.Text Then
                    Files.Remove(nfo)
                    Exit For
                End If
            Next
        Next
        RemoveSelectedItems(lv, cmdRemove)
    End Sub

    Private Sub cmdAddIndividualAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddIndividualAddress.Click
        AddTypedAddress(lvIndividualAddresses, cmdRemoveIndividualAddress, "Add Recipient", 0)
    End Sub

    Private Sub cmdRemoveIndividualAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveIndividualAddress.Click
        RemoveSelectedItems(lvIndividualAddresses, cmdRemoveIndividualAddress)
    End Sub

    Private Sub cmdAddAddressFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAddressFile.Click
        OpenRecipList()
        cmdRemoveAddressFile.Enabled = lvAddressFiles.Items.Count > 0
    End Sub

    Private Sub cmdRemoveAddressFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveAddressFile.Click
        RemoveSelectedFile(lvAddressFiles, SendAddressFiles, cmdRemoveAddressFile)
    End Sub

    Private Sub cmdAddToDontSendIndList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToDontSendIndList.Click
        AddTypedAddress(lvDontSendIndAddresses, cmdRemoveFromDontSendIndList, "Add Address Not To Send To", 11)
    End Sub

    Private Sub cmdRemoveFromDontSendIndList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveFromDontSendIndList.Click
        RemoveSelectedItems(lvDontSendIndAddresses, cmdRemoveFromDontSendIndList)
    End Sub

    Private Sub cmdAddToDontSendList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToDontSendList.Click
        OpenRemoveList()
        cmdRemoveFromDontSendList.Enabled = lvDontSendAddressFiles.Items.Count > 0
    End Sub

    Private Sub cmdRemoveFromDontSendList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveFromDontSendList.Click
        RemoveSelectedFile(lvDontSendAddressFiles, RemoveAddressFiles, cmdRemoveFromDontSendList)
    End Sub

    Private Sub cmdAddWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddWord.Click
        If AddExcludeEntry(lvWordExcludeList, cmdRemoveWord, "Enter the word or phrase to exclude:", "Add Word / Phrase", "Please enter a word or phrase!") Then SaveRemoveWordsList()
    End Sub

    Private Sub cmdRemoveWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveWord.Click
        RemoveSelectedItems(lvWordExcludeList, cmdRemoveWord)
        SaveRemoveWordsList()
    End Sub

    Private Sub cmdAddDomain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddDomain.Click
        If AddExcludeEntry(lvDomainExludeList, cmdRemoveDomain, "Enter the domain or top level domain to exclude:", "Add Domain", "Please enter a domain!") Then SaveDomainList()
    End Sub

    Private Sub cmdRemoveDomain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveDomain.Click
        RemoveSelectedItems(lvDomainExludeList, cmdRemoveDomain)
        SaveDomainList()
    End Sub

    ''' <summary>
    ''' Steps back one page, the mirror of cmdNext_Click: from the send page back to the message
    ''' form, which stands between pages 2 and 3.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        On Error Resume Next

        Select Case XtraTabControl1.SelectedTabPageIndex
            Case 1
                XtraTabControl1.SelectedTabPageIndex = 0
                cmdBack.Enabled = False
            Case 2
                XtraTabControl1.SelectedTabPageIndex = 1
            Case 3
                Me.Visible = False
                fMessage.Show()
                XtraTabControl1.SelectedTabPageIndex = 2
                cmdNext.Enabled = True
                cmdSendMail.Enabled = False
        End Select
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ContextMenuStripHelp.Show(cmdHelp, New Point(0, cmdHelp.Height))
    End Sub

    Private Sub cmdTools_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTools.Click
        ContextMenuStripTools.Show(cmdTools, New Point(0, cmdTools.Height))
    End Sub

    Private Sub cmdSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSettings.Click
        ContextMenuStripSettings.Show(cmdSettings, New Point(0, cmdSettings.Height))
    End Sub

    Private Sub TipsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipsToolStripMenuItem.Click
        Dim frm As New frmTips
        frm.Show()
    End Sub

    ''' <summary>
    ''' The flag is set before ResetForm runs.
    ''' </summary>
    Private Sub CancelSending()
        On Error Resume Next

        m_bcancel = True
        Call ResetForm()
    End Sub

End Class
