''' <summary>
''' Displays HTML tip pages in an embedded browser and steps forward or back through a list built on
''' load, wrapping at either end. The startup-tips checkbox is read from and written back to the
''' application's stored settings. The first close request is cancelled and a timer fades the form
''' out, then closes it for real.
''' </summary>
Public Class frmTips
    ''' <summary>
    ''' Full paths of the five tip pages in display order, filled in Load.
    ''' </summary>
    Dim TipFiles As New ArrayList
    ''' <summary>
    ''' Starts at 0 to match the Tip1 page that Load opens first.
    ''' </summary>
    Dim CurrentTipIndex As Short = 0
    Private WithEvents Timer As New System.Timers.Timer With {.SynchronizingObject = Me}
    ''' <summary>
    ''' Set only when the fade ends, so the final Close passes FormClosing.
    ''' </summary>
    Dim blnClose As Boolean = False

    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        On Error Resume Next
        ' At 0.1 per 60 ms tick, a fade from full opacity takes about ten ticks.
        Me.Opacity = Me.Opacity - 0.1
        If Me.Opacity = 0 Then
            Timer.Enabled = False
            blnClose = True
            Me.Close()
        End If
    End Sub

    Private Sub frmTips_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel this close and start the fade; the timer closes the form later with the flag set.
        If Not blnClose Then
            e.Cancel = True
            Timer.Interval = 60
            Timer.Enabled = True
        End If
    End Sub

    Private Sub frmTips_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        WebBrowser1.Navigate(Application.StartupPath & "\Tip1.html")

        'This code gets the whether or not to show tips at startup
        ' GetSetting returns True when nothing is stored. Assigning True raises CheckedChanged,
        ' which saves the same value again; a stored False leaves the box unchanged, so no message
        ' appears.
        chkShowTips.Checked = GetSetting("EasyEmailSender", "Settings", "ShowTips", True)

        TipFiles.Add(Application.StartupPath & "\Tip1.html")
        TipFiles.Add(Application.StartupPath & "\Tip2.html")
        TipFiles.Add(Application.StartupPath & "\Tip3.html")
        TipFiles.Add(Application.StartupPath & "\Tip4.html")
        TipFiles.Add(Application.StartupPath & "\Tip5.html")
    End Sub

    Private Sub chkShowTips_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowTips.CheckedChanged
        Try

            'Check to see if checked or not
            If chkShowTips.Checked = True Then

                'Write Value to Registry
                SaveSetting("EasyEmailSender", "Settings", "ShowTips", True)

            Else

                'Write Value to Registry
                SaveSetting("EasyEmailSender", "Settings", "ShowTips", False)

                'Inform the User of how to turn back on
                MsgBox("You can open this screen by selecting Tips on the Help menu at a later time", MsgBoxStyle.Information)
            End If

        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub NextTip()
        On Error Resume Next
        ' At index 4 of five files, the next tip wraps to index 0.
        If CurrentTipIndex < TipFiles.Count - 1 Then
            CurrentTipIndex += 1
        Else
            CurrentTipIndex = 0
        End If
        Dim strFileName As String = TipFiles.Item(CurrentTipIndex)
        WebBrowser1.Navigate(strFileName)
    End Sub

    Private Sub PreviousTip()
        On Error Resume Next
        If CurrentTipIndex > 0 Then
            CurrentTipIndex -= 1
        Else
            ' Wraps to the fifth of the paths added in Load.
            CurrentTipIndex = 4
        End If
        Dim strFileName As String = TipFiles.Item(CurrentTipIndex)
        WebBrowser1.Navigate(strFileName)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Call Me.NextTip()
    End Sub

    Private Sub cmdPreviousTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreviousTip.Click
        Call Me.PreviousTip()
    End Sub
End Class
