Imports Easy_Email_Sender.modMain

Friend Class Program
    Private Sub New()
    End Sub

    <STAThread()> _
    Public Shared Sub Main()
        ' Any failure while registering skins, reading the saved theme or checking
        ' registration is skipped, so startup always continues to the main form.
        On Error Resume Next
        DevExpress.UserSkins.OfficeSkins.Register()
        DevExpress.Skins.SkinManager.EnableFormSkins()

        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        Dim strSkinName As String
        ' The theme name is read from the EasyEmailSender/Settings/Theme setting and falls
        ' back to "Carmel" when none has been saved.
        strSkinName = GetSetting("EasyEmailSender", "Settings", "Theme", "Carmel")

        Dim f As New frmEmailWizard

        ' The skin is applied before Application.Run, so the form first appears already
        ' themed.
        f.DefaultLookAndFeel1.LookAndFeel.SetSkinStyle(strSkinName)


        CheckRegistration() 'Check Registration

        Dim blnCheck As Boolean = gbRegStatus

        ' Run blocks until the main form closes.
        Application.Run(f)
    End Sub
End Class
