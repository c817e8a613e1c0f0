<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckOne
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.cmdVerify = New DevExpress.XtraEditors.SimpleButton()
        Me.lvResults = New System.Windows.Forms.ListView()
        Me.colCheck = New System.Windows.Forms.ColumnHeader()
        Me.colResult = New System.Windows.Forms.ColumnHeader()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(12, 12)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(150, 13)
        Me.lblEmail.TabIndex = 0
        Me.lblEmail.Text = "Enter Email Address to Verify"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(12, 30)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(300, 20)
        Me.txtEmail.TabIndex = 1
        '
        'cmdVerify
        '
        Me.cmdVerify.Location = New System.Drawing.Point(318, 25)
        Me.cmdVerify.Name = "cmdVerify"
        Me.cmdVerify.Size = New System.Drawing.Size(90, 30)
        Me.cmdVerify.TabIndex = 2
        Me.cmdVerify.Text = "Verify"
        '
        'lvResults
        '
        Me.lvResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCheck, Me.colResult})
        Me.lvResults.FullRowSelect = True
        Me.lvResults.GridLines = True
        Me.lvResults.Location = New System.Drawing.Point(12, 62)
        Me.lvResults.Name = "lvResults"
        Me.lvResults.Size = New System.Drawing.Size(396, 120)
        Me.lvResults.TabIndex = 3
        Me.lvResults.View = System.Windows.Forms.View.Details
        '
        'colCheck
        '
        Me.colCheck.Text = "Check"
        Me.colCheck.Width = 80
        '
        'colResult
        '
        Me.colResult.Text = "Result"
        Me.colResult.Width = 300
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(338, 190)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(70, 30)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "Close"
        '
        'frmCheckOne
        '
        Me.AcceptButton = Me.cmdVerify
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 232)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lvResults)
        Me.Controls.Add(Me.cmdVerify)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckOne"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Verify Email Address"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents cmdVerify As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lvResults As System.Windows.Forms.ListView
    Friend WithEvents colCheck As System.Windows.Forms.ColumnHeader
    Friend WithEvents colResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
End Class
