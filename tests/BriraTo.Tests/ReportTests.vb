Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' Reports: issued books, due books, fine details, fine list, current status, audit list and
''' catalogue search. A printed report is drawn into bitmaps by a PreviewPrintController.
''' </summary>
<Collection("db")>
Public Class ReportTests
    Implements IDisposable

    Public Sub New(ByVal db As DbFixture)
        DbFixture.StartProgram()
        G__CURRENT_UID = "ADMIN"
    End Sub

    ''' <summary>
    ''' Lets pending window messages through: under Mono a closed form's late messages could end
    ''' the next message box unseen.
    ''' </summary>
    Private Shared Sub Settle()
        ' Ten rounds of DoEvents with a 10 ms sleep give about 100 ms for pending messages.
        For i As Integer = 1 To 10
            Application.DoEvents() : Threading.Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>
    ''' Runs after each test, so messages from that test's forms are handled before the next test's
    ''' boxes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Settle()
    End Sub

    Private Shared Function Field(ByVal f As Object, ByVal Name As String) As Object
        ' Report totals are private fields, read here by reflection after the report has run.
        Return f.GetType().GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>
    ''' Runs a button's Click handler: the MDI parent is not shown, so PerformClick would do nothing.
    ''' </summary>
    Private Shared Sub Click(ByVal f As Form, ByVal b As Button)
        ' Settles first so a box from a handler cannot be closed by leftover messages. The handler
        ' name is the button Name plus "_Click".
        Settle()
        f.GetType().GetMethod(b.Name & "_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {b, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Clicks Show with the printer path (no preview) and gives the pages printed.
    ''' </summary>
    Private Shared Function Pages(ByVal f As Form, ByVal pd As PrintDocument, ByVal Show As Button) As PreviewPageInfo()
        ' A new controller for each call means the returned pages come only from this Show click.
        Dim c As New PreviewPrintController
        G__SHOWPRINTPREVIEW = "N"
        pd.PrintController = c
        Click(f, Show)
        Return c.GetPreviewPageInfo()
    End Function

    ''' <summary>
    ''' Types a member ID and leaves the box, which fills the member's details.
    ''' </summary>
    Private Shared Sub EnterMember(ByVal f As Form, ByVal Combo As ComboBox, ByVal Box As TextBox, ByVal MemberType As String, ByVal MemberID As String)
        Combo.Text = MemberType : Box.Text = MemberID
        ' The handler is invoked with the text box as sender, as a real focus change would.
        f.GetType().GetMethod("txtMemberId_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {Box, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub IssuedBookListPrintsAUsersUnreturnedBooksOverPagesOfTheSavedLength()
        DbFixture.Sql("Insert Into P_User (U_ID,U_Name,Password,Active) Values('T9U','Issuer','x','Y')")
        ' Forty books from 9001 to 9040 are all issued by T9U. Only 9040 is returned, so 39 remain
        ' unreturned.
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title) Select g,'T9-Issued '||g From generate_series(9001,9040) g")
        DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned,IssuedByUser) Select Now(),'2026-12-01',g,'T9I',9001,14,Case When g=9040 Then 'Y' Else 'N' End,'T9U' From generate_series(9001,9040) g")
        Using f As New frmIssuedBookList
            ShowChild(f)
            Click(f, f.cmdSetup)
            ' A length of 500 is stored as 550, as the asserts on PR_RP1_PL and on the page height
            ' show.
            f.txtPageLength.Text = "500"
            Click(f, f.cmdSave)
            f.cmbUser.Text = "T9U" : f.rdbAllBooks.Checked = True : f.rdbAccessionNoWise.Checked = True
            Dim p As PreviewPageInfo() = Pages(f, f.PD, f.cmdShow)
            Assert.Equal("550", GetEnvironment("PR_RP1_PL"))
            Assert.Equal(550, p(0).PhysicalSize.Height)
            ' 39 lines do not fit on one 550-high page.
            Assert.True(p.Length >= 2)
            Assert.Equal(39L, CLng(Field(f, "STot1")))
        End Using
    End Sub

    <Fact>
    Public Sub DueBooksOnMemberLeavesOutReturnedMagazinesJournalsAndNewspapers()
        DbFixture.Sql("Insert Into L_MemberType (MemberType) Values('T9D')")
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName) Values(9011,'T9D','Gave All Back'),(9012,'T9D','Reads Books')")
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title,Author) Values(9051,'T9-Due','A'),(9052,'T9-Due','A')")
        DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays) Values(Now(),'2026-12-01',9051,'T9D',9011,14),(Now(),'2026-12-01',9052,'T9D',9012,14)")
        ' Each entry opens the column list with that table's title column (NewspaperName for
        ' newspapers), and the shared tail follows.
        For Each t As String In New String() {"L_MagazineIssueReturn (Title", "L_JournalIssueReturn (Title", "L_NewspaperIssueReturn (NewspaperName"}
            DbFixture.Sql("Insert Into " & t & ",TransSeqDt,IssuedDate,PublishDate,MemberType,MemberID,ForDays,IsReturned) Values('T9-Back',Now(),'2026-11-02','2026-11-01','T9D',9011,7,'Y')")
        Next
        Dim y As New List(Of Single)
        ' "9099" names no member and "90x1" is not a number; both must be refused. Then y(0) is
        ' taken for 9011 and y(1) for 9012.
        For Each id As String In New String() {"9099", "90x1", "9011", "9012"}
            Using f As New frmDueBooksOnMember, box As New MsgBoxCatcher
                ShowChild(f)
                EnterMember(f, f.cmbMemberType, f.txtMemberId, "T9D", id)
                If id = "9099" Or id = "90x1" Then
                    Click(f, f.cmdShow)
                    Assert.Equal("Wrong Member ID.", box.All)
                Else
                    Assert.Single(Pages(f, f.PD, f.cmdShow))
                    y.Add(CSng(Field(f, "YCo_ordinate")))
                End If
            End Using
        Next
        ' The member who gave every magazine, journal and newspaper back ends where the one who
        ' never took any does.
        Assert.Equal(y(1), y(0))
    End Sub

    <Fact>
    Public Sub DueBooksOnMemberStartsASectionOnTheNextSheetWhenItsHeadingsDoNotFit()
        DbFixture.Sql("Insert Into L_MemberType (MemberType) Values('T9M')")
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName) Values(9013,'T9M','Reads Many')")
        Using f As New frmDueBooksOnMember, box As New MsgBoxCatcher
            ShowChild(f)
            Click(f, f.cmdSetup)
            ' A shorter page makes a second sheet come after few books.
            f.txtPageLength.Text = "550"
            Click(f, f.cmdSave)
            EnterMember(f, f.cmbMemberType, f.txtMemberId, "T9M", "9013")
            Try
                ' Each further book moves the end of the books section down the sheet. Until a
                ' second sheet is needed, the report stays above the bottom margin but for the
                ' company line.
                For acc As Integer = 9201 To 9240
                    DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title,Author) Values(?,'T9-Many','A')", acc)
                    DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays) Values(Now(),'2026-12-01',?,'T9M',9013,14)", acc)
                    ' Stops at the first book that needs a second sheet. Before that, the end
                    ' point must stay within the paper height less 100, plus one line.
                    If Pages(f, f.PD, f.cmdShow).Length > 1 Then Exit For
                    Assert.InRange(CSng(Field(f, "YCo_ordinate")), 0, f.PD.DefaultPageSettings.PaperSize.Height - 100 + CSng(Field(f, "HeightOfNextLine")))
                Next
            Finally
                ' Resets the page length this form's Save wrote, even when an assert fails, so
                ' later tests print on full pages.
                SetEnvironment("PR_RP2_PL", "1100", "**", "")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FineDetailsAddTheOpeningBalanceAndLateFinesLessWhatWasPaid()
        DbFixture.Sql("Insert Into L_MemberType (MemberType) Values('T9F')")
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName,FineOpBal) Values(9021,'T9F','Fined',5)")
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title) Values(9061,'T9-Late')")
        DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine) Values(Now(),'2026-11-01',9061,'T9F',9021,14,'Y','2026-11-30',32)")
        DbFixture.Sql("Insert Into L_MagazineIssueReturn (TransSeqDt,IssuedDate,Title,PublishDate,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine) Values(Now(),'2026-11-01','T9-Late','2026-10-01','T9F',9021,7,'Y','2026-11-11',6)")
        DbFixture.Sql("Insert Into L_FineSubmission (ReceiptDate,ReceiptNo,UserID,FineAmount,MemberType,MemberID,TransSeqDt) Values(Now(),'T9R','ADMIN',10,'T9F',9021,Now())")
        Using f As New frmFineDetailsofMember
            ShowChild(f)
            EnterMember(f, f.cmbMemberType, f.txtMemberId, "T9F", "9021")
            Assert.Single(Pages(f, f.PD, f.cmdShow))
            ' TotFine is the late fines only: 32 + 6 = 38. Ten was paid. The due amount adds the
            ' opening balance: 5 + 38 - 10 = 33.
            Assert.Equal("38|10|33", String.Join("|", Field(f, "TotFine"), Field(f, "TotSubmitedFine"), Field(f, "TotDueFine")))
        End Using
    End Sub

    <Fact>
    Public Sub FineListCountsEveryMemberWhoOwesAFine()
        Using f As New frmFineListOfAllMembers
            ShowChild(f)
            f.rdbMemberName.Checked = True
            Pages(f, f.PD, f.cmdShow)
            ' The counts are taken first so the test does not depend on members added by other
            ' tests.
            Dim Members As Long = Field(f, "SrNo"), Total As Double = Field(f, "TotDueFine")
            ' Only 9031 owes anything. 9032 has a zero balance and must not be counted.
            DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName,FineOpBal) Values(9031,'T9L','Owes',27),(9032,'T9L','Owes Nothing',0)")
            Pages(f, f.PD, f.cmdShow)
            Assert.Equal(Members + 1, CLng(Field(f, "SrNo")))
            Assert.Equal(Total + 27, CDbl(Field(f, "TotDueFine")))
        End Using
    End Sub

    <Fact>
    Public Sub CurrentStatusCountsBooksIssuedAndAvailableAndNeedsTheDisplayRight()
        DbFixture.Sql("Insert Into P_User (U_ID,U_Name,Password,Active) Values('T9S','No Status','x','Y')")
        ' T9S has no service rows, so the menu handler must refuse.
        G__CURRENT_UID = "T9S"
        Using m As New MDIParent1, box As New MsgBoxCatcher
            Settle()
            m.GetType().GetMethod("CurrentStatusofLibrary_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, New Object() {m, EventArgs.Empty})
            Assert.Equal("You are not authorised to show the current librarry status.", box.All)
        End Using
        G__CURRENT_UID = "ADMIN"
        Dim Before As String
        Using f As New frmLibraryCurrentStatus
            ShowChild(f)
            Before = f.lblTotBooks.Text & "|" & f.lblTotIssuedBooks.Text & "|" & f.lblBalBooks.Text
        End Using
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title) Values(9071,'T9-Count'),(9072,'T9-Count')")
        DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays) Values(Now(),'2026-12-01',9071,'T9C',9071,14)")
        Using f As New frmLibraryCurrentStatus
            ShowChild(f)
            ' VB adds a number to numeric text arithmetically. Two new books with one of them
            ' issued raise the totals by 2, the issued count by 1, and the balance by 2 - 1 = 1.
            Dim b() As String = Before.Split("|"c)
            Assert.Equal((b(0) + 2) & "|" & (b(1) + 1) & "|" & (b(2) + 1), f.lblTotBooks.Text & "|" & f.lblTotIssuedBooks.Text & "|" & f.lblBalBooks.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AuditListPrintsTheRangeOnItsSavedPageAndRefusesAWrongRangeOrAUserWithoutPrint()
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title,BookPlace) Values(9081,'T9-Audit','Rack 9'),(9082,'T9-Audit','Rack 9'),(9083,'T9-Audit','Store')")
        Using f As New frmAuditCheckList, box As New MsgBoxCatcher
            ShowChild(f)
            Click(f, f.cmdSetup)
            ' A length of 300 is also stored as 550.
            f.txtPageLength.Text = "300"
            Click(f, f.cmdSave)
            Assert.Equal("550", GetEnvironment("PR_RP5_PL"))
            ' From is above To, so no report is run.
            f.txtFrom.Text = "9083" : f.txtTo.Text = "9081"
            Click(f, f.cmdShow)
            Assert.Equal("Wrong accession number range.", box.All)
            f.txtFrom.Text = "9081" : f.txtTo.Text = "9083" : f.rdbPlaceWise.Checked = True
            Dim p As PreviewPageInfo() = Pages(f, f.PD, f.cmdShow)
            Assert.Equal(550, p.Single.PhysicalSize.Height)
            ' The place-wise order still lists all three books in the range, whatever their place.
            Assert.Equal(3L, CLng(Field(f, "STot1")))
        End Using
        DbFixture.Sql("Insert Into P_User (U_ID,U_Name,Password,Active) Values('T9P','Looks Only','x','Y')")
        ' Service 960 gives T9P display but not print.
        DbFixture.Sql("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) Values(960,'T9P',1,'N','N','N','Y','N','N')")
        G__CURRENT_UID = "T9P"
        Using f As New frmAuditCheckList, box As New MsgBoxCatcher
            ShowChild(f)
            f.txtFrom.Text = "9081" : f.txtTo.Text = "9083"
            Pages(f, f.PD, f.cmdShow)
            Assert.Equal("You are not authorised to print this report.", box.All)
            ' The refusal comes before any counting, so STot1 stays 0.
            Assert.Equal(0L, CLng(Field(f, "STot1")))
        End Using
    End Sub

    <Fact>
    Public Sub CatalogueSearchFindsBooksByTitleSubjectAndKeysWithTheirPlaceAndStatus()
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title,Author,Subject,SearchKeys,ClassNo,BookNo,BookPlace) Values(9091,'T9-Catalogue Of Stars','Hale','Astronomy','sky','520','HAL','Rack 9'),(9092,'T9-Catalogue Of Seas','Ross','Geography','water','551','ROS','Rack 8')")
        DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays) Values(Now(),'2026-12-01',9092,'T9K',9092,14)")
        Using f As New frmCataloging, box As New MsgBoxCatcher
            ShowChild(f)
            Click(f, f.cmdSearch)
            Assert.Equal("Enter a title, author, subject or search key to search for.", box.All)
            ' Lower-case title text and upper-case subject text still match 9091, so the search
            ' ignores case and matches part of a word. 9092 fails the subject filter.
            f.txtTitle.Text = "t9-catalogue" : f.txtSubject.Text = "ASTRO"
            Click(f, f.cmdSearch)
            Assert.Equal("9091|T9-Catalogue Of Stars|Hale|520|HAL|Rack 9|Available", String.Join("|", f.grdBooks.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))
            Assert.Equal(1, f.grdBooks.Rows.Count)
            f.txtSubject.Text = "" : f.txtSearchKeys.Text = "wat"
            Click(f, f.cmdSearch)
            ' No member row exists for T9K 9092, so the name between the bracket and the ID is
            ' empty, which leaves two spaces.
            Assert.Equal("9092 Issued to : [T9K]  (9092)", f.grdBooks.Rows(0).Cells(0).Value & " " & f.grdBooks.Rows(0).Cells(6).Value)
            Assert.Equal("1 book(s) found", f.lblCount.Text)
        End Using
    End Sub
End Class
