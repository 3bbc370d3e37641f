Imports System.Data.OleDb

''' <summary>
''' Brings the students of the OfficeSys database (ConnectionStringOfficeSys.Txt) into L_Members as
''' members of the chosen type, the registration number being the member ID: a student who is
''' already a member of that type is updated, any other is added. Fine balance and additional
''' information of existing members are kept.
''' </summary>
Public Class frmUpdateStudentInfo
    Private Perm As New PermissionOnCCC(710)

    ''' <summary>
    ''' The member types fill the list, and the type held in G__tmpMemberType is preselected.
    ''' </summary>
    Private Sub frmUpdateStudentInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Con As Object = New OleDbConnection
        Dim com As OleDbCommand
        Dim dr As OleDbDataReader
        Me.MdiParent = MDIParent1

        Con.ConnectionString = ConString
        Con.Open()
        com = New OleDbCommand("Select MemberType From L_MemberType", Con)
        dr = com.ExecuteReader
        While dr.Read
            cmbMemberType.Items.Add(Trim(dr.GetString(0)))
        End While
        com = Nothing
        Con.Close()
        cmbMemberType.Text = G__tmpMemberType
    End Sub

    Private Sub frmUpdateStudentInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 27 Then
            Me.Close()
        ElseIf KeyAscii = 13 And Me.ActiveControl.Name <> cmdUpdate.Name Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Checks rights and the member type, sets up the OfficeSys connection string and asks for
    ''' confirmation. It then copies every student in one transaction and reports how many rows were
    ''' written.
    ''' </summary>
    Private Sub SaveData()
        Dim com As OleDbCommand
        Dim dr As OleDbDataReader
        Dim Con As Object = New OleDbConnection
        Dim ConOfficeSys As Object = New OleDbConnection
        Dim Tran As OleDbTransaction
        Dim i, n As Integer

        ' Both the AddNew and Modify rights are needed, since one run may add some students and
        ' update others.
        If Perm.AddNew <> "Y" Or Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to make or modify members.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Trim(cmbMemberType.Text) = "" Then
            MsgBox("Member Type Should Not be Blank", MsgBoxStyle.Critical)
            cmbMemberType.Focus()
            Exit Sub
        End If
        ' A False result from SetConnectionStringForOfficeSys ends the run before anything is
        ' asked or opened.
        If Not SetConnectionStringForOfficeSys() Then Exit Sub

        ShowQuit(2)
        ' ShowQuit(2) asks for confirmation, and only MYQUIT = 1 lets the update go on.
        If MYQUIT <> 1 Then Exit Sub

        Con.ConnectionString = ConString
        Con.Open()
        Tran = Con.BeginTransaction
        ' All students go in one transaction: if OfficeSys can't be read or any row fails, no
        ' member is changed.
        Try
            ' OfficeSys is opened inside the Try, so failing to reach it rolls back the
            ' still-empty transaction and shows the error.
            ConOfficeSys.ConnectionString = ConStringOfficeSys
            ConOfficeSys.Open()
            ' Column order matters here. RegNo at index 0 is the member ID, and columns 1 to 8
            ' fill the eight text fields in the order both statements list them.
            dr = New OleDbCommand("Select RegNo,StudentName,FatherName,Branch,Address,City,State,ContactNo1,ContactNo2 From Student", ConOfficeSys).ExecuteReader
            While dr.Read
                ' The lookup runs inside the transaction, so it also sees students added earlier
                ' in this run.
                com = New OleDbCommand("Select MemberID From L_Members Where MemberID=? And MemberType=?", Con)
                com.Parameters.Add(New OleDbParameter("@MemberID", dr.GetInt64(0)))
                com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                com.Transaction = Tran
                ' Both statements take the eight text fields first, then the ID and the type.
                If com.ExecuteScalar = dr.GetInt64(0) Then
                    com = New OleDbCommand("Update L_Members Set MemberName=?, FatherName=?, Branch=?, Address=?, City=?, State=?, Contact_No1=?, Contact_No2=? Where MemberID=? And MemberType=?", Con)
                Else
                    com = New OleDbCommand("Insert Into L_Members (MemberName,FatherName,Branch,Address,City,State,Contact_No1,Contact_No2,MemberID,MemberType) Values(?,?,?,?,?,?,?,?,?,?)", Con)
                End If
                ' Parameters are matched by position, not by the names taken from the reader. A
                ' null text field makes GetString throw, which rolls back every student of the
                ' run.
                For i = 1 To 8
                    com.Parameters.Add(New OleDbParameter("@" & dr.GetName(i), Trim(dr.GetString(i))))
                Next
                com.Parameters.Add(New OleDbParameter("@MemberID", dr.GetInt64(0)))
                com.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                com.Transaction = Tran
                com.ExecuteNonQuery()
                ' n counts inserts and updates alike.
                n = n + 1
            End While
            ' Nothing is kept until this single commit after the last student.
            Tran.Commit()
            MsgBox(n & " Students Updated As Members Of Type " & Trim(cmbMemberType.Text) & ".", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            Tran.Rollback()
        End Try
        ' Both connections are closed after the Try, whether the run was committed or rolled back.
        ConOfficeSys.Close()
        Con.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        SaveData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
