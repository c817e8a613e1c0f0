Option Compare Text

Imports Easy_Email_Sender.Org.Mentalis.Utilities

Public Class frmWhois

    Private WithEvents Timer As New System.Timers.Timer With {.SynchronizingObject = Me}
    Private blnClose As Boolean = False
    ''' <summary>
    ''' Each tick removes 0.1 opacity. From fully opaque, about ten 60 ms ticks (roughly 600 ms)
    ''' bring the form to 0, and then the close is let through.
    ''' </summary>
    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        ' Subtract 10 percent from the opacity
        On Error Resume Next
        Me.Opacity = Me.Opacity - 0.1

        ' If the opacity value is zero, disable the timer and close the form
        If Me.Opacity = 0 Then
            ' The flag must be set before Close, or FormClosing would cancel this close too and
            ' restart the fade without end.
            Timer.Enabled = False
            blnClose = True
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Whitespace-only text passes the empty check and is sent to the resolver. Any failure from
    ''' the lookup is shown as a connection error.
    ''' </summary>
    Private Sub PerformWhois()
        Try
            'we must have something in the textbox first
            If txtQuery.Text = "" Then
                MsgBox("Please enter a domain name in the box provided.", MsgBoxStyle.Critical, "Invalid Domain Name")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            RichTextBox1.Text = WhoisResolver.Whois(txtQuery.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Connection Error!")
        End Try
        ' This sits outside the Try, so the wait cursor is reset after both a result and an error.
        ' The empty-text exit leaves earlier, before the cursor was changed.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Print()
        'Send information to the printing control
        If RichTextBox1.Text.Length = 0 Then
            MsgBox("No information to print!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' This comes after the empty check, so printing failures from here on are ignored silently
        ' rather than reported.
        On Error Resume Next
        Dim MyPrinter As New TextPrint(RichTextBox1.Text)
        MyPrinter.Font = New Font("Tahoma", 9)
        MyPrinter.Print()
    End Sub

    ''' <summary>
    ''' Every close request, whether from the Close button or the title bar, is cancelled the first
    ''' time and starts the fade timer instead.
    ''' </summary>
    Private Sub frmWhois_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'smooth closing
        On Error Resume Next
        If blnClose = False Then
            e.Cancel = True

            ' Set the timer interval to 60 milliseconds
            Timer.Interval = 60

            ' Enable the timer
            Timer.Enabled = True
        End If
    End Sub

    Private Sub cmdVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerify.Click
        Me.PerformWhois()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        'prints the document
        Me.Print()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.SaveWhoisQuery()
    End Sub

    Private Sub SaveWhoisQuery()
        Try
            If RichTextBox1.Text.Length = 0 Then
                MsgBox("There are no results to save", MsgBoxStyle.Exclamation)
            Else

                'Go ahead and save the query to disk
                SaveFileDialog1.Title = "Save WHOIS Results"

                SaveFileDialog1.Filter = "Whois Results|*.txt"
                SaveFileDialog1.FileName = "Whois Results"
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

                    ' PlainText writes only the text, with no rich-text formatting. Failures such
                    ' as a locked file are reported by the message box below.
                    RichTextBox1.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.PlainText)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
