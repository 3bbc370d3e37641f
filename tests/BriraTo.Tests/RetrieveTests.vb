Imports System.Reflection
Imports Microsoft.Office.Interop

''' <summary>
''' Retrieve: the members, books, magazines, journals and newspapers lists sent to the Excel
''' stand-in, and the books list opening a book in the entry form's display mode.
''' </summary>
<Collection("db")>
Public Class RetrieveTests
    ''' <summary>
    ''' Sets the current user to ADMIN for each test, after earlier tests may have changed it.
    ''' </summary>
    Public Sub New(ByVal db As DbFixture)
        DbFixture.StartProgram()
        G__CURRENT_UID = "ADMIN"
    End Sub

    ''' <summary>Opens a list as the Retrieve menu does and gives the new MDI child.</summary>
    Private Function Open(Of T As Form)(ByVal Show As Action) As T
        ' The menu action opens the form as an MDI child. The new child is taken as the last of
        ' its type in MDIParent1.
        Show()
        Return BriraTo.My.MyProject.Forms.MDIParent1.MdiChildren.OfType(Of T).Last
    End Function

    ''' <summary>The sheet the form just filled; its window is closed.</summary>
    Private Function Sheet() As Excel.Worksheet
        ' The sheet is kept while its application is quit. The asserts then read the cells from
        ' that kept reference.
        Sheet = Excel.Application.LastCreated.ActiveSheet
        Excel.Application.LastCreated.Quit()
    End Function

    Private Function Rows(ByVal s As Excel.Worksheet, ByVal Cols As String) As String
        Dim r As New List(Of String)
        ' Data starts on row 4. The last row holds the total, so it is skipped. With one member,
        ' the data is row 4 and the total is on row 5.
        For i As Integer = 4 To s.LastRow - 1
            Dim Row As Integer = i
            ' Cells of one row are joined by spaces, in the order of the column letters given.
            r.Add(String.Join(" ", Cols.Select(Function(c) s.CellText(c & Row))))
        Next
        Return String.Join("|", r)
    End Function

    <Fact>
    Public Sub MembersListSendsTheMembersOfEachFilterToExcel()
        ' 8104 matches branch, city and state but is of type T8N, so exact filters leave only
        ' 8102.
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName,Branch,City,State) Values (8101,'T8M','Anil','Science','Pune','Maharashtra'),(8102,'T8M','Bina','Arts','Mumbai','Maharashtra'),(8103,'T8M','Chetan','Arts','Chennai','Tamil Nadu'),(8104,'T8N','Dev','Arts','Mumbai','Maharashtra')")
        Using f As frmMemberList = Open(Of frmMemberList)(AddressOf ShowMembersList)
            f.cmbMemberType.Text = "T8M"
            f.txtMemberIDFrom.Text = "8101" : f.txtMemberIDTo.Text = "8103"
            f.cmbBranch.Text = "Arts" : f.cmbCity.Text = "Mumbai" : f.cmbState.Text = "Maharashtra"
            f.cmdSend.PerformClick()
            Dim s As Excel.Worksheet = Sheet()
            Assert.Equal("List of Members|Member ID|8102 Bina Arts Mumbai|Total Members : 1", s.CellText("A1") & "|" & s.CellText("B3") & "|" & Rows(s, "BCEG") & "|" & s.CellText("F5"))
            Assert.Contains("Member Type  T8M branch Arts belongs to city Mumbai of state Maharashtra", s.CellText("A2"))

            f.chkAdvSearch.Checked = True
            ' In advanced search, text is matched as contained words. City "n" with state "a"
            ' keeps 8101 and 8103. Mumbai has no "n", so 8102 drops out.
            f.cmbBranch.Text = "" : f.cmbCity.Text = "n" : f.cmbState.Text = "a"
            f.cmdSend.PerformClick()
            s = Sheet()
            Assert.Equal("8101 Pune|8103 Chennai|Total Members : 2", Rows(s, "BG") & "|" & s.CellText("F6"))
            ' "rt" matches Arts for 8102 and 8103. 8104 is still excluded by its type.
            f.cmbBranch.Text = "rt" : f.cmbCity.Text = "" : f.cmbState.Text = ""
            f.cmdSend.PerformClick()
            s = Sheet()
            Assert.Equal("8102|8103", Rows(s, "B"))
            Assert.EndsWith("branch containing the word rt", s.CellText("A2"))
        End Using
    End Sub

    <Fact>
    Public Sub BooksListShowsEachBookWithItsStatusAndSendsThemToExcel()
        ' 8001 is free, 8002 is issued, and 8003 is written off. Each gets its own status text in
        ' column 4.
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,PurDate,Title,Author,Publisher,Subject) Values (8001,'2026-01-10','T8-Alpha','Ann Roy','Pub A','Maths'),(8002,'2026-02-11','T8-Beta','Bob','Pub B','Maths'),(8003,'2026-03-12','T8-Gamma','Ann Roy','Pub A','Physics')")
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName) Values (8001,'T8B','Reader')")
        DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned) Values (now(),now(),8002,'T8B',8001,7,'N')")
        DbFixture.Sql("Insert Into P_WriteoffBooks (AccessionNo,Narration) Values (8003,'lost')")
        Using f As frmBooksList = Open(Of frmBooksList)(AddressOf ShowBooksList)
            f.txtAccNoFrom.Text = "8001" : f.txtAccNoTo.Text = "8003"
            f.cmdShow.PerformClick()
            Assert.Equal("8001 Available|8002 Issued to : [T8B] Reader (8001)|8003 Write-off", String.Join("|", f.Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(4).Value)))

            ' Author "Ann" matches 8001 and 8003. With two data rows (4 and 5), the total lands in
            ' B6.
            f.chkAdvSearch.Checked = True : f.cmbAuthor.Text = "Ann"
            f.cmdSend.PerformClick()
            Dim s As Excel.Worksheet = Sheet()
            Assert.Equal("List of Books|8001 T8-Alpha Available|8003 T8-Gamma Write-off|Total Books : 2", s.CellText("A1") & "|" & Rows(s, "ABF") & "|" & s.CellText("B6"))
            Assert.Equal("Books having Accession No >= 8001 Accession No <= 8003 author containing the word Ann", s.CellText("A2"))
        End Using
    End Sub

    <Fact>
    Public Sub BooksListOpensTheChosenBookInDisplayMode()
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,PurDate,Title) Values (8011,'2026-01-05','T8-One'),(8012,'2026-02-06','T8-Two')")
        Using f As frmBooksList = Open(Of frmBooksList)(AddressOf ShowBooksList), box As New MsgBoxCatcher
            f.txtAccNoFrom.Text = "8011" : f.txtAccNoTo.Text = "8012"
            f.cmdShow.PerformClick()
            ' Row index 1 is the second row, accession 8012.
            f.GetType().GetMethod("Grid_CellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f.Grid, New DataGridViewCellEventArgs(1, 1)})
            Dim b As frmBooksEntry = BriraTo.My.MyProject.Forms.MDIParent1.MdiChildren.OfType(Of frmBooksEntry).Last
            Assert.Equal("DISPLAY|8012|T8-Two|06-Feb-2026", b.txtOperation.Text & "|" & b.txtAccessionNumber.Text & "|" & b.cmbTitle.Text & "|" & Format(b.dtPurchaseDate.Value, "dd-MMM-yyyy"))
            b.cmbTitle.Text = "Changed"
            ' Saving from the display screen shows no box and writes nothing.
            b.cmdSave.PerformClick()
            Assert.Empty(box.Texts)
            Assert.Equal("T8-Two", DbFixture.Sql("Select Title From L_AccessionRegister Where AccessionNo=8012"))
            ' Ctrl+D does not delete from the display screen.
            b.GetType().GetMethod("frmBooksEntry_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, New Object() {b, New KeyEventArgs(Keys.D Or Keys.Control)})
            Assert.Equal(1L, CLng(DbFixture.Sql("Select Count(*) From L_AccessionRegister Where AccessionNo=8012")))
            b.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MagazinesListSendsEachCopyWithItsStatusToExcel()
        ' The first issue has copies 1 and 2 and the second issue has copy 1. Only copy 2 of the
        ' first issue is lent out.
        DbFixture.Sql("Insert Into L_MagazineFile (Title,PublishDate,SameCopyID,FrequencyofArrival,Category) Values ('T8-Mag','2026-11-01',1,'Weekly','News'),('T8-Mag','2026-11-01',2,'Weekly','News'),('T8-Mag','2026-11-08',1,'Weekly','News')")
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName) Values (8201,'T8G','Gita')")
        DbFixture.Sql("Insert Into L_MagazineIssueReturn (TransSeqDt,IssuedDate,Title,PublishDate,SameCopyID,MemberType,MemberID,ForDays,IsReturned) Values (now(),now(),'T8-Mag','2026-11-01',2,'T8G',8201,7,'N')")
        Using f As frmMagazineList = Open(Of frmMagazineList)(AddressOf ShowMagazinesList)
            f.cmbTitle.Text = "T8-Mag"
            f.cmdSend.PerformClick()
            Dim s As Excel.Worksheet = Sheet()
            ' Three data rows (4 to 6) put the total in A7.
            Assert.Equal("List of Magazines|01-Nov-2026 1 Available|01-Nov-2026 2 Issued to : [T8G] Gita (8201)|08-Nov-2026 1 Available|Total Magazines : 3", s.CellText("A1") & "|" & Rows(s, "BCH") & "|" & s.CellText("A7"))

            f.chkAdvSearch.Checked = True : f.cmbTitle.Text = "8-Ma"
            ' The from date leaves only the later issue of the title.
            f.dtFrom.Checked = True : f.dtFrom.Value = New Date(2026, 11, 8)
            f.cmdSend.PerformClick()
            s = Sheet()
            Assert.Equal("T8-Mag 08-Nov-2026|Magazines having title containing the word 8-Ma published from 08-Nov-2026", Rows(s, "AB") & "|" & s.CellText("A2"))
        End Using
    End Sub

    <Fact>
    Public Sub JournalsListSendsEachCopyWithItsStatusToExcel()
        DbFixture.Sql("Insert Into L_JournalFile (Title,PublishDate,SameCopyID,Category) Values ('T8-Jour','2026-09-01',1,'Science'),('T8-Jour','2026-09-01',2,'Science'),('T8-Other','2026-09-01',1,'Arts')")
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName) Values (8301,'T8J','Jaya')")
        DbFixture.Sql("Insert Into L_JournalIssueReturn (TransSeqDt,IssuedDate,Title,PublishDate,SameCopyID,MemberType,MemberID,ForDays,IsReturned) Values (now(),now(),'T8-Jour','2026-09-01',1,'T8J',8301,7,'N')")
        Using f As frmJournalList = Open(Of frmJournalList)(AddressOf ShowJournalList)
            ' The title and category filters both leave out T8-Other.
            f.cmbTitle.Text = "T8-Jour" : f.cmbCategory.Text = "Science"
            f.cmdSend.PerformClick()
            Dim s As Excel.Worksheet = Sheet()
            Assert.Equal("List of Journals|T8-Jour 1 Issued to : [T8J] Jaya (8301)|T8-Jour 2 Available|Total Journals : 2", s.CellText("A1") & "|" & Rows(s, "ACH") & "|" & s.CellText("A6"))
        End Using
    End Sub

    <Fact>
    Public Sub NewspapersListSendsEachCopyWithItsStatusToExcel()
        DbFixture.Sql("Insert Into L_NewspaperFile (NewspaperName,PublishDate,SameCopyID,MediumLanguage,Place) Values ('T8-Daily','2026-12-01',1,'English','Pune'),('T8-Daily','2026-12-02',1,'English','Pune'),('T8-Daily','2026-12-03',1,'English','Pune')")
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName) Values (8401,'T8P','Prem')")
        DbFixture.Sql("Insert Into L_NewspaperIssueReturn (TransSeqDt,IssuedDate,NewspaperName,PublishDate,SameCopyID,MemberType,MemberID,ForDays,IsReturned) Values (now(),now(),'T8-Daily','2026-12-02',1,'T8P',8401,1,'N')")
        Using f As frmNewspapersList = Open(Of frmNewspapersList)(AddressOf ShowNewspaperList)
            f.cmbNewspaperName.Text = "T8-Daily"
            ' The to date keeps the issues published up to it, two of the three.
            f.dtTo.Checked = True : f.dtTo.Value = New Date(2026, 12, 2)
            f.cmdSend.PerformClick()
            Dim s As Excel.Worksheet = Sheet()
            Assert.Equal("List of Newspapers|01-Dec-2026 Available|02-Dec-2026 Issued to : [T8P] Prem (8401)|Total Newspapers : 2", s.CellText("A1") & "|" & Rows(s, "BF") & "|" & s.CellText("A6"))
        End Using
    End Sub

    <Fact>
    Public Sub AListIsRefusedToAUserWithoutTheDisplayRight()
        DbFixture.Sql("Insert Into P_User (U_ID,U_Name,Password,Active) Values('T8USER','No Lists','x','Y')")
        ' Service 1020 grants T8USER every right but display.
        DbFixture.Sql("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) Values(1020,'T8USER',1,'Y','Y','Y','N','Y','Y')")
        G__CURRENT_UID = "T8USER"
        Using f As frmMagazineList = Open(Of frmMagazineList)(AddressOf ShowMagazinesList), box As New MsgBoxCatcher
            f.cmdSend.PerformClick()
            ' The user is reset before the asserts, so a failing assert cannot leave T8USER as the
            ' current user.
            G__CURRENT_UID = "ADMIN"
            Assert.Equal("You are not authorised to show this query.", box.All)
            ' A workbook count of zero shows that the refusal came before anything was sent to
            ' Excel.
            Assert.Equal(0, Excel.Application.LastCreated.Workbooks.Count)
        End Using
    End Sub
End Class
