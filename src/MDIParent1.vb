''' <summary>
''' MDI parent window of a library application: its menu items and toolbar buttons each open a child
''' form, report or action through shared helper routines. BlockUnauthorisedServices disables the
''' items the current user may not use. It reads the global G__CURRENT_UID, so that value must be
''' set before the call, and it only ever disables items, never re-enables them. On load the window
''' shows frmMenu and keeps it behind whichever MDI child becomes active. A few handlers check
''' permission again when clicked, and exit is delegated to frmMenu.
''' </summary>
Public Class MDIParent1
    ''' <summary>
    ''' Manage various access facilities On Sub Menu Of Application
    ''' </summary>
    ''' <remarks>This procedure block application sub menu levle functionality based on authentication class parameters</remarks>
    Public Sub BlockUnauthorisedServices()
        ' The trimmed user id must equal "ADMIN" exactly, including case, to skip every check
        ' below and leave every item enabled. Any other id, including an empty one, goes through
        ' all the checks. Because nothing here sets Enabled back to True, items disabled for one
        ' user stay disabled if this runs again for an admin on the same form instance.
        If Trim(G__CURRENT_UID) <> "ADMIN" Then
            ' These three items are disabled for every non-admin user whatever their permission
            ' codes, so user creation, service authentication and transaction update are reachable
            ' only by the admin id.
            Me.AddNewUserToolStripMenuItem.Enabled = False
            Me.AutheniticationToolStripMenuItem.Enabled = False
            Me.UpdateTransactionToolStripMenuItem.Enabled = False

            ' Each number passed to CheckAuthentication identifies one service for the current
            ' user; a False result disables the related entries. The checks are independent, so
            ' their order, which is not ascending, has no effect on the result.
            If Not CheckAuthentication(460, G__CURRENT_UID) Then
                Me.mnSetup.Enabled = False
            End If
            If Not CheckAuthentication(500, G__CURRENT_UID) Then
                Me.BackupDatabaseToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(510, G__CURRENT_UID) Then
                Me.RestoreDatabaseToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(520, G__CURRENT_UID) Then
                Me.ConnectionToDatabaseToolStripMenuItem.Enabled = False
            End If
            ' Code 130 closes both routes to image management, the menu item and the TSImageMngt
            ' toolbar button, since each opens frmImageManagement.
            If Not CheckAuthentication(130, G__CURRENT_UID) Then
                Me.ImageManagementToolStripMenuItem.Enabled = False
                Me.TSImageMngt.Enabled = False
            End If
            ' One code, 600, governs four entries: book entry from the menu and toolbar, sign
            ' printing and writing off books. Denying it removes all of them together.
            If Not CheckAuthentication(600, G__CURRENT_UID) Then
                Me.BooksEntryToolStripMenuItem1.Enabled = False
                Me.TSBookEntry.Enabled = False
                Me.MNSignPrinting.Enabled = False
                Me.mnWriteoffBooks.Enabled = False
            End If
            If Not CheckAuthentication(610, G__CURRENT_UID) Then
                Me.MagazineEntryToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(620, G__CURRENT_UID) Then
                Me.NewspapersEntryToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(700, G__CURRENT_UID) Then
                Me.MnMemberTypeCreation.Enabled = False
            End If
            ' Code 710 covers member entry from both the menu and the toolbar, and also the
            ' student information update.
            If Not CheckAuthentication(710, G__CURRENT_UID) Then
                Me.mnMemberEntryForm.Enabled = False
                Me.TSMemberEntry.Enabled = False
                Me.MnUpdateStudentInfoFromOfficeSys.Enabled = False
            End If
            ' Issue and return of books is reachable from both the menu and the TSIssueReturn
            ' button, so both are disabled when code 800 is denied.
            If Not CheckAuthentication(800, G__CURRENT_UID) Then
                Me.BooksToolStripMenuItem.Enabled = False
                Me.TSIssueReturn.Enabled = False
            End If
            If Not CheckAuthentication(810, G__CURRENT_UID) Then
                Me.MagazineToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(820, G__CURRENT_UID) Then
                Me.NewspaperToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(830, G__CURRENT_UID) Then
                Me.mnFineSubmission.Enabled = False
            End If
            If Not CheckAuthentication(900, G__CURRENT_UID) Then
                Me.IssuedBooksListToolStripMenuItem.Enabled = False
            End If
            ' The due-books report has a menu item and a toolbar button, and both are gated by
            ' 910.
            If Not CheckAuthentication(910, G__CURRENT_UID) Then
                Me.mnDueBooksOnMembers.Enabled = False
                Me.TSBooksDue.Enabled = False
            End If
            ' The fine details report has a menu item and a toolbar button, and both are gated by
            ' 920.
            If Not CheckAuthentication(920, G__CURRENT_UID) Then
                Me.mnFineDetailsofMembers.Enabled = False
                Me.TSFineDue.Enabled = False
            End If
            If Not CheckAuthentication(930, G__CURRENT_UID) Then
                Me.mnFineListOfAllMembers.Enabled = False
            End If
            If Not CheckAuthentication(940, G__CURRENT_UID) Then
                Me.mnCataloging.Enabled = False
            End If
            If Not CheckAuthentication(950, G__CURRENT_UID) Then
                Me.CurrentStatusofLibrary.Enabled = False
            End If
            If Not CheckAuthentication(960, G__CURRENT_UID) Then
                Me.LibraryAuditListToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(1000, G__CURRENT_UID) Then
                Me.MembersListToolStripMenuItem.Enabled = False
            End If

            If Not CheckAuthentication(1010, G__CURRENT_UID) Then
                Me.BooksListToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(1020, G__CURRENT_UID) Then
                Me.MagazineListToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(1030, G__CURRENT_UID) Then
                Me.NewspaperListToolStripMenuItem.Enabled = False
            End If
            ' Code 400 gates the bar code menu item, whose click handler opens
            ' frmAdmitCardPrinting.
            If Not CheckAuthentication(400, G__CURRENT_UID) Then
                Me.MnBarCodePrinting.Enabled = False
            End If
            If Not CheckAuthentication(630, G__CURRENT_UID) Then
                Me.JournalEntryToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(825, G__CURRENT_UID) Then
                Me.JournalToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(1040, G__CURRENT_UID) Then
                Me.JournalListToolStripMenuItem.Enabled = False
            End If
            If Not CheckAuthentication(1050, G__CURRENT_UID) Then
                Me.PrintLibraryCardToolStripMenuItem.Enabled = False
            End If

        End If
    End Sub

    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' frmMenu is opened with a plain Show when the parent loads, not through ShowChild.
        frmMenu.Show()
    End Sub

    ''' <summary>
    ''' Push Menu Form To Back
    ''' </summary>
    Private Sub MDIParent1_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        ' Runs on every child activation, so frmMenu drops behind each newly activated child form
        ' instead of covering it.
        frmMenu.SendToBack()
    End Sub

    Private Sub mnChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnChangePassword.Click
        ' Some forms are opened through ShowChild and others, such as backup, restore and about,
        ' through their own Show. A new entry should follow whichever route its form already uses.
        ShowChild(frmChangePassword)

    End Sub

    Private Sub AddNewUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewUserToolStripMenuItem.Click
        ' The leading argument 1 is passed by every menu and toolbar path to these Show helpers,
        ' so a toolbar button opens its form exactly as the matching menu item does.
        ShowUserCreationForm(1)
    End Sub


    Private Sub mnSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSetup.Click
        ShowSetupForm(1)
    End Sub

    Private Sub StudentListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmMemberList.Show()
    End Sub

    Private Sub BackupDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupDatabaseToolStripMenuItem.Click
        frmBackupSQLServer.Show()
    End Sub

    Private Sub RestoreDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreDatabaseToolStripMenuItem.Click
        frmRestoreToSQLServer.Show()
    End Sub

    Private Sub ManagePhotographToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowChild(frmImageManagement)
    End Sub

    Private Sub ConnectionToDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionToDatabaseToolStripMenuItem.Click
        ' ReSetConnectionString reports success as a Boolean. On False the user gets an error and
        ' the handler stops before the restart notice. On True the new connection is not applied
        ' now; the message tells the user to restart.
        If Not ReSetConnectionString() Then
            MsgBox("Fail to make connection to the Database Server.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        MsgBox("Exit from software and restart again to get effect of new Database Connection.", MsgBoxStyle.Information)
    End Sub

    Private Sub AutheniticationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutheniticationToolStripMenuItem.Click
        ShowChild(frmServiceAuthentication)
    End Sub

    Private Sub BooksEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BooksEntryToolStripMenuItem1.Click
        ' Same arguments (1, 0) as TSBookEntry_Click, keeping the two routes identical.
        ShowBooksEntryForm(1, 0)
    End Sub

    Private Sub ImageManagementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageManagementToolStripMenuItem.Click
        ShowChild(frmImageManagement)
    End Sub

    Private Sub mnMemberEntryForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMemberEntryForm.Click
        ' Same arguments (1, "", 0) as TSMemberEntry_Click. Change both together if the entry mode
        ' changes.
        ShowMemberEntryForm(1, "", 0)
    End Sub

    Private Sub MnMemberTypeCreation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnMemberTypeCreation.Click
        ShowMemberTypeForm(1)
    End Sub

    Private Sub BooksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BooksToolStripMenuItem.Click
        ' Arguments (1, 0) match TSIssueReturn_Click.
        ShowIssueReturnForm(1, 0)
    End Sub

    Private Sub MagazineEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagazineEntryToolStripMenuItem.Click
        ShowMagazineEntryForm(1)
    End Sub

    Private Sub MagazineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagazineToolStripMenuItem.Click
        ShowMagazineIssueReturnForm(1)
    End Sub

    Private Sub NewspapersEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewspapersEntryToolStripMenuItem.Click
        ShowNewspaperEntryForm(1)
    End Sub

    Private Sub NewspaperToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewspaperToolStripMenuItem.Click
        ShowNewspaperIssueReturnForm(1)
    End Sub

    Private Sub LibraryAuditListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibraryAuditListToolStripMenuItem.Click
        ShowAuditCheckList()
    End Sub

    Private Sub IssuedBooksListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IssuedBooksListToolStripMenuItem.Click
        ShowIssuedBookList()
    End Sub

    Private Sub mnFineSubmission_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFineSubmission.Click
        ShowFineSubmissionForm(1)

    End Sub

    Private Sub mnFineDetailsofMembers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFineDetailsofMembers.Click
        ShowFineDetailsofMember()
    End Sub

    Private Sub mnDueBooksOnMembers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnDueBooksOnMembers.Click
        ShowDueBooksOnMember()
    End Sub

    Private Sub mnFineListOfAllMembers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFineListOfAllMembers.Click
        ShowFineListOfAllMember()
    End Sub

    Private Sub CurrentStatusofLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentStatusofLibrary.Click
        ' Permission is checked again at click time through PermissionOnCCC with the same code,
        ' 950, that BlockUnauthorisedServices uses. This check also applies to the admin id, which
        ' skips the menu-level checks. Only a Display value of exactly "Y" allows the status
        ' screen; any other value, including empty, shows the refusal message.
        Dim N As New PermissionOnCCC(950)
        If N.Display <> "Y" Then
            MsgBox("You are not authorised to show the current librarry status.", MsgBoxStyle.Information)
        Else
            ShowLibraryCurrentStatus()
        End If
    End Sub

    Private Sub MembersListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MembersListToolStripMenuItem.Click
        ShowMembersList()
    End Sub

    Private Sub BooksListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BooksListToolStripMenuItem.Click
        ShowBooksList()
    End Sub

    Private Sub MagazineListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagazineListToolStripMenuItem.Click
        ShowMagazinesList()
    End Sub

    Private Sub NewspaperListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewspaperListToolStripMenuItem.Click
        ShowNewspaperList()
    End Sub

    Private Sub JournalEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JournalEntryToolStripMenuItem.Click
        ShowJournalEntryForm(1)
    End Sub

    Private Sub JournalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JournalToolStripMenuItem.Click
        ShowJournalIssueReturnForm(1)
    End Sub

    Private Sub JournalListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JournalListToolStripMenuItem.Click
        ShowJournalList()
    End Sub

    Private Sub PrintLibraryCardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintLibraryCardToolStripMenuItem.Click
        PrintLibraryCard()
    End Sub

    Private Sub UpdateTransactionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateTransactionToolStripMenuItem.Click
        ShowUpdateTransactionForm()
    End Sub

    Private Sub mnCataloging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCataloging.Click
        ShowCataloging()

    End Sub

    Private Sub mnHelpFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnHelpFile.Click
        ' Help opens by simulating an F1 key press rather than calling a help viewer. The key goes
        ' to whichever control has focus, so the result depends on that form's F1 handling.
        SendKeys.Send("{F1}")

    End Sub

    Private Sub mnAboutProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAboutProduct.Click
        frmAboutProduct.Show()
    End Sub

    Private Sub MnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnExit.Click
        ' Exit is handled by frmMenu, so shutdown logic lives in one place for every route that
        ' leaves the software.
        frmMenu.ExitPointFromSoftware()

    End Sub

    Private Sub TSMemberEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMemberEntry.Click
        ' Mirrors mnMemberEntryForm_Click, and both are disabled together by code 710.
        ShowMemberEntryForm(1, "", 0)

    End Sub

    Private Sub TSBookEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBookEntry.Click
        ' Mirrors BooksEntryToolStripMenuItem1_Click under code 600.
        ShowBooksEntryForm(1, 0)

    End Sub

    Private Sub TSIssueReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSIssueReturn.Click
        ' Mirrors BooksToolStripMenuItem_Click under code 800.
        ShowIssueReturnForm(1, 0)
    End Sub

    Private Sub TSLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSLock.Click
        ' ShowDialog opens the lock modally, so the parent and its children take no input until
        ' frmTerminalLock closes. This button is not gated by any permission code.
        frmTerminalLock.ShowDialog()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to TSBooksDue and opens the same due-books report as
    ''' mnDueBooksOnMembers.
    ''' </summary>
    Private Sub TSNoDues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBooksDue.Click
        ShowDueBooksOnMember()
    End Sub

    Private Sub TSFineDue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSFineDue.Click
        ' Same report as mnFineDetailsofMembers; both are gated by code 920.
        ShowFineDetailsofMember()
    End Sub

    Private Sub TSImageMngt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSImageMngt.Click
        ' The third route to frmImageManagement, matching ImageManagementToolStripMenuItem_Click
        ' under code 130.
        ShowChild(frmImageManagement)
    End Sub

    Private Sub MnBarCodePrinting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnBarCodePrinting.Click
        ' The bar code menu item opens frmAdmitCardPrinting, and code 400 governs it.
        ShowChild(frmAdmitCardPrinting)
    End Sub

    Private Sub MNSignPrinting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNSignPrinting.Click
        ' Sign printing falls under code 600 along with book entry, so users who cannot enter
        ' books cannot reach it either.
        ShowChild(frmSignPrint)
    End Sub

    Private Sub MnUpdateStudentInfoFromOfficeSys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnUpdateStudentInfoFromOfficeSys.Click
        ' Called with its module name, ModuleLinkLibrary, unlike the other helpers. The item is
        ' gated by code 710 together with member entry.
        ModuleLinkLibrary.ShowUpdateStudentInfoForm()
    End Sub

    Private Sub mnWriteoffBooks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnWriteoffBooks.Click
        ' Write-off also falls under code 600, sharing its permission with book entry and sign
        ' printing.
        ShowChild(frmWriteoffBooks)
    End Sub
End Class
