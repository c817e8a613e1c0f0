Imports Easy_Email_Sender

Public Class StartTests

    <Fact>
    Public Sub StartsFreeVersionOnRecipientPage()
        UI.Run(Sub()
                   ResetSettings()
                   SaveSetting("EasyEmailSender", "Settings", "ShowTips", "False")
                   Dim f = StartWizard()
                   Assert.EndsWith("(FREE Version)", f.Text)
                   Assert.Equal(0, f.XtraTabControl1.SelectedTabPageIndex)
                   Assert.True(f.XtraTabPage1.Visible)
                   f.Hide()
               End Sub)
    End Sub

End Class
