Imports System.IO

''' <summary>
''' Merge Email Lists: reads the address files the user picks, one record a line in any layout that
''' GetEmailFromMailListRecord knows, and writes every valid address they hold, each once (ignoring
''' case, first spelling kept), to one file, one address a line.
''' </summary>
Public Class frmTools

    Private Sub cmdMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMerge.Click
        OpenFileDialog1.Title = "Select the Email Lists to Merge"
        OpenFileDialog1.Filter = "Text Files|*.txt;*.csv|All|*.*"
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK OrElse OpenFileDialog1.FileNames.Length = 0 Then
            MsgBox("No email lists were selected.", MsgBoxStyle.Exclamation, "Merge Email Lists")
            Exit Sub
        End If

        SaveFileDialog1.Title = "Save Merged Email List"
        SaveFileDialog1.Filter = "Text Files|*.txt|All|*.*"
        SaveFileDialog1.FileName = "Merged List.txt"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Addresses As New List(Of String)
            Dim Seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each sFile As String In OpenFileDialog1.FileNames
                For Each sRecord As String In File.ReadAllLines(sFile)
                    ' A record that is itself an address comes back as it was, spaces and all.
                    Dim sEmail As String = Trim(GetEmailFromMailListRecord(sRecord))
                    If IsEMailAddress(sEmail) AndAlso Seen.Add(sEmail) Then Addresses.Add(sEmail)
                Next
            Next
            File.WriteAllLines(SaveFileDialog1.FileName, Addresses)
            Me.Cursor = Cursors.Default
            MsgBox(Addresses.Count & " email addresses written to " & SaveFileDialog1.FileName, MsgBoxStyle.Information, "Merge Email Lists")
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
