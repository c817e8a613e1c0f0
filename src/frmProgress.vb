''' <summary>
''' A small window that shows how far a long write has got: Total is the number of records to write
''' and Count, set by the caller's loop, the number written so far.
''' </summary>
Public Class frmProgress

    Public Property Total As Integer
        Get
            Return ProgressBar1.Maximum
        End Get
        Set(ByVal value As Integer)
            ProgressBar1.Maximum = Math.Max(value, 0)
        End Set
    End Property

    Public Property Count As Integer
        Get
            Return ProgressBar1.Value
        End Get
        Set(ByVal value As Integer)
            ProgressBar1.Value = Math.Min(Math.Max(value, 0), ProgressBar1.Maximum)
            lblStatus.Text = ProgressBar1.Value & " of " & ProgressBar1.Maximum
            Application.DoEvents()
        End Set
    End Property

End Class
