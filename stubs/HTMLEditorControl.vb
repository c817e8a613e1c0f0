' Stand-in for the HTMLEditorControl library (an HTML editor on the browser engine, and a text
' editor), which no package registry serves. Mono has no HTML engine, so text boxes serve: the
' HTML editor edits the message's HTML source as text.
Namespace Global.HTMLEditorControl

    Public Class HtmlEditorControl
        Inherits TextBox

        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Both
            Dock = DockStyle.Fill
        End Sub

        ''' <summary>Loads the document at url: about:blank is the empty document, else a local file.</summary>
        Public Sub NavigateToUrl(ByVal url As String)
            If url = "about:blank" Then
                Text = ""
            Else
                Text = System.IO.File.ReadAllText(url)
            End If
        End Sub
    End Class

    Public Class HtmlEditor
        Inherits UserControl

        Public ReadOnly HtmlEditorControl1 As New HtmlEditorControl

        Public Sub New()
            Controls.Add(HtmlEditorControl1)
        End Sub

        Public Property HTMLSource As String
            Get
                Return HtmlEditorControl1.Text
            End Get
            Set(ByVal value As String)
                HtmlEditorControl1.Text = value
            End Set
        End Property
    End Class

    Public Class TextEditor
        Inherits UserControl

        Public ReadOnly txtTextMessage As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(txtTextMessage)
        End Sub

        Public Property DocumentText As String
            Get
                Return txtTextMessage.Text
            End Get
            Set(ByVal value As String)
                txtTextMessage.Text = value
            End Set
        End Property
    End Class

End Namespace
