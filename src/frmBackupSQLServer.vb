Imports System.Data.OleDb
Public Class frmBackupSQLServer
    Private Sub frmBackupSQLServer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The box starts with the name in G__DATABASENAME, and the user may change it before
        ' backing up.
        txtDatabaseName.Text = G__DATABASENAME
    End Sub

    Private Sub frmBackupSQLServer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Asc gives the character code: 27 is Esc, which closes the form, and 13 is Enter, which
        ' moves focus on as Tab would.
        Select Case Asc(e.KeyChar)
            Case 27
                Me.Close()
            Case 13
                SendKeys.Send("{TAB}")
        End Select
    End Sub

    Private Sub CmbSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSaveFile.Click
        ' Only an OK from the dialog changes lblBackupFile, so cancelling keeps the earlier
        ' choice; if the label is empty, BackupSQLServerData refuses to run.
        If FileDialog.ShowDialog() = DialogResult.OK Then lblBackupFile.Text = FileDialog.FileName
    End Sub

    Private Sub CmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBackup.Click
        Call BackupSQLServerData()
    End Sub

    Private Sub BackupSQLServerData()
        Dim cmdBack As OleDbCommand
        Dim conMaster As Object = New OleDbConnection

        If Trim(lblBackupFile.Text) = "" Then
            MsgBox("Must Select Backup To File Option", MsgBoxStyle.Critical, "Error...")
            CmbSaveFile.Focus()
            Exit Sub
        End If
        If Trim(txtDatabaseName.Text) = "" Then
            MsgBox("Database Name should not be blank.", MsgBoxStyle.Critical, "Error...")
            txtDatabaseName.Focus()
            Exit Sub
        End If

        ' The backup runs on a connection to the master database rather than the working
        ' connection in ConString.
        conMaster.ConnectionString = DatabaseLibrary.MasterDatabaseConString
        conMaster.open()
        Try
            ' Doubling ']' inside the bracketed name and "'" inside the quoted path keeps each as
            ' a literal; for example, the path C:\O'Neil.bak is sent as 'C:\O''Neil.bak'.
            cmdBack = New OleDbCommand("BACKUP DATABASE [" + Replace(Trim(txtDatabaseName.Text), "]", "]]") + "] TO DISK = '" + Replace(lblBackupFile.Text, "'", "''") + "'", conMaster)
            cmdBack.ExecuteNonQuery()
            MsgBox("Complete Backup Database.")
        Catch ex As Exception
            ' The provider's own message comes first, then the general error box.
            MsgBox(ex.Message)
            MsgBox("Database backup error...", MsgBoxStyle.Critical, "Error")
        End Try
        ' The connection is closed and the form closes after either outcome, so a failed backup
        ' must be retried from a newly opened form.
        conMaster.Close()
        Me.Close()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
