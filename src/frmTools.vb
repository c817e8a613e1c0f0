Public Class frmTools
    Inherits Form
End Class
