''' <summary>
''' The rules of DatabaseLibrary that the jobs rest on, against the PostgreSQL database.
''' </summary>
<Collection("db")>
Public Class DatabaseLibraryTests
    ''' <summary>
    ''' Resets the user before each test because the rights test switches to other users.
    ''' </summary>
    Public Sub New(ByVal db As DbFixture)
        G__CURRENT_UID = "ADMIN"
    End Sub

    <Fact>
    Public Sub SetEnvironmentThenGetEnvironmentKeepsPlainAndEncryptedValues()
        ' Writing the same key again replaces its value.
        SetEnvironment("SessionDesc", "2026-27", "**")
        Assert.Equal("2026-27", GetEnvironment("SessionDesc"))
        SetEnvironment("SessionDesc", "2027-28", "**")
        Assert.Equal("2027-28", GetEnvironment("SessionDesc"))
        ' The lock date is stored encrypted, and setting it also updates G__ADMIN_LOCK_DATE.
        SetEnvironment("Admin_Lock_Date", "01-Apr-2026", "**")
        Assert.NotEqual("01-Apr-2026", GetEnvironment("Admin_Lock_Date"))
        Assert.Equal("01-Apr-2026", Decrypt_v1(GetEnvironment("Admin_Lock_Date")))
        Assert.Equal(New Date(2026, 4, 1), G__ADMIN_LOCK_DATE)
        ' A key that is absent gives an empty string, not an error.
        Assert.Equal("", GetEnvironment("NoSuchKey"))
    End Sub

    <Fact>
    Public Sub IsAnyRecordAndIsExistStrValueFindOnlyWhatIsThere()
        ' IsAnyRecord takes a table and a where clause. IsExistStrValue takes a table, a column
        ' and a value.
        Assert.True(IsAnyRecord("P_User", "U_ID='ADMIN'"))
        Assert.False(IsAnyRecord("P_User", "U_ID='NOBODY'"))
        Assert.True(IsExistStrValue("P_User", "U_ID", "ADMIN"))
        Assert.False(IsExistStrValue("P_User", "U_ID", "NOBODY"))
    End Sub

    <Fact>
    Public Sub RightsComeFromServiceAuthenticationExceptForAdmin()
        ' Only U3A gets a rights row for service 600.
        DbFixture.Sql("Insert Into P_User (U_ID,U_Name,Password,Active) Values('U3A','Clerk A','x','Y'),('U3B','Clerk B','x','Y')")
        DbFixture.Sql("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) Values(600,'U3A',1,'Y','N','Y','Y','N','N')")
        Assert.True(CheckAuthentication(600, "U3A"))
        Assert.False(CheckAuthentication(600, "U3B"))
        ' ADMIN has no row, so CheckAuthentication is false for it, yet PermissionOnCCC below
        ' grants ADMIN everything.
        Assert.False(CheckAuthentication(600, "ADMIN"))

        G__CURRENT_UID = "U3A"
        Dim p As New PermissionOnCCC(600)
        ' The six flags are taken from the row's AddNew through PrnDupt columns in that order.
        Assert.Equal("Y|N|Y|Y|N|N", String.Join("|", p.AddNew, p.Modify, p.Delete, p.Display, p.Print, p.PrintDuplicate))
        G__CURRENT_UID = "U3B"
        p = New PermissionOnCCC(600)
        ' With no row for the user, every right is N.
        Assert.Equal("N|N|N|N|N|N", String.Join("|", p.AddNew, p.Modify, p.Delete, p.Display, p.Print, p.PrintDuplicate))
        G__CURRENT_UID = "ADMIN"
        p = New PermissionOnCCC(600)
        Assert.Equal("Y|Y|Y|Y|Y|Y", String.Join("|", p.AddNew, p.Modify, p.Delete, p.Display, p.Print, p.PrintDuplicate))
    End Sub

    <Fact>
    Public Sub FinesFollowTheThreeTiersAndTheDueFineAddsUp()
        ' The values follow the table's column order. T3FLAT's per-day flags are N, so each tier
        ' is charged once. T3FREE has fines switched off.
        DbFixture.Sql("Insert Into L_MemberType Values('T3',3,14,'Y',1,7,'Y',2,15,'Y',5,'Y'),('T3FLAT',3,14,'Y',1,7,'N',2,15,'N',5,'N'),('T3FREE',3,14,'N',1,7,'Y',2,15,'Y',5,'Y')")
        ' 20 late days give 7 x 1 + 8 x 2 + 5 x 5 = 48.
        Assert.Equal(48.0, CalculateFine("T3", 20))
        ' 5 days stay in the first tier, at 1 a day.
        Assert.Equal(5.0, CalculateFine("T3", 5))
        ' Charging each tier once over 20 days gives 1 + 2 + 5.
        Assert.Equal(1.0 + 2 + 5, CalculateFine("T3FLAT", 20))
        Assert.Equal(0.0, CalculateFine("T3FREE", 20))
        Assert.Equal(0.0, CalculateFine("T3", 0))
        ' 1 Jan to 18 Jan is 17 days; less the 14-day loan, that is 3 days late.
        Assert.Equal(3, CalculateLateDays(New Date(2026, 1, 1), New Date(2026, 1, 18), 14))

        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName,FineOpBal) Values(301,'T3','Reader',50)")
        DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays,IsReturned,ReturnedDate,LateFine) Values(Now(),'2026-01-01',301,'T3',301,14,'Y','2026-01-21',120)")
        DbFixture.Sql("Insert Into L_FineSubmission (ReceiptDate,ReceiptNo,FineAmount,MemberType,MemberID,TransSeqDt) Values(Now(),'R1',100,'T3',301,Now())")
        ' 50 opening + 120 fine - 100 paid = 70.
        Assert.Equal(70.0, TotalDueFine("T3", 301))
    End Sub

    <Fact>
    Public Sub BookStatusIsAvailableIssuedOrWrittenOff()
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title) Values(310,'T3-Status')")
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName) Values(310,'T3S','Asha')")
        Assert.False(IsBookIssued(310))
        Assert.Equal("Available", getBookStatus(310))
        DbFixture.Sql("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID,ForDays) Values(Now(),'2026-12-01',310,'T3S',310,14)")
        Dim mt As String = "", mid As Long, d As Date, days As Integer
        ' IsBookIssued also returns the loan's member type, id, issue date and days through its
        ' ByRef arguments.
        Assert.True(IsBookIssued(310, mt, mid, d, days))
        Assert.Equal("T3S|310|2026-12-01|14", String.Join("|", mt, mid, d.ToString("yyyy-MM-dd"), days))
        Assert.Equal("Issued to : [T3S] Asha (310)", getBookStatus(310))
        DbFixture.Sql("Insert Into P_WriteoffBooks (AccessionNo,Narration) Values(310,'torn')")
        ' Write-off wins over issued, since the issue row is still there.
        Assert.Equal("Write-off", getBookStatus(310))
    End Sub

    <Fact>
    Public Sub ServerDateTimeIsTheServersClock()
        ' A five-minute window allows for the server's clock differing from this machine's.
        Assert.InRange(GetServerDateTime(), Now.AddMinutes(-5), Now.AddMinutes(5))
    End Sub
End Class

''' <summary>
''' ClearDatabase empties the library's tables and keeps users and settings. Every test inserts
''' its own rows, so the others do not mind when it runs.
''' </summary>
<Collection("db")>
Public Class ClearDatabaseTests
    ''' <summary>
    ''' The constructor takes the fixture only so the database exists before ClearDatabase runs.
    ''' </summary>
    Public Sub New(ByVal db As DbFixture)
    End Sub

    <Fact>
    Public Sub ClearDatabaseEmptiesTheLibraryAndKeepsTheUsers()
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title) Values(390,'T3-Clear')")
        DbFixture.Sql("Insert Into L_MemberType (MemberType) Values('T3C')")
        Using box As New MsgBoxCatcher
            ClearDatabase()
            Assert.Equal("Make Database Empty Successfuly.", box.All)
        End Using
        ' 1=1 matches any row, so these checks confirm the tables are empty.
        Assert.False(IsAnyRecord("L_AccessionRegister", "1=1"))
        Assert.False(IsAnyRecord("L_MemberType", "1=1"))
        Assert.True(IsAnyRecord("P_User", "U_ID='ADMIN'"))
    End Sub
End Class
