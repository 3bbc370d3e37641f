' Handles issuing a magazine copy to a member, recording its return, and stepping through, editing
' or deleting past issue/return rows in L_MagazineIssueReturn. The user picks a print language,
' which loads the titles; a title loads its publish dates; a date loads its copy IDs; and choosing
' a copy decides between issue mode and return mode. That mode is kept in lblTitle's text, and the
' Enter-key handlers and SaveData branch on it. byteOperation picks the write in SaveData: 1 for a
' new issue or return, 2 for a modify, 3 for a delete. PrintData loads the row whose TransSeqDt
' equals dtNvDate and switches to 2, and IsFromOuter is raised while code fills controls so the
' guarded change handlers stay quiet.
Imports ADODB

Public Class frmMagazineIssueReturn

    ''' <summary>
    ''' Operation code read by SaveData and the Ctrl+D/Ctrl+F keys: 1 is a new issue or return, 2
    ''' modifies the loaded row, 3 deletes it. PrintData sets it to 2 whenever it finds a row.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Its AddNew, Modify, Delete and Display flags are each compared with "Y" before SaveData
    ''' writes or PrintData shows anything.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(810)
    ''' <summary>
    ''' Raised while this form's own code assigns combo box and text values. The copy, member type,
    ''' days and member ID handlers then skip their lookups and resets. It must be put back to False
    ''' afterwards or those handlers stay silent.
    ''' </summary>
    Private IsFromOuter As Boolean
    ''' <summary>
    ''' Fills the member type and print language lists and applies the defaults from the globals.
    ''' dtNvDate is set to the current timestamp, which PageUp/PageDown use as the point to search
    ''' before or after.
    ''' </summary>
    Private Sub frmMagazineIssueReturn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
        Conn.Open()

        MdiParent = MDIParent1
        IsFromOuter = False
        Dim c As OleDb.OleDbCommand
        Dim r As OleDb.OleDbDataReader
        c = New OleDb.OleDbCommand("Select MemberType From L_MemberType", Conn)
        r = c.ExecuteReader
        While r.Read
            cmbMemberType.Items.Add(Trim(r.GetString(0)))
        End While
        c = Nothing
        r = Nothing
        ' The default member type is applied only after the list is filled, so the text can match
        ' an item.
        cmbMemberType.Text = G__tmpMemberType

        c = New OleDb.OleDbCommand("Select Distinct PrintLanguage From L_Language", Conn)
        r = c.ExecuteReader
        While r.Read
            cmbPrintLang.Items.Add(Trim(r.GetString(0)))
        End While
        c = Nothing
        ' When this text matches a list item the selection changes, and
        ' cmbPrintLang_SelectedValueChanged sets the title font and loads the title list.
        cmbPrintLang.Text = Trim(G__PRINT_LANG)

        ' The fine can only be typed in return mode; cmbCopyID and PrintData turn it on when a
        ' copy is found to be out.
        txtFine.Enabled = False

        Conn.Close()

        dtIssuedDate.Value = G__CUR_DATE
        ' dtNvDate carries the TransSeqDt timestamp that identifies one transaction row in
        ' navigation, modify and delete.
        dtNvDate.Value = DatabaseLibrary.GetCurrentTimeStamp()
        InitGrid()
        ' Raises the CheckedChanged handler, so the photo starts stretched to the picture box.
        chkImagePreview.Checked = True
    End Sub
    ''' <summary>
    ''' Escape closes the form, and Enter acts as Tab. The exception is the field whose own KeyPress
    ''' saves in the current mode: txtForDays in issue mode and txtFine in return mode. There Enter
    ''' is left alone so that handler can call SaveData.
    ''' </summary>
    Private Sub frmMagazineIssueReturn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf Trim(lblTitle.Text) = "Magazine Issue" Then
            If KeyAscii = Keys.Enter And Me.ActiveControl.Name <> txtForDays.Name Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        ElseIf Trim(lblTitle.Text) = "Magazine Return" Then
            If KeyAscii = Keys.Enter And Me.ActiveControl.Name <> txtFine.Name Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        Else
            If KeyAscii = Keys.Enter Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Keys modifier bits sit above the low 16 bits (Shift &amp;H10000, Control &amp;H20000, Alt
    ''' &amp;H40000). Integer division by &amp;H10000 therefore gives 1, 2 or 4, or their sum.
    ''' Example: Ctrl+S is &amp;H20000 Or &amp;H53, which gives Shift = 2, so Shift = 2 means
    ''' Control alone.
    ''' </summary>
    Private Sub frmMagazineIssueReturn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        If KeyCode = Keys.S And Shift = 2 Then
            SaveData()
        ElseIf KeyCode = Keys.D And Shift = 2 And byteOperation <> 1 Then
            e.SuppressKeyPress = True
            byteOperation = 3
            SaveData()
            byteOperation = 2
        ElseIf KeyCode = Keys.F And Shift = 2 And byteOperation = 1 And Me.ActiveControl.Name = txtMemberId.Name Then
            ShowFindAndSetMemberID(txtMemberId, cmbMemberType.Text)
        ElseIf KeyCode = Keys.PageUp Then
            e.SuppressKeyPress = True
            cmbTitle.Enabled = False
            cmbPublishDate.Enabled = False
            cmbCopyID.Enabled = False

            PreAccNumber()
        ElseIf KeyCode = Keys.PageDown Then
            e.SuppressKeyPress = True
            cmbTitle.Enabled = False
            cmbPublishDate.Enabled = False
            cmbCopyID.Enabled = False

            NextAccNumber()
        End If
    End Sub

    ''' <summary>
    ''' Finds the earliest TransSeqDt after the one shown among rows this user issued or took back,
    ''' then loads it through PrintData. An aggregate over no rows gives NULL, whose ToString is "".
    ''' In that case the form is closed and a fresh one opened in mode 1.
    ''' </summary>
    Private Sub NextAccNumber()
        Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
        Conn.Open()
        Dim c As OleDb.OleDbCommand
        c = New OleDb.OleDbCommand("Select Min(TransSeqDt) From L_MagazineIssueReturn Where TransSeqDt > ? And (IssuedByUser=? Or ReturnedToUser=?)", Conn)
        c.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
        ' The ? markers are positional, so the user ID is bound twice to fill both sides of the
        ' OR; the parameter names play no part in matching.
        c.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        c.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        If c.ExecuteScalar.ToString = "" Then
            c = Nothing
            Conn.Close()
            ExitPoint()
            ShowMagazineIssueReturnForm(1)
        Else
            ' The scalar query is run a second time to fetch the value that was only tested above.
            dtNvDate.Value = CDate(c.ExecuteScalar)
            PrintData()
            c = Nothing
            Conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Mirror of NextAccNumber, using Max and "&lt;" to reach the latest earlier transaction by
    ''' this user. With none, it reopens a blank form.
    ''' </summary>
    Private Function PreAccNumber() As System.Int64
        Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
        Conn.Open()
        Dim c As OleDb.OleDbCommand
        c = New OleDb.OleDbCommand("Select Max(TransSeqDt) From L_MagazineIssueReturn Where TransSeqDt < ? And (IssuedByUser=? Or ReturnedToUser=?)", Conn)
        c.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
        c.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        c.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        If c.ExecuteScalar.ToString = "" Then
            c = Nothing
            Conn.Close()
            ExitPoint()
            ShowMagazineIssueReturnForm(1)
        Else
            dtNvDate.Value = CDate(c.ExecuteScalar)
            PrintData()
            c = Nothing
            Conn.Close()
        End If
    End Function
    ''' <summary>
    ''' Reloads the publish dates for the chosen title in date order. The dd-MMM-yyyy text shown
    ''' here is what later queries bind as PublishDate.
    ''' </summary>
    Private Sub cmbTitle_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTitle.SelectedValueChanged
        Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
        Conn.Open()
        Dim c As OleDb.OleDbCommand
        Dim r As OleDb.OleDbDataReader

        c = New OleDb.OleDbCommand("Select Distinct PublishDate From L_MagazineFile Where Title=? Order by PublishDate", Conn)
        c.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
        r = c.ExecuteReader
        cmbPublishDate.Items.Clear()
        While r.Read
            cmbPublishDate.Items.Add(Format(r.GetDateTime(0), "dd-MMM-yyyy"))
        End While
        c = Nothing
        r = Nothing
        Conn.Close()
    End Sub

    ''' <summary>
    ''' Loads the copy numbers of the chosen title and date, read as Int16.
    ''' </summary>
    Private Sub cmbPublishDate_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPublishDate.SelectedValueChanged
        Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
        Conn.Open()
        Dim c As OleDb.OleDbCommand
        Dim r As OleDb.OleDbDataReader

        c = New OleDb.OleDbCommand("Select SameCopyID From L_MagazineFile Where Title=? And PublishDate=? Order by SameCopyID", Conn)
        c.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
        c.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
        r = c.ExecuteReader
        cmbCopyID.Items.Clear()
        ' With a blank title the copy list is left empty, even though the query has run.
        If Trim(cmbTitle.Text) <> "" Then
            While r.Read
                cmbCopyID.Items.Add(r.GetInt16(0))
            End While
        End If
        c = Nothing
        r = Nothing
        Conn.Close()
    End Sub

    ''' <summary>
    ''' Picking a copy loads its details and decides the mode. If the copy is currently out, the
    ''' form switches to return mode with the holder's data; if not, it resets to issue mode for a
    ''' new member.
    ''' </summary>
    Private Sub cmbCopyID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCopyID.SelectedValueChanged
        If IsFromOuter Then
        Else
            Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
            Conn.Open()
            Dim c As OleDb.OleDbCommand
            Dim r As OleDb.OleDbDataReader
            ' MemberType, MemberID, DueDate and DayGap are passed to IsMagazineIssued and read
            ' back afterwards as the outstanding issue's values.
            Dim MemberType As String = vbNullString & "                "
            Dim MemberID As System.Int64
            Dim DueDate As Date
            Dim DayGap As Integer
            c = New OleDb.OleDbCommand("Select FrequencyofArrival,Category,Volum,Place,CDInfo,Reference From L_MagazineFile Where Title=? And PublishDate=? And SameCopyID=? ", Conn)
            c.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
            c.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
            c.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
            r = c.ExecuteReader
            If r.Read Then
                txtFrequency.Text = Trim(r.GetString(0))
                txtCategory.Text = Trim(r.GetString(1))
                txtVolume.Text = Trim(r.GetString(2))
                txtMagazinePlace.Text = Trim(r.GetString(3))
                txtNoOfCDs.Text = (r.GetString(4))
                ' Copies marked Reference "Y" are never issued. The details stay shown, but the
                ' copy selection is cleared so it can't be saved.
                If Trim(r.GetString(5)) = "Y" Then
                    MsgBox("Reference Magazine Can't Be Issue.", MsgBoxStyle.Information)
                    IsFromOuter = True
                    cmbCopyID.SelectedIndex = -1
                    IsFromOuter = False
                    c = Nothing
                    r = Nothing
                    Conn.Close()
                    Exit Sub
                End If
                ' Return branch: DueDate here holds the issue's own date, and DayGap holds its
                ' loan days.
                If IsMagazineIssued(cmbTitle.Text, cmbPublishDate.Text, cmbCopyID.Text, MemberType, MemberID, DueDate, DayGap) Then
                    'Then This is the cause of Return Of Magazine
                    lblTitle.Text = "Magazine Return"
                    cmbMemberType.Enabled = False
                    txtMemberId.Enabled = False
                    txtForDays.Enabled = False
                    txtFine.Enabled = True
                    ' Assigning the days raises txtForDays_TextChanged, which sets dtDueDate from
                    ' today. The assignment two lines down must come after this one to replace
                    ' that with issue date plus loan days.
                    txtForDays.Text = DayGap
                    dtIssuedDate.Value = DueDate
                    dtDueDate.Value = DateAdd(DateInterval.Day, DayGap, DueDate)
                    ' Late days are the positive gap from due date to G__CUR_DATE, else 0.
                    ' Example: due on day 15 and returned on day 20 gives 5; returned on day 12
                    ' gives 0.
                    txtLateDays.Text = IIf(DateDiff(DateInterval.Day, dtDueDate.Value, G__CUR_DATE) > 0, DateDiff(DateInterval.Day, dtDueDate.Value, G__CUR_DATE), 0)
                    PrintMemberInfo(MemberType, MemberID)
                    ' The fine is worked out from the member type and late days; the field stays
                    ' editable so it can be changed before saving.
                    txtFine.Text = CalculateFine(MemberType, txtLateDays.Text)
                Else
                    ' Issue branch: member fields are cleared for a new borrower, and the loan
                    ' length defaults from the selected member type.
                    lblTitle.Text = "Magazine Issue"
                    cmbMemberType.Enabled = True
                    txtMemberId.Enabled = True
                    txtForDays.Enabled = True
                    txtFine.Enabled = False

                    dtIssuedDate.Value = G__CUR_DATE
                    ' Clearing first makes the next assignment raise TextChanged even when the day
                    ' count is unchanged, so dtDueDate is always recomputed.
                    txtForDays.Text = ""
                    txtForDays.Text = getMaxNoDaysToIssue(cmbMemberType.Text)
                    txtFine.Text = ""
                    txtLateDays.Text = ""
                    txtMemberId.Text = ""
                    txtMemberName.Text = ""
                    txtFatherName.Text = ""
                    txtBranch.Text = ""
                    txtContacts.Text = ""
                    txtTotalDueFine.Text = ""
                    ' ErrorImage serves as the "no photo" picture throughout this form.
                    picMemberPhoto.Image = picMemberPhoto.ErrorImage
                    InitGrid()
                End If
            Else
                ' No matching copy row, so the copy details and any late figures are blanked.
                txtFrequency.Text = ""
                txtCategory.Text = ""
                txtVolume.Text = ""
                txtMagazinePlace.Text = ""
                txtNoOfCDs.Text = ""
                txtLateDays.Text = ""
                txtFine.Text = ""
            End If
            c = Nothing
            r = Nothing
            Conn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only in issue mode, where the member type box is enabled, does changing the type reset the
    ''' loan days to that type's maximum.
    ''' </summary>
    Private Sub cmbMemberType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMemberType.SelectedValueChanged
        If IsFromOuter Then
        Else
            If cmbMemberType.Enabled = True Then
                txtForDays.Text = getMaxNoDaysToIssue(cmbMemberType.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' In issue mode Enter saves straight away. Other keys go through GetDigit in unsigned-integer
    ''' mode, and a KeyChar left at 0 is swallowed.
    ''' </summary>
    Private Sub txtForDays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtForDays.KeyPress
        Dim KeyChar As Short = Asc(e.KeyChar)
        If KeyChar = 13 And Trim(lblTitle.Text) = "Magazine Issue" Then
            SaveData()
            Exit Sub
        End If
        GetDigit(txtForDays.Text, KeyChar, Mode.Unsignedint)
        e.KeyChar = Chr(KeyChar)
        If KeyChar = 0 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Due date is G__CUR_DATE plus the typed days, with blank meaning 0. Example: 7 gives today +
    ''' 7. It counts from today, not from dtIssuedDate.
    ''' </summary>
    Private Sub txtForDays_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtForDays.TextChanged
        If IsFromOuter Then
        Else
            If Trim(txtForDays.Text) <> "" Then
                dtDueDate.Value = DateAdd(DateInterval.Day, Integer.Parse(txtForDays.Text), G__CUR_DATE)
            Else
                dtDueDate.Value = DateAdd(DateInterval.Day, 0, G__CUR_DATE)
            End If
        End If
    End Sub
    ''' <summary>
    ''' In return mode Enter saves. Other keys are filtered by GetDigit as an unsigned decimal, and
    ''' 0 means the key is dropped.
    ''' </summary>
    Private Sub txtFine_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFine.KeyPress
        Dim KeyChar As Short = Asc(e.KeyChar)
        If KeyChar = 13 And Trim(lblTitle.Text) = "Magazine Return" Then
            SaveData()
            Exit Sub
        End If
        GetDigit(txtFine.Text, KeyChar, Mode.UnsignedFloat)
        e.KeyChar = Chr(KeyChar)
        If KeyChar = 0 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' A numeric ID loads the member under the selected type. Anything else blanks the member
    ''' fields, and a blank member name makes SaveData refuse with "Wrong Member ID."
    ''' </summary>
    Private Sub txtMemberId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberId.LostFocus
        If IsFromOuter Then
        Else
            Dim lngMemberID As Long
            If Trim(txtMemberId.Text) <> "" AndAlso Long.TryParse(Trim(txtMemberId.Text), lngMemberID) Then
                PrintMemberInfo(cmbMemberType.Text, lngMemberID)
            Else
                txtMemberName.Text = ""
                txtFatherName.Text = ""
                txtBranch.Text = ""
                txtContacts.Text = ""
                txtTotalDueFine.Text = ""
                picMemberPhoto.Image = picMemberPhoto.ErrorImage
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the member panel, total due fine and photo. It then lists that member's copies not
    ''' marked returned, one grid row each. With no matching member everything is blanked instead.
    ''' </summary>
    Private Sub PrintMemberInfo(ByVal MemberType As String, ByVal MemberID As Long)
        Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
        Conn.open()
        Dim c As OleDb.OleDbCommand
        Dim r As OleDb.OleDbDataReader
        c = New OleDb.OleDbCommand("Select MemberName,FatherName,Branch,Contact_No1,Contact_No2 From  L_Members Where MemberType=? And MemberID=?", Conn)
        c.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(MemberType)))
        c.Parameters.Add(New OleDb.OleDbParameter("@MemberID", MemberID))
        r = c.ExecuteReader
        If r.Read Then
            ' The type and ID are written back to the controls, so they match the row shown when
            ' called from PrintData or the copy handler.
            cmbMemberType.Text = Trim(MemberType)
            txtMemberId.Text = MemberID
            txtMemberName.Text = r.GetString(0)
            txtFatherName.Text = r.GetString(1)
            txtBranch.Text = r.GetString(2)
            txtContacts.Text = Trim(r.GetString(3)) & ", " & Trim(r.GetString(4))
            txtTotalDueFine.Text = TotalDueFine(MemberType, MemberID)
            setPhotoInPictureBox(MemberID, MemberType)
            c = Nothing
            r = Nothing

            c = New OleDb.OleDbCommand("Select Title,PublishDate,SameCopyID,IssuedDate,ForDays From  L_MagazineIssueReturn Where IsReturned <> 'Y' And MemberType=? And MemberID=?", Conn)
            c.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(MemberType)))
            c.Parameters.Add(New OleDb.OleDbParameter("@MemberID", MemberID))
            r = c.ExecuteReader
            ' Row 0 is the header; data starts at row 1, and Rows grows after each record, so n
            ' records leave Rows at n + 2 with one empty row at the end.
            Dim InIndex As Integer = 1
            InitGrid()
            While r.Read
                Grid.Col = 0
                Grid.Row = InIndex
                Grid.Text = InIndex

                Grid.Col = 1
                Grid.Row = InIndex
                ' Each title cell gets the font of that copy's own print language, so titles in
                ' different languages each render in their font.
                Grid.CellFontName = getFont(getPrintLangMagazin(r.GetString(0), r.GetDateTime(1), r.GetInt16(2)), 1, False).FontFamily.Name
                Grid.Text = r.GetString(0)

                Grid.Col = 2
                Grid.Row = InIndex
                Grid.Text = Format(r.GetDateTime(1), "dd-MMM-yyyy")

                Grid.Col = 3
                Grid.Row = InIndex
                Grid.Text = r.GetInt16(2)

                Grid.Col = 4
                Grid.Row = InIndex
                ' The due date column is IssuedDate plus ForDays. Example: 14 days from day 1
                ' shows day 15.
                Grid.Text = Format(DateAdd(DateInterval.Day, r.GetInt16(4), r.GetDateTime(3)), "dd-MMM-yyyy")

                Grid.Rows += 1
                InIndex += 1
            End While
        Else
            txtMemberName.Text = ""
            txtFatherName.Text = ""
            txtBranch.Text = ""
            txtContacts.Text = ""
            txtTotalDueFine.Text = ""
            picMemberPhoto.Image = picMemberPhoto.ErrorImage
            InitGrid()
        End If
        c = Nothing
        r = Nothing
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Resets the grid to the header row plus one empty row and sets the five column captions,
    ''' alignments and widths.
    ''' </summary>
    Private Sub InitGrid()
        Grid.Clear()
        Grid.FormatString = ">Sr.No.|<Magazine Title|<Publish Date|<Copy ID|Due Date"
        Grid.Rows = 2

        Grid.set_ColWidth(0, 570)
        Grid.set_ColWidth(1, 3300)
        Grid.set_ColWidth(2, 1000)
        Grid.set_ColWidth(3, 730)
        Grid.set_ColWidth(4, 1000)

    End Sub
    ''' <summary>
    ''' Shows the member's stored passport photo. A missing row, or bytes that GetImageFromRawdata
    ''' can't turn into an image, shows ErrorImage instead.
    ''' </summary>
    Private Sub setPhotoInPictureBox(ByVal lngMemberID As Long, ByVal strMemberType As String)
        Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
        Conn.Open()
        Dim c As OleDb.OleDbCommand
        Dim r As OleDb.OleDbDataReader
        c = New OleDb.OleDbCommand("Select PassportPhoto From P_Photograph Where MemberID=? And MemberType=? ", Conn)
        c.Parameters.Add(New OleDb.OleDbParameter("@MemberID", lngMemberID))
        c.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(strMemberType)))
        r = c.ExecuteReader
        If r.Read Then
            Try
                picMemberPhoto.Image = GetImageFromRawdata(r("PassportPhoto"))
            Catch ex As Exception
                picMemberPhoto.Image = picMemberPhoto.ErrorImage
            End Try
        Else
            picMemberPhoto.Image = picMemberPhoto.ErrorImage
        End If
        c = Nothing
        Conn.Close()
    End Sub
    ''' <summary>
    ''' The member ID is cleared before closing, so if its LostFocus runs during close it takes the
    ''' blanking branch rather than querying.
    ''' </summary>
    Private Sub ExitPoint()
        txtMemberId.Text = ""
        Me.Close()
    End Sub

    Private Sub chkImagePreview_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkImagePreview.CheckedChanged
        If chkImagePreview.Checked = True Then
            picMemberPhoto.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            picMemberPhoto.SizeMode = PictureBoxSizeMode.AutoSize
        End If
    End Sub

    ''' <summary>
    ''' Permission is checked for the current operation first, then the copy and member fields. The
    ''' write happens only when MYQUIT is 1 after ShowQuit. Each branch binds its values in the
    ''' exact order of the ? markers, since OleDb matches them by position.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And byteOperation = 1 Then
            MsgBox("You are not authorised to issue/return magazines.", MsgBoxStyle.Information)
        ElseIf Perm.Modify <> "Y" And byteOperation = 2 Then
            MsgBox("You are not authorised to modify the issue/return details of magazines.", MsgBoxStyle.Information)
        ElseIf Perm.Delete <> "Y" And byteOperation = 3 Then
            MsgBox("You are not authorised to delete the issue/return details of magazines.", MsgBoxStyle.Information)
        Else
            Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
            Conn.Open()
            If Trim(cmbTitle.Text) = "" Then
                MsgBox("Magazine Should Not Be Blank", MsgBoxStyle.Critical)
                cmbTitle.Focus()
                Conn.Close()
            ElseIf Trim(cmbPublishDate.Text) = "" Then
                MsgBox("Publish Date Should Not Be Blank", MsgBoxStyle.Critical)
                cmbPublishDate.Focus()
                Conn.Close()
            ElseIf Trim(cmbCopyID.Text) = "" Then
                MsgBox("Same Copy ID Should Not Be Blank", MsgBoxStyle.Critical)
                cmbCopyID.Focus()
                Conn.Close()
            ElseIf Trim(txtMemberName.Text) = "" Then
                MsgBox("Wrong Member ID.", MsgBoxStyle.Critical)
                txtMemberName.Focus()
                Conn.Close()
            Else
                ' ShowQuit is given the operation code; MYQUIT must be 1 afterwards for anything
                ' to be written.
                ShowQuit(byteOperation)
                If MYQUIT = 1 Then
                    Dim sqlTrans As OleDb.OleDbTransaction = Conn.BeginTransaction
                    Dim c As OleDb.OleDbCommand
                    Try
                        If byteOperation = 1 Then
                            If Trim(lblTitle.Text) = "Magazine Issue" Then
                                ' A new issue row gets a fresh TransSeqDt and IsReturned "N".
                                ' ReturnedDate holds the due date, LateFine is 0 and
                                ' ReturnedToUser is a single space until the return.
                                c = New OleDb.OleDbCommand("Insert Into L_MagazineIssueReturn (TransSeqDt,IssuedDate,Title,PublishDate,SameCopyID,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser) Values(?,?,?,?,?,?,?,?,?,?,?,?,?)", Conn)
                                c.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", GetCurrentTimeStamp))
                                c.Parameters.Add(New OleDb.OleDbParameter("@IssuedDate", dtIssuedDate.Text))
                                c.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                                c.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@ForDays", If(Trim(txtForDays.Text) = "", 0, Integer.Parse(txtForDays.Text))))
                                c.Parameters.Add(New OleDb.OleDbParameter("@IsReturned", "N"))
                                c.Parameters.Add(New OleDb.OleDbParameter("@ReturnedDate", dtDueDate.Text))
                                c.Parameters.Add(New OleDb.OleDbParameter("@LateFine", 0))
                                c.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", Trim(G__CURRENT_UID)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@ReturnedToUser", " "))
                                c.Transaction = sqlTrans
                                c.ExecuteNonQuery()
                                c = Nothing
                            Else
                                ' A return updates the open row (IsReturned 'N') for this copy and
                                ' member. TransSeqDt is moved to the return time, so the row's
                                ' place in PageUp/PageDown order becomes the return.
                                c = New OleDb.OleDbCommand("Update L_MagazineIssueReturn Set TransSeqDt=?, IsReturned=?, ReturnedDate=?, LateFine=?, ReturnedToUser=? Where Title=? And PublishDate=? And SameCopyID=? And MemberType=? And MemberID=? And IsReturned='N'", Conn)
                                c.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", GetCurrentTimeStamp))
                                c.Parameters.Add(New OleDb.OleDbParameter("@IsReturned", "Y"))
                                c.Parameters.Add(New OleDb.OleDbParameter("@ReturnedDate", Format(G__CUR_DATE, "dd-MMM-yyyy")))
                                c.Parameters.Add(New OleDb.OleDbParameter("@LateFine", If(Trim(txtFine.Text) = "", 0, Double.Parse(txtFine.Text))))
                                c.Parameters.Add(New OleDb.OleDbParameter("@ReturnedToUser", Trim(G__CURRENT_UID)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                                c.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                                c.Transaction = sqlTrans
                                c.ExecuteNonQuery()
                                c = Nothing
                            End If
                        ElseIf byteOperation = 2 Then
                            If Trim(lblTitle.Text) = "Magazine Issue" Then 'then moidfy time MemberType,MemberID,forDays will be changed
                                ' Modifying an open issue matches on the copy and IsReturned 'N'
                                ' only, which lets the member and loan days be replaced.
                                c = New OleDb.OleDbCommand("Update L_MagazineIssueReturn Set MemberType=?, MemberID=?, ForDays=? Where Title=? And PublishDate=? And SameCopyID=? And IsReturned='N'", Conn)
                                c.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Int64.Parse(txtMemberId.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@ForDays", If(Trim(txtForDays.Text) = "", 0, Integer.Parse(txtForDays.Text))))
                                c.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                                c.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                                c.Transaction = sqlTrans
                                c.ExecuteNonQuery()
                                c = Nothing
                            Else
                                ' Modifying a return changes only the fine. It is matched on the
                                ' loaded TransSeqDt so older returns of the same copy are
                                ' untouched.
                                c = New OleDb.OleDbCommand("Update L_MagazineIssueReturn Set LateFine=? Where Title=? And PublishDate=? And SameCopyID=? And IsReturned='Y' And TransSeqDt=? And MemberType=? And MemberID=?", Conn)
                                c.Parameters.Add(New OleDb.OleDbParameter("@LateFine", If(Trim(txtFine.Text) = "", 0, Double.Parse(txtFine.Text))))
                                c.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                                c.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
                                c.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                                c.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Int64.Parse(txtMemberId.Text)))
                                c.Transaction = sqlTrans
                                c.ExecuteNonQuery()
                                c = Nothing
                            End If
                        ElseIf byteOperation = 3 Then
                            ' Deletes exactly the loaded transaction, keyed by copy, TransSeqDt
                            ' and member.
                            c = New OleDb.OleDbCommand("Delete From L_MagazineIssueReturn Where Title=? And PublishDate=? And SameCopyID=? And TransSeqDt=? And MemberType=? And MemberID=?", Conn)
                            c.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                            c.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                            c.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                            c.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
                            c.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                            c.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                            c.Transaction = sqlTrans
                            c.ExecuteNonQuery()
                            c = Nothing
                        End If
                        sqlTrans.Commit()
                        Conn.Close()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                        sqlTrans.Rollback()
                        Conn.Close()
                    End Try
                    ' Runs after a commit and after a rollback alike; the form is then replaced by
                    ' a fresh one in mode 1.
                    PrintCurrentTransaction()

                    ExitPoint()
                    ShowMagazineIssueReturnForm(1)
                ElseIf byteOperation = 3 Then
                    txtOperation.Text = "MODIFY"
                    byteOperation = 2
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Loads the transaction whose TransSeqDt equals dtNvDate into the form in modify mode.
    ''' Returned rows allow only the fine to be edited; open ones allow member and loan days.
    ''' </summary>
    Private Sub PrintData()
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the issue/return transaction of magazines.", MsgBoxStyle.Information)
        Else
            ' Only handlers that test IsFromOuter go quiet. The language, title and date list
            ' handlers still run, so the print language is set before the title, and the title
            ' before the date and copy. That way each later Text assignment can find its item.
            IsFromOuter = True
            Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
            Conn.Open()
            Dim c, d As OleDb.OleDbCommand
            Dim r, s As OleDb.OleDbDataReader

            c = New OleDb.OleDbCommand("Select TransSeqDt,IssuedDate,Title,PublishDate,SameCopyID,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser From L_MagazineIssueReturn Where TransSeqDt= ? ", Conn)
            c.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
            r = c.ExecuteReader
            If r.Read Then
                byteOperation = 2
                txtOperation.Text = "MODIFY"
                dtNvDate.Value = r.GetDateTime(0)
                dtIssuedDate.Value = r.GetDateTime(1)
                cmbPrintLang.Text = getPrintLangMagazin(r.GetString(2), r.GetDateTime(3), r.GetInt16(4))
                cmbTitle.Text = Trim(r.GetString(2))
                cmbPublishDate.Text = Format(r.GetDateTime(3), "dd-MMM-yyyy")
                cmbCopyID.Text = r.GetInt16(4)
                cmbMemberType.Text = Trim(r.GetString(5))
                PrintMemberInfo(r.GetString(5), r.GetInt64(6))
                ' Copy details are read here because the copy handler skips its own lookup while
                ' IsFromOuter is set.
                d = New OleDb.OleDbCommand("Select FrequencyofArrival,Category,Volum,Place,CDInfo From L_MagazineFile Where Title=? And PublishDate=? And SameCopyID=? ", Conn)
                d.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                d.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                d.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                s = d.ExecuteReader
                If s.Read Then
                    txtFrequency.Text = Trim(s.GetString(0))
                    txtCategory.Text = Trim(s.GetString(1))
                    txtVolume.Text = Trim(s.GetString(2))
                    txtMagazinePlace.Text = Trim(s.GetString(3))
                    txtNoOfCDs.Text = s.GetString(4)
                Else
                    txtFrequency.Text = ""
                    txtCategory.Text = ""
                    txtVolume.Text = ""
                    txtMagazinePlace.Text = ""
                    txtNoOfCDs.Text = ""
                End If
                d = Nothing
                s = Nothing
                txtForDays.Text = r.GetInt16(7)
                ' With txtForDays_TextChanged suppressed, the due date is set directly from the
                ' stored issue date plus loan days.
                dtDueDate.Value = DateAdd(DateInterval.Day, r.GetInt16(7), r.GetDateTime(1))
                txtFine.Text = r.GetDouble(10)
                If Trim(r.GetString(8)) = "Y" Then
                    lblTitle.Text = "Magazine Return"
                    ' For a returned row, late days are measured to the stored ReturnedDate rather
                    ' than today. Example: due day 15 and returned day 18 gives 3.
                    txtLateDays.Text = IIf(DateDiff(DateInterval.Day, dtDueDate.Value, r.GetDateTime(9)) > 0, DateDiff(DateInterval.Day, dtDueDate.Value, r.GetDateTime(9)), 0)
                    cmbTitle.Enabled = False
                    cmbPublishDate.Enabled = False
                    cmbCopyID.Enabled = False
                    cmbMemberType.Enabled = False
                    txtMemberId.Enabled = False
                    txtForDays.Enabled = False
                    txtFine.Enabled = True
                    txtFine.Focus()
                Else
                    ' Open issue: the copy stays locked, and only the member and loan days are
                    ' editable.
                    lblTitle.Text = "Magazine Issue"
                    txtLateDays.Text = ""
                    cmbTitle.Enabled = False
                    cmbPublishDate.Enabled = False
                    cmbCopyID.Enabled = False

                    cmbMemberType.Enabled = True
                    txtMemberId.Enabled = True
                    txtForDays.Enabled = True
                    txtMemberId.Focus()
                End If
            End If
            c = Nothing
            r = Nothing
            Conn.Close()
            IsFromOuter = False
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Changing the language switches the title and CD field font and reloads the title list.
    ''' </summary>
    Private Sub cmbPrintLang_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrintLang.SelectedValueChanged
        setFont(cmbPrintLang.Text)
        SetCmbBox(cmbPrintLang.Text)
    End Sub
    Private Sub setFont(ByVal Lang As String)
        setFontOfField(getFont(Lang, 1, False))
    End Sub
    ''' <summary>
    ''' Only the title box and the CD info field take the language font.
    ''' </summary>
    Private Sub setFontOfField(ByVal fnt As System.Drawing.Font)
        cmbTitle.Font = fnt
        txtNoOfCDs.Font = fnt
    End Sub
    ''' <summary>
    ''' Fills the title list with the distinct titles stored under the given print language.
    ''' </summary>
    Private Sub SetCmbBox(ByVal Lang As String)
        Dim Conn As New OleDb.OleDbConnection With {.ConnectionString = ConString}
        Conn.Open()
        Dim c As OleDb.OleDbCommand
        Dim r As OleDb.OleDbDataReader
        c = New OleDb.OleDbCommand("Select Distinct Title From L_MagazineFile Where PrnLang=?", Conn)
        c.Parameters.Add(New OleDb.OleDbParameter("@PrnLang", Trim(Lang)))
        r = c.ExecuteReader
        cmbTitle.Items.Clear()
        While r.Read
            cmbTitle.Items.Add(Trim(r.GetString(0)))
        End While
        c = Nothing
        Conn.Close()
    End Sub
End Class
