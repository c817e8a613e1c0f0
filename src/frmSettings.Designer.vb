Partial Class frmSettings
#Region " Windows Form Designer generated code "
    Inherits DevExpress.XtraEditors.XtraForm
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents chkTestMode As System.Windows.Forms.CheckBox
    Friend WithEvents cboSendingMethod As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstCharset As System.Windows.Forms.ComboBox
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ThreadsToUse As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents numPortNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SmtpTimeOut As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAuth As System.Windows.Forms.CheckBox
    Friend WithEvents chkSSL As System.Windows.Forms.CheckBox
    Friend WithEvents textPassword As System.Windows.Forms.TextBox
    Friend WithEvents textUser As System.Windows.Forms.TextBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents Server As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TimeOutSetting As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtAutoDetectDnsServer As System.Windows.Forms.TextBox
    Friend WithEvents optAutoDetect As System.Windows.Forms.RadioButton
    Friend WithEvents optUseThisDnsSvr As System.Windows.Forms.RadioButton
    Friend WithEvents txtUseThisDnsServer As System.Windows.Forms.TextBox
    Friend WithEvents cmdQueryServer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkSaveLogs As System.Windows.Forms.CheckBox
    Protected Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtLogPath As System.Windows.Forms.TextBox
    Protected WithEvents cmdBrowseLogFolder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents textServer As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.cmdBrowseLogFolder = New DevExpress.XtraEditors.SimpleButton()
        Me.chkSaveLogs = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtLogPath = New System.Windows.Forms.TextBox()
        Me.chkTestMode = New System.Windows.Forms.CheckBox()
        Me.cboSendingMethod = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstCharset = New System.Windows.Forms.ComboBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ThreadsToUse = New System.Windows.Forms.NumericUpDown()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.numPortNumber = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SmtpTimeOut = New System.Windows.Forms.NumericUpDown()
        Me.chkAuth = New System.Windows.Forms.CheckBox()
        Me.chkSSL = New System.Windows.Forms.CheckBox()
        Me.textPassword = New System.Windows.Forms.TextBox()
        Me.textUser = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.Server = New System.Windows.Forms.Label()
        Me.textServer = New System.Windows.Forms.TextBox()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.cmdQueryServer = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TimeOutSetting = New System.Windows.Forms.NumericUpDown()
        Me.txtAutoDetectDnsServer = New System.Windows.Forms.TextBox()
        Me.optAutoDetect = New System.Windows.Forms.RadioButton()
        Me.optUseThisDnsSvr = New System.Windows.Forms.RadioButton()
        Me.txtUseThisDnsServer = New System.Windows.Forms.TextBox()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.ThreadsToUse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.numPortNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmtpTimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.TimeOutSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "check.png")
        Me.ImageList1.Images.SetKeyName(3, "delete.png")
        Me.ImageList1.Images.SetKeyName(4, "add.png")
        Me.ImageList1.Images.SetKeyName(5, "delete2.png")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 250
        '
        'imageCollection2
        '
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'cmdSave
        '
        Me.cmdSave.ImageIndex = 1
        Me.cmdSave.ImageList = Me.imageCollection2
        Me.cmdSave.Location = New System.Drawing.Point(301, 264)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(78, 30)
        Me.cmdSave.TabIndex = 75
        Me.cmdSave.Text = "Save"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.ImageIndex = 3
        Me.SimpleButton1.ImageList = Me.imageCollection2
        Me.SimpleButton1.Location = New System.Drawing.Point(207, 264)
        Me.SimpleButton1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(78, 30)
        Me.SimpleButton1.TabIndex = 74
        Me.SimpleButton1.Text = "Cancel"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(4, 4)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(383, 254)
        Me.XtraTabControl1.TabIndex = 76
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.cmdBrowseLogFolder)
        Me.XtraTabPage1.Controls.Add(Me.chkSaveLogs)
        Me.XtraTabPage1.Controls.Add(Me.Label14)
        Me.XtraTabPage1.Controls.Add(Me.txtLogPath)
        Me.XtraTabPage1.Controls.Add(Me.chkTestMode)
        Me.XtraTabPage1.Controls.Add(Me.cboSendingMethod)
        Me.XtraTabPage1.Controls.Add(Me.Label1)
        Me.XtraTabPage1.Controls.Add(Me.lstCharset)
        Me.XtraTabPage1.Controls.Add(Me.label9)
        Me.XtraTabPage1.Controls.Add(Me.Label8)
        Me.XtraTabPage1.Controls.Add(Me.ThreadsToUse)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(374, 223)
        Me.XtraTabPage1.Text = "General Settings"
        '
        'cmdBrowseLogFolder
        '
        Me.cmdBrowseLogFolder.ImageIndex = 2
        Me.cmdBrowseLogFolder.ImageList = Me.imageCollection2
        Me.cmdBrowseLogFolder.Location = New System.Drawing.Point(325, 149)
        Me.cmdBrowseLogFolder.LookAndFeel.SkinName = "The Asphalt World"
        Me.cmdBrowseLogFolder.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdBrowseLogFolder.LookAndFeel.UseWindowsXPTheme = True
        Me.cmdBrowseLogFolder.Name = "cmdBrowseLogFolder"
        Me.cmdBrowseLogFolder.Size = New System.Drawing.Size(24, 24)
        Me.cmdBrowseLogFolder.TabIndex = 75
        '
        'chkSaveLogs
        '
        Me.chkSaveLogs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSaveLogs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSaveLogs.Location = New System.Drawing.Point(118, 124)
        Me.chkSaveLogs.Name = "chkSaveLogs"
        Me.chkSaveLogs.Size = New System.Drawing.Size(109, 23)
        Me.chkSaveLogs.TabIndex = 47
        Me.chkSaveLogs.Text = "Save Session Logs"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(22, 148)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 25)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Output Folder:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLogPath
        '
        Me.txtLogPath.Location = New System.Drawing.Point(118, 153)
        Me.txtLogPath.Name = "txtLogPath"
        Me.txtLogPath.Size = New System.Drawing.Size(201, 20)
        Me.txtLogPath.TabIndex = 45
        '
        'chkTestMode
        '
        Me.chkTestMode.AutoSize = True
        Me.chkTestMode.Location = New System.Drawing.Point(118, 89)
        Me.chkTestMode.Name = "chkTestMode"
        Me.chkTestMode.Size = New System.Drawing.Size(200, 17)
        Me.chkTestMode.TabIndex = 32
        Me.chkTestMode.Text = "Test Mode (Simulates Email Sending)"
        '
        'cboSendingMethod
        '
        Me.cboSendingMethod.Items.AddRange(New Object() {"Direct Send", "SMTP Relay"})
        Me.cboSendingMethod.Location = New System.Drawing.Point(118, 53)
        Me.cboSendingMethod.Name = "cboSendingMethod"
        Me.cboSendingMethod.Size = New System.Drawing.Size(115, 21)
        Me.cboSendingMethod.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Sending Method:"
        '
        'lstCharset
        '
        Me.lstCharset.Location = New System.Drawing.Point(117, 188)
        Me.lstCharset.Name = "lstCharset"
        Me.lstCharset.Size = New System.Drawing.Size(201, 21)
        Me.lstCharset.TabIndex = 28
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(56, 191)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(54, 13)
        Me.label9.TabIndex = 29
        Me.label9.Text = "Encoding:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(63, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Threads:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ThreadsToUse
        '
        Me.ThreadsToUse.Location = New System.Drawing.Point(118, 18)
        Me.ThreadsToUse.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ThreadsToUse.Name = "ThreadsToUse"
        Me.ThreadsToUse.Size = New System.Drawing.Size(48, 20)
        Me.ThreadsToUse.TabIndex = 26
        Me.ThreadsToUse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ThreadsToUse.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.lblPort)
        Me.XtraTabPage2.Controls.Add(Me.numPortNumber)
        Me.XtraTabPage2.Controls.Add(Me.Label5)
        Me.XtraTabPage2.Controls.Add(Me.SmtpTimeOut)
        Me.XtraTabPage2.Controls.Add(Me.chkAuth)
        Me.XtraTabPage2.Controls.Add(Me.chkSSL)
        Me.XtraTabPage2.Controls.Add(Me.textPassword)
        Me.XtraTabPage2.Controls.Add(Me.textUser)
        Me.XtraTabPage2.Controls.Add(Me.label7)
        Me.XtraTabPage2.Controls.Add(Me.label6)
        Me.XtraTabPage2.Controls.Add(Me.Server)
        Me.XtraTabPage2.Controls.Add(Me.textServer)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(374, 223)
        Me.XtraTabPage2.Text = "SMTP Settings"
        '
        'lblPort
        '
        Me.lblPort.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.lblPort.AutoSize = True
        Me.lblPort.BackColor = System.Drawing.Color.Transparent
        Me.lblPort.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPort.Location = New System.Drawing.Point(89, 44)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(31, 13)
        Me.lblPort.TabIndex = 40
        Me.lblPort.Text = "Port:"
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numPortNumber
        '
        Me.numPortNumber.AccessibleDescription = ""
        Me.numPortNumber.Location = New System.Drawing.Point(121, 42)
        Me.numPortNumber.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.numPortNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPortNumber.Name = "numPortNumber"
        Me.numPortNumber.Size = New System.Drawing.Size(56, 20)
        Me.numPortNumber.TabIndex = 39
        Me.numPortNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numPortNumber.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(67, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Time out:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SmtpTimeOut
        '
        Me.SmtpTimeOut.Location = New System.Drawing.Point(121, 14)
        Me.SmtpTimeOut.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.SmtpTimeOut.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SmtpTimeOut.Name = "SmtpTimeOut"
        Me.SmtpTimeOut.Size = New System.Drawing.Size(56, 20)
        Me.SmtpTimeOut.TabIndex = 37
        Me.SmtpTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SmtpTimeOut.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkAuth
        '
        Me.chkAuth.AutoSize = True
        Me.chkAuth.Location = New System.Drawing.Point(121, 114)
        Me.chkAuth.Name = "chkAuth"
        Me.chkAuth.Size = New System.Drawing.Size(188, 17)
        Me.chkAuth.TabIndex = 33
        Me.chkAuth.Text = "My server requires authentication"
        '
        'chkSSL
        '
        Me.chkSSL.AutoSize = True
        Me.chkSSL.Location = New System.Drawing.Point(121, 200)
        Me.chkSSL.Name = "chkSSL"
        Me.chkSSL.Size = New System.Drawing.Size(100, 17)
        Me.chkSSL.TabIndex = 36
        Me.chkSSL.Text = "SSL Connection"
        '
        'textPassword
        '
        Me.textPassword.Location = New System.Drawing.Point(121, 172)
        Me.textPassword.Name = "textPassword"
        Me.textPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.textPassword.Size = New System.Drawing.Size(193, 20)
        Me.textPassword.TabIndex = 35
        '
        'textUser
        '
        Me.textUser.Location = New System.Drawing.Point(121, 145)
        Me.textUser.Name = "textUser"
        Me.textUser.Size = New System.Drawing.Size(193, 20)
        Me.textUser.TabIndex = 34
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(60, 172)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(57, 13)
        Me.label7.TabIndex = 31
        Me.label7.Text = "Password:"
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(60, 148)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(59, 13)
        Me.label6.TabIndex = 30
        Me.label6.Text = "Username:"
        '
        'Server
        '
        Me.Server.AutoSize = True
        Me.Server.Location = New System.Drawing.Point(74, 73)
        Me.Server.Name = "Server"
        Me.Server.Size = New System.Drawing.Size(43, 13)
        Me.Server.TabIndex = 29
        Me.Server.Text = "Server:"
        '
        'textServer
        '
        Me.textServer.Location = New System.Drawing.Point(121, 70)
        Me.textServer.Name = "textServer"
        Me.textServer.Size = New System.Drawing.Size(193, 20)
        Me.textServer.TabIndex = 32
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.cmdQueryServer)
        Me.XtraTabPage3.Controls.Add(Me.Label4)
        Me.XtraTabPage3.Controls.Add(Me.TimeOutSetting)
        Me.XtraTabPage3.Controls.Add(Me.txtAutoDetectDnsServer)
        Me.XtraTabPage3.Controls.Add(Me.optAutoDetect)
        Me.XtraTabPage3.Controls.Add(Me.optUseThisDnsSvr)
        Me.XtraTabPage3.Controls.Add(Me.txtUseThisDnsServer)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(374, 223)
        Me.XtraTabPage3.Text = "DNS Settings"
        '
        'cmdQueryServer
        '
        Me.cmdQueryServer.ImageIndex = 9
        Me.cmdQueryServer.ImageList = Me.imageCollection2
        Me.cmdQueryServer.Location = New System.Drawing.Point(272, 40)
        Me.cmdQueryServer.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.cmdQueryServer.Name = "cmdQueryServer"
        Me.cmdQueryServer.Size = New System.Drawing.Size(65, 26)
        Me.cmdQueryServer.TabIndex = 75
        Me.cmdQueryServer.Text = " Query"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(62, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Dns server time out:"
        '
        'TimeOutSetting
        '
        Me.TimeOutSetting.Location = New System.Drawing.Point(182, 167)
        Me.TimeOutSetting.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.TimeOutSetting.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TimeOutSetting.Name = "TimeOutSetting"
        Me.TimeOutSetting.Size = New System.Drawing.Size(48, 20)
        Me.TimeOutSetting.TabIndex = 13
        Me.TimeOutSetting.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeOutSetting.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtAutoDetectDnsServer
        '
        Me.txtAutoDetectDnsServer.Location = New System.Drawing.Point(65, 44)
        Me.txtAutoDetectDnsServer.Name = "txtAutoDetectDnsServer"
        Me.txtAutoDetectDnsServer.Size = New System.Drawing.Size(192, 20)
        Me.txtAutoDetectDnsServer.TabIndex = 12
        '
        'optAutoDetect
        '
        Me.optAutoDetect.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.optAutoDetect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optAutoDetect.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.optAutoDetect.Location = New System.Drawing.Point(65, 22)
        Me.optAutoDetect.Name = "optAutoDetect"
        Me.optAutoDetect.Size = New System.Drawing.Size(192, 18)
        Me.optAutoDetect.TabIndex = 11
        Me.optAutoDetect.Text = "Automatically detect Dns server"
        Me.optAutoDetect.UseVisualStyleBackColor = False
        '
        'optUseThisDnsSvr
        '
        Me.optUseThisDnsSvr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.optUseThisDnsSvr.Checked = True
        Me.optUseThisDnsSvr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optUseThisDnsSvr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.optUseThisDnsSvr.Location = New System.Drawing.Point(65, 91)
        Me.optUseThisDnsSvr.Name = "optUseThisDnsSvr"
        Me.optUseThisDnsSvr.Size = New System.Drawing.Size(136, 17)
        Me.optUseThisDnsSvr.TabIndex = 10
        Me.optUseThisDnsSvr.TabStop = True
        Me.optUseThisDnsSvr.Text = "Use this Dns server"
        Me.optUseThisDnsSvr.UseVisualStyleBackColor = False
        '
        'txtUseThisDnsServer
        '
        Me.txtUseThisDnsServer.Location = New System.Drawing.Point(65, 117)
        Me.txtUseThisDnsServer.Name = "txtUseThisDnsServer"
        Me.txtUseThisDnsServer.Size = New System.Drawing.Size(192, 20)
        Me.txtUseThisDnsServer.TabIndex = 9
        '
        'frmSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(391, 299)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.SimpleButton1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Program Settings"
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.ThreadsToUse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.numPortNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmtpTimeOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage3.PerformLayout()
        CType(Me.TimeOutSetting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
