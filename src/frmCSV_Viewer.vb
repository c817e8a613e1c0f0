Imports System.IO

''' <summary>
''' Shows a CSV log: its first line as the column headers and each further line as a row. Opened
''' without a file, it asks for a .csv file to show.
''' </summary>
Public Class frmCSV_Viewer

    Private FileLoaded As Boolean = False

    Public Sub LoadSessionLog(ByVal FileName As String)
        Dim sLines() As String = File.ReadAllLines(FileName)
        lvLog.BeginUpdate()
        lvLog.Columns.Clear()
        lvLog.Items.Clear()
        If sLines.Length > 0 Then
            For Each sHeader As String In Split(sLines(0), ",")
                lvLog.Columns.Add(sHeader, 120)
            Next
            For i As Integer = 1 To sLines.Length - 1
                lvLog.Items.Add(New ListViewItem(Split(sLines(i), ",")))
            Next
        End If
        lvLog.EndUpdate()
        FileLoaded = True
    End Sub

    Private Sub frmCSV_Viewer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If FileLoaded Then Exit Sub

        OpenFileDialog1.Title = "Open Log File"
        OpenFileDialog1.Filter = "Comma Separated|*.csv|All|*.*"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Try
            LoadSessionLog(OpenFileDialog1.FileName)
            Me.Text = "Log Viewer - " & Path.GetFileName(OpenFileDialog1.FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
