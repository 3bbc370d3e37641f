Imports System.Data.OleDb
Public Class frmMagazineList
    ''' <summary>
    ''' Built in Load from ServiceNo, so a derived form's service code is already in place by then;
    ''' cmdSend_Click reads its Display flag.
    ''' </summary>
    Private Perm As DatabaseLibrary.PermissionOnCCC
    ''' <summary>
    ''' What frmJournalList, which inherits this form, sets otherwise: the service code, the file
    ''' and the word for the item.
    ''' </summary>
    Protected ServiceNo As Short = 1020
    Protected FileTable As String = "L_MagazineFile"
    Protected Kind As String = "Magazines"

    Private Sub frmMagazineList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Perm = New DatabaseLibrary.PermissionOnCCC(ServiceNo)
        Dim con As New OleDbConnection
        con.ConnectionString = ConString
        con.Open()

        Me.MdiParent = MDIParent1

        FillCombo(con, "Title", cmbTitle)
        FillCombo(con, "Category", cmbCategory)
        FillCombo(con, "FrequencyofArrival", cmbFrequency)

        con.Close()
    End Sub

    ''' <summary>
    ''' Every distinct raw value is added as read, blanks included; Distinct runs before Trim, so
    ''' two values that differ only in padding can appear twice.
    ''' </summary>
    Private Sub FillCombo(ByVal con As OleDbConnection, ByVal Field As String, ByVal cmb As ComboBox)
        Dim dR As OleDbDataReader = New OleDbCommand("Select Distinct " & Field & " From " & FileTable, con).ExecuteReader
        While dR.Read
            cmb.Items.Add(Trim(dR.GetString(0)))
        End While
        dR.Close()
    End Sub

    Private Sub frmMagazineList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Keys.Escape and Keys.Enter equal the character codes 27 and 13, so the key enum works
        ' here for KeyPress characters; Enter moves focus as Tab would.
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
        Dim MType As String = "", MID As Long

        ' Without Display rights the export stops before any query runs or any row is written.
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to show this query.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim con As New OleDbConnection
        con.ConnectionString = ConString
        con.Open()

        ' The fixed 1=1 lets every filter start with " And".
        Dim Cmd As New OleDbCommand("Select Title,PublishDate,SameCopyID,FrequencyofArrival,Category,Volum,Place From " & FileTable & " Where 1=1 ", con)
        ' Each call gets a column, a word for the criteria text, the box's text and the
        ' advanced-search flag. OleDb binds ? marks by position, so any parameters these calls add
        ' must follow the order in which their conditions appear in the text.
        AddListFilter(Cmd, Criteria, "Title", "title", cmbTitle.Text, chkAdvSearch.Checked)
        AddListFilter(Cmd, Criteria, "Category", "category", cmbCategory.Text, chkAdvSearch.Checked)
        AddListFilter(Cmd, Criteria, "FrequencyofArrival", "arriving", cmbFrequency.Text, chkAdvSearch.Checked)
        AddListDateFilter(Cmd, Criteria, dtFrom, dtTo)
        ' Criteria stays empty when no filter applied; otherwise, for Kind "Magazines", it becomes
        ' "Magazines having" followed by the gathered phrases.
        If Criteria <> "" Then Criteria = Kind & " having" & Criteria
        ' Appended after every filter so that the sort clause ends the statement.
        Cmd.CommandText = Cmd.CommandText & " Order By Title,PublishDate,SameCopyID"
        Dim dR As OleDbDataReader = Cmd.ExecuteReader

        ' Eight headings and eight widths, paired by position; the last, Status, is the only
        ' column not read from the file.
        ExcelListHead(objExcel, "List of " & Kind, Criteria, New String() {"Title", "Publish Date", "Copy No", "Frequency", "Category", "Volume", "Place", "Status"}, New Integer() {30, 13, 9, 12, 15, 10, 15, 40})
        ' intExcelCnt is the next row handed to ExcelListRow; it starts at 4 and rises by one per
        ' record.
        intExcelCnt = 4
        While dR.Read
            ' SameCopyID is read as a 16-bit integer. IsCopyIssued fills MType and MID by
            ' reference, and IssueStatus turns the result and those two values into the Status
            ' text.
            ExcelListRow(objExcel, intExcelCnt, Trim(dR.GetString(0)), Format(dR.GetDateTime(1), "dd-MMM-yyyy"), dR.GetInt16(2), Trim(dR.GetString(3)), Trim(dR.GetString(4)), Trim(dR.GetString(5)), Trim(dR.GetString(6)), _
                IssueStatus(IsCopyIssued(dR.GetString(0), dR.GetDateTime(1), dR.GetInt16(2), MType, MID), MType, MID))
            intExcelCnt = intExcelCnt + 1
        End While
        ' After the loop intExcelCnt is one past the last record's row: with 10 records it is 14.
        ExcelListTotal(objExcel, "H", intExcelCnt, "A", "Total " & Kind)

        con.Close()
    End Sub

    ''' <summary>
    ''' Overridable so that a derived list checks its own kind of loan; every call passes the
    ''' current row's title, date and copy ID.
    ''' </summary>
    Protected Overridable Function IsCopyIssued(ByVal Title As String, ByVal PublishDate As Date, ByVal CopyID As Integer, ByRef MType As String, ByRef MID As Long) As Boolean
        Return IsMagazineIssued(Title, PublishDate, CopyID, MType, MID)
    End Function
End Class
