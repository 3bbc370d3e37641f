Imports System.Data.OleDb
''' <summary>
''' Records a member's fine payment in L_FineSubmission. byteOperation 1 is a new receipt; a
''' receipt reached by PgUp/PgDn (by TransSeqDt) can be modified (2) or deleted (3).
''' </summary>
Public Class frmFineSubmission
    ''' <summary>
    ''' 1 is new, 2 is modify and 3 is delete; the opener sets this before Load, and PrintData and
    ''' SaveData later move it between 2 and 3.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Permissions for code 830; SaveData checks AddNew, Modify or Delete according to
    ''' byteOperation, and PrintData checks Display.
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(830)

    Private Sub frmFineSubmission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Con As New OleDbConnection With {.ConnectionString = ConString}
        Dim Com As OleDbCommand
        Dim Reader As OleDbDataReader
        Me.MdiParent = MDIParent1
        Con.Open()
        Com = New OleDbCommand("Select MemberType From L_MemberType", Con)
        Reader = Com.ExecuteReader
        While Reader.Read
            cmbMemberType.Items.Add(Trim(Reader.GetString(0)))
        End While
        Com = Nothing
        Reader = Nothing
        Con.Close()
        ' The member type defaults to G__tmpMemberType, and the receipt date defaults to the
        ' working date G__CUR_DATE.
        cmbMemberType.Text = G__tmpMemberType
        dtReceiptDate.Value = G__CUR_DATE
        ' Paging starts from now, so the first PgUp shows the latest receipt.
        dtNvDate.Value = GetCurrentTimeStamp()
        If byteOperation = 1 Then txtOperation.Text = "NEW"
    End Sub

    Private Sub frmFineSubmission_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' ExitPoint clears the member ID before closing.
        If KeyAscii = 27 Then
            ExitPoint()
        ElseIf KeyAscii = 13 And ActiveControl.Name <> txtFineAmount.Name Then
            ' Enter in the amount box saves instead (its own KeyPress).
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmFineSubmission_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Integer division by &H10000 shifts the modifier bits down, giving Shift 1, Ctrl 2 and
        ' Alt 4; for example, Ctrl+S has KeyData &H20053, which gives 2, so these tests mean Ctrl
        ' alone.
        Dim Shift As Short = e.KeyData \ &H10000
        If KeyCode = Keys.S And Shift = 2 Then
            SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 And byteOperation <> 1 Then
            e.SuppressKeyPress = True
            byteOperation = 3
            SaveData()
        ElseIf KeyCode = Keys.F And Shift = 2 And byteOperation = 1 And ActiveControl.Name = txtMemberId.Name Then
            ShowFindAndSetMemberID(txtMemberId, cmbMemberType.Text)
        ElseIf KeyCode = Keys.PageUp Then
            e.SuppressKeyPress = True
            ' PgUp finds the largest TransSeqDt before the current one, which is the previous
            ' receipt, and PgDn finds the smallest after it, which is the next.
            MoveToReceipt("Select Max(TransSeqDt) From L_FineSubmission Where TransSeqDt < ?")
        ElseIf KeyCode = Keys.PageDown Then
            e.SuppressKeyPress = True
            MoveToReceipt("Select Min(TransSeqDt) From L_FineSubmission Where TransSeqDt > ?")
        End If
    End Sub

    ''' <summary>
    ''' Shows the neighbouring receipt found by the given query, or reopens a blank form past the end.
    ''' </summary>
    Private Sub MoveToReceipt(ByVal strSql As String)
        Dim Con As New OleDbConnection With {.ConnectionString = ConString}
        Dim Com As OleDbCommand
        Dim NvDate As Object
        Con.Open()
        Com = New OleDbCommand(strSql, Con)
        ' dtNvDate holds the TransSeqDt of the receipt on screen and serves as the paging
        ' position.
        Com.Parameters.Add(New OleDbParameter("@TransSeqDt", dtNvDate.Value))
        NvDate = Com.ExecuteScalar
        Com = Nothing
        Con.Close()
        ' Max or Min over no rows returns NULL, whose ToString is "", so paging past either end
        ' closes this form and opens a blank new-receipt form.
        If NvDate.ToString = "" Then
            ExitPoint()
            ShowFineSubmissionForm(1)
        Else
            ' The found stamp becomes the current position before PrintData loads that receipt.
            dtNvDate.Value = NvDate
            PrintData()
        End If
    End Sub

    Private Sub txtMemberId_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberId.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtMemberId.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtFineAmount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFineAmount.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter in the amount box saves; any other key is filtered as an unsigned decimal, so an
        ' amount such as 12.5 can be typed.
        If KeyAscii = 13 Then
            SaveData()
        Else
            GetDigit(txtFineAmount.Text, KeyAscii, CommonLibrary.Mode.UnsignedFloat)
            e.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then e.Handled = True
        End If
    End Sub

    Private Sub txtMemberId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberId.LostFocus
        ' Leaving the ID box fills in the member's name and due fine; a blank ID clears both.
        If Trim(txtMemberId.Text) <> "" Then
            PrintMemberInfo(cmbMemberType.Text, txtMemberId.Text)
        Else
            txtMemberName.Text = ""
            txtTotalDueFine.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Member name and due fine; an unknown member leaves the name blank, which SaveData refuses.
    ''' </summary>
    Private Sub PrintMemberInfo(ByVal MemberType As String, ByVal MemberID As Long)
        ' The due fine is shown to two decimals, so 12.5 appears as "12.50".
        txtMemberName.Text = GetMemberNameToID(Trim(MemberType), MemberID)
        If Trim(txtMemberName.Text) = "" Then
            txtTotalDueFine.Text = ""
        Else
            txtTotalDueFine.Text = Format(TotalDueFine(Trim(MemberType), MemberID), "0.00")
        End If
    End Sub

    Private Sub ExitPoint()
        txtMemberId.Text = ""
        Me.Close()
    End Sub

    Private Sub SaveData()
        If Perm.AddNew <> "Y" And byteOperation = 1 Then
            MsgBox("You are not authorised to submit fine.", vbInformation)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And byteOperation = 2 Then
            MsgBox("You are not authorised to modify the fine submission.", vbInformation)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And byteOperation = 3 Then
            MsgBox("You are not authorised to delete the fine submission.", vbInformation)
            ' A refused delete falls back to modify mode, so the receipt stays on screen for
            ' editing.
            byteOperation = 2
            Exit Sub
        End If
        If Trim(txtMemberName.Text) = "" Then
            MsgBox("Wrong Member ID.", MsgBoxStyle.Critical)
            txtMemberId.Focus()
            Exit Sub
        ElseIf Val(txtFineAmount.Text) <= 0 Then
            MsgBox("Fine Amount Should Not Be Blank.", MsgBoxStyle.Critical)
            txtFineAmount.Focus()
            Exit Sub
        End If

        Dim Con As New OleDbConnection With {.ConnectionString = ConString}
        Dim Com As OleDbCommand
        Dim Trans As OleDbTransaction
        ' DEL is shown before the confirmation, so the user sees which operation is being
        ' confirmed.
        If byteOperation = 3 Then txtOperation.Text = "DEL"
        ' ShowQuit receives the operation and leaves the answer in MYQUIT; only 1 goes on to
        ' write.
        ShowQuit(byteOperation)
        If MYQUIT = 1 Then
            Con.Open()
            Trans = Con.BeginTransaction
            Try
                If byteOperation = 1 Then
                    ' The insert stamps TransSeqDt with the current timestamp; paging, modify and
                    ' delete all locate the receipt by that value.
                    Com = New OleDbCommand("Insert Into L_FineSubmission (ReceiptDate,ReceiptNo,UserID,FineAmount,MemberType,MemberID,TransSeqDt) Values(?,?,?,?,?,?,?)", Con)
                    Com.Parameters.Add(New OleDbParameter("@ReceiptDate", dtReceiptDate.Value.Date))
                    Com.Parameters.Add(New OleDbParameter("@ReceiptNo", Trim(txtReceiptNo.Text)))
                    Com.Parameters.Add(New OleDbParameter("@UserID", Trim(G__CURRENT_UID)))
                    Com.Parameters.Add(New OleDbParameter("@FineAmount", CDbl(txtFineAmount.Text)))
                    Com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    Com.Parameters.Add(New OleDbParameter("@MemberID", CLng(txtMemberId.Text)))
                    Com.Parameters.Add(New OleDbParameter("@TransSeqDt", GetCurrentTimeStamp()))
                ElseIf byteOperation = 2 Then
                    ' The receipt is located by the TransSeqDt that PrintData loaded into dtNvDate.
                    Com = New OleDbCommand("Update L_FineSubmission Set ReceiptDate=?, ReceiptNo=?, FineAmount=? Where TransSeqDt=? And MemberType=? And MemberID=?", Con)
                    Com.Parameters.Add(New OleDbParameter("@ReceiptDate", dtReceiptDate.Value.Date))
                    Com.Parameters.Add(New OleDbParameter("@ReceiptNo", Trim(txtReceiptNo.Text)))
                    Com.Parameters.Add(New OleDbParameter("@FineAmount", CDbl(txtFineAmount.Text)))
                    Com.Parameters.Add(New OleDbParameter("@TransSeqDt", dtNvDate.Value))
                    Com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    Com.Parameters.Add(New OleDbParameter("@MemberID", CLng(txtMemberId.Text)))
                Else
                    ' Deletion matches the stamp together with the member type and ID.
                    Com = New OleDbCommand("Delete From L_FineSubmission Where TransSeqDt=? And MemberType=? And MemberID=?", Con)
                    Com.Parameters.Add(New OleDbParameter("@TransSeqDt", dtNvDate.Value))
                    Com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    Com.Parameters.Add(New OleDbParameter("@MemberID", CLng(txtMemberId.Text)))
                End If
                ' OleDb requires a command on a connection with a pending transaction to be
                ' enlisted in it, or it will not execute.
                Com.Transaction = Trans
                Com.ExecuteNonQuery()
                Com = Nothing
                Trans.Commit()
                Con.Close()
            Catch exp As Exception
                MsgBox(exp.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' After a rollback the form is still closed and reopened blank, so the entered
                ' data is lost.
                Trans.Rollback()
                Con.Close()
            End Try
            ' Reopens blank for the next receipt.
            ExitPoint()
            ShowFineSubmissionForm(1)
        ElseIf byteOperation = 3 Then
            txtOperation.Text = "MODIFY"
            byteOperation = 2
        End If
    End Sub

    ''' <summary>
    ''' Loads the receipt whose TransSeqDt is in dtNvDate and switches to modify mode.
    ''' </summary>
    Private Sub PrintData()
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the fine submission.", vbInformation)
            Exit Sub
        End If
        Dim Con As New OleDbConnection With {.ConnectionString = ConString}
        Dim Com As OleDbCommand
        Dim Reader As OleDbDataReader
        Con.Open()
        Com = New OleDbCommand("Select ReceiptDate,ReceiptNo,FineAmount,MemberType,MemberID From L_FineSubmission Where TransSeqDt=?", Con)
        Com.Parameters.Add(New OleDbParameter("@TransSeqDt", dtNvDate.Value))
        Reader = Com.ExecuteReader
        If Reader.Read Then
            ' A found receipt switches the form to modify mode; if no row matches, the form is
            ' left as it was.
            byteOperation = 2
            txtOperation.Text = "MODIFY"
            dtReceiptDate.Value = Reader.GetDateTime(0)
            txtReceiptNo.Text = Trim(Reader.GetString(1))
            ' The numbers are converted to text by assignment, without formatting.
            txtFineAmount.Text = Reader.GetDouble(2)
            cmbMemberType.Text = Trim(Reader.GetString(3))
            txtMemberId.Text = Reader.GetInt64(4)
            ' The member of a receipt stays fixed; only date, number and amount change.
            cmbMemberType.Enabled = False
            txtMemberId.Enabled = False
            ' PrintMemberInfo trims the type itself, so the raw column value can be passed.
            PrintMemberInfo(Reader.GetString(3), Reader.GetInt64(4))
            ' Focus goes to the amount, where Enter saves the change.
            txtFineAmount.Focus()
        End If
        Com = Nothing
        Reader = Nothing
        Con.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub
End Class
