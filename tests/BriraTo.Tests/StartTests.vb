''' <summary>
''' The start: log-in, menu rights, the working date, and the lock and password screens.
''' </summary>
<Collection("db")>
Public Class StartTests
    Public Sub New(ByVal db As DbFixture)
        G__CURRENT_UID = "ADMIN"
    End Sub

    <Fact>
    Public Sub LogInAcceptsTheRightPasswordAndRefusesOthers()
        DbFixture.Sql("Insert Into P_User (U_ID,U_Name,Password,Active) Values('U4OFF','Gone',?,'N')", Encrypt_v1("p"))
        Using f As New frmLogin, box As New MsgBoxCatcher
            f.Show()
            f.txtUserID.Text = "ADMIN" : f.txtPassword.Text = "wrong"
            f.cmdOK.PerformClick()
            Assert.Equal("Invalid User ID or Password.", box.All)
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
            Assert.False(f.CheckLogin("NOBODY", "a"))
            Assert.False(f.CheckLogin("U4OFF", "p"))
            f.txtPassword.Text = "a"
            f.cmdOK.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal("ADMIN|Administrator", G__CURRENT_UID & "|" & G__CURRENT_UNAME)
        End Using
    End Sub

    <Fact>
    Public Sub MenuRightsSwitchOffWhatAUserMayNotUse()
        DbFixture.Sql("Insert Into P_User (U_ID,U_Name,Password,Active) Values('U4NO','No Rights','x','Y'),('U4BOOK','Books','x','Y')")
        DbFixture.Sql("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) Values(600,'U4BOOK',1,'Y','Y','Y','Y','Y','Y')")
        Using m As New MDIParent1
            m.BlockUnauthorisedServices()
            Assert.True(m.AddNewUserToolStripMenuItem.Enabled And m.BooksEntryToolStripMenuItem1.Enabled And m.TSBookEntry.Enabled And m.mnSetup.Enabled)
        End Using
        G__CURRENT_UID = "U4NO"
        Using m As New MDIParent1
            m.BlockUnauthorisedServices()
            Assert.False(m.AddNewUserToolStripMenuItem.Enabled Or m.BooksEntryToolStripMenuItem1.Enabled Or m.TSBookEntry.Enabled Or m.mnSetup.Enabled Or m.PrintLibraryCardToolStripMenuItem.Enabled)
            Assert.True(m.mnChangePassword.Enabled And m.MnExit.Enabled)
        End Using
        G__CURRENT_UID = "U4BOOK"
        Using m As New MDIParent1
            m.BlockUnauthorisedServices()
            Assert.True(m.BooksEntryToolStripMenuItem1.Enabled And m.TSBookEntry.Enabled And m.mnWriteoffBooks.Enabled)
            Assert.False(m.mnSetup.Enabled Or m.AddNewUserToolStripMenuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TheWorkingDateIsSavedThroughFrmDate()
        G__CUR_DATE_POLICY = "Manual"
        G__CUR_DATE = New Date(2026, 12, 9)
        USEANDTHROW = "CurrentDate"
        Using f As New frmDate
            f.Show()
            f.dtDate.Value = New Date(2026, 12, 10)
            f.GetType().GetMethod("dtDate_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {f.dtDate, New KeyEventArgs(Keys.Enter)})
        End Using
        Assert.Equal(New Date(2026, 12, 10), G__CUR_DATE)
        Assert.Equal("10-Dec-2026", GetEnvironment("Cur_Date"))
        Assert.Equal("Today is:[10-Dec-2026]", BriraTo.My.MyProject.Forms.frmMenu.lblDate.Text)
        BriraTo.My.MyProject.Forms.frmMenu.LoadSessionEnvironment()
        Assert.Equal(New Date(2026, 12, 10), G__CUR_DATE)
        G__CUR_DATE = Today
    End Sub

    <Fact>
    Public Sub PasswordChangesOnlyWithTheOldOneAndTwoEqualNewOnes()
        DbFixture.StartProgram()
        DbFixture.Sql("Insert Into P_User (U_ID,U_Name,Password,Active) Values('U4PW','Pass',?,'Y')", Encrypt_v1("old"))
        G__CURRENT_UID = "U4PW"
        Using box As New MsgBoxCatcher
            For Each t As String() In New String()() {New String() {"bad", "new", "new"}, New String() {"old", "new", "other"}, New String() {"old", "new", "new"}}
                Dim f As New frmChangePassword
                f.Show()
                f.txtOldPassword.Text = t(0) : f.txtNewPassword.Text = t(1) : f.txtRetypePassword.Text = t(2)
                f.cmdSave.PerformClick()
                f.Dispose()
            Next
            Assert.Equal("Old Password Is Wrong. | Password Mismatch. | Password Changed.", box.All)
        End Using
        Assert.Null(frmLogin.UserNameFor("U4PW", "old"))
        Assert.Equal("Pass", frmLogin.UserNameFor("U4PW", "new"))
    End Sub

    <Fact>
    Public Sub TheTerminalStaysLockedUntilThePasswordIsTyped()
        Using f As New frmTerminalLock, box As New MsgBoxCatcher
            f.Show()
            f.txtPassword.Text = "wrong"
            f.cmdUnlock.PerformClick()
            f.Close()
            Assert.True(f.Visible)
            f.txtPassword.Text = "a"
            f.cmdUnlock.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal("Wrong Password. The terminal stays locked.", box.All)
        End Using
    End Sub
End Class
