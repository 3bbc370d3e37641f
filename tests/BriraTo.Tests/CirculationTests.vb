Imports System.Reflection
Imports BriraTo

''' <summary>
''' Issue/return of the four kinds of items, fine submission and update transaction, driven through
''' the forms' own code. Member type T7A lends one book at a time and fines 1 a day up to 7 late days, 2 a day up to 15, then 5.
''' </summary>
<Collection("db")>
Public Class CirculationTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so this runs before each one. StartProgram
    ''' returns at once when the main window is already visible. The Not Exists guard leaves a
    ''' single T7A row however often it runs. T7A allows one book for 14 days with per-day tiers: 1
    ''' up to 7 late days, 2 up to 15, then 5.
    ''' </summary>
    Public Sub New(ByVal fx As DbFixture)
        DbFixture.StartProgram()
        Sql("Insert Into L_MemberType (MemberType,MaxNoBooks,MaxNoDays,IsFineCharged,Rupees1,TillDays1,IsChargePerDay1,Rupees2,TillDays2,IsChargePerDay2,Rupees3,IsChargePerDay3) " &
            "Select 'T7A',1,14,'Y',1,7,'Y',2,15,'Y',5,'Y' Where Not Exists (Select 1 From L_MemberType Where MemberType='T7A')")
    End Sub

    ''' <summary>
    ''' Routes to the fixture's Sql, which binds the ? markers to the values in order and returns
    ''' the first column of the first row.
    ''' </summary>
    Private Shared Function Sql(ByVal s As String, ByVal ParamArray v() As Object) As Object
        Return DbFixture.Sql(s, v)
    End Function

    ''' <summary>
    ''' Inserts a T7A member named "T7 Member " &amp; id. opBal goes into FineOpBal, which
    ''' TotalDueFine counts as fine already due (30 shows as 30.00 later). Each test uses its own
    ''' ids, so rows from other tests in the shared database do not collide.
    ''' </summary>
    Private Shared Sub Member(ByVal id As Long, Optional ByVal opBal As Double = 0)
        Sql("Insert Into L_Members (MemberID,MemberType,MemberName,FineOpBal) Values(?,'T7A',?,?)", id, "T7 Member " & id, opBal)
    End Sub

    ''' <summary>
    ''' Calls a non-public instance event handler by name with the form as sender and
    ''' EventArgs.Empty when no args are given. This runs the same code a click, key or focus change
    ''' would. A misspelt name makes GetMethod return Nothing, and Invoke then fails the test.
    ''' </summary>
    Private Shared Sub Handler(ByVal f As Form, ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        f.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Searches nested containers as well and takes the first match. It throws when no control has
    ''' that name. It is used where the form's type is only known at run time.
    ''' </summary>
    Private Shared Function Ctl(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Opens the book issue/return form with byteOperation 1 and types the accession number. Firing
    ''' LostFocus is what makes the form look the number up and choose issue or return mode, as the
    ''' lblTitle checks show.
    ''' </summary>
    Private Shared Function BookForm(ByVal acc As Long) As frmIssueReturn
        Dim f As New frmIssueReturn With {.byteOperation = 1}
        ShowChild(f)
        f.txtAccessionNumber.Text = acc
        Handler(f, "txtAccessionNumber_LostFocus")
        Return f
    End Function

    <Fact>
    Public Sub BookIssueThenLateReturnChargesTheTieredFine()
        Sql("Insert Into L_AccessionRegister (AccessionNo,Author,Title) Values(7001,'T7 Author','T7-Book')")
        Member(7001)
        Dim f As frmIssueReturn = BookForm(7001)
        ' 7001 has no open loan yet, so the form offers an issue.
        Assert.Equal("Book Issue", f.lblTitle.Text)
        f.cmbMemberType.Text = "T7A"
        ' A mistyped ID is not looked up.
        f.txtMemberId.Text = "70x1"
        Handler(f, "txtMemberId_LostFocus")
        f.txtMemberId.Text = "7001"
        Handler(f, "txtMemberId_LostFocus")
        ' 14 matches the T7A type's MaxNoDays.
        f.txtForDays.Text = "14"
        ' Answering Yes lets the save's confirmations go through without a dialog stopping the
        ' test.
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(f, "cmdSave_Click")
        End Using
        ' An IsReturned value of 'N' marks the loan as still open.
        Assert.Equal("N", Sql("Select IsReturned From L_IssueReturnRegister Where AccessionNo=7001 And MemberID=7001"))
        ' The menu's counter counts today's issues by ADMIN. Both sides count every such row, so
        ' issues from other tests today are included in each.
        Assert.Equal(Sql("Select Count(*) From L_IssueReturnRegister Where IssuedByUser='ADMIN' And IssuedDate=?", Today).ToString(), BriraTo.My.MyProject.Forms.frmMenu.txtIssuedBooks.Text)
        ' The opening balance is 0 and an issue charges nothing.
        Assert.Equal(0.0, TotalDueFine("T7A", 7001))
        ' The member's one book is out, so the type's limit refuses a second.
        Sql("Insert Into L_AccessionRegister (AccessionNo,Author,Title) Values(7006,'T7 Author','T7-Second')")
        ' The second book goes to the same member while book 7001 is still out, against a
        ' MaxNoBooks of 1.
        Dim s As frmIssueReturn = BookForm(7006)
        s.cmbMemberType.Text = "T7A"
        s.txtMemberId.Text = "7001"
        Handler(s, "txtMemberId_LostFocus")
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(s, "cmdSave_Click")
            ' Checking for equality on box.All shows that the limit message was the only one
            ' raised.
            Assert.Equal("This member already has the most books the member type allows. No more can be issued.", box.All)
        End Using
        Assert.Equal(0L, CLng(Sql("Select Count(*) From L_IssueReturnRegister Where AccessionNo=7006")))

        ' Issued 34 days ago for 14 days: 20 days late = 5 x 5 + 8 x 2 + 7 x 1.
        Sql("Update L_IssueReturnRegister Set IssuedDate=? Where AccessionNo=7001", Today.AddDays(-34))
        ' The same accession number now finds the open loan, so the form switches to return mode.
        ' It fills in the member and works out the fine as it loads.
        Dim g As frmIssueReturn = BookForm(7001)
        Assert.Equal("Book Return", g.lblTitle.Text)
        Assert.Equal("T7 Member 7001", g.txtMemberName.Text)
        ' The tiers total 48, shown with no decimals.
        Assert.Equal("48", g.txtFine.Text)
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(g, "cmdSave_Click")
        End Using
        ' Saving stores the fine and marks the row returned. The due fine becomes the opening 0
        ' plus 48.
        Assert.Equal(48.0, Sql("Select LateFine From L_IssueReturnRegister Where AccessionNo=7001 And IsReturned='Y'"))
        Assert.Equal(48.0, TotalDueFine("T7A", 7001))
    End Sub

    <Fact>
    Public Sub BookReturnReachedByPageUpIsModifiedThenDeleted()
        ' The navigation date is set one second after seq, so that PgUp loads this seeded row.
        Dim seq As New Date(2002, 2, 2, 10, 0, 0)
        Sql("Insert Into L_AccessionRegister (AccessionNo,Author,Title) Values(7005,'T7 Author','T7-Paged')")
        Member(7005)
        ' This is a returned loan for 14 days, out from 1 Jan to 25 Jan: 24 days out means 10 late
        ' days. The stored 13 equals the tiers for 10 days, 7 x 1 + 3 x 2.
        Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser) Values(?,?,7005,'T7A',7005,14,'Y',?,13,'ADMIN','ADMIN')", seq, New Date(2002, 1, 1), New Date(2002, 1, 25))
        ' Each call builds a fresh form loaded at the seeded record, because the modify and the
        ' delete each need one.
        Dim page As Func(Of frmIssueReturn) = Function()
                                                   Dim f As New frmIssueReturn With {.byteOperation = 1}
                                                   ShowChild(f)
                                                   f.dtNvDate.Value = seq.AddSeconds(1)
                                                   f.ActiveControl = f.txtAccessionNumber
                                                   Handler(f, "frmIssueReturn_KeyDown", New KeyEventArgs(Keys.PageUp))
                                                   ' Mono raises the locked box's LostFocus after the record is loaded.
                                                   Handler(f, "txtAccessionNumber_LostFocus")
                                                   Return f
                                               End Function
        Dim g As frmIssueReturn = page()
        ' The three parts read: modify operation, return mode, and the 10 late days worked out
        ' from the stored dates.
        Assert.Equal("MODIFY Book Return 10", g.txtOperation.Text & " " & g.lblTitle.Text & " " & g.txtLateDays.Text)
        ' The stored 13 is overridden, so the due fine becomes the opening 0 plus 9.
        g.txtFine.Text = "9"
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(g, "cmdSave_Click")
            Assert.Equal(9.0, TotalDueFine("T7A", 7005))
            ' The delete runs inside the catcher so that its confirmation is answered Yes.
            Handler(page(), "frmIssueReturn_KeyDown", New KeyEventArgs(Keys.D Or Keys.Control))
        End Using
        ' Deleting removes the row rather than reversing the return.
        Assert.Equal(0L, CLng(Sql("Select Count(*) From L_IssueReturnRegister Where AccessionNo=7005")))
    End Sub

    <Fact>
    Public Sub ReferenceBookIsNotIssued()
        ' Reference='Y' marks 7002 as a book that is not lent.
        Sql("Insert Into L_AccessionRegister (AccessionNo,Author,Title,Reference) Values(7002,'T7 Author','T7-Ref','Y')")
        Sql("Insert Into L_AccessionRegister (AccessionNo,Author,Title) Values(7003,'T7 Author','T7-Lendable')")
        Member(7002)
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            ' A lendable book first puts the screen in issue mode.
            Dim f As frmIssueReturn = BookForm(7003)
            ' Typing the reference book's number into the open issue screen raises the refusal.
            f.txtAccessionNumber.Text = "7002"
            Handler(f, "txtAccessionNumber_LostFocus")
            ' Contains is used because the save attempt below may add further messages.
            Assert.Contains("Reference Book Can't Be Issued.", box.All)
            f.cmbMemberType.Text = "T7A"
            f.txtMemberId.Text = "7002"
            Handler(f, "txtMemberId_LostFocus")
            ' A save is still attempted after the refusal. The final count shows it wrote nothing
            ' for 7002.
            Handler(f, "cmdSave_Click")
            f.Close()
        End Using
        Assert.Equal(0L, CLng(Sql("Select Count(*) From L_IssueReturnRegister Where AccessionNo=7002")))
    End Sub

    ''' <summary>
    ''' One issue-then-late-return flow runs against each periodical form. The cases differ only in
    ''' form, tables, name column, name box and member id.
    ''' </summary>
    <Theory>
    <InlineData("frmMagazineIssueReturn", "L_MagazineFile", "L_MagazineIssueReturn", "Title", "cmbTitle", 7011)>
    <InlineData("frmJournalIssueReturn", "L_JournalFile", "L_JournalIssueReturn", "Title", "cmbTitle", 7012)>
    <InlineData("frmNewspaperIssueReturn", "L_NewspaperFile", "L_NewspaperIssueReturn", "NewspaperName", "cmbNewspaperName", 7013)>
    Public Sub PeriodicalIssueThenLateReturn(ByVal formName As String, ByVal fileTable As String, ByVal regTable As String, ByVal nameCol As String, ByVal nameBox As String, ByVal id As Long)
        ' Each case gets its own title so the three rows stay apart.
        Dim title As String = "T7-" & formName
        Dim pub As Date = Today.AddDays(-40)
        ' The table and column names in this SQL come only from the InlineData values.
        Sql("Insert Into " & fileTable & " (" & nameCol & ",PublishDate,SameCopyID,PrnLang) Values(?,?,1,'English')", title, pub)
        Member(id)
        ' Creates the form by name from the program's assembly. byteOperation must be set as a
        ' Byte, because FieldInfo.SetValue does not convert an Integer.
        Dim open As Func(Of Form) = Function()
                                        Dim f As Form = Activator.CreateInstance(GetType(frmMenu).Assembly.GetType("BriraTo." & formName))
                                        f.GetType().GetField("byteOperation").SetValue(f, CByte(1))
                                        ShowChild(f)
                                        ' Picks the item by language, title, publish date in
                                        ' dd-MMM-yyyy form and copy 1. The later lblTitle check
                                        ' shows that these values alone put the form into issue or
                                        ' return mode.
                                        Ctl(f, "cmbPrintLang").Text = "English"
                                        Ctl(f, nameBox).Text = title
                                        Ctl(f, "cmbPublishDate").Text = Format(pub, "dd-MMM-yyyy")
                                        Ctl(f, "cmbCopyID").Text = "1"
                                        Return f
                                    End Function
        Dim i As Form = open()
        Ctl(i, "cmbMemberType").Text = "T7A"
        ' A non-numeric id is tried first, before the real one.
        Ctl(i, "txtMemberId").Text = id & "x"
        Handler(i, "txtMemberId_LostFocus")
        Ctl(i, "txtMemberId").Text = id
        Handler(i, "txtMemberId_LostFocus")
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(i, "cmdSave_Click")
        End Using
        Assert.Equal("N", Sql("Select IsReturned From " & regTable & " Where MemberType='T7A' And MemberID=?", id))

        ' The issue is backdated 20 days so the return below is late.
        Sql("Update " & regTable & " Set IssuedDate=? Where MemberType='T7A' And MemberID=?", Today.AddDays(-20), id)
        Dim r As Form = open()
        ' EndsWith is used because the first word of the label differs between the forms.
        Assert.EndsWith("Return", Ctl(r, "lblTitle").Text)
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(r, "cmdSave_Click")
        End Using
        ' Loan days 14 (the type's MaxNoDays), so 6 days late at 1 a day.
        Assert.Equal(6.0, Sql("Select LateFine From " & regTable & " Where MemberType='T7A' And MemberID=? And IsReturned='Y'", id))
        ' The due fine includes the periodical register, since these 6 come only from that table.
        Assert.Equal(6.0, TotalDueFine("T7A", id))
    End Sub

    <Fact>
    Public Sub FineSubmissionIsRecordedModifiedAndDeleted()
        ' The member starts with 30 of fine already due.
        Member(7021, 30)
        Dim f As New frmFineSubmission With {.byteOperation = 1}
        ShowChild(f)
        f.cmbMemberType.Text = "T7A"
        f.txtMemberId.Text = "7021"
        Handler(f, "txtMemberId_LostFocus")
        Assert.Equal("30.00", f.txtTotalDueFine.Text)
        f.txtReceiptNo.Text = "T7-R1"
        f.txtFineAmount.Text = "12"
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(f, "cmdSave_Click")
        End Using
        ' 30 due less the 12 received.
        Assert.Equal(18.0, TotalDueFine("T7A", 7021))

        ' PgUp from just after the receipt's TransSeqDt loads it for modify, Ctrl+D deletes it.
        Dim seq As Date = Sql("Select TransSeqDt From L_FineSubmission Where MemberID=7021")
        ' A fresh form is navigated to the receipt just saved.
        Dim g As New frmFineSubmission With {.byteOperation = 1}
        ShowChild(g)
        g.dtNvDate.Value = seq.AddSeconds(1)
        g.ActiveControl = g.txtFineAmount
        Handler(g, "frmFineSubmission_KeyDown", New KeyEventArgs(Keys.PageUp))
        Assert.Equal("MODIFY", g.txtOperation.Text)
        ' Changing 12 to 10 leaves 30 - 10 = 20 due.
        g.txtFineAmount.Text = "10"
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(g, "cmdSave_Click")
        End Using
        Assert.Equal(20.0, TotalDueFine("T7A", 7021))

        ' A third form is loaded at the same receipt for the delete. The Ctrl+D runs inside the
        ' catcher so its confirmation is answered Yes.
        Dim h As New frmFineSubmission With {.byteOperation = 1}
        ShowChild(h)
        h.dtNvDate.Value = seq.AddSeconds(1)
        h.ActiveControl = h.txtFineAmount
        Handler(h, "frmFineSubmission_KeyDown", New KeyEventArgs(Keys.PageUp))
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(h, "frmFineSubmission_KeyDown", New KeyEventArgs(Keys.D Or Keys.Control))
        End Using
        ' Deleting the receipt restores the full 30.
        Assert.Equal(30.0, TotalDueFine("T7A", 7021))
    End Sub

    <Fact>
    Public Sub FineSubmissionRefusesAWrongMemberOrNoAmount()
        Dim f As New frmFineSubmission With {.byteOperation = 1}
        ShowChild(f)
        f.cmbMemberType.Text = "T7A"
        ' No member has id 7999, so this save is refused.
        f.txtMemberId.Text = "7999"
        Handler(f, "txtMemberId_LostFocus")
        f.txtFineAmount.Text = "5"
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(f, "cmdSave_Click")
            ' The member is created inside the same catcher, so box.All gathers both refusals in
            ' order.
            Member(7022)
            f.txtMemberId.Text = "7022"
            Handler(f, "txtMemberId_LostFocus")
            f.txtFineAmount.Text = ""
            Handler(f, "cmdSave_Click")
            Assert.Equal("Wrong Member ID. | Fine Amount Should Not Be Blank.", box.All)
        End Using
        ' Neither refused save wrote a receipt.
        Assert.Equal(0L, CLng(Sql("Select Count(*) From L_FineSubmission Where MemberID In (7022,7999)")))
    End Sub

    <Fact>
    Public Sub UpdateTransactionFoldsFinesAndPaymentsIntoTheOpeningBalance()
        Dim old As New Date(2001, 1, 1)
        Member(7031, 10)
        Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine) Values(?,?,7031,'T7A',7031,14,'Y',?,5)", old, old, old)
        Sql("Insert Into L_MagazineIssueReturn (TransSeqDt,IssuedDate,Title,PublishDate,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine) Values(?,?,'T7-Old',?,'T7A',7031,14,'Y',?,3)", old, old, old, old)
        Sql("Insert Into L_FineSubmission (ReceiptDate,ReceiptNo,FineAmount,MemberType,MemberID,TransSeqDt) Values(?,'T7-R2',4,'T7A',7031,?)", old, old)
        ' 10 opening + 5 book fine + 3 magazine fine - 4 paid = 14.
        Assert.Equal(14.0, TotalDueFine("T7A", 7031))
        Dim f As New frmUpdateTransaction
        ShowChild(f)
        ' Both cut-off dates fall one day after the 2001 rows, so those rows come before them.
        f.dtReturnDate.Value = old.AddDays(1)
        f.dtFineSubmissionDate.Value = old.AddDays(1)
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Handler(f, "cmdUpdate_Click")
            Handler(f, "cmdUpdate1_Click")
        End Using
        ' The whole 14 now sits in the opening balance.
        Assert.Equal(14.0, Sql("Select FineOpBal From L_Members Where MemberType='T7A' And MemberID=7031"))
        ' The total is unchanged, because the amounts moved into the balance instead of being
        ' lost.
        Assert.Equal(14.0, TotalDueFine("T7A", 7031))
        ' The book register row and the receipt are both removed once folded in.
        Assert.Equal(0L, CLng(Sql("Select Count(*) From L_IssueReturnRegister Where MemberID=7031")) + CLng(Sql("Select Count(*) From L_FineSubmission Where MemberID=7031")))
    End Sub
End Class
