''' <summary>
''' Maintains user accounts: the form lists existing users in a grid and uses its edit fields to
''' create, alter or delete one user. The mode lives in ByteOperation: 1 creates, 2 alters, 3
''' deletes, and 5 stops the ID box from searching the grid. Picking a row ('1' key) or leaving the
''' ID box on a known ID calls PrintData, which loads that record and switches to mode 2. SaveData
''' validates the fields, asks ShowQuit for confirmation, and writes P_User and its related tables
''' in one transaction. After any confirmed save, success or failure, the form closes and
''' ShowUserCreationForm is called with 1.
''' </summary>
Public Class frmUserCreation
    Public ByteOperation As Byte

    '========================================VB.NET NATIVE EVENTS========================================

    Private Sub frmUserCreation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only mode 1 gets the "User Creation" heading here; PrintData sets "User Alteration"
        ' later when a record is loaded in mode 2.
        MdiParent = MDIParent1
        If ByteOperation = 1 Then
            lblHeading.Text = "User Creation"
        End If
        ' The group combo shows names, but saves store "A" for "Admin" and "O" for anything else,
        ' and FillGrid and PrintData map back only "O" to "Operator".
        cmbGroup.Items.Add("Operator")
        cmbGroup.Items.Add("Admin")
        cmbGroup.Text = "Operator"
        cmbYesNo.Text = "Yes"
        FillGrid()
    End Sub

    Private Sub frmUserCreation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Form-level handler: Escape (27) leaves the form, and Enter (13) acts like Tab so the
        ' user can move through the fields with Enter.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 27 Then
            ExitPoint()
        Else
            ' The retype box is excluded because Enter there must reach
            ' txtRetypePassword_KeyPress, which saves instead of moving on.
            If KeyAscii = 13 And ActiveControl.Name <> txtRetypePassword.Name Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        End If
        e.KeyChar = Chr(KeyAscii)
        ' A zero code marks the keystroke as handled so it is not passed on to the control.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmUserCreation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' KeyData keeps the modifier flags above the low 16 bits, so dividing by &H10000 leaves
        ' them as 1 = Shift, 2 = Ctrl, 4 = Alt; for example Ctrl alone (&H20000) gives 2.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        ' Down arrow moves focus to the grid, starting at the first column, so the list can be
        ' browsed from the keyboard.
        If KeyCode = System.Windows.Forms.Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If
        ' Ctrl+S saves in the current mode; Ctrl+D switches to delete mode and saves, but never in
        ' creation mode, where no record is loaded.
        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 Then
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.D And Shift = 2 And ByteOperation <> 1 Then
            ByteOperation = 3
            SaveData()
        End If
    End Sub

    Private Sub txtUserID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserID.TextChanged
        ' While the form is visible and not in mode 5, typing an ID searches grid column 5, which
        ' holds the user IDs.
        If ByteOperation <> 5 And Me.Visible = True Then
            MSHGridFind(Grid, txtUserID.Text, 5)
        End If
    End Sub

    Private Sub txtUserID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserID.KeyDown
        ' Arrow keys in the ID box move the grid's selection through MoveUpDown, so a user can be
        ' picked without leaving the box.
        If ByteOperation <> 5 And Me.Visible = True Then
            MoveUpDown(Grid, CInt(e.KeyCode))
        End If
    End Sub

    Private Sub txtUserID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserID.LostFocus
        Dim Condb As Object
        Dim Commexist As OleDb.OleDbCommand
        Condb = New OleDb.OleDbConnection
        Condb.ConnectionString = ConString
        Condb.open()
        ' IDs are kept in upper case, so "admin" typed here becomes "ADMIN" before the lookup.
        txtUserID.Text = UCase(txtUserID.Text)
        Commexist = New OleDb.OleDbCommand("Select U_ID From P_User Where U_ID=?", Condb)
        Commexist.Parameters.AddWithValue("U_ID", Trim(txtUserID.Text))
        ' ExecuteScalar returns Nothing when no row matches, and Trim turns that into "", so
        ' without the non-blank check an empty ID would count as a match; with a match the form
        ' switches to alteration and loads the record.
        If Trim(Commexist.ExecuteScalar()) = Trim(txtUserID.Text) And Trim(txtUserID.Text) <> "" Then
            ByteOperation = 2
            PrintData(Trim(txtUserID.Text))
        End If
        Condb.Close()
    End Sub

    Private Sub txtUserName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.LostFocus
        ' Names are reformatted by ProperText whenever the field is left.
        txtUserName.Text = ProperText(txtUserName.Text)
    End Sub

    Private Sub txtRetypePassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRetypePassword.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Enter in the last field submits the form directly.
        If KeyAscii = Keys.Enter Then
            SaveData()
        End If
    End Sub

    Private Sub Grid_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Dim KeyAscii As Short
        KeyAscii = e.keyAscii
        ' Code 49 is the '1' key: it loads the user whose ID is in column 5 of the current grid
        ' row and switches to alteration.
        If KeyAscii = 49 Then
            ByteOperation = 2
            PrintData(Grid.TextMatrix(Grid.Row, 5))
        Else

        End If
    End Sub

    '========================================SELF DEFINED PROCEDURES & FUNCTIONS========================================

    Private Sub ExitPoint()
        ' The ID is cleared before closing, so a LostFocus that runs during closing finds a blank
        ' ID and loads nothing.
        txtUserID.Text = ""
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the user list from P_User in ID order; SaveData's licence check relies on the row
    ''' count left here.
    ''' </summary>
    Private Sub FillGrid()
        Dim ConRs As Object
        Dim ComFill As OleDb.OleDbCommand
        Dim RsFill As OleDb.OleDbDataReader
        Dim Serial As Integer
        ConRs = New OleDb.OleDbConnection
        ConRs.ConnectionString = ConString
        ConRs.open()
        ComFill = New OleDb.OleDbCommand("Select U_ID,U_Name,U_Type From P_User Order by U_ID", ConRs)
        RsFill = ComFill.ExecuteReader
        Serial = 1
        Grid.Clear()
        ' Columns 0 to 4 exist only in the format string and are hidden by zero widths; the data
        ' goes in columns 5 (ID), 6 (name) and 7 (group).
        Grid.FormatString = "|||||<User ID   |<User Name    |<User Group"
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 800
        Grid.ColWidth(6) = 3000
        Grid.ColWidth(7) = 2200
        ' The grid always keeps one spare row ahead of the next record and drops it after the
        ' loop, so n users leave n + 1 rows including the header; with no users only the header
        ' row stays.
        Do While RsFill.Read
            Grid.Col = 5
            Grid.Row = Serial
            Grid.Text = RsFill.GetString(0)
            Grid.Col = 6
            Grid.Row = Serial
            Grid.Text = RsFill.GetString(1)
            Grid.Col = 7
            Grid.Row = Serial
            Grid.Text = IIf(RsFill.GetString(2) = "O", "Operator", "Admin")
            Grid.Rows = Grid.Rows + 1
            Serial = Serial + 1
        Loop
        Grid.Rows = Grid.Rows - 1
        ' When there is at least one user, the first data row is selected across every column.
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            Grid.ColSel = Grid.Cols - 1
        End If
        ConRs.close()
    End Sub

    ''' <summary>
    ''' Checks the fields in order, stopping at the first failure with a message and focus on the
    ''' bad field; each early exit closes Condb first, since it was opened before the checks.
    ''' </summary>
    Private Sub SaveData()
        Dim Condb As Object
        Dim Commexist As OleDb.OleDbCommand
        Dim Comminsert As OleDb.OleDbCommand
        Dim Commselect As OleDb.OleDbCommand
        Dim Readselect As OleDb.OleDbDataReader

        Condb = New OleDb.OleDbConnection
        Condb.ConnectionString = ConString
        Condb.open()

        Dim myTrans As OleDb.OleDbTransaction
        Dim myTransTmp As OleDb.OleDbTransaction

        If Trim(txtUserID.Text) = "" Then
            MsgBox("User ID Should Not be Blank", MsgBoxStyle.Critical)
            txtUserID.Focus()
            Condb.Close()
            Exit Sub
        End If
        Commexist = New OleDb.OleDbCommand("Select U_ID From P_User Where U_ID=?", Condb)
        Commexist.Parameters.AddWithValue("U_ID", Trim(txtUserID.Text))
        ' The duplicate check applies only to creation; in modes 2 and 3 an existing ID is
        ' expected.
        If Trim(Commexist.ExecuteScalar()) = Trim(txtUserID.Text) And ByteOperation = 1 Then
            MsgBox("User ID Already Exists.", MsgBoxStyle.Critical)
            txtUserID.Focus()
            Commexist = Nothing
            Condb.Close()
            Exit Sub
        End If
        Commexist = Nothing
        If Trim(txtUserName.Text) = "" Then
            MsgBox("User Name Should Not be Blank", MsgBoxStyle.Critical)
            Condb.Close()
            txtUserName.Focus()
            Exit Sub
        End If
        If Trim(txtNewPassword.Text) = "" Then
            MsgBox("User Must Have Password.", MsgBoxStyle.Critical)
            txtNewPassword.Focus()
            Condb.close()
            Exit Sub
        End If
        If Trim(txtNewPassword.Text) <> Trim(txtRetypePassword.Text) Then
            MsgBox("Password Mismatch.", MsgBoxStyle.Critical)
            txtNewPassword.Focus()
            Condb.close()
            Exit Sub
        End If
        ' Grid.Rows counts the header row, so with a licence for 5 users and 5 existing users it
        ' is 6 and creation is refused, which caps the accounts at G__NOOFUSERS.
        If Grid.Rows > G__NOOFUSERS And ByteOperation = 1 Then
            MsgBox("Your Licence is Only For " & G__NOOFUSERS & " Users. You Can't Create More Than This Users.", MsgBoxStyle.Critical)
            Condb.Close()
            txtUserName.Focus()
            Exit Sub
        End If
        ' Each refused deletion sets the mode back to 2, so the loaded record stays open for
        ' alteration and Ctrl+D can be tried again.
        If ByteOperation = 3 Then
            If Trim(txtUserID.Text) = G__CURRENT_UID Then
                MsgBox("Deletion Ristricted...! You Are Current User.", MsgBoxStyle.Critical)
                Condb.close()
                ByteOperation = 2
                Exit Sub
            End If
            If (Trim(txtUserID.Text) = "ADMIN") Then
                MsgBox("Deletion Ristricted...! This Is The Supper Administrator.", MsgBoxStyle.Critical)
                Condb.Close()
                ByteOperation = 2
                Exit Sub
            End If
            ' A user referenced as issuer or receiver in any of the four issue/return registers,
            ' or in fine submissions, cannot be deleted.
            If IsExistStrValue("L_IssueReturnRegister", "IssuedByUser", Trim(txtUserID.Text)) Or IsExistStrValue("L_IssueReturnRegister", "ReturnedToUser", Trim(txtUserID.Text)) Or IsExistStrValue("L_MagazineIssueReturn", "ReturnedToUser", Trim(txtUserID.Text)) Or IsExistStrValue("L_MagazineIssueReturn", "IssuedByUser", Trim(txtUserID.Text)) Or IsExistStrValue("L_JournalIssueReturn", "ReturnedToUser", Trim(txtUserID.Text)) Or IsExistStrValue("L_JournalIssueReturn", "IssuedByUser", Trim(txtUserID.Text)) Or IsExistStrValue("L_NewspaperIssueReturn", "ReturnedToUser", Trim(txtUserID.Text)) Or IsExistStrValue("L_NewspaperIssueReturn", "IssuedByUser", Trim(txtUserID.Text)) Or IsExistStrValue("L_FineSubmission", "UserID", Trim(txtUserID.Text)) Then
                MsgBox("Deletion Ristricted...! There are some transaction by this user.", MsgBoxStyle.Critical)
                Condb.Close()
                ByteOperation = 2
                Exit Sub
            End If
        End If
        ShowQuit(ByteOperation)
        ' MYQUIT is set by ShowQuit; only 1 goes ahead with the write, and any other value falls
        ' to the Else branch.
        If MYQUIT = 1 Then
            ' Two transactions run: myTrans on Condb carries every write, and myTransTmp on
            ' G__CONNECTIONtmp covers the read of the ADMIN settings; both are committed together
            ' or rolled back together.
            myTrans = Condb.BeginTransaction
            G__CONNECTIONtmp.Open()
            myTransTmp = G__CONNECTIONtmp.BeginTransaction
            Try
                If ByteOperation = 1 Then
                    ' Group and active flag are placed into the SQL as literals chosen only from
                    ' "A"/"O" and "Y"/"N"; the typed values go in as parameters, in the same order
                    ' as the ? marks.
                    Comminsert = New OleDb.OleDbCommand("Insert Into P_User (U_ID,U_Name,U_Type,Password,Active) Values(?,?,'" & IIf(cmbGroup.Text = "Admin", "A", "O") & "',?,'" & IIf(cmbYesNo.Text = "Yes", "Y", "N") & "')", Condb)
                    Comminsert.Parameters.AddWithValue("U_ID", Trim(txtUserID.Text))
                    Comminsert.Parameters.AddWithValue("U_Name", txtUserName.Text)
                    ' The password is stored through Encrypt_v1, and PrintData reverses it with
                    ' Decrypt_v1.
                    Comminsert.Parameters.AddWithValue("Password", Encrypt_v1(txtNewPassword.Text))
                    Comminsert.Transaction = myTrans
                    Comminsert.ExecuteNonQuery()
                    ' A new user gets one permission row per entry in P_Services, with Allowed
                    ' taken from that service's DefaultPermission.
                    Comminsert = New OleDb.OleDbCommand("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt)  Select ServiceNo,?,DefaultPermission,AddNew,Mod,Del,Disp,Prn,PrnDupt From P_Services", Condb)
                    Comminsert.Parameters.AddWithValue("U_ID", Trim(txtUserID.Text))
                    Comminsert.Transaction = myTrans
                    Comminsert.ExecuteNonQuery()

                    ' The new user's environment settings are copied from every P_EnvironmentSetup
                    ' row belonging to ADMIN, read through the second connection and inserted
                    ' under myTrans.
                    Commselect = New OleDb.OleDbCommand("Select U_ID,FieldDetail,FieldValue From P_EnvironmentSetup Where U_ID='ADMIN'", G__CONNECTIONtmp)
                    Commselect.Transaction = myTransTmp
                    Readselect = Commselect.ExecuteReader
                    Do While Readselect.Read

                        Comminsert = New OleDb.OleDbCommand("Insert Into P_EnvironmentSetup (U_ID,FieldDetail,FieldValue) Values(?,?,?)", Condb)
                        Comminsert.Parameters.AddWithValue("U_ID", Trim(txtUserID.Text))
                        Comminsert.Parameters.AddWithValue("FieldDetail", Trim(Readselect.GetString(1)))
                        Comminsert.Parameters.AddWithValue("FieldValue", Trim(Readselect.GetString(2)))
                        Comminsert.Transaction = myTrans
                        Comminsert.ExecuteNonQuery()
                        Comminsert = Nothing
                    Loop
                    Readselect = Nothing
                    Commselect = Nothing
                ElseIf ByteOperation = 2 Then
                    ' Parameters bind by position, so the four values fill U_ID, U_Name, Password
                    ' and the Where clause in that order.
                    Comminsert = New OleDb.OleDbCommand("Update P_User Set U_ID=?, U_Name=?, U_Type='" & IIf(cmbGroup.Text = "Admin", "A", "O") & "',Password=?, Active='" & IIf(cmbYesNo.Text = "Yes", "Y", "N") & "' Where U_ID=?", Condb)
                    Comminsert.Parameters.AddWithValue("U_ID", Trim(txtUserID.Text))
                    Comminsert.Parameters.AddWithValue("U_Name", txtUserName.Text)
                    Comminsert.Parameters.AddWithValue("Password", Encrypt_v1(txtNewPassword.Text))
                    Comminsert.Parameters.AddWithValue("OldU_ID", txtUserID.Text)
                    Comminsert.Transaction = myTrans
                    Comminsert.ExecuteNonQuery()
                ElseIf ByteOperation = 3 Then
                    ' Deletion removes the user's row together with its permission and environment
                    ' rows, all in the same transaction.
                    Comminsert = New OleDb.OleDbCommand("Delete From P_User Where U_ID=?", Condb)
                    Comminsert.Parameters.AddWithValue("U_ID", Trim(txtUserID.Text))
                    Comminsert.Transaction = myTrans
                    Comminsert.ExecuteNonQuery()
                    Comminsert = New OleDb.OleDbCommand("Delete From P_ServiceAuthentication Where U_ID=?", Condb)
                    Comminsert.Parameters.AddWithValue("U_ID", Trim(txtUserID.Text))
                    Comminsert.Transaction = myTrans
                    Comminsert.ExecuteNonQuery()
                    Comminsert = New OleDb.OleDbCommand("Delete From P_EnvironmentSetup Where U_ID=?", Condb)
                    Comminsert.Parameters.AddWithValue("U_ID", Trim(txtUserID.Text))
                    Comminsert.Transaction = myTrans
                    Comminsert.ExecuteNonQuery()
                End If
                myTrans.Commit()
                myTransTmp.Commit()
                G__CONNECTIONtmp.Close()
                Condb.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' On any error both transactions are rolled back and both connections closed.
                myTrans.Rollback()
                myTransTmp.Rollback()
                Condb.Close()
                G__CONNECTIONtmp.Close()
            End Try
            ' The form closes whether the save succeeded or failed.
            Me.Close()
            ShowUserCreationForm(1)
        Else
            ' When the confirmation is declined, a pending delete falls back to alteration mode.
            If ByteOperation = 3 Then
                ByteOperation = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the edit fields for UID except in creation mode; mode 2 also changes the heading. If
    ''' several rows matched, the last one read would fill the fields.
    ''' </summary>
    Private Sub PrintData(ByVal UID As String)
        Dim ConRs As Object
        Dim CommFill As OleDb.OleDbCommand
        Dim RsFill As OleDb.OleDbDataReader
        ConRs = New OleDb.OleDbConnection
        ConRs.ConnectionString = ConString
        ConRs.open()
        If ByteOperation <> 1 Then
            If ByteOperation = 2 Then
                lblHeading.Text = "User Alteration"
            End If
            CommFill = New OleDb.OleDbCommand("Select U_ID,U_Name,U_Type,Password,Active From P_User Where U_ID=?", ConRs)
            CommFill.Parameters.AddWithValue("U_ID", UID)
            RsFill = CommFill.ExecuteReader
            Do While RsFill.Read
                txtUserID.Text = Trim(RsFill.GetString(0))
                txtUserName.Text = Trim(RsFill.GetString(1))
                cmbGroup.Text = IIf(RsFill.GetString(2) = "O", "Operator", "Admin")
                ' The decrypted password goes into both boxes, so saving without editing it passes
                ' the mismatch check.
                txtNewPassword.Text = Trim(Decrypt_v1(RsFill.GetString(3)))
                txtRetypePassword.Text = Trim(Decrypt_v1(RsFill.GetString(3)))
                cmbYesNo.Text = IIf(Trim(RsFill.GetString(4)) = "Y", "Yes", "No")
            Loop
            ' The ID box is locked once a record is loaded, so the key used by the update and
            ' delete commands cannot be changed.
            txtUserID.Enabled = False
        End If
        ConRs.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

End Class
