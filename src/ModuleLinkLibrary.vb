' Opens the application's screens. Most routines create a fresh form, set its operation mode and
' optional keys through late-bound properties, and pass it to ShowChild. ShowChild makes the form
' a child of MDIParent1 and shows it without blocking. The setup screen differs: its mode goes
' through the global G__OPERATION, and its default instance is shown modally. The member ID lookup
' is also modal, and its result is copied back into a caller's text box.
Option Explicit On
Module ModuleLinkLibrary

    ''' <summary>
    ''' Carries the mode for the setup screen. ShowSetupForm shows a default instance rather than a
    ''' new object, so the mode is set here instead of on a property.
    ''' </summary>
    Public G__OPERATION As Byte
    ''' <summary>
    ''' Operation codes 1 to 5 that callers pass as the Operation argument. The Show routines
    ''' forward them unchanged into each form's byteOperation.
    ''' </summary>
    Public Const GC__ADDNEW As Short = 1
    Public Const GC__MODIFY As Short = 2
    Public Const GC__DELETE As Short = 3
    Public Const GC__QUIT As Short = 4
    Public Const GC__DISPLAY As Short = 5
    Public G__tmpMemberType As String

    ''' <summary>
    ''' Shows a screen as a child of the main window. The parent is set before Show because under
    ''' Mono a form that becomes an MDI child during its own Load is loaded a second time.
    ''' </summary>
    Sub ShowChild(ByVal Child As System.Windows.Forms.Form)
        Child.MdiParent = MDIParent1
        Child.Show()
    End Sub

    Sub ShowUserCreationForm(ByVal Operation As Byte)
        ' The variable is declared As Object, so byteOperation and the other members set in these
        ' routines resolve only at run time. A misspelled or missing member compiles but fails
        ' when the routine runs.
        Dim objUserCreation As Object = New frmUserCreation()
        objUserCreation.byteOperation = Operation
        ShowChild(objUserCreation)
    End Sub
    Sub ShowSetupForm(ByVal Operation As Byte)
        G__OPERATION = Operation
        ' ShowDialog blocks until the setup screen closes. Because the default instance is reused,
        ' it is not recreated on each call, unlike the child forms.
        frmSetup.ShowDialog()
    End Sub
    Sub ShowBooksEntryForm(ByVal Operation As Byte, Optional ByVal AccessionNo As Long = 0)
        Dim objBooksEntry As Object = New frmBooksEntry()
        objBooksEntry.byteOperation = Operation
        ' When the caller omits AccessionNo, the form receives 0.
        objBooksEntry.lngAccessionNo = AccessionNo
        ShowChild(objBooksEntry)
    End Sub
    Sub ShowMemberEntryForm(ByVal Operation As Byte, Optional ByVal strMemberType As String = "", Optional ByVal lngMemberID As Long = 0)
        ' Omitted arguments reach the form as an empty member type and member ID 0.
        Dim objMemberEntry As Object = New frmMemberEntry()
        objMemberEntry.byteOperation = Operation
        objMemberEntry.strMemberType = strMemberType
        objMemberEntry.lngMemberID = lngMemberID
        ShowChild(objMemberEntry)
    End Sub
    Sub ShowUpdateStudentInfoForm()
        ' Report and list screens that take no mode are only created and shown.
        Dim objUpdateStudentInfo As Object = New frmUpdateStudentInfo()
        ShowChild(objUpdateStudentInfo)
    End Sub
    Sub ShowMemberTypeForm(ByVal Operation As Byte)
        Dim objMemberType As Object = New frmMembersType()
        objMemberType.byteOperation = Operation
        ShowChild(objMemberType)
    End Sub
    Sub ShowIssueReturnForm(ByVal Operation As Byte, Optional ByVal AccessionNo As Long = 0)
        ' Issue/return takes the same optional accession number as books entry, which defaults to
        ' 0.
        Dim objIssueReturn As Object = New frmIssueReturn()
        objIssueReturn.byteOperation = Operation
        objIssueReturn.lngAccessionNo = AccessionNo
        ShowChild(objIssueReturn)
    End Sub
    Sub ShowMagazineEntryForm(ByVal Operation As Byte)
        Dim objMagazineEntry As Object = New frmMagazineEntry()
        objMagazineEntry.byteOperation = Operation
        ShowChild(objMagazineEntry)
    End Sub
    Sub ShowJournalEntryForm(ByVal Operation As Byte)
        Dim objJournalEntry As Object = New frmJournalEntry()
        objJournalEntry.byteOperation = Operation
        ShowChild(objJournalEntry)
    End Sub
    Sub ShowMagazineIssueReturnForm(ByVal Operation As Byte)
        Dim objMagazineIssueReturn As Object = New frmMagazineIssueReturn()
        objMagazineIssueReturn.byteOperation = Operation
        ShowChild(objMagazineIssueReturn)
    End Sub
    Sub ShowJournalIssueReturnForm(ByVal Operation As Byte)
        Dim objJournalIssueReturn As Object = New frmJournalIssueReturn()
        objJournalIssueReturn.byteOperation = Operation
        ShowChild(objJournalIssueReturn)
    End Sub
    Sub ShowNewspaperEntryForm(ByVal Operation As Byte)
        Dim objNewspaperEntry As Object = New frmNewspaperEntry()
        objNewspaperEntry.byteOperation = Operation
        ShowChild(objNewspaperEntry)
    End Sub
    Sub ShowNewspaperIssueReturnForm(ByVal Operation As Byte)
        Dim objNewspaperIssueReturn As Object = New frmNewspaperIssueReturn()
        objNewspaperIssueReturn.byteOperation = Operation
        ShowChild(objNewspaperIssueReturn)
    End Sub
    Sub ShowAuditCheckList()
        Dim objAuditCheckList As Object = New frmAuditCheckList()
        ShowChild(objAuditCheckList)
    End Sub
    Sub ShowIssuedBookList()
        Dim objIssuedBookList As Object = New frmIssuedBookList()
        ShowChild(objIssuedBookList)
    End Sub
    Sub ShowFineSubmissionForm(ByVal Operation As Byte)
        ' The fine submission screen receives its mode like the entry screens.
        Dim objFineSubmission As Object = New frmFineSubmission()
        objFineSubmission.byteOperation = Operation
        ShowChild(objFineSubmission)
    End Sub
    Sub ShowFineDetailsofMember()
        Dim objFineDetailsofMember As Object = New frmFineDetailsofMember()
        ShowChild(objFineDetailsofMember)
    End Sub
    Sub ShowDueBooksOnMember()
        Dim objDueBooksOnMember As Object = New frmDueBooksOnMember()
        ShowChild(objDueBooksOnMember)
    End Sub
    Sub ShowFineListOfAllMember()
        Dim objFineListOfAllMembes As Object = New frmFineListOfAllMembers()
        ShowChild(objFineListOfAllMembes)
    End Sub
    Sub ShowLibraryCurrentStatus()
        Dim objLibraryCurrentStatus As Object = New frmLibraryCurrentStatus()
        ShowChild(objLibraryCurrentStatus)
    End Sub
    Sub ShowCataloging()
        Dim objCatalogs As Object = New frmCataloging()
        ShowChild(objCatalogs)
    End Sub
    Sub ShowMembersList()
        Dim objMembersList As Object = New frmMemberList()
        ShowChild(objMembersList)
    End Sub
    Sub ShowBooksList()
        Dim objBooksList As Object = New frmBooksList()
        ShowChild(objBooksList)
    End Sub
    Sub ShowMagazinesList()
        Dim objMagazinesList As Object = New frmMagazineList()
        ShowChild(objMagazinesList)
    End Sub
    Sub ShowJournalList()
        Dim objJournalList As Object = New frmJournalList()
        ShowChild(objJournalList)
    End Sub
    Sub ShowNewspaperList()
        Dim objNewspaperList As Object = New frmNewspapersList()
        ShowChild(objNewspaperList)
    End Sub
    Sub PrintLibraryCard()
        ' Only opens the card printing screen as a child window; no printing happens in this
        ' routine.
        Dim objCardPrinting As Object = New frmCardPrinting()
        ShowChild(objCardPrinting)
    End Sub
    Sub ShowUpdateTransactionForm()
        Dim objUpdateTransaction As Object = New frmUpdateTransaction()
        ShowChild(objUpdateTransaction)
    End Sub
    Sub ShowFindAndSetMemberID(ByRef RegistrationTextBox As System.Windows.Forms.TextBox, ByVal strMemberType As String)
        ' The lookup receives the member type as a filter and is shown modally. Its selection is
        ' therefore available as soon as ShowDialog returns.
        Dim objGetMemberIDList As Object = New frmGetMemberIDList()
        objGetMemberIDList.MemberType = strMemberType
        objGetMemberIDList.ShowDialog()
        ' The text box is filled only when it is blank after trimming. For example, "   " is
        ' replaced by the lookup's registration number, while "1042" is kept.
        If Trim(RegistrationTextBox.Text) = "" Then
            ' lngRegNo is converted to text on assignment, so a registration number of 57 becomes
            ' "57".
            RegistrationTextBox.Text = objGetMemberIDList.lngRegNo
        End If
        ' A form shown with ShowDialog is not disposed when it closes. Its handle is released
        ' here, after lngRegNo has been read.
        objGetMemberIDList.Dispose()
    End Sub
End Module
