Partial Class frmEmailWizard
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmailWizard))
        Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ContextMenuStripHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UserManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrderingInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZaltaRioHomePagteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutEasyEmailSenderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripTools = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.WhoisQueryToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MergeEmailListsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerifyEmailAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.cmdAddIndividualAddress = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRemoveIndividualAddress = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAddAddressFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRemoveAddressFile = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.lvIndividualAddresses = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvAddressFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAddToDontSendIndList = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRemoveFromDontSendIndList = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAddToDontSendList = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRemoveFromDontSendList = New DevExpress.XtraEditors.SimpleButton()
        Me.lvDontSendIndAddresses = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvDontSendAddressFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.cmdAddWord = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRemoveWord = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAddDomain = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRemoveDomain = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.lvDomainExludeList = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvWordExcludeList = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.grpSendingSreen = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSentEmails = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUndeliverableEmails = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTotalEmails = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvSendStatus = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvCompletedTasks = New System.Windows.Forms.ListView()
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.cmdLogs = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdNext = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdBack = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdTools = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSendMail = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.ContextMenuStripSettings = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSettingsTheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarmelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuThemeLilian = New System.Windows.Forms.ToolStripMenuItem()
        Me.TheAsphaltWorldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IMaginaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlueTheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2007BlueTheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2007BlackTheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2007SilverTheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlackTheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.ContextMenuStripLogs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemExportLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewSessionLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemViewOutPutFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogViewerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripHelp.SuspendLayout()
        Me.ContextMenuStripTools.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        Me.grpSendingSreen.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage5.SuspendLayout()
        Me.ContextMenuStripSettings.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripLogs.SuspendLayout()
        Me.SuspendLayout()
        '
        'imageCollection2
        '
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'ContextMenuStripHelp
        '
        Me.ContextMenuStripHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserManualToolStripMenuItem, Me.TipsToolStripMenuItem, Me.RegistrationToolStripMenuItem, Me.OrderingInformationToolStripMenuItem, Me.ZaltaRioHomePagteToolStripMenuItem, Me.SystemInformationToolStripMenuItem, Me.AboutEasyEmailSenderToolStripMenuItem})
        Me.ContextMenuStripHelp.Name = "ContextMenuStrip1"
        Me.ContextMenuStripHelp.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStripHelp.Size = New System.Drawing.Size(214, 158)
        '
        'UserManualToolStripMenuItem
        '
        Me.UserManualToolStripMenuItem.Image = My.Resources.Resources.unknown
        Me.UserManualToolStripMenuItem.Name = "UserManualToolStripMenuItem"
        Me.UserManualToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.UserManualToolStripMenuItem.Text = "User Manual"
        '
        'TipsToolStripMenuItem
        '
        Me.TipsToolStripMenuItem.Name = "TipsToolStripMenuItem"
        Me.TipsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.TipsToolStripMenuItem.Text = "Show Tips..."
        '
        'RegistrationToolStripMenuItem
        '
        Me.RegistrationToolStripMenuItem.Image = My.Resources.Resources.Icon_187
        Me.RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        Me.RegistrationToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.RegistrationToolStripMenuItem.Text = "Registration"
        '
        'OrderingInformationToolStripMenuItem
        '
        Me.OrderingInformationToolStripMenuItem.Name = "OrderingInformationToolStripMenuItem"
        Me.OrderingInformationToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.OrderingInformationToolStripMenuItem.Text = "Ordering Information"
        '
        'ZaltaRioHomePagteToolStripMenuItem
        '
        Me.ZaltaRioHomePagteToolStripMenuItem.Image = My.Resources.Resources.Icon_14
        Me.ZaltaRioHomePagteToolStripMenuItem.Name = "ZaltaRioHomePagteToolStripMenuItem"
        Me.ZaltaRioHomePagteToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ZaltaRioHomePagteToolStripMenuItem.Text = "TEC Software Home Page"
        '
        'SystemInformationToolStripMenuItem
        '
        Me.SystemInformationToolStripMenuItem.Name = "SystemInformationToolStripMenuItem"
        Me.SystemInformationToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.SystemInformationToolStripMenuItem.Text = "System Information"
        '
        'AboutEasyEmailSenderToolStripMenuItem
        '
        Me.AboutEasyEmailSenderToolStripMenuItem.Image = My.Resources.Resources.Icon_51
        Me.AboutEasyEmailSenderToolStripMenuItem.Name = "AboutEasyEmailSenderToolStripMenuItem"
        Me.AboutEasyEmailSenderToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AboutEasyEmailSenderToolStripMenuItem.Text = "About Easy Email Sender..."
        '
        'ContextMenuStripTools
        '
        Me.ContextMenuStripTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WhoisQueryToolToolStripMenuItem, Me.MergeEmailListsToolStripMenuItem, Me.VerifyEmailAddressToolStripMenuItem})
        Me.ContextMenuStripTools.Name = "ContextMenuStrip2"
        Me.ContextMenuStripTools.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStripTools.Size = New System.Drawing.Size(182, 70)
        '
        'WhoisQueryToolToolStripMenuItem
        '
        Me.WhoisQueryToolToolStripMenuItem.Image = My.Resources.Resources.Icon_171
        Me.WhoisQueryToolToolStripMenuItem.Name = "WhoisQueryToolToolStripMenuItem"
        Me.WhoisQueryToolToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.WhoisQueryToolToolStripMenuItem.Text = "Whois Query Tool"
        '
        'MergeEmailListsToolStripMenuItem
        '
        Me.MergeEmailListsToolStripMenuItem.Name = "MergeEmailListsToolStripMenuItem"
        Me.MergeEmailListsToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.MergeEmailListsToolStripMenuItem.Text = "Merge Email Lists"
        '
        'VerifyEmailAddressToolStripMenuItem
        '
        Me.VerifyEmailAddressToolStripMenuItem.Image = My.Resources.Resources.mail2
        Me.VerifyEmailAddressToolStripMenuItem.Name = "VerifyEmailAddressToolStripMenuItem"
        Me.VerifyEmailAddressToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.VerifyEmailAddressToolStripMenuItem.Text = "Verify Email Address"
        '
        'Timer1
        '
        Me.Timer1.Interval = 750
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "mail2.png")
        Me.ImageList2.Images.SetKeyName(1, "settings.ico")
        Me.ImageList2.Images.SetKeyName(2, "navigate_left2.png")
        Me.ImageList2.Images.SetKeyName(3, "navigate_right2.png")
        Me.ImageList2.Images.SetKeyName(4, "unknown.png")
        Me.ImageList2.Images.SetKeyName(5, "add.ico")
        Me.ImageList2.Images.SetKeyName(6, "delete2 (2).ico")
        Me.ImageList2.Images.SetKeyName(7, "mail2.png")
        Me.ImageList2.Images.SetKeyName(8, "mail2.png")
        Me.ImageList2.Images.SetKeyName(9, "plug.png")
        Me.ImageList2.Images.SetKeyName(10, "Tray 70.ico")
        Me.ImageList2.Images.SetKeyName(11, "document_error.ico")
        Me.ImageList2.Images.SetKeyName(12, "forbidden.ico")
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(5, 427)
        Me.Panel3.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(5, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(628, 5)
        Me.Panel4.TabIndex = 1
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(5, 5)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabControl1.Size = New System.Drawing.Size(628, 367)
        Me.XtraTabControl1.TabIndex = 2
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage3, Me.XtraTabPage2, Me.XtraTabPage4})
        Me.XtraTabControl1.Text = "Recipient List"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.Panel13)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(619, 336)
        Me.XtraTabPage1.Text = "Recipient List"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.cmdAddIndividualAddress)
        Me.Panel13.Controls.Add(Me.cmdRemoveIndividualAddress)
        Me.Panel13.Controls.Add(Me.cmdAddAddressFile)
        Me.Panel13.Controls.Add(Me.cmdRemoveAddressFile)
        Me.Panel13.Controls.Add(Me.SimpleButton3)
        Me.Panel13.Controls.Add(Me.lvIndividualAddresses)
        Me.Panel13.Controls.Add(Me.lvAddressFiles)
        Me.Panel13.Location = New System.Drawing.Point(4, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(612, 346)
        Me.Panel13.TabIndex = 0
        '
        'cmdAddIndividualAddress
        '
        Me.cmdAddIndividualAddress.ImageIndex = 6
        Me.cmdAddIndividualAddress.ImageList = Me.imageCollection2
        Me.cmdAddIndividualAddress.Location = New System.Drawing.Point(470, 304)
        Me.cmdAddIndividualAddress.Name = "cmdAddIndividualAddress"
        Me.cmdAddIndividualAddress.Size = New System.Drawing.Size(70, 28)
        Me.cmdAddIndividualAddress.TabIndex = 76
        Me.cmdAddIndividualAddress.Text = "Add"
        '
        'cmdRemoveIndividualAddress
        '
        Me.cmdRemoveIndividualAddress.Enabled = False
        Me.cmdRemoveIndividualAddress.ImageIndex = 10
        Me.cmdRemoveIndividualAddress.ImageList = Me.imageCollection2
        Me.cmdRemoveIndividualAddress.Location = New System.Drawing.Point(369, 304)
        Me.cmdRemoveIndividualAddress.Name = "cmdRemoveIndividualAddress"
        Me.cmdRemoveIndividualAddress.Size = New System.Drawing.Size(95, 28)
        Me.cmdRemoveIndividualAddress.TabIndex = 75
        Me.cmdRemoveIndividualAddress.Text = "Remove"
        '
        'cmdAddAddressFile
        '
        Me.cmdAddAddressFile.ImageIndex = 6
        Me.cmdAddAddressFile.ImageList = Me.imageCollection2
        Me.cmdAddAddressFile.Location = New System.Drawing.Point(470, 156)
        Me.cmdAddAddressFile.Name = "cmdAddAddressFile"
        Me.cmdAddAddressFile.Size = New System.Drawing.Size(70, 28)
        Me.cmdAddAddressFile.TabIndex = 74
        Me.cmdAddAddressFile.Text = "Add"
        '
        'cmdRemoveAddressFile
        '
        Me.cmdRemoveAddressFile.Enabled = False
        Me.cmdRemoveAddressFile.ImageIndex = 10
        Me.cmdRemoveAddressFile.ImageList = Me.imageCollection2
        Me.cmdRemoveAddressFile.Location = New System.Drawing.Point(369, 156)
        Me.cmdRemoveAddressFile.Name = "cmdRemoveAddressFile"
        Me.cmdRemoveAddressFile.Size = New System.Drawing.Size(95, 28)
        Me.cmdRemoveAddressFile.TabIndex = 73
        Me.cmdRemoveAddressFile.Text = "Remove"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseTextOptions = True
        Me.SimpleButton3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton3.Dock = System.Windows.Forms.DockStyle.Top
        Me.SimpleButton3.ImageIndex = 5
        Me.SimpleButton3.ImageList = Me.imageCollection2
        Me.SimpleButton3.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(610, 26)
        Me.SimpleButton3.TabIndex = 72
        Me.SimpleButton3.Text = " Send email to the following recipients"
        '
        'lvIndividualAddresses
        '
        Me.lvIndividualAddresses.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.lvIndividualAddresses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvIndividualAddresses.FullRowSelect = True
        Me.lvIndividualAddresses.GridLines = True
        Me.lvIndividualAddresses.Location = New System.Drawing.Point(34, 197)
        Me.lvIndividualAddresses.Name = "lvIndividualAddresses"
        Me.lvIndividualAddresses.Size = New System.Drawing.Size(542, 101)
        Me.lvIndividualAddresses.SmallImageList = Me.ImageList2
        Me.lvIndividualAddresses.TabIndex = 21
        Me.lvIndividualAddresses.UseCompatibleStateImageBehavior = False
        Me.lvIndividualAddresses.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Individual Email Addresses"
        Me.ColumnHeader4.Width = 515
        '
        'lvAddressFiles
        '
        Me.lvAddressFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvAddressFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvAddressFiles.FullRowSelect = True
        Me.lvAddressFiles.GridLines = True
        Me.lvAddressFiles.Location = New System.Drawing.Point(34, 43)
        Me.lvAddressFiles.MultiSelect = False
        Me.lvAddressFiles.Name = "lvAddressFiles"
        Me.lvAddressFiles.Size = New System.Drawing.Size(542, 107)
        Me.lvAddressFiles.SmallImageList = Me.ImageList2
        Me.lvAddressFiles.TabIndex = 20
        Me.lvAddressFiles.UseCompatibleStateImageBehavior = False
        Me.lvAddressFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Email Address File"
        Me.ColumnHeader1.Width = 275
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Type"
        Me.ColumnHeader2.Width = 160
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Emails"
        Me.ColumnHeader3.Width = 75
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.Panel11)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(619, 336)
        Me.XtraTabPage3.Text = "Remove List"
        '
        'Panel11
        '
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.SimpleButton5)
        Me.Panel11.Controls.Add(Me.cmdAddToDontSendIndList)
        Me.Panel11.Controls.Add(Me.cmdRemoveFromDontSendIndList)
        Me.Panel11.Controls.Add(Me.cmdAddToDontSendList)
        Me.Panel11.Controls.Add(Me.cmdRemoveFromDontSendList)
        Me.Panel11.Controls.Add(Me.lvDontSendIndAddresses)
        Me.Panel11.Controls.Add(Me.lvDontSendAddressFiles)
        Me.Panel11.Location = New System.Drawing.Point(4, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(609, 346)
        Me.Panel11.TabIndex = 0
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseTextOptions = True
        Me.SimpleButton5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton5.Dock = System.Windows.Forms.DockStyle.Top
        Me.SimpleButton5.ImageIndex = 5
        Me.SimpleButton5.ImageList = Me.imageCollection2
        Me.SimpleButton5.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(607, 26)
        Me.SimpleButton5.TabIndex = 72
        Me.SimpleButton5.Text = " Don't send to the following recipients"
        '
        'cmdAddToDontSendIndList
        '
        Me.cmdAddToDontSendIndList.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.cmdAddToDontSendIndList.ImageIndex = 6
        Me.cmdAddToDontSendIndList.ImageList = Me.imageCollection2
        Me.cmdAddToDontSendIndList.Location = New System.Drawing.Point(491, 302)
        Me.cmdAddToDontSendIndList.Name = "cmdAddToDontSendIndList"
        Me.cmdAddToDontSendIndList.Size = New System.Drawing.Size(70, 28)
        Me.cmdAddToDontSendIndList.TabIndex = 70
        Me.cmdAddToDontSendIndList.Text = "Add"
        '
        'cmdRemoveFromDontSendIndList
        '
        Me.cmdRemoveFromDontSendIndList.Enabled = False
        Me.cmdRemoveFromDontSendIndList.ImageIndex = 10
        Me.cmdRemoveFromDontSendIndList.ImageList = Me.imageCollection2
        Me.cmdRemoveFromDontSendIndList.Location = New System.Drawing.Point(390, 302)
        Me.cmdRemoveFromDontSendIndList.Name = "cmdRemoveFromDontSendIndList"
        Me.cmdRemoveFromDontSendIndList.Size = New System.Drawing.Size(95, 28)
        Me.cmdRemoveFromDontSendIndList.TabIndex = 69
        Me.cmdRemoveFromDontSendIndList.Text = "Remove"
        '
        'cmdAddToDontSendList
        '
        Me.cmdAddToDontSendList.ImageIndex = 6
        Me.cmdAddToDontSendList.ImageList = Me.imageCollection2
        Me.cmdAddToDontSendList.Location = New System.Drawing.Point(491, 152)
        Me.cmdAddToDontSendList.Name = "cmdAddToDontSendList"
        Me.cmdAddToDontSendList.Size = New System.Drawing.Size(70, 28)
        Me.cmdAddToDontSendList.TabIndex = 68
        Me.cmdAddToDontSendList.Text = "Add"
        '
        'cmdRemoveFromDontSendList
        '
        Me.cmdRemoveFromDontSendList.Enabled = False
        Me.cmdRemoveFromDontSendList.ImageIndex = 10
        Me.cmdRemoveFromDontSendList.ImageList = Me.imageCollection2
        Me.cmdRemoveFromDontSendList.Location = New System.Drawing.Point(390, 152)
        Me.cmdRemoveFromDontSendList.Name = "cmdRemoveFromDontSendList"
        Me.cmdRemoveFromDontSendList.Size = New System.Drawing.Size(95, 28)
        Me.cmdRemoveFromDontSendList.TabIndex = 67
        Me.cmdRemoveFromDontSendList.Text = "Remove"
        '
        'lvDontSendIndAddresses
        '
        Me.lvDontSendIndAddresses.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5})
        Me.lvDontSendIndAddresses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDontSendIndAddresses.FullRowSelect = True
        Me.lvDontSendIndAddresses.GridLines = True
        Me.lvDontSendIndAddresses.Location = New System.Drawing.Point(32, 202)
        Me.lvDontSendIndAddresses.Name = "lvDontSendIndAddresses"
        Me.lvDontSendIndAddresses.Size = New System.Drawing.Size(542, 94)
        Me.lvDontSendIndAddresses.SmallImageList = Me.ImageList2
        Me.lvDontSendIndAddresses.TabIndex = 15
        Me.lvDontSendIndAddresses.UseCompatibleStateImageBehavior = False
        Me.lvDontSendIndAddresses.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Individual Email Addresses"
        Me.ColumnHeader5.Width = 515
        '
        'lvDontSendAddressFiles
        '
        Me.lvDontSendAddressFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvDontSendAddressFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDontSendAddressFiles.FullRowSelect = True
        Me.lvDontSendAddressFiles.GridLines = True
        Me.lvDontSendAddressFiles.Location = New System.Drawing.Point(32, 39)
        Me.lvDontSendAddressFiles.MultiSelect = False
        Me.lvDontSendAddressFiles.Name = "lvDontSendAddressFiles"
        Me.lvDontSendAddressFiles.Size = New System.Drawing.Size(542, 107)
        Me.lvDontSendAddressFiles.SmallImageList = Me.ImageList2
        Me.lvDontSendAddressFiles.TabIndex = 14
        Me.lvDontSendAddressFiles.UseCompatibleStateImageBehavior = False
        Me.lvDontSendAddressFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Email Address File"
        Me.ColumnHeader6.Width = 280
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Type"
        Me.ColumnHeader7.Width = 160
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Emails"
        Me.ColumnHeader8.Width = 75
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.Panel12)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(619, 336)
        Me.XtraTabPage2.Text = "Domain Exclude List"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.cmdAddWord)
        Me.Panel12.Controls.Add(Me.cmdRemoveWord)
        Me.Panel12.Controls.Add(Me.cmdAddDomain)
        Me.Panel12.Controls.Add(Me.cmdRemoveDomain)
        Me.Panel12.Controls.Add(Me.SimpleButton6)
        Me.Panel12.Controls.Add(Me.lvDomainExludeList)
        Me.Panel12.Controls.Add(Me.lvWordExcludeList)
        Me.Panel12.Location = New System.Drawing.Point(4, 3)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(609, 346)
        Me.Panel12.TabIndex = 0
        '
        'cmdAddWord
        '
        Me.cmdAddWord.ImageIndex = 6
        Me.cmdAddWord.ImageList = Me.imageCollection2
        Me.cmdAddWord.Location = New System.Drawing.Point(490, 302)
        Me.cmdAddWord.Name = "cmdAddWord"
        Me.cmdAddWord.Size = New System.Drawing.Size(70, 28)
        Me.cmdAddWord.TabIndex = 76
        Me.cmdAddWord.Text = "Add"
        '
        'cmdRemoveWord
        '
        Me.cmdRemoveWord.Enabled = False
        Me.cmdRemoveWord.ImageIndex = 10
        Me.cmdRemoveWord.ImageList = Me.imageCollection2
        Me.cmdRemoveWord.Location = New System.Drawing.Point(389, 302)
        Me.cmdRemoveWord.Name = "cmdRemoveWord"
        Me.cmdRemoveWord.Size = New System.Drawing.Size(95, 28)
        Me.cmdRemoveWord.TabIndex = 75
        Me.cmdRemoveWord.Text = "Remove"
        '
        'cmdAddDomain
        '
        Me.cmdAddDomain.ImageIndex = 6
        Me.cmdAddDomain.ImageList = Me.imageCollection2
        Me.cmdAddDomain.Location = New System.Drawing.Point(490, 145)
        Me.cmdAddDomain.Name = "cmdAddDomain"
        Me.cmdAddDomain.Size = New System.Drawing.Size(70, 28)
        Me.cmdAddDomain.TabIndex = 74
        Me.cmdAddDomain.Text = "Add"
        '
        'cmdRemoveDomain
        '
        Me.cmdRemoveDomain.Enabled = False
        Me.cmdRemoveDomain.ImageIndex = 10
        Me.cmdRemoveDomain.ImageList = Me.imageCollection2
        Me.cmdRemoveDomain.Location = New System.Drawing.Point(389, 145)
        Me.cmdRemoveDomain.Name = "cmdRemoveDomain"
        Me.cmdRemoveDomain.Size = New System.Drawing.Size(95, 28)
        Me.cmdRemoveDomain.TabIndex = 73
        Me.cmdRemoveDomain.Text = "Remove"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseTextOptions = True
        Me.SimpleButton6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton6.Dock = System.Windows.Forms.DockStyle.Top
        Me.SimpleButton6.ImageIndex = 8
        Me.SimpleButton6.ImageList = Me.imageCollection2
        Me.SimpleButton6.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(607, 26)
        Me.SimpleButton6.TabIndex = 72
        Me.SimpleButton6.Text = " Exclude emails from the following lists"
        '
        'lvDomainExludeList
        '
        Me.lvDomainExludeList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10})
        Me.lvDomainExludeList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDomainExludeList.FullRowSelect = True
        Me.lvDomainExludeList.GridLines = True
        Me.lvDomainExludeList.Location = New System.Drawing.Point(32, 45)
        Me.lvDomainExludeList.Name = "lvDomainExludeList"
        Me.lvDomainExludeList.Size = New System.Drawing.Size(542, 94)
        Me.lvDomainExludeList.SmallImageList = Me.ImageList2
        Me.lvDomainExludeList.TabIndex = 20
        Me.lvDomainExludeList.UseCompatibleStateImageBehavior = False
        Me.lvDomainExludeList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Domain / Top Level Domain Exclusion List"
        Me.ColumnHeader10.Width = 515
        '
        'lvWordExcludeList
        '
        Me.lvWordExcludeList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9})
        Me.lvWordExcludeList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvWordExcludeList.FullRowSelect = True
        Me.lvWordExcludeList.GridLines = True
        Me.lvWordExcludeList.Location = New System.Drawing.Point(32, 202)
        Me.lvWordExcludeList.Name = "lvWordExcludeList"
        Me.lvWordExcludeList.Size = New System.Drawing.Size(542, 94)
        Me.lvWordExcludeList.SmallImageList = Me.ImageList2
        Me.lvWordExcludeList.TabIndex = 15
        Me.lvWordExcludeList.UseCompatibleStateImageBehavior = False
        Me.lvWordExcludeList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Word / Phrase Exclusion List"
        Me.ColumnHeader9.Width = 515
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.grpSendingSreen)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(619, 336)
        Me.XtraTabPage4.Text = "Sending Progress"
        '
        'grpSendingSreen
        '
        Me.grpSendingSreen.BackColor = System.Drawing.Color.Transparent
        Me.grpSendingSreen.Controls.Add(Me.Panel5)
        Me.grpSendingSreen.Controls.Add(Me.Panel9)
        Me.grpSendingSreen.Controls.Add(Me.Panel10)
        Me.grpSendingSreen.Controls.Add(Me.lvSendStatus)
        Me.grpSendingSreen.Controls.Add(Me.lvCompletedTasks)
        Me.grpSendingSreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpSendingSreen.Location = New System.Drawing.Point(0, 0)
        Me.grpSendingSreen.Name = "grpSendingSreen"
        Me.grpSendingSreen.Size = New System.Drawing.Size(619, 336)
        Me.grpSendingSreen.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Controls.Add(Me.Panel8)
        Me.Panel5.Location = New System.Drawing.Point(317, 8)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(289, 128)
        Me.Panel5.TabIndex = 13
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.txtSentEmails)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.txtUndeliverableEmails)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.txtTotalEmails)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 23)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(289, 105)
        Me.Panel6.TabIndex = 13
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.ProgressBarControl1)
        Me.Panel7.Location = New System.Drawing.Point(115, 80)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(130, 20)
        Me.Panel7.TabIndex = 8
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProgressBarControl1.Location = New System.Drawing.Point(0, 0)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.ShowTitle = True
        Me.ProgressBarControl1.Size = New System.Drawing.Size(128, 18)
        Me.ProgressBarControl1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(58, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Progress:"
        '
        'txtSentEmails
        '
        Me.txtSentEmails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSentEmails.Location = New System.Drawing.Point(115, 55)
        Me.txtSentEmails.Name = "txtSentEmails"
        Me.txtSentEmails.Size = New System.Drawing.Size(130, 20)
        Me.txtSentEmails.TabIndex = 5
        Me.txtSentEmails.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(77, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Sent:"
        '
        'txtUndeliverableEmails
        '
        Me.txtUndeliverableEmails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUndeliverableEmails.Location = New System.Drawing.Point(115, 30)
        Me.txtUndeliverableEmails.Name = "txtUndeliverableEmails"
        Me.txtUndeliverableEmails.Size = New System.Drawing.Size(130, 20)
        Me.txtUndeliverableEmails.TabIndex = 3
        Me.txtUndeliverableEmails.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(34, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Undeliverable:"
        '
        'txtTotalEmails
        '
        Me.txtTotalEmails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalEmails.Location = New System.Drawing.Point(115, 5)
        Me.txtTotalEmails.Name = "txtTotalEmails"
        Me.txtTotalEmails.Size = New System.Drawing.Size(130, 20)
        Me.txtTotalEmails.TabIndex = 1
        Me.txtTotalEmails.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Total Emails:"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.SimpleButton2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(289, 23)
        Me.Panel8.TabIndex = 12
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseTextOptions = True
        Me.SimpleButton2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton2.Dock = System.Windows.Forms.DockStyle.Top
        Me.SimpleButton2.ImageList = Me.imageCollection2
        Me.SimpleButton2.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(287, 26)
        Me.SimpleButton2.TabIndex = 74
        Me.SimpleButton2.Text = "Progress"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.SimpleButton4)
        Me.Panel9.Location = New System.Drawing.Point(12, 148)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(594, 23)
        Me.Panel9.TabIndex = 12
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseTextOptions = True
        Me.SimpleButton4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton4.Dock = System.Windows.Forms.DockStyle.Top
        Me.SimpleButton4.ImageList = Me.imageCollection2
        Me.SimpleButton4.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(592, 26)
        Me.SimpleButton4.TabIndex = 74
        Me.SimpleButton4.Text = "Sending Status"
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.SimpleButton1)
        Me.Panel10.Controls.Add(Me.Label1)
        Me.Panel10.Location = New System.Drawing.Point(12, 8)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(289, 23)
        Me.Panel10.TabIndex = 11
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseTextOptions = True
        Me.SimpleButton1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SimpleButton1.ImageList = Me.imageCollection2
        Me.SimpleButton1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(287, 26)
        Me.SimpleButton1.TabIndex = 73
        Me.SimpleButton1.Text = "Completed Tasks"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 0
        '
        'lvSendStatus
        '
        Me.lvSendStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSendStatus.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.lvSendStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSendStatus.FullRowSelect = True
        Me.lvSendStatus.GridLines = True
        Me.lvSendStatus.Location = New System.Drawing.Point(12, 169)
        Me.lvSendStatus.Name = "lvSendStatus"
        Me.lvSendStatus.Size = New System.Drawing.Size(594, 174)
        Me.lvSendStatus.SmallImageList = Me.ImageList2
        Me.lvSendStatus.TabIndex = 9
        Me.lvSendStatus.UseCompatibleStateImageBehavior = False
        Me.lvSendStatus.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Thread"
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Status"
        Me.ColumnHeader14.Width = 365
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Sent"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader15.Width = 75
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Failed"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader16.Width = 75
        '
        'lvCompletedTasks
        '
        Me.lvCompletedTasks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvCompletedTasks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lvCompletedTasks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCompletedTasks.FullRowSelect = True
        Me.lvCompletedTasks.GridLines = True
        Me.lvCompletedTasks.Location = New System.Drawing.Point(12, 29)
        Me.lvCompletedTasks.Name = "lvCompletedTasks"
        Me.lvCompletedTasks.Size = New System.Drawing.Size(289, 107)
        Me.lvCompletedTasks.SmallImageList = Me.ImageList2
        Me.lvCompletedTasks.TabIndex = 10
        Me.lvCompletedTasks.UseCompatibleStateImageBehavior = False
        Me.lvCompletedTasks.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Job"
        Me.ColumnHeader12.Width = 190
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Status"
        Me.ColumnHeader13.Width = 85
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.XtraTabControl2)
        Me.Panel2.Controls.Add(Me.XtraTabControl1)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(633, 427)
        Me.Panel2.TabIndex = 2
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.Location = New System.Drawing.Point(5, 372)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage5
        Me.XtraTabControl2.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl2.Size = New System.Drawing.Size(628, 55)
        Me.XtraTabControl2.TabIndex = 85
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage5, Me.XtraTabPage6, Me.XtraTabPage7})
        Me.XtraTabControl2.Text = "XtraTabControl2"
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.cmdLogs)
        Me.XtraTabPage5.Controls.Add(Me.cmdNext)
        Me.XtraTabPage5.Controls.Add(Me.cmdBack)
        Me.XtraTabPage5.Controls.Add(Me.cmdTools)
        Me.XtraTabPage5.Controls.Add(Me.cmdHelp)
        Me.XtraTabPage5.Controls.Add(Me.cmdSendMail)
        Me.XtraTabPage5.Controls.Add(Me.cmdSettings)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(619, 46)
        Me.XtraTabPage5.Text = "XtraTabPage5"
        '
        'cmdLogs
        '
        Me.cmdLogs.ImageIndex = 17
        Me.cmdLogs.ImageList = Me.imageCollection2
        Me.cmdLogs.Location = New System.Drawing.Point(243, 10)
        Me.cmdLogs.Name = "cmdLogs"
        Me.cmdLogs.Size = New System.Drawing.Size(60, 28)
        Me.cmdLogs.TabIndex = 89
        Me.cmdLogs.Text = " Logs"
        '
        'cmdNext
        '
        Me.cmdNext.ImageAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.cmdNext.ImageIndex = 16
        Me.cmdNext.ImageList = Me.imageCollection2
        Me.cmdNext.Location = New System.Drawing.Point(428, 10)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(70, 28)
        Me.cmdNext.TabIndex = 88
        Me.cmdNext.Text = "Next"
        '
        'cmdBack
        '
        Me.cmdBack.Enabled = False
        Me.cmdBack.ImageIndex = 15
        Me.cmdBack.ImageList = Me.imageCollection2
        Me.cmdBack.Location = New System.Drawing.Point(352, 10)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(70, 28)
        Me.cmdBack.TabIndex = 87
        Me.cmdBack.Text = "Back"
        '
        'cmdTools
        '
        Me.cmdTools.ImageIndex = 12
        Me.cmdTools.ImageList = Me.imageCollection2
        Me.cmdTools.Location = New System.Drawing.Point(85, 10)
        Me.cmdTools.Name = "cmdTools"
        Me.cmdTools.Size = New System.Drawing.Size(66, 28)
        Me.cmdTools.TabIndex = 86
        Me.cmdTools.Text = "Tools"
        '
        'cmdHelp
        '
        Me.cmdHelp.ImageIndex = 11
        Me.cmdHelp.ImageList = Me.imageCollection2
        Me.cmdHelp.Location = New System.Drawing.Point(9, 10)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(70, 28)
        Me.cmdHelp.TabIndex = 85
        Me.cmdHelp.Text = "Help"
        '
        'cmdSendMail
        '
        Me.cmdSendMail.Enabled = False
        Me.cmdSendMail.ImageIndex = 13
        Me.cmdSendMail.ImageList = Me.imageCollection2
        Me.cmdSendMail.Location = New System.Drawing.Point(514, 10)
        Me.cmdSendMail.Name = "cmdSendMail"
        Me.cmdSendMail.Size = New System.Drawing.Size(95, 28)
        Me.cmdSendMail.TabIndex = 84
        Me.cmdSendMail.Text = "Send Mail"
        '
        'cmdSettings
        '
        Me.cmdSettings.ContextMenuStrip = Me.ContextMenuStripSettings
        Me.cmdSettings.ImageIndex = 14
        Me.cmdSettings.ImageList = Me.imageCollection2
        Me.cmdSettings.Location = New System.Drawing.Point(157, 10)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(80, 28)
        Me.cmdSettings.TabIndex = 83
        Me.cmdSettings.Text = "Settings"
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(619, 46)
        Me.XtraTabPage6.Text = "XtraTabPage6"
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(619, 46)
        Me.XtraTabPage7.Text = "XtraTabPage7"
        '
        'ContextMenuStripSettings
        '
        Me.ContextMenuStripSettings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettings, Me.ToolStripSeparator2, Me.mnuSettingsTheme})
        Me.ContextMenuStripSettings.Name = "ContextMenuStrip2"
        Me.ContextMenuStripSettings.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStripSettings.Size = New System.Drawing.Size(117, 54)
        '
        'mnuSettings
        '
        Me.mnuSettings.Image = My.Resources.Resources.preferences
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(116, 22)
        Me.mnuSettings.Text = "Settings"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(113, 6)
        '
        'mnuSettingsTheme
        '
        Me.mnuSettingsTheme.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CarmelToolStripMenuItem, Me.mnuThemeLilian, Me.TheAsphaltWorldToolStripMenuItem, Me.IMaginaryToolStripMenuItem, Me.BlueTheme, Me.Office2007BlueTheme, Me.Office2007BlackTheme, Me.Office2007SilverTheme, Me.BlackTheme})
        Me.mnuSettingsTheme.Image = My.Resources.Resources.photo_scenery
        Me.mnuSettingsTheme.Name = "mnuSettingsTheme"
        Me.mnuSettingsTheme.Size = New System.Drawing.Size(116, 22)
        Me.mnuSettingsTheme.Text = "Themes"
        '
        'CarmelToolStripMenuItem
        '
        Me.CarmelToolStripMenuItem.Checked = True
        Me.CarmelToolStripMenuItem.CheckOnClick = True
        Me.CarmelToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CarmelToolStripMenuItem.Name = "CarmelToolStripMenuItem"
        Me.CarmelToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.CarmelToolStripMenuItem.Text = "Carmel"
        '
        'mnuThemeLilian
        '
        Me.mnuThemeLilian.CheckOnClick = True
        Me.mnuThemeLilian.Name = "mnuThemeLilian"
        Me.mnuThemeLilian.Size = New System.Drawing.Size(172, 22)
        Me.mnuThemeLilian.Text = "Lilian"
        '
        'TheAsphaltWorldToolStripMenuItem
        '
        Me.TheAsphaltWorldToolStripMenuItem.CheckOnClick = True
        Me.TheAsphaltWorldToolStripMenuItem.Name = "TheAsphaltWorldToolStripMenuItem"
        Me.TheAsphaltWorldToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.TheAsphaltWorldToolStripMenuItem.Text = "The Asphalt World"
        '
        'IMaginaryToolStripMenuItem
        '
        Me.IMaginaryToolStripMenuItem.CheckOnClick = True
        Me.IMaginaryToolStripMenuItem.Name = "IMaginaryToolStripMenuItem"
        Me.IMaginaryToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.IMaginaryToolStripMenuItem.Text = "iMaginary"
        '
        'BlueTheme
        '
        Me.BlueTheme.CheckOnClick = True
        Me.BlueTheme.Name = "BlueTheme"
        Me.BlueTheme.Size = New System.Drawing.Size(172, 22)
        Me.BlueTheme.Text = "Blue"
        '
        'Office2007BlueTheme
        '
        Me.Office2007BlueTheme.CheckOnClick = True
        Me.Office2007BlueTheme.Name = "Office2007BlueTheme"
        Me.Office2007BlueTheme.Size = New System.Drawing.Size(172, 22)
        Me.Office2007BlueTheme.Text = "Office 2007 Blue"
        '
        'Office2007BlackTheme
        '
        Me.Office2007BlackTheme.CheckOnClick = True
        Me.Office2007BlackTheme.Name = "Office2007BlackTheme"
        Me.Office2007BlackTheme.Size = New System.Drawing.Size(172, 22)
        Me.Office2007BlackTheme.Text = "Office 2007 Black"
        '
        'Office2007SilverTheme
        '
        Me.Office2007SilverTheme.CheckOnClick = True
        Me.Office2007SilverTheme.Name = "Office2007SilverTheme"
        Me.Office2007SilverTheme.Size = New System.Drawing.Size(172, 22)
        Me.Office2007SilverTheme.Text = "Office 2007 Silver"
        '
        'BlackTheme
        '
        Me.BlackTheme.CheckOnClick = True
        Me.BlackTheme.Name = "BlackTheme"
        Me.BlackTheme.Size = New System.Drawing.Size(172, 22)
        Me.BlackTheme.Text = "Black"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'ContextMenuStripLogs
        '
        Me.ContextMenuStripLogs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemExportLog, Me.ViewSessionLogToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripMenuItemViewOutPutFolder, Me.LogViewerToolStripMenuItem})
        Me.ContextMenuStripLogs.Name = "ContextMenuStrip2"
        Me.ContextMenuStripLogs.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStripLogs.Size = New System.Drawing.Size(208, 120)
        '
        'ToolStripMenuItemExportLog
        '
        Me.ToolStripMenuItemExportLog.Image = My.Resources.Resources.export2
        Me.ToolStripMenuItemExportLog.Name = "ToolStripMenuItemExportLog"
        Me.ToolStripMenuItemExportLog.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItemExportLog.Text = "Export Session Log "
        '
        'ViewSessionLogToolStripMenuItem
        '
        Me.ViewSessionLogToolStripMenuItem.Image = My.Resources.Resources.document_view
        Me.ViewSessionLogToolStripMenuItem.Name = "ViewSessionLogToolStripMenuItem"
        Me.ViewSessionLogToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ViewSessionLogToolStripMenuItem.Text = "View Current Session Log"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(204, 6)
        '
        'ToolStripMenuItemViewOutPutFolder
        '
        Me.ToolStripMenuItemViewOutPutFolder.Image = My.Resources.Resources.folder_view1
        Me.ToolStripMenuItemViewOutPutFolder.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripMenuItemViewOutPutFolder.Name = "ToolStripMenuItemViewOutPutFolder"
        Me.ToolStripMenuItemViewOutPutFolder.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItemViewOutPutFolder.Text = "View Log Output Folder"
        '
        'LogViewerToolStripMenuItem
        '
        Me.LogViewerToolStripMenuItem.Image = My.Resources.Resources.text_format_16
        Me.LogViewerToolStripMenuItem.Name = "LogViewerToolStripMenuItem"
        Me.LogViewerToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.LogViewerToolStripMenuItem.Text = "Log Viewer"
        '
        'frmEmailWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(633, 427)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmEmailWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Email Sender 4.3"
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripHelp.ResumeLayout(False)
        Me.ContextMenuStripTools.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.XtraTabPage4.ResumeLayout(False)
        Me.grpSendingSreen.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        Me.ContextMenuStripSettings.ResumeLayout(False)
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripLogs.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
