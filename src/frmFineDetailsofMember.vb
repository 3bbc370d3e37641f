' Shows a library member's details and prints a paged fine statement for that member. Typing an ID
' fills the name, father's name, branch and contact boxes from L_Members. Show repeats that lookup
' and, if a name was found, PrintReport resets the print state and starts the document.
' PD_PrintPage then runs once per page and keeps its connection, reader, section number, header
' flags, page count, Y position and running totals in form fields between calls. Section 1 lists
' late fines, section 2 lists fine payments, and the last page prints the balance owed and resets
' the state for the next run.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class frmFineDetailsofMember
    ''' <summary>
    ''' Running money totals for one report run. The balance owed is OpBalFine + TotFine -
    ''' TotSubmitedFine, worked out once both sections are done.
    ''' </summary>
    Dim OpBalFine, TotFine, TotSubmitedFine, TotDueFine As Double
    ''' <summary>
    ''' Its Display, Print and PrintDuplicate values must each be "Y" before any section 1 page is
    ''' drawn.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(920)
    Dim prnObj As New CommonLibrary.PrintReport
    ''' <summary>
    ''' Page number shown in each section heading. It is set to 1 by the report header and goes up
    ''' by one at each page break.
    ''' </summary>
    Dim Page As Long
    Dim MyFont, MyTempFont As Font
    ''' <summary>
    ''' Header flags tell PD_PrintPage whether to open a query (report header) or draw column
    ''' headings (page header) on this call. Only IsReportHeader and IsPageHeader are tested.
    ''' </summary>
    Dim IsReportHeader, IsPageHeader, IsReportFooter, IsPageFooter As Boolean
    Dim LinePerPage As Single
    ''' <summary>
    ''' Y position of the next line to draw. It carries over from one section to the next on the
    ''' same page and goes back to the top margin after a page break.
    ''' </summary>
    Dim YCo_ordinate As Single
    Dim LeftMarg, RightMarg, HeightOfNextLine As Single
    ''' <summary>
    ''' Alignment formats for text drawn in rectangles. They are set in PrintReport before printing
    ''' starts.
    ''' </summary>
    Dim LeftAline, CenterAline, RightAline As New StringFormat
    ''' <summary>
    ''' Report section to print: 1 is fine charges and 2 is fine submissions. The code sets it to 3
    ''' once section 2 ends, and back to 1 after the last page.
    ''' </summary>
    Dim RepSection As Byte
    ''' <summary>
    ''' Connection shared by every PrintPage call, so an open reader survives from one page to the
    ''' next. Load and PrintMemberInfo use their own local connections.
    ''' </summary>
    Dim MyConnG As Object = New OleDbConnection
    Dim strCond, strFixCond As String
    Dim fnt As Font
    ''' <summary>
    ''' Command and reader for the current section. They stay open across page breaks so the next
    ''' page goes on from the next unread row.
    ''' </summary>
    Dim cmd1 As OleDbCommand
    Dim dtRd1 As OleDbDataReader

    Private Sub frmFineDetailsofMember_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' KeyData holds the modifier bits above bit 16 (Shift 1, Ctrl 2, Alt 4), so dividing by
        ' &H10000 leaves them alone. A value of 2 means only Ctrl is held.
        Dim Shift As Short = e.KeyData \ &H10000
        ' Ctrl+F opens the member lookup helper, but only while the member ID box has focus.
        ' Ctrl+Shift+F gives 3 and is ignored.
        If KeyCode = System.Windows.Forms.Keys.F And Shift = 2 And Me.ActiveControl.Name = txtMemberId.Name Then
            ModuleLinkLibrary.ShowFindAndSetMemberID(txtMemberId, cmbMemberType.Text)
        End If
    End Sub

    Private Sub frmFineDetailsofMember_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A local connection that hides the class-level one. The print handler's connection is not
        ' touched here.
        Dim MyConnG As Object = New OleDbConnection
        Dim Cmd1 As OleDbCommand
        Dim Dtrd1 As OleDbDataReader
        MyConnG.ConnectionString = ConString
        MyConnG.Open()
        Me.MdiParent = MDIParent1
        '================ Fill Combo =====================
        Cmd1 = New OleDbCommand("Select MemberType From L_MemberType", MyConnG)
        Dtrd1 = Cmd1.ExecuteReader
        While Dtrd1.Read
            With cmbMemberType
                .Items.Add(Trim(Dtrd1.GetString(0)))
            End With
        End While
        Cmd1 = Nothing
        Dtrd1 = Nothing

        ' Picks the first member type, but the next line replaces it with the global member type
        ' whatever the first item was.
        If cmbMemberType.Items.Count > 0 Then cmbMemberType.Text = cmbMemberType.Items.Item(0)

        cmbMemberType.Text = G__tmpMemberType

        MyConnG.Close()
    End Sub

    Private Sub frmFineDetailsofMember_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape (27) and Enter (13) as key codes match their character codes, so the character
        ' can be compared with the Keys values.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            ' If Escape key pressed then Exit from the Project
            ExitPoint()
        ElseIf KeyAscii = System.Windows.Forms.Keys.Enter Then
            ' Making enter key to TAB
            SendKeys.Send("{TAB}")
        End If
        ' A zero code would mark the key handled so it never reaches the control. Here the code is
        ' never zeroed, so each key passes through.
        e.KeyChar = Chr((KeyAscii))
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMemberId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberId.LostFocus
        ' IsNumeric accepts decimals, and CLng rounds them: "12.7" looks up member 13.
        If Trim(txtMemberId.Text) <> "" AndAlso IsNumeric(txtMemberId.Text) Then
            ' On no match the member boxes are cleared, and cmdShow_Click treats a blank name as a
            ' wrong ID.
            PrintMemberInfo(cmbMemberType.Text, CLng(txtMemberId.Text))
        Else
            txtMemberName.Text = ""
            txtFatherName.Text = ""
            txtBranch.Text = ""
            txtContacts.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Loads one member's details into the form boxes and clears them when no row matches.
    ''' </summary>
    Private Sub PrintMemberInfo(ByVal MemberType As String, ByVal MemberID As Long)
        Dim MyConnG As Object = New OleDbConnection
        Dim Cmd1 As OleDbCommand
        Dim Dtrd1 As OleDbDataReader
        MyConnG.ConnectionString = ConString
        MyConnG.open()
        Try
        ' OleDb binds "?" placeholders by position, so the parameters must be added in the same
        ' order as the placeholders. Their names are ignored.
        Cmd1 = New OleDbCommand("Select MemberName,FatherName,Branch,Contact_No1,Contact_No2 From  L_Members Where MemberType=? And MemberID=?", MyConnG)
        Cmd1.Parameters.Add(New OleDbParameter("@MemberType", Trim(MemberType)))
        Cmd1.Parameters.Add(New OleDbParameter("@MemberID", MemberID))

        Dtrd1 = Cmd1.ExecuteReader
        If Dtrd1.Read Then
            ' Writes the arguments back into the boxes, so an ID typed as "007" is shown as "7".
            cmbMemberType.Text = Trim(MemberType)
            txtMemberId.Text = MemberID
            txtMemberName.Text = Dtrd1.GetString(0)
            txtFatherName.Text = Dtrd1.GetString(1)
            txtBranch.Text = Dtrd1.GetString(2)
            ' The second number is added after a comma only if it isn't blank. "98765" and "12345"
            ' give "98765, 12345", and "98765" with a blank second number gives "98765".
            txtContacts.Text = Trim(Dtrd1.GetString(3)) & IIf(Trim(Dtrd1.GetString(4)) = "", "", ", ") & Trim(Dtrd1.GetString(4))
        Else
            txtMemberName.Text = ""
            txtFatherName.Text = ""
            txtBranch.Text = ""
            txtContacts.Text = ""
        End If
        Cmd1 = Nothing
        Dtrd1 = Nothing
        Finally
            ' Closing in Finally frees the connection even when the query or a GetString call
            ' throws.
            MyConnG.Close()
        End Try
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Runs the lookup again so the name box matches the ID now typed, whichever control had
        ' focus before the click.
        txtMemberId_LostFocus(txtMemberId, EventArgs.Empty)
        If Trim(txtMemberName.Text) = "" Then
            MsgBox("Wrong Member ID.", MsgBoxStyle.Critical)
            txtMemberId.Focus()
            Exit Sub
        End If
        ' Reached only when a member name was found, so the report never prints for an ID that
        ' doesn't match.
        PrintReport()
    End Sub

    ''' <summary>
    ''' Draws one page each time it is called. State kept in form fields decides where this page
    ''' starts. A page break sets HasMorePages and returns in the middle of a loop. Section 1 falls
    ''' through into section 2 on the same page, and section 2 falls through into the balance
    ''' footer.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        MatchPrinterUnits(PD, e)
        ' The permission checks run again on every page that starts in section 1. If any check
        ' fails, the handler returns without HasMorePages, so the document ends on that page.
        If RepSection = 1 Then
            If Perm.Display <> "Y" Then
                MsgBox("You are not authorised to show this report.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Perm.PrintDuplicate <> "Y" Then
                MsgBox("You are not authorised to print duplicate copy of this report.", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' True only at the first call of a run. It opens the fine query and draws the title
            ' block once.
            If IsReportHeader Then '================================ For Report Header Start
                ' A run that threw part way leaves the connection open, so it is closed first.
                MyConnG.Close()
                MyConnG.ConnectionString = ConString
                MyConnG.Open()

                ' Each of the four SELECTs returns the same nine columns: 0 return date, 1 title,
                ' 2 issue date, 3 loan days, 4 fine, 5 type tag, 6 accession number for books or a
                ' constant, 7 server date for books or publish date, 8 a constant for books or
                ' copy ID. Only returned items with a non-zero fine are listed. UNION merges rows
                ' that are exactly the same.
                cmd1 = New OleDbCommand("Select ReturnedDate,Rtrim(Title),IssuedDate,ForDays,LateFine, '[Book]',L_IssueReturnRegister.AccessionNo,getdate(),1 From L_IssueReturnRegister,L_AccessionRegister Where LateFine<>0 And IsReturned='Y' And MemberType=? And MemberID=? And L_IssueReturnRegister.AccessionNo = L_AccessionRegister.AccessionNo" & _
                                        " Union Select ReturnedDate,Rtrim(Title),IssuedDate,ForDays,LateFine,  '[Magazine]',1,PublishDate,SameCopyID From L_MagazineIssueReturn Where LateFine<>0 And IsReturned='Y' And MemberType=? And MemberID=?" & _
                                        " Union Select ReturnedDate,Rtrim(Title),IssuedDate,ForDays,LateFine, '[Journal]',2,PublishDate,SameCopyID From L_JournalIssueReturn Where LateFine<>0 And IsReturned='Y' And MemberType=? And MemberID=?" & _
                                        " Union Select ReturnedDate,Rtrim(NewspaperName),IssuedDate,ForDays,LateFine,'[Newspaper]',3,PublishDate,SameCopyID From L_NewspaperIssueReturn Where LateFine<>0 And IsReturned='Y' And MemberType=? And MemberID=? " & strFixCond & strCond, MyConnG)
                ' Eight parameters in placeholder order: member type then member ID for each of
                ' the four SELECTs.
                cmd1.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                cmd1.Parameters.Add(New OleDbParameter("@MemberID", txtMemberId.Text))

                cmd1.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                cmd1.Parameters.Add(New OleDbParameter("@MemberID", txtMemberId.Text))

                cmd1.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                cmd1.Parameters.Add(New OleDbParameter("@MemberID", txtMemberId.Text))

                cmd1.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                cmd1.Parameters.Add(New OleDbParameter("@MemberID", txtMemberId.Text))
                ' This reader stays open on the class connection until the section finishes,
                ' perhaps several pages later.
                dtRd1 = cmd1.ExecuteReader()

                ' Fonts are disposed and made again for each run. HeightOfNextLine from the body
                ' font is the space the page-break test keeps free.
                If MyFont IsNot Nothing Then MyFont.Dispose()
                MyFont = New Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)
                HeightOfNextLine = MyFont.GetHeight(e.Graphics)

                YCo_ordinate = e.MarginBounds.Top
                LeftMarg = e.MarginBounds.Left
                Page = 1
                'Some Initialization

                OpBalFine = 0
                ' Totals are reset here so a second print, such as from the preview window,
                ' doesn't add to the first run's figures.
                TotSubmitedFine = 0
                TotFine = 0

                '======================= Print Main Headers ================
                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Font("Verdana", 18, FontStyle.Regular, GraphicsUnit.Pixel)
                ' Centred in a 700-wide box that starts at the left margin, not across the whole
                ' page.
                e.Graphics.DrawString("Fine Details", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("As On : " & Format(GetServerDateTime(), "dd-MMM-yyyy hh:mm:ss"), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Member Type", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)       ' ======== MemberType
                e.Graphics.DrawString(": " & cmbMemberType.Text, MyFont, Brushes.Black, LeftMarg + 155, YCo_ordinate)

                e.Graphics.DrawString("Member ID", MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)       ' ======== MemberID
                e.Graphics.DrawString(": " & txtMemberId.Text, MyFont, Brushes.Black, LeftMarg + 505, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Member Name", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)       ' ======== MemberName
                e.Graphics.DrawString(": " & txtMemberName.Text, MyFont, Brushes.Black, LeftMarg + 155, YCo_ordinate)

                e.Graphics.DrawString("Father's Name", MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)       ' ======== FatherName
                e.Graphics.DrawString(": " & txtFatherName.Text, MyFont, Brushes.Black, LeftMarg + 505, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("Branch", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)       ' ======== Branch
                e.Graphics.DrawString(": " & txtBranch.Text, MyFont, Brushes.Black, LeftMarg + 155, YCo_ordinate)

                e.Graphics.DrawString("Contact Nos", MyFont, Brushes.Black, LeftMarg + 400, YCo_ordinate)       ' ======== Contacts
                e.Graphics.DrawString(": " & txtContacts.Text, MyFont, Brushes.Black, LeftMarg + 505, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                ' The opening balance is read once per run and only goes into the final balance.
                OpBalFine = FindFineOpenningBal(cmbMemberType.Text, txtMemberId.Text)

                e.Graphics.DrawString("Fine Opening Balance", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)       ' ======== Fine Opening Balance
                e.Graphics.DrawString(": " & OpBalFine, MyFont, Brushes.Black, LeftMarg + 155, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsReportHeader = False
            End If '================================ For Report Header End


            ' Column headings go at the top of the section and after each page break in it.
            If IsPageHeader Then

                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Fine Charges Details :-", MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Page : " & Page, MyFont, Brushes.Black, LeftMarg + 660, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("|Date of Fine     |Against Issued Books/Magazines/Journal/Newspaper                |       Late Days|           Amount(Rs.)|", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            ' prnObj keeps its own line cursor from here. Its CurLine is copied back into
            ' YCo_ordinate after each row.
            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
            While dtRd1.Read

                prnObj.PrintField(e, Format(dtRd1.GetDateTime(0), "dd-MMM-yyyy"), 100, 5, 1, MyFont, Brushes.Black)
                ' The type tag decides how the title's language is found: by accession number for
                ' books, or by title, publish date and copy ID for the other types. The font for
                ' the title field is then chosen from that language.
                If Trim(dtRd1.GetString(5)) = "[Book]" Then
                    fnt = getFont(getPrintLang(dtRd1.GetInt64(6)), 1, False)
                ElseIf Trim(dtRd1.GetString(5)) = "[Magazine]" Then
                    fnt = getFont(getPrintLangMagazin(dtRd1.GetString(1), dtRd1.GetDateTime(7), dtRd1.GetInt32(8)), 1, False)
                ElseIf Trim(dtRd1.GetString(5)) = "[Journal]" Then
                    fnt = getFont(getPrintLangJournal(dtRd1.GetString(1), dtRd1.GetDateTime(7), dtRd1.GetInt32(8)), 1, False)
                Else
                    fnt = getFont(getPrintLangNewsPaper(dtRd1.GetString(1), dtRd1.GetDateTime(7), dtRd1.GetInt32(8)), 1, False)
                End If

                prnObj.PrintField(e, Trim(dtRd1.GetString(5)), 100, 5, 1, MyFont, Brushes.Black)           'BookID
                prnObj.PrintField(e, Trim(dtRd1.GetString(1)), 310, 5, 1, fnt, Brushes.Black)                'Title
                ' Late days come from the issue date, return date and allowed loan days of the
                ' row.
                prnObj.PrintField(e, CalculateLateDays(dtRd1.GetDateTime(2), dtRd1.GetDateTime(0), dtRd1.GetInt16(3)), 90, 5, 3, MyFont, Brushes.Black)
                prnObj.PrintField(e, FormatNum(dtRd1.GetDouble(4), 2), 122, 5, 3, MyFont, Brushes.Black)
                prnObj.NewLine(5)

                TotFine = TotFine + dtRd1.GetDouble(4)       ' Rate

                ' After each row, breaks to a new page if one more body line would run past the
                ' bottom margin. For example, with the bottom at 1000, a line height of 15 and
                ' CurLine at 990, 1005 > 1000 breaks the page.
                YCo_ordinate = prnObj.CurLine
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True

                    ' Returning here leaves RepSection, the open reader and IsReportHeader = False
                    ' as they are, so the next call draws headings and reads on from the next row.
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    Return
                End If
            End While
            e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
            MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)

            e.Graphics.DrawString("Total Fine :", MyTempFont, Brushes.Black, LeftMarg + 540, YCo_ordinate)
            ' A total of exactly zero prints as "NIL" instead of "0.00".
            e.Graphics.DrawString(IIf(TotFine = 0, "NIL", FormatNum(TotFine, 2)), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 600, YCo_ordinate, 150, MyTempFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            ' Both flags are set again so section 2 opens its own query and draws its own
            ' headings.
            IsReportHeader = True
            IsPageHeader = True

            ' The fine reader is dropped and the shared connection closed before section 2 opens
            ' it again.
            cmd1 = Nothing
            dtRd1 = Nothing
            MyConnG.Close()

            ' The handler doesn't return here, so section 2 starts lower on the same page.
            RepSection = 2
        End If

        If RepSection = 2 Then
            ' True once per run. It starts the submission query, which then stays open across page
            ' breaks in this section.
            If IsReportHeader Then '================================ For Report Header Start
                MyConnG.ConnectionString = ConString
                MyConnG.Open()

                cmd1 = New OleDbCommand("Select ReceiptDate,ReceiptNo,UserID,FineAmount From L_FineSubmission " & _
                                         " Where MemberType=? And MemberID=? " & strFixCond & strCond, MyConnG)
                ' One placeholder pair, so only two parameters, in type-then-ID order.
                cmd1.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                cmd1.Parameters.Add(New OleDbParameter("@MemberID", txtMemberId.Text))
                dtRd1 = cmd1.ExecuteReader()

                IsReportHeader = False
            End If '================================ For Report Header End

            If IsPageHeader Then

                If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
                MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)
                e.Graphics.DrawString("Fine Submission Details :-", MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
                e.Graphics.DrawString("Page : " & Page, MyFont, Brushes.Black, LeftMarg + 660, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("|Submission Date  |Against Voucher Number                                    |User ID                           |           Amount(Rs.)|", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
                e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
                YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

                IsPageHeader = False
            End If

            ' Columns 120, 315, 160 and 130 wide: date, receipt number, user ID and amount.
            prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
            While dtRd1.Read
                prnObj.PrintField(e, Format(dtRd1.GetDateTime(0), "dd-MMM-yyyy"), 120, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, dtRd1.GetString(1), 315, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, dtRd1.GetString(2), 160, 5, 1, MyFont, Brushes.Black)
                prnObj.PrintField(e, FormatNum(dtRd1.GetDouble(3), 2), 130, 5, 3, MyFont, Brushes.Black)

                prnObj.NewLine(5)

                TotSubmitedFine = TotSubmitedFine + dtRd1.GetDouble(3)       ' Rate

                ' Same page-break rule as section 1. Returning keeps RepSection at 2 so the next
                ' page goes on with submissions.
                YCo_ordinate = prnObj.CurLine
                If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                    IsPageHeader = True

                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    Return
                End If
            End While
            ' Reached only after the last submission row, so the submitted total is final.
            e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

            If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
            MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Total Submitted Fine :", MyTempFont, Brushes.Black, LeftMarg + 459, YCo_ordinate)
            e.Graphics.DrawString(IIf(TotSubmitedFine = 0, "NIL", FormatNum(TotSubmitedFine, 2)), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 600, YCo_ordinate, 150, MyTempFont.GetHeight(e.Graphics)), RightAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            IsReportHeader = True
            IsPageHeader = True

            RepSection = 3
        End If

        ' Reached only once both sections are done on this page. For example, opening 50 plus
        ' fines 30.50 and 20 less payments of 40 gives 60.50 owed.
        TotDueFine = OpBalFine + TotFine - TotSubmitedFine

        If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
        MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)
        e.Graphics.DrawString("Total Balance Fine Amount : ", MyTempFont, Brushes.Black, LeftMarg + 421, YCo_ordinate)
        e.Graphics.DrawString(IIf(TotDueFine = 0, "NIL", FormatNum(TotDueFine, 2)), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 600, YCo_ordinate, 150, MyTempFont.GetHeight(e.Graphics)), RightAline)
        YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)


        e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        ' Footer line made from the organisation name and address globals.
        e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)

        ' Resets every flag and RepSection to 1 so a later print starts again from the title
        ' block. The preview window's own Print button relies on this.
        IsReportHeader = True
        IsPageHeader = True

        cmd1 = Nothing
        dtRd1 = Nothing

        RepSection = 1

        ' Frees the shared connection after the last page. Section 2's reader is not used again.
        MyConnG.Close()
    End Sub

    ''' <summary>
    ''' Sets up the first-page state, page geometry and output path, then starts the document. Each
    ''' page is drawn by PD_PrintPage.
    ''' </summary>
    Private Sub PrintReport()
        ' These must be set before printing because PD_PrintPage reads them on its first call.
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False
        RepSection = 1

        LeftAline.Alignment = StringAlignment.Near
        CenterAline.Alignment = StringAlignment.Center
        RightAline.Alignment = StringAlignment.Far

        ' Margins and page length come from the stored settings that cmdSave_Click writes. The
        ' page is 850 wide in the printing library's hundredths of an inch, and the bottom margin
        ' is always 100.
        PD.DefaultPageSettings.Margins.Left = CInt(GetEnvironment("PR_RP3_LM", "**"))
        PD.DefaultPageSettings.Margins.Top = CInt(GetEnvironment("PR_RP3_TM", "**"))
        PD.DefaultPageSettings.Margins.Bottom = 100
        PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("FullPage", 850, CInt(GetEnvironment("PR_RP3_PL", "**")))

        ' With preview on, the dialog draws the pages. Otherwise the document goes straight to the
        ' default printer.
        PP.Document = PD
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        ' Makes the form taller to show the margin setup boxes and fills them from the stored
        ' settings.
        Me.Height = 535
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_RP3_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_RP3_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_RP3_PL", "**")
    End Sub

    ''' <summary>
    ''' Clamps and stores the page settings, then shrinks the form back. Blank boxes leave their
    ''' stored values as they were.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' A top margin over 150 is cut to 150, so 200 becomes 150.
        If Trim(txtTopMargin.Text) <> "" AndAlso CDbl(txtTopMargin.Text) > 150 Then txtTopMargin.Text = 150
        ' A page length under 550 is raised to 550, so 400 becomes 550.
        If Trim(txtPageLength.Text) <> "" AndAlso CDbl(txtPageLength.Text) < 550 Then txtPageLength.Text = 550
        If Trim(txtTopMargin.Text) <> "" Then SetEnvironment("PR_RP3_TM", Trim(txtTopMargin.Text), "**", "")
        If Trim(txtLeftMargin.Text) <> "" Then SetEnvironment("PR_RP3_LM", Trim(txtLeftMargin.Text), "**", "")
        If Trim(txtPageLength.Text) <> "" Then SetEnvironment("PR_RP3_PL", Trim(txtPageLength.Text), "**", "")
        ' Shrinks the form back to hide the setup boxes and lets Setup be clicked again.
        Me.Height = 345
        cmdSetup.Enabled = True
    End Sub

    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Passes each key through the unsigned-integer filter. If the filter leaves the code at
        ' zero, the key is marked handled below and never reaches the box.
        GetDigit(txtLeftMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr((KeyAscii))
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtPageLength.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr((KeyAscii))
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(txtTopMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr((KeyAscii))
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

End Class
