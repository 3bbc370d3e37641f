' Closes out library circulation records up to a chosen date, moving their money into each
' member's running fine balance before deleting them. SaveData handles late fines from four
' issue/return tables. SaveData1 handles fine payments. Both open a connection and ask for
' confirmation through ShowQuit(2) and MYQUIT. Inside one transaction, for each table they read
' the rows up to the date, adjust L_Members.FineOpBal once per row, and then delete those same
' rows. Everything is committed together or rolled back together.
Imports System.Data.OleDb
Public Class frmUpdateTransaction

    Private Sub frmUpdateTransaction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes this form an MDI child of MDIParent1.
        Me.MdiParent = MDIParent1
    End Sub

    ''' <summary>
    ''' Escape closes the form and Enter is turned into a Tab so focus moves to the next control.
    ''' Any other key passes through unchanged, while a key code of zero is marked handled and
    ''' swallowed.
    ''' </summary>
    Private Sub frmUpdateTransaction_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim kc As Short

        kc = Asc(e.KeyChar)

        Select Case kc
            Case 27         'ESC key pressed - close the form
                Me.Close()
            Case 13         'ENTER - jump to the next control
                System.Windows.Forms.SendKeys.Send("{TAB}")
        End Select

        e.KeyChar = Chr(kc)
        If kc = 0 Then e.Handled = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Settles returned loans dated on or before dtReturnDate into member fine balances, then
    ''' purges them.
    ''' </summary>
    Private Sub SaveData()
        Dim CB1, CB2 As OleDbCommand
        Dim DR As OleDbDataReader
        ' Declared As Object, so Open, BeginTransaction and Close on it are late-bound calls. The
        ' Open call comes before the Try, so a connection failure is not caught here.
        Dim DBConnection As Object = New OleDb.OleDbConnection
        Dim TransLL As OleDbTransaction
        Dim ex As Exception

        DBConnection.ConnectionString = ConString
        DBConnection.Open()
        Call ShowQuit(2)
        ' The work goes ahead only when MYQUIT is 1 after ShowQuit(2); any other value just closes
        ' the connection without touching data.
        If MYQUIT = 1 Then
            TransLL = DBConnection.BeginTransaction()
            Try
                ' The cutoff date is turned into SQL literal text by MakeDateConstForDisp and uses
                ' <=, so rows returned on the chosen date itself are included. Only rows with
                ' IsReturned='Y' are counted.
                CB2 = New OleDbCommand("Select TransSeqDt,MemberType,MemberID,LateFine From L_IssueReturnRegister Where IsReturned='Y' And ReturnedDate <=" & MakeDateConstForDisp(dtReturnDate.Value, G__DATABASE_ENV), DBConnection)
                CB2.Transaction = TransLL
                DR = CB2.ExecuteReader
                While DR.Read
                    ' One update runs per returned row, so repeated loans add up. For example, a
                    ' member with rows fined 5, 2.5 and 0 has FineOpBal raised by 7.5. A row whose
                    ' member type and ID match no member updates nothing and raises no error, yet
                    ' is still deleted below.
                    CB1 = New OleDbCommand("Update L_Members Set FineOpBal=FineOpBal + ? Where MemberType=? And MemberID=?", DBConnection)
                    ' OleDb binds parameters by position, so they must be added in the same order
                    ' as the ? marks: fine, then type, then ID.
                    CB1.Parameters.Add(New OleDbParameter("@LateFine", DR.GetDouble(3)))
                    CB1.Parameters.Add(New OleDbParameter("@MemberType", Trim(DR.GetString(1))))
                    ' Trim converts the Int64 ID to text, so the ID is sent as a string value.
                    CB1.Parameters.Add(New OleDbParameter("@MemberID", Trim(DR.GetInt64(2))))
                    CB1.Transaction = TransLL
                    CB1.ExecuteNonQuery()
                End While
                CB1 = Nothing
                CB2 = Nothing
                DR.Close()
                DR = Nothing

                ' This uses the same filter as the read above, so exactly the rows just totalled
                ' are removed. Deleting before reading would lose the fines.
                CB1 = New OleDbCommand("Delete From L_IssueReturnRegister Where IsReturned='Y' And ReturnedDate <=" & MakeDateConstForDisp(dtReturnDate.Value, G__DATABASE_ENV), DBConnection)
                CB1.Transaction = TransLL
                CB1.ExecuteNonQuery()
                CB1 = Nothing


                ' Same read, add and delete steps, applied to the magazine issue/return table.
                CB2 = New OleDbCommand("Select TransSeqDt,MemberType,MemberID,LateFine From L_MagazineIssueReturn Where IsReturned='Y' And ReturnedDate <=" & MakeDateConstForDisp(dtReturnDate.Value, G__DATABASE_ENV), DBConnection)
                CB2.Transaction = TransLL
                DR = CB2.ExecuteReader
                While DR.Read
                    CB1 = New OleDbCommand("Update L_Members Set FineOpBal=FineOpBal + ? Where MemberType=? And MemberID=?", DBConnection)
                    CB1.Parameters.Add(New OleDbParameter("@LateFine", DR.GetDouble(3)))
                    CB1.Parameters.Add(New OleDbParameter("@MemberType", Trim(DR.GetString(1))))
                    CB1.Parameters.Add(New OleDbParameter("@MemberID", Trim(DR.GetInt64(2))))
                    CB1.Transaction = TransLL
                    CB1.ExecuteNonQuery()
                End While
                CB1 = Nothing
                CB2 = Nothing
                DR.Close()
                DR = Nothing

                CB1 = New OleDbCommand("Delete From L_MagazineIssueReturn Where IsReturned='Y' And ReturnedDate <=" & MakeDateConstForDisp(dtReturnDate.Value, G__DATABASE_ENV), DBConnection)
                CB1.Transaction = TransLL
                CB1.ExecuteNonQuery()
                CB1 = Nothing

                ' Same steps for the journal table.
                CB2 = New OleDbCommand("Select TransSeqDt,MemberType,MemberID,LateFine From L_JournalIssueReturn Where IsReturned='Y' And ReturnedDate <=" & MakeDateConstForDisp(dtReturnDate.Value, G__DATABASE_ENV), DBConnection)
                CB2.Transaction = TransLL
                DR = CB2.ExecuteReader
                While DR.Read
                    CB1 = New OleDbCommand("Update L_Members Set FineOpBal=FineOpBal + ? Where MemberType=? And MemberID=?", DBConnection)
                    CB1.Parameters.Add(New OleDbParameter("@LateFine", DR.GetDouble(3)))
                    CB1.Parameters.Add(New OleDbParameter("@MemberType", Trim(DR.GetString(1))))
                    CB1.Parameters.Add(New OleDbParameter("@MemberID", Trim(DR.GetInt64(2))))
                    CB1.Transaction = TransLL
                    CB1.ExecuteNonQuery()
                End While
                CB1 = Nothing
                CB2 = Nothing
                DR.Close()
                DR = Nothing

                CB1 = New OleDbCommand("Delete From L_JournalIssueReturn Where IsReturned='Y' And ReturnedDate <=" & MakeDateConstForDisp(dtReturnDate.Value, G__DATABASE_ENV), DBConnection)
                CB1.Transaction = TransLL
                CB1.ExecuteNonQuery()
                CB1 = Nothing


                ' Same steps for the newspaper table.
                CB2 = New OleDbCommand("Select TransSeqDt,MemberType,MemberID,LateFine From L_NewspaperIssueReturn Where IsReturned='Y' And ReturnedDate <=" & MakeDateConstForDisp(dtReturnDate.Value, G__DATABASE_ENV), DBConnection)
                CB2.Transaction = TransLL
                DR = CB2.ExecuteReader
                While DR.Read
                    CB1 = New OleDbCommand("Update L_Members Set FineOpBal=FineOpBal + ? Where MemberType=? And MemberID=?", DBConnection)
                    CB1.Parameters.Add(New OleDbParameter("@LateFine", DR.GetDouble(3)))
                    CB1.Parameters.Add(New OleDbParameter("@MemberType", Trim(DR.GetString(1))))
                    CB1.Parameters.Add(New OleDbParameter("@MemberID", Trim(DR.GetInt64(2))))
                    CB1.Transaction = TransLL
                    CB1.ExecuteNonQuery()
                End While
                CB1 = Nothing
                CB2 = Nothing
                DR.Close()
                DR = Nothing

                CB1 = New OleDbCommand("Delete From L_NewspaperIssueReturn Where IsReturned='Y' And ReturnedDate <=" & MakeDateConstForDisp(dtReturnDate.Value, G__DATABASE_ENV), DBConnection)
                CB1.Transaction = TransLL
                CB1.ExecuteNonQuery()
                CB1 = Nothing

                ' The commit comes only after all four tables are done. A failure in any table,
                ' for example GetDouble throwing on a NULL fine, also undoes the tables already
                ' processed.
                TransLL.Commit()
                Call DBConnection.Close()
                MsgBox("Transaction Updated Successfully.")
            Catch ex
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Fail.", MsgBoxStyle.Critical)
                TransLL.Rollback()
                Call DBConnection.Close()
            End Try
        Else
            Call DBConnection.Close()
        End If

    End Sub

    ''' <summary>
    ''' Subtracts fines paid on or before dtFineSubmissionDate from member balances, then deletes
    ''' those receipts. Unlike SaveData, no returned flag is checked. For example, receipts of 10
    ''' and 4 for one member lower FineOpBal by 14.
    ''' </summary>
    Private Sub SaveData1()
        Dim CB1, CB2 As OleDbCommand
        Dim DR As OleDbDataReader
        Dim DBConnection As Object = New OleDb.OleDbConnection
        Dim TransLL As OleDbTransaction
        Dim ex As Exception

        DBConnection.ConnectionString = ConString
        DBConnection.Open()
        Call ShowQuit(2)
        If MYQUIT = 1 Then
            TransLL = DBConnection.BeginTransaction()
            Try
                CB2 = New OleDbCommand("Select TransSeqDt,MemberType,MemberID,FineAmount From L_FineSubmission Where ReceiptDate <=" & MakeDateConstForDisp(dtFineSubmissionDate.Value, G__DATABASE_ENV), DBConnection)
                CB2.Transaction = TransLL
                DR = CB2.ExecuteReader
                While DR.Read
                    CB1 = New OleDbCommand("Update L_Members Set FineOpBal=FineOpBal - ? Where MemberType=? And MemberID=?", DBConnection)
                    CB1.Parameters.Add(New OleDbParameter("@FineAmount", DR.GetDouble(3)))
                    CB1.Parameters.Add(New OleDbParameter("@MemberType", Trim(DR.GetString(1))))
                    CB1.Parameters.Add(New OleDbParameter("@MemberID", Trim(DR.GetInt64(2))))
                    CB1.Transaction = TransLL
                    CB1.ExecuteNonQuery()
                End While
                CB1 = Nothing
                CB2 = Nothing
                DR.Close()
                DR = Nothing

                ' This deletes the same date range that was just subtracted, inside the same
                ' transaction.
                CB1 = New OleDbCommand("Delete From L_FineSubmission Where ReceiptDate <=" & MakeDateConstForDisp(dtFineSubmissionDate.Value, G__DATABASE_ENV), DBConnection)
                CB1.Transaction = TransLL
                CB1.ExecuteNonQuery()
                CB1 = Nothing

                TransLL.Commit()
                Call DBConnection.Close()
                MsgBox("Transaction Updated Successfully.")
            Catch ex
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Fail.", MsgBoxStyle.Critical)
                TransLL.Rollback()
                Call DBConnection.Close()
            End Try
        Else
            Call DBConnection.Close()
        End If

    End Sub

    ''' <summary>
    ''' Runs the late-fine settlement.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Runs the fine-payment settlement, which is independent of the other button and has its own
    ''' confirmation and transaction.
    ''' </summary>
    Private Sub cmdUpdate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate1.Click
        SaveData1()
    End Sub
End Class
