' Restores a SQL Server backup file into a database under a name the user types. The new
' database's data and log files go in a folder chosen with the drive and directory lists. The user
' picks the backup with a file dialog and clicks restore, which runs both RESTORE statements on
' one connection to the master database. The form then closes whether the restore worked or
' failed.
Imports System.Data.OleDb
Public Class frmRestoreToSQLServer
    Private Sub frmRestoreToSQLServer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Select Case KeyAscii
            Case 27
                Call ExitPoint()
            Case 13
                ' Enter is turned into a Tab keystroke, so it moves focus to the next control.
                SendKeys.Send("{TAB}")
        End Select

        e.KeyChar = Chr(KeyAscii)

        'If you wish to intercept a keypress, set e.handled = true
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub Drive1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Drive1.SelectedIndexChanged
        Dir1.Path = Drive1.Drive
    End Sub

    Private Sub Dir1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dir1.SelectedIndexChanged
        ' This label's text is the folder used to build the .mdf and .ldf paths in the restore.
        Me.lblDatabaseFolder.Text = Dir1.Path
    End Sub

    Private Sub CmbOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOpenFile.Click
        ' Cancelling the dialog keeps the previously chosen backup path.
        If FileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        lblBackupFile.Text = FileDialog.FileName
    End Sub

    Private Sub CmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRestore.Click
        Call RestoreDataToSQLServer()
    End Sub

    Private Sub RestoreDataToSQLServer()
        Dim cmdRestore As OleDbCommand
        Dim DBName As String
        Dim conMaster As Object = New OleDbConnection
        DBName = Trim(txtDatabaseName.Text)

        If Trim(lblBackupFile.Text) = "" Then
            MsgBox("Must Select Backup From File Option", MsgBoxStyle.Critical, "Error...")
            CmbOpenFile.Focus()
            Exit Sub
        End If
        If Trim(txtDatabaseName.Text) = "" Then
            MsgBox("Database Name should not be blank.", MsgBoxStyle.Critical, "Error...")
            txtDatabaseName.Focus()
            Exit Sub
        End If

        conMaster.ConnectionString = DatabaseLibrary.MasterDatabaseConString
        conMaster.open()

        Try
            ' FILELISTONLY only reads the backup's file list and its result is discarded, so an
            ' unreadable backup fails here before the real restore; quotes are doubled, so
            ' O'Neil.bak becomes O''Neil.bak.
            cmdRestore = New OleDbCommand("RESTORE FILELISTONLY FROM DISK = '" + Replace(lblBackupFile.Text, "'", "''") + "'", conMaster)
            cmdRestore.ExecuteNonQuery()
            cmdRestore = Nothing

            ' The logical files AutoLib_dat and AutoLib_log must exist in the backup; with folder
            ' C:\Data and name Lib they move to C:\Data\Lib.mdf and C:\Data\Lib.ldf.
            cmdRestore = New OleDbCommand("RESTORE DATABASE [" + Replace(DBName, "]", "]]") + "] FROM DISK = '" + Replace(lblBackupFile.Text, "'", "''") + "' " & _
                                                "With Move 'AutoLib_dat' TO '" + Replace(lblDatabaseFolder.Text, "'", "''") + "\" + Replace(DBName, "'", "''") + ".mdf' , " & _
                                                "Move 'AutoLib_log' TO '" + Replace(lblDatabaseFolder.Text, "'", "''") + "\" + Replace(DBName, "'", "''") + ".ldf'", conMaster)
            cmdRestore.ExecuteNonQuery()

            MsgBox("Complete Restoring Database.")
        Catch ex As Exception
            ' The server's own message is shown before the generic error.
            MsgBox(ex.Message)
            MsgBox("Databse restoring error...", MsgBoxStyle.Critical, "Error")
        End Try

        conMaster.Close()
        Call ExitPoint()

    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub


End Class
