<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePassword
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
        Me.lblOld = New System.Windows.Forms.Label
        Me.lblNew = New System.Windows.Forms.Label
        Me.lblRetype = New System.Windows.Forms.Label
        Me.txtOldPassword = New System.Windows.Forms.TextBox
        Me.txtNewPassword = New System.Windows.Forms.TextBox
        Me.txtRetypePassword = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblUser.Location = New System.Drawing.Point(15, 12)
        Me.lblUser.Size = New System.Drawing.Size(280, 18)
        Me.lblOld.Location = New System.Drawing.Point(15, 42)
        Me.lblOld.Size = New System.Drawing.Size(110, 18)
        Me.lblOld.Text = "Old Password"
        Me.lblNew.Location = New System.Drawing.Point(15, 70)
        Me.lblNew.Size = New System.Drawing.Size(110, 18)
        Me.lblNew.Text = "New Password"
        Me.lblRetype.Location = New System.Drawing.Point(15, 98)
        Me.lblRetype.Size = New System.Drawing.Size(110, 18)
        Me.lblRetype.Text = "Retype Password"
        Me.txtOldPassword.Location = New System.Drawing.Point(130, 40)
        Me.txtOldPassword.TabIndex = 0
        Me.txtNewPassword.Location = New System.Drawing.Point(130, 68)
        Me.txtNewPassword.TabIndex = 1
        Me.txtRetypePassword.Location = New System.Drawing.Point(130, 96)
        Me.txtRetypePassword.TabIndex = 2
        For Each t As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.txtOldPassword, Me.txtNewPassword, Me.txtRetypePassword}
            t.MaxLength = 20
            t.PasswordChar = "*"c
            t.Size = New System.Drawing.Size(150, 20)
        Next
        Me.cmdSave.Location = New System.Drawing.Point(124, 130)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "&Save"
        Me.cmdExit.Location = New System.Drawing.Point(205, 130)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 25)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "E&xit"
        Me.ClientSize = New System.Drawing.Size(300, 170)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUser, Me.lblOld, Me.lblNew, Me.lblRetype, Me.txtOldPassword, Me.txtNewPassword, Me.txtRetypePassword, Me.cmdSave, Me.cmdExit})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmChangePassword"
        Me.Text = "Change Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblOld As System.Windows.Forms.Label
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents lblRetype As System.Windows.Forms.Label
    Friend WithEvents txtOldPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtRetypePassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
End Class
