Imports System.IO
Imports System.Reflection

''' <summary>
''' Catalogue entry: magazines, journals, newspapers, books, images and write-off, through the
''' forms' own code. Accession numbers 5000-5999, titles "T5-...".
''' </summary>
<Collection("db")>
Public Class CatalogueTests
    ''' <summary>
    ''' Every copy uses this one date, so each lookup by name, publish date and copy matches the
    ''' rows the form wrote.
    ''' </summary>
    Private Shared ReadOnly PubDate As New Date(2026, 11, 2)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test.
    ''' </summary>
    Public Sub New(ByVal db As DbFixture)
        ' The forms are MDI children; they are shown only inside a shown container.
        DbFixture.StartProgram()
    End Sub

    ''' <summary>
    ''' Find searches nested containers too. Indexing with (0) throws if no control has that name.
    ''' </summary>
    Private Shared Function C(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Type.GetMethod on a derived class does not return the private methods of its base classes,
    ''' so the search climbs BaseType until one declares the method. If none does, t ends as Nothing
    ''' and the next call throws.
    ''' </summary>
    Private Shared Sub Run(ByVal f As Form, ByVal method As String, ByVal ParamArray args() As Object)
        ' A form that inherits another (frmJournalEntry) finds its handlers in the base class.
        Dim t As Type = f.GetType()
        While t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            t = t.BaseType
        End While
        t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ''' <summary>Ctrl+&lt;key&gt; through the form's KeyDown handler, as the keyboard does.</summary>
    Private Shared Sub CtrlKey(ByVal f As Form, ByVal key As Keys, Optional ByVal modifier As Keys = Keys.Control)
        ' OnKeyDown is protected on Control, so it is found on the form's own type and raises the
        ' form's KeyDown. Pass Keys.None as the modifier to send a plain key, such as PageDown.
        Run(f, "OnKeyDown", New KeyEventArgs(modifier Or key))
    End Sub

    ''' <summary>Ctrl+S (or Ctrl+D) through the form's key handler, answering Yes; returns the message texts.</summary>
    Private Shared Function Save(ByVal f As Form, Optional ByVal key As Keys = Keys.S) As String
        ' Pending messages are handled first, so the last typed values and focus changes have
        ' reached the form before the key arrives.
        Application.DoEvents()
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            CtrlKey(f, key)
            Application.DoEvents()
            Return box.All
        End Using
    End Function

    ''' <summary>Shows the form as the program does.</summary>
    Private Shared Sub Open(ByVal f As Form)
        ShowChild(f)
        Application.DoEvents()
    End Sub

    ''' <summary>The books entry form from the menu, with an accession number typed and left.</summary>
    Private Shared Function OpenBook(ByVal AccNo As Long) As frmBooksEntry
        ' The form is opened in operation 1. The accession number's LostFocus handler loads an
        ' existing book. Focus then goes to the title, as it would when the user leaves the box.
        Dim f As New frmBooksEntry With {.byteOperation = 1}
        Open(f)
        f.txtAccessionNumber.Text = AccNo
        Run(f, "txtAccessionNumber_LostFocus", f, EventArgs.Empty)
        f.ActiveControl = f.cmbTitle
        Return f
    End Function

    Private Shared Sub CloseForms()
        ' OpenForms changes as forms close, so it is copied with ToList before looping. The MDI
        ' parent and the menu stay open.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Name <> "MDIParent1" And f.Name <> "frmMenu" Then f.Close()
        Next
        ' Under Mono the closing messages must be handled before the next message box shows.
        Application.DoEvents()
    End Sub

    ''' <summary>A new entry form with the copy's key typed in (and looked up, as leaving Copy ID does).</summary>
    Private Shared Function OpenCopy(ByVal f As Form, ByVal nameBox As String, ByVal name As String, ByVal copy As Integer) As Form
        ' Form has no byteOperation, so the call is late-bound. A form without that member throws
        ' MissingMemberException.
        CObj(f).byteOperation = 1
        Open(f)
        C(f, nameBox).Text = name
        CType(C(f, "dtPublishDate"), DateTimePicker).Value = PubDate
        C(f, "txtCopyID").Text = copy
        ' Running the Copy ID handler looks up the key (name, PubDate, copy), which puts the form
        ' in NEW or MODIFY, as checked below.
        Run(f, "txtCopyID_LostFocus", f, EventArgs.Empty)
        f.ActiveControl = C(f, "cmbPlace")
        Return f
    End Function

    ''' <summary>
    ''' Adds two copies, loads one again by its key and changes its place, then deletes it; the
    ''' other copy stays.
    ''' </summary>
    Private Shared Sub AddModifyDelete(ByVal NewForm As Func(Of Form), ByVal nameBox As String, ByVal table As String, ByVal nameCol As String, ByVal name As String)
        ' The three "?" markers take their values by position: name, publish date and copy number.
        Dim sqlPlace As String = "Select Place From " & table & " Where " & nameCol & "=? And PublishDate=? And SameCopyID=?"
        ' Each copy is added in a fresh form, which must be in NEW mode and ask for confirmation
        ' before saving.
        For copy As Integer = 1 To 2
            Dim f As Form = OpenCopy(NewForm(), nameBox, name, copy)
            Assert.Equal("NEW", C(f, "txtOperation").Text)
            C(f, "cmbPlace").Text = "Rack " & copy
            C(f, "cmbPrintLang").Text = "English"
            Assert.Equal("Do you want to save this record?", Save(f))
            CloseForms()
            Assert.Equal("Rack " & copy, DbFixture.Sql(sqlPlace, name, PubDate, copy))
        Next
        ' Loading copy 2 again must switch the form to MODIFY and show the place that was saved.
        Dim g As Form = OpenCopy(NewForm(), nameBox, name, 2)
        Assert.Equal("MODIFY", C(g, "txtOperation").Text)
        Assert.Equal("Rack 2", C(g, "cmbPlace").Text)
        C(g, "cmbPlace").Text = "Shelf 9"
        Assert.Equal("Do you want to save the changes?", Save(g))
        CloseForms()
        Assert.Equal("Shelf 9", DbFixture.Sql(sqlPlace, name, PubDate, 2))
        ' The print language set when the copy was added must survive the change of place.
        Assert.Equal("English", DbFixture.Sql("Select PrnLang From " & table & " Where " & nameCol & "=? And SameCopyID=2", name))
        Save(OpenCopy(NewForm(), nameBox, name, 2), Keys.D)
        CloseForms()
        ' DbFixture.Sql gives Nothing when no row matches, so this proves copy 2 is gone while
        ' copy 1 stays.
        Assert.Null(DbFixture.Sql(sqlPlace, name, PubDate, 2))
        Assert.Equal("Rack 1", DbFixture.Sql(sqlPlace, name, PubDate, 1))
    End Sub

    <Fact>
    Public Sub MagazineEntryAddsModifiesAndDeletesCopies()
        ' The same add, modify and delete cycle runs for each periodical form, each with its own
        ' table and name column.
        AddModifyDelete(Function() New frmMagazineEntry, "cmbTitle", "L_MagazineFile", "Title", "T5-Magazine")
        ' The issue/return form reads the copy by its publish date text.
        Assert.Equal("English", getPrintLangMagazin("T5-Magazine", PubDate, 1))
    End Sub

    <Fact>
    Public Sub JournalEntryAddsModifiesAndDeletesCopies()
        AddModifyDelete(Function() New frmJournalEntry, "cmbTitle", "L_JournalFile", "Title", "T5-Journal")
        Assert.Equal("English", getPrintLangJournal("T5-Journal", PubDate, 1))
    End Sub

    <Fact>
    Public Sub NewspaperEntryAddsModifiesAndDeletesCopies()
        AddModifyDelete(Function() New frmNewspaperEntry, "cmbNewspaperName", "L_NewspaperFile", "NewspaperName", "T5-Newspaper")
        Assert.Equal("English", getPrintLangNewsPaper("T5-Newspaper", PubDate, 1))
    End Sub

    <Fact>
    Public Sub MagazineCopyOnLoanIsNotDeletedAndAStoredCopyIsNotAddedAgain()
        ' The copy has a loan that is not returned (IsReturned 'N'), which must block its
        ' deletion.
        DbFixture.Sql("Insert Into L_MagazineFile (Title,PublishDate,SameCopyID,Place,PrnLang) Values(?,?,1,'Rack','English')", "T5-Loaned", PubDate)
        DbFixture.Sql("Insert Into L_MagazineIssueReturn (TransSeqDt,IssuedDate,Title,PublishDate,SameCopyID,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine,IssuedByUser,ReturnedToUser) Values(?,?,?,?,1,'T5',5001,7,'N',?,0,'ADMIN',' ')", Now, Today, "T5-Loaned", PubDate, Today)
        Dim f As Form = OpenCopy(New frmMagazineEntry, "cmbTitle", "T5-Loaned", 1)
        ' The refused delete leaves the form in MODIFY with the copy still loaded.
        Assert.Contains("Deletion Ristricted", Save(f, Keys.D))
        Assert.Equal("MODIFY", C(f, "txtOperation").Text)
        CloseForms()
        Assert.Equal("Rack", DbFixture.Sql("Select Place From L_MagazineFile Where Title=?", "T5-Loaned"))
        ' The same key typed into a new form while it is in NEW mode is refused.
        Dim g As New frmMagazineEntry With {.byteOperation = 1}
        Open(g)
        g.cmbTitle.Text = "T5-Loaned"
        g.dtPublishDate.Value = PubDate
        g.txtCopyID.Text = "1"
        Assert.Contains("Already Exists", Save(g))
        Assert.Equal(1, CInt(DbFixture.Sql("Select Count(*) From L_MagazineFile Where Title=?", "T5-Loaned")))
        CloseForms()
    End Sub

    <Fact>
    Public Sub BooksEntryAddsSeveralCopiesModifiesPagesAndDeletes()
        Dim f As New frmBooksEntry With {.byteOperation = 1}
        Open(f)
        ' With Auto ticked, the form proposes one more than the largest accession number in the
        ' register.
        f.chkAuto.Checked = True
        Assert.Equal(Val(DbFixture.Sql("Select Max(AccessionNo) From L_AccessionRegister").ToString) + 1, CLng(f.txtAccessionNumber.Text))
        f.chkAuto.Checked = False
        f.txtAccessionNumber.Text = "5001"
        f.cmbTitle.Text = "T5-Book"
        ' Three copies from 5001 are saved as 5001 to 5003. Each gets the English print language,
        ' though none was chosen.
        f.chkMultipleCopy.Checked = True
        f.txtNoofBooks.Text = "3"
        Save(f)
        CloseForms()
        Assert.Equal(3, CInt(DbFixture.Sql("Select Count(*) From L_AccessionRegister Where Title=? And AccessionNo Between 5001 And 5003 And PrnLang='English'", "T5-Book")))
        Dim g As frmBooksEntry = OpenBook(5002)
        Assert.Equal("T5-Book", g.cmbTitle.Text)
        g.txtEdition.Text = "Second"
        Save(g)
        CloseForms()
        Assert.Equal("Second", DbFixture.Sql("Select Edition From L_AccessionRegister Where AccessionNo=5002"))
        ' 5002's bill date is cleared, so its checkbox is off when it is loaded. PageDown then
        ' moves to 5003, whose date must be ticked again.
        DbFixture.Sql("Update L_AccessionRegister Set BillDate=Null Where AccessionNo=5002")
        Dim h As frmBooksEntry = OpenBook(5002)
        CtrlKey(h, Keys.PageDown, Keys.None)
        Assert.Equal("5003", h.txtAccessionNumber.Text)
        ' A bill date shows again after a book without one.
        Assert.True(h.dtBillDate.Checked)
        ' Ctrl+D deletes the book now shown, 5003, which leaves 5001 and 5002.
        Save(h, Keys.D)
        CloseForms()
        Assert.Equal(2, CInt(DbFixture.Sql("Select Count(*) From L_AccessionRegister Where Title=?", "T5-Book")))
    End Sub

    <Fact>
    Public Sub IssuedBookIsNotDeleted()
        ' An unreturned loan on 5010 must block its deletion.
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title,PurDate) Values(5010,'T5-Lent',?)", Today)
        DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned) Values(?,?,5010,'T5',5010,7,'N')", Now, Today)
        Dim f As frmBooksEntry = OpenBook(5010)
        Assert.Contains("Deletion Ristricted", Save(f, Keys.D))
        CloseForms()
        Assert.Equal("T5-Lent", DbFixture.Sql("Select Title From L_AccessionRegister Where AccessionNo=5010"))
    End Sub

    ''' <summary>
    ''' A blank PNG, 20 pixels high, whose width (41, 42 or 43) tells the three pictures apart when
    ''' they are read back. The file name includes the width, so each picture has its own file.
    ''' </summary>
    Private Shared Function MakePng(ByVal w As Integer) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "t5-" & w & ".png")
        Using bmp As New Bitmap(w, 20)
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    <Fact>
    Public Sub ImageManagementSavesAndShowsBookCoverMemberPhotoAndUsedPicture()
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title,Author,PurDate) Values(5020,'T5-Pictured','A5',?),(5021,'T5-Plain','A5',?)", Today, Today)
        DbFixture.Sql("Insert Into L_MemberType (MemberType) Values('T5')")
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName) Values(5020,'T5','M5')")
        Dim f As New frmImageManagement
        Open(f)
        f.txtAccessionNo.Text = "5020"
        Run(f, "txtAccessionNo_LostFocus", f, EventArgs.Empty)
        ' The pictures are set through ImageLocation, so no file dialog is opened.
        f.picBookImage.ImageLocation = MakePng(41)
        f.cmbMemberType.Text = "T5"
        f.txtMemberID.Text = "5020"
        Run(f, "txtMemberID_LostFocus", f, EventArgs.Empty)
        f.picPhotograph.ImageLocation = MakePng(42)
        f.txtImageID.Text = "T5-Logo"
        f.picImage.ImageLocation = MakePng(43)
        Using box As New MsgBoxCatcher(DialogResult.OK)
            Run(f, "cmdSaveBook_Click", f, EventArgs.Empty)
            Run(f, "cmbSave_Click", f, EventArgs.Empty)
            Run(f, "cmdSaveImg_Click", f, EventArgs.Empty)
            ' Saved again, the new picture is updated; a book loaded next gets no picture chosen for the last.
            Run(f, "cmdSaveImg_Click", f, EventArgs.Empty)
            ' 5021 is saved with no picture chosen for it, and must get no row from the picture
            ' chosen for 5020.
            f.txtAccessionNo.Text = "5021"
            Run(f, "txtAccessionNo_LostFocus", f, EventArgs.Empty)
            Run(f, "cmdSaveBook_Click", f, EventArgs.Empty)
            Assert.Equal("", box.All)
        End Using
        ' One query joins the four counts: 5020's cover, 5020's photograph, T5-Logo's picture and
        ' 5021's cover.
        Assert.Equal("1 1 1 0", DbFixture.Sql("Select (Select Count(*) From L_BooksImage Where AccessionNumber=5020 And CoverPage Is Not Null) || ' ' || (Select Count(*) From P_Photograph Where MemberID=5020) || ' ' || (Select Count(*) From P_UsedPicture Where PictureID='T5-Logo') || ' ' || (Select Count(*) From L_BooksImage Where AccessionNumber=5021)"))
        CloseForms()
        Dim g As New frmImageManagement
        Open(g)
        g.txtAccessionNo.Text = "5020"
        Run(g, "txtAccessionNo_LostFocus", g, EventArgs.Empty)
        ' A fresh form reloads each saved picture, and the 41, 42 and 43 pixel widths show which
        ' one came back.
        Assert.Equal("MODIFY", g.txtOperation2.Text)
        Assert.Equal(41, g.picBookImage.Image.Width)
        g.cmbMemberType.Text = "T5"
        g.txtMemberID.Text = "5020"
        Run(g, "txtMemberID_LostFocus", g, EventArgs.Empty)
        Assert.Equal("M5", g.txtMemberName.Text)
        Assert.Equal(42, g.picPhotograph.Image.Width)
        ' No handler is run after the ID is typed here, yet the form must show MODIFY and the
        ' saved picture.
        g.txtImageID.Text = "T5-Logo"
        Assert.Equal("MODIFY", g.txtOperation1.Text)
        Assert.Equal(43, g.picImage.Image.Width)
        CloseForms()
        ' The books entry form shows the cover when Show picture is on.
        G__SHOWCOVERPAGE = "Y"
        Dim b As frmBooksEntry = OpenBook(5020)
        Assert.Equal(41, b.picCoverPage.Image.Width)
        CloseForms()
    End Sub

    <Fact>
    Public Sub WriteoffChangesStatusNarrationAndIsDeleted()
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title,Author,PurDate) Values(5030,'T5-Old','A5',?)", Today)
        Dim f As New frmWriteoffBooks
        Open(f)
        f.txtAccessionNumber.Text = "5030"
        Run(f, "txtAccessionNumber_LostFocus", f, EventArgs.Empty)
        f.ActiveControl = f.txtNarration
        f.txtNarration.Text = "Torn"
        ' The first save writes off the book, the second changes only its narration, and Ctrl+D
        ' removes the write-off, so the status goes back to Available.
        Save(f)
        Assert.Equal("Write-off", getBookStatus(5030))
        f.txtNarration.Text = "Torn cover"
        Save(f)
        Assert.Equal("Torn cover", DbFixture.Sql("Select Narration From P_WriteoffBooks Where AccessionNo=5030"))
        Save(f, Keys.D)
        CloseForms()
        Assert.Equal("Available", getBookStatus(5030))
    End Sub

    <Fact>
    Public Sub BookOnLoanIsNotWrittenOff()
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title,Author,PurDate) Values(5031,'T5-Out','A5',?)", Today)
        ' An unreturned loan on 5031 must make the write-off fail, with no P_WriteoffBooks row
        ' written.
        DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned) Values(?,?,5031,'T5',5031,7,'N')", Now, Today)
        Dim f As New frmWriteoffBooks
        Open(f)
        f.txtAccessionNumber.Text = "5031"
        Run(f, "txtAccessionNumber_LostFocus", f, EventArgs.Empty)
        f.ActiveControl = f.txtNarration
        f.txtNarration.Text = "Lost"
        Assert.Contains("can not write-off", Save(f))
        CloseForms()
        Assert.Null(DbFixture.Sql("Select Narration From P_WriteoffBooks Where AccessionNo=5031"))
    End Sub
End Class
