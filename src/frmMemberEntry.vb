' Provides a member entry screen that adds, modifies or deletes rows of L_Members, keyed by
' MemberID together with MemberType, and shows the member's photo from P_Photograph. The public
' field byteOperation holds the mode (1 new, 2 modify, 3 delete). The caller sets it before the
' form loads. PrintData, the Member ID lost-focus check, Ctrl-D and refused deletes then rewrite
' it. Load fills the combo lists and then either prepares a new entry or calls PrintData, and
' PageUp/PageDown step through members of the same type by id. SaveData checks permissions and
' fields, asks for confirmation through ShowQuit, writes inside one transaction, then closes the
' form and opens a fresh add-mode form for the same member type.
Imports System.Data.OleDb

Public Class frmMemberEntry
    ''' <summary>
    ''' Mode of the form: 1 adds, 2 modifies, 3 deletes. SaveData picks its permission check and SQL
    ''' from it, and any other value passes the checks but runs none of the write statements.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' ID of the member to show when the form opens in modify or delete mode; Load passes it to
    ''' PrintData.
    ''' </summary>
    Public lngMemberID As Long
    ''' <summary>
    ''' Member type for the form; when it is empty at load it is taken from G__tmpMemberType, and it
    ''' is copied from the combo before the form reopens itself.
    ''' </summary>
    Public strMemberType As String
    ''' <summary>
    ''' Permission flags read by SaveData and PrintData; AddNew, Modify, Delete and Display must
    ''' each equal "Y" for that action to go ahead.
    ''' </summary>
    Private Perm As New PermissionOnCCC(710)

    Private Sub frmMemberEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' One connection serves all four list queries and is closed before PrintData runs, which
        ' opens its own.
        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With

        Me.MdiParent = MDIParent1


        '* Concept of combining  byte operation as 1 - Add New
        '                                           2 - Modify 
        '                                           3 - Delete
        'after loading the form From other forms

        Dim dr As OleDbDataReader
        Dim com As OleDbCommand

        ' Fill Member Type From Database
        com = New OleDbCommand("Select MemberType From L_MemberType", Con)
        ' MemberType comes from L_MemberType, while Branch, City and State list the distinct
        ' values already stored on members.
        dr = com.ExecuteReader
        While dr.Read
            cmbMemberType.Items.Add(Trim(dr.GetString(0)))
        End While
        com = Nothing


        ' The fallback must happen before the add/modify branch below, which uses strMemberType to
        ' preselect the type or load the record.
        If strMemberType = "" Then strMemberType = G__tmpMemberType


        com = New OleDbCommand("Select Distinct Branch From L_Members", Con)
        dr = com.ExecuteReader
        While dr.Read
            cmbBranch.Items.Add(Trim(dr.GetString(0)))
        End While
        com = Nothing

        com = New OleDbCommand("Select Distinct City From L_Members", Con)
        dr = com.ExecuteReader
        While dr.Read
            cmbCity.Items.Add(Trim(dr.GetString(0)))
        End While
        com = Nothing

        com = New OleDbCommand("Select Distinct State From L_Members", Con)
        dr = com.ExecuteReader
        While dr.Read
            cmbState.Items.Add(Trim(dr.GetString(0)))
        End While
        com = Nothing

        ' The lists are complete before the type preselection or PrintData runs, so the values set
        ' below can match list entries.
        Con.Close()

        ' For add mode the type is the one passed in, else G__tmpMemberType. Because the type list
        ' is DropDownList, it is only selected if that value is in the list.
        If byteOperation = 1 Then
            'Form is for new members
            cmbMemberType.Text = strMemberType

        Else
            'Form is for Modification or Delete
            'Print data First
            PrintData(lngMemberID, strMemberType)
        End If

        ' When the box was unchecked in the designer this raises chkImagePreview_CheckedChanged,
        ' so the photo starts stretched to the box.
        chkImagePreview.Checked = True
    End Sub

    Private Sub frmMemberEntry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Esc (27) closes without saving. Enter (13) becomes Tab to move to the next field, except
        ' in txtAddInfo, whose own handler saves on Enter.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 27 Then
            'Call Exit Point
            ExitPoint()

        ElseIf KeyAscii = 13 And Me.ActiveControl.Name <> txtAddInfo.Name Then
            'Send the  tabl key for Enter Operation
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub frmMemberEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KEYCODE As Short = e.KeyCode
        ' Integer division by &H10000 moves the modifier bits of KeyData down: Shift gives 1,
        ' Control 2, Alt 4. For Ctrl+S, KeyData is &H20000 + 83, so SHIFT is 2; Ctrl+Shift+S gives
        ' 3 and matches nothing here.
        Dim SHIFT As Short = e.KeyData \ &H10000
        If KEYCODE = Keys.S And SHIFT = 2 Then
            'Ctrl-S is pressed and hence call the save Routine
            SaveData()

        ElseIf KEYCODE = Keys.D And SHIFT = 2 And byteOperation <> 1 Then
            'Ctrl-D Pressed and Operation is not addnew
            e.SuppressKeyPress = True
            ' Delete mode is set before saving. SaveData puts it back to modify (2) when
            ' permission, a linked issue/return record or a declined confirmation stops the
            ' delete, but a failed blank-field check leaves it at 3.
            byteOperation = 3
            txtOperation.Text = "DELETE"
            SaveData()
        ElseIf KEYCODE = Keys.F And SHIFT = 2 And byteOperation = 1 And Me.ActiveControl.Name = txtMemberId.Name Then
            'Ctrl-F Pressed and the Operation is new and Active Control is Member ID
            ' Then Call Find Dialog
            ShowFindAndSetMemberID(txtMemberId, cmbMemberType.Text)

        ElseIf KEYCODE = Keys.PageUp Then
            e.SuppressKeyPress = True
            ' PreMemberNumber gives the next smaller id of the same type, or 0 when there is none.
            ' At the first member, PageUp therefore leaves the records and opens a blank add-mode
            ' form for the same type.
            Dim PreID As Long = PreMemberNumber()
            If PreID > 0 Then
                'if another member with smaller id exists then show data
                PrintData(PreID, cmbMemberType.Text)
            Else
                'call entry form for new member
                strMemberType = cmbMemberType.Text
                ' strMemberType is copied from the combo first, so the form opened by
                ' ShowMemberEntryForm with mode 1 and id 0 keeps the current type.
                Me.Close()
                ShowMemberEntryForm(1, strMemberType, 0)
            End If
        ElseIf KEYCODE = Keys.PageDown Then
            e.SuppressKeyPress = True
            ' Mirrors PageUp. With a blank id the search starts from 0, so PageDown shows the
            ' lowest id of the type, and past the last member it opens an add-mode form.
            Dim NxtID As Long = NextMemberNumber()
            If NxtID > 0 Then
                'if another member with greater id exists then show data
                PrintData(NxtID, cmbMemberType.Text)
            Else
                'call entry form for new member
                strMemberType = cmbMemberType.Text
                Me.Close()
                ShowMemberEntryForm(1, strMemberType, 0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the smallest MemberID of the current type that is greater than the id in
    ''' txtMemberId, or 0 if there is none. A blank box counts as 0, so with ids 3, 7 and 9 a blank
    ''' box gives 3, 7 gives 9, and 9 gives 0.
    ''' </summary>
    Private Function NextMemberNumber() As Long
        Dim lngNext As Long
        If Trim(txtMemberId.Text) = "" Then
            lngNext = 0
        Else
            lngNext = CLng(txtMemberId.Text)
        End If
        Dim com As OleDbCommand
        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With

        ' determine the next greater member id from database

        com = New OleDbCommand("Select Min(MemberID) From L_Members Where MemberID > " & lngNext & " And MemberType=? ", Con)
        com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))


        ' Min over no rows returns DBNull, whose string form is empty, so that case maps to 0;
        ' otherwise the scalar is run again and converted to Long.
        If com.ExecuteScalar.ToString = "" Then
            lngNext = 0
        Else
            lngNext = CLng(com.ExecuteScalar)
        End If

        com = Nothing
        NextMemberNumber = lngNext
        Con.Close()

    End Function
    ''' <summary>
    ''' Returns the largest MemberID of the current type below the id in txtMemberId, or 0 if there
    ''' is none. A blank box starts from NewMemberNumber (highest id + 1), so with ids 3, 7 and 9 a
    ''' blank box gives 9, 7 gives 3, and 3 gives 0.
    ''' </summary>
    Private Function PreMemberNumber() As Long
        Dim lngPre As Long
        If Trim(txtMemberId.Text) = "" Then
            lngPre = NewMemberNumber()
        Else
            lngPre = CLng(txtMemberId.Text)
        End If
        Dim com As OleDbCommand
        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With

        ' determine the previous smaller member id from database

        com = New OleDbCommand("Select Max(MemberID) From L_Members Where MemberID < " & lngPre & " And MemberType=? ", Con)
        com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))


        ' As in NextMemberNumber, an empty Max (DBNull) maps to 0, meaning there is no earlier
        ' member.
        If com.ExecuteScalar.ToString = "" Then
            lngPre = 0
        Else
            lngPre = CLng(com.ExecuteScalar)
        End If

        com = Nothing
        PreMemberNumber = lngPre
        Con.Close()
    End Function
    ''' <summary>
    ''' Returns one more than the highest MemberID of the current type, or 1 when the type has no
    ''' members; ids 3, 7 and 9 give 10. Nothing is written here, so the number is only a suggestion
    ''' until SaveData inserts it.
    ''' </summary>
    Private Function NewMemberNumber() As Long
        Dim lngNew As Long
        Dim com As OleDbCommand
        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With

        ' determine the next  member id from database

        com = New OleDbCommand("Select Max(MemberID) From L_Members Where MemberType=? ", Con)
        com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))


        If com.ExecuteScalar.ToString = "" Then
            lngNew = 0
        Else
            lngNew = CLng(com.ExecuteScalar)
        End If
        lngNew = lngNew + 1 'Next Number by increment

        com = Nothing

        NewMemberNumber = lngNew

        Con.Close()
    End Function
  
    ''' <summary>
    ''' The key goes through GetDigit with Mode.Unsignedint; when KeyAscii comes back as 0 the key
    ''' is marked handled and never reaches the box.
    ''' </summary>
    Private Sub txtMemberId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberId.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtMemberId.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True

    End Sub

    ''' <summary>
    ''' When the ID box loses focus, an id that exists for the selected type is loaded through
    ''' PrintData, which sets modify mode. Any other non-blank id switches to new mode and clears
    ''' the other fields and the photo, and a blank box changes nothing.
    ''' </summary>
    Private Sub txtMemberId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberId.LostFocus
        Dim com As OleDbCommand
        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With

        '  Check the validity of the Member ID From the database whether it exists or not  

        com = New OleDbCommand("Select MemberID From L_Members Where MemberID=? And MemberType=?", Con)
        com.Parameters.Add(New OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
        com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
        ' if member id exists printd data on the screen

        If Trim(txtMemberId.Text) <> "" Then

            ' The scalar equals the typed id only when a row with that id and type was found.
            If com.ExecuteScalar = Long.Parse(txtMemberId.Text) Then
                PrintData(Long.Parse(Trim(txtMemberId.Text)), cmbMemberType.Text)
            Else
                'Default operation is new
                byteOperation = 1
                txtOperation.Text = "NEW"
                txtMemberName.Text = ""
                txtFatherName.Text = ""
                cmbBranch.Text = ""
                txtAddress.Text = ""
                cmbCity.Text = ""
                cmbState.Text = ""
                txtContact1.Text = ""
                txtContact2.Text = ""
                txtOpBal.Text = ""
                txtAddInfo.Text = ""
                picMemberPhoto.Image = picMemberPhoto.ErrorImage
            End If
        End If
        Con.Close()
    End Sub

    ''' <summary>
    ''' Checking fills the ID with NewMemberNumber for the current type and locks the box;
    ''' unchecking only unlocks it and keeps the number already filled in.
    ''' </summary>
    Private Sub chkAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto.CheckedChanged
        If chkAuto.Checked Then
            'automatic member id 
            '  Find the number by increment
            txtMemberId.Text = NewMemberNumber()
            txtMemberId.Enabled = False
        Else
            'manual member id 
            'Nothing to do But textbox is enabled
            txtMemberId.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Contact numbers take the same digit-only input as the member ID.
    ''' </summary>
    Private Sub txtContact1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContact1.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtContact1.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtContact2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContact2.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtContact2.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter in this last field saves instead of moving on; the form-level KeyPress skips its Tab
    ''' for this box by name.
    ''' </summary>
    Private Sub txtAddInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddInfo.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            'Call save routine as enter is pressedd at last text box
            SaveData()
        ElseIf KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Shared by the Esc key and cmdCancel.
    ''' </summary>
    Private Sub ExitPoint()
        'Exit without saving so dont print the member
        txtMemberId.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stretch fits the photo to the box, while AutoSize resizes the box to the photo.
    ''' </summary>
    Private Sub chkImagePreview_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImagePreview.CheckedChanged
        If chkImagePreview.Checked Then
            picMemberPhoto.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            picMemberPhoto.SizeMode = PictureBoxSizeMode.AutoSize
        End If
    End Sub
    ''' <summary>
    ''' Runs in a fixed order: permission for the current mode, then the required type, id and name
    ''' with the duplicate-id check, then the linked-record checks for deletes, then the ShowQuit
    ''' confirmation, and only then the write inside one transaction. The permission checks run
    ''' before the connection is opened, and each later early exit closes it.
    ''' </summary>
    Private Sub SaveData()
        Dim com As OleDbCommand
        Dim Con
        Dim Tran As OleDbTransaction

        If Perm.AddNew <> "Y" And byteOperation = 1 Then
            MsgBox("You are not authorised to make new member.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And byteOperation = 2 Then
            MsgBox("You are not authorised to modify the profile of member.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' A refused delete drops back to modify so the shown record stays editable.
        If Perm.Delete <> "Y" And byteOperation = 3 Then
            MsgBox("You are not authorised to delete the profile of member.", MsgBoxStyle.Information)
            txtOperation.Text = "MODIFY"
            byteOperation = 2
            Exit Sub
        End If

        Con = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With
        ' Check member type first as it is a must else return to the empty textbox

        If Trim(cmbMemberType.Text) = "" Then
            MsgBox("Member Type Should Not be Blank", MsgBoxStyle.Critical)
            cmbMemberType.Focus()
            Con.Close()
            Exit Sub
        End If
        ' Check member id as it is a must else returnn to the empty textbox
        If Trim(txtMemberId.Text) = "" Then
            MsgBox("Member ID Should Not Be Blank", MsgBoxStyle.Critical)
            txtMemberId.Focus()
            Con.Close()
            Exit Sub
        Else
            'When array is created or updating then check the duplicacy
            com = New OleDbCommand("Select MemberID From L_Members Where MemberID=? And MemberType=?", Con)
            com.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberId.Text)))
            com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
            ' A duplicate only blocks adding; in modify or delete mode finding the row is
            ' expected.
            If com.ExecuteScalar = Long.Parse(txtMemberId.Text) And byteOperation = 1 Then

                ' Message of Duplicate member id entry
                MsgBox("Member ID Already Exists.")
                txtMemberId.Focus()
                com = Nothing
                Con.Close()
                Exit Sub
            End If
            com = Nothing
        End If

        If Trim(txtMemberName.Text) = "" Then
            MsgBox("Member Name Should Not be Blank", MsgBoxStyle.Critical)
            txtMemberName.Focus()
            Con.Close()
            Exit Sub

        End If

        ' A member can be deleted only when L_IssueReturnRegister, L_MagazineIssueReturn and
        ' L_NewspaperIssueReturn hold no row with the same id and type; a hit returns the form to
        ' modify mode.
        If byteOperation = 3 Then
            com = New OleDbCommand("Select MemberID From L_IssueReturnRegister Where MemberID=? And MemberType=?", Con)
            com.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberId.Text)))
            com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
            If com.ExecuteScalar = Long.Parse(txtMemberId.Text) Then
                MsgBox("Deletion Ristricted...! There are some transactions regarding this member.", MsgBoxStyle.Critical)
                txtOperation.Text = "MODIFY"
                byteOperation = 2
                com = Nothing
                Con.Close()
                Exit Sub
            End If
            com = Nothing
            com = New OleDbCommand("Select MemberID From L_MagazineIssueReturn Where MemberID=? And MemberType=?", Con)
            com.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberId.Text)))
            com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
            If com.ExecuteScalar = Long.Parse(txtMemberId.Text) Then
                MsgBox("Deletion Ristricted...! There are some transactions regarding this member.", MsgBoxStyle.Critical)
                txtOperation.Text = "MODIFY"
                byteOperation = 2
                com = Nothing
                Con.Close()
                Exit Sub
            End If
            com = Nothing
            com = New OleDbCommand("Select MemberID From L_NewspaperIssueReturn Where MemberID=? And MemberType=?", Con)
            com.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberId.Text)))
            com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
            If com.ExecuteScalar = Long.Parse(txtMemberId.Text) Then
                MsgBox("Deletion Ristricted...! There are some transactions regarding this member.", MsgBoxStyle.Critical)
                txtOperation.Text = "MODIFY"
                byteOperation = 2
                com = Nothing
                Con.Close()
                Exit Sub
            End If
            com = Nothing
        End If

        ' war Routine
        ShowQuit(byteOperation)
        ' ShowQuit receives the mode and leaves the answer in MYQUIT, and only 1 goes on to write.
        ' Any other answer in delete mode returns to modify; otherwise the form is left as it is
        ' for more editing.
        If MYQUIT = 1 Then
            ' Ask For the Database  Saving Routine Dialogue
            Tran = Con.BeginTransaction
            Try
                If byteOperation = 1 Then
                    '1:  Insert  Data into the database
                    com = New OleDb.OleDbCommand("Insert Into L_Members (MemberID,MemberName,MemberType,FatherName,Branch,Address,City,State,Contact_No1,Contact_No2,FineOpBal,AdditionalInfo) Values(?,?,?,?,?,?,?,?,?,?,?,?)", Con)
                    com.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberId.Text)))
                    com.Parameters.Add(New OleDbParameter("@MemberName", Trim(txtMemberName.Text)))
                    com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    com.Parameters.Add(New OleDbParameter("@FatherName", Trim(txtFatherName.Text)))
                    com.Parameters.Add(New OleDbParameter("@Branch", Trim(cmbBranch.Text)))
                    com.Parameters.Add(New OleDbParameter("@Address", Trim(txtAddress.Text)))
                    com.Parameters.Add(New OleDbParameter("@City", Trim(cmbCity.Text)))
                    com.Parameters.Add(New OleDbParameter("@State", Trim(cmbState.Text)))
                    com.Parameters.Add(New OleDbParameter("@Contact_No1", Trim(txtContact1.Text)))
                    com.Parameters.Add(New OleDbParameter("@Contact_No2", Trim(txtContact2.Text)))
                    ' A blank opening balance is stored as 0, and other text is parsed as a
                    ' Double, so "12.5" gives 12.5. Text that does not parse throws, which the
                    ' Catch turns into a rollback.
                    com.Parameters.Add(New OleDbParameter("@FineOpBal", Double.Parse(IIf(Trim(txtOpBal.Text) = "", 0, txtOpBal.Text))))
                    com.Parameters.Add(New OleDbParameter("@AdditionalInfo", Trim(txtAddInfo.Text)))
                    ' Each command here is enlisted in Tran; an OleDb command on a connection with
                    ' a pending transaction must have it set, or ExecuteNonQuery throws.
                    com.Transaction = Tran
                    com.ExecuteNonQuery()
                ElseIf byteOperation = 2 Then
                    '2 : Update Member Data into the database
                    com = New OleDbCommand("Update L_Members Set  MemberName=? , FatherName=? , Branch=? , Address=? , City=? , State=? , Contact_No1=? , Contact_No2=? , FineOpBal=?, AdditionalInfo=?  Where MemberID=? And MemberType=? ", Con)


                    com.Parameters.Add(New OleDbParameter("@MemberName", txtMemberName.Text))
                    com.Parameters.Add(New OleDbParameter("@FatherName", txtFatherName.Text))
                    com.Parameters.Add(New OleDbParameter("@Branch", cmbBranch.Text))
                    com.Parameters.Add(New OleDbParameter("@Address", txtAddress.Text))
                    com.Parameters.Add(New OleDbParameter("@City", cmbCity.Text))
                    com.Parameters.Add(New OleDbParameter("@State", cmbState.Text))
                    com.Parameters.Add(New OleDbParameter("@Contact_No1", txtContact1.Text))
                    com.Parameters.Add(New OleDbParameter("@Contact_No2", txtContact2.Text))
                    com.Parameters.Add(New OleDbParameter("@FineOpBal", Double.Parse(IIf(Trim(txtOpBal.Text) = "", 0, txtOpBal.Text))))
                    com.Parameters.Add(New OleDbParameter("@AdditionalInfo", txtAddInfo.Text))
                    com.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberId.Text)))
                    com.Parameters.Add(New OleDbParameter("@MemberType", cmbMemberType.Text))
                    com.Transaction = Tran
                    com.ExecuteNonQuery()

                    com = Nothing
                ElseIf byteOperation = 3 Then

                    com = New OleDbCommand("Delete From L_Members Where MemberID=? And MemberType=?", Con)
                    com.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberId.Text)))
                    com.Parameters.Add(New OleDbParameter("@MemberType", cmbMemberType.Text))
                    com.Transaction = Tran
                    com.ExecuteNonQuery()
                    com = Nothing

                    ' The photo row is deleted in the same transaction as the member row, so both
                    ' go or neither does.
                    com = New OleDbCommand("Delete From P_Photograph Where MemberID=? And MemberType=?", Con)
                    com.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberId.Text)))
                    com.Parameters.Add(New OleDbParameter("@MemberType", cmbMemberType.Text))
                    com.Transaction = Tran
                    com.ExecuteNonQuery()

                End If
                Tran.Commit()
                Con.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' Any exception in the block, including parse errors, rolls back every statement
                ' already run in this transaction.
                Tran.Rollback()
                Con.Close()
            End Try
            ' Whether or not the write succeeded, the form closes and reopens empty in add mode
            ' for the same member type.
            strMemberType = Trim(cmbMemberType.Text)
            Me.Close()
            ShowMemberEntryForm(1, strMemberType, 0)

        ElseIf byteOperation = 3 Then
            txtOperation.Text = "MODIFY"
            byteOperation = 2
        End If
        ' end of war routine
    End Sub
    ''' <summary>
    ''' Loads one member by id and type into the controls, switches the form to modify mode and
    ''' shows the photo. When no row matches, the fields and mode stay as they were; without Display
    ''' permission nothing is read. The parameters hide the fields of the same names, so those
    ''' fields are not changed here.
    ''' </summary>
    Private Sub PrintData(ByVal lngMemberID As Long, ByVal strMemberType As String)

        '  Data Printing from database to the form
        Dim com As OleDbCommand
        Dim dr As OleDbDataReader
        Dim Con

        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the profile of member.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Con = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With

        ' print data based on the memberid from the database

        com = New OleDbCommand("Select MemberID,MemberName,MemberType,FatherName,Branch,Address,City,State,Contact_No1,Contact_No2,FineOpBal,AdditionalInfo From L_Members Where MemberID=? And MemberType=? ", _
                               Con)
        com.Parameters.Add(New OleDbParameter("@MemberID", lngMemberID))
        com.Parameters.Add(New OleDbParameter("@MemberType", Trim(strMemberType)))

        dr = com.ExecuteReader
        If dr.Read Then
            byteOperation = 2
            txtOperation.Text = "MODIFY"

            ' GetInt64 and GetDouble expect MemberID as a 64-bit integer and FineOpBal as a
            ' double; other column types make these typed reads throw.
            txtMemberId.Text = dr.GetInt64(0)
            txtMemberName.Text = Trim(dr.GetString(1))
            cmbMemberType.Text = Trim(dr.GetString(2))
            txtFatherName.Text = Trim(dr.GetString(3))
            cmbBranch.Text = Trim(dr.GetString(4))
            txtAddress.Text = Trim(dr.GetString(5))
            cmbCity.Text = Trim(dr.GetString(6))
            cmbState.Text = Trim(dr.GetString(7))
            txtContact1.Text = Trim(dr.GetString(8))
            txtContact2.Text = Trim(dr.GetString(9))
            txtOpBal.Text = dr.GetDouble(10)
            txtAddInfo.Text = Trim(dr.GetString(11))
            com = Nothing
            ' The photo lookup uses the type as stored in the row and opens its own connection
            ' while this reader is still open.
            setPhotoInPictureBox(lngMemberID, dr.GetString(2))

        End If


        Con.Close()
    End Sub

    ''' <summary>
    ''' Shows the PassportPhoto stored for the member. When no row exists or GetImageFromRawdata
    ''' throws, the picture box shows its ErrorImage instead.
    ''' </summary>
    Private Sub setPhotoInPictureBox(ByVal lngMemberID As Long, ByVal strMemberType As String)
        Dim com As OleDbCommand
        Dim dr As OleDbDataReader


        Dim Con As Object = New OleDbConnection
        With Con
            .ConnectionString = ConString
            .Open()
        End With
        com = New OleDbCommand("Select PassportPhoto From P_Photograph Where MemberID=? And MemberType=? ", Con)
        com.Parameters.Add(New OleDbParameter("@MemberID", lngMemberID))
        com.Parameters.Add(New OleDbParameter("@MemberType", Trim(strMemberType)))
        dr = com.ExecuteReader
        If dr.Read Then
            Try
                picMemberPhoto.Image = GetImageFromRawdata(dr.Item("PassportPhoto"))

            Catch ex As Exception
                picMemberPhoto.Image = picMemberPhoto.ErrorImage

            End Try
        Else
            picMemberPhoto.Image = picMemberPhoto.ErrorImage

        End If

        com = Nothing


        Con.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' ProperText reformats the name only while adding, so loaded records keep their stored text
    ''' when the box loses focus.
    ''' </summary>
    Private Sub txtFatherName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFatherName.LostFocus
        If byteOperation = 1 Then
            txtFatherName.Text = ProperText(txtFatherName.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the father's name: only new entries are passed through ProperText.
    ''' </summary>
    Private Sub txtMemberName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberName.LostFocus
        If byteOperation = 1 Then
            txtMemberName.Text = ProperText(txtMemberName.Text)
        End If
    End Sub

End Class
