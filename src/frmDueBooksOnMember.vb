' Shows one member's details and prints a paged report of everything the member still has out:
' books, then magazines, journals and newspapers, followed by a closing line with the company name
' and address. Choosing a member type and typing an ID loads the member's name, father's name,
' branch and contacts, and Show will not print until that lookup has filled the name. PrintReport
' sets up the page and passes the document to a preview or the printer. PD_PrintPage is then
' called once per sheet and resumes where it stopped, using the RepSection number, the header
' flags, the open reader dtRd1 and the running Y position, all kept in fields between calls. A
' setup panel reads and stores the top margin, left margin and page length that PrintReport
' applies.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports DatabaseLibrary

Public Class frmDueBooksOnMember
    ''' <summary>
    ''' Running row number printed in the first column; each section starts it again at 1.
    ''' </summary>
    Private SrNo As Integer
    ''' <summary>
    ''' Holds the display, print and duplicate-print rights that PD_PrintPage checks on every sheet
    ''' while it is in the books section.
    ''' </summary>
    Private Perm As PermissionOnCCC = New PermissionOnCCC(910)
    ''' <summary>
    ''' PD_PrintPage starts this at the current Y with StartPrintFrom, writes each row's cells with
    ''' PrintField, moves down with NewLine and reads the new Y back from CurLine.
    ''' </summary>
    Private prnObj As CommonLibrary.PrintReport = New CommonLibrary.PrintReport

#Region " Declarations "

    ''' <summary>
    ''' Page number shown in each section heading; set to 1 with the report header and raised at
    ''' every page break.
    ''' </summary>
    Private Page As Long

    Private MyFont As Font

    Private MyTempFont As Font

    ''' <summary>
    ''' IsReportHeader means the current section has not yet opened its query (and, for the books
    ''' section, not yet drawn the report title). IsPageHeader means the section's column headings
    ''' must be drawn at the current Y. Both are set True again when a section ends and when the run
    ''' finishes.
    ''' </summary>
    Private IsReportHeader, IsPageHeader As Boolean

    Private IsReportFooter, IsPageFooter As Boolean

    Private LinePerPage As Single

    ''' <summary>
    ''' Y position for the next line. It is kept between PrintPage calls, so a following section can
    ''' continue below the previous one on the same sheet.
    ''' </summary>
    Private YCo_ordinate As Single

    Private LeftMarg As Single

    Private RightMarg As Single

    ''' <summary>
    ''' Height of one 12-pixel Verdana line, used to decide whether another row, or a section's
    ''' headings, still fit above the bottom margin.
    ''' </summary>
    Private HeightOfNextLine As Single

    Private LeftAline As StringFormat = New StringFormat

    Private CenterAline As StringFormat = New StringFormat

    Private RightAline As StringFormat = New StringFormat

    ''' <summary>
    ''' Which part PD_PrintPage is printing: 1 books, 2 magazines, 3 journals, 4 newspapers, 5 only
    ''' the closing line. It moves forward as each section's reader runs dry and is set back to 1 at
    ''' the end, so the next run starts over.
    ''' </summary>
    Private RepSection As Byte

    ''' <summary>
    ''' Connection shared across PrintPage calls; it has to stay open while dtRd1 is still being
    ''' read over several sheets.
    ''' </summary>
    Private MyConnG As Object = New OleDbConnection

#End Region

