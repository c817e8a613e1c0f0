''' <summary>
''' Help > About: the program's name and version, and whether this copy is the FREE or the Pro
''' version, with the registered company name when it is registered.
''' </summary>
Public Class frmAboutUs

    Private Sub frmAboutUs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' My.Application.Info reads this program's assembly, whichever program hosts the form.
        Me.Text = "About " & My.Application.Info.ProductName
        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString(2)
        If gbRegStatus = True Then
            lblRegStatus.Text = "Pro Version, registered to " & gCompanyName
        Else
            lblRegStatus.Text = "FREE Version"
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
