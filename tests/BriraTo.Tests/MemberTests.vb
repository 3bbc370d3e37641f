Imports System.Reflection

''' <summary>
''' Members: member types, member entry with the member picker, and the student update from
''' OfficeSys, through the forms' own code. Member types "T6...", member IDs 6000-6999.
''' </summary>
<Collection("db")>
Public Class MemberTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the program is started again before every
    ''' test. The fixture argument comes from the "db" collection that this class shares with the
    ''' other test classes.
    ''' </summary>
    Public Sub New(ByVal db As DbFixture)
        DbFixture.StartProgram()
    End Sub

    ''' <summary>
    ''' Passes the text and its positional arguments (one per ? placeholder) to DbFixture.Sql. The
    ''' tests use the result as a scalar in their asserts.
    ''' </summary>
    Private Shared Function Db(ByVal text As String, ByVal ParamArray args() As Object) As Object
        Return DbFixture.Sql(text, args)
    End Function

    ''' <summary>SQL on the OfficeSys stand-in.</summary>
    Private Shared Sub OfficeSys(ByVal text As String)
        ' Saves the global connection string and puts it back after the statement, so every later
        ' Db call runs against the library database again.
        Dim Keep As String = ConString
        ConString = ConStringOfficeSys
        DbFixture.Sql(text)
        ConString = Keep
    End Sub

    Private Shared Sub Run(ByVal f As Form, ByVal method As String, ByVal ParamArray args() As Object)
        ' Finds a non-public instance method by name and invokes it, so form handlers can be
        ' driven without real input. A misspelt name makes GetMethod return Nothing, and Invoke
        ' then throws, which fails the test.
        f.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ''' <summary>A key through the form's KeyDown handler, answering Yes to the boxes; returns their texts.</summary>
    Private Shared Function Key(ByVal f As Form, ByVal k As Keys) As String
        ' The handler name is built from the form's Name, so this only works while Name matches
        ' the prefix of the form's KeyDown handler. DoEvents lets messages posted by the handler
        ' run before the box texts are collected. Several texts come back joined by " | ".
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            Run(f, f.Name & "_KeyDown", f, New KeyEventArgs(k))
            Application.DoEvents()
            Return box.All
        End Using
    End Function

    Private Shared Sub CloseForms()
        ' The forms are copied to a list first, because closing a form removes it from OpenForms
        ' while the loop is still running. MDIParent1 stays open because it hosts the children of
        ' the next test.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Name <> "MDIParent1" Then f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Deletes the type's members, then the type, then inserts it again with MaxNoBooks 2 and
    ''' MaxNoDays 7. Each test therefore starts from the same type, whatever earlier runs left
    ''' behind.
    ''' </summary>
    Private Shared Sub AddType(ByVal t As String)
        Db("Delete From L_Members Where MemberType=?", t)
        Db("Delete From L_MemberType Where MemberType=?", t)
        Db("Insert Into L_MemberType (MemberType,MaxNoBooks,MaxNoDays) Values(?,2,7)", t)
    End Sub

    Private Shared Sub AddMember(ByVal t As String, ByVal id As Long, ByVal name As String)
        ' FineOpBal is always 5 here. The student update test checks that this balance survives an
        ' update.
        Db("Insert Into L_Members (MemberType,MemberID,MemberName,FineOpBal) Values(?,?,?,5)", t, id, name)
    End Sub

    <Fact>
    Public Sub MemberTypeIsAddedWithItsFineTiersAndModified()
        ' The type is removed so the first save adds it. The second half then finds it and
        ' switches to MODIFY.
        Db("Delete From L_MemberType Where MemberType='T6A'")
        Dim f As New frmMembersType
        f.byteOperation = 1
        ShowChild(f)
        f.cmbMemberType.Text = "T6A"
        f.txtMaxNoBooks.Text = "3" : f.txtMaxNoDays.Text = "14"
        f.chkIsFineCharged.Checked = True
        f.txtRupees1.Text = "1" : f.txtTillDays1.Text = "7" : f.chkPerDay1.Checked = True
        f.txtRupees2.Text = "2" : f.txtTillDays2.Text = "15" : f.chkPerDay2.Checked = True
        f.txtRupees3.Text = "5" : f.chkPerDay3.Checked = True
        Key(f, Keys.Control Or Keys.S)
        ' The worked example of CalculateFine: 7 x 1 + 8 x 2 + 5 x 5 for 20 late days.
        Assert.Equal(48.0, CalculateFine("T6A", 20))
        Assert.Equal(3, CInt(getMaxNoBooksToIssue("T6A")))

        f = New frmMembersType
        f.byteOperation = 1
        ShowChild(f)
        f.cmbMemberType.Text = "T6A"
        ' Leaving the type combo loads the saved type. Moving focus to txtMaxNoBooks and pumping
        ' messages lets the focus handlers fill the tiers and the operation.
        Run(f, "cmbMemberType_LostFocus", f, EventArgs.Empty)
        f.txtMaxNoBooks.Select() : Application.DoEvents()
        Assert.Equal("MODIFY", f.txtOperation.Text)
        Assert.Equal("15", f.txtTillDays2.Text)
        ' With tier 3 no longer per day, its 5 counts once: 7 x 1 + 8 x 2 + 5 = 28 for 20 days.
        f.chkPerDay3.Checked = False
        Key(f, Keys.Control Or Keys.S)
        Assert.Equal(28.0, CalculateFine("T6A", 20))
        CloseForms()
    End Sub

    <Fact>
    Public Sub MemberTypeHeldByAMemberIsNotDeleted()
        ' T6B is held by member 6000 and T6C by no one. Only T6B's Ctrl+D may show the restriction
        ' text, which the program spells "Ristricted".
        AddType("T6B") : AddType("T6C")
        AddMember("T6B", 6000, "Held")
        For Each t As String In New String() {"T6B", "T6C"}
            Dim f As New frmMembersType
            f.byteOperation = 1
            ShowChild(f)
            f.cmbMemberType.Text = t
            Run(f, "cmbMemberType_LostFocus", f, EventArgs.Empty)
            f.txtMaxNoBooks.Select() : Application.DoEvents()
            ' Key answers Yes, so the confirmation for T6C goes through and the row is deleted.
            Dim texts As String = Key(f, Keys.Control Or Keys.D)
            Assert.Equal(t = "T6B", texts.Contains("Deletion Ristricted"))
        Next
        Assert.Equal(1L, CLng(Db("Select Count(*) From L_MemberType Where MemberType='T6B'")))
        Assert.Equal(0L, CLng(Db("Select Count(*) From L_MemberType Where MemberType='T6C'")))
        CloseForms()
    End Sub

    <Fact>
    Public Sub MemberIsAddedWithTheAutomaticIdFoundInThePickerAndPaged()
        ' AddType removes every T6M member, so 6000 is the only ID. The automatic ID is therefore
        ' 6000 + 1 = 6001.
        AddType("T6M")
        AddMember("T6M", 6000, "Zara Khan")
        Dim f As New frmMemberEntry
        f.byteOperation = 1
        ShowChild(f)
        f.cmbMemberType.Text = "T6M"
        f.chkAuto.Checked = True
        Assert.Equal("6001", f.txtMemberId.Text)
        f.txtMemberName.Text = "Anil Rao"
        f.cmbCity.Text = "Pune"
        Key(f, Keys.Control Or Keys.S)
        Assert.Equal("Pune", Db("Select City From L_Members Where MemberType='T6M' And MemberID=6001"))

        ' The picker lists the type's members by name, finds as you type and hands back the ID.
        Dim p As New frmGetMemberIDList
        p.MemberType = "T6M"
        p.Show()
        ' "za" matches only the name of member 6000. Enter (Chr 13) through KeyPress puts that
        ' member's ID in lngRegNo.
        p.txtName.Text = "za"
        Run(p, "frmGetMemberIDList_KeyPress", p, New KeyPressEventArgs(Chr(13)))
        Assert.Equal(6000L, p.lngRegNo)

        ' Reopened after a save on the same type (as SaveData does), PageUp from the empty form
        ' shows the highest ID of the type.
        f = New frmMemberEntry
        f.byteOperation = 1
        ' strMemberType is set before showing, the way the form is reopened after a save, so the
        ' empty form already knows its type.
        f.strMemberType = "T6M"
        ShowChild(f)
        f.ActiveControl = f.txtMemberName
        ' The first PageUp goes to the highest ID, 6001, which was just saved. The second PageUp
        ' steps down to 6000.
        Key(f, Keys.PageUp)
        Assert.Equal("Anil Rao", f.txtMemberName.Text)
        Key(f, Keys.PageUp)
        Assert.Equal("6000", f.txtMemberId.Text)
        f.txtFatherName.Text = "Imran Khan"
        Key(f, Keys.Control Or Keys.S)
        Assert.Equal("Imran Khan", Db("Select FatherName From L_Members Where MemberType='T6M' And MemberID=6000"))
        CloseForms()
    End Sub

    <Fact>
    Public Sub MemberWithAnItemOnLoanIsNotDeleted()
        AddType("T6L")
        AddMember("T6L", 6000, "On Loan")
        AddMember("T6L", 6001, "Free")
        ' Member 6000 gets an issue row for accession 6000 with no return set. Member 6001 has
        ' none.
        Db("Insert Into L_IssueReturnRegister (TransSeqDt,IssuedDate,AccessionNo,MemberType,MemberID) Values(?,?,6000,'T6L',6000)", Now, Today)
        For Each id As Long In New Long() {6000, 6001}
            Dim f As New frmMemberEntry
            f.byteOperation = 1
            ShowChild(f)
            f.cmbMemberType.Text = "T6L"
            ' The Long is converted to text implicitly. LostFocus then loads that member before
            ' Ctrl+D.
            f.txtMemberId.Text = id
            Run(f, "txtMemberId_LostFocus", f, EventArgs.Empty)
            Dim texts As String = Key(f, Keys.Control Or Keys.D)
            Assert.Equal(id = 6000, texts.Contains("Deletion Ristricted"))
        Next
        ' Only member 6001 was deleted, so one T6L row remains.
        Assert.Equal(1L, CLng(Db("Select Count(*) From L_Members Where MemberType='T6L'")))
        CloseForms()
    End Sub

    <Fact>
    Public Sub StudentsOfOfficeSysAreAddedOrUpdatedAsMembers()
        AddType("T6S")
        ' Member 6001 already exists under an old name, while 6002 exists only in Student. One row
        ' must therefore be updated and the other added.
        AddMember("T6S", 6001, "Old Name")
        ' Must return True before the OfficeSys helper can reach the Student table.
        Assert.True(SetConnectionStringForOfficeSys())
        ' Clears 6000-6999 so rows from earlier runs cannot join the update.
        OfficeSys("Delete From Student Where RegNo Between 6000 And 6999")
        OfficeSys("Insert Into Student (RegNo,StudentName,FatherName,Branch,City) Values(6001,'New Name','F One','Science','Agra'),(6002,'Second','F Two','Arts','Pune')")
        Dim f As New frmUpdateStudentInfo
        ShowChild(f)
        f.cmbMemberType.Text = "T6S"
        Using box As New MsgBoxCatcher(DialogResult.Yes)
            ' SaveData takes no arguments, so the ParamArray is empty.
            Run(f, "SaveData")
            Assert.Contains("Students Updated", box.All)
        End Using
        Assert.Equal("New Name", Db("Select MemberName From L_Members Where MemberType='T6S' And MemberID=6001"))
        ' The update leaves FineOpBal at the 5 that AddMember wrote.
        Assert.Equal(5.0, Db("Select FineOpBal From L_Members Where MemberType='T6S' And MemberID=6001"))
        Assert.Equal("Pune", Db("Select City From L_Members Where MemberType='T6S' And MemberID=6002"))
        OfficeSys("Delete From Student Where RegNo Between 6000 And 6999")
        CloseForms()
    End Sub
End Class
