Imports Easy_Email_Sender

Public Class RegistrationTests

    ''' <summary>
    ''' Resets settings so each test starts unregistered.
    ''' </summary>
    Private Shared Function Started() As frmEmailWizard
        ResetSettings()
        Return StartWizard()
    End Function

    <Fact>
    Public Sub WrongCodeIsRefusedNothingSavedAndFormFadesBeforeClosing()
        UI.Run(Sub()
                   Dim f = Started()
                   Dim reg As Register = Nothing
                   Dim openAfterClose As Boolean
                   ' The handler runs while the Register dialog is shown. The snapshot right after
                   ' the Close click shows the dialog still visible and fully opaque, so the fade
                   ' follows the click.
                   Reply([On](Of Register)(Sub(d)
                                               reg = d
                                               d.txtCustomerName.Text = "Ann Example"
                                               d.txtRegCode.Text = "EES-12345-ABCDE-FGHIJ-KLMNO"
                                               d.cmdRegister.PerformClick()
                                               d.cmdClose.PerformClick()
                                               openAfterClose = d.Visible AndAlso d.Opacity = 1
                                           End Sub))
                   f.RegistrationToolStripMenuItem.PerformClick()
                   Assert.Equal({"Invalid Registration Code!"}, Messages)
                   Assert.True(openAfterClose)
                   ' By the time the menu click returns, the dialog is hidden and its opacity has
                   ' fallen below 0.1.
                   Assert.False(reg.Visible)
                   Assert.True(reg.Opacity < 0.1)
                   ' Both settings are concatenated, so an empty result means neither was saved.
                   Assert.Equal("", GetSetting("EasyEmailSender", "Settings", "RegKey", "") & GetSetting("EasyEmailSender", "Settings", "CustName", ""))
                   Assert.False(gbRegStatus)
                   ' A refused code leaves the title showing the free version.
                   Assert.EndsWith("(FREE Version)", f.Text)
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub EmptyNameOrCodeIsAskedFor()
        UI.Run(Sub()
                   Dim f = Started()
                   Dim free As String = ""
                   Reply([On](Of Register)(Sub(d)
                                               ' Records the status label and the button's state
                                               ' before any input.
                                               free = d.lblRegStatus.Text & "|" & d.cmdRegister.Enabled
                                               d.txtRegCode.Text = "EES-12345-ABCDE-FGHIJ-KLMNO"
                                               ' A code without a name is asked to add the name,
                                               ' and a name without a code is asked to add the
                                               ' code, in that order.
                                               d.cmdRegister.PerformClick()
                                               d.txtCustomerName.Text = "Ann Example"
                                               d.txtRegCode.Text = ""
                                               d.cmdRegister.PerformClick()
                                               d.cmdClose.PerformClick()
                                           End Sub))
                   f.RegistrationToolStripMenuItem.PerformClick()
                   Assert.Equal("Free Version!|True", free)
                   Assert.Equal({"Please enter customer name please!", "Please enter registration code please!"}, Messages)
                   f.Hide()
               End Sub)
    End Sub

End Class
