Option Compare Text

Imports System.IO

Public Class frmMessage
    Public fMain As frmEmailWizard

#Region "Form Level Events"

    ''' <summary>
    ''' End stops the whole program at once, so closing this step closes the entire wizard, not just
    ''' this form.
    ''' </summary>
    Private Sub frmMessage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        End
    End Sub

    Private Sub frmMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Index 0 is "Normal Importance", the first item in the designer's list, so every new
        ' message starts at normal priority.
        cboMessagePriority.SelectedIndex = 0
    End Sub

    Private Sub frmMessage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        ' The fields start at x=105, and subtracting 125 leaves a right margin for the form
        ' border. For example, a form 790 wide gives fields 665 wide.
        txtFromAddress.Width = Me.Width - 125
        txtFromName.Width = txtFromAddress.Width
        txtSubject.Width = txtFromAddress.Width
        lvAttachments.Width = txtFromAddress.Width
        ' The editor panel is docked to the bottom, so it grows upward into the space left below
        ' the header fields. For example, a form 580 high gives a panel 305 high.
        pnlMessageEditor.Height = Me.Height - 275
    End Sub

#End Region

#Region "Custom Methods"

    ''' <summary>
    ''' Walks the control tree recursively, depth first, and gives buttons, group boxes and labels
    ''' the system flat style. Each casted variable is reset on every pass so a match from an
    ''' earlier control cannot carry over.
    ''' </summary>
    Private Sub SetFlatStyleSystem(ByVal parent As Control)
        On Error Resume Next
        Dim ctrl As Control
        Dim ctrlB As ButtonBase
        Dim ctrlG As GroupBox
        Dim ctrlL As Label

        For Each ctrl In parent.Controls
            ctrlB = Nothing
            ctrlG = Nothing
            ctrlL = Nothing

            If TypeOf ctrl Is ButtonBase Then ctrlB = CType(ctrl, ButtonBase)
            If TypeOf ctrl Is GroupBox Then ctrlG = CType(ctrl, GroupBox)
            If TypeOf ctrl Is Label Then ctrlL = CType(ctrl, Label)

            If ctrlB IsNot Nothing Then
                ctrlB.FlatStyle = FlatStyle.System
            ElseIf ctrlG IsNot Nothing Then
                ctrlG.FlatStyle = FlatStyle.System
            ElseIf ctrlL IsNot Nothing Then
                ctrlL.FlatStyle = FlatStyle.System
            End If

            SetFlatStyleSystem(ctrl)
        Next
    End Sub

#End Region

#Region "Toolbar Events"

    Private Sub tbNext_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbNext.ItemClick
        On Error Resume Next
        ' The form is hidden and the send screen is requested only after every field check passes.
        ' fMain must be assigned by the owning wizard before the user can click.
        If ValidateForm() = True Then
            Me.Visible = False
            fMain.ShowEmailSendScreen()
        End If
    End Sub

    Private Sub tbPrevious_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbPrevious.ItemClick
        On Error Resume Next
        ' Going back skips validation, so a half-filled message stays on this hidden form for when
        ' the user returns.
        fMain.ShowExcludeListScreen()
        Me.Visible = False
    End Sub

#End Region

    Private Sub lvAttachments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvAttachments.KeyDown
        On Error Resume Next
        If e.KeyValue = Keys.Delete Then
            ' Removes the selected items from the highest index down, so each removal cannot shift
            ' the indices still waiting. For example, with items 1 and 3 selected, 3 is removed
            ' first and then 1.
            For i As Int16 = lvAttachments.SelectedItems.Count - 1 To 0 Step -1
                lvAttachments.Items.RemoveAt(lvAttachments.SelectedIndices(i))
            Next
        End If 'keyvalue=delete
    End Sub

#Region " Toolbar Methods "

    Private Sub tbAttach_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbAttach.ItemClick
        AddFile()
    End Sub

    Private Sub AddFile()
        On Error Resume Next
        ' The folder used last time is kept in the registry, with c:\ as the default on first use.
        Dim StartDir As String = GetRegistrySetting("EasyEmailSender", "Settings", "AttachmentFolderStartDir", "c:\")

        With OpenFileDialog1
            .InitialDirectory = StartDir
            .FileName = ""
            .Title = "Add Attachment File"
            .Filter = "All Files(*.*)|*.*"
            ' Cancelling exits before the registry write, so the remembered folder changes only
            ' when a file is really picked.
            If Not .ShowDialog() = System.Windows.Forms.DialogResult.OK Then Exit Sub
            If .FileName = "" Then Exit Sub

            StartDir = Path.GetDirectoryName(.FileName)
        End With

        SaveRegistrySetting("EasyEmailSender", "Settings", "AttachmentFolderStartDir", StartDir)
        ' The same path can be added more than once, because the list is not checked for
        ' duplicates.
        lvAttachments.Items.Add(OpenFileDialog1.FileName)
    End Sub

    Private Sub ClearForm()
        On Error Resume Next
        ' Only the sender, subject, body, attachments and HTML page are reset; the chosen priority
        ' is kept.
        If MsgBox("Are you sure you want to clear the contents of this message?", MsgBoxStyle.YesNo, "Confirm") = MsgBoxResult.No Then Exit Sub

        txtFromAddress.Text = ""
        txtFromName.Text = ""
        txtSubject.Text = ""
        TextEditor1.txtTextMessage.Text = ""
        lvAttachments.Items.Clear()
        HtmlEditor1.HtmlEditorControl1.NavigateToUrl("about:blank")
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure. That failure shows one message
    ''' and focuses the field at fault, except for the body, which gets no focus.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        On Error Resume Next

        ' The text is lowered first, so the domain match ignores case.
        If txtFromAddress.Text.ToLower.EndsWith("zaltario.biz") Then
            MsgBox("This program won't let you send an email using the zaltario.biz domain!  " & _
            "Use your own valid email address.", MsgBoxStyle.Exclamation)
            txtFromAddress.Select()
            Return False
        End If

        'REQUIRE A FROM ADDRESS
        If txtFromAddress.Text = "" Then
            MsgBox("From address missing! Please enter a from address", MsgBoxStyle.Exclamation)
            txtFromAddress.Select()
            Return False
        End If

        'VALIDATE FROM ADDRESS    
        Dim ErrorMessage As String = ""
        ' ErrorMessage is not shown; the user always sees the same general message.
        If Not IsEMailAddress(txtFromAddress.Text, ErrorMessage) Then
            MsgBox("Invalid email address! Please enter a valid from email address", MsgBoxStyle.Exclamation)
            txtFromAddress.Select()
            Return False
        End If

        'REQUIRE A FROM NAME
        If txtFromName.Text = "" Then
            MsgBox("From name missing!  Please enter a from name", MsgBoxStyle.Exclamation)
            txtFromName.Select()
            Return False
        End If

        'REQUIRE A SUBJECT
        If txtSubject.Text = "" Then
            MsgBox("Subject missing! Please enter a subject for the message", MsgBoxStyle.Exclamation)
            txtSubject.Select()
            Return False
        End If

        'REQUIRE A MESSAGE
        If TextEditor1.txtTextMessage.Text = "" And HtmlEditor1.HTMLSource = "" Then
            MsgBox("Message missing! An Html or Text message is required.", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function

    Private Sub tbClear_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbClear.ItemClick
        ClearForm()
    End Sub

    Public Function GetHtml() As String
        On Error Resume Next
        ' If reading the editor fails, the error is skipped and the function returns Nothing.
        Return HtmlEditor1.HTMLSource
    End Function

    Private Sub tbPreview_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbPreview.ItemClick
        PreviewMessage()
    End Sub

    Private Sub PreviewMessage()
        Dim htmlCode As String
        Dim sFolder As String = Application.StartupPath

        Try
            'get html code of web browser control
            htmlCode = GetHtml()

            ' write html code to a file
            Dim sw As New StreamWriter(sFolder & "\temp.htm", False)
            sw.Write(htmlCode)
            ' The writer is closed before the file is opened, so the browser reads the complete
            ' content.
            sw.Close()

            'open file in the default browser
            OpenWithSystemHandler(sFolder & "\temp.htm")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region
End Class
