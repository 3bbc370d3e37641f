<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent1))
        Me.TopStrip = New System.Windows.Forms.ToolStrip
        Me.TSMemberEntry = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSBookEntry = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TSIssueReturn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TSLock = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSBooksDue = New System.Windows.Forms.ToolStripButton
        Me.TSFineDue = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.TSImageMngt = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.mnSystemSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.AddNewUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.BooksEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BooksEntryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MagazineEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JournalEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewspapersEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnBarCodePrinting = New System.Windows.Forms.ToolStripMenuItem
        Me.MNSignPrinting = New System.Windows.Forms.ToolStripMenuItem
        Me.MembersEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnMemberTypeCreation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnMemberEntryForm = New System.Windows.Forms.ToolStripMenuItem
        Me.IssueReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BooksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MagazineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewspaperToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JournalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnFineSubmission = New System.Windows.Forms.ToolStripMenuItem
        Me.mnCataloging = New System.Windows.Forms.ToolStripMenuItem
        Me.MnReports = New System.Windows.Forms.ToolStripMenuItem
        Me.IssuedBooksListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnDueBooksOnMembers = New System.Windows.Forms.ToolStripMenuItem
        Me.mnFineDetailsofMembers = New System.Windows.Forms.ToolStripMenuItem
        Me.mnFineListOfAllMembers = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrentStatusofLibrary = New System.Windows.Forms.ToolStripMenuItem
        Me.LibraryAuditListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnQuery = New System.Windows.Forms.ToolStripMenuItem
        Me.MembersListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BooksListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MagazineListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JournalListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewspaperListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnUtility = New System.Windows.Forms.ToolStripMenuItem
        Me.mnChangePassword = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectionToDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutheniticationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintLibraryCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnUpdateStudentInfoFromOfficeSys = New System.Windows.Forms.ToolStripMenuItem
        Me.UserManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnHelpFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAboutProduct = New System.Windows.Forms.ToolStripMenuItem
        Me.MnExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnWriteoffBooks = New System.Windows.Forms.ToolStripMenuItem
        Me.TopStrip.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'TopStrip
        '
        Me.TopStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TopStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TopStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TopStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMemberEntry, Me.ToolStripSeparator1, Me.TSBookEntry, Me.ToolStripSeparator2, Me.TSIssueReturn, Me.ToolStripSeparator3, Me.TSLock, Me.ToolStripSeparator4, Me.TSBooksDue, Me.TSFineDue, Me.ToolStripSeparator5, Me.TSImageMngt, Me.ToolStripSeparator6})
        Me.TopStrip.Location = New System.Drawing.Point(0, 0)
        Me.TopStrip.Name = "TopStrip"
        Me.TopStrip.Padding = New System.Windows.Forms.Padding(0)
        Me.TopStrip.Size = New System.Drawing.Size(925, 25)
        Me.TopStrip.TabIndex = 6
        Me.TopStrip.Text = "ToolStrip1"
        '
        'TSMemberEntry
        '
        Me.TSMemberEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMemberEntry.Image = CType(resources.GetObject("TSMemberEntry.Image"), System.Drawing.Image)
        Me.TSMemberEntry.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMemberEntry.Name = "TSMemberEntry"
        Me.TSMemberEntry.Size = New System.Drawing.Size(23, 22)
        Me.TSMemberEntry.Text = "Members Entry"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSBookEntry
        '
        Me.TSBookEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBookEntry.Image = CType(resources.GetObject("TSBookEntry.Image"), System.Drawing.Image)
        Me.TSBookEntry.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBookEntry.Name = "TSBookEntry"
        Me.TSBookEntry.Size = New System.Drawing.Size(23, 22)
        Me.TSBookEntry.Text = "Books Entry"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSIssueReturn
        '
        Me.TSIssueReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSIssueReturn.Image = CType(resources.GetObject("TSIssueReturn.Image"), System.Drawing.Image)
        Me.TSIssueReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSIssueReturn.Name = "TSIssueReturn"
        Me.TSIssueReturn.Size = New System.Drawing.Size(23, 22)
        Me.TSIssueReturn.Text = "Book Issue/Return (Check In-Out)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSLock
        '
        Me.TSLock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSLock.Image = CType(resources.GetObject("TSLock.Image"), System.Drawing.Image)
        Me.TSLock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLock.Margin = New System.Windows.Forms.Padding(0)
        Me.TSLock.Name = "TSLock"
        Me.TSLock.Size = New System.Drawing.Size(23, 25)
        Me.TSLock.Text = "Lock Terminal"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSBooksDue
        '
        Me.TSBooksDue.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBooksDue.Image = CType(resources.GetObject("TSBooksDue.Image"), System.Drawing.Image)
        Me.TSBooksDue.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBooksDue.Name = "TSBooksDue"
        Me.TSBooksDue.Size = New System.Drawing.Size(23, 22)
        Me.TSBooksDue.Text = "Books Due On Member"
        '
        'TSFineDue
        '
        Me.TSFineDue.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFineDue.Image = CType(resources.GetObject("TSFineDue.Image"), System.Drawing.Image)
        Me.TSFineDue.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFineDue.Name = "TSFineDue"
        Me.TSFineDue.Size = New System.Drawing.Size(23, 22)
        Me.TSFineDue.Text = "Fine Due On Member"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSImageMngt
        '
        Me.TSImageMngt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSImageMngt.Image = CType(resources.GetObject("TSImageMngt.Image"), System.Drawing.Image)
        Me.TSImageMngt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImageMngt.Margin = New System.Windows.Forms.Padding(0)
        Me.TSImageMngt.Name = "TSImageMngt"
        Me.TSImageMngt.Size = New System.Drawing.Size(23, 25)
        Me.TSImageMngt.Text = "Image Management"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'MainMenu
        '
        Me.MainMenu.BackColor = System.Drawing.Color.Tan
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSystemSetting, Me.BooksEntryToolStripMenuItem, Me.MembersEntryToolStripMenuItem, Me.IssueReturnToolStripMenuItem, Me.mnCataloging, Me.MnReports, Me.MnQuery, Me.MnUtility, Me.UserManualToolStripMenuItem, Me.MnExit})
        Me.MainMenu.Location = New System.Drawing.Point(0, 25)
        Me.MainMenu.MdiWindowListItem = Me.UserManualToolStripMenuItem
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(925, 24)
        Me.MainMenu.TabIndex = 5
        Me.MainMenu.Text = "Main Menu"
        '
        'mnSystemSetting
        '
        Me.mnSystemSetting.BackColor = System.Drawing.Color.Transparent
        Me.mnSystemSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewUserToolStripMenuItem, Me.mnSetup})
        Me.mnSystemSetting.ForeColor = System.Drawing.Color.Navy
        Me.mnSystemSetting.Name = "mnSystemSetting"
        Me.mnSystemSetting.Size = New System.Drawing.Size(119, 20)
        Me.mnSystemSetting.Text = "S&ystem Setting"
        '
        'AddNewUserToolStripMenuItem
        '
        Me.AddNewUserToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AddNewUserToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.AddNewUserToolStripMenuItem.Name = "AddNewUserToolStripMenuItem"
        Me.AddNewUserToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.AddNewUserToolStripMenuItem.Text = "&User Manegement"
        '
        'mnSetup
        '
        Me.mnSetup.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnSetup.ForeColor = System.Drawing.Color.Navy
        Me.mnSetup.Name = "mnSetup"
        Me.mnSetup.ShowShortcutKeys = False
        Me.mnSetup.Size = New System.Drawing.Size(206, 22)
        Me.mnSetup.Text = "&Environment Setting"
        '
        'BooksEntryToolStripMenuItem
        '
        Me.BooksEntryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BooksEntryToolStripMenuItem1, Me.MagazineEntryToolStripMenuItem, Me.JournalEntryToolStripMenuItem, Me.NewspapersEntryToolStripMenuItem, Me.MnBarCodePrinting, Me.MNSignPrinting, Me.mnWriteoffBooks})
        Me.BooksEntryToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.BooksEntryToolStripMenuItem.Name = "BooksEntryToolStripMenuItem"
        Me.BooksEntryToolStripMenuItem.Size = New System.Drawing.Size(97, 20)
        Me.BooksEntryToolStripMenuItem.Text = "&Books Entry"
        '
        'BooksEntryToolStripMenuItem1
        '
        Me.BooksEntryToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BooksEntryToolStripMenuItem1.ForeColor = System.Drawing.Color.Navy
        Me.BooksEntryToolStripMenuItem1.Name = "BooksEntryToolStripMenuItem1"
        Me.BooksEntryToolStripMenuItem1.Size = New System.Drawing.Size(201, 22)
        Me.BooksEntryToolStripMenuItem1.Text = "&Books Entry"
        '
        'MagazineEntryToolStripMenuItem
        '
        Me.MagazineEntryToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MagazineEntryToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.MagazineEntryToolStripMenuItem.Name = "MagazineEntryToolStripMenuItem"
        Me.MagazineEntryToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.MagazineEntryToolStripMenuItem.Text = "&Magazines Entry"
        '
        'JournalEntryToolStripMenuItem
        '
        Me.JournalEntryToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.JournalEntryToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.JournalEntryToolStripMenuItem.Name = "JournalEntryToolStripMenuItem"
        Me.JournalEntryToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.JournalEntryToolStripMenuItem.Text = "&Journal Entry"
        '
        'NewspapersEntryToolStripMenuItem
        '
        Me.NewspapersEntryToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NewspapersEntryToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.NewspapersEntryToolStripMenuItem.Name = "NewspapersEntryToolStripMenuItem"
        Me.NewspapersEntryToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.NewspapersEntryToolStripMenuItem.Text = "&Newspaper Entry"
        '
        'MnBarCodePrinting
        '
        Me.MnBarCodePrinting.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MnBarCodePrinting.ForeColor = System.Drawing.Color.Navy
        Me.MnBarCodePrinting.Name = "MnBarCodePrinting"
        Me.MnBarCodePrinting.Size = New System.Drawing.Size(201, 22)
        Me.MnBarCodePrinting.Text = "Bar Code Printing"
        '
        'MNSignPrinting
        '
        Me.MNSignPrinting.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MNSignPrinting.ForeColor = System.Drawing.Color.Navy
        Me.MNSignPrinting.Name = "MNSignPrinting"
        Me.MNSignPrinting.Size = New System.Drawing.Size(201, 22)
        Me.MNSignPrinting.Text = "Spine Printing"
        '
        'MembersEntryToolStripMenuItem
        '
        Me.MembersEntryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnMemberTypeCreation, Me.mnMemberEntryForm})
        Me.MembersEntryToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.MembersEntryToolStripMenuItem.Name = "MembersEntryToolStripMenuItem"
        Me.MembersEntryToolStripMenuItem.Size = New System.Drawing.Size(118, 20)
        Me.MembersEntryToolStripMenuItem.Text = "&Members Entry"
        '
        'MnMemberTypeCreation
        '
        Me.MnMemberTypeCreation.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MnMemberTypeCreation.ForeColor = System.Drawing.Color.Navy
        Me.MnMemberTypeCreation.Name = "MnMemberTypeCreation"
        Me.MnMemberTypeCreation.Size = New System.Drawing.Size(235, 22)
        Me.MnMemberTypeCreation.Text = "Member &Type Creation"
        '
        'mnMemberEntryForm
        '
        Me.mnMemberEntryForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnMemberEntryForm.ForeColor = System.Drawing.Color.Navy
        Me.mnMemberEntryForm.Name = "mnMemberEntryForm"
        Me.mnMemberEntryForm.Size = New System.Drawing.Size(235, 22)
        Me.mnMemberEntryForm.Text = "&Member Entry Form"
        '
        'IssueReturnToolStripMenuItem
        '
        Me.IssueReturnToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BooksToolStripMenuItem, Me.MagazineToolStripMenuItem, Me.NewspaperToolStripMenuItem, Me.JournalToolStripMenuItem, Me.mnFineSubmission})
        Me.IssueReturnToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.IssueReturnToolStripMenuItem.Name = "IssueReturnToolStripMenuItem"
        Me.IssueReturnToolStripMenuItem.Size = New System.Drawing.Size(108, 20)
        Me.IssueReturnToolStripMenuItem.Text = "&Issue/Return"
        '
        'BooksToolStripMenuItem
        '
        Me.BooksToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BooksToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.BooksToolStripMenuItem.Name = "BooksToolStripMenuItem"
        Me.BooksToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.BooksToolStripMenuItem.Text = "&Books"
        '
        'MagazineToolStripMenuItem
        '
        Me.MagazineToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MagazineToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.MagazineToolStripMenuItem.Name = "MagazineToolStripMenuItem"
        Me.MagazineToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.MagazineToolStripMenuItem.Text = "&Magazines"
        '
        'NewspaperToolStripMenuItem
        '
        Me.NewspaperToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NewspaperToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.NewspaperToolStripMenuItem.Name = "NewspaperToolStripMenuItem"
        Me.NewspaperToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.NewspaperToolStripMenuItem.Text = "&Newspaper"
        '
        'JournalToolStripMenuItem
        '
        Me.JournalToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.JournalToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.JournalToolStripMenuItem.Name = "JournalToolStripMenuItem"
        Me.JournalToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.JournalToolStripMenuItem.Text = "&Journal"
        '
        'mnFineSubmission
        '
        Me.mnFineSubmission.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnFineSubmission.ForeColor = System.Drawing.Color.Navy
        Me.mnFineSubmission.Name = "mnFineSubmission"
        Me.mnFineSubmission.Size = New System.Drawing.Size(189, 22)
        Me.mnFineSubmission.Text = "&Fine Submission"
        '
        'mnCataloging
        '
        Me.mnCataloging.ForeColor = System.Drawing.Color.Navy
        Me.mnCataloging.Name = "mnCataloging"
        Me.mnCataloging.Size = New System.Drawing.Size(134, 20)
        Me.mnCataloging.Text = "&Catalogue Search"
        '
        'MnReports
        '
        Me.MnReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IssuedBooksListToolStripMenuItem, Me.mnDueBooksOnMembers, Me.mnFineDetailsofMembers, Me.mnFineListOfAllMembers, Me.CurrentStatusofLibrary, Me.LibraryAuditListToolStripMenuItem})
        Me.MnReports.ForeColor = System.Drawing.Color.Navy
        Me.MnReports.Name = "MnReports"
        Me.MnReports.Size = New System.Drawing.Size(72, 20)
        Me.MnReports.Text = "&Reports"
        '
        'IssuedBooksListToolStripMenuItem
        '
        Me.IssuedBooksListToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.IssuedBooksListToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.IssuedBooksListToolStripMenuItem.Name = "IssuedBooksListToolStripMenuItem"
        Me.IssuedBooksListToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.IssuedBooksListToolStripMenuItem.Text = "&Issued Books List"
        '
        'mnDueBooksOnMembers
        '
        Me.mnDueBooksOnMembers.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnDueBooksOnMembers.ForeColor = System.Drawing.Color.Navy
        Me.mnDueBooksOnMembers.Name = "mnDueBooksOnMembers"
        Me.mnDueBooksOnMembers.Size = New System.Drawing.Size(253, 22)
        Me.mnDueBooksOnMembers.Text = "&Due Books On Members"
        '
        'mnFineDetailsofMembers
        '
        Me.mnFineDetailsofMembers.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnFineDetailsofMembers.ForeColor = System.Drawing.Color.Navy
        Me.mnFineDetailsofMembers.Name = "mnFineDetailsofMembers"
        Me.mnFineDetailsofMembers.Size = New System.Drawing.Size(253, 22)
        Me.mnFineDetailsofMembers.Text = "&Fine Details of Member"
        '
        'mnFineListOfAllMembers
        '
        Me.mnFineListOfAllMembers.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnFineListOfAllMembers.ForeColor = System.Drawing.Color.Navy
        Me.mnFineListOfAllMembers.Name = "mnFineListOfAllMembers"
        Me.mnFineListOfAllMembers.Size = New System.Drawing.Size(253, 22)
        Me.mnFineListOfAllMembers.Text = "Fine List of &All Members"
        '
        'CurrentStatusofLibrary
        '
        Me.CurrentStatusofLibrary.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CurrentStatusofLibrary.ForeColor = System.Drawing.Color.Navy
        Me.CurrentStatusofLibrary.Name = "CurrentStatusofLibrary"
        Me.CurrentStatusofLibrary.Size = New System.Drawing.Size(253, 22)
        Me.CurrentStatusofLibrary.Text = "Current &Status of Library"
        '
        'LibraryAuditListToolStripMenuItem
        '
        Me.LibraryAuditListToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LibraryAuditListToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.LibraryAuditListToolStripMenuItem.Name = "LibraryAuditListToolStripMenuItem"
        Me.LibraryAuditListToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.LibraryAuditListToolStripMenuItem.Text = "&Library Audit List"
        '
        'MnQuery
        '
        Me.MnQuery.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MembersListToolStripMenuItem, Me.BooksListToolStripMenuItem, Me.MagazineListToolStripMenuItem, Me.JournalListToolStripMenuItem, Me.NewspaperListToolStripMenuItem})
        Me.MnQuery.ForeColor = System.Drawing.Color.Navy
        Me.MnQuery.Name = "MnQuery"
        Me.MnQuery.Size = New System.Drawing.Size(76, 20)
        Me.MnQuery.Text = "&Retrieve"
        '
        'MembersListToolStripMenuItem
        '
        Me.MembersListToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MembersListToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.MembersListToolStripMenuItem.Name = "MembersListToolStripMenuItem"
        Me.MembersListToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.MembersListToolStripMenuItem.Text = "&Members List"
        '
        'BooksListToolStripMenuItem
        '
        Me.BooksListToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BooksListToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.BooksListToolStripMenuItem.Name = "BooksListToolStripMenuItem"
        Me.BooksListToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.BooksListToolStripMenuItem.Text = "&Books List"
        '
        'MagazineListToolStripMenuItem
        '
        Me.MagazineListToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MagazineListToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.MagazineListToolStripMenuItem.Name = "MagazineListToolStripMenuItem"
        Me.MagazineListToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.MagazineListToolStripMenuItem.Text = "&Magazines List"
        '
        'JournalListToolStripMenuItem
        '
        Me.JournalListToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.JournalListToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.JournalListToolStripMenuItem.Name = "JournalListToolStripMenuItem"
        Me.JournalListToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.JournalListToolStripMenuItem.Text = "&Journal List"
        '
        'NewspaperListToolStripMenuItem
        '
        Me.NewspaperListToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NewspaperListToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.NewspaperListToolStripMenuItem.Name = "NewspaperListToolStripMenuItem"
        Me.NewspaperListToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.NewspaperListToolStripMenuItem.Text = "&Newspaper List"
        '
        'MnUtility
        '
        Me.MnUtility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnChangePassword, Me.BackupDatabaseToolStripMenuItem, Me.RestoreDatabaseToolStripMenuItem, Me.ConnectionToDatabaseToolStripMenuItem, Me.AutheniticationToolStripMenuItem, Me.ImageManagementToolStripMenuItem, Me.PrintLibraryCardToolStripMenuItem, Me.UpdateTransactionToolStripMenuItem, Me.MnUpdateStudentInfoFromOfficeSys})
        Me.MnUtility.ForeColor = System.Drawing.Color.Navy
        Me.MnUtility.Name = "MnUtility"
        Me.MnUtility.Size = New System.Drawing.Size(57, 20)
        Me.MnUtility.Text = "&Utility"
        '
        'mnChangePassword
        '
        Me.mnChangePassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnChangePassword.ForeColor = System.Drawing.Color.Navy
        Me.mnChangePassword.Name = "mnChangePassword"
        Me.mnChangePassword.Size = New System.Drawing.Size(324, 22)
        Me.mnChangePassword.Text = "&Change Password"
        '
        'BackupDatabaseToolStripMenuItem
        '
        Me.BackupDatabaseToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackupDatabaseToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.BackupDatabaseToolStripMenuItem.Name = "BackupDatabaseToolStripMenuItem"
        Me.BackupDatabaseToolStripMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.BackupDatabaseToolStripMenuItem.Text = "&Backup Database"
        '
        'RestoreDatabaseToolStripMenuItem
        '
        Me.RestoreDatabaseToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RestoreDatabaseToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.RestoreDatabaseToolStripMenuItem.Name = "RestoreDatabaseToolStripMenuItem"
        Me.RestoreDatabaseToolStripMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.RestoreDatabaseToolStripMenuItem.Text = "&Restore Database"
        '
        'ConnectionToDatabaseToolStripMenuItem
        '
        Me.ConnectionToDatabaseToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ConnectionToDatabaseToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.ConnectionToDatabaseToolStripMenuItem.Name = "ConnectionToDatabaseToolStripMenuItem"
        Me.ConnectionToDatabaseToolStripMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.ConnectionToDatabaseToolStripMenuItem.Text = "Connection To Database &Server"
        '
        'AutheniticationToolStripMenuItem
        '
        Me.AutheniticationToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AutheniticationToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.AutheniticationToolStripMenuItem.Name = "AutheniticationToolStripMenuItem"
        Me.AutheniticationToolStripMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.AutheniticationToolStripMenuItem.Text = "&Authenitication"
        '
        'ImageManagementToolStripMenuItem
        '
        Me.ImageManagementToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ImageManagementToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.ImageManagementToolStripMenuItem.Name = "ImageManagementToolStripMenuItem"
        Me.ImageManagementToolStripMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.ImageManagementToolStripMenuItem.Text = "&Image Management"
        '
        'PrintLibraryCardToolStripMenuItem
        '
        Me.PrintLibraryCardToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PrintLibraryCardToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.PrintLibraryCardToolStripMenuItem.Name = "PrintLibraryCardToolStripMenuItem"
        Me.PrintLibraryCardToolStripMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.PrintLibraryCardToolStripMenuItem.Text = "Print &Library Card"
        '
        'UpdateTransactionToolStripMenuItem
        '
        Me.UpdateTransactionToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UpdateTransactionToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.UpdateTransactionToolStripMenuItem.Name = "UpdateTransactionToolStripMenuItem"
        Me.UpdateTransactionToolStripMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.UpdateTransactionToolStripMenuItem.Text = "&Update Transaction"
        '
        'MnUpdateStudentInfoFromOfficeSys
        '
        Me.MnUpdateStudentInfoFromOfficeSys.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MnUpdateStudentInfoFromOfficeSys.ForeColor = System.Drawing.Color.Navy
        Me.MnUpdateStudentInfoFromOfficeSys.Name = "MnUpdateStudentInfoFromOfficeSys"
        Me.MnUpdateStudentInfoFromOfficeSys.Size = New System.Drawing.Size(324, 22)
        Me.MnUpdateStudentInfoFromOfficeSys.Text = "Update Student Info. From OfficeSys"
        '
        'UserManualToolStripMenuItem
        '
        Me.UserManualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnHelpFile, Me.mnAboutProduct})
        Me.UserManualToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.UserManualToolStripMenuItem.Name = "UserManualToolStripMenuItem"
        Me.UserManualToolStripMenuItem.Size = New System.Drawing.Size(99, 20)
        Me.UserManualToolStripMenuItem.Text = "User Ma&nual"
        '
        'mnHelpFile
        '
        Me.mnHelpFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnHelpFile.ForeColor = System.Drawing.Color.Navy
        Me.mnHelpFile.Name = "mnHelpFile"
        Me.mnHelpFile.Size = New System.Drawing.Size(184, 22)
        Me.mnHelpFile.Text = "&Help File"
        '
        'mnAboutProduct
        '
        Me.mnAboutProduct.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnAboutProduct.ForeColor = System.Drawing.Color.Navy
        Me.mnAboutProduct.Name = "mnAboutProduct"
        Me.mnAboutProduct.Size = New System.Drawing.Size(184, 22)
        Me.mnAboutProduct.Text = "&About Product"
        '
        'MnExit
        '
        Me.MnExit.ForeColor = System.Drawing.Color.Navy
        Me.MnExit.Name = "MnExit"
        Me.MnExit.Size = New System.Drawing.Size(43, 20)
        Me.MnExit.Text = "E&xit"
        '
        'mnWriteoffBooks
        '
        Me.mnWriteoffBooks.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnWriteoffBooks.ForeColor = System.Drawing.Color.Navy
        Me.mnWriteoffBooks.Name = "mnWriteoffBooks"
        Me.mnWriteoffBooks.Size = New System.Drawing.Size(201, 22)
        Me.mnWriteoffBooks.Text = "Write-off Books"
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SeaShell
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(925, 282)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.TopStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "MDIParent1"
        Me.Text = "AutoLib"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TopStrip.ResumeLayout(False)
        Me.TopStrip.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TopStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSystemSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddNewUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BooksEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BooksEntryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MagazineEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JournalEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewspapersEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnMemberTypeCreation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnMemberEntryForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IssueReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BooksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MagazineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewspaperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JournalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFineSubmission As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCataloging As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IssuedBooksListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDueBooksOnMembers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFineDetailsofMembers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFineListOfAllMembers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentStatusofLibrary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibraryAuditListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnQuery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BooksListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MagazineListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JournalListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewspaperListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnUtility As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectionToDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutheniticationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintLibraryCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnHelpFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAboutProduct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMemberEntry As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBookEntry As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSIssueReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSLock As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBooksDue As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSImageMngt As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSFineDue As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnBarCodePrinting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNSignPrinting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnUpdateStudentInfoFromOfficeSys As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnWriteoffBooks As System.Windows.Forms.ToolStripMenuItem

End Class
