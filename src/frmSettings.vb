Option Compare Text
Imports System.Text
Imports System.ComponentModel
''' <summary>
''' Load fills the charset list. The first Activated copies the registry into the controls. Save
''' checks the form, then writes every control back under the EasyEmailSender Settings section. The
''' event handlers keep dependent controls enabled, cleared or fixed as the sending method,
''' authentication and DNS options change.
''' </summary>
Public Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    Dim Dns As DnsQuery = New DnsQuery
    ''' <summary>
    ''' InitCharset fills this table with 28 rows (0 to 27). Column 0 is the display name shown in
    ''' lstCharset, and column 1 is the header name compared with the system default. Row order is
    ''' list order, and the saved Charset value is a row index, so reordering rows changes what
    ''' stored values mean.
    ''' </summary>
    Dim m_arCharset(27, 1) As String
    ''' <summary>
    ''' Set by the first Activated so LoadSettings runs only once. Activated fires again whenever
    ''' the form regains focus, such as after a MsgBox closes, and reloading then would overwrite
    ''' the user's unsaved edits.
    ''' </summary>
    Dim FormLoaded As Boolean = False

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Checks run in this order: DNS, log folder, then relay settings. The first failure shows a
    ''' message and returns False, so the form stays open. Only relay failures switch to the SMTP
    ''' tab (index 1) and focus the empty box.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        On Error Resume Next

        ' Only the box belonging to the checked DNS option has to be filled; the other may stay
        ' empty.
        If optAutoDetect.Checked = True Then
            If txtAutoDetectDnsServer.Text = "" Then
                MsgBox("Please select a dns server")
                Return False
            End If
        End If

        If optUseThisDnsSvr.Checked = True Then
            If txtUseThisDnsServer.Text = "" Then
                MsgBox("Please select a dns server")
                Return False
            End If
        End If

        If chkSaveLogs.Checked = True Then
            If txtLogPath.Text.Length = 0 Then
                MsgBox("Please enter a path to save the session logs to.", MsgBoxStyle.OkOnly)
                Return False
            End If
        End If

        ' Index 1 is "SMTP Relay" in the designer item list. Direct send (index 0) needs no server
        ' or login, so these checks are skipped for it.
        If cboSendingMethod.SelectedIndex = 1 Then
            If textServer.Text = "" Then
                MsgBox("Please enter an mail server address!", MsgBoxStyle.Information)
                XtraTabControl1.SelectedTabPageIndex = 1
                textServer.Select()
                Return False
            End If
            If chkAuth.Checked = True Then
                If textUser.Text = "" Then
                    MsgBox("Please enter the username that is required to authenticate with the mail server!", MsgBoxStyle.Information)
                    XtraTabControl1.SelectedTabPageIndex = 1
                    textUser.Select()
                    Return False
                End If
                If textPassword.Text = "" Then
                    MsgBox("Please enter the password that is required to authenticate with the mail server!", MsgBoxStyle.Information)
                    XtraTabControl1.SelectedTabPageIndex = 1
                    textPassword.Select()
                    Return False
                End If
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes every control through VB's SaveSetting, which stores strings under the current user's
    ''' registry key for this app and section. Booleans become "True" or "False", and LoadSettings
    ''' converts them back. The charset is stored as the list index, not the header name, and the
    ''' password encrypted by ProtectSetting.
    ''' </summary>
    Private Sub SaveSettings()
        On Error Resume Next

        SaveSetting("EasyEmailSender", "Settings", "SendingMethod", cboSendingMethod.SelectedIndex)
        SaveSetting("EasyEmailSender", "Settings", "TestMode", chkTestMode.Checked)
        SaveSetting("EasyEmailSender", "Settings", "SaveLogs", chkSaveLogs.Checked)
        SaveSetting("EasyEmailSender", "Settings", "LogPath", txtLogPath.Text)
        SaveSetting("EasyEmailSender", "Settings", "Charset", lstCharset.SelectedIndex)
        SaveSetting("EasyEmailSender", "Settings", "Server", textServer.Text)
        SaveSetting("EasyEmailSender", "Settings", "Port", numPortNumber.Value)
        SaveSetting("EasyEmailSender", "Settings", "SmtpAuth", chkAuth.Checked)
        SaveSetting("EasyEmailSender", "Settings", "Username", textUser.Text)
        SaveSetting("EasyEmailSender", "Settings", "Password", ProtectSetting(textPassword.Text))
        SaveSetting("EasyEmailSender", "Settings", "UseSSLConnection", chkSSL.Checked)
        ' AutoDetect is stored as "yes" or "no", and LoadSettings tests it against "yes".
        If optAutoDetect.Checked = True Then
            SaveSetting("EasyEmailSender", "Settings", "AutoDetect", "yes")
        Else
            SaveSetting("EasyEmailSender", "Settings", "AutoDetect", "no")
        End If
        SaveSetting("EasyEmailSender", "Settings", "AutoDnsServer", txtAutoDetectDnsServer.Text)
        SaveSetting("EasyEmailSender", "Settings", "AltDnsServer", txtUseThisDnsServer.Text)
        ' Both timeouts are saved from the Text of their spin boxes, so they come back as the same
        ' number strings that LoadSettings assigns to Text.
        SaveSetting("EasyEmailSender", "Settings", "TimeOut", TimeOutSetting.Text)
        SaveSetting("EasyEmailSender", "Settings", "SmtpTo", SmtpTimeOut.Text)
        ' Threads is written only for direct send. In relay mode the spin box is forced to 1, so
        ' skipping the write keeps the last direct-send count, which the sending-method handler
        ' reloads.
        If cboSendingMethod.SelectedIndex = 0 Then
            SaveSetting("EasyEmailSender", "Settings", "Threads", ThreadsToUse.Value)
        End If

    End Sub

    ''' <summary>
    ''' On Error Resume Next means a stored value that fails to convert, or is out of range, leaves
    ''' its control unchanged and loading carries on with the next line.
    ''' </summary>
    Private Sub LoadSettings()
        On Error Resume Next

        ' This must come first. Changing the index fires cboSendingMethod_SelectedIndexChanged,
        ' which clears the relay fields, sets port 25 and, for direct send, reloads Threads. The
        ' lines below then assign the stored values after those defaults.
        cboSendingMethod.SelectedIndex = GetSetting("EasyEmailSender", "Settings", "SendingMethod", "0")
        ' With no stored port, the default "" cannot convert to Decimal, so this line is skipped
        ' and the port stays at 25 from the designer or the handler above.
        numPortNumber.Value = GetSetting("EasyEmailSender", "Settings", "Port", "")
        chkTestMode.Checked = GetSetting("EasyEmailSender", "Settings", "TestMode", "False")
        chkSaveLogs.Checked = GetSetting("EasyEmailSender", "Settings", "SaveLogs", "False")
        txtLogPath.Text = GetSetting("EasyEmailSender", "Settings", "LogPath", "")
        ' This replaces the selection InitCharset chose. With no stored value, index 27, Western
        ' European(Windows), is selected.
        lstCharset.SelectedIndex = GetSetting("EasyEmailSender", "Settings", "Charset", "27")
        textServer.Text = GetSetting("EasyEmailSender", "Settings", "Server", "")
        ' This is set before the credentials. Turning it on only makes its handler enable fields,
        ' and the username and password are assigned afterwards either way.
        chkAuth.Checked = GetSetting("EasyEmailSender", "Settings", "SmtpAuth", "False")
        textUser.Text = GetSetting("EasyEmailSender", "Settings", "Username", "")
        textPassword.Text = UnprotectSetting(GetSetting("EasyEmailSender", "Settings", "Password", ""))
        chkSSL.Checked = GetSetting("EasyEmailSender", "Settings", "UseSSLConnection", "False")
        ' On a first run no value exists, so the "yes" default selects auto-detect. Checking
        ' optAutoDetect fires its handler, which queries the default name server, and the line
        ' after next then puts the stored server into that box.
        If GetSetting("EasyEmailSender", "Settings", "AutoDetect", "yes") = "yes" Then
            optAutoDetect.Checked = True
            txtUseThisDnsServer.Enabled = False
            txtAutoDetectDnsServer.Text = GetSetting("EasyEmailSender", "Settings", "AutoDnsServer", "")
        Else
            optUseThisDnsSvr.Checked = True
            txtUseThisDnsServer.Text = GetSetting("EasyEmailSender", "Settings", "AltDnsServer", "")
        End If
        ' The defaults are 5 for the DNS timeout and 30 for SMTP, both inside the designer range
        ' of 1 to 200.
        TimeOutSetting.Text = GetSetting("EasyEmailSender", "Settings", "TimeOut", "5")
        SmtpTimeOut.Text = GetSetting("EasyEmailSender", "Settings", "SmtpTo", "30")

        ' This mirrors SaveSettings; relay mode keeps the 1 set by the sending-method handler.
        If cboSendingMethod.SelectedIndex = 0 Then
            ThreadsToUse.Value = GetSetting("EasyEmailSender", "Settings", "Threads", "50")
        End If

    End Sub

    ''' <summary>
    ''' Builds the table and the list, then preselects the row whose header name matches
    ''' Encoding.Default.HeaderName, ignoring case. For example, a system default of "windows-1252"
    ''' matches "Windows-1252" at row 27, so index 27 is selected. With no match, index 25 stays
    ''' selected, and if several rows matched the last one would win.
    ''' </summary>
    Private Sub InitCharset()
        Dim lIndex As Integer = 0
        Dim sDefaultCharset As String = System.Text.Encoding.Default.HeaderName
        On Error Resume Next

        m_arCharset(lIndex, 0) = "Arabic(Windows)"
        m_arCharset(lIndex, 1) = "windows-1256"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Baltic(ISO)"
        m_arCharset(lIndex, 1) = "iso-8859-4"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Baltic(Windows)"
        m_arCharset(lIndex, 1) = "windows-1257"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Central Euporean(ISO)"
        m_arCharset(lIndex, 1) = "iso-8859-2"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Central Euporean(Windows)"
        m_arCharset(lIndex, 1) = "windows-1250"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Chinese Simplified(GB18030)"
        m_arCharset(lIndex, 1) = "GB18030"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Chinese Simplified(GB2312)"
        m_arCharset(lIndex, 1) = "gb2312"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Chinese Simplified(HZ)"
        m_arCharset(lIndex, 1) = "hz-gb-2312"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Chinese Traditional(Big5)"
        m_arCharset(lIndex, 1) = "big5"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Cyrillic(ISO)"
        m_arCharset(lIndex, 1) = "iso-8859-5"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Cyrillic(KOI8-R)"
        m_arCharset(lIndex, 1) = "koi8-r"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Cyrillic(KOI8-U)"
        m_arCharset(lIndex, 1) = "koi8-u"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Cyrillic(Windows)"
        m_arCharset(lIndex, 1) = "windows-1251"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Greek(ISO)"
        m_arCharset(lIndex, 1) = "iso-8859-7"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Greek(Windows)"
        m_arCharset(lIndex, 1) = "windows-1253"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Hebrew(Windows)"
        m_arCharset(lIndex, 1) = "windows-1255"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Japanese(JIS)"
        m_arCharset(lIndex, 1) = "iso-2022-jp"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Korean"
        m_arCharset(lIndex, 1) = "ks_c_5601-1987"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Korean(EUC)"
        m_arCharset(lIndex, 1) = "euc-kr"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Latin 9(ISO)"
        m_arCharset(lIndex, 1) = "iso-8859-15"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Thai(Windows)"
        m_arCharset(lIndex, 1) = "windows-874"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Turkish(ISO)"
        m_arCharset(lIndex, 1) = "iso-8859-9"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Turkish(Windows)"
        m_arCharset(lIndex, 1) = "windows-1254"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Unicode(UTF-7)"
        m_arCharset(lIndex, 1) = "utf-7"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Unicode(UTF-8)"
        m_arCharset(lIndex, 1) = "utf-8"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Vietnames(Windows)"
        m_arCharset(lIndex, 1) = "windows-1258"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Western European(ISO)"
        m_arCharset(lIndex, 1) = "iso-8859-1"
        lIndex = lIndex + 1
        m_arCharset(lIndex, 0) = "Western European(Windows)"
        m_arCharset(lIndex, 1) = "Windows-1252"
        lIndex = lIndex + 1

        ' lIndex is 28 after the last row, so the loop covers rows 0 to 27.
        Dim lCurrent As Integer = 25
        Dim i As Integer = 0
        For i = 0 To lIndex - 1
            lstCharset.Items.Add(m_arCharset(i, 0))

            If String.Compare(m_arCharset(i, 1), sDefaultCharset, True) = 0 Then
                lCurrent = i
            End If
        Next

        lstCharset.SelectedIndex = lCurrent

    End Sub

    Private Sub frmSettings_Activated(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles MyBase.Activated
        If FormLoaded = False Then
            FormLoaded = True
            ' Load always fires before the first Activated, so InitCharset has filled lstCharset
            ' before LoadSettings sets its index.
            LoadSettings()
        End If
    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        InitCharset()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdSave.Click
        ' A failed check keeps the form open with the user's edits; the settings are written and
        ' the form closed only when the check passes.
        If ValidateForm() Then
            SaveSettings()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Cancel closes without writing, so the registry keeps the last saved values.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fires on user changes and on the assignment in LoadSettings. Direct send (0) clears and
    ''' locks the relay server, login and SSL, fixes the port at 25 and reloads the stored thread
    ''' count (50 when none is stored). Relay (1) unlocks those fields, pins threads at 1 and turns
    ''' test mode off.
    ''' </summary>
    Private Sub cboSendingMethod_SelectedIndexChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cboSendingMethod.SelectedIndexChanged
        On Error Resume Next

        If cboSendingMethod.SelectedIndex = 0 Then
            textServer.Text = ""
            textServer.Enabled = False
            textPassword.Text = ""
            textPassword.Enabled = False
            textUser.Text = ""
            textUser.Enabled = False
            chkSSL.Checked = False
            chkSSL.Enabled = False
            ' The count is read from the registry rather than kept from the spin box, because
            ' relay mode has already overwritten the spin box with 1.
            ThreadsToUse.Value = GetSetting("EasyEmailSender", "Settings", "Threads", "50")
            ThreadsToUse.Enabled = True
            chkAuth.Checked = False
            chkAuth.Enabled = False
            chkTestMode.Enabled = True
            numPortNumber.Value = 25
            numPortNumber.Enabled = False
        Else
            textServer.Enabled = True
            textPassword.Enabled = True
            textUser.Enabled = True
            chkSSL.Enabled = True
            ThreadsToUse.Value = 1
            ThreadsToUse.Enabled = False
            chkAuth.Enabled = True
            chkTestMode.Checked = False
            chkTestMode.Enabled = False
            numPortNumber.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' SSL is tied to authentication here. Unchecking clears and disables the username, password
    ''' and SSL box; checking enables them again.
    ''' </summary>
    Private Sub chkAuth_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles chkAuth.CheckedChanged
        On Error Resume Next

        If chkAuth.Checked = True Then
            textPassword.Enabled = True
            textUser.Enabled = True
            chkSSL.Enabled = True
        Else
            textPassword.Text = ""
            textPassword.Enabled = False
            textUser.Text = ""
            textUser.Enabled = False
            chkSSL.Checked = False
            chkSSL.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when this option is cleared, so the query runs then as well. An
    ''' empty result from GetDefaultNS is reported as an error, and the wait cursor covers the call.
    ''' </summary>
    Private Sub optAutoDetect_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles optAutoDetect.CheckedChanged
        On Error Resume Next
        Dim QueryDns As New DnsQuery

        Cursor = Cursors.WaitCursor
        txtAutoDetectDnsServer.Text = QueryDns.GetDefaultNS
        If txtAutoDetectDnsServer.Text = "" Then
            MsgBox("Error occurred querying default Dns server!", _
                MsgBoxStyle.Critical)
        End If
        txtUseThisDnsServer.Enabled = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking. Each time, it clears and disables the auto-detect box
    ''' and enables the manual server box.
    ''' </summary>
    Private Sub optUseThisDnsSvr_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles optUseThisDnsSvr.CheckedChanged

        txtAutoDetectDnsServer.Enabled = False
        txtAutoDetectDnsServer.Text = ""
        txtUseThisDnsServer.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs the same query as the auto-detect handler. The Query button is disabled for the call
    ''' and enabled again afterwards, even when the result is empty.
    ''' </summary>
    Private Sub QueryDNSServer()
        On Error Resume Next

        cmdQueryServer.Enabled = False

        Dim QueryDns As New DnsQuery

        Cursor = Cursors.WaitCursor
        txtAutoDetectDnsServer.Text = QueryDns.GetDefaultNS
        If txtAutoDetectDnsServer.Text = "" Then
            MsgBox("Error occurred querying default Dns server!", _
                MsgBoxStyle.Critical)
        End If
        cmdQueryServer.Enabled = True
        Cursor = Cursors.Default

    End Sub

    Private Sub cmdQueryServer_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdQueryServer.Click
        QueryDNSServer()
    End Sub

    Private Sub cmdBrowseLogFolder_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cmdBrowseLogFolder.Click
        On Error Resume Next
        Dim bf As New clsBrowseForFolder
        With bf
            .StartLocation = clsBrowseForFolder.eStartLocation.Desktop
            .Style = clsBrowseForFolder.eStyle.BrowseForComputer
            .Description = "Browse For Folder..."
            .ShowDialog()
            ' In VB, <> vbNullString treats an empty string the same as Nothing, so an empty
            ' Filename leaves txtLogPath unchanged.
            If .Filename <> vbNullString Then
                ' Makes sure the path ends in a backslash: "C:\Logs" becomes "C:\Logs\", while
                ' "C:\" is kept as it is.
                If .Filename.EndsWith("\") Then
                    txtLogPath.Text = .Filename
                Else
                    txtLogPath.Text = .Filename & "\"
                End If
            End If
        End With
        bf = Nothing
    End Sub

End Class
