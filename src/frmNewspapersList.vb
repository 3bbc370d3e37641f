Imports System.Data.OleDb
Public Class frmNewspapersList
    ''' <summary>
    ''' Only the Display right is checked on this form, and only just before the Excel sheet is
    ''' built.
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(1030)

    Private Sub frmNewspapersList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim con As New OleDbConnection
        con.ConnectionString = ConString
        con.Open()

        Me.MdiParent = MDIParent1

        ' The three filter lists share the one connection opened above, which is closed once all
        ' of them are filled.
        FillCombo(con, "NewspaperName", cmbNewspaperName)
        FillCombo(con, "MediumLanguage", cmbLanguage)
        FillCombo(con, "Place", cmbPlace)

        con.Close()
    End Sub

    ''' <summary>
    ''' The column name is joined into the SQL text, so only fixed column names are passed in.
    ''' Values are trimmed after Distinct is applied and none are skipped, so a blank value gives an
    ''' empty entry in the list.
    ''' </summary>
    Private Sub FillCombo(ByVal con As OleDbConnection, ByVal Field As String, ByVal cmb As ComboBox)
        Dim dR As OleDbDataReader = New OleDbCommand("Select Distinct " & Field & " From L_NewspaperFile", con).ExecuteReader
        While dR.Read
            cmb.Items.Add(Trim(dR.GetString(0)))
        End While
        dR.Close()
    End Sub

    Private Sub frmNewspapersList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            Me.Close()
        ElseIf KeyAscii = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim objExcel As New Excel.Application
        Dim Criteria As String = ""
        Dim intExcelCnt As Long
        ' MType and MID go to IsNewspaperIssued for each row and then on to IssueStatus, which
        ' fills the Status column.
        Dim MType As String = "", MID As Long

        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to show this query.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim con As New OleDbConnection
        con.ConnectionString = ConString
        con.Open()

        ' The fixed 1=1 lets every filter start with " And".
        Dim Cmd As New OleDbCommand("Select NewspaperName,PublishDate,SameCopyID,MediumLanguage,Place From L_NewspaperFile Where 1=1 ", con)
        ' Each filter gets the command, the criteria text and the advanced-search flag, so the
        ' query and the sheet's description of it stay in step.
        AddListFilter(Cmd, Criteria, "NewspaperName", "name", cmbNewspaperName.Text, chkAdvSearch.Checked)
        AddListFilter(Cmd, Criteria, "MediumLanguage", "language", cmbLanguage.Text, chkAdvSearch.Checked)
        AddListFilter(Cmd, Criteria, "Place", "place", cmbPlace.Text, chkAdvSearch.Checked)
        AddListDateFilter(Cmd, Criteria, dtFrom, dtTo)
        ' With no filter chosen, the criteria line stays empty.
        If Criteria <> "" Then Criteria = "Newspapers having" & Criteria
        ' The Order By is added only after every filter condition, since it must close the
        ' statement.
        Cmd.CommandText = Cmd.CommandText & " Order By NewspaperName,PublishDate,SameCopyID"
        Dim dR As OleDbDataReader = Cmd.ExecuteReader

        ExcelListHead(objExcel, "List of Newspapers", Criteria, New String() {"Newspaper", "Publish Date", "Copy No", "Language", "Place", "Status"}, New Integer() {30, 13, 9, 15, 15, 40})
        ' Data rows are written from row 4. The counter ends one past the last row and is passed
        ' to the total.
        intExcelCnt = 4
        While dR.Read
            ' The issue lookup takes the name untrimmed while the sheet shows it trimmed. The copy
            ' number is read as a 16-bit integer.
            ExcelListRow(objExcel, intExcelCnt, Trim(dR.GetString(0)), Format(dR.GetDateTime(1), "dd-MMM-yyyy"), dR.GetInt16(2), Trim(dR.GetString(3)), Trim(dR.GetString(4)), _
                IssueStatus(IsNewspaperIssued(dR.GetString(0), dR.GetDateTime(1), dR.GetInt16(2), MType, MID), MType, MID))
            intExcelCnt = intExcelCnt + 1
        End While
        ExcelListTotal(objExcel, "F", intExcelCnt, "A", "Total Newspapers")

        con.Close()
    End Sub
End Class
