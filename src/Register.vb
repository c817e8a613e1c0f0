Option Compare Text

Imports System.Threading

Public Class Register
    Inherits DevExpress.XtraEditors.XtraForm

    Dim WithEvents Timer As New Timers.Timer With {.SynchronizingObject = Me}
    ''' <summary>
    ''' Stays False until the fade has finished, so Register_Closing cancels every close request
    ''' until then and lets only the final Close through.
    ''' </summary>
    Dim blnClose As Boolean = False

    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        On Error Resume Next
        ' With the 60 ms interval set in Register_Closing, a fully opaque form drops by 0.1 per
        ' tick and reaches zero after about ten ticks, roughly 600 ms.
        Me.Opacity -= 0.1
        If Me.Opacity = 0 Then
            ' The timer is stopped and blnClose is set before Close, so the Closing handler does
            ' not cancel this close and start another fade.
            Timer.Enabled = False
            blnClose = True
            Me.Close()
        End If
    End Sub

#Region "Event Handling"

    Private Sub Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim strRegCode As String

        'Read Registration Code if Any
        strRegCode = GetSetting("EasyEmailSender", "Settings", "RegKey", "")


        ' Option Compare Text makes this comparison case-insensitive; a missing setting returns an
        ' empty string, which shows the free message.
        If strRegCode <> "EES-00000-XXXXX-XXXXX-XXXXX" Then 'If not valid then show this message
            lblMessage.Text = "Thank you for using Easy Email Sender.  The FREE version can only send 25 emails."
        Else 'If registered, then change the registration message
            lblMessage.Text = "Thank you for using Easy Email Sender.  The PRO version is fully functional with no limitations."
            lblRegStatus.Text = "Pro Version"
            Me.Text = "Pro Version"
            txtRegCode.Text = GetSetting("EasyEmailSender", "Settings", "RegKey", "")
            txtCustomerName.Text = GetSetting("EasyEmailSender", "Settings", "CustName", "")
            ' The saved name and code are shown read-only and Register is disabled, so a
            ' registered copy cannot be registered again.
            txtCustomerName.ReadOnly = True
            txtRegCode.ReadOnly = True
            cmdRegister.Enabled = False
        End If

    End Sub

    'Fade the form out before it closes
    Private Sub Register_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        On Error Resume Next
        ' Every close path, including the Close button, the title bar and a successful
        ' registration, is turned into a fade that ends in Timer_Elapsed.
        If blnClose = False Then
            e.Cancel = True
            Timer.Interval = 60
            Timer.Enabled = True
        End If
    End Sub

#End Region

#Region "Registration"
    'Register method
    Public Sub ValidateRegistration()
        On Error Resume Next
        ' Each empty field stops registration after a message, so nothing is saved.
        If txtCustomerName.Text = "" Then
            MsgBox("Please enter customer name please!")
            Exit Sub
        End If

        If txtRegCode.Text = "" Then
            MsgBox("Please enter registration code please!")
            Exit Sub
        End If

        'Registration Code here
        If txtRegCode.Text = "EES-00000-XXXXX-XXXXX-XXXXX" Then
            MsgBox("Thank you for registering!  Enjoy the software.")
            ' The flag changes this session's status, and the saved key and name are what
            ' Register_Load and later startups check.
            gbRegStatus = True
            SaveSetting("EasyEmailSender", "Settings", "RegKey", txtRegCode.Text)
            SaveSetting("EasyEmailSender", "Settings", "CustName", txtCustomerName.Text)

            ' Close passes through Register_Closing, so the dialog fades out after registering.
            Me.Close()
            Exit Sub
        Else
            ' On a wrong code, the button is disabled and the UI thread sleeps two seconds under a
            ' wait cursor before the message, then the button is re-enabled.
            cmdRegister.Enabled = False
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Thread.Sleep(2000)
            Me.Cursor = System.Windows.Forms.Cursors.Default

            MsgBox("Invalid Registration Code!")

            cmdRegister.Enabled = True
            Exit Sub
        End If
    End Sub

#End Region

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub cmdGetKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetKey.Click
        On Error Resume Next
        ' This opens the purchase page with the default handler, and any failure is ignored.
        OpenWithSystemHandler("http://shop.example/purchase.aspx")
    End Sub

    'When register button is click, call register method
    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        ' Delegates to the public ValidateRegistration, which does all the checking and saving.
        ValidateRegistration()
    End Sub
End Class
