Imports Easy_Email_Sender

Public Class StartTests

    <Fact>
    Public Sub StartsFreeVersionOnRecipientPageWithSavedSkinAndTips()
        UI.Run(Sub()
                   ' With showTips True the ShowTips setting is left unsaved, so the tips window
                   ' opens at start. Black is saved before StartWizard, which reads it.
                   ResetSettings(showTips:=True)
                   SaveSetting("EasyEmailSender", "Settings", "Theme", "Black")
                   Dim f = StartWizard()
                   Assert.EndsWith("(FREE Version)", f.Text)
                   Assert.Equal(0, f.XtraTabControl1.SelectedTabPageIndex)
                   Assert.True(f.XtraTabPage1.Visible)
                   Assert.Equal("Black", f.DefaultLookAndFeel1.LookAndFeel.ActiveSkinName)
                   Assert.True(f.BlackTheme.Checked)
                   ' Exactly one tips form must be open. It is disposed so that it does not linger
                   ' into later tests.
                   Dim tips = Application.OpenForms.OfType(Of frmTips).Single()
                   Assert.True(tips.Visible)
                   tips.Dispose()
                   f.Hide()
               End Sub)
    End Sub

End Class
