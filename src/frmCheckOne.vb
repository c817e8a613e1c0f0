Public Class frmCheckOne
    Inherits Form
End Class
