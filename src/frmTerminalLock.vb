''' <summary>
''' Locks the program until the current user's password is typed.
''' </summary>
Public Class frmTerminalLock

    Private Sub frmTerminalLock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblUser.Text = "Locked by " & Trim(G__CURRENT_UNAME) & " (" & Trim(G__CURRENT_UID) & ")"
        txtPassword.Text = ""
    End Sub

    Private Sub cmdUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnlock.Click
        If frmLogin.UserNameFor(G__CURRENT_UID, txtPassword.Text) Is Nothing Then
            MsgBox("Wrong Password. The terminal stays locked.", MsgBoxStyle.Critical)
            txtPassword.Text = ""
            txtPassword.Focus()
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' The lock closes only through the right password.
    ''' </summary>
    Private Sub frmTerminalLock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> DialogResult.OK And e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
End Class
