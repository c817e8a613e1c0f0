Public Class frmAboutUs
    Inherits Form
End Class
