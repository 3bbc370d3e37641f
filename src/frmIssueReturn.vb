' Issues and takes back library books by accession number, and lets a user page through, modify or
' delete the issue/return register rows they handled. On load the form either starts blank for a
' new entry or loads one register row through PrintData. Leaving the accession box looks up the
' book and, through IsBookIssued, switches the form into issue or return mode by rewriting
' lblTitle. SaveData reads that label text together with byteOperation to pick one of five SQL
' statements, which run inside a transaction. dtNvDate holds the TransSeqDt of the row on screen,
' and it drives paging, modify-return and delete.
Imports System.Data.OleDb
Public Class frmIssueReturn
#Region "Declaration Area"
    ''' <summary>
    ''' Mode code read throughout the form: 1 is a new entry, 2 modify, 3 delete (set only by
    ''' Ctrl+D) and 5 display-only. SaveData exits at once in mode 5. PrintData moves any mode other
    ''' than 5 to 2 once a row is found.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' When nonzero, Load shows this book and PrintData selects the register row by AccessionNo
    ''' instead of by dtNvDate. Paging resets it to 0 so lookups fall back to TransSeqDt.
    ''' </summary>
    Public lngAccessionNo As Long
    ''' <summary>
    ''' Its AddNew, Modify, Delete and Display flags are compared with "Y" in SaveData and PrintData
    ''' to allow or refuse each operation.
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(800)
#End Region
#Region "Form Event Area"
    Private Sub frmIssueReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ConBook As New OleDb.OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        ConBook.Open()
        Me.MdiParent = MDIParent1
        Dim ComBook As OleDb.OleDbCommand
        Dim ReaderBook As OleDb.OleDbDataReader
        ComBook = New OleDb.OleDbCommand("Select MemberType From L_MemberType", ConBook)
        ReaderBook = ComBook.ExecuteReader
        While ReaderBook.Read
            cmbMemberType.Items.Add(Trim(ReaderBook.GetString(0)))
        End While
        ComBook = Nothing
        ReaderBook = Nothing
        ' Preselects the member type held in G__tmpMemberType. If that text matches an item,
        ' SelectedValueChanged fills the default issue days.
        cmbMemberType.Text = G__tmpMemberType
        txtFine.Enabled = False
        dtIssuedDate.Value = G__CUR_DATE
        ' Starting the cursor at the current timestamp means the first PgUp finds the user's
        ' latest earlier transaction.
        dtNvDate.Value = GetCurrentTimeStamp()
        ConBook.Close()

        InitGrid()

        ' With neither a new-entry mode nor an accession number, the form stays blank and no row
        ' is loaded.
        If byteOperation = 1 Then
            txtOperation.Text = "NEW"
        ElseIf lngAccessionNo <> 0 Then
            txtAccessionNumber.Text = lngAccessionNo
            PrintData()
        End If

        ' Setting Checked raises CheckedChanged, so the photo box starts in stretch mode.
        chkImagePreview.Checked = True

    End Sub    
    Private Sub frmIssueReturn_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim intKeyAsc As Short = Asc(e.KeyChar)
        ' Esc closes the form. Enter moves focus like Tab, except on the last field of the current
        ' mode (days in issue mode, fine in return mode), whose own KeyPress handler saves on
        ' Enter.
        If intKeyAsc = 27 Then
            ExitPoint()
        ElseIf Trim(lblTitle.Text) = "Book Issue" Then
            If intKeyAsc = 13 And ActiveControl.Name <> txtForDays.Name Then
                SendKeys.Send("{TAB}")
            End If
        ElseIf Trim(lblTitle.Text) = "Book Return" Then
            If intKeyAsc = 13 And ActiveControl.Name <> txtFine.Name Then
                SendKeys.Send("{TAB}")
            End If
        ElseIf intKeyAsc = 13 Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(intKeyAsc)
        If intKeyAsc = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub frmIssueReturn_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim intKeyCode As Short = e.KeyCode
        ' The upper bits of KeyData carry the modifier flags: Shift is 65536, Control 131072 and
        ' Alt 262144. So 2 here means Control alone, while Ctrl+Shift gives 3 and does not match.
        Dim intShift As Short = e.KeyData \ 65536
        If intKeyCode = Asc("S") And intShift = 2 Then
            ' Ctrl+S pressed inside the accession box comes before its LostFocus. The lookup is
            ' run by hand so that the book details and the issue/return mode are set before
            ' saving.
            If ActiveControl Is txtAccessionNumber Then txtAccessionNumber_LostFocus(txtAccessionNumber, System.EventArgs.Empty)
            SaveData()
        ElseIf intKeyCode = Asc("D") And intShift = 2 And byteOperation <> 1 And byteOperation <> 5 Then
            e.SuppressKeyPress = True
            byteOperation = 3
            SaveData()
        ElseIf intKeyCode = Asc("F") And intShift = 2 And byteOperation = 1 And ActiveControl.Name = txtMemberId.Name Then
            ModuleLinkLibrary.ShowFindAndSetMemberID(txtMemberId, cmbMemberType.Text)

        ElseIf intKeyCode = 33 Then 'PgUp for Pre.AccNo
            e.SuppressKeyPress = True
            txtAccessionNumber.Enabled = False
            lngAccessionNo = 0
            PreAccNumber()
        ElseIf intKeyCode = 34 Then 'PgDn for Nxt.AccNo
            e.SuppressKeyPress = True
            txtAccessionNumber.Enabled = False
            lngAccessionNo = 0
            NextAccNumber()
        End If
    End Sub
#End Region
#Region "General Routine Area"
    ''' <summary>
    ''' Moves to the next transaction, in TransSeqDt order, that the current user either issued or
    ''' took back. It advances dtNvDate and reloads through PrintData.
    ''' </summary>
    Private Sub NextAccNumber()
        Dim ConIssRtn As New OleDb.OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        Dim ComIssRtn As OleDb.OleDbCommand
        ConIssRtn.Open()
        ComIssRtn = New OleDb.OleDbCommand("Select Min(TransSeqDt) From L_IssueReturnRegister Where TransSeqDt > ? And (IssuedByUser=? Or ReturnedToUser=?)", ConIssRtn)
        ComIssRtn.Parameters.Add(New OleDbParameter("@TransSeqDt", dtNvDate.Value))
        ComIssRtn.Parameters.Add(New OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        ' OleDb binds parameters by position, so this third value fills the ReturnedToUser
        ' placeholder despite its repeated name.
        ComIssRtn.Parameters.Add(New OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        ' Min over no rows yields DBNull, whose string form is empty. At the end of the list, any
        ' mode other than display closes this form and starts a new entry. Display mode simply
        ' stays on the current row.
        If ComIssRtn.ExecuteScalar.ToString = "" Then
            ComIssRtn = Nothing
            ConIssRtn.Close()
            If byteOperation <> 5 Then
                ExitPoint()
                ShowIssueReturnForm(1, 0)
            End If
        Else
            dtNvDate.Value = ComIssRtn.ExecuteScalar
            PrintData()
            ComIssRtn = Nothing
            ConIssRtn.Close()
        End If

    End Sub
    ''' <summary>
    ''' Mirror of NextAccNumber: it uses Max with "&lt;" to step back to the user's previous
    ''' transaction, and at the start of the list it behaves the same way.
    ''' </summary>
    Private Function PreAccNumber() As Long
        Dim ConIssRtn As New OleDb.OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        Dim ComIssRtn As OleDb.OleDbCommand
        ConIssRtn.Open()
        ComIssRtn = New OleDb.OleDbCommand("Select Max(TransSeqDt) From L_IssueReturnRegister Where TransSeqDt < ? And (IssuedByUser=? Or ReturnedToUser=?)", ConIssRtn)
        ComIssRtn.Parameters.Add(New OleDbParameter("@TransSeqDt", dtNvDate.Value))
        ComIssRtn.Parameters.Add(New OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        ComIssRtn.Parameters.Add(New OleDbParameter("@IssuedByUser", G__CURRENT_UID))
        If ComIssRtn.ExecuteScalar.ToString = "" Then
            ComIssRtn = Nothing
            ConIssRtn.Close()
            If byteOperation <> 5 Then

                ExitPoint()
                ShowIssueReturnForm(1, 0)
            End If
        Else
            dtNvDate.Value = ComIssRtn.ExecuteScalar
            PrintData()
            ComIssRtn = Nothing
            ConIssRtn.Close()
        End If
    End Function
    Private Sub cmbMemberType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMemberType.SelectedValueChanged
        ' The combo is enabled only in issue mode. This keeps a loaded return from having its
        ' stored days replaced by the member type's default, and the new days value then moves the
        ' due date through TextChanged.
        If cmbMemberType.Enabled Then
            txtForDays.Text = getMaxNoDaysToIssue(cmbMemberType.Text)
        End If
    End Sub
    Private Sub txtAccessionNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccessionNumber.KeyPress
        Dim intKeyAsc As Short = Asc(e.KeyChar)
        ' After GetDigit, a key code left at 0 is swallowed, which keeps the accession box to an
        ' unsigned integer.
        GetDigit(txtAccessionNumber.Text, intKeyAsc, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(intKeyAsc)
        If intKeyAsc = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtForDays_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtForDays.KeyPress
        Dim intKeyAsc As Short = Asc(e.KeyChar)
        ' Enter in the days box saves only in issue mode; any other key goes through the digit
        ' filter.
        If intKeyAsc = 13 And Trim(lblTitle.Text) = "Book Issue" Then
            SaveData()
        Else
            GetDigit(txtForDays.Text, intKeyAsc, CommonLibrary.Mode.Unsignedint)
            e.KeyChar = Chr(intKeyAsc)
            If intKeyAsc = 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txtForDays_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtForDays.TextChanged
        If Trim(txtForDays.Text) <> "" Then
            ' The due date is the current date plus the days, for example 14 days gives two weeks
            ' from G__CUR_DATE. Callers that load a stored loan set the days first and then
            ' overwrite dtDueDate from the real issue date, so that order must be kept.
            dtDueDate.Value = DateAdd(DateInterval.Day, CInt(txtForDays.Text), G__CUR_DATE)
        Else
            dtDueDate.Value = DateAdd(DateInterval.Day, CInt(0), G__CUR_DATE)
        End If
    End Sub
    Private Sub txtFine_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFine.KeyPress
        Dim intKeyAsc As Short = Asc(e.KeyChar)
        ' The fine box accepts an unsigned decimal, and Enter saves only in return mode.
        If intKeyAsc = 13 And Trim(lblTitle.Text) = "Book Return" Then
            SaveData()
        Else
            GetDigit(txtFine.Text, intKeyAsc, CommonLibrary.Mode.UnsignedFloat)
            e.KeyChar = Chr(intKeyAsc)
            If intKeyAsc = 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txtAccessionNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccessionNumber.LostFocus
        Dim strMemberType As String
        Dim dtIssDate As Date
        Dim lngMemberID As Long
        Dim intForDays As Integer
        ' Display mode never reloads on leaving the box, nor does a box locked by paging (Mono
        ' raises this LostFocus only after PrintData has loaded the record).
        If byteOperation = 5 Or Not txtAccessionNumber.Enabled Then
        Else
            Dim ConBook As New OleDb.OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
            Dim ReaderBook As OleDb.OleDbDataReader
            Dim ComBook As OleDb.OleDbCommand

            strMemberType = "                "
            ConBook.Open()
            If Trim(txtAccessionNumber.Text <> "") Then
                setFont(txtAccessionNumber.Text)
                ' Fetches the book details; a failed read leaves the author blank, and SaveData
                ' reports that as a wrong accession number.
                ComBook = New OleDb.OleDbCommand("Select Author,Title,Publisher,Pages,BookPlace,Reference From L_AccessionRegister Where AccessionNo=?", ConBook)
                ComBook.Parameters.Add(New OleDbParameter("@AccessionNo", CLng(txtAccessionNumber.Text)))

                ReaderBook = ComBook.ExecuteReader
                If ReaderBook.Read Then
                    txtAuthor.Text = ReaderBook.GetString(0)
                    txtTitle.Text = ReaderBook.GetString(1)
                    txtPublisher.Text = ReaderBook.GetString(2)
                    txtPages.Text = ReaderBook.GetString(3)
                    txtBookPlace.Text = ReaderBook.GetString(4)
                    ' Reference books are cleared and refused, and focus goes back to the
                    ' accession box; the early exit closes the connection itself.
                    If Trim(ReaderBook.GetString(5)) = "Y" Then
                        MsgBox("Reference Book Can't Be Issued.", vbInformation)
                        txtAuthor.Text = ""
                        txtTitle.Text = ""
                        txtPublisher.Text = ""
                        txtPages.Text = ""
                        txtBookPlace.Text = ""
                        ComBook = Nothing
                        ReaderBook = Nothing
                        ConBook.Close()
                        txtAccessionNumber.Focus()
                        Exit Sub
                    End If
                    ' IsBookIssued reports an open loan and passes back its member type, member
                    ' ID, issue date and days. When it does, the form switches to return mode with
                    ' the member fields locked and the fine field unlocked.
                    If IsBookIssued(txtAccessionNumber.Text, strMemberType, lngMemberID, dtIssDate, intForDays) Then
                        lblTitle.Text = "Book Return"
                        cmdSave.Text = "Book Return"
                        cmbMemberType.Enabled = False
                        txtMemberId.Enabled = False
                        txtForDays.Enabled = False
                        txtFine.Enabled = True
                        txtForDays.Text = intForDays
                        dtIssuedDate.Value = dtIssDate
                        ' The due date is recomputed from the stored issue date because setting
                        ' txtForDays just above based it on the current date.
                        dtDueDate.Value = DateAdd(DateInterval.Day, CInt(intForDays), dtIssDate)
                        ' Late days count from the due date to the current date and never go below
                        ' 0. For example, issued 1 March for 14 days gives a due date of 15 March;
                        ' on 20 March that is 5 days late, and on or before 15 March it is 0.
                        txtLateDays.Text = IIf(DateDiff(DateInterval.Day, dtDueDate.Value, G__CUR_DATE) > 0, DateDiff(DateInterval.Day, dtDueDate.Value, G__CUR_DATE), 0)

                        PrintMemberInfo(strMemberType, lngMemberID)
                        ' The suggested fine comes from the member type and late days, and the
                        ' user may still edit it before saving.
                        txtFine.Text = CalculateFine(strMemberType, txtLateDays.Text)
                        txtFine.Focus()
                    Else
                        ' No open loan means a new issue: the member fields are unlocked and any
                        ' fine or late-day values left from an earlier return are cleared.
                        lblTitle.Text = "Book Issue"
                        cmdSave.Text = "Book Issue"
                        cmbMemberType.Enabled = True
                        txtMemberId.Enabled = True
                        txtForDays.Enabled = True
                        txtFine.Enabled = False
                        txtFine.Text = ""
                        txtLateDays.Text = ""
                        cmbMemberType.Focus()
                    End If
                Else
                    txtAuthor.Text = ""
                    txtTitle.Text = ""
                    txtPublisher.Text = ""
                    txtPages.Text = ""
                    txtBookPlace.Text = ""
                    txtLateDays.Text = ""
                    txtFine.Text = ""
                End If
            Else
                txtAuthor.Text = ""
                txtTitle.Text = ""
                txtPublisher.Text = ""
                txtPages.Text = ""
                txtBookPlace.Text = ""
                txtLateDays.Text = ""
                txtFine.Text = ""
            End If
            ComBook = Nothing
            ReaderBook = Nothing
            ConBook.Close()
        End If
    End Sub
    Private Sub txtMemberId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberId.LostFocus
        ' Only a numeric ID is looked up. Otherwise the member panel is cleared, and the blank
        ' name then makes SaveData refuse the save.
        If Trim(txtMemberId.Text) <> "" AndAlso IsNumeric(txtMemberId.Text) Then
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
    ''' Fills the member panel, total due fine and photo, then lists the member's unreturned books
    ''' in the grid. An unknown member clears the panel and leaves an empty grid.
    ''' </summary>
    Private Sub PrintMemberInfo(ByVal MemberType As String, ByVal MemberID As Long)
        Dim ConMembers As New OleDb.OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        Dim ComMembers As OleDb.OleDbCommand
        Dim ReaderMembers, ReaderBooks As OleDb.OleDbDataReader

        Dim intGridRow As Integer
        ConMembers.open()
        ComMembers = New OleDb.OleDbCommand("Select MemberName,FatherName,Branch,Contact_No1,Contact_No2 From  L_Members Where MemberType=? And MemberID=?", ConMembers)
        ComMembers.Parameters.Add(New OleDbParameter("@MemberType", Trim(MemberType)))
        ComMembers.Parameters.Add(New OleDbParameter("@MemberID", MemberID))

        ReaderMembers = ComMembers.ExecuteReader
        If ReaderMembers.Read Then
            ' The combo and ID box are overwritten with the matched values, which is how a return
            ' shows its borrower.
            cmbMemberType.Text = Trim(MemberType)
            txtMemberId.Text = MemberID
            txtMemberName.Text = ReaderMembers.GetString(0)
            txtFatherName.Text = ReaderMembers.GetString(1)
            txtBranch.Text = ReaderMembers.GetString(2)
            txtContacts.Text = Trim(ReaderMembers.GetString(3)) & ", " & Trim(ReaderMembers.GetString(4))
            txtTotalDueFine.Text = TotalDueFine(MemberType, MemberID)
            setPhotoInPictureBox(MemberID, MemberType)

            ComMembers = Nothing
            ReaderMembers = Nothing

            ComMembers = New OleDb.OleDbCommand("Select AccessionNo,IssuedDate,ForDays From  L_IssueReturnRegister Where IsReturned <> 'Y' And MemberType=? And MemberID=?", ConMembers)
            ComMembers.Parameters.Add(New OleDbParameter("@MemberType", Trim(MemberType)))
            ComMembers.Parameters.Add(New OleDbParameter("@MemberID", MemberID))

            ReaderBooks = ComMembers.ExecuteReader
            ' Row 0 is the header, so data starts at row 1. Each book read adds one row, which
            ' keeps a single blank row at the bottom; three loans give 5 rows, and SaveData counts
            ' 5 - 2 = 3.
            intGridRow = 1
            InitGrid()
            While ReaderBooks.Read

                Grid.Col = 0
                Grid.Row = intGridRow
                Grid.Text = intGridRow

                Grid.Col = 1
                Grid.Row = intGridRow
                Grid.Text = ReaderBooks.GetInt64(0)

                Grid.Col = 2
                Grid.Row = intGridRow
                ' The title cell's font comes from the book's print language before the details
                ' are written into that cell.
                Grid.CellFontName = getFont(getPrintLang(ReaderBooks.GetInt64(0)), 1, False).FontFamily.Name
                GetBooksDetails(ReaderBooks.GetInt64(0), Grid.Text, "", "")

                Grid.Col = 3
                Grid.Row = intGridRow
                ' The due date shown is IssuedDate plus ForDays, formatted as day-month-year.
                Grid.Text = Format(DateAdd(DateInterval.Day, CInt(ReaderBooks.GetInt16(2)), ReaderBooks.GetDateTime(1)), "dd-MMM-yyyy")
                Grid.Rows = Grid.Rows + 1
                intGridRow = intGridRow + 1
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
        ComMembers = Nothing
        ReaderMembers = Nothing
        ConMembers.close()
    End Sub
    ''' <summary>
    ''' Resets the grid to a header row and one blank row. In FormatString a leading "&gt;"
    ''' right-aligns a column and "&lt;" left-aligns it.
    ''' </summary>
    Private Sub InitGrid()
        Grid.Clear()
        Grid.FormatString = ">S.No.|<Accession No.|<Books's Title|>Due Date"
        Grid.Rows = 2
        Grid.ColWidth(0) = 500
        Grid.ColWidth(1) = 1200
        Grid.ColWidth(2) = 2730
        Grid.ColWidth(3) = 1000
    End Sub
    Private Sub setPhotoInPictureBox(ByVal lngMemberID As Long, ByVal strMemberType As String)
        Dim CONBookPhoto As New OleDb.OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        Dim readerBookPhoto As OleDb.OleDbDataReader
        Dim ComBookPhoto As OleDb.OleDbCommand

        CONBookPhoto.Open()
        ComBookPhoto = New OleDb.OleDbCommand("Select PassportPhoto From P_Photograph Where MemberID=? And MemberType=? ", CONBookPhoto)
        ComBookPhoto.Parameters.Add(New OleDbParameter("@MemberID", lngMemberID))
        ComBookPhoto.Parameters.Add(New OleDbParameter("@MemberType", Trim(strMemberType)))
        readerBookPhoto = ComBookPhoto.ExecuteReader
        ' A missing photo row, or data that cannot be turned into an image, shows the ErrorImage
        ' instead.
        If readerBookPhoto.Read Then
            Try

                picMemberPhoto.Image = GetImageFromRawdata(readerBookPhoto("PassportPhoto"))

            Catch exp As Exception
                'If Exception occured then
                picMemberPhoto.Image = picMemberPhoto.ErrorImage
            End Try
        Else
            picMemberPhoto.Image = picMemberPhoto.ErrorImage
        End If
        ComBookPhoto = Nothing
        CONBookPhoto.Close()
    End Sub
    Private Sub ExitPoint()
        ' Blanking both boxes first means any LostFocus raised while the form closes finds them
        ' empty and runs no lookup.
        txtAccessionNumber.Text = ""
        txtMemberId.Text = ""
        Me.Close()
    End Sub
    Private Sub chkImagePreview_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkImagePreview.CheckedChanged
        If chkImagePreview.Checked Then
            picMemberPhoto.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            picMemberPhoto.SizeMode = PictureBoxSizeMode.AutoSize
        End If
    End Sub
    ''' <summary>
    ''' Runs its checks in a fixed order: display-only exit, then the permission for the current
    ''' mode, then the field checks, then the issue-only checks, then confirmation, and finally the
    ''' transaction.
    ''' </summary>
    Private Sub SaveData()
        If byteOperation = 5 Then
            Exit Sub
        ElseIf Perm.AddNew <> "Y" And byteOperation = 1 Then
            MsgBox("You are not authorised to issue/return books.", vbInformation)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And byteOperation = 2 Then
            MsgBox("You are not authorised to modify the issue/return details of books.", vbInformation)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And byteOperation = 3 Then
            MsgBox("You are not authorised to delete the issue/return details of books.", vbInformation)
            ' A refused delete falls back to modify mode, so the loaded row stays editable.
            byteOperation = 2
            Exit Sub
        Else

            Dim Con As New OleDb.OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
            Dim Com As OleDb.OleDbCommand
            Dim Trans As OleDb.OleDbTransaction
            Con.Open()
            If Trim(txtAccessionNumber.Text) = "" Then
                MsgBox("Accession Number Should Not Be Blank", MsgBoxStyle.Critical)
                txtAccessionNumber.Focus()
                Con.Close()
            ElseIf Trim(txtAuthor.Text) = "" Then
                MsgBox("Wrong Accession Number.", MsgBoxStyle.Critical)
                txtAccessionNumber.Focus()
                Con.Close()
            ElseIf Trim(txtMemberName.Text) = "" Then
                MsgBox("Wrong Member ID.", MsgBoxStyle.Critical)
                txtMemberName.Focus()
                Con.Close()
            Else
                If Trim(lblTitle.Text) = "Book Issue" Then
                    ' Write-off and quota checks apply only to issues; returns skip them.
                    If IsBookWriteoff(txtAccessionNumber.Text, "") Then
                        MsgBox("This book is write-off. It can not be issued.", MsgBoxStyle.Critical)
                        txtAccessionNumber.Focus()
                        Con.Close()
                        Exit Sub
                    End If
                    ' The grid holds the member's open loans between its header and its blank last row.
                    If byteOperation = 1 And Grid.Rows - 2 >= getMaxNoBooksToIssue(Trim(cmbMemberType.Text)) Then
                        MsgBox("This member already has the most books the member type allows. No more can be issued.", MsgBoxStyle.Critical)
                        txtMemberId.Focus()
                        Con.Close()
                        Exit Sub
                    End If
                End If
                If byteOperation = 3 Then txtOperation.Text = "DEL"
                ' Nothing is written unless MYQUIT is 1 after ShowQuit. A cancelled delete drops
                ' back to modify mode below.
                ShowQuit(byteOperation)
                If MYQUIT = 1 Then
                    Trans = Con.BeginTransaction
                    Try
                        If byteOperation = 1 Then
                            If Trim(lblTitle.Text) = "Book Issue" Then
                                Com = New OleDb.OleDbCommand("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser) Values(?,?,?,?,?,?,?,?,?,?,?)", Con)
                                ' Every new issue gets a fresh timestamp as TransSeqDt, which
                                ' paging and the modify-return and delete statements use to find
                                ' this exact row.
                                Com.Parameters.Add(New OleDbParameter("@TransSeqDt", GetCurrentTimeStamp()))
                                Com.Parameters.Add(New OleDbParameter("@IssuedDate", dtIssuedDate.Text))
                                Com.Parameters.Add(New OleDbParameter("@AccessionNo", CLng(txtAccessionNumber.Text)))
                                Com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                                Com.Parameters.Add(New OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                                Com.Parameters.Add(New OleDbParameter("@ForDays", If(Trim(txtForDays.Text) = "", 0, CInt(txtForDays.Text))))

                                Com.Parameters.Add(New OleDbParameter("@IsReturned", "N"))
                                ' An unreturned issue stores its due date in ReturnedDate.
                                ' LateFine is 0 and ReturnedToUser is a single space until the
                                ' book comes back.
                                Com.Parameters.Add(New OleDbParameter("@ReturnedDate", dtDueDate.Text))
                                Com.Parameters.Add(New OleDbParameter("@LateFine", 0))
                                Com.Parameters.Add(New OleDbParameter("@IssuedByUser", Trim(G__CURRENT_UID)))
                                Com.Parameters.Add(New OleDbParameter("@ReturnedToUser", " "))
                                Com.Transaction = Trans
                                Com.ExecuteNonQuery()
                                Com = Nothing
                            Else
                                ' A new return closes the open loan row for this book and member.
                                ' It also restamps TransSeqDt, so the row moves to the end of the
                                ' paging order.
                                Com = New OleDb.OleDbCommand("Update L_IssueReturnRegister Set TransSeqDt=?, IsReturned=?, ReturnedDate=?, LateFine=?, ReturnedToUser=? Where AccessionNo=? And MemberType=? And MemberID=? And IsReturned='N'", Con)
                                Com.Parameters.Add(New OleDbParameter("@TransSeqDt", GetCurrentTimeStamp()))
                                Com.Parameters.Add(New OleDbParameter("@IsReturned", "Y"))
                                Com.Parameters.Add(New OleDbParameter("@ReturnedDate", Format(G__CUR_DATE, "dd-MMM-yyyy")))
                                Com.Parameters.Add(New OleDbParameter("@LateFine", If(Trim(txtFine.Text) = "", 0, CDbl(txtFine.Text))))
                                Com.Parameters.Add(New OleDbParameter("@ReturnedToUser", Trim(G__CURRENT_UID)))
                                Com.Parameters.Add(New OleDbParameter("@AccessionNo", CLng(txtAccessionNumber.Text)))
                                Com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                                Com.Parameters.Add(New OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                                Com.Transaction = Trans
                                Com.ExecuteNonQuery()
                                Com = Nothing
                            End If
                        ElseIf byteOperation = 2 Then
                            If Trim(lblTitle.Text) = "Book Issue" Then
                                ' Modifying an issue changes the member and days of whichever open
                                ' loan the book has.
                                Com = New OleDb.OleDbCommand("Update L_IssueReturnRegister Set MemberType=?, MemberID=?, ForDays=? Where AccessionNo=? And IsReturned='N'", Con)
                                Com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                                Com.Parameters.Add(New OleDbParameter("@MemberID", CLng(txtMemberId.Text)))
                                Com.Parameters.Add(New OleDbParameter("@ForDays", If(Trim(txtForDays.Text) = "", 0, CInt(txtForDays.Text))))
                                Com.Parameters.Add(New OleDbParameter("@AccessionNo", CLng(txtAccessionNumber.Text)))
                                Com.Transaction = Trans
                                Com.ExecuteNonQuery()
                                Com = Nothing
                            Else
                                ' Modifying a return changes only the fine, and only on the row
                                ' whose TransSeqDt matches the one on screen.
                                Com = New OleDb.OleDbCommand("Update L_IssueReturnRegister Set LateFine=? Where AccessionNo=? And IsReturned='Y' And TransSeqDt=? And MemberType=? And MemberID=?", Con)
                                Com.Parameters.Add(New OleDbParameter("@LateFine", If(Trim(txtFine.Text) = "", 0, CDbl(txtFine.Text))))
                                Com.Parameters.Add(New OleDbParameter("@AccessionNo", CLng(txtAccessionNumber.Text)))
                                Com.Parameters.Add(New OleDbParameter("@TransSeqDt", dtNvDate.Value))
                                Com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                                Com.Parameters.Add(New OleDbParameter("@MemberID", CLng(txtMemberId.Text)))
                                Com.Transaction = Trans
                                Com.ExecuteNonQuery()
                                Com = Nothing
                            End If
                        ElseIf byteOperation = 3 Then
                            ' A delete removes only the exact row on screen, matched by accession
                            ' number, TransSeqDt and member.
                            Com = New OleDb.OleDbCommand("Delete From L_IssueReturnRegister Where AccessionNo=? And TransSeqDt=? And MemberType=? And MemberID=?", Con)
                            Com.Parameters.Add(New OleDbParameter("@AccessionNo", CLng(txtAccessionNumber.Text)))
                            Com.Parameters.Add(New OleDbParameter("@TransSeqDt", dtNvDate.Value))
                            Com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                            Com.Parameters.Add(New OleDbParameter("@MemberID", Trim(txtMemberId.Text)))
                            Com.Transaction = Trans
                            Com.ExecuteNonQuery()
                            Com = Nothing
                        End If
                        Trans.Commit()
                        Con.Close()
                    Catch exp As Exception
                        MsgBox(exp.Message)
                        MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                        Trans.Rollback()
                        Con.Close()
                    End Try
                    ' Whether the save committed or rolled back, the form then prints, closes and
                    ' starts a new entry.
                    PrintCurrentTransaction()
                    ExitPoint()
                    ShowIssueReturnForm(1, 0)
                ElseIf byteOperation = 3 Then
                    txtOperation.Text = "MODIFY"
                    byteOperation = 2
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads one register row into the form. Without Display permission it only shows a message,
    ''' and when no row matches the fields and mode are left as they were.
    ''' </summary>
    Private Sub PrintData()
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the issue/return transaction of books.", vbInformation)
            Exit Sub
        Else

            Dim ConIssRtn As New OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
            Dim ComIssRtn As OleDbCommand
            Dim ComBook As OleDb.OleDbCommand
            Dim ReaderIssRtn As OleDbDataReader
            Dim ReaderBook As OleDb.OleDbDataReader

            ConIssRtn.Open()
            ' Rows are selected by the TransSeqDt cursor when no accession number was given, and
            ' by accession number otherwise; only the first row read is shown.
            If lngAccessionNo = 0 Then
                ComIssRtn = New OleDbCommand("Select TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser From L_IssueReturnRegister Where TransSeqDt= ? ", ConIssRtn)
                ComIssRtn.Parameters.Add(New OleDbParameter("@TransSeqDt", dtNvDate.Value))
            Else
                ComIssRtn = New OleDbCommand("Select TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser From L_IssueReturnRegister Where AccessionNo=? ", ConIssRtn)
                ComIssRtn.Parameters.Add(New OleDbParameter("@AccessionNo", lngAccessionNo))
            End If
            ReaderIssRtn = ComIssRtn.ExecuteReader
            If ReaderIssRtn.Read Then
                If byteOperation = 5 Then
                    txtOperation.Text = "DISPLAY"
                Else
                    byteOperation = 2
                    txtOperation.Text = "MODIFY"
                End If
                ' Moving the cursor to the loaded row lets paging continue from here and lets
                ' SaveData target this row.
                dtNvDate.Value = ReaderIssRtn.GetDateTime(0)
                dtIssuedDate.Value = ReaderIssRtn.GetDateTime(1)
                txtAccessionNumber.Text = ReaderIssRtn.GetInt64(2)
                setFont(ReaderIssRtn.GetInt64(2))
                cmbMemberType.Text = Trim(ReaderIssRtn.GetString(3))
                ' PrintMemberInfo also rebuilds the grid of the member's open loans.
                PrintMemberInfo(ReaderIssRtn.GetString(3), ReaderIssRtn.GetInt64(4))

                ComBook = New OleDb.OleDbCommand("Select Author,Title,Publisher,Pages,BookPlace,Reference From L_AccessionRegister Where AccessionNo=?", ConIssRtn)
                ComBook.Parameters.Add(New OleDbParameter("@AccessionNo", CLng(txtAccessionNumber.Text)))

                ReaderBook = ComBook.ExecuteReader
                If ReaderBook.Read Then
                    txtAuthor.Text = ReaderBook.GetString(0)
                    txtTitle.Text = ReaderBook.GetString(1)
                    txtPublisher.Text = ReaderBook.GetString(2)
                    txtPages.Text = ReaderBook.GetString(3)
                    txtBookPlace.Text = ReaderBook.GetString(4)
                Else
                    txtAuthor.Text = ""
                    txtTitle.Text = ""
                    txtPublisher.Text = ""
                    txtPages.Text = ""
                    txtBookPlace.Text = ""
                End If
                ComBook = Nothing
                ReaderBook = Nothing

                txtForDays.Text = ReaderIssRtn.GetInt16(5)
                ' As in the accession lookup, the due date is set after the days so that it is
                ' based on the stored issue date.
                dtDueDate.Value = DateAdd(DateInterval.Day, CInt(ReaderIssRtn.GetInt16(5)), ReaderIssRtn.GetDateTime(1))

                txtFine.Text = ReaderIssRtn.GetDouble(8)
                ' For a returned row, late days are measured to the stored return date, not to the
                ' current date. In both modes the accession box is locked so the book of a loaded
                ' row cannot be changed.
                If Trim(ReaderIssRtn.GetString(6)) = "Y" Then
                    lblTitle.Text = "Book Return"
                    cmdSave.Text = "Book Return"
                    txtLateDays.Text = IIf(DateDiff(DateInterval.Day, dtDueDate.Value, ReaderIssRtn.GetDateTime(7)) > 0, DateDiff(DateInterval.Day, dtDueDate.Value, ReaderIssRtn.GetDateTime(7)), 0)
                    txtAccessionNumber.Enabled = False
                    cmbMemberType.Enabled = False
                    txtMemberId.Enabled = False
                    txtForDays.Enabled = False
                    txtFine.Enabled = True
                    txtFine.Focus()
                Else
                    lblTitle.Text = "Book Issue"
                    cmdSave.Text = "Book Issue"
                    txtLateDays.Text = ""
                    txtAccessionNumber.Enabled = False
                    cmbMemberType.Enabled = True
                    txtMemberId.Enabled = True
                    txtForDays.Enabled = True
                    txtMemberId.Focus()
                End If
            End If
            ComIssRtn = Nothing
            ReaderIssRtn = Nothing
            ConIssRtn.Close()
        End If
    End Sub
#End Region
#Region "Button Event Area"
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes the form without saving.
        ExitPoint()
    End Sub
#End Region
#Region "Set Font Area"
    ''' <summary>
    ''' Applies the font for the book's print language to the author, title and publisher boxes.
    ''' </summary>
    Private Sub setFont(ByVal AcceNo As Long)
        setFontOfField(getFont(getPrintLang(AcceNo), 1, False))
    End Sub

    Private Sub setFontOfField(ByVal fnt As Font)
        txtAuthor.Font = fnt
        txtTitle.Font = fnt
        txtPublisher.Font = fnt
    End Sub
#End Region


End Class
