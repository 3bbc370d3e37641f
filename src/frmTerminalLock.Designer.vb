<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTerminalLock
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblUser = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.cmdUnlock = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblUser.Location = New System.Drawing.Point(15, 15)
        Me.lblUser.Size = New System.Drawing.Size(280, 20)
        Me.lblPassword.Location = New System.Drawing.Point(15, 48)
        Me.lblPassword.Size = New System.Drawing.Size(80, 18)
        Me.lblPassword.Text = "Password"
        Me.txtPassword.Location = New System.Drawing.Point(100, 45)
        Me.txtPassword.MaxLength = 20
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = "*"c
        Me.txtPassword.Size = New System.Drawing.Size(150, 20)
        Me.txtPassword.TabIndex = 0
        Me.cmdUnlock.Location = New System.Drawing.Point(175, 80)
        Me.cmdUnlock.Name = "cmdUnlock"
        Me.cmdUnlock.Size = New System.Drawing.Size(75, 25)
        Me.cmdUnlock.TabIndex = 1
        Me.cmdUnlock.Text = "&Unlock"
        Me.AcceptButton = Me.cmdUnlock
        Me.ClientSize = New System.Drawing.Size(310, 120)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUser, Me.lblPassword, Me.txtPassword, Me.cmdUnlock})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmTerminalLock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Terminal Locked"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdUnlock As System.Windows.Forms.Button
End Class
