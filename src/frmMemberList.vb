''' <summary>
''' Exports a filtered list of members from the L_Members table into a new Excel worksheet. On load,
''' the form fills its member type, branch, city and state combo boxes with the distinct values
''' already stored in the table, and adds "All" as the default member type. When cmdSend is clicked
''' on the first tab, each filled-in filter adds two matching pieces: an SQL condition with a
''' positional ? placeholder, collected in strCond, and a readable phrase for the criteria line
''' under the title. Parameters are then added in the same order as those placeholders, rows are
''' written from row 4 down, and a member total goes under the table.
''' </summary>
Public Class frmMemberList
    ''' <summary>
    ''' Checked at the start of cmdSend_Click: the export goes ahead only when its Display property
    ''' equals "Y".
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(1000)
    ''' <summary>
    ''' Reset to empty on each export; it holds only the " And ..." clauses and the Order By that
    ''' are appended to the fixed query in cmdSend_Click.
    ''' </summary>
    Dim strCond As String

    Private Sub frmMemberList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each handler opens its own connection from ConString and closes it before returning.
        Dim Oledbconn As Object = New OleDb.OleDbConnection
        Dim OleDbcomm As OleDb.OleDbCommand
        Dim OleDbdataReader As OleDb.OleDbDataReader

        With Oledbconn
            .ConnectionString = ConString
            .Open()
        End With

        ' The Finally closes the connection whether or not one of the four lookup queries throws.
        Try
        Me.MdiParent = MDIParent1

        OleDbcomm = New OleDb.OleDbCommand("Select Distinct MemberType From L_Members", Oledbconn)
        OleDbdataReader = OleDbcomm.ExecuteReader()

        ' "All" is added first and selected, so member type starts as no filter; cmdSend_Click
        ' skips the MemberType condition for exactly this text.
        cmbMemberType.Items.Add("All")
        cmbMemberType.Text = "All"
        While OleDbdataReader.Read
            cmbMemberType.Items.Add(Trim(OleDbdataReader.GetString(0)))
        End While

        OleDbcomm = Nothing
        OleDbcomm = New OleDb.OleDbCommand("Select Distinct Branch From L_Members", Oledbconn)
        OleDbdataReader = OleDbcomm.ExecuteReader()

        ' Branch, city and state get no "All" entry and start blank; an empty box means that field
        ' is not filtered.
        While OleDbdataReader.Read
            cmbBranch.Items.Add(Trim(OleDbdataReader.GetString(0)))
        End While

        OleDbcomm = Nothing
        OleDbcomm = New OleDb.OleDbCommand("Select Distinct City From L_Members", Oledbconn)
        OleDbdataReader = OleDbcomm.ExecuteReader()

        While OleDbdataReader.Read
            cmbCity.Items.Add(Trim(OleDbdataReader.GetString(0)))
        End While

        OleDbcomm = Nothing
        OleDbcomm = New OleDb.OleDbCommand("Select Distinct State From L_Members", Oledbconn)
        OleDbdataReader = OleDbcomm.ExecuteReader()

        While OleDbdataReader.Read
            cmbState.Items.Add(Trim(OleDbdataReader.GetString(0)))
        End While

        OleDbcomm = Nothing

        Finally
            Oledbconn.Close()
        End Try

    End Sub

    Private Sub frmMemberList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape closes the form, and Enter is turned into a Tab so the user moves to the next
        ' field.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub


    Private Sub txtMemberIDFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberIDFrom.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        ' Whether the key is accepted depends on GetDigit; if it leaves KeyAscii at zero, the
        ' check below marks the keystroke handled so it never reaches the box.
        CommonLibrary.GetDigit(txtMemberIDFrom.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMemberIDTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberIDTo.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        ' Same check as the From box, so both ends of the ID range get the same input rules.
        CommonLibrary.GetDigit(txtMemberIDTo.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim objExcel As Excel.Application
        Dim Oledbconn As Object = New OleDb.OleDbConnection
        Dim Criteria As String
        Dim OleDbCommand As OleDb.OleDbCommand
        Dim OleDbDataReader As OleDb.OleDbDataReader
        Dim intExcelCnt As Long

        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to show this query.", MsgBoxStyle.Information)
            Exit Sub
        End If

        With Oledbconn
            .ConnectionString = ConString
            .Open()
        End With

        Criteria = ""

        ' Only the first tab produces a report; on the second tab the connection is closed and the
        ' handler returns before Excel is started.
        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then
            Oledbconn.Close()
            Exit Sub
        End If

        objExcel = New Excel.Application
        objExcel.Caption = "List of Members"
        objExcel.Workbooks.Add()

        ' Rows 1 and 2 are merged across the eleven data columns A to K, so the title and the
        ' criteria text span the whole table.
        objExcel.Cells.Range("A1:K1").Merge()
        objExcel.Cells.Range("A1").Value = "List of Members"
        objExcel.Cells.Range("A1:K1").Font.Size = 16
        objExcel.Cells.Range("A1:K1").Font.Bold = True
        objExcel.Cells.Range("A1:K1").HorizontalAlignment = 3

        objExcel.Cells.Range("A2:K2").Merge()
        objExcel.Cells.Range("A2").Value = "Criteria :"
        objExcel.Cells.Range("A2:K2").Font.Size = 12
        objExcel.Cells.Range("A2:K2").Font.Bold = False
        objExcel.Cells.Range("A2:K2").HorizontalAlignment = 3

        objExcel.Cells.Range("A3").Value = "Member Type"
        objExcel.Cells.Range("A3").ColumnWidth = 13
        objExcel.Cells.Range("B3").Value = "Member ID"
        objExcel.Cells.Range("B3").ColumnWidth = 10
        objExcel.Cells.Range("C3").Value = "Member's Name"
        objExcel.Cells.Range("C3").ColumnWidth = 25
        objExcel.Cells.Range("D3").Value = "Father's Name"
        objExcel.Cells.Range("D3").ColumnWidth = 25
        objExcel.Cells.Range("E3").Value = "Branch"
        objExcel.Cells.Range("E3").ColumnWidth = 10
        objExcel.Cells.Range("F3").Value = "Address"
        objExcel.Cells.Range("F3").ColumnWidth = 20
        objExcel.Cells.Range("G3").Value = "City"
        objExcel.Cells.Range("G3").ColumnWidth = 15
        objExcel.Cells.Range("H3").Value = "State"
        objExcel.Cells.Range("H3").ColumnWidth = 15
        objExcel.Cells.Range("I3").Value = "Contact 1"
        objExcel.Cells.Range("I3").ColumnWidth = 10
        objExcel.Cells.Range("J3").Value = "Contact 2"
        objExcel.Cells.Range("J3").ColumnWidth = 10
        objExcel.Cells.Range("K3").Value = "Additional Information"
        objExcel.Cells.Range("K3").ColumnWidth = 30
        objExcel.Cells.Range("A3:K3").Font.Bold = True

        ' Every clause starts with " And" because the base query already has "Where MemberID>0",
        ' so any mix of filters, including none, gives valid SQL.
        strCond = ""

        If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then


            Criteria = "Who have"

            ' Each ? added here must have a matching parameter added later, in the same order,
            ' because OleDb binds parameters by position.
            If Trim(txtMemberIDFrom.Text) <> "" Then
                strCond = strCond & " And MemberID >=? "
                Criteria = Criteria & " Member ID >= " & Trim(txtMemberIDFrom.Text) & " "
            End If


            If Trim(txtMemberIDTo.Text) <> "" Then
                strCond = strCond & " And MemberID<=? "
                Criteria = Criteria & " Member ID <= " & Trim(txtMemberIDTo.Text) & " "
            End If

            If Trim(cmbMemberType.Text) <> "All" Then
                strCond = strCond & " And MemberType=? "
                Criteria = Criteria & " Member Type  " & Trim(cmbMemberType.Text)
            End If

            ' With advanced search, CharIndex(?,Branch)>0 matches any branch that contains the
            ' typed text, for example "North" inside "North East". Either way the same single
            ' parameter is bound.
            If Trim(cmbBranch.Text) <> "" Then
                If chkAdvSearch.Checked = False Then
                    strCond = strCond & " And Branch=? "
                    Criteria = Criteria & " branch " & Trim(cmbBranch.Text)
                Else
                    strCond = strCond & " And CharIndex(?,Branch)>0 "
                    Criteria = Criteria & " branch containing the word " & Trim(cmbBranch.Text)
                End If
            End If

            If Trim(cmbCity.Text) <> "" Then
                If chkAdvSearch.Checked = False Then
                    strCond = strCond & " And City= ?"
                    Criteria = Criteria & " belongs to city " & Trim(cmbCity.Text)
                Else
                    strCond = strCond & " And CharIndex(?,City)>0 "
                    Criteria = Criteria & " belongs to city containing the word " & Trim(cmbCity.Text)
                End If
            End If

            If Trim(cmbState.Text) <> "" Then
                If chkAdvSearch.Checked = False Then
                    strCond = strCond & " And State=? "
                    Criteria = Criteria & " of state " & Trim(cmbState.Text)
                Else
                    strCond = strCond & " And CharIndex(?,State)>0 "
                    Criteria = Criteria & " belongs to state containing the word " & Trim(cmbState.Text)
                End If
            End If
            ' If no filter was added, Criteria is still just "Who have", so it is cleared and row
            ' 2 shows an empty criteria line.
            If Trim(Criteria) = "Who have" Then
                Criteria = ""
            End If
            If Trim(Criteria) = "Who have" Then
                Criteria = ""
            End If

            ' Sorting by type and then ID groups the sheet by member type.
            strCond = strCond & " Order By MemberType,MemberID"

        ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage2" Then

            Oledbconn.Close()
            Exit Sub

        End If


        objExcel.Cells.Range("A2").Value = Criteria


        ' The fixed column list sets the reader's ordinals 0 to 10, which the loop below writes
        ' into columns A to K.
        OleDbCommand = New OleDb.OleDbCommand("Select  MemberType,MemberID,MemberName,FatherName,Branch,Address,City,State,Contact_No1,Contact_No2,AdditionalInfo From L_Members Where MemberID>0 " & strCond, Oledbconn)

        ' These If tests repeat the ones that built strCond, in the same order: ID from, ID to,
        ' type, branch, city, state. Parameter names are only labels; position decides the
        ' binding.
        If Trim(txtMemberIDFrom.Text) <> "" Then
            OleDbCommand.Parameters.Add(New OleDb.OleDbParameter("@MemberIDFrom", Trim(txtMemberIDFrom.Text)))
        End If

        If Trim(txtMemberIDTo.Text) <> "" Then
            OleDbCommand.Parameters.Add(New OleDb.OleDbParameter("@MemberIDTo", Trim(txtMemberIDTo.Text)))
        End If

        If Trim(cmbMemberType.Text) <> "All" Then
            OleDbCommand.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
        End If

        If Trim(cmbBranch.Text) <> "" Then
            OleDbCommand.Parameters.Add(New OleDb.OleDbParameter("@Branch", Trim(cmbBranch.Text)))
        End If

        If Trim(cmbCity.Text) <> "" Then
            OleDbCommand.Parameters.Add(New OleDb.OleDbParameter("@City", Trim(cmbCity.Text)))
        End If

        If Trim(cmbState.Text) <> "" Then
            OleDbCommand.Parameters.Add(New OleDb.OleDbParameter("@State", Trim(cmbState.Text)))
        End If

        OleDbDataReader = OleDbCommand.ExecuteReader()

        ' Row 3 holds the headings, so data starts on row 4.
        intExcelCnt = 4

        While OleDbDataReader.Read
            objExcel.Cells.Range("A" & Trim(CStr(intExcelCnt))).Value = Trim(OleDbDataReader.GetString(0))
            ' MemberID is read as a 64-bit integer so that Excel stores a number rather than text.
            objExcel.Cells.Range("B" & Trim(CStr(intExcelCnt))).Value = OleDbDataReader.GetInt64(1)
            objExcel.Cells.Range("C" & Trim(CStr(intExcelCnt))).Value = Trim(OleDbDataReader.GetString(2))
            objExcel.Cells.Range("D" & Trim(CStr(intExcelCnt))).Value = Trim(OleDbDataReader.GetString(3))
            objExcel.Cells.Range("E" & Trim(CStr(intExcelCnt))).Value = Trim(OleDbDataReader.GetString(4))
            objExcel.Cells.Range("F" & Trim(CStr(intExcelCnt))).Value = Trim(OleDbDataReader.GetString(5))
            objExcel.Cells.Range("G" & Trim(CStr(intExcelCnt))).Value = Trim(OleDbDataReader.GetString(6))
            objExcel.Cells.Range("H" & Trim(CStr(intExcelCnt))).Value = Trim(OleDbDataReader.GetString(7))
            ' The contact and additional-info columns are read through Item(...).ToString, so a
            ' database null becomes empty text.
            objExcel.Cells.Range("I" & Trim(CStr(intExcelCnt))).Value = Trim(OleDbDataReader.Item(8).ToString())
            objExcel.Cells.Range("J" & Trim(CStr(intExcelCnt))).Value = Trim(OleDbDataReader.Item(9).ToString())
            objExcel.Cells.Range("K" & Trim(CStr(intExcelCnt))).Value = Trim(OleDbDataReader.Item(10).ToString())
            intExcelCnt = intExcelCnt + 1
        End While

        ' After the loop, intExcelCnt is the first empty row. For example, with two members rows 4
        ' and 5 are filled and intExcelCnt is 6, so the border covers A3:K5. With no members it
        ' covers only the heading row A3:K3.
        objExcel.Cells.Range("A3:K" & Trim(CStr(intExcelCnt - 1))).Borders.LineStyle = 1
        objExcel.Cells.Range("A3:K" & Trim(CStr(intExcelCnt - 1))).Font.Size = 10
        ' The total is placed on the first empty row. The count is intExcelCnt - 4: with two rows
        ' it is 6 - 4 = 2, and with no rows it is 0.
        objExcel.Cells.Range("F" & Trim(CStr(intExcelCnt))).Value = "Total Members : " & Trim(CStr(intExcelCnt - 4))
        objExcel.Cells.Range("F" & Trim(CStr(intExcelCnt))).Font.Bold = True
        objExcel.Cells.Range("F" & Trim(CStr(intExcelCnt))).Font.Size = 10

        OleDbCommand = Nothing
        OleDbDataReader = Nothing

        ' Excel is shown only after every row has been written. The workbook is left open for the
        ' user, and the form does not close it.
        objExcel.Visible = True

        Oledbconn.Close()


    End Sub
End Class
