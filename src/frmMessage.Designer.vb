<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
    Public Sub New()
        InitializeComponent()
    End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Private WithEvents toolbarImageList As ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessage))
        Me.toolbarImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BarLargeButtonItem1 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarLargeButtonItem2 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarLargeButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarLargeButtonItem4 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarLargeButtonItem5 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarLargeButtonItem6 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.lvAttachments = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.txtFromName = New System.Windows.Forms.TextBox
        Me.txtFromAddress = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.tbAttach = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbClear = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbPreview = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbPrevious = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbNext = New DevExpress.XtraBars.BarLargeButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.tbLoadUrl = New DevExpress.XtraBars.BarLargeButtonItem
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.cboMessagePriority = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlMessageEditor = New System.Windows.Forms.Panel
        Me.tabMessageEditor = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.HtmlEditor1 = New HtmlEditor
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.TextEditor1 = New TextEditor
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMessageEditor.SuspendLayout()
        CType(Me.tabMessageEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMessageEditor.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolbarImageList
        '
        Me.toolbarImageList.ImageStream = CType(resources.GetObject("toolbarImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.toolbarImageList.TransparentColor = System.Drawing.Color.Silver
        Me.toolbarImageList.Images.SetKeyName(0, "")
        Me.toolbarImageList.Images.SetKeyName(1, "")
        Me.toolbarImageList.Images.SetKeyName(2, "")
        Me.toolbarImageList.Images.SetKeyName(3, "")
        Me.toolbarImageList.Images.SetKeyName(4, "")
        Me.toolbarImageList.Images.SetKeyName(5, "")
        Me.toolbarImageList.Images.SetKeyName(6, "")
        Me.toolbarImageList.Images.SetKeyName(7, "")
        Me.toolbarImageList.Images.SetKeyName(8, "")
        Me.toolbarImageList.Images.SetKeyName(9, "")
        Me.toolbarImageList.Images.SetKeyName(10, "")
        Me.toolbarImageList.Images.SetKeyName(11, "")
        Me.toolbarImageList.Images.SetKeyName(12, "")
        Me.toolbarImageList.Images.SetKeyName(13, "")
        Me.toolbarImageList.Images.SetKeyName(14, "")
        Me.toolbarImageList.Images.SetKeyName(15, "")
        Me.toolbarImageList.Images.SetKeyName(16, "")
        Me.toolbarImageList.Images.SetKeyName(17, "")
        Me.toolbarImageList.Images.SetKeyName(18, "")
        Me.toolbarImageList.Images.SetKeyName(19, "")
        Me.toolbarImageList.Images.SetKeyName(20, "")
        Me.toolbarImageList.Images.SetKeyName(21, "")
        Me.toolbarImageList.Images.SetKeyName(22, "")
        Me.toolbarImageList.Images.SetKeyName(23, "")
        Me.toolbarImageList.Images.SetKeyName(24, "")
        Me.toolbarImageList.Images.SetKeyName(25, "")
        Me.toolbarImageList.Images.SetKeyName(26, "")
        Me.toolbarImageList.Images.SetKeyName(27, "")
        Me.toolbarImageList.Images.SetKeyName(28, "")
        Me.toolbarImageList.Images.SetKeyName(29, "")
        Me.toolbarImageList.Images.SetKeyName(30, "")
        Me.toolbarImageList.Images.SetKeyName(31, "")
        Me.toolbarImageList.Images.SetKeyName(32, "")
        Me.toolbarImageList.Images.SetKeyName(33, "")
        Me.toolbarImageList.Images.SetKeyName(34, "")
        Me.toolbarImageList.Images.SetKeyName(35, "")
        Me.toolbarImageList.Images.SetKeyName(36, "")
        Me.toolbarImageList.Images.SetKeyName(37, "Undo.ico")
        Me.toolbarImageList.Images.SetKeyName(38, "Redo.ico")
        Me.toolbarImageList.Images.SetKeyName(39, "Cut.ico")
        Me.toolbarImageList.Images.SetKeyName(40, "32-installshield-027.ico")
        Me.toolbarImageList.Images.SetKeyName(41, "Printer.ico")
        Me.toolbarImageList.Images.SetKeyName(42, "paste.png")
        Me.toolbarImageList.Images.SetKeyName(43, "Search.ico")
        Me.toolbarImageList.Images.SetKeyName(44, "the-whole-net-work.ico")
        Me.toolbarImageList.Images.SetKeyName(45, "network_service.ico")
        Me.toolbarImageList.Images.SetKeyName(46, "open_folder.ico")
        Me.toolbarImageList.Images.SetKeyName(47, "default_document.ico")
        Me.toolbarImageList.Images.SetKeyName(48, "floppy_driver_5.ico")
        Me.toolbarImageList.Images.SetKeyName(49, "bitmap_image.ico")
        Me.toolbarImageList.Images.SetKeyName(50, "planet.png")
        Me.toolbarImageList.Images.SetKeyName(51, "table_selection_all.png")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "mail_attachment.png")
        Me.ImageList1.Images.SetKeyName(1, "document_view.png")
        Me.ImageList1.Images.SetKeyName(2, "error.png")
        Me.ImageList1.Images.SetKeyName(3, "window_earth.png")
        Me.ImageList1.Images.SetKeyName(4, "preferences.png")
        Me.ImageList1.Images.SetKeyName(5, "earth_view.png")
        Me.ImageList1.Images.SetKeyName(6, "paperclip.png")
        Me.ImageList1.Images.SetKeyName(7, "arrow_right_green.png")
        Me.ImageList1.Images.SetKeyName(8, "arrow_left_green.png")
        Me.ImageList1.Images.SetKeyName(9, "mail2_view.png")
        Me.ImageList1.Images.SetKeyName(10, "104.ico")
        Me.ImageList1.Images.SetKeyName(11, "information.png")
        '
        'BarLargeButtonItem1
        '
        Me.BarLargeButtonItem1.Caption = "Attach File"
        Me.BarLargeButtonItem1.Id = 0
        Me.BarLargeButtonItem1.ImageIndex = 6
        Me.BarLargeButtonItem1.Name = "BarLargeButtonItem1"
        Me.BarLargeButtonItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarLargeButtonItem2
        '
        Me.BarLargeButtonItem2.Caption = " Clear "
        Me.BarLargeButtonItem2.Id = 1
        Me.BarLargeButtonItem2.ImageIndex = 10
        Me.BarLargeButtonItem2.Name = "BarLargeButtonItem2"
        Me.BarLargeButtonItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarLargeButtonItem3
        '
        Me.BarLargeButtonItem3.Caption = " Format "
        Me.BarLargeButtonItem3.Id = 2
        Me.BarLargeButtonItem3.ImageIndex = 4
        Me.BarLargeButtonItem3.Name = "BarLargeButtonItem3"
        Me.BarLargeButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarLargeButtonItem4
        '
        Me.BarLargeButtonItem4.Caption = " Preview "
        Me.BarLargeButtonItem4.Id = 3
        Me.BarLargeButtonItem4.ImageIndex = 9
        Me.BarLargeButtonItem4.Name = "BarLargeButtonItem4"
        Me.BarLargeButtonItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarLargeButtonItem5
        '
        Me.BarLargeButtonItem5.Caption = "  Back "
        Me.BarLargeButtonItem5.Id = 4
        Me.BarLargeButtonItem5.ImageIndex = 8
        Me.BarLargeButtonItem5.Name = "BarLargeButtonItem5"
        Me.BarLargeButtonItem5.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarLargeButtonItem6
        '
        Me.BarLargeButtonItem6.Caption = " Next "
        Me.BarLargeButtonItem6.Id = 5
        Me.BarLargeButtonItem6.ImageIndex = 7
        Me.BarLargeButtonItem6.Name = "BarLargeButtonItem6"
        Me.BarLargeButtonItem6.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarDockControl4
        '
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "Attachments:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lvAttachments
        '
        Me.lvAttachments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvAttachments.Location = New System.Drawing.Point(105, 168)
        Me.lvAttachments.Name = "lvAttachments"
        Me.lvAttachments.Size = New System.Drawing.Size(658, 56)
        Me.lvAttachments.TabIndex = 45
        Me.lvAttachments.UseCompatibleStateImageBehavior = False
        Me.lvAttachments.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Path"
        Me.ColumnHeader1.Width = 600
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(105, 140)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(658, 20)
        Me.txtSubject.TabIndex = 44
        '
        'txtFromName
        '
        Me.txtFromName.Location = New System.Drawing.Point(105, 112)
        Me.txtFromName.Name = "txtFromName"
        Me.txtFromName.Size = New System.Drawing.Size(658, 20)
        Me.txtFromName.TabIndex = 42
        '
        'txtFromAddress
        '
        Me.txtFromAddress.Location = New System.Drawing.Point(105, 84)
        Me.txtFromAddress.Name = "txtFromAddress"
        Me.txtFromAddress.Size = New System.Drawing.Size(658, 20)
        Me.txtFromAddress.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "From Address:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageList2
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbAttach, Me.tbClear, Me.tbPreview, Me.tbNext, Me.tbLoadUrl, Me.tbPrevious})
        Me.BarManager1.MaxItemId = 13
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 1"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbAttach), New DevExpress.XtraBars.LinkPersistInfo(Me.tbClear), New DevExpress.XtraBars.LinkPersistInfo(Me.tbPreview, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbPrevious, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbNext)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Custom 1"
        '
        'tbAttach
        '
        Me.tbAttach.Caption = " Attach "
        Me.tbAttach.Id = 0
        Me.tbAttach.ImageIndex = 3
        Me.tbAttach.Name = "tbAttach"
        Me.tbAttach.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbClear
        '
        Me.tbClear.Caption = " Clear "
        Me.tbClear.Id = 1
        Me.tbClear.ImageIndex = 5
        Me.tbClear.Name = "tbClear"
        Me.tbClear.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbPreview
        '
        Me.tbPreview.Caption = " Preview "
        Me.tbPreview.Id = 3
        Me.tbPreview.ImageIndex = 4
        Me.tbPreview.Name = "tbPreview"
        Me.tbPreview.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbPrevious
        '
        Me.tbPrevious.Caption = " Previous"
        Me.tbPrevious.Id = 8
        Me.tbPrevious.ImageIndex = 0
        Me.tbPrevious.Name = "tbPrevious"
        Me.tbPrevious.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbNext
        '
        Me.tbNext.Caption = " Next "
        Me.tbNext.Id = 6
        Me.tbNext.ImageIndex = 1
        Me.tbNext.Name = "tbNext"
        Me.tbNext.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barDockControlTop
        '
        '
        'barDockControlBottom
        '
        '
        'barDockControlLeft
        '
        '
        'barDockControlRight
        '
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "navigate_left2.png")
        Me.ImageList2.Images.SetKeyName(1, "navigate_right2.png")
        Me.ImageList2.Images.SetKeyName(2, "arrow_left_blue.png")
        Me.ImageList2.Images.SetKeyName(3, "paperclip.ico")
        Me.ImageList2.Images.SetKeyName(4, "App 13.ico")
        Me.ImageList2.Images.SetKeyName(5, "Icon_194.ico")
        '
        'tbLoadUrl
        '
        Me.tbLoadUrl.Caption = " Load URL "
        Me.tbLoadUrl.Id = 7
        Me.tbLoadUrl.ImageIndex = 12
        Me.tbLoadUrl.Name = "tbLoadUrl"
        Me.tbLoadUrl.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(35, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "From Name:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(53, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Subject:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMessagePriority
        '
        Me.cboMessagePriority.FormattingEnabled = True
        Me.cboMessagePriority.Items.AddRange(New Object() {"Normal Importance", "Low Importance", "High Importance", "No Priority"})
        Me.cboMessagePriority.Location = New System.Drawing.Point(105, 57)
        Me.cboMessagePriority.Name = "cboMessagePriority"
        Me.cboMessagePriority.Size = New System.Drawing.Size(136, 21)
        Me.cboMessagePriority.TabIndex = 51
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Message Priority:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2007 Blue"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 539)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(772, 5)
        Me.Panel1.TabIndex = 53
        '
        'pnlMessageEditor
        '
        Me.pnlMessageEditor.Controls.Add(Me.tabMessageEditor)
        Me.pnlMessageEditor.Controls.Add(Me.Panel4)
        Me.pnlMessageEditor.Controls.Add(Me.Panel3)
        Me.pnlMessageEditor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMessageEditor.Location = New System.Drawing.Point(0, 246)
        Me.pnlMessageEditor.Name = "pnlMessageEditor"
        Me.pnlMessageEditor.Size = New System.Drawing.Size(772, 293)
        Me.pnlMessageEditor.TabIndex = 54
        '
        'tabMessageEditor
        '
        Me.tabMessageEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMessageEditor.Location = New System.Drawing.Point(5, 0)
        Me.tabMessageEditor.Name = "tabMessageEditor"
        Me.tabMessageEditor.SelectedTabPage = Me.XtraTabPage1
        Me.tabMessageEditor.Size = New System.Drawing.Size(762, 293)
        Me.tabMessageEditor.TabIndex = 56
        Me.tabMessageEditor.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.tabMessageEditor.Text = "Text Editor"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.HtmlEditor1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(753, 263)
        Me.XtraTabPage1.Text = "HTML Editor"
        '
        'HtmlEditor1
        '
        Me.HtmlEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HtmlEditor1.HTMLSource = "<HTML><HEAD></HEAD>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<BODY contentEditable=true scroll=auto>&nbsp;</BODY></HTML>"
        Me.HtmlEditor1.Location = New System.Drawing.Point(0, 0)
        Me.HtmlEditor1.Name = "HtmlEditor1"
        Me.HtmlEditor1.Size = New System.Drawing.Size(753, 263)
        Me.HtmlEditor1.TabIndex = 0
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.TextEditor1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(753, 263)
        Me.XtraTabPage2.Text = "Text Editor"
        '
        'TextEditor1
        '
        Me.TextEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEditor1.DocumentText = ""
        Me.TextEditor1.Location = New System.Drawing.Point(0, 0)
        Me.TextEditor1.Name = "TextEditor1"
        Me.TextEditor1.Size = New System.Drawing.Size(753, 263)
        Me.TextEditor1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(767, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(5, 293)
        Me.Panel4.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(5, 293)
        Me.Panel3.TabIndex = 0
        '
        'frmMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 544)
        Me.Controls.Add(Me.pnlMessageEditor)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboMessagePriority)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lvAttachments)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.txtFromName)
        Me.Controls.Add(Me.txtFromAddress)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMessage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compose Message"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMessageEditor.ResumeLayout(False)
        CType(Me.tabMessageEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMessageEditor.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BarLargeButtonItem1 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem2 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem4 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem5 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem6 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lvAttachments As System.Windows.Forms.ListView
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtFromName As System.Windows.Forms.TextBox
    Friend WithEvents txtFromAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents toolViewHtml As System.Windows.Forms.ToolBarButton
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents tbAttach As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbClear As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbPreview As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbNext As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbLoadUrl As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents toolBarBackgroundColor As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbPrevious As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboMessagePriority As System.Windows.Forms.ComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents pnlMessageEditor As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents tabMessageEditor As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents HtmlEditor1 As HtmlEditor
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TextEditor1 As TextEditor
#End Region
End Class
