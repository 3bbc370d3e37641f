''' <summary>
''' The current user changes his own password: the old one, the new one and the new one again.
''' </summary>
Public Class frmChangePassword

    Private Sub frmChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdiParent = MDIParent1
        lblUser.Text = Trim(G__CURRENT_UNAME) & " (" & Trim(G__CURRENT_UID) & ")"
    End Sub

    Private Sub frmChangePassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = 27 Then Me.Close()
    End Sub

    Private Sub SaveData()
        If frmLogin.UserNameFor(G__CURRENT_UID, txtOldPassword.Text) Is Nothing Then
            MsgBox("Old Password Is Wrong.", MsgBoxStyle.Critical)
            txtOldPassword.Focus()
            Exit Sub
        End If
        If Trim(txtNewPassword.Text) = "" Then
            MsgBox("User Must Have Password.", MsgBoxStyle.Critical)
            txtNewPassword.Focus()
            Exit Sub
        End If
        If txtNewPassword.Text <> txtRetypePassword.Text Then
            MsgBox("Password Mismatch.", MsgBoxStyle.Critical)
            txtRetypePassword.Focus()
            Exit Sub
        End If

        Dim Con As Object = New OleDb.OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        Dim Cmd As New OleDb.OleDbCommand("Update P_User Set Password=? Where U_ID=?", Con)
        Cmd.Parameters.AddWithValue("@Password", Encrypt_v1(txtNewPassword.Text))
        Cmd.Parameters.AddWithValue("@U_ID", Trim(G__CURRENT_UID))
        Cmd.ExecuteNonQuery()
        Con.Close()
        MsgBox("Password Changed.", MsgBoxStyle.Information)
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
