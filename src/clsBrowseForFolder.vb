''' <summary>
''' Asks for a folder through the Windows Forms folder dialog. After ShowDialog, Filename is the
''' chosen folder, or "" when the dialog was cancelled.
''' </summary>
Public Class clsBrowseForFolder
    Public Enum eStartLocation
        Desktop
    End Enum
    ''' <summary>The folder dialog offers folders only; this style changes nothing.</summary>
    Public Enum eStyle
        BrowseForComputer
    End Enum
    Public StartLocation As eStartLocation
    Public Style As eStyle
    Public Description As String
    Public Filename As String = ""

    Public Sub ShowDialog()
        Using dlg As New FolderBrowserDialog
            dlg.Description = Description
            If StartLocation = eStartLocation.Desktop Then dlg.RootFolder = Environment.SpecialFolder.Desktop
            If dlg.ShowDialog() = DialogResult.OK Then
                Filename = dlg.SelectedPath
            Else
                Filename = ""
            End If
        End Using
    End Sub
End Class
