''' <summary>
''' Shows the default DNS server name from DnsQuery in the title bar, with a wait cursor meanwhile.
''' </summary>
Public Class frmTest

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        Dim Dns As New DnsQuery
        Me.Text = Dns.GetDefaultNS
        Me.Cursor = Cursors.Default
    End Sub
End Class
