' Lists library items that are issued and not marked returned (books, magazines, journals or
' newspapers) and prints or previews that list. cmdShow_Click turns the sort and filter choices
' into an ORDER BY tail (strCond), extra AND clauses (strFixCond) and an optional user value
' (strIssuedBy), then PrintReport sets up the page and starts the print document. PD_PrintPage
' runs once per page: on the first call it checks permissions, runs the query into the shared
' reader dtRd1 and draws the report heading, and on every call it draws column headings and then
' rows until the page is full. The reader, row count and y position live in fields, so each later
' page carries on from where the previous one stopped. The last page draws the totals and resets
' the flags for the next run. The setup buttons read and store the margins and page length that
' PrintReport uses.
Imports System.Data.OleDb
Imports CommonLibrary
Imports DatabaseLibrary

Public Class frmIssuedBookList
#Region " Variable Declaration and Memory Allocation"
    ''' <summary>
    ''' Holds the book title printed on the current row. The book branch of PD_PrintPage prints
    ''' whatever this field holds after GetBooksDetails is called with the row's accession number.
    ''' </summary>
    Dim strBookTitle As String
    ''' <summary>
    ''' Permission object checked once per run at the start of PD_PrintPage. Its Display, Print and
    ''' PrintDuplicate values must all be "Y" before the query runs.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(900)
#End Region

#Region "  Variable Declaration for Priniting Reports "
    ''' <summary>
    ''' Row printer used by the detail loops. StartPrintFrom sets its start point, PrintField places
    ''' one field after another on the current line, and NewLine plus CurLine give the y position of
    ''' the next row.
    ''' </summary>
    Dim prnObj As New PrintReport
    ''' <summary>
    ''' Page number shown in each page header. It is set to 1 in the report-header block and raised
    ''' each time a page overflows.
    ''' </summary>
    Private Page As Long
    Dim MyFont, MyTempFont As Font

    ''' <summary>
    ''' State flags that carry across PrintPage calls. IsReportHeader marks the first page of a run,
    ''' and IsPageHeader marks a page that still needs its column headings.
    ''' </summary>
    Dim IsReportHeader, IsPageHeader, IsReportFooter, IsPageFooter As Boolean
    Dim LinePerPage As Single
    Dim YCo_ordinate, LeftMarg, RightMarg As Single
    Dim HeightOfNextLine As Single
    Dim LeftAline As New StringFormat
    Dim CenterAline As New StringFormat
    Dim RepSection As Byte
    ''' <summary>
    ''' Counters for the report. Only STot1 is shown in the output: it counts printed rows across
    ''' all pages and is zeroed only in the report-header block.
    ''' </summary>
    Dim TotReceived, STot, tmpAmt As Double
    Dim PreData1 As String
    Dim PreData2 As Byte
    Dim PreData3 As String
    Dim STot1, STot2 As Long
    ''' <summary>
    ''' Connection shared by all page events. It has to stay open while dtRd1 is read over several
    ''' PrintPage calls, and it is closed only after the last row.
    ''' </summary>
    Dim MyConnG As Object = New OleDbConnection
    ''' <summary>
    ''' strCond is the ORDER BY tail and strFixCond is the extra " And ..." filter text. Both are
    ''' built in cmdShow_Click and appended to the fixed "Where IsReturned&lt;&gt;'Y'" query.
    ''' </summary>
    Dim strCond, strFixCond As String
    ''' <summary>
    ''' Value bound to the single "?" placeholder. It is empty when "All" users is selected, and in
    ''' that case no placeholder is added either.
    ''' </summary>
    Dim strIssuedBy As String
    Dim MinVno, MaxVno As Long
    Dim fnt As Font
    ''' <summary>
    ''' Command and reader created on the first page. The reader's position is what lets each later
    ''' page continue with the next unprinted row.
    ''' </summary>
    Dim cmd1 As OleDbCommand
    Dim dtRd1 As OleDbDataReader
#End Region

