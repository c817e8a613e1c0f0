Option Compare Text

Imports System
Imports System.Collections
Imports System.Threading
Imports System.ServiceProcess
Imports System.IO.Path
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports System.Windows.Forms.Control
Imports System.Drawing
Imports System.Math
Imports System.Collections.Generic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmailWizard

    Inherits DevExpress.XtraEditors.XtraForm
#Region "Declarations"
    ''' <summary>
    ''' Int16 is a 16-bit signed value, so this charset field holds numbers from -32768 to 32767 and
    ''' starts at 0 until the form code sets it.
    ''' </summary>
    Private Charset As Int16
    ''' <summary>
    ''' Starts at 0 because no initializer is given; any code that uses it as a count must set it
    ''' first.
    ''' </summary>
    Private Threads As Integer
    Private DnsServer As String
    Private Helo As String
    Private FromEmail As String
    Private FromName As String
    Private Subject As String
    Private TextBody As String
    Private HtmlBody As String
    ''' <summary>
    ''' Public and created with the form, so it is never Nothing at construction; other forms can
    ''' add file paths to it directly.
    ''' </summary>
    Public Attachments As New List(Of String)
    ''' <summary>
    ''' Holds a value of the EASendMail MailPriority enumeration; UsePriority is declared separately
    ''' as a plain flag beside it.
    ''' </summary>
    Private MessagePriority As EASendMail.MailPriority
    Private SmtpTo As Integer
    Private DnsTo As Integer
    ''' <summary>
    ''' Both names share one Long declaration, so both start at 0 and neither is limited to the
    ''' Int32 range.
    ''' </summary>
    Private CheckedEmails, ValidEmails As Long
    Private TimesChecked As Integer
    ''' <summary>
    ''' Declared as Long, so as a position into a list it must be narrowed before it can index a
    ''' List(Of T), which takes an Integer index.
    ''' </summary>
    Private CheckIndex As Long

    ''' <summary>
    ''' These four counters are explicitly reset to 0 at construction; as Long they do not overflow
    ''' past 2,147,483,647 the way an Integer counter would.
    ''' </summary>
    Private m_ntotal As Long = 0       ' - tong so email can gui
    Private m_nsent As Long = 0        ' - tong so email da gui
    Private m_nsuccess As Long = 0     ' - so luong da gui thanh cong
    Private m_nfailure As Long = 0     ' - so luong gui that bai
    ''' <summary>
    ''' Visual Basic array bounds are inclusive upper bounds, so (27, 1) gives 28 rows of 2 strings
    ''' each: indices 0 to 27 by 0 to 1, 56 slots in all, all Nothing until filled.
    ''' </summary>
    Private m_arCharset(27, 1) As String
    ''' <summary>
    ''' Starts False, so a newly built form begins in the not-cancelled state.
    ''' </summary>
    Private m_bcancel As Boolean = False   ' huy
    Private UseTestMode As Boolean
    Private UsePriority As Boolean
    Private SendMode As SendingMode
    ''' <summary>
    ''' The server, port, login and SSL fields below are plain per-form state; nothing here persists
    ''' them.
    ''' </summary>
    Private ServerAddress As String
    ''' <summary>
    ''' Defaults to 25, the standard SMTP port, until other code replaces it.
    ''' </summary>
    Private PortNumber As Integer = 25
    Private UseAuthentication As Boolean
    Private UserName As String
    Private Password As String
    Private UseSSL As Boolean
    Private TotalEmailCount As Long
    ''' <summary>
    ''' The import settings from here to ImportFilePath are Public, so another form can read and
    ''' write them on this instance.
    ''' </summary>
    Public ImportFileRecType As RecordType
    Public TextQualifier As String
    Public FirstRowContainsFeildNames As Boolean
    ''' <summary>
    ''' Starts at 0, the first column, when no value has been assigned.
    ''' </summary>
    Public VerifyColumnIndex As Integer
    Public ImportFilePath As String
    ''' <summary>
    ''' Created empty with the form and typed to EmailRecord, so items come back without a cast.
    ''' </summary>
    Public TempAddressFile As New List(Of EmailRecord)
    ''' <summary>
    ''' ArrayList stores items as Object, so code that reads these two lists must cast each entry
    ''' back to its real type.
    ''' </summary>
    Private SendAddressFiles As New ArrayList
    Private RemoveAddressFiles As New ArrayList
    ''' <summary>
    ''' Both row lists start empty; they hold Integer row numbers, not the address records
    ''' themselves.
    ''' </summary>
    Public ValidEmailsRows As New List(Of Integer)
    Public InValidEmailsRows As New List(Of Integer)
    Private ConnectionStatus As New List(Of String)
    ''' <summary>
    ''' Starts False at construction and stays False until other form code sets it.
    ''' </summary>
    Private FormLoadedFlag As Boolean = False
#End Region

    ''' <summary>
    ''' InitializeComponent creates every WithEvents control below; until it returns those fields
    ''' are Nothing, so no control may be touched before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when disposing the container throws, so
        ' the base form always releases its own resources.
        Try
            ' Components are released only when disposing is True, meaning Dispose was called
            ' explicitly, and only if the container was ever created, which the Nothing check
            ' guards.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    
    ''' <summary>
    ''' Container that Dispose releases; it can be Nothing, which is why Dispose tests it before
    ''' use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer


    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Four columns, ColumnHeader11 and 14 to 16; lvCompletedTasks below has two.
    ''' </summary>
    Friend WithEvents lvSendStatus As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvCompletedTasks As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents cmdNext As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdBack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdTools As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSendMail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ContextMenuStripSettings As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettingsTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarmelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuThemeLilian As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' DefaultLookAndFeel sets the default skin for the DevExpress controls in the application, not
    ''' just this form.
    ''' </summary>
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents TheAsphaltWorldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IMaginaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Comes from the DevExpress XtraBars library, unlike the ContextMenuStrip menus, which are
    ''' standard Windows Forms.
    ''' </summary>
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BlueTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2007BlueTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2007BlackTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2007SilverTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlackTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdLogs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ContextMenuStripLogs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemExportLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemViewOutPutFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewSessionLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogViewerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' DevExpress progress bar; its Position must stay between its Minimum and Maximum properties.
    ''' </summary>
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl

End Class
