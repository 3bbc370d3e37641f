''' <summary>
''' A maintenance form that lets someone who enters the right pass clear the database, lock the
''' software for a year, reset the ADMIN password, run one typed SQL statement, or run a batch of
''' statements read from a file. The pass is built from today's date when the form loads, and every
''' action compares the trimmed password box with it before doing anything. Each database action
''' opens its own OleDb connection from ConString and runs inside one transaction, so it is either
''' committed whole or rolled back.
''' </summary>
Public Class frmDeveloperPanel
    Dim DeveloperPass As String

    Private Sub frmDeveloperPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sums year, month and day as numbers, so a month of 3 and a day of 15 add 18 to the year.
        ' Str puts a leading space on a positive number, which Trim removes so the typed text can
        ' match.
        DeveloperPass = Trim(Str(DateTime.Today.Year + DateTime.Today.Month + DateTime.Today.Day))
    End Sub

    Private Sub frmDeveloperPanel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form and Enter moves focus to the next control by sending Tab.
        Select Case Asc(e.KeyChar)
            Case 27
                ExitPoint()
            Case 13
                SendKeys.Send("{TAB}")
        End Select
        e.KeyChar = Chr(Asc(e.KeyChar))
        ' A zero character is marked handled so it never reaches the focused control.
        If Asc(e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub SaveData()
        If Trim(txtPassword.Text) <> DeveloperPass Then
            MsgBox("You are not authenticated.", MsgBoxStyle.Critical)
            txtPassword.Focus()
            Exit Sub
        End If
        ' The three options are independent and run in this order when checked.
        If chkEmptyDatabase.CheckState = CheckState.Checked Then
            ClearDatabase()
        End If

        If chkLockSoftware.CheckState = CheckState.Checked Then
            SetEnvironment("Trans_LT", txtLockSoftwareYear.Text, "**", "")
        End If
        If chkResetPass.CheckState = CheckState.Checked Then
            ResetPass()
        End If
    End Sub

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        SaveData()
    End Sub

    Private Sub ResetPass()
        Dim Con1 As Object = New OleDb.OleDbConnection
        Dim Com1 As OleDb.OleDbCommand
        Dim Tran1 As OleDb.OleDbTransaction

        Con1.ConnectionString = ConString
        Con1.Open()
        Tran1 = Con1.BeginTransaction
        Try
            ' Overwrites the stored password of the ADMIN row with whatever Encrypt_v1 returns for
            ' "a".
            Com1 = New OleDb.OleDbCommand("Update P_User Set Password='" & Encrypt_v1("a") & "' Where U_ID='ADMIN'", Con1)
            Com1.Transaction = Tran1
            Com1.ExecuteNonQuery()
            Tran1.Commit()
            Con1.Close()
            MsgBox("Password Changed.")
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            Tran1.Rollback()
            Con1.Close()
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExecute.Click
        Dim Con1 As Object
        Dim Com1 As OleDb.OleDbCommand
        Dim Tran1 As OleDb.OleDbTransaction

        ' An empty command returns before the password check, so no message is shown.
        If Trim(txtCommand.Text) = "" Then Exit Sub

        If Trim(txtPassword.Text) <> DeveloperPass Then
            MsgBox("You are not authenticated.", MsgBoxStyle.Critical)
            txtPassword.Focus()
            Exit Sub
        End If
        Con1 = New OleDb.OleDbConnection
        Con1.ConnectionString = ConString
        Con1.Open()
        Tran1 = Con1.BeginTransaction
        Try
            ' Runs the trimmed text as a single non-query statement, and nothing is returned to
            ' the form.
            Com1 = New OleDb.OleDbCommand(Trim(txtCommand.Text), Con1)
            Com1.Transaction = Tran1
            Com1.ExecuteNonQuery()
            Tran1.Commit()
            Con1.Close()
            MsgBox("Data Changed.")
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            Tran1.Rollback()
            Con1.Close()
        End Try
    End Sub

    Private Sub cmdDataUpdater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDataUpdater.Click
        If Trim(txtPassword.Text) <> DeveloperPass Then
            MsgBox("You are not authenticated.", MsgBoxStyle.Critical)
            txtPassword.Focus()
            Exit Sub
        End If

        Dim Con1 As Object = New OleDb.OleDbConnection
        Dim Com1 As OleDb.OleDbCommand
        Dim Tran1 As OleDb.OleDbTransaction

        Con1.ConnectionString = ConString
        Con1.Open()
        Tran1 = Con1.BeginTransaction
        Dim FileNo As Short
        Try
            Dim SQL As String = "                                      "
            FileNo = FreeFile()
            FileOpen(FileNo, My.Application.Info.DirectoryPath & "\DataUpdater.int", OpenMode.Input)
            Try
                Do While True
                    ' Each value read from the file is one statement, and a value of "End" stops
                    ' the loop. If the file ends without "End", Input raises an error, so the
                    ' inner handler rolls everything back.
                    Input(FileNo, SQL)
                    If Trim(SQL) = "End" Then Exit Do
                    Com1 = New OleDb.OleDbCommand(SQL, Con1)
                    Com1.Transaction = Tran1
                    Com1.ExecuteNonQuery()
                    Com1 = Nothing
                Loop
                Tran1.Commit()
                Con1.Close()
                MsgBox("Database Updation Is Successful.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Tran1.Rollback()
                Con1.Close()
                FileClose(FileNo)
                ' On a failed statement the form closes, and the file is left untouched so the
                ' same batch can be retried.
                Me.Close()
                Exit Sub
            End Try
            FileClose(FileNo)
            FileNo = FreeFile()
            ' Reopening in Output mode empties the file, so a successful batch is not run a second
            ' time.
            FileOpen(FileNo, My.Application.Info.DirectoryPath & "\DataUpdater.int", OpenMode.Output)
            FileClose(FileNo)
        Catch ex As Exception
            ' Failing to open the file ends the whole application, not just this form.
            MsgBox("Error in reading DataUpdater file.", MsgBoxStyle.Critical)
            End
        End Try
        Con1.Close()
        Me.Close()
    End Sub
End Class
