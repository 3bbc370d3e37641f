Imports System.Data.OleDb

''' <summary>
''' Adds, modifies and deletes member types in L_MemberType: how many items a member may hold and
''' for how many days, and the three late-fine ranges that CalculateFine reads. byteOperation is
''' 1 for add, 2 for modify and 3 for delete.
''' </summary>
Public Class frmMembersType
    ''' <summary>
    ''' Set to 1 when an unknown name is left, to 2 by PrintData, and to 3 by Ctrl+D. It goes back
    ''' to 2 after a delete is refused or turned down. SaveData chooses its statement by it.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Service 700's rights; SaveData and PrintData compare its AddNew, Modify, Delete and Display
    ''' flags with "Y".
    ''' </summary>
    Private Perm As New PermissionOnCCC(700)

    Private Sub frmMembersType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Con As Object = New OleDbConnection
        Dim com As OleDbCommand
        Dim dr As OleDbDataReader
        Me.MdiParent = MDIParent1

        Con.ConnectionString = ConString
        Con.Open()
        ' The existing types are offered in the list; a new name may be typed.
        com = New OleDbCommand("Select MemberType From L_MemberType Order By MemberType", Con)
        dr = com.ExecuteReader
        While dr.Read
            cmbMemberType.Items.Add(Trim(dr.GetString(0)))
        End While
        com = Nothing
        Con.Close()
        ' The fine fields start enabled only if the box is already checked; after that, the
        ' CheckedChanged handler keeps them in step.
        grpFine.Enabled = chkIsFineCharged.Checked
    End Sub

    Private Sub frmMembersType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Escape (27) closes through ExitPoint. Enter (13) acts as Tab except on the Save button,
        ' where the key is left to the button.
        If KeyAscii = 27 Then
            ExitPoint()
        ElseIf KeyAscii = 13 And Me.ActiveControl.Name <> cmdSave.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmMembersType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KEYCODE As Short = e.KeyCode
        ' KeyData carries the modifier bits above the low 16. Dividing by &H10000 leaves them as a
        ' number: Keys.Control (&H20000) gives 2, and Ctrl+Shift gives 3, which does nothing here.
        Dim SHIFT As Short = e.KeyData \ &H10000
        If KEYCODE = Keys.S And SHIFT = 2 Then
            SaveData()
        ElseIf KEYCODE = Keys.D And SHIFT = 2 And byteOperation <> 1 Then
            e.SuppressKeyPress = True
            byteOperation = 3
            txtOperation.Text = "DELETE"
            SaveData()
        End If
    End Sub

    Private Sub cmbMemberType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMemberType.LostFocus
        ' A blank name does nothing, which lets ExitPoint clear the box before closing.
        If Trim(cmbMemberType.Text) = "" Then Exit Sub
        ' An existing type is shown for modification; any other name is a new type.
        If IsExistStrValue("L_MemberType", "MemberType", Trim(cmbMemberType.Text)) Then
            ' PrintData switches to modify only when it can read the row; without Display rights
            ' the mode stays as it was.
            PrintData(Trim(cmbMemberType.Text))
        Else
            byteOperation = 1
            txtOperation.Text = "NEW"
        End If
    End Sub

    ''' <summary>
    ''' GetDigit gets the box's text and the key code for an unsigned whole number; when the code
    ''' comes back as 0, the key is dropped.
    ''' </summary>
    Private Sub WholeNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxNoBooks.KeyPress, txtMaxNoDays.KeyPress, txtTillDays1.KeyPress, txtTillDays2.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(sender.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same filter with Mode.UnsignedFloat, so fine amounts may take a decimal part.
    ''' </summary>
    Private Sub Rupees_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRupees1.KeyPress, txtRupees2.KeyPress, txtRupees3.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(sender.Text, KeyAscii, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub chkIsFineCharged_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsFineCharged.CheckedChanged
        grpFine.Enabled = chkIsFineCharged.Checked
    End Sub

    Private Sub ExitPoint()
        ' Cleared first so the leave-focus handler that runs on close does nothing.
        cmbMemberType.Text = ""
        Me.Close()
    End Sub

    Private Sub SaveData()
        Dim com As OleDbCommand
        Dim Con As Object
        Dim Tran As OleDbTransaction

        ' Rights are checked only for the current mode: new needs AddNew, and modify needs Modify.
        If Perm.AddNew <> "Y" And byteOperation = 1 Then
            MsgBox("You are not authorised to make new member type.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Perm.Modify <> "Y" And byteOperation = 2 Then
            MsgBox("You are not authorised to modify the member type.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A refused delete drops back to modify instead of leaving the form in delete mode.
        If Perm.Delete <> "Y" And byteOperation = 3 Then
            MsgBox("You are not authorised to delete the member type.", MsgBoxStyle.Information)
            txtOperation.Text = "MODIFY"
            byteOperation = 2
            Exit Sub
        End If
        If Trim(cmbMemberType.Text) = "" Then
            MsgBox("Member Type Should Not be Blank", MsgBoxStyle.Critical)
            cmbMemberType.Focus()
            Exit Sub
        End If

        ' Only new mode needs this check; modify is set only after PrintData has read the type's
        ' row.
        If byteOperation = 1 And IsExistStrValue("L_MemberType", "MemberType", cmbMemberType.Text) Then
            MsgBox("Member Type Already Exists.")
            cmbMemberType.Focus()
            Exit Sub
        End If
        ' A type that any member holds is not deleted; the form drops back to modify.
        If byteOperation = 3 And IsExistStrValue("L_Members", "MemberType", cmbMemberType.Text) Then
            MsgBox("Deletion Ristricted...! There are some members of this type.", MsgBoxStyle.Critical)
            txtOperation.Text = "MODIFY"
            byteOperation = 2
            Exit Sub
        End If

        ' ShowQuit asks for confirmation for the current mode, and the answer is read from MYQUIT,
        ' where 1 means go ahead.
        ShowQuit(byteOperation)
        If MYQUIT = 1 Then
            Con = New OleDbConnection
            Con.ConnectionString = ConString
            Con.Open()
            ' The single statement runs inside the transaction, so a failure rolls back and leaves
            ' no partial change.
            Tran = Con.BeginTransaction
            Try
                If byteOperation = 3 Then
                    com = New OleDbCommand("Delete From L_MemberType Where MemberType=?", Con)
                Else
                    ' Insert and update take the same parameters in the same order, the type last.
                    If byteOperation = 1 Then
                        ' Placeholders bind by position: the eleven values below come first, then
                        ' MemberType from after the If. This is why both statements list
                        ' MemberType last.
                        com = New OleDbCommand("Insert Into L_MemberType (MaxNoBooks,MaxNoDays,IsFineCharged,Rupees1,TillDays1,IsChargePerDay1,Rupees2,TillDays2,IsChargePerDay2,Rupees3,IsChargePerDay3,MemberType) Values(?,?,?,?,?,?,?,?,?,?,?,?)", Con)
                    Else
                        com = New OleDbCommand("Update L_MemberType Set MaxNoBooks=?, MaxNoDays=?, IsFineCharged=?, Rupees1=?, TillDays1=?, IsChargePerDay1=?, Rupees2=?, TillDays2=?, IsChargePerDay2=?, Rupees3=?, IsChargePerDay3=? Where MemberType=?", Con)
                    End If
                    ' Val gives 0 for a blank box.
                    com.Parameters.Add(New OleDbParameter("@MaxNoBooks", CShort(Val(txtMaxNoBooks.Text))))
                    com.Parameters.Add(New OleDbParameter("@MaxNoDays", CShort(Val(txtMaxNoDays.Text))))
                    com.Parameters.Add(New OleDbParameter("@IsFineCharged", IIf(chkIsFineCharged.Checked, "Y", "N")))
                    ' Val returns a Double, which is stored as is for rupee amounts. Counts and
                    ' day limits are narrowed with CShort, which throws above 32767, so the Catch
                    ' then rolls back.
                    com.Parameters.Add(New OleDbParameter("@Rupees1", Val(txtRupees1.Text)))
                    com.Parameters.Add(New OleDbParameter("@TillDays1", CShort(Val(txtTillDays1.Text))))
                    com.Parameters.Add(New OleDbParameter("@IsChargePerDay1", IIf(chkPerDay1.Checked, "Y", "N")))
                    com.Parameters.Add(New OleDbParameter("@Rupees2", Val(txtRupees2.Text)))
                    com.Parameters.Add(New OleDbParameter("@TillDays2", CShort(Val(txtTillDays2.Text))))
                    com.Parameters.Add(New OleDbParameter("@IsChargePerDay2", IIf(chkPerDay2.Checked, "Y", "N")))
                    com.Parameters.Add(New OleDbParameter("@Rupees3", Val(txtRupees3.Text)))
                    com.Parameters.Add(New OleDbParameter("@IsChargePerDay3", IIf(chkPerDay3.Checked, "Y", "N")))
                End If
                ' Shared by all three statements; for delete it is the only parameter.
                com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                com.Transaction = Tran
                com.ExecuteNonQuery()
                Tran.Commit()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                Tran.Rollback()
            End Try
            ' The connection closes whether or not the save went through. Either way the form is
            ' replaced by a fresh one opened with operation 1, new.
            Con.Close()
            Me.Close()
            ShowMemberTypeForm(1)
        ElseIf byteOperation = 3 Then
            txtOperation.Text = "MODIFY"
            byteOperation = 2
        End If
    End Sub

    ''' <summary>
    ''' Loads one type into the form and switches it to modify mode.
    ''' </summary>
    Private Sub PrintData(ByVal strMemberType As String)
        Dim com As OleDbCommand
        Dim dr As OleDbDataReader
        Dim Con As Object

        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the member type.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Con = New OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        ' Columns are read by index below, so this order must match the Get calls: 0 and 1 are
        ' Int16 counts, 3, 6 and 9 are Double amounts, 4 and 7 are Int16 day limits, and the rest
        ' are Y/N text.
        com = New OleDbCommand("Select MaxNoBooks,MaxNoDays,IsFineCharged,Rupees1,TillDays1,IsChargePerDay1,Rupees2,TillDays2,IsChargePerDay2,Rupees3,IsChargePerDay3 From L_MemberType Where MemberType=?", Con)
        com.Parameters.Add(New OleDbParameter("@MemberType", strMemberType))
        dr = com.ExecuteReader
        ' A missing row leaves the form and the mode untouched.
        If dr.Read Then
            byteOperation = 2
            txtOperation.Text = "MODIFY"
            txtMaxNoBooks.Text = dr.GetInt16(0)
            txtMaxNoDays.Text = dr.GetInt16(1)
            ' Setting the check box fires CheckedChanged, which enables or disables the fine group
            ' to match.
            chkIsFineCharged.Checked = (Trim(dr.GetString(2)) = "Y")
            txtRupees1.Text = dr.GetDouble(3)
            txtTillDays1.Text = dr.GetInt16(4)
            chkPerDay1.Checked = (Trim(dr.GetString(5)) = "Y")
            txtRupees2.Text = dr.GetDouble(6)
            txtTillDays2.Text = dr.GetInt16(7)
            chkPerDay2.Checked = (Trim(dr.GetString(8)) = "Y")
            ' The third range has only an amount and a per-day flag, with no day limit.
            txtRupees3.Text = dr.GetDouble(9)
            chkPerDay3.Checked = (Trim(dr.GetString(10)) = "Y")
        End If
        com = Nothing
        Con.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub
End Class
