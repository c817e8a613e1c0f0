Public Class clsBrowseForFolder
    Public Enum eStartLocation
        Desktop
    End Enum
    Public Enum eStyle
        BrowseForComputer
    End Enum
    Public StartLocation As eStartLocation
    Public Style As eStyle
    Public Description As String
    Public Filename As String = ""
    Public Sub ShowDialog()
    End Sub
End Class
