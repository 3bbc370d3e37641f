''' <summary>
''' Log-in: the user ID and the password are checked against P_User (active users only).
''' </summary>
Public Class frmLogin

    ''' <summary>
    ''' The name of the active user with this ID and password, or Nothing.
    ''' </summary>
    Public Shared Function UserNameFor(ByVal UserID As String, ByVal Password As String) As Object
        Dim Con As Object = New OleDb.OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        Dim Cmd As New OleDb.OleDbCommand("Select U_Name From P_User Where U_ID=? And Password=? And Active='Y'", Con)
        Cmd.Parameters.AddWithValue("@U_ID", Trim(UserID))
        Cmd.Parameters.AddWithValue("@Password", Encrypt_v1(Password))
        UserNameFor = Cmd.ExecuteScalar
        Con.Close()
    End Function

    ''' <summary>
    ''' True when an active user has this ID and password; then sets the current user's globals.
    ''' </summary>
    Public Function CheckLogin(ByVal UserID As String, ByVal Password As String) As Boolean
        Dim UName As Object = UserNameFor(UserID, Password)
        If UName Is Nothing Then Return False
        G__CURRENT_UID = UCase(Trim(UserID))
        G__CURRENT_UNAME = Trim(UName)
        Return True
    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If CheckLogin(txtUserID.Text, txtPassword.Text) Then
            Me.DialogResult = DialogResult.OK
        Else
            MsgBox("Invalid User ID or Password.", MsgBoxStyle.Critical)
            txtPassword.Text = ""
            txtPassword.Focus()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
