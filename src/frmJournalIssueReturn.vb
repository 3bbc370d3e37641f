''' <summary>
''' Drives one screen for lending out and taking back journal copies. Picking a title, a publish
''' date and a copy ID in turn fills the next list, and then IsJournalIssued decides whether the
''' screen works as an issue or a return. The mode is held in lblTitle's text and in byteOperation
''' (1 add, 2 modify, 3 delete), and SaveData reads both to pick one insert, update or delete on
''' L_JournalIssueReturn inside a transaction. PageUp and PageDown walk the current user's
''' transactions by their TransSeqDt timestamp, kept in dtNvDate, and PrintData reloads the screen
''' from that row while IsFromOuter holds the change handlers back. After a save, or when navigation
''' runs past either end, the form closes and a new entry starts through
''' ShowJournalIssueReturnForm(1).
''' </summary>
Public Class frmJournalIssueReturn
    ''' <summary>
    ''' Operation that SaveData acts on: 1 saves a new issue or return, 2 updates the loaded record
    ''' and 3 deletes it. PrintData sets it to 2 and Ctrl+D sets it to 3. A refused or unconfirmed
    ''' delete puts it back to 2.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Its AddNew, Modify, Delete and Display values are compared with "Y" in SaveData and
    ''' PrintData to allow or refuse each action.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(825)
    ''' <summary>
    ''' True only while PrintData is filling the controls. The SelectedValueChanged, TextChanged and
    ''' LostFocus handlers that check it return at once, so they neither re-query nor clear the
    ''' values being loaded.
    ''' </summary>
    Dim IsFromOuter As Boolean

    ''' <summary>
    ''' Fills the member type and print language lists from their tables and takes their starting
    ''' text from globals. dtNvDate starts at the current timestamp, so the first PageUp looks for
    ''' the user's latest transaction before now.
    ''' </summary>
    Private Sub frmJournalIssueReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As OleDb.OleDbCommand, rsTemp As OleDb.OleDbDataReader
        Dim myConnection As New OleDb.OleDbConnection
        myConnection.ConnectionString = ConString
        myConnection.Open()
        MdiParent = MDIParent1
        IsFromOuter = False
        'Load Member Type
        cmd = New OleDb.OleDbCommand("Select MemberType From L_MemberType", myConnection)
        rsTemp = cmd.ExecuteReader
        While rsTemp.Read
            cmbMemberType.Items.Add(Trim(rsTemp.GetString(0)))
        End While
        cmd = Nothing : rsTemp = Nothing
        cmbMemberType.Text = G__tmpMemberType

        cmd = New OleDb.OleDbCommand("Select Distinct PrintLanguage From L_Language", myConnection)
        rsTemp = cmd.ExecuteReader
        While rsTemp.Read
            cmbPrintLang.Items.Add(Trim(rsTemp.GetString(0)))
        End While
        cmd = Nothing
        cmbPrintLang.Text = Trim(G__PRINT_LANG)

        ' The fine box is enabled only in return mode, by the copy ID handler or PrintData.
        txtFine.Enabled = False
        myConnection.Close()

        dtIssuedDate.Value = G__CUR_DATE
        dtNvDate.Value = GetCurrentTimeStamp()
        InitGrid()
        ' Stretch mode is applied by chkImagePreview_CheckedChanged when this assignment changes
        ' the value.
        chkImagePreview.Checked = True
    End Sub

    ''' <summary>
    ''' Esc closes the form. Enter acts as Tab, except in the box whose own KeyPress handler saves
    ''' on Enter: txtForDays when issuing and txtFine when returning. Under any other title, Enter
    ''' always tabs.
    ''' </summary>
    Private Sub frmJournalIssueReturn_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = 27 Then
            Call ExitPoint()
        Else
            If Trim(lblTitle.Text) = "Journal Issue" Then
                If (KeyAscii = 13 And Not Me.ActiveControl.Name = txtForDays.Name) Then
                    System.Windows.Forms.SendKeys.Send("{TAB}")
                End If
            ElseIf Trim(lblTitle.Text) = "Journal Return" Then
                If (KeyAscii = 13 And Not Me.ActiveControl.Name = txtFine.Name) Then
                    System.Windows.Forms.SendKeys.Send("{TAB}")
                End If
            ElseIf KeyAscii = 13 Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        End If
        ' Only a KeyAscii of zero suppresses the key, and this handler never sets it to zero, so
        ' every key passes through.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Shift holds the modifier bits of KeyData shifted down, so Ctrl alone gives 2. Ctrl+S is
    ''' Keys.S (&amp;H53) Or Keys.Control (&amp;H20000) = &amp;H20053, and &amp;H20053 \ &amp;H10000
    ''' = 2, while Ctrl+Shift+S gives 3 and matches nothing here.
    ''' </summary>
    Private Sub frmJournalIssueReturn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        If (KeyCode = System.Windows.Forms.Keys.S And Shift = 2) Then
            Call Me.SaveData()

            'This is use to Delete The record
        ElseIf (KeyCode = System.Windows.Forms.Keys.D And Shift = 2 And byteOperation <> 1) Then
            e.SuppressKeyPress = True
            byteOperation = 3
            Call Me.SaveData()

            'Finding Member
        ElseIf (KeyCode = System.Windows.Forms.Keys.F And Shift = 2 And byteOperation = 1 And Me.ActiveControl.Name = txtMemberId.Name) Then
            ShowFindAndSetMemberID(Me.txtMemberId, Me.cmbMemberType.Text)

            ' *** Traverse to the PREVIOUS record.
        ElseIf KeyCode = System.Windows.Forms.Keys.PageUp Then
            ' The journal selectors are locked before moving so the copy of a loaded record cannot
            ' be switched. PrintData also disables them when it finds the row.
            e.SuppressKeyPress = True
            Me.cmbTitle.Enabled = False
            Me.cmbPublishDate.Enabled = False
            Me.cmbCopyID.Enabled = False
            ' *** Call Function to Move to Previous record.
            PreAccNumber()

            ' *** Traverse to the NEXT record.
        ElseIf KeyCode = System.Windows.Forms.Keys.PageDown Then
            e.SuppressKeyPress = True
            Me.cmbTitle.Enabled = False
            Me.cmbPublishDate.Enabled = False
            Me.cmbCopyID.Enabled = False
            ' *** Call Function to Move to Next record.
            NextAccNumber()
        End If
    End Sub

    ''' <summary>
    ''' Finds the earliest TransSeqDt later than dtNvDate among rows the current user issued or took
    ''' back. Min over no rows gives DBNull, whose ToString is empty, and that is taken as the end:
    ''' the form closes and a new entry starts. Otherwise the timestamp moves into dtNvDate and
    ''' PrintData loads that row.
    ''' </summary>
    Private Sub NextAccNumber()
        ' *** Member Code to Move to the NEXT record.
        Dim cmd As OleDb.OleDbCommand, myConnection As New OleDb.OleDbConnection
        myConnection.ConnectionString = ConString
        myConnection.Open()
        cmd = New OleDb.OleDbCommand("Select Min(TransSeqDt) From L_JournalIssueReturn Where TransSeqDt > ? And (IssuedByUser=? Or ReturnedToUser=?)", myConnection)
        ' OleDb fills the ? placeholders by position, so the third parameter binds ReturnedToUser
        ' despite its name, and both get the current user ID.
        cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        If cmd.ExecuteScalar.ToString = "" Then
            'When PageDown reaches the end then start a new entry
            cmd = Nothing
            myConnection.Close()
            ExitPoint()
            ShowJournalIssueReturnForm(1)
        Else
            ' The query runs a second time to read the value, on the same connection before it
            ' closes.
            dtNvDate.Value = cmd.ExecuteScalar()
            Me.PrintData()
            cmd = Nothing
            myConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of NextAccNumber using Max of earlier timestamps, where an empty result likewise
    ''' closes the form and starts a new entry. Example: with rows at 09:00, 10:00 and 11:00 and
    ''' dtNvDate at 10:00 it moves to 09:00, and from 09:00 there is none.
    ''' </summary>
    Private Function PreAccNumber() As Long
        ' *** Member Code to Move to the PREVIOUS record.
        Dim cmd As OleDb.OleDbCommand, myConnection As New OleDb.OleDbConnection
        myConnection.ConnectionString = ConString
        myConnection.Open()
        cmd = New OleDb.OleDbCommand("Select Max(TransSeqDt) From L_JournalIssueReturn Where TransSeqDt < ? And (IssuedByUser=? Or ReturnedToUser=?)", myConnection)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        If cmd.ExecuteScalar.ToString = "" Then
            'When PageUp reaches the start then start a new entry
            cmd = Nothing
            myConnection.Close()
            ExitPoint()
            ShowJournalIssueReturnForm(1)
        Else
            dtNvDate.Value = cmd.ExecuteScalar()
            Me.PrintData()
            cmd = Nothing
            myConnection.Close()
        End If
    End Function

    ''' <summary>
    ''' First step of the cascade: a chosen title fills cmbPublishDate with that title's distinct
    ''' publish dates, formatted dd-MMM-yyyy. These strings are later passed back as the PublishDate
    ''' parameter of other queries.
    ''' </summary>
    Private Sub cmbTitle_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTitle.SelectedValueChanged
        Dim cmd As OleDb.OleDbCommand, rs As OleDb.OleDbDataReader, myConnection As New OleDb.OleDbConnection
        myConnection.ConnectionString = ConString
        myConnection.Open()
        cmd = New OleDb.OleDbCommand("Select Distinct PublishDate From L_JournalFile Where Title=? Order by PublishDate", myConnection)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
        rs = cmd.ExecuteReader
        cmbPublishDate.Items.Clear()
        While rs.Read
            cmbPublishDate.Items.Add(Format(rs.GetDateTime(0), "dd-MMM-yyyy"))
        End While
        cmd = Nothing : rs = Nothing
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Second step: lists in order the copy IDs held for the chosen title and publish date. The
    ''' list stays empty when no title is chosen.
    ''' </summary>
    Private Sub cmbPublishDate_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPublishDate.SelectedValueChanged
        Dim cmd As OleDb.OleDbCommand, rs As OleDb.OleDbDataReader, myConnection As New OleDb.OleDbConnection
        myConnection.ConnectionString = ConString
        myConnection.Open()
        cmd = New OleDb.OleDbCommand("Select SameCopyID From L_JournalFile Where Title=? And PublishDate=? Order by SameCopyID", myConnection)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
        rs = cmd.ExecuteReader
        cmbCopyID.Items.Clear()
        If (Not Trim(cmbTitle.Text) = "") Then
            While rs.Read
                cmbCopyID.Items.Add(rs.GetInt16(0))
            End While
        End If
        cmd = Nothing : rs = Nothing
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Last step: reads the chosen copy's details and asks IsJournalIssued whether the copy is out
    ''' on loan. The screen switches to return mode if it is and to issue mode if not. The handler
    ''' is skipped while PrintData loads a saved record.
    ''' </summary>
    Private Sub cmbCopyID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCopyID.SelectedValueChanged
        If IsFromOuter Then Exit Sub
        Dim cmd As OleDb.OleDbCommand, rs As OleDb.OleDbDataReader, myConnection As New OleDb.OleDbConnection
        ' MemberID, tmpAccNo, ReachedDate and tmpDaysForIssued are passed to IsJournalIssued, and
        ' the return branch reads the loan details from them.
        Dim ReachedDate As DateTime, tmpDaysForIssued As Integer, tmpAccNo As Long, MemberID As String = Space(16)
        myConnection.ConnectionString = ConString
        myConnection.Open()
        cmd = New OleDb.OleDbCommand("Select FrequencyofArrival,Category,Volum,Place,CDInfo,Reference From L_JournalFile Where Title=? And PublishDate=? And SameCopyID=? ", myConnection)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
        ' Integer.Parse needs the copy ID text to be a whole number.
        cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
        rs = cmd.ExecuteReader
        If rs.Read Then
            txtFrequency.Text = Trim(rs.GetString(0))
            txtCategory.Text = Trim(rs.GetString(1))
            txtVolume.Text = Trim(rs.GetString(2))
            txtJournalPlace.Text = Trim(rs.GetString(3))
            txtNoOfCDs.Text = rs.GetString(4)
            ' A copy flagged "Y" in Reference is not lent. The handler stops after the message, so
            ' the copy's details stay shown but the mode is not changed.
            If Trim(rs.GetString(5)) = "Y" Then
                MsgBox("Reference Journal Can't Be Issue.", MsgBoxStyle.Information)
                cmd = Nothing : rs = Nothing
                myConnection.Close()
                Exit Sub
            End If
            If IsJournalIssued(cmbTitle.Text, CDate(cmbPublishDate.Text), CInt(cmbCopyID.Text), MemberID, tmpAccNo, ReachedDate, tmpDaysForIssued) Then  'Already Issued
                ' Return mode: member type, ID and loan days are locked, and only the fine can be
                ' edited.
                lblTitle.Text = "Journal Return"
                cmbMemberType.Enabled = False
                txtMemberId.Enabled = False
                txtForDays.Enabled = False
                txtFine.Enabled = True
                txtForDays.Text = tmpDaysForIssued
                dtIssuedDate.Value = CDate(ReachedDate)

                ' The due date is the issue date plus the loan days, and late days count from the
                ' due date to today, never below zero. Example: a copy issued on 1-Mar for 7 days
                ' is due on 8-Mar, which gives 3 late days on 11-Mar and 0 on 6-Mar.
                dtDueDate.Value = DateAdd(DateInterval.Day, tmpDaysForIssued, ReachedDate)
                txtLateDays.Text = IIf(DateDiff(DateInterval.Day, dtDueDate.Value, G__CUR_DATE) > 0, DateDiff(DateInterval.Day, dtDueDate.Value, G__CUR_DATE), 0)
                PrintMemberInfo(MemberID, tmpAccNo)
                ' The fine shown comes from CalculateFine for this member and these late days, and
                ' it can still be changed by hand before saving.
                txtFine.Text = CalculateFine(MemberID, CInt(txtLateDays.Text))
            Else
                ' Issue mode: the member fields are cleared and opened for entry, and the issue
                ' date resets to today.
                lblTitle.Text = "Journal Issue"
                cmbMemberType.Enabled = True
                txtMemberId.Enabled = True
                txtForDays.Enabled = True
                txtFine.Enabled = False
                dtIssuedDate.Value = G__CUR_DATE
                txtFine.Text = ""
                txtLateDays.Text = ""
                txtMemberId.Text = ""
                txtMemberName.Text = ""
                txtFatherName.Text = ""
                txtBranch.Text = ""
                txtContacts.Text = ""
                txtTotalDueFine.Text = ""
                picMemberPhoto.Image = picMemberPhoto.ErrorImage
                InitGrid()
            End If
        Else
            ' No matching copy: the journal details and fine fields are blanked, while the mode
            ' and member fields stay as they were.
            txtFrequency.Text = ""
            txtCategory.Text = ""
            txtVolume.Text = ""
            txtJournalPlace.Text = ""
            txtNoOfCDs.Text = ""
            txtLateDays.Text = ""
            txtFine.Text = ""

        End If
        cmd = Nothing : rs = Nothing
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Outside PrintData, and only while the type is editable, choosing a member type sets the loan
    ''' days from getMaxNoDaysToIssue. Through txtForDays_TextChanged this also moves the due date.
    ''' </summary>
    Private Sub cmbMemberType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMemberType.SelectedValueChanged
        If IsFromOuter Then Exit Sub
        If Me.cmbMemberType.Enabled = True Then txtForDays.Text = getMaxNoDaysToIssue(cmbMemberType.Text)
    End Sub

    ''' <summary>
    ''' In issue mode Enter saves instead of moving on. Other keys go through GetDigit in
    ''' unsigned-integer mode, and a KeyAscii left at zero rejects the key.
    ''' </summary>
    Private Sub txtForDays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtForDays.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If (KeyAscii = 13 And Trim(lblTitle.Text) = "Journal Issue") Then
            Call SaveData()
            Exit Sub
        End If

        Call GetDigit(txtForDays.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the due date at today plus the typed number of days, and an empty box gives today.
    ''' Example: 14 typed on 1-Mar gives 15-Mar. Skipped while PrintData loads a saved record, whose
    ''' due date is built from its stored issue date instead.
    ''' </summary>
    Private Sub txtForDays_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtForDays.TextChanged
        If IsFromOuter Then Exit Sub
        If (Not Trim(txtForDays.Text) = "") Then
            dtDueDate.Value = DateAdd(DateInterval.Day, Integer.Parse(txtForDays.Text), G__CUR_DATE)
        Else
            dtDueDate.Value = DateAdd(DateInterval.Day, 0, G__CUR_DATE)
        End If

    End Sub

    ''' <summary>
    ''' In return mode Enter saves. Other keys are filtered by GetDigit as an unsigned decimal, so
    ''' the fine can carry a fractional part.
    ''' </summary>
    Private Sub txtFine_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFine.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If (KeyAscii = 13 And Trim(lblTitle.Text) = "Journal Return") Then
            Call SaveData()
            Exit Sub
        End If

        Call GetDigit(txtFine.Text, KeyAscii, Mode.UnsignedFloat)

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Looks up the member when focus leaves the ID box. A blank or non-numeric ID clears the
    ''' member details and shows the error image.
    ''' </summary>
    Private Sub txtMemberId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberId.LostFocus
        If IsFromOuter Then Exit Sub
        If Not Trim(txtMemberId.Text) = "" AndAlso IsNumeric(txtMemberId.Text) Then
            ' The text is converted to Long for this call, so only a numeric ID is looked up.
            PrintMemberInfo(cmbMemberType.Text, txtMemberId.Text)
        Else
            txtMemberName.Text = ""
            txtFatherName.Text = ""
            txtBranch.Text = ""
            txtContacts.Text = ""
            txtTotalDueFine.Text = ""
            picMemberPhoto.Image = picMemberPhoto.ErrorImage
        End If
    End Sub

    ''' <summary>
    ''' Fills the member panel for one type and ID, then lists in the grid that member's copies not
    ''' yet returned. When no member matches, the panel and grid are cleared. SaveData then reports
    ''' a wrong member ID because the name is blank.
    ''' </summary>
    Private Sub PrintMemberInfo(ByVal MemberType As String, ByVal MemberID As Long)
        Dim cmd As OleDb.OleDbCommand, rs As OleDb.OleDbDataReader
        Dim i As Integer, myConnection As New OleDb.OleDbConnection
        myConnection.ConnectionString = ConString
        myConnection.open()
        cmd = New OleDb.OleDbCommand("Select MemberName,FatherName,Branch,Contact_No1,Contact_No2 From  L_Members Where MemberType=? And MemberID=?", myConnection)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(MemberType)))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", MemberID))
        rs = cmd.ExecuteReader
        If rs.Read() Then
            ' The type and ID are written back, trimmed, so the boxes show the member that was
            ' found.
            cmbMemberType.Text = Trim(MemberType)
            txtMemberId.Text = MemberID
            txtMemberName.Text = rs.GetString(0)
            txtFatherName.Text = rs.GetString(1)
            txtBranch.Text = rs.GetString(2)
            txtContacts.Text = Trim(rs.GetString(3)) & ", " & Trim(rs.GetString(4))
            txtTotalDueFine.Text = TotalDueFine(MemberType, MemberID)
            setPhotoInPictureBox(MemberID, MemberType)
            cmd = Nothing : rs = Nothing

            '******* Show Already Issued Information to this member ***********
            cmd = New OleDb.OleDbCommand("Select Title,PublishDate,SameCopyID,IssuedDate,ForDays From  L_JournalIssueReturn Where IsReturned <> 'Y' And MemberType=? And MemberID=?", myConnection)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(MemberType)))
            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", MemberID))
            rs = cmd.ExecuteReader
            ' Row 0 holds the header set by InitGrid, so data starts at row 1 and i doubles as the
            ' serial number.
            i = 1
            InitGrid()
            While rs.Read
                Grid.Col = 0 : Grid.Row = i : Grid.Text = i ' Sr No.
                Grid.Col = 1 : Grid.Row = i
                ' Each title cell uses the font of that copy's print language, so every title is
                ' drawn in its own language's font.
                Grid.CellFontName = getFont(getPrintLangJournal(rs.GetString(0), rs.GetDateTime(1), rs.GetInt16(2)), 1, False).FontFamily.Name
                Grid.Text = rs.GetString(0)      'Title
                Grid.Col = 2 : Grid.Row = i : Grid.Text = Format(rs.GetDateTime(1), "dd-MMM-yyyy")     'PublishDate
                Grid.Col = 3 : Grid.Row = i : Grid.Text = rs.GetInt16(2)      'CopyID

                ' The due date shown is that loan's IssuedDate plus its ForDays.
                Grid.Col = 4 : Grid.Row = i : Grid.Text = Format(DateAdd(DateInterval.Day, rs.GetInt16(4), rs.GetDateTime(3)), "dd-MMM-yyyy") 'Due Date
                ' The grid grows by one row per loan and keeps one empty row after the last: with
                ' two open loans, Rows goes 2, 3, 4.
                Grid.Rows = Grid.Rows + 1
                i = i + 1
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
        cmd = Nothing : rs = Nothing
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Resets the grid to a header row and one empty row. In FormatString, | separates the column
    ''' captions, and a leading &gt; or &lt; sets right or left alignment.
    ''' </summary>
    Private Sub InitGrid()
        ' *** Initalize Grid
        Grid.Clear()

        ' *** Set Format String Of The Grid
        Grid.FormatString = ">Sr.No.|<Journal Title|<Publish Date|<Copy ID|Due Date"

        ' *** Set Total No of Rows of the Grid 
        Grid.Rows = 2

        ' *** Set Width of the Column
        Grid.ColWidth(0) = 570 ' Sr No
        Grid.ColWidth(1) = 3300 ' Title
        Grid.ColWidth(2) = 1000 ' Publish Date
        Grid.ColWidth(3) = 730 ' Copy ID
        Grid.ColWidth(4) = 1000 ' Due Date 
    End Sub

    ''' <summary>
    ''' Loads the member's passport photo. If no row exists or the stored data cannot be turned into
    ''' an image, the picture box shows its ErrorImage.
    ''' </summary>
    Private Sub setPhotoInPictureBox(ByVal lngMemberID As Long, ByVal strMemberType As String)
        Dim rsTemp As OleDb.OleDbDataReader, myConnection As New OleDb.OleDbConnection, cmd As OleDb.OleDbCommand
        myConnection.ConnectionString = ConString
        myConnection.Open()
        cmd = New OleDb.OleDbCommand("Select PassportPhoto From P_Photograph Where MemberID=? And MemberType=? ", myConnection)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", lngMemberID))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(strMemberType)))
        rsTemp = cmd.ExecuteReader
        If rsTemp.Read Then
            Try
                picMemberPhoto.Image = GetImageFromRawdata(rsTemp("PassportPhoto"))
            Catch ex As Exception
                picMemberPhoto.Image = picMemberPhoto.ErrorImage
            End Try
        Else
            picMemberPhoto.Image = picMemberPhoto.ErrorImage
        End If
        cmd = Nothing
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' With the ID blank, txtMemberId_LostFocus does no member lookup if it runs while the form
    ''' closes.
    ''' </summary>
    Private Sub ExitPoint()
        txtMemberId.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stretch fits the photo to the box, while AutoSize resizes the box to the photo.
    ''' </summary>
    Private Sub chkImagePreview_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkImagePreview.CheckedChanged
        If chkImagePreview.Checked Then
            picMemberPhoto.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            picMemberPhoto.SizeMode = PictureBoxSizeMode.AutoSize
        End If
    End Sub

    ''' <summary>
    ''' Checks the permission for the current operation, validates the chosen copy and member, and
    ''' asks for confirmation through ShowQuit. It then runs one statement, chosen by byteOperation
    ''' and the mode in lblTitle, inside a transaction. Whether that commits or rolls back, the
    ''' transaction is printed and the form is replaced by a new entry.
    ''' </summary>
    Private Sub SaveData()
        If (Not Perm.AddNew = "Y") And byteOperation = 1 Then
            MsgBox("You are not authorised to issue/return Journals.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf (Not Perm.Modify = "Y") And byteOperation = 2 Then
            MsgBox("You are not authorised to modify the issue/return details of Journals.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf (Not Perm.Delete = "Y") And byteOperation = 3 Then
            MsgBox("You are not authorised to delete the issue/return details of Journals.", MsgBoxStyle.Information)
            ' A refused delete drops back to modify, undoing the 3 set by Ctrl+D.
            byteOperation = 2
            Exit Sub
        End If
        Dim cmd As OleDb.OleDbCommand
        Dim ConnectionDetail As Object, CurrentTransaction As OleDb.OleDbTransaction

        ConnectionDetail = New OleDb.OleDbConnection
        ConnectionDetail.ConnectionString = ConString
        ConnectionDetail.Open()
        If Trim(cmbTitle.Text) = "" Then
            MsgBox("Journal Should Not Be Blank", MsgBoxStyle.Critical)
            cmbTitle.Focus()
            ConnectionDetail.Close()
        ElseIf Trim(cmbPublishDate.Text) = "" Then
            MsgBox("Publish Date Should Not Be Blank", MsgBoxStyle.Critical)
            cmbPublishDate.Focus()
            ConnectionDetail.Close()
        ElseIf Trim(cmbCopyID.Text) = "" Then
            MsgBox("Same Copy ID Should Not Be Blank", MsgBoxStyle.Critical)
            cmbCopyID.Focus()
            ConnectionDetail.Close()
        ElseIf Trim(txtMemberName.Text) = "" Then
            MsgBox("Wrong Member ID.", MsgBoxStyle.Critical)
            txtMemberName.Focus()
            ConnectionDetail.Close()
        Else
            If byteOperation = 3 Then 'Delete
            End If
            Call ShowQuit(byteOperation)
            ' The save goes ahead only when ShowQuit leaves MYQUIT at 1.
            If MYQUIT = 1 Then
                CurrentTransaction = ConnectionDetail.BeginTransaction() ' assign connection to transaction.
                Try         ' *** Exception Handling of .net
                    If byteOperation = 1 Then           'Add new 
                        If Trim(lblTitle.Text) = "Journal Issue" Then
                            ' New issue row: TransSeqDt gets the current timestamp, which places
                            ' the row in PageUp and PageDown order. ReturnedDate holds the due
                            ' date until the return, LateFine is 0 and ReturnedToUser is a single
                            ' space.
                            cmd = New OleDb.OleDbCommand("Insert Into L_JournalIssueReturn (TransSeqDt,IssuedDate,Title,PublishDate,SameCopyID,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser) Values(?,?,?,?,?,?,?,?,?,?,?,?,?)", ConnectionDetail)
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", GetCurrentTimeStamp))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedDate", dtIssuedDate.Text))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@ForDays", If(Trim(txtForDays.Text) = "", 0, Integer.Parse(txtForDays.Text))))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@IsReturned", "N"))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@ReturnedDate", dtDueDate.Text))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@LateFine", 0))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", Trim(G__CURRENT_UID)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@ReturnedToUser", " "))
                            cmd.Transaction = CurrentTransaction
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                        Else
                            'Journal Return
                            cmd = New OleDb.OleDbCommand("Update L_JournalIssueReturn Set TransSeqDt=?, IsReturned=?, ReturnedDate=?, LateFine=?, ReturnedToUser=? Where Title=? And PublishDate=? And SameCopyID=? And MemberType=? And MemberID=? And IsReturned='N'", ConnectionDetail)
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", GetCurrentTimeStamp))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@IsReturned", "Y"))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@ReturnedDate", Format(G__CUR_DATE, "dd-MMM-yyyy")))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@LateFine", If(Trim(txtFine.Text) = "", 0, Double.Parse(txtFine.Text))))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@ReturnedToUser", Trim(G__CURRENT_UID)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                            cmd.Transaction = CurrentTransaction
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                        End If
                    ElseIf byteOperation = 2 Then       'Modify
                        If Trim(lblTitle.Text) = "Journal Issue" Then
                            'Journal Modification
                            cmd = New OleDb.OleDbCommand("Update L_JournalIssueReturn Set MemberType=?, MemberID=?, ForDays=? Where Title=? And PublishDate=? And SameCopyID=? And IsReturned='N'", ConnectionDetail)
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberId.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@ForDays", If(Trim(txtForDays.Text) = "", 0, Integer.Parse(txtForDays.Text))))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                            cmd.Transaction = CurrentTransaction
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                        Else
                            'Journal Return Modification
                            cmd = New OleDb.OleDbCommand("Update L_JournalIssueReturn Set LateFine=? Where Title=? And PublishDate=? And SameCopyID=? And IsReturned='Y' And TransSeqDt=? And MemberType=? And MemberID=?", ConnectionDetail)
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@LateFine", If(Trim(txtFine.Text) = "", 0, Double.Parse(txtFine.Text))))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberId.Text)))
                            cmd.Transaction = CurrentTransaction
                            cmd.ExecuteNonQuery()
                            cmd = Nothing
                        End If
                    ElseIf byteOperation = 3 Then       'Delete
                        ' Removes the exact row shown, matched by its TransSeqDt together with the
                        ' copy and member.
                        cmd = New OleDb.OleDbCommand("Delete From L_JournalIssueReturn Where Title=? And PublishDate=? And SameCopyID=? And TransSeqDt=? And MemberType=? And MemberID=?", ConnectionDetail)
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                        cmd.Transaction = CurrentTransaction
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    End If
                    CurrentTransaction.Commit()
                    ConnectionDetail.Close()
                Catch Myex As Exception
                    MsgBox(Myex.Message)
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    CurrentTransaction.Rollback()  'rolls back all database operations since the last commit occurred.
                    ConnectionDetail.Close()
                End Try
                ' These run after a commit and after a rollback alike.
                PrintCurrentTransaction()
                ExitPoint()
                ShowJournalIssueReturnForm(1)
            ElseIf byteOperation = 3 Then       'Delete
                Me.txtOperation.Text = "MODIFY"
                byteOperation = 2
            End If
            ConnectionDetail.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the transaction whose TransSeqDt equals dtNvDate into the screen and switches to
    ''' modify mode. It refuses without Display permission, and if no row matches the controls are
    ''' left as they were. The mode is Journal Return when IsReturned is "Y" and Journal Issue
    ''' otherwise, and either way the journal selectors stay locked.
    ''' </summary>
    Private Sub PrintData()
        If (Not Perm.Display = "Y") Then
            MsgBox("You are not authorised to display the issue/return transaction of Journals.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim cmd As OleDb.OleDbCommand, rs As OleDb.OleDbDataReader
        Dim cmd1 As OleDb.OleDbCommand, rs1 As OleDb.OleDbDataReader
        ' Holds back the change handlers while loaded values are written into the controls.
        IsFromOuter = True
        Dim ConnectionDetail As Object
        ConnectionDetail = New OleDb.OleDbConnection
        ConnectionDetail.ConnectionString = ConString
        ConnectionDetail.Open()

        'Getting from the Record set
        cmd = New OleDb.OleDbCommand("Select TransSeqDt,IssuedDate,Title,PublishDate,SameCopyID,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser From L_JournalIssueReturn Where TransSeqDt= ? ", ConnectionDetail)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
        rs = cmd.ExecuteReader
        If rs.Read Then
            byteOperation = 2
            Me.txtOperation.Text = "MODIFY"
            dtNvDate.Value = rs.GetDateTime(0)
            dtIssuedDate.Value = rs.GetDateTime(1)
            cmbPrintLang.Text = getPrintLangJournal(rs.GetString(2), rs.GetDateTime(3), rs.GetInt16(4))
            cmbTitle.Text = Trim(rs.GetString(2))
            cmbPublishDate.Text = Format(rs.GetDateTime(3), "dd-MMM-yyyy")
            cmbCopyID.Text = rs.GetInt16(4)
            cmbMemberType.Text = Trim(rs.GetString(5))
            ' GetInt64 reads MemberID as a 64-bit integer. This call also fills the grid with the
            ' member's open loans.
            PrintMemberInfo(rs.GetString(5), rs.GetInt64(6))
            'Getting from  Journal File
            cmd1 = New OleDb.OleDbCommand("Select FrequencyofArrival,Category,Volum,Place,CDInfo From L_JournalFile Where Title=? And PublishDate=? And SameCopyID=? ", ConnectionDetail)
            cmd1.Parameters.Add(New OleDb.OleDbParameter("@Title", Trim(cmbTitle.Text)))
            cmd1.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
            cmd1.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Integer.Parse(cmbCopyID.Text)))
            rs1 = cmd1.ExecuteReader
            If rs1.Read Then
                txtFrequency.Text = Trim(rs1.GetString(0))
                txtCategory.Text = Trim(rs1.GetString(1))
                txtVolume.Text = Trim(rs1.GetString(2))
                txtJournalPlace.Text = Trim(rs1.GetString(3))
                txtNoOfCDs.Text = rs1.GetString(4)
            Else
                txtFrequency.Text = ""
                txtCategory.Text = ""
                txtVolume.Text = ""
                txtJournalPlace.Text = ""
                txtNoOfCDs.Text = ""
            End If
            cmd1 = Nothing : rs1 = Nothing

            ' The due date is rebuilt from the stored issue date and days, not from today as
            ' txtForDays_TextChanged would do.
            txtForDays.Text = rs.GetInt16(7)
            dtDueDate.Value = DateAdd(DateInterval.Day, rs.GetInt16(7), rs.GetDateTime(1))
            txtFine.Text = rs.GetDouble(10)
            If Trim(rs.GetString(8)) = "Y" Then
                lblTitle.Text = "Journal Return"

                ' For a returned loan, late days run from the due date to the stored return date,
                ' never below zero: due 8-Mar and returned 10-Mar gives 2.
                txtLateDays.Text = IIf(DateDiff(DateInterval.Day, dtDueDate.Value, rs.GetDateTime(9)) > 0, DateDiff(DateInterval.Day, dtDueDate.Value, rs.GetDateTime(9)), 0)

                cmbTitle.Enabled = False
                cmbPublishDate.Enabled = False
                cmbCopyID.Enabled = False
                cmbMemberType.Enabled = False
                txtMemberId.Enabled = False
                txtForDays.Enabled = False
                txtFine.Enabled = True
                txtFine.Focus()
            Else
                ' For an open loan, member and days stay editable so that SaveData can reassign
                ' the loan.
                lblTitle.Text = "Journal Issue"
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
        cmd = Nothing : rs = Nothing
        ConnectionDetail.Close()
        ' From here on the handlers react to edits again.
        IsFromOuter = False
    End Sub

    ''' <summary>
    ''' Same path as Ctrl+S and as Enter in the active entry box.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Closes the form without saving.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' A new print language changes the font of the title and CD boxes and reloads the titles
    ''' published in that language.
    ''' </summary>
    Private Sub cmbPrintLang_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrintLang.SelectedValueChanged
        setFont(cmbPrintLang.Text)
        SetCmbBox(cmbPrintLang.Text)
    End Sub

    Private Sub setFont(ByVal Lang As String)
        setFontOfField(getFont(Lang, 1, False))
    End Sub

    ''' <summary>
    ''' Only these two controls take the language font.
    ''' </summary>
    Private Sub setFontOfField(ByVal fnt As Font)
        cmbTitle.Font = fnt
        txtNoOfCDs.Font = fnt
    End Sub

    ''' <summary>
    ''' Replaces the title list with the distinct titles whose PrnLang equals the language. The
    ''' publish date and copy lists are not reset here.
    ''' </summary>
    Private Sub SetCmbBox(ByVal Lang As String)
        Dim cmd As OleDb.OleDbCommand, rs As OleDb.OleDbDataReader, myConnection As New OleDb.OleDbConnection
        myConnection.ConnectionString = ConString
        myConnection.open()
        cmd = New OleDb.OleDbCommand("Select Distinct Title From L_JournalFile Where PrnLang=?", myConnection)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PrnLang", Trim(Lang)))
        rs = cmd.ExecuteReader
        cmbTitle.Items.Clear()
        While rs.Read
            cmbTitle.Items.Add(Trim(rs.GetString(0)))
        End While
        cmd = Nothing
        myConnection.Close()
    End Sub
End Class
