Public Class TextPrint
    Public Font As Font
    Public Sub New(ByVal text As String)
    End Sub
    Public Sub Print()
    End Sub
End Class
