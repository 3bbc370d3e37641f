' Records a library member borrowing a newspaper copy and its return, and lets the current user
' step through transactions they issued or received in order to change or delete them. The user
' picks a newspaper, then a publish date, then a copy ID, and each choice queries L_NewspaperFile
' to fill the next list. The copy ID choice decides whether the copy is out and switches the form
' between issue and return mode by setting lblTitle's text, which the key handlers and SaveData
' later read. PageUp and PageDown move dtNvDate to a neighbouring TransSeqDt, and PrintData loads
' that row in modify mode; IsFromOuter makes the change handlers stand aside while it fills the
' controls. SaveData checks permissions and input, asks for confirmation through ShowQuit and
' MYQUIT, and runs one statement in a transaction before reopening the form in add mode.
Imports System.Data.OleDb
Public Class frmNewspaperIssueReturn
    ''' <summary>
    ''' Current mode, compared against OPERATION_ADD, OPERATION_MODIFY and OPERATION_DELETE. It is
    ''' public so the caller can set it, and PrintData, Ctrl+D and SaveData change it while the form
    ''' is open.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' SaveData and PrintData compare the AddNew, Modify, Delete and Display members of this object
    ''' with "Y" before they touch data.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(820)
    ''' <summary>
    ''' True only while PrintData fills the controls. The copy ID, member type, days and member ID
    ''' handlers return at once while it is set, so loading a stored row does not re-derive the
    ''' mode, due date or member details.
    ''' </summary>
    Dim IsFromOuter As Boolean

    ''' <summary>
    ''' Fills the member type and print language lists from lookup tables and applies the session
    ''' defaults from the globals. It also sets the dates, builds an empty grid and turns on photo
    ''' stretching.
    ''' </summary>
    Private Sub frmNewspaperIssueReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        con.ConnectionString = ConString
        con.Open()

        Me.MdiParent = MDIParent1

        IsFromOuter = False

        cmd = New OleDbCommand("Select MemberType From L_MemberType", con)
        rd = cmd.ExecuteReader
        While rd.Read
            cmbMemberType.Items.Add(Trim(rd.GetString(0)))
        End While
        cmd = Nothing
        rd = Nothing
        ' Assigning the global default after the items are loaded lets the text match one of them.
        cmbMemberType.Text = G__tmpMemberType

        cmd = New OleDbCommand("Select Distinct PrintLanguage From L_Language", con)
        rd = cmd.ExecuteReader
        While rd.Read
            cmbPrintLang.Items.Add(Trim(rd.GetString(0)))
        End While
        cmd = Nothing
        ' When this text matches an item, cmbPrintLang_SelectedValueChanged can run and load the
        ' newspapers printed in that language.
        cmbPrintLang.Text = Trim(G__PRINT_LANG)

        ' A fine can only be typed in return mode. The copy ID and PrintData paths enable this box
        ' again when a returned or outstanding copy is shown.
        txtFine.Enabled = False

        con.Close()

        dtIssuedDate.Value = G__CUR_DATE
        ' dtNvDate is the navigation cursor over TransSeqDt. Starting at the current timestamp
        ' means PageUp finds the user's latest earlier transaction, while PageDown finds nothing
        ' and reopens a fresh form.
        dtNvDate.Value = GetCurrentTimeStamp()

        InitGrid()

        ' The CheckedChanged handler picks stretched display when this assignment changes the
        ' box's state.
        chkImagePreview.Checked = True

    End Sub

    ''' <summary>
    ''' Esc closes the form. Enter behaves like Tab, except in the field where Enter saves:
    ''' txtForDays in issue mode and txtFine in return mode. Those boxes' own KeyPress handlers call
    ''' SaveData.
    ''' </summary>
    Private Sub frmNewspaperIssueReturn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim ans As Short
        ans = Asc(e.KeyChar)
        Select Case ans
            Case 27 : ExitPoint()
            Case Else
                If Trim(lblTitle.Text) = "Newspaper Issue" Then
                    If ans = 13 And Not (Me.ActiveControl.Name = txtForDays.Name) Then
                        Send("{TAB}")
                    End If
                ElseIf Trim(lblTitle.Text) = "Newspaper Return" Then
                    If ans = 13 And Not (Me.ActiveControl.Name = txtFine.Name) Then
                        Send("{TAB}")
                    End If
                Else
                    If ans = 13 Then
                        Send("{TAB}")
                    End If
                End If
        End Select

        e.KeyChar = Chr(ans)
        ' A zero key code is swallowed so no character reaches the control.
        If ans = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the keyboard shortcuts: Ctrl+S saves, Ctrl+D deletes a loaded transaction, Ctrl+F
    ''' looks up a member, and PageUp/PageDown browse the user's transactions.
    ''' </summary>
    Private Sub frmNewspaperIssueReturn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim vkey As Short
        Dim shift As Short
        vkey = e.KeyCode
        ' Modifier flags sit above the 16-bit key code, so dividing by &H10000 isolates them. Ctrl
        ' alone (&H20000) gives 2, Shift gives 1 and Alt gives 4, so Ctrl+Shift+S gives 3 and does
        ' not save.
        shift = e.KeyData \ &H10000

        If vkey = Keys.S And shift = 2 Then 'Ctrl+S is pressed
            SaveData()

        ElseIf vkey = Keys.D And shift = 2 And byteOperation <> OPERATION_ADD Then 'Ctrl+D is pressed
            e.SuppressKeyPress = True
            byteOperation = OPERATION_DELETE
            SaveData()

        ElseIf vkey = Keys.F And shift = 2 And byteOperation = OPERATION_ADD _
                    And Me.ActiveControl.Name = txtMemberId.Name Then 'Ctrl+F is pressed
            ShowFindAndSetMemberID(txtMemberId, cmbMemberType.Text)

        ElseIf vkey = Keys.PageUp Then
            ' Browsing loads an existing row whose newspaper, date and copy must not change, so
            ' those lists are locked before the move.
            e.SuppressKeyPress = True
            cmbNewspaperName.Enabled = False
            cmbPublishDate.Enabled = False
            cmbCopyID.Enabled = False
            PreAccNumber()

        ElseIf vkey = Keys.PageDown Then
            e.SuppressKeyPress = True
            cmbNewspaperName.Enabled = False
            cmbPublishDate.Enabled = False
            cmbCopyID.Enabled = False
            NextAccNumber()
        End If
    End Sub
    ''' <summary>
    ''' Moves dtNvDate forward to the earliest later TransSeqDt among rows this user issued or
    ''' received, then shows that row. If there is none, the form is replaced by a fresh add-mode
    ''' instance.
    ''' </summary>
    Private Sub NextAccNumber()
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim strDate As String

        con.ConnectionString = ConString
        con.Open()

        ' OleDb binds "?" markers by position, so the three parameters must be added in this
        ' order. Their names are not used for matching.
        cmd = New OleDbCommand("Select Min(TransSeqDt) From L_NewspaperIssueReturn Where TransSeqDt > ? And (IssuedByUser=? Or ReturnedToUser=?)", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        ' Min over no rows yields DBNull, whose ToString is an empty string. That is how "no later
        ' transaction" is detected.
        strDate = cmd.ExecuteScalar.ToString
        If strDate = "" Then
            cmd = Nothing
            con.Close()
            ExitPoint()
            ModuleLinkLibrary.ShowNewspaperIssueReturnForm(OPERATION_ADD)
        Else
            ' The query runs a second time to get the value as a date rather than as text.
            dtNvDate.Value = cmd.ExecuteScalar
            PrintData()
            cmd = Nothing
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' Mirror of NextAccNumber: it takes the latest TransSeqDt earlier than dtNvDate for this user,
    ''' or reopens a blank form when none exists.
    ''' </summary>
    Private Function PreAccNumber() As Int64
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim strDate As String

        con.ConnectionString = ConString
        con.Open()

        cmd = New OleDbCommand("Select Max(TransSeqDt) From L_NewspaperIssueReturn Where TransSeqDt < ? And (IssuedByUser=? Or ReturnedToUser=?)", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        strDate = cmd.ExecuteScalar.ToString
        If strDate = "" Then
            cmd = Nothing
            con.Close()
            ExitPoint()
            ModuleLinkLibrary.ShowNewspaperIssueReturnForm(OPERATION_ADD)
        Else
            dtNvDate.Value = cmd.ExecuteScalar
            PrintData()
            cmd = Nothing
            con.Close()
        End If
    End Function

    ''' <summary>
    ''' Lists the distinct publish dates on file for the chosen newspaper. The list is cleared first
    ''' so dates from the previous newspaper do not remain.
    ''' </summary>
    Private Sub cmbNewspaperName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNewspaperName.SelectedValueChanged
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader

        con.ConnectionString = ConString
        con.Open()

        cmd = New OleDbCommand("Select Distinct PublishDate From L_NewspaperFile Where NewspaperName=? Order by PublishDate", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@NewspaperName", Trim(cmbNewspaperName.Text)))
        rd = cmd.ExecuteReader
        cmbPublishDate.Items.Clear()
        While rd.Read
            ' These dd-MMM-yyyy strings are later passed back as PublishDate parameters in every
            ' query and save. Changing this format changes what those statements compare against.
            cmbPublishDate.Items.Add(Format(rd.GetDateTime(0), "dd-MMM-yyyy"))
        End While
        cmd = Nothing
        rd = Nothing
        con.Close()
    End Sub

    ''' <summary>
    ''' Lists the copy IDs held for the chosen newspaper and date, in ascending order.
    ''' </summary>
    Private Sub cmbPublishDate_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPublishDate.SelectedValueChanged
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader

        con.ConnectionString = ConString
        con.Open()

        cmd = New OleDbCommand("Select SameCopyID From L_NewspaperFile Where NewspaperName=? And PublishDate=? Order by SameCopyID", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@NewspaperName", Trim(cmbNewspaperName.Text)))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
        rd = cmd.ExecuteReader
        cmbCopyID.Items.Clear()
        ' With no newspaper name the query still runs, but the list is left empty.
        If Not (Trim(cmbNewspaperName.Text) = "") Then
            While rd.Read
                cmbCopyID.Items.Add(rd.GetInt16(0))
            End While
        End If
        cmd = Nothing
        rd = Nothing
        con.Close()
    End Sub

    ''' <summary>
    ''' Central mode switch. It shows the copy's language and place, then asks IsNewspaperIssued
    ''' whether this copy is out. If it is, the form enters return mode with the borrower's details
    ''' and a computed fine. Otherwise it enters issue mode with the member fields cleared.
    ''' </summary>
    Private Sub cmbCopyID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCopyID.SelectedValueChanged
        If IsFromOuter = True Then Exit Sub

        Dim strMemID As String
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        Dim dtIssDate As DateTime
        Dim iForDays As Integer
        Dim lngID As Long

        strMemID = "                "
        con.ConnectionString = ConString
        con.Open()

        cmd = New OleDbCommand("Select MediumLanguage,Place From L_NewspaperFile Where NewspaperName=? And PublishDate=? And SameCopyID=? ", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@NewspaperName", Trim(cmbNewspaperName.Text)))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Int32.Parse(cmbCopyID.Text)))
        rd = cmd.ExecuteReader

        If rd.Read Then
            txtLanguage.Text = Trim(rd.GetString(0))
            txtMagazinePlace.Text = Trim(rd.GetString(1))

            ' When this is true, the code reads strMemID, lngID, dtIssDate and iForDays as the
            ' outstanding issue's data. strMemID is later passed where a member type is expected.
            If IsNewspaperIssued(cmbNewspaperName.Text, CDate(cmbPublishDate.Text), CInt(cmbCopyID.Text), strMemID, lngID, dtIssDate, iForDays) Then
                lblTitle.Text = "Newspaper Return"

                cmbMemberType.Enabled = False
                txtMemberId.Enabled = False
                txtForDays.Enabled = False
                txtFine.Enabled = True

                txtForDays.Text = iForDays
                dtIssuedDate.Value = dtIssDate
                ' Due date is the issue date plus the loan days. For example, issued on 1 Mar for
                ' 7 days gives a due date of 8 Mar. With a current date of 11 Mar, late days are
                ' 3; a return on or before 8 Mar gives a non-positive difference, which is shown
                ' as 0.
                dtDueDate.Value = DateAdd(DateInterval.Day, iForDays, dtIssDate)
                txtLateDays.Text = IIf(DateDiff(DateInterval.Day, dtDueDate.Value, G__CUR_DATE) > 0, DateDiff(DateInterval.Day, dtDueDate.Value, G__CUR_DATE), 0)

                ' This also writes the borrower's type and ID into the member boxes. SaveData's
                ' return update later uses those boxes to find the open row.
                PrintMemberInfo(strMemID, lngID)

                ' The fine is computed from the member type and the late days just shown. The user
                ' may still overwrite it because txtFine is enabled.
                txtFine.Text = CalculateFine(strMemID, txtLateDays.Text)
            Else
                ' The copy is free, so the form resets for a new issue: member fields are emptied,
                ' the photo shows its error image and the grid is blanked.
                lblTitle.Text = "Newspaper Issue"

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
            ' No file entry matches the selection, so the copy-specific fields are cleared.
            txtLanguage.Text = ""
            txtMagazinePlace.Text = ""
            txtLateDays.Text = ""
            txtFine.Text = ""
        End If
        cmd = Nothing
        rd = Nothing
        con.Close()
    End Sub

    ''' <summary>
    ''' In issue mode, fills the loan period with the maximum days for the chosen member type. The
    ''' due date then follows through txtForDays_TextChanged.
    ''' </summary>
    Private Sub cmbMemberType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMemberType.SelectedValueChanged
        If IsFromOuter = True Then Exit Sub

        If cmbMemberType.Enabled = True Then
            txtForDays.Text = getMaxNoDaysToIssue(cmbMemberType.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter saves when issuing. Any other key goes through GetDigit as an unsigned integer, and an
    ''' ans of 0 afterwards means the key is dropped.
    ''' </summary>
    Private Sub txtForDays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtForDays.KeyPress
        Dim ans As Short

        ans = Asc(e.KeyChar)

        If ans = 13 And Trim(lblTitle.Text) = "Newspaper Issue" Then
            SaveData()
        Else
            GetDigit(txtForDays.Text, ans, Mode.Unsignedint)
            e.KeyChar = Chr(ans)
            If ans = 0 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the due date equal to the current date plus the typed days. For example, 14 gives
    ''' today plus 14, and a blank box gives today.
    ''' </summary>
    Private Sub txtForDays_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtForDays.TextChanged
        If IsFromOuter = True Then Exit Sub

        If Not Trim(txtForDays.Text) = "" Then
            dtDueDate.Value = DateAdd(DateInterval.Day, Int32.Parse(txtForDays.Text), G__CUR_DATE)
        Else
            dtDueDate.Value = DateAdd(DateInterval.Day, 0, G__CUR_DATE)
        End If
    End Sub

    ''' <summary>
    ''' Enter saves when returning. Any other key is filtered by GetDigit as an unsigned decimal,
    ''' and a result of 0 drops the key.
    ''' </summary>
    Private Sub txtFine_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFine.KeyPress
        Dim ans As Short

        ans = Asc(e.KeyChar)

        If ans = 13 And Trim(lblTitle.Text) = "Newspaper Return" Then
            SaveData()
        Else
            GetDigit(txtFine.Text, ans, Mode.UnsignedFloat)
            e.KeyChar = Chr(ans)
            If ans = 0 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtMemberId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberId.LostFocus
        If IsFromOuter = True Then Exit Sub

        ' The numeric check comes first because PrintMemberInfo takes a Long, and the text is
        ' converted to it on the call.
        If Not Trim(txtMemberId.Text) = "" AndAlso IsNumeric(txtMemberId.Text) Then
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
    ''' Looks up the member by type and ID and shows their name, father's name, branch, contacts,
    ''' total fine due and photo. It also lists every copy they still hold. An unknown member clears
    ''' these fields, and SaveData treats the blank name as a wrong member ID.
    ''' </summary>
    Private Sub PrintMemberInfo(ByVal MemberType As String, ByVal MemberID As Long)
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        Dim i As Integer

        con.ConnectionString = ConString
        con.Open()

        cmd = New OleDbCommand("Select MemberName,FatherName,Branch,Contact_No1,Contact_No2 From  L_Members Where MemberType=? And MemberID=?", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(MemberType)))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", MemberID))
        rd = cmd.ExecuteReader
        If rd.Read() Then
            cmbMemberType.Text = Trim(MemberType)
            txtMemberId.Text = MemberID
            txtMemberName.Text = rd.GetString(0)
            txtFatherName.Text = rd.GetString(1)
            txtBranch.Text = rd.GetString(2)
            ' The two contact numbers are shown as one comma-separated string.
            txtContacts.Text = Trim(rd.GetString(3)) & ", " & Trim(rd.GetString(4))
            txtTotalDueFine.Text = TotalDueFine(MemberType, MemberID)

            setPhotoInPictureBox(MemberID, MemberType)

            cmd = Nothing
            rd = Nothing

            ' Only rows not marked returned are listed, so the grid shows what the member
            ' currently holds.
            cmd = New OleDbCommand("Select NewspaperName,PublishDate,SameCopyID,IssuedDate,ForDays From  L_NewspaperIssueReturn Where IsReturned <> 'Y' And MemberType=? And MemberID=?", con)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(MemberType)))
            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", MemberID))
            rd = cmd.ExecuteReader

            ' Data rows start at 1 because row 0 holds the headers set by InitGrid.
            i = 1
            InitGrid()
            While rd.Read
                Grid.Col = 0
                Grid.Row = i
                Grid.Text = i
                Grid.Col = 1
                Grid.Row = i
                ' Each title cell uses the font for that copy's print language, so titles in
                ' different scripts can appear in the same grid.
                Grid.CellFontName = getFont(getPrintLangNewsPaper(rd.GetString(0), rd.GetDateTime(1), rd.GetInt16(2)), Mode.Modify, False).FontFamily.Name
                Grid.Text = rd.GetString(0)
                Grid.Col = 2
                Grid.Row = i
                Grid.Text = Format(rd.GetDateTime(1), "dd-MMM-yyyy")
                Grid.Col = 3
                Grid.Row = i
                Grid.Text = rd.GetInt16(2)
                Grid.Col = 4
                Grid.Row = i
                ' The due date column is IssuedDate plus ForDays, the same rule used for
                ' dtDueDate.
                Grid.Text = Format(DateAdd(DateInterval.Day, rd.GetInt16(4), rd.GetDateTime(3)), "dd-MMM-yyyy")

                ' A row is added after each record, so one empty row always remains at the bottom.
                ' For example, two held copies fill rows 1 and 2 and leave Rows at 4.
                Grid.Rows += 1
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
        cmd = Nothing
        rd = Nothing
        con.Close()
    End Sub

    ''' <summary>
    ''' Empties the grid and sets the header text, with "|" separating the columns and a leading
    ''' &gt; or &lt; setting alignment. It also sets two rows and fixed column widths.
    ''' </summary>
    Private Sub InitGrid()
        Grid.Clear()
        Grid.FormatString = ">Sr.No.|<Newspaper Title|<Publish Date|<Copy ID|Due Date"
        Grid.Rows = 2
        Grid.ColWidth(0) = 570
        Grid.ColWidth(1) = 3300
        Grid.ColWidth(2) = 1000
        Grid.ColWidth(3) = 730
        Grid.ColWidth(4) = 1000
    End Sub

    ''' <summary>
    ''' Shows the member's stored passport photo. A missing row, or any error while converting the
    ''' raw data, shows the picture box's error image instead.
    ''' </summary>
    Private Sub setPhotoInPictureBox(ByVal lngMemberID As Long, ByVal strMemberType As String)
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader

        con.ConnectionString = ConString
        con.Open()

        cmd = New OleDbCommand("Select PassportPhoto From P_Photograph Where MemberID=? And MemberType=? ", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", lngMemberID))
        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(strMemberType)))

        rd = cmd.ExecuteReader

        If rd.Read Then
            Try
                picMemberPhoto.Image = GetImageFromRawdata(rd.Item("PassportPhoto"))
            Catch ex As Exception
                picMemberPhoto.Image = picMemberPhoto.ErrorImage
            End Try
        Else
            picMemberPhoto.Image = picMemberPhoto.ErrorImage
        End If

        cmd = Nothing
        con.Close()
    End Sub
    Private Sub ExitPoint()
        ' With the ID blank, any txtMemberId_LostFocus that follows takes the clearing branch
        ' instead of querying the database.
        txtMemberId.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checked stretches the photo to the box, and unchecked sizes the box to the photo.
    ''' </summary>
    Private Sub chkImagePreview_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImagePreview.CheckedChanged
        If chkImagePreview.Checked Then
            picMemberPhoto.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            picMemberPhoto.SizeMode = PictureBoxSizeMode.AutoSize
        End If
    End Sub
    ''' <summary>
    ''' Shared save path for the shortcut keys, Enter in the last field and the Save button. Checks
    ''' run in this order: permission for the current mode, required fields, then confirmation.
    ''' After a confirmed save, whether it committed or rolled back, the transaction is printed and
    ''' the form is reopened empty in add mode.
    ''' </summary>
    Private Sub SaveData()
        ' This reads as (Perm.AddNew = "Y") = False, which is true whenever the permission is not
        ' "Y".
        If Perm.AddNew = "Y" = False And byteOperation = OPERATION_ADD Then
            MsgBox("You are not authorised to issue/return newspaper.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify = "Y" = False And byteOperation = OPERATION_MODIFY Then
            MsgBox("You are not authorised to modify the issue/return details of newspaper.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete = "Y" = False And byteOperation = OPERATION_DELETE Then
            MsgBox("You are not authorised to delete the issue/return details of newspaper.", MsgBoxStyle.Information)
            ' A refused delete returns the form to modify mode, so the loaded row can still be
            ' edited.
            byteOperation = OPERATION_MODIFY
            Exit Sub
        End If

        Dim con As New OleDbConnection
        Dim objTrans As OleDbTransaction
        Dim cmd As OleDbCommand

        con.ConnectionString = ConString
        con.Open()

        If Trim(cmbNewspaperName.Text) = "" Then
            MsgBox("Newspaper Should Not Be Blank", MsgBoxStyle.Critical)
            cmbNewspaperName.Focus()
            con.Close()
            Exit Sub
        ElseIf Trim(cmbPublishDate.Text) = "" Then
            MsgBox("Publish Date Should Not Be Blank", MsgBoxStyle.Critical)
            cmbPublishDate.Focus()
            con.Close()
            Exit Sub
        ElseIf Trim(cmbCopyID.Text) = "" Then
            MsgBox("Same Copy ID Should Not Be Blank", MsgBoxStyle.Critical)
            cmbCopyID.Focus()
            con.Close()
            Exit Sub
        ElseIf Trim(txtMemberName.Text) = "" Then
            MsgBox("Wrong Member ID.", MsgBoxStyle.Critical)
            txtMemberId.Focus()
            con.Close()
            Exit Sub
        End If

        If byteOperation = OPERATION_DELETE Then 'Delete
        End If

        ' ShowQuit asks the user to confirm, and MYQUIT = 1 means go ahead.
        ShowQuit(byteOperation)

        If MYQUIT = 1 Then
            objTrans = con.BeginTransaction
            Try
                If byteOperation = OPERATION_ADD Then  'If Add Mode Then
                    ' In add mode, the title decides between inserting a new issue and closing an
                    ' open one.
                    If Trim(lblTitle.Text) = "Newspaper Issue" Then
                        ' A new issue starts not returned with zero fine. ReturnedDate holds the
                        ' due date, and ReturnedToUser holds a single space until the copy comes
                        ' back.
                        cmd = New OleDbCommand("Insert Into L_NewspaperIssueReturn (TransSeqDt,IssuedDate,NewspaperName,PublishDate,SameCopyID,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser) Values(?,?,?,?,?,?,?,?,?,?,?,?,?)", con)
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", GetCurrentTimeStamp))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedDate", dtIssuedDate.Text))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@NewspaperName", Trim(cmbNewspaperName.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Int32.Parse(cmbCopyID.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@ForDays", If(Trim(txtForDays.Text) = "", 0, Int32.Parse(txtForDays.Text))))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@IsReturned", "N"))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@ReturnedDate", dtDueDate.Text))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@LateFine", 0))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@IssuedByUser", Trim(G__CURRENT_UID)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@ReturnedToUser", " "))
                        cmd.Transaction = objTrans
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    Else   'Newspaper Return Then
                        ' A return closes the open row for this copy and member and restamps
                        ' TransSeqDt with the return time, so browsing later finds the row at that
                        ' time.
                        cmd = New OleDbCommand("Update L_NewspaperIssueReturn Set TransSeqDt=?, IsReturned=?, ReturnedDate=?, LateFine=?, ReturnedToUser=? Where NewspaperName=? And PublishDate=? And SameCopyID=? And MemberType=? And MemberID=? And IsReturned='N'", con)
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", GetCurrentTimeStamp))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@IsReturned", "Y"))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@ReturnedDate", Format(G__CUR_DATE, "dd-MMM-yyyy")))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@LateFine", If(Trim(txtFine.Text) = "", 0, Double.Parse(txtFine.Text))))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@ReturnedToUser", Trim(G__CURRENT_UID)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@NewspaperName", Trim(cmbNewspaperName.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Int32.Parse(cmbCopyID.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                        cmd.Transaction = objTrans
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    End If
                ElseIf byteOperation = OPERATION_MODIFY Then  'If Modify Mode Then
                    If Trim(lblTitle.Text) = "Newspaper Issue" Then
                        ' Modifying an issue can change only the borrower and days of the copy's
                        ' open row. The copy itself is locked by PrintData.
                        cmd = New OleDbCommand("Update L_NewspaperIssueReturn Set MemberType=?, MemberID=?, ForDays=? Where NewspaperName=? And PublishDate=? And SameCopyID=? And IsReturned='N'", con)
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Int64.Parse(txtMemberId.Text)))

                        cmd.Parameters.Add(New OleDb.OleDbParameter("@ForDays", If(Trim(txtForDays.Text) = "", 0, Int32.Parse(txtForDays.Text))))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@NewspaperName", Trim(cmbNewspaperName.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Int32.Parse(cmbCopyID.Text)))
                        cmd.Transaction = objTrans
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    Else
                        ' Modifying a return changes only the fine, on the returned row whose
                        ' TransSeqDt equals the one PrintData loaded into dtNvDate.
                        cmd = New OleDbCommand("Update L_NewspaperIssueReturn Set LateFine=? Where NewspaperName=? And PublishDate=? And SameCopyID=? And IsReturned='Y' And TransSeqDt=? And MemberType=? And MemberID=?", con)

                        cmd.Parameters.Add(New OleDb.OleDbParameter("@LateFine", If(Trim(txtFine.Text) = "", 0, Double.Parse(txtFine.Text))))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@NewspaperName", Trim(cmbNewspaperName.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Int32.Parse(cmbCopyID.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Int64.Parse(txtMemberId.Text)))
                        cmd.Transaction = objTrans
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    End If
                ElseIf byteOperation = OPERATION_DELETE Then  'If Delete Mode Then
                    ' Deletion matches the full key including TransSeqDt, so only the displayed
                    ' transaction is removed.
                    cmd = New OleDbCommand("Delete From L_NewspaperIssueReturn Where NewspaperName=? And PublishDate=? And SameCopyID=? And TransSeqDt=? And MemberType=? And MemberID=?", con)
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@NewspaperName", Trim(cmbNewspaperName.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Int32.Parse(cmbCopyID.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                    cmd.Transaction = objTrans
                    cmd.ExecuteNonQuery()
                    cmd = Nothing
                End If
                objTrans.Commit()
                con.Close()
            Catch myerror As Exception
                MsgBox(myerror.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                objTrans.Rollback()
                con.Close()
            End Try
            ' This runs after both commit and rollback, then the form is replaced by a clean
            ' add-mode instance.
            PrintCurrentTransaction()
            ExitPoint()
            ModuleLinkLibrary.ShowNewspaperIssueReturnForm(OPERATION_ADD)
        Else
            con.Close()
            ' A cancelled delete puts the form back into modify mode and leaves the loaded row on
            ' screen.
            If byteOperation = OPERATION_DELETE Then
                txtOperation.Text = "MODIFY"
                byteOperation = OPERATION_MODIFY
                Exit Sub
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Loads the transaction whose TransSeqDt equals dtNvDate and switches to modify mode. Returned
    ''' rows are shown with only the fine editable, and open issues with only the member and days
    ''' editable. If no row matches, the form is left as it was.
    ''' </summary>
    Private Sub PrintData()
        If Perm.Display = "Y" = False Then
            MsgBox("You are not authorised to display the issue/return transaction of newspaper.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim con As New OleDbConnection
        Dim cmd1 As OleDbCommand
        Dim rd1 As OleDbDataReader
        Dim cmd2 As OleDbCommand
        Dim rd2 As OleDbDataReader

        ' Set before any control is assigned, so the copy ID, member type, days and member ID
        ' handlers skip their own lookups during the load.
        IsFromOuter = True
        con.ConnectionString = ConString
        con.Open()

        cmd1 = New OleDbCommand("Select TransSeqDt,IssuedDate,NewspaperName,PublishDate,SameCopyID,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser From L_NewspaperIssueReturn Where TransSeqDt= ? ", con)
        cmd1.Parameters.Add(New OleDb.OleDbParameter("@TransSeqDt", dtNvDate.Value))
        rd1 = cmd1.ExecuteReader
        If rd1.Read Then
            byteOperation = OPERATION_MODIFY
            txtOperation.Text = "MODIFY"
            dtNvDate.Value = rd1.GetDateTime(0)
            dtIssuedDate.Value = rd1.GetDateTime(1)

            ' The print language is set before the name. Its change handler reloads the newspaper
            ' list for that language, so the name assigned next is in the list and uses the right
            ' font.
            cmbPrintLang.Text = getPrintLangNewsPaper(rd1.GetString(2), rd1.GetDateTime(3), rd1.GetInt16(4))
            cmbNewspaperName.Text = Trim(rd1.GetString(2))
            cmbPublishDate.Text = Format(rd1.GetDateTime(3), "dd-MMM-yyyy")
            cmbCopyID.Text = rd1.GetInt16(4)

            cmbMemberType.Text = Trim(rd1.GetString(5))
            ' Fills the member boxes, photo and the grid of copies still held by this
            ' transaction's member.
            PrintMemberInfo(rd1.GetString(5), rd1.GetInt64(6))

            cmd2 = New OleDbCommand("Select MediumLanguage,Place From L_NewspaperFile Where NewspaperName=? And PublishDate=? And SameCopyID=? ", con)
            cmd2.Parameters.Add(New OleDb.OleDbParameter("@NewspaperName", Trim(cmbNewspaperName.Text)))
            cmd2.Parameters.Add(New OleDb.OleDbParameter("@PublishDate", cmbPublishDate.Text))
            cmd2.Parameters.Add(New OleDb.OleDbParameter("@SameCopyID", Int32.Parse(cmbCopyID.Text)))
            rd2 = cmd2.ExecuteReader

            If rd2.Read Then
                txtLanguage.Text = Trim(rd2.GetString(0))
                txtMagazinePlace.Text = Trim(rd2.GetString(1))
            Else
                txtLanguage.Text = ""
                txtMagazinePlace.Text = ""
            End If
            cmd2 = Nothing
            rd2 = Nothing

            txtForDays.Text = rd1.GetInt16(7)
            ' The due date is rebuilt from the stored issue date and days, not from today.
            dtDueDate.Value = DateAdd(DateInterval.Day, rd1.GetInt16(7), rd1.GetDateTime(1))

            txtFine.Text = rd1.GetDouble(10)

            If Trim(rd1.GetString(8)) = "Y" Then
                lblTitle.Text = "Newspaper Return"
                ' For returned rows, late days are counted to the stored ReturnedDate. For
                ' example, due 8 Mar and returned 10 Mar shows 2, and an on-time return shows 0.
                txtLateDays.Text = IIf(DateDiff(DateInterval.Day, dtDueDate.Value, rd1.GetDateTime(9)) > 0, DateDiff(DateInterval.Day, dtDueDate.Value, rd1.GetDateTime(9)), 0)
                cmbNewspaperName.Enabled = False
                cmbPublishDate.Enabled = False
                cmbCopyID.Enabled = False
                cmbMemberType.Enabled = False
                txtMemberId.Enabled = False
                txtForDays.Enabled = False
                txtFine.Enabled = True
                txtFine.Focus()
            Else
                lblTitle.Text = "Newspaper Issue"
                txtLateDays.Text = ""

                ' For an open issue, the copy stays locked while the borrower and loan period can
                ' be changed.
                cmbNewspaperName.Enabled = False
                cmbPublishDate.Enabled = False
                cmbCopyID.Enabled = False
                cmbMemberType.Enabled = True
                txtMemberId.Enabled = True
                txtForDays.Enabled = True
                txtMemberId.Focus()
            End If
        End If
        cmd1 = Nothing
        rd1 = Nothing
        con.Close()
        ' Cleared only at the end, so handlers run normally again after the load.
        IsFromOuter = False
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Applies the language's font to the name fields and reloads the newspaper list for that
    ''' language.
    ''' </summary>
    Private Sub cmbPrintLang_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrintLang.SelectedValueChanged
        setFont(cmbPrintLang.Text)
        SetCmbBox(cmbPrintLang.Text)
    End Sub
    Private Sub setFont(ByVal Lang As String)
        setFontOfField(getFont(Lang, Mode.Modify, False))
    End Sub

    ''' <summary>
    ''' Only the newspaper name and its language box take the print-language font. Other fields keep
    ''' their own fonts.
    ''' </summary>
    Private Sub setFontOfField(ByVal fnt As Font)
        'For font applied on name
        cmbNewspaperName.Font = fnt
        txtLanguage.Font = fnt
    End Sub
    ''' <summary>
    ''' Replaces the newspaper name list with the distinct titles whose PrnLang matches the chosen
    ''' print language.
    ''' </summary>
    Private Sub SetCmbBox(ByVal Lang As String)
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader

        con.ConnectionString = ConString
        con.Open()
        'For show newspaper name according to language
        cmd = New OleDbCommand("Select Distinct NewspaperName From L_NewspaperFile Where PrnLang=?", con)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@PrnLang", Trim(Lang)))
        rd = cmd.ExecuteReader
        cmbNewspaperName.Items.Clear()
        While rd.Read()
            cmbNewspaperName.Items.Add(Trim(rd.GetString(0)))
        End While
        cmd = Nothing
        con.Close()
    End Sub

End Class