#Region " Global Variables "
    ''' <summary>
    ''' Extra SQL text appended after the fixed filters of every section query.
    ''' </summary>
    Private strCond As String
    Private strFixCond As String
    Private fnt As Font
    Private cmd1 As OleDbCommand
    ''' <summary>
    ''' Reader for the current section. Because it is a field, it keeps its position between sheets,
    ''' so a page break loses no row.
    ''' </summary>
    Private dtRd1 As OleDbDataReader
#End Region

#Region " Code For Printing "

    ''' <summary>
    ''' Draws one sheet. The section blocks run in order inside one call, so when one section's
    ''' reader runs dry the next section starts on the same sheet. Any block can end the call early
    ''' with HasMorePages set, and the next call re-enters that same block because RepSection, the
    ''' flags and dtRd1 are left as they were.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        MatchPrinterUnits(PD, e)

        If RepSection = 1 Then
            ' All three rights must be "Y". A refusal exits without setting HasMorePages, so the
            ' print job ends after this sheet and the footer is never drawn.
            If Perm.Display <> "Y" Then
                MsgBox("You are not authorised to show this report.", MsgBoxStyle.Information) : Exit Sub
            End If

            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information) : Exit Sub
            End If

            If Perm.PrintDuplicate <> "Y" Then
                MsgBox("You are not authorised to print duplicate copy of this report.", MsgBoxStyle.Information) : Exit Sub
            End If

            If IsReportHeader = True Then
                ' A run that threw part way leaves the connection open, so it is closed first.
                MyConnG.Close()
                MyConnG.ConnectionString = DatabaseLibrary.ConString
                MyConnG.Open()

                ' OleDb ? markers are positional, so the MemberType parameter must be added before
                ' MemberID. IsReturned<>'Y' keeps only items still out, and the join on
                ' AccessionNo brings in title and author.
                cmd1 = New OleDbCommand("Select L_IssueReturnRegister.AccessionNo,Title,Author,IssuedDate,ForDays From L_IssueReturnRegister," & _
                    "L_AccessionRegister Where IsReturned<>'Y' And MemberType=? And MemberID=? And L_IssueReturnRegister.AccessionNo = L_AccessionRegister.AccessionNo  " & strFixCond & strCond, MyConnG)

                cmd1.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                cmd1.Parameters.Add(New OleDbParameter("@MemberID", txtMemberId.Text))

                dtRd1 = cmd1.ExecuteReader()

                MyFont = Nothing
                ' HeightOfNextLine is measured once here from the body font and reused for every
                ' fit test in the later sections.
                MyFont = New Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)

                YCo_ordinate = e.MarginBounds.Top
                LeftMarg = e.MarginBounds.Left
                ' Page and SrNo are reset only together with the report header, which is drawn
                ' once per run on the first sheet.
                Page = 1
                SrNo = 1

                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", 18, FontStyle.Regular, GraphicsUnit.Pixel)
                ' The title is centred in a 700-wide box starting at the left margin; the rules
                ' and labels below use fixed offsets from LeftMarg.
                e.Graphics.DrawString("Due Books On Member", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("As On : " & Format(GetServerDateTime, "dd-MMM-yyyy hh:mm:ss"), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' Member details go two label/value pairs per line: labels at 0 and 400, values at
                ' 155 and 505 from the left margin. The values are copied from the form's boxes as
                ' they stand, not read again from the database.
                e.Graphics.DrawString("Member Type", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(": " & cmbMemberType.Text, MyFont, Brushes.Black, LeftMarg + 155, YCo_ordinate)
                e.Graphics.DrawString("Member ID", MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
                e.Graphics.DrawString(": " & txtMemberId.Text, MyFont, Brushes.Black, LeftMarg + 505, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Member Name", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(": " & txtMemberName.Text, MyFont, Brushes.Black, LeftMarg + 155, YCo_ordinate)
                e.Graphics.DrawString("Father's Name", MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
                e.Graphics.DrawString(": " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg + 505, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Branch", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString(": " & txtBranch.Text, MyFont, Brushes.Black, LeftMarg + 155, YCo_ordinate)
                e.Graphics.DrawString("Contact Nos", MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)
                e.Graphics.DrawString(": " & txtContacts.Text, MyFont, Brushes.Black, LeftMarg + 505, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsReportHeader = False
            End If

            ' Drawn on the first sheet of the section and again after each page break, because the
            ' break sets IsPageHeader back to True.
            If IsPageHeader = True Then
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)

                e.Graphics.DrawString("Due Books Details :-", MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
                ' The page number sits 660 to the right of the margin on the heading line.
                e.Graphics.DrawString("Page : " & Page, MyFont, Brushes.Black, LeftMarg + 660, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("|Sr.No. |Accession No.   |Book's Title                                     |Author's name                 |Issued Date  |Due Date     |", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            ' Rows start 5 to the right of the margin, at the Y left by the headings.
            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

            ' Each call picks up the reader at the row after the last one printed.
            While dtRd1.Read
                prnObj.PrintField(e, SrNo, 45, 5, 1, MyFont, Brushes.Black)
                ' Column 0 is read as a 64-bit integer and ForDays as a 16-bit one; the typed
                ' getters expect the columns to hold those types.
                prnObj.PrintField(e, dtRd1.GetInt64(0), 103, 5, 1, MyFont, Brushes.Black)
                ' Title and author are drawn in a font chosen per row from the accession number's
                ' print language; the other cells keep MyFont.
                fnt = DatabaseLibrary.getFont(getPrintLang(dtRd1.GetInt64(0)), 1, False)
                prnObj.PrintField(e, dtRd1.GetString(1), 227, 5, 1, fnt, Brushes.Black)
                prnObj.PrintField(e, dtRd1.GetString(2), 166, 5, 1, fnt, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(3), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)
                ' The due date is IssuedDate plus ForDays days; for example, ForDays 14 prints the
                ' date two weeks after issue.
                prnObj.PrintField(e, Format(DateAdd(DateInterval.Day, dtRd1.GetInt16(4), dtRd1.GetDateTime(3)), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)

                prnObj.NewLine(5)
                SrNo = SrNo + 1

                ' CurLine already includes the NewLine above, so the fit test uses the Y below the
                ' row just printed.
                YCo_ordinate = prnObj.CurLine

                ' Breaks when one more line would pass the bottom margin. The row just read is
                ' already printed, so the next sheet resumes with the following row, under fresh
                ' page headings.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True

                    YCo_ordinate = e.MarginBounds.Top

                    Page = Page + 1

                    Exit Sub
                End If
            End While

            ' Closing rule under the section's last row.
            e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)


            ' These flags let the next section open its own query and draw its own headings. The
            ' next section then continues on this same sheet, below the closing rule, when there is
            ' room for its headings and a first row.
            IsReportHeader = True
            IsPageHeader = True

            ' The reader and the connection are released before moving on, because the next
            ' section opens the same connection for its own query, and an OleDbConnection cannot
            ' be opened while it is already open.
            cmd1 = Nothing
            dtRd1 = Nothing
            MyConnG.Close()
            RepSection = 2
        End If

        ' Reached in the same call right after the books finish, or at the start of a later sheet
        ' when the previous sheet was full.
        If RepSection = 2 Then

            ' A section starts on the next sheet unless its headings and a first row fit above
            ' the bottom margin.
            If IsReportHeader = True And YCo_ordinate + 5 * HeightOfNextLine > e.MarginBounds.Bottom Then
                ' The next sheet re-enters here with IsReportHeader still True, so the query and
                ' headings start at the top of that sheet.
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If

            If IsReportHeader = True Then
                ' Opening again works because the books section closed MyConnG before setting
                ' RepSection to 2.
                MyConnG.ConnectionString = DatabaseLibrary.ConString
                MyConnG.Open()

                ' Magazines need no join; title and copy number come straight from the issue
                ' table. The parameters keep the same MemberType-then-MemberID order.
                cmd1 = New OleDbCommand("Select  PublishDate,Title,SameCopyID,IssuedDate,ForDays From L_MagazineIssueReturn " & _
                    "Where IsReturned<>'Y' And MemberType=? And MemberID=? " & strFixCond & strCond, MyConnG)

                cmd1.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                cmd1.Parameters.Add(New OleDbParameter("@MemberID", txtMemberId.Text))

                dtRd1 = cmd1.ExecuteReader()

                ' Page is not reset here, so numbering carries on from the books section.
                SrNo = 1
                IsReportHeader = False
            End If

            If IsPageHeader = True Then
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)

                e.Graphics.DrawString("Due Magazine Details :-", MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Page : " & Page, MyFont, Brushes.Black, LeftMarg + 660, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("|Sr.No. |Publish Date    |Magazine Title                                                                         |Issued Date  |Due Date     |", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

            While dtRd1.Read
                ' The title font is looked up from the title, publish date and copy number
                ' together.
                fnt = DatabaseLibrary.getFont(getPrintLangMagazin(dtRd1.GetString(1), dtRd1.GetDateTime(0), dtRd1.GetInt16(2)), 1, False)
                ' Cells are printed in the order publish date, copy ID, title, issued date, due
                ' date, which differs from the query's column order.
                prnObj.PrintField(e, SrNo, 47, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(0), "dd-MMM-yyyy"), 97, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, dtRd1.GetInt16(2), 30, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Trim(dtRd1.GetString(1)), 370, 5, 1, fnt, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(3), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)
                ' Due date again: IssuedDate plus ForDays days.
                prnObj.PrintField(e, Format(DateAdd(DateInterval.Day, dtRd1.GetInt16(4), dtRd1.GetDateTime(3)), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)

                prnObj.NewLine(5)
                SrNo = SrNo + 1

                YCo_ordinate = prnObj.CurLine

                ' Same page-break rule as the books rows: the next sheet redraws the magazine
                ' headings and continues with the next row.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True

                    YCo_ordinate = e.MarginBounds.Top

                    Page = Page + 1

                    Exit Sub
                End If
            End While

            e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)


            ' Flags are set so the journal section opens its own query and draws its own headings.
            IsReportHeader = True
            IsPageHeader = True

            cmd1 = Nothing
            dtRd1 = Nothing
            MyConnG.Close()
            RepSection = 3
        End If

        ' Journals repeat the magazine layout against L_JournalIssueReturn, with the same fit test
        ' before the query is opened.
        If RepSection = 3 Then
            If IsReportHeader = True And YCo_ordinate + 5 * HeightOfNextLine > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
            If IsReportHeader = True Then
                MyConnG.ConnectionString = DatabaseLibrary.ConString
                MyConnG.Open()

                ' Same filters and parameter order as the magazine query.
                cmd1 = New OleDbCommand("Select  PublishDate,Title,SameCopyID,IssuedDate,ForDays From L_JournalIssueReturn " & _
                    "Where IsReturned<>'Y' And MemberType=? And MemberID=? " & strFixCond & strCond, MyConnG)

                cmd1.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                cmd1.Parameters.Add(New OleDbParameter("@MemberID", txtMemberId.Text))

                dtRd1 = cmd1.ExecuteReader()

                SrNo = 1
                IsReportHeader = False
            End If

            If IsPageHeader = True Then
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)

                e.Graphics.DrawString("Due Journal Details :-", MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Page : " & Page, MyFont, Brushes.Black, LeftMarg + 660, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("|Sr.No. |Publish Date    |Journal  Title                                                                           |Issued Date  |Due Date     |", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

            While dtRd1.Read
                ' The title font comes from title, publish date and copy number, as for magazines.
                fnt = DatabaseLibrary.getFont(getPrintLangJournal(dtRd1.GetString(1), dtRd1.GetDateTime(0), dtRd1.GetInt16(2)), 1, False)
                prnObj.PrintField(e, SrNo, 47, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(0), "dd-MMM-yyyy"), 97, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, dtRd1.GetInt16(2), 30, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Trim(dtRd1.GetString(1)), 370, 5, 1, fnt, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(3), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Format(DateAdd(DateInterval.Day, dtRd1.GetInt16(4), dtRd1.GetDateTime(3)), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)

                prnObj.NewLine(5)
                SrNo = SrNo + 1

                YCo_ordinate = prnObj.CurLine

                ' Page break rule as in the other sections.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True

                    YCo_ordinate = e.MarginBounds.Top

                    Page = Page + 1

                    Exit Sub
                End If
            End While

            e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            IsReportHeader = True
            IsPageHeader = True

            cmd1 = Nothing
            dtRd1 = Nothing
            MyConnG.Close()

            ' Moves on to newspapers once every journal row has been printed.
            RepSection = 4
        End If

        ' Newspapers follow the same pattern, taking the title from NewspaperName in
        ' L_NewspaperIssueReturn.
        If RepSection = 4 Then
            If IsReportHeader = True And YCo_ordinate + 5 * HeightOfNextLine > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                Exit Sub
            End If
            If IsReportHeader = True Then
                MyConnG.ConnectionString = DatabaseLibrary.ConString
                MyConnG.Open()

                cmd1 = New OleDbCommand("Select  PublishDate,NewspaperName,SameCopyID,IssuedDate,ForDays From L_NewspaperIssueReturn " & _
                    "Where IsReturned<>'Y' And MemberType=? And MemberID=? " & strFixCond & strCond, MyConnG)

                cmd1.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                cmd1.Parameters.Add(New OleDbParameter("@MemberID", txtMemberId.Text))

                dtRd1 = cmd1.ExecuteReader()

                SrNo = 1
                IsReportHeader = False
            End If

            If IsPageHeader = True Then
                MyTempFont = Nothing
                MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)

                e.Graphics.DrawString("Due Newspaper Details :-", MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Page : " & Page, MyFont, Brushes.Black, LeftMarg + 660, YCo_ordinate)

                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("|Sr.No. |Publish Date    |Newspaper Title                                                                      |Issued Date  |Due Date     |", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

            While dtRd1.Read
                ' The font comes from name, publish date and copy number, matching the other
                ' periodical sections.
                fnt = DatabaseLibrary.getFont(getPrintLangNewsPaper(dtRd1.GetString(1), dtRd1.GetDateTime(0), dtRd1.GetInt16(2)), 1, False)

                prnObj.PrintField(e, SrNo, 47, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(0), "dd-MMM-yyyy"), 97, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, dtRd1.GetInt16(2), 30, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Trim(dtRd1.GetString(1)), 370, 5, 1, fnt, Brushes.Black)
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(3), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, Format(DateAdd(DateInterval.Day, dtRd1.GetInt16(4), dtRd1.GetDateTime(3)), "dd-MMM-yyyy"), 90, 5, 1, MyFont, Brushes.Black)

                prnObj.NewLine(5)
                SrNo = SrNo + 1

                YCo_ordinate = prnObj.CurLine

                ' Same page-break rule; the next sheet re-enters with IsPageHeader True.
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True

                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1

                    Exit Sub
                End If
            End While

            e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)


            IsReportHeader = True
            IsPageHeader = True

            ' MyConnG is left for the Close at the end of the method.
            cmd1 = Nothing
            dtRd1 = Nothing

            ' RepSection 5 means every section is done; only the footer below remains.
            RepSection = 5
        End If

        ' Footer with the company name and two address lines, drawn right after the last section's
        ' closing rule on the final sheet. HasMorePages stays False on this path, so printing ends
        ' here.
        e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        ' Resetting the flags and RepSection lets the same form print again from the books
        ' section, for example when printing from a preview that has already run through the
        ' pages.
        IsReportHeader = True
        IsPageHeader = True

        cmd1 = Nothing
        dtRd1 = Nothing

        RepSection = 1
        MyConnG.Close()
    End Sub

    ''' <summary>
    ''' Prepares the flags and page settings for a fresh run, then either shows the preview, which
    ''' drives PD_PrintPage for display, or prints directly, depending on G__SHOWPRINTPREVIEW.
    ''' </summary>
    Private Sub PrintReport()

        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        RepSection = 1

        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far

        PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_RP2_LM", "**")   ' Very Imp otherwise it give some defult space And print will Miss Match 
        PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_RP2_TM", "**")    ' Very Imp otherwise it give some defult space And print will Miss Match 
        ' The bottom margin is fixed at 100, while top and left come from the setup values. The
        ' fit tests in PD_PrintPage compare against MarginBounds.Bottom, which this margin sets.
        PD.DefaultPageSettings.Margins.Bottom = 100

        ' Paper width is fixed at 850 hundredths of an inch. The length comes from the stored
        ' page-length setting, which cmdSave keeps at 550 or more.
        PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("FullPage", 850, GetEnvironment("PR_RP2_PL", "**"))
        PP.Document = PD

        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

#End Region

#Region " Setup For Margine Of Printing Paper "
    ''' <summary>
    ''' Grows the form to 535 and disables Setup, then loads the three stored settings into the
    ''' boxes for editing; cmdSave_Click reverses this.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Me.Height = 535
        cmdSetup.Enabled = False

        txtTopMargin.Text = GetEnvironment("PR_RP2_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_RP2_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_RP2_PL", "**")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The box text is compared as a number: a top margin of 200 is saved as 150, and a page
        ' length of 400 as 550. An empty box skips both the limit and the save, leaving the stored
        ' value unchanged.
        If Trim(txtTopMargin.Text) <> "" AndAlso txtTopMargin.Text > 150 Then
            txtTopMargin.Text = 150
        End If

        If Trim(txtPageLength.Text) <> "" AndAlso txtPageLength.Text < 550 Then
            txtPageLength.Text = 550
        End If

        If Trim(txtTopMargin.Text) <> "" Then
            SetEnvironment("PR_RP2_TM", Trim(txtTopMargin.Text), "**", "")
        End If

        If Trim(txtLeftMargin.Text) <> "" Then
            SetEnvironment("PR_RP2_LM", Trim(txtLeftMargin.Text), "**", "")
        End If

        If Trim(txtPageLength.Text) <> "" Then
            SetEnvironment("PR_RP2_PL", Trim(txtPageLength.Text), "**", "")
        End If

        Me.Height = 345
        cmdSetup.Enabled = True
    End Sub

    ''' <summary>
    ''' Each key goes through GetDigit in unsigned-integer mode, and the key is dropped when
    ''' GetDigit leaves KeyAscii at 0.
    ''' </summary>
    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtLeftMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as the left margin box.
    ''' </summary>
    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtPageLength.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as the left margin box.
    ''' </summary>
    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtTopMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' KeyData divided by &amp;H10000 gives the modifier bits: 1 for Shift, 2 for Ctrl, 4 for Alt.
    ''' Ctrl+F (KeyData &amp;H20046) gives 2, so only Ctrl+F without Shift or Alt, pressed in the
    ''' member ID box, opens the member search for the chosen type.
    ''' </summary>
    Private Sub frmDueBooksOnMember_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short, Shift As Short
        KeyCode = e.KeyCode
        Shift = e.KeyData \ &H10000

        If KeyCode = Asc("F") And Shift = 2 And Me.ActiveControl.Name = txtMemberId.Name Then
            ShowFindAndSetMemberID(txtMemberId, cmbMemberType.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills the member type list from L_MemberType on its own connection, which is closed before
    ''' the form is used.
    ''' </summary>
    Private Sub frmDueBooksOnMember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader

        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = DatabaseLibrary.ConString
        Con.Open()

        Me.MdiParent = My.Forms.MDIParent1

        cmd = New OleDbCommand("Select MemberType From L_MemberType", Con)

        dtRd = cmd.ExecuteReader
        While dtRd.Read
            cmbMemberType.Items.Add(Trim(dtRd.GetString(0)))
        End While
        cmd = Nothing
        dtRd = Nothing

        ' The first type is selected only when the list is not empty. G__tmpMemberType is applied
        ' last, so its value is the one shown.
        If cmbMemberType.Items.Count > 0 Then
            cmbMemberType.Text = cmbMemberType.Items(0)
        End If
        cmbMemberType.Text = G__tmpMemberType
        Con.Close()
    End Sub

    ''' <summary>
    ''' Esc closes the form, and Enter is sent on as Tab so it moves to the next field.
    ''' </summary>
    Private Sub frmDueBooksOnMember_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 27 Then
            ExitPoint()
        ElseIf KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only a non-empty numeric ID is looked up. Anything else clears the detail boxes, and
    ''' cmdShow_Click then refuses to print.
    ''' </summary>
    Private Sub txtMemberId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberId.LostFocus
        If Trim(txtMemberId.Text) <> "" AndAlso IsNumeric(txtMemberId.Text) Then
            PrintMemberInfo(cmbMemberType.Text, txtMemberId.Text)
        Else
            txtMemberName.Text = ""
            txtFatherName.Text = ""
            txtBranch.Text = ""
            txtContacts.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Loads one member into the detail boxes. MemberID is a Long, so the numeric text from the box
    ''' is converted on the call.
    ''' </summary>
    Private Sub PrintMemberInfo(ByVal MemberType As String, ByVal MemberID As Long)

        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader

        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = DatabaseLibrary.ConString
        Con.open()

        cmd = New OleDbCommand("Select MemberName,FatherName,Branch,Contact_No1,Contact_No2 From " & _
            " L_Members Where MemberType=? And MemberID=?", Con)

        cmd.Parameters.Add(New OleDbParameter("@MemberType", Trim(MemberType)))
        cmd.Parameters.Add(New OleDbParameter("@MemberID", MemberID))

        dtRd = cmd.ExecuteReader

        ' When no member matches, the boxes are cleared, so an unknown ID leaves the name empty.
        If dtRd.Read Then
            cmbMemberType.Text = Trim(MemberType)
            txtMemberId.Text = MemberID
            txtMemberName.Text = dtRd.GetString(0)
            txtFatherName.Text = dtRd.GetString(1)
            txtBranch.Text = dtRd.GetString(2)
            ' The two contact numbers are joined with ", " only when the second is non-empty: "A"
            ' and "" give "A", while "A" and "B" give "A, B".
            txtContacts.Text = Trim(dtRd.GetString(3)) & IIf(Trim(dtRd.GetString(4)) = "", "", ", ") & Trim(dtRd.GetString(4))
        Else
            txtMemberName.Text = ""
            txtFatherName.Text = ""
            txtBranch.Text = ""
            txtContacts.Text = ""
        End If
        cmd = Nothing
        dtRd = Nothing
        Con.Close()
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' A blank member name means the ID lookup failed or was never run.
    ''' </summary>
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click

        If Trim(txtMemberName.Text) = "" Then
            MsgBox("Wrong Member ID.", MsgBoxStyle.Critical)
            txtMemberId.Focus()
            Exit Sub
        End If

        PrintReport()
    End Sub

End Class