#Region "Form Load and Activate Event"
    ''' <summary>
    ''' Fills the user list, with "All" first and then the IDs of active users, and preselects the
    ''' logged-in user.
    ''' </summary>
    Private Sub frmIssuedBookList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim tmpConn As Object
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader
        tmpConn = New OleDbConnection
        tmpConn.ConnectionString = ConString
        tmpConn.Open()
        ' A short-lived connection used only for this lookup; it is closed at the end of the
        ' handler.
        cmd = New OleDbCommand("Select U_ID From P_User Where Active='Y'", tmpConn)
        dtRd = cmd.ExecuteReader
        ' "All" is checked by text in cmdShow_Click and PD_PrintPage to mean no issued-by filter,
        ' so a user ID of "All" could not be told apart from it.
        cmbUser.Items.Add("All")
        While dtRd.Read
            cmbUser.Items.Add((Trim(dtRd.GetString(0))))
        End While
        cmd = Nothing
        dtRd = Nothing

        cmbUser.Text = Trim(G__CURRENT_UID)
        lblUserName.Text = G__CURRENT_UNAME
        Me.MdiParent = MDIParent1
        tmpConn.Close()
    End Sub
#End Region

#Region " Key Press,Focus Enter,Focus Leave Event of Controls and Validation Routine "
    ''' <summary>
    ''' Handles keys at form level: Escape (Keys.Escape, 27) closes the form and Enter (Keys.Enter,
    ''' 13) moves focus to the next control by sending Tab.
    ''' </summary>
    Private Sub frmIssuedBookList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' The key is written back, and it is suppressed only if its code was cleared to 0; this
        ' handler never clears it.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

#Region "  User Defined Function "
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each type's handler relabels the third sort option so that it reads as what cmdShow_Click
    ''' actually sorts by for that type, and the same text then shows in the printed "[... Wise]"
    ''' line.
    ''' </summary>
    Private Sub rdbIssuedBooksReport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbIssuedBooksReport.CheckedChanged
        If rdbIssuedBooksReport.Checked = True Then
            lblHeading.Text = "Issued Book List"
            rdbAccessionNoWise.Text = "Accession Number"
        End If
    End Sub

    Private Sub rdbIssuedMagazinesReport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbIssuedMagazinesReport.CheckedChanged
        If rdbIssuedMagazinesReport.Checked = True Then
            lblHeading.Text = "Issued Magazine List"
            ' Magazines and journals sort by Title, PublishDate, SameCopyID for this option, and
            ' newspapers by NewspaperName; only books use AccessionNo.
            rdbAccessionNoWise.Text = "Magazine Title"
        End If
    End Sub

    Private Sub rdbIssuedNewspaperReport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbIssuedNewspaperReport.CheckedChanged
        If rdbIssuedNewspaperReport.Checked = True Then
            lblHeading.Text = "Issued Newspaper List"
            rdbAccessionNoWise.Text = "Newspaper Name"
        End If
    End Sub

    Private Sub rdbIssuedJournalReport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbIssuedJournalReport.CheckedChanged
        If rdbIssuedJournalReport.Checked = True Then
            lblHeading.Text = "Issued Journal List"
            rdbAccessionNoWise.Text = "Journal Name"
        End If
    End Sub


    ''' <summary>
    ''' Shows the full name of the user selected in the list, looked up by user ID through a
    ''' positional OLE DB parameter.
    ''' </summary>
    Private Sub cmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim tmpConn As Object
        Dim cmd As OleDbCommand
        tmpConn = New OleDbConnection
        tmpConn.ConnectionString = ConString
        tmpConn.Open()
        cmd = New OleDbCommand("Select U_Name From P_User Where U_ID=?", tmpConn)
        cmd.Parameters.AddWithValue("?", Trim(cmbUser.Text))
        ' For "All" no row matches, so ExecuteScalar returns Nothing and Trim turns it into an
        ' empty label.
        lblUserName.Text = Trim(cmd.ExecuteScalar)
        cmd = Nothing
        tmpConn.Close()
    End Sub

    ''' <summary>
    ''' Entering either date picker switches the filter to the date range, so the range is applied
    ''' without a separate click on the option.
    ''' </summary>
    Private Sub dtFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFrom.GotFocus
        rdbDate.Checked = True
    End Sub

    Private Sub dtTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTo.GotFocus
        rdbDate.Checked = True
    End Sub

    ''' <summary>
    ''' OLE DB binds "?" by position, and the only placeholder is the IssuedByUser one added in
    ''' cmdShow_Click under the same condition. This must be called after cmd1 is created and before
    ''' ExecuteReader.
    ''' </summary>
    Private Sub AddIssuedByParameter()
        If strIssuedBy <> "" Then cmd1.Parameters.AddWithValue("?", strIssuedBy)
    End Sub
#End Region

#Region "Button Click "
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Call ExitPoint()
    End Sub

    ''' <summary>
    ''' Builds the query pieces from the form state and then prints. The date bounds are inlined as
    ''' constants from MakeDateConstForDisp, so the user ID is the only bound parameter.
    ''' </summary>
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Picks the ORDER BY tail. If no sort option is checked, strCond keeps its previous value.
        If rdbMemberWise.Checked = True Then
            strCond = " Order By MemberType,MemberID "
        ElseIf rdbIssuedDateWise.Checked = True Then
            strCond = " Order By IssuedDate "
        ElseIf rdbAccessionNoWise.Checked = True Then
            If rdbIssuedMagazinesReport.Checked = True Then
                strCond = " Order By Title,PublishDate,SameCopyID "
            ElseIf rdbIssuedJournalReport.Checked = True Then
                strCond = " Order By Title,PublishDate,SameCopyID "
            ElseIf rdbIssuedNewspaperReport.Checked = True Then
                strCond = " Order By NewspaperName,PublishDate,SameCopyID "
            ElseIf rdbIssuedBooksReport.Checked = True Then
                strCond = " Order By AccessionNo "
            End If
        End If

        ' Both pieces are cleared first so that filters from an earlier Show do not carry over.
        strFixCond = ""
        strIssuedBy = ""
        If Trim(cmbUser.Text) <> "All" Then
            strIssuedBy = Trim(cmbUser.Text)
            strFixCond = Trim(strFixCond) & " And IssuedByUser =? "
        End If
        ' Both bounds are inclusive. For example, a range from the 1st to the 10st of a month
        ' keeps rows whose IssuedDate falls on either end or between, as the database compares the
        ' formatted constants.
        If rdbDate.Checked = True Then
            strFixCond = Trim(strFixCond) & " And IssuedDate >=" & MakeDateConstForDisp(dtFrom.Value, G__DATABASE_ENV) & " And IssuedDate <=" & MakeDateConstForDisp(dtTo.Value, G__DATABASE_ENV) & " "
        End If
        ' Only starts the print job. The query itself runs later, inside the first PrintPage
        ' event.
        Call PrintReport()
    End Sub
#End Region

#Region " PD Printing Event "
    ''' <summary>
    ''' Called by the print document once per page; e.HasMorePages = True asks for another call.
    ''' Work that must happen once per run sits behind IsReportHeader, and per-page headings sit
    ''' behind IsPageHeader.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        MatchPrinterUnits(PD, e)
        If IsReportHeader = True Then
            ' A missing permission ends the handler with HasMorePages unset, so the job stops
            ' after one blank page and the query is never run.
            If Perm.Display <> "Y" Then
                MsgBox("You are not authorised to show this report.", MsgBoxStyle.Information)
                Exit Sub
            ElseIf Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            ElseIf Perm.PrintDuplicate <> "Y" Then
                MsgBox("You are not authorised to print duplicate copy of this report.", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' The connection is closed before its ConnectionString is set, because OleDbConnection
            ' does not allow the string to change while it is open.
            MyConnG.Close()
            MyConnG.ConnectionString = ConString
            MyConnG.Open()
            ' Each type reads a different table. Column order matters because rows are read by
            ' ordinal: for the three serial types 0=IssuedDate, 1=title or name, 2=PublishDate,
            ' 3=SameCopyID, 4=MemberType, 5=MemberID, 6=IssuedByUser.
            If rdbIssuedMagazinesReport.Checked = True Then
                cmd1 = New OleDbCommand("Select IssuedDate,Title,PublishDate,SameCopyID,MemberType,MemberID,IssuedByUser From L_MagazineIssueReturn Where IsReturned<>'Y' " & strFixCond & strCond, MyConnG)
                AddIssuedByParameter()
                dtRd1 = cmd1.ExecuteReader
            ElseIf rdbIssuedJournalReport.Checked = True Then
                cmd1 = New OleDbCommand("Select IssuedDate,Title,PublishDate,SameCopyID,MemberType,MemberID,IssuedByUser From L_JournalIssueReturn Where IsReturned<>'Y' " & strFixCond & strCond, MyConnG)
                AddIssuedByParameter()
                dtRd1 = cmd1.ExecuteReader
            ElseIf rdbIssuedNewspaperReport.Checked = True Then
                cmd1 = New OleDbCommand("Select IssuedDate,NewspaperName,PublishDate,SameCopyID,MemberType,MemberID,IssuedByUser From L_NewspaperIssueReturn Where IsReturned<>'Y' " & strFixCond & strCond, MyConnG)
                AddIssuedByParameter()
                dtRd1 = cmd1.ExecuteReader
            ElseIf rdbIssuedBooksReport.Checked = True Then
                ' Books read fewer columns: 0=IssuedDate, 1=AccessionNo, 2=MemberType, 3=MemberID,
                ' 4=IssuedByUser.
                cmd1 = New OleDbCommand("Select IssuedDate,AccessionNo,MemberType,MemberID,IssuedByUser From L_IssueReturnRegister Where IsReturned<>'Y' " & strFixCond & strCond, MyConnG)
                AddIssuedByParameter()
                dtRd1 = cmd1.ExecuteReader
            End If
            ' Fonts are recreated on each run and the old ones disposed. HeightOfNextLine,
            ' measured from the 12-pixel font, is the space a row needs in the page-break test.
            If MyFont IsNot Nothing Then MyFont.Dispose()
            MyFont = Nothing
            MyFont = New Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left
            ' These resets run only here, so Page and STot1 build up across pages and start again
            ' on each new run.
            Page = 1

            TotReceived = 0

            PreData1 = ""
            PreData2 = 0
            PreData3 = ""
            STot = 0
            STot1 = 0
            STot2 = 0

            If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
            MyTempFont = Nothing
            MyTempFont = New Font("Verdana", 18, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The heading lines are centred in a fixed 700-unit-wide box starting at the left
            ' margin, and each one moves YCo_ordinate down by its font height.
            e.Graphics.DrawString(Trim(lblHeading.Text), MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            If rdbMemberWise.Checked = True Then
                e.Graphics.DrawString("[" & Trim(rdbMemberWise.Text) & " Wise]", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            ElseIf rdbIssuedDateWise.Checked = True Then
                e.Graphics.DrawString("[" & Trim(rdbIssuedDateWise.Text) & " Wise]", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            ElseIf rdbAccessionNoWise.Checked = True Then
                e.Graphics.DrawString("[" & Trim(rdbAccessionNoWise.Text) & " Wise]", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            End If
            ' A date-range report shows its bounds, and an all-items report shows the server's
            ' current date and time instead.
            If rdbDate.Checked = True Then
                e.Graphics.DrawString("Issued Date From " & dtFrom.Text & "  To  " & Trim(dtTo.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ElseIf rdbAllBooks.Checked = True Then
                e.Graphics.DrawString("As On : " & Format(GetServerDateTime, "dd-MMM-yyyy hh:mm:ss"), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            End If
            ' The issued-by line appears only when one user is selected, matching the IssuedByUser
            ' filter.
            If Trim(cmbUser.Text) <> "All" Then
                e.Graphics.DrawString("Issued By : " & Trim(cmbUser.Text), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            End If
            IsReportHeader = False
        End If
        ' Runs on the first page and on each page after an overflow. The page number is drawn 660
        ' units right of the left margin and 10 units above the current line.
        If IsPageHeader = True Then
            ''Printing Page No At Right Corner Of Page
            e.Graphics.DrawString("Page : " & Page, MyFont, Brushes.Black, LeftMarg + 660, YCo_ordinate - 10)
            ' The header text for each type is laid out to line up with the PrintField widths used
            ' in the matching detail loop below, so a change to one needs the same change to the
            ' other.
            e.Graphics.DrawString("=============================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            If rdbIssuedMagazinesReport.Checked = True Then
                e.Graphics.DrawString("|#  Magazine Title                       |Publish Date  |Issued Date  |Member ID        |Member Name                      |Issued By|", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ElseIf rdbIssuedJournalReport.Checked = True Then
                e.Graphics.DrawString("|#  Journal Title                          |Publish Date  |Issued Date  |Member ID        |Member Name                      |Issued By|", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ElseIf rdbIssuedNewspaperReport.Checked = True Then
                e.Graphics.DrawString("|#  Newspaper Name                  |Publish Date  |Issued Date  |Member ID        |Member Name                      |Issued By|", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            ElseIf rdbIssuedBooksReport.Checked = True Then
                e.Graphics.DrawString("|Accession No.|Book's Title                               |Issued Date  |Member ID        |Member Name                      |Issued By|", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            End If
            e.Graphics.DrawString("=============================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            IsPageHeader = False
        End If

        ' The four detail loops differ only in the columns they read and the font lookup they use.
        ' Each resumes the shared reader where the previous page stopped.
        If rdbIssuedMagazinesReport.Checked = True Then
            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
            Do While dtRd1.Read
                ' The title font is chosen per row from the item's title, publish date and copy
                ' number, while every other field uses MyFont.
                fnt = getFont(getPrintLangMagazin(dtRd1.GetString(1), dtRd1.GetDateTime(2), dtRd1.GetInt16(3)), 1, False)

                ' The "#" column prints SameCopyID (column 3), not a running count. GetInt16 and
                ' GetInt64 need the column types to match, or the reader throws.
                prnObj.PrintField(e, dtRd1.GetInt16(3), 30, 5, 1, MyFont, Brushes.Black) 'SL Number
                prnObj.PrintField(e, Trim(dtRd1.GetString(1)), 170, 5, 1, fnt, Brushes.Black)  'Title
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(2), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(0), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)  'Issued date
                prnObj.PrintField(e, Trim(dtRd1.GetString(4)) & "/" & dtRd1.GetInt64(5), 105, 5, 1, MyFont, Brushes.Black)  'Member ID
                ' Runs a separate member-name lookup for every printed row, using the member type
                ' and ID from this row.
                prnObj.PrintField(e, Trim(GetMemberNameToID(dtRd1.GetString(4), dtRd1.GetInt64(5))), 185, 5, 1, MyFont, Brushes.Black) 'Member Name
                prnObj.PrintField(e, Trim(dtRd1.GetString(6)), 100, 5, 1, MyFont, Brushes.Black)  'Issued By

                prnObj.NewLine(5)
                STot1 = STot1 + 1
                ' After NewLine the row printer's current line becomes the page y position used
                ' for the overflow test and the footer.
                YCo_ordinate = prnObj.CurLine
                ' Breaks when another row would cross the bottom margin. For example, with a
                ' bottom of 1020 and a row height of 15, a row ending at y=1010 triggers a new
                ' page, because 1010+15=1025. The reader stays on the next unread row for the
                ' following call.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    Exit Sub
                End If
            Loop
        ElseIf rdbIssuedJournalReport.Checked = True Then
            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
            Do While dtRd1.Read
                fnt = getFont(getPrintLangJournal(dtRd1.GetString(1), dtRd1.GetDateTime(2), dtRd1.GetInt16(3)), 1, False)

                prnObj.PrintField(e, dtRd1.GetInt16(3), 30, 5, 1, MyFont, Brushes.Black) 'SL Number
                prnObj.PrintField(e, Trim(dtRd1.GetString(1)), 170, 5, 1, fnt, Brushes.Black)  'Title
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(2), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(0), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)  'Issued date
                prnObj.PrintField(e, Trim(dtRd1.GetString(4)) & "/" & dtRd1.GetInt64(5), 105, 5, 1, MyFont, Brushes.Black)  'Member ID
                prnObj.PrintField(e, Trim(GetMemberNameToID(dtRd1.GetString(4), dtRd1.GetInt64(5))), 185, 5, 1, MyFont, Brushes.Black) 'Member Name
                prnObj.PrintField(e, Trim(dtRd1.GetString(6)), 100, 5, 1, MyFont, Brushes.Black)  'Issued By

                prnObj.NewLine(5)
                STot1 = STot1 + 1
                YCo_ordinate = prnObj.CurLine
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    Exit Sub
                End If
            Loop
        ElseIf rdbIssuedNewspaperReport.Checked = True Then
            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
            Do While dtRd1.Read
                fnt = getFont(getPrintLangNewsPaper(dtRd1.GetString(1), dtRd1.GetDateTime(2), dtRd1.GetInt16(3)), 1, False)

                prnObj.PrintField(e, dtRd1.GetInt16(3), 30, 5, 1, MyFont, Brushes.Black) 'SL Number
                prnObj.PrintField(e, Trim(dtRd1.GetString(1)), 170, 5, 1, fnt, Brushes.Black)  'Title
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(2), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(0), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)  'Issued date
                prnObj.PrintField(e, Trim(dtRd1.GetString(4)) & "/" & dtRd1.GetInt64(5), 105, 5, 1, MyFont, Brushes.Black)  'Member ID
                prnObj.PrintField(e, Trim(GetMemberNameToID(dtRd1.GetString(4), dtRd1.GetInt64(5))), 185, 5, 1, MyFont, Brushes.Black) 'Member Name
                prnObj.PrintField(e, Trim(dtRd1.GetString(6)), 100, 5, 1, MyFont, Brushes.Black)  'Issued By

                prnObj.NewLine(5)
                STot1 = STot1 + 1
                YCo_ordinate = prnObj.CurLine
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    Exit Sub
                End If
            Loop
        ElseIf rdbIssuedBooksReport.Checked = True Then
            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
            Do While dtRd1.Read
                ' Column 1 is the accession number, and it is used three times: printed, passed to
                ' GetBooksDetails, and passed to the font lookup.
                prnObj.PrintField(e, dtRd1.GetInt64(1), 94, 5, 1, MyFont, Brushes.Black)
                ' The title printed two lines below is whatever strBookTitle holds after this
                ' call, since it is not read from the query.
                GetBooksDetails(dtRd1.GetInt64(1), strBookTitle)

                ' The title font is chosen per book from its accession number.
                fnt = getFont(getPrintLang(dtRd1.GetInt64(1)), 1, False)
                prnObj.PrintField(e, strBookTitle, 200, 5, 1, fnt, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(0), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Trim(dtRd1.GetString(2)) & "/" & dtRd1.GetInt64(3), 105, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Trim(GetMemberNameToID(dtRd1.GetString(2), dtRd1.GetInt64(3))), 184, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Trim(dtRd1.GetString(4)), 100, 5, 1, MyFont, Brushes.Black)

                prnObj.NewLine(5)
                STot1 = STot1 + 1
                YCo_ordinate = prnObj.CurLine
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    Exit Sub
                End If
            Loop
        End If

        ' Reached only once the reader has no more rows, so the totals and footer appear only on
        ' the last page.
        e.Graphics.DrawString("=============================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
        MyTempFont = Nothing
        ' The temporary font is rebuilt as 12-pixel bold for the total line, replacing the
        ' 18-pixel heading font.
        MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)
        If rdbIssuedMagazinesReport.Checked = True Then
            ' IIf shows "NIL" for zero rows, or else the count: 45 printed rows give "Total Issued
            ' Magazines :  45".
            e.Graphics.DrawString("Total Issued Magazines :  " & IIf(STot1 = 0, "NIL", STot1), MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
        ElseIf rdbIssuedJournalReport.Checked = True Then
            e.Graphics.DrawString("Total Issued Journals  :  " & IIf(STot1 = 0, "NIL", STot1), MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
        ElseIf rdbIssuedNewspaperReport.Checked = True Then
            e.Graphics.DrawString("Total Issued Newspaper :  " & IIf(STot1 = 0, "NIL", STot1), MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
        ElseIf rdbIssuedBooksReport.Checked = True Then
            e.Graphics.DrawString("Total Issued Books :  " & IIf(STot1 = 0, "NIL", STot1), MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
        End If
        YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("=============================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        ' The closing line joins the organisation name and two address lines, separated by commas.
        e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        ' Flags are reset so that a later run of the same document, such as printing from the
        ' preview, starts again with the permission check, a fresh query and page 1.
        IsReportHeader = True
        IsPageHeader = True
        cmd1 = Nothing
        dtRd1 = Nothing
        ' The connection is closed only here, after the reader is finished, because earlier pages
        ' still needed it open.
        MyConnG.Close()
    End Sub

#End Region

#Region "Setting and Printing Starts Here"
    ''' <summary>
    ''' Prepares flags, alignments and page settings, then either shows the preview dialog or prints
    ''' directly; both raise PD_PrintPage for each page.
    ''' </summary>
    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center


        ' Left and top margins come from stored settings written by cmdSave_Click under the same
        ' keys.
        PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_RP1_LM", "**")
        PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_RP1_TM", "**")
        ' The bottom margin is fixed at 80, and it sets e.MarginBounds.Bottom, which the row loops
        ' test against.
        PD.DefaultPageSettings.Margins.Bottom = 80
        ' PaperSize uses hundredths of an inch, so a width of 850 is 8.5 inches; the length comes
        ' from the stored page-length setting.
        PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("FullPage", 850, GetEnvironment("PR_RP1_PL", "**"))

        PP.Document = PD
        ''Here we will set the Report for Preview
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            ' G__SHOWPRINTPREVIEW = "Y" chooses the preview; any other value sends the document
            ' straight to the printer.
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

    ''' <summary>
    ''' Enlarges the form and loads the three stored page settings into their text boxes. The button
    ''' stays disabled until cmdSave_Click restores it.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Me.Height = 535
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_RP1_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_RP1_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_RP1_PL", "**")
    End Sub

    ''' <summary>
    ''' Clamps and stores the page settings, then shrinks the form back and re-enables Setup.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The text is compared as a number. A top margin of 200 is cut to 150, and a page length
        ' of 400 is raised to 550.
        If Trim(txtTopMargin.Text) <> "" AndAlso txtTopMargin.Text > 150 Then txtTopMargin.Text = 150
        If Trim(txtPageLength.Text) <> "" AndAlso txtPageLength.Text < 550 Then txtPageLength.Text = 550
        ' An empty box leaves its stored value unchanged.
        If Trim(txtTopMargin.Text) <> "" Then
            SetEnvironment("PR_RP1_TM", Trim(txtTopMargin.Text), "**")
        End If
        If Trim(txtLeftMargin.Text) <> "" Then
            SetEnvironment("PR_RP1_LM", Trim(txtLeftMargin.Text), "**")
        End If
        If Trim(txtPageLength.Text) <> "" Then
            SetEnvironment("PR_RP1_PL", Trim(txtPageLength.Text), "**")
        End If
        Me.Height = 345
        cmdSetup.Enabled = True
    End Sub
    'Following Code has for Validating Input to Page Setting With Specified
    'Data Type.

    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress
        ' GetDigit receives the key code together with the current text; if the key ends up as 0,
        ' the key press is suppressed. The page-length and top-margin boxes repeat the same
        ' pattern.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtLeftMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtPageLength.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtTopMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

End Class
