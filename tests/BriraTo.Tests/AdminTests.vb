Imports System.Reflection

''' <summary>
''' Administration: user management, backup and restore.
''' </summary>
<Collection("db")>
Public Class AdminTests
    ''' <summary>
    ''' Taking the DbFixture makes xUnit set up the shared fixture of the "db" collection before
    ''' these tests run. The body keeps nothing, because the tests reach the database through
    ''' DbFixture's shared members.
    ''' </summary>
    Public Sub New(ByVal db As DbFixture)
    End Sub

    ''' <summary>
    ''' Works frmUserCreation as a user would and returns the texts of every message box it raised.
    ''' The form is opened in the given operation, the ID is typed and its private LostFocus handler
    ''' is run so the form looks the user up, and then SaveData runs while MsgBoxCatcher answers
    ''' each box with Answer. As the tests below use it, 1 adds, 2 modifies and 3 deletes.
    ''' </summary>
    Private Function SaveUser(ByVal Operation As Byte, ByVal UserID As String, ByVal UserName As String, ByVal Answer As DialogResult) As String
        Dim f As New frmUserCreation With {.ByteOperation = Operation}
        ShowChild(f)
        f.txtUserID.Text = UserID
        ' The handlers are private, so they are reached by reflection. If a handler is renamed,
        ' GetMethod returns Nothing and Invoke fails with a NullReferenceException.
        f.GetType().GetMethod("txtUserID_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f, EventArgs.Empty})
        f.txtRetypePassword.Select()
        Application.DoEvents()
        ' Set again after the lookup and the message pump, so SaveData runs in the requested
        ' operation.
        f.ByteOperation = Operation
        f.txtUserName.Text = UserName
        f.txtNewPassword.Text = "pw" : f.txtRetypePassword.Text = "pw"
        Using box As New MsgBoxCatcher(Answer)
            ' Close runs inside the Using, so any message the form shows while closing is also
            ' caught. box.All is read before the catcher is disposed.
            f.GetType().GetMethod("SaveData", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
            f.Close()
            Return box.All
        End Using
    End Function

    ''' <summary>
    ''' Each test in this class runs its body through DbFixture.InProgram.
    ''' </summary>
    <Fact>
    Public Sub UsersAreModifiedAndDeletedButNotAddedPastTheLicence()
        DbFixture.InProgram(AddressOf UserManagement)
    End Sub

    Private Sub UserManagement()
        ' U11A is modified and later deleted. U11B gets a fine-submission row below, so every
        ' attempt to delete it is refused.
        DbFixture.Sql("Insert Into P_User (U_ID,U_Name,Password,Active) Values('U11A','Old Name','x','Y'),('U11B','Busy','x','Y')")
        DbFixture.Sql("Insert Into L_FineSubmission (ReceiptDate,UserID,MemberID,TransSeqDt) Values(Now(),'U11B',1,Now())")
        ' Adding is refused on the licence count, and the form writes no row for the new ID.
        Assert.StartsWith("Your Licence is Only For 0 Users.", SaveUser(1, "U11NEW", "New", DialogResult.Yes))
        Assert.False(IsAnyRecord("P_User", "U_ID='U11NEW'"))

        SaveUser(2, "U11A", "New Name", DialogResult.Yes)
        Assert.Equal("New Name", GetUserNameToCode("U11A"))
        ' SaveUser types "pw" as the password, so this login lookup also proves that the new
        ' password was stored with the new name.
        Assert.Equal("New Name", frmLogin.UserNameFor("U11A", "pw"))
        ' 1 pressed on a user's row of the grid loads that user.
        Dim g As New frmUserCreation With {.ByteOperation = 1}
        ShowChild(g)
        ' The search starts at row 1, which skips the header row, and matches the user ID in
        ' column 5. First throws if U11A is not in the grid.
        g.Grid.Row = Enumerable.Range(1, g.Grid.Rows - 1).First(Function(r) g.Grid.TextMatrix(r, 5) = "U11A")
        ' The key press is passed as a KeyPressEvent holding Asc("1"), which is 49.
        g.GetType().GetMethod("Grid_KeyPressEvent", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, New Object() {g.Grid, New AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent(Asc("1"))})
        ' Pressing 1 on the row loads U11A and switches the form to operation 2.
        Assert.Equal("U11A New Name 2", g.txtUserID.Text & " " & g.txtUserName.Text & " " & g.ByteOperation)
        g.Close()

        ' The refusals are tested in turn: first ADMIN deleting itself, then ADMIN deleted while
        ' U11B is the current user, then U11B, which has a transaction.
        Assert.Equal("Deletion Ristricted...! You Are Current User.", SaveUser(3, "ADMIN", "Administrator", DialogResult.Yes))
        G__CURRENT_UID = "U11B"
        Assert.Equal("Deletion Ristricted...! This Is The Supper Administrator.", SaveUser(3, "ADMIN", "Administrator", DialogResult.Yes))
        ' G__CURRENT_UID is global, so it is set back before the other tests run.
        G__CURRENT_UID = "ADMIN"
        Assert.Equal("Deletion Ristricted...! There are some transaction by this user.", SaveUser(3, "U11B", "Busy", DialogResult.Yes))
        ' After a refused Ctrl+D the same screen saves a change again.
        Dim h As New frmUserCreation With {.ByteOperation = 1}
        ShowChild(h)
        h.txtUserID.Text = "U11B"
        h.GetType().GetMethod("txtUserID_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(h, New Object() {h, EventArgs.Empty})
        h.txtRetypePassword.Select()
        Application.DoEvents()
        h.txtNewPassword.Text = "pw" : h.txtRetypePassword.Text = "pw"
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            ' Ctrl+D is refused because U11B has a fine row. Ctrl+S on the same form, with a
            ' changed name, must still save.
            h.GetType().GetMethod("frmUserCreation_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(h, New Object() {h, New KeyEventArgs(Keys.D Or Keys.Control)})
            h.txtUserName.Text = "Still Busy"
            h.GetType().GetMethod("frmUserCreation_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(h, New Object() {h, New KeyEventArgs(Keys.S Or Keys.Control)})
        End Using
        Assert.Equal("Still Busy", GetUserNameToCode("U11B"))
        ' U11A has no transactions, so its deletion goes through while U11B stays.
        SaveUser(3, "U11A", "New Name", DialogResult.Yes)
        Assert.False(IsAnyRecord("P_User", "U_ID='U11A'"))
        Assert.True(IsAnyRecord("P_User", "U_ID='U11B'"))
    End Sub

    <Fact>
    Public Sub ABackupIsRestoredUnderANewName()
        DbFixture.InProgram(AddressOf BackupAndRestore)
    End Sub

    Private Sub BackupAndRestore()
        ' This marker row must show up in the restored copy.
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title) Values(1101,'T11-Backup')")
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath(), "autolib_t11.bak")
        Dim Current As String = CStr(DbFixture.Sql("Select current_database()"))
        Dim Restored As String = Current & "_restored"
        Using box As New MsgBoxCatcher
            Dim b As New frmBackupSQLServer
            b.Show()
            b.txtDatabaseName.Text = Current : b.lblBackupFile.Text = File
            b.CmdBackup.PerformClick()
            Dim r As New frmRestoreToSQLServer
            r.Show()
            r.lblBackupFile.Text = File : r.txtDatabaseName.Text = Restored : r.lblDatabaseFolder.Text = IO.Path.GetTempPath()
            r.CmdRestore.PerformClick()
            Assert.Equal("Complete Backup Database. | Complete Restoring Database.", box.All)
        End Using
        Dim Saved As String = ConString
        Try
            ' Points ConString at the restored copy. Mid takes the Len(Current) characters after
            ' "Catalog=", which are 8 characters long. For example, with Current "lib",
            ' "Catalog=lib;…" becomes "Catalog=lib_restored;…". The next read then goes through
            ' the copy.
            ConString = Replace(ConString, "Catalog=" & Mid(ConString, InStr(ConString, "Catalog=") + 8, Len(Current)), "Catalog=" & Restored)
            Assert.Equal("T11-Backup", DbFixture.Sql("Select Title From L_AccessionRegister Where AccessionNo=1101"))
        Finally
            ' ConString is restored first, so that everything after this point uses the test
            ' database again.
            ConString = Saved
            ' PostgreSQL will not drop a database while any session is connected to it, so all
            ' sessions on the copy are ended first.
            DbFixture.Sql("Select pg_terminate_backend(pid) From pg_stat_activity Where datname=?", Restored)
            ' The connection and command types are taken from the program's own assembly, where
            ' the program's OleDb classes are defined, and are used late-bound through Object. A
            ' separate connection is needed because PostgreSQL cannot drop the database a session
            ' is connected to.
            Dim Master As Object = Activator.CreateInstance(GetType(frmMenu).Assembly.GetType("System.Data.OleDb.OleDbConnection"), MasterDatabaseConString)
            Master.Open()
            Activator.CreateInstance(GetType(frmMenu).Assembly.GetType("System.Data.OleDb.OleDbCommand"), "Drop Database " & Restored, Master).ExecuteNonQuery()
            Master.Close()
        End Try
    End Sub
    <Fact>
    Public Sub RightsAreGivenPerServiceAndRestoredToTheDefaults()
        DbFixture.InProgram(AddressOf ServiceAuthentication)
    End Sub

    Private Sub ServiceAuthentication()
        ' U11R gets rights saved for it. U11S never has any saved, so it must show the defaults.
        DbFixture.Sql("Insert Into P_User (U_ID,U_Name,Password,Active) Values('U11R','Rights','x','Y'),('U11S','No rights saved','x','Y')")
        Dim f As New frmServiceAuthentication
        ShowChild(f)
        f.cmbUser.Text = "U11R"
        ' Column 1 holds the service number and column 0 the tick box. First throws if service 600
        ' is missing.
        Dim Row As Integer = Enumerable.Range(0, f.Grid.RowCount).First(Function(i) CInt(f.Grid.Item(1, i).Value) = 600)
        f.Grid.Item(0, Row).Value = True
        f.cmbSet.PerformClick()
        Assert.True(CheckAuthentication(600, "U11R"))
        f.Grid.Item(0, Row).Value = False
        ' Setting the cell's Value raises no click, so the form's click handler is run by hand
        ' before the rights are set.
        f.GetType().GetMethod("Grid_CellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f.Grid, New DataGridViewCellEventArgs(0, Row)})
        f.cmbSet.PerformClick()
        Assert.False(CheckAuthentication(600, "U11R"), "600 taken away")
        ' The defaults give 600 and not 500, as the two asserts after this check.
        f.cmdDefault.PerformClick()
        f.cmbSet.PerformClick()
        Assert.True(CheckAuthentication(600, "U11R"))
        Assert.False(CheckAuthentication(500, "U11R"), "500 default")
        ' The next user, with nothing saved, is shown the defaults and not U11R's rights.
        Row = Enumerable.Range(0, f.Grid.RowCount).First(Function(i) CInt(f.Grid.Item(1, i).Value) = 500)
        f.Grid.Item(0, Row).Value = True
        f.GetType().GetMethod("Grid_CellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f.Grid, New DataGridViewCellEventArgs(0, Row)})
        f.cmbSet.PerformClick()
        Assert.True(CheckAuthentication(500, "U11R"))
        ' The grid still holds U11R's ticks, including 500. Switching the user must reload the
        ' defaults, so U11S is saved without 500.
        f.cmbUser.Text = "U11S"
        f.cmbSet.PerformClick()
        Assert.False(CheckAuthentication(500, "U11S"), "500 default for U11S")
        f.Close()
    End Sub

    <Fact>
    Public Sub EnvironmentSettingsTakeEffectAtOnceAndAtTheNextLogIn()
        DbFixture.InProgram(AddressOf Environment)
    End Sub

    Private Sub Environment()
        Dim f As New frmSetup
        f.Show()
        f.chkShowPrintPreview.Checked = True : f.chkShowCoverPage.Checked = False
        f.txtFontFace.Text = "DejaVu Sans"
        ' Each setup button saves only its own group of settings, so all three are pressed.
        f.cmdGeneralSetup.PerformClick()
        f.rdbCurDateAutomatic.Checked = True
        f.cmdCurDateSetup.PerformClick()
        f.txtSessionDesc.Text = "2026-27"
        f.cmdSessionSetup.PerformClick()
        f.Close()
        ' The globals change as soon as each setup is saved.
        Assert.Equal("Y|N|Automatic", G__SHOWPRINTPREVIEW & "|" & G__SHOWCOVERPAGE & "|" & G__CUR_DATE_POLICY)
        Assert.Equal("DejaVu Sans", getDefaultFontFace())
        ' Clearing the globals and reloading the session environment stands in for the next
        ' log-in: the values must come back from what was saved.
        G__SHOWPRINTPREVIEW = "" : G__CUR_DATE_POLICY = ""
        BriraTo.My.MyProject.Forms.frmMenu.LoadSessionEnvironment()
        Assert.Equal("Y|Automatic|2026-27", G__SHOWPRINTPREVIEW & "|" & G__CUR_DATE_POLICY & "|" & GetEnvironment("SessionDesc"))
    End Sub

    <Fact>
    Public Sub ConnectionStringIsTestedBeforeItIsSaved()
        DbFixture.InProgram(AddressOf Connection)
    End Sub

    Private Sub Connection()
        Dim Saved As String = ConString
        ' The catalog is replaced only where ";" follows it, and the match ignores case
        ' (CompareMethod.Text). Good is the same connection string pointed at OfficeSys.
        Dim Good As String = Replace(Saved, "Catalog=" & CStr(DbFixture.Sql("Select current_database()")) & ";", "Catalog=OfficeSys;", , , CompareMethod.Text)
        Dim Typed As String = ""
        ' From 50 ms on, every 50 ms, the timer looks for a visible DataLinkDialog, types Typed
        ' into it and presses OK. It runs on a pool thread, so the controls are touched through
        ' BeginInvoke on the dialog's thread. Typed is captured by the lambda, so changing it
        ' below changes what the next dialog receives.
        Using t As New Threading.Timer(Sub(s)
                                           Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Name = "DataLinkDialog" AndAlso x.Visible)
                                           If d Is Nothing Then Exit Sub
                                           d.BeginInvoke(New MethodInvoker(Sub()
                                                                               d.Controls.Find("txtConnectionString", True)(0).Text = Typed
                                                                               d.DialogResult = DialogResult.OK
                                                                           End Sub))
                                       End Sub, Nothing, 50, 50)
            Using box As New MsgBoxCatcher
                ' With the wrong password the test connection fails, and ConString must stay as it
                ' was.
                Typed = Replace(Good, "Password=autolib", "Password=wrong")
                Assert.False(ReSetConnectionString())
                Assert.Equal(Saved, ConString)
                Typed = Good
                Assert.True(ReSetConnectionString())
                Assert.Equal("Connection Error... | Connection Successful.", box.All)
            End Using
        End Using
        ' The next start reads what was saved.
        ConString = ""
        G__CONNECTION.Close()
        Dim File As String = IO.Path.Combine(BriraTo.My.MyProject.Application.Info.DirectoryPath, "ConnectionString.Txt")
        Try
            Assert.True(OpenConnection())
            Assert.Equal(Good, ConString)
            Assert.Equal("officesys", DbFixture.Sql("Select current_database()"))
        Finally
            ' The file now holds Good, so it is rewritten with the test connection before
            ' reconnecting.
            IO.File.WriteAllText(File, Saved & vbCrLf)
            G__CONNECTION.Close()
            OpenConnection()
        End Try
    End Sub
End Class
