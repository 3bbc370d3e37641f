Imports System.Data.OleDb
Public Class frmBooksList
    ''' <summary>
    ''' Permissions for code 1010; cmdShow and cmdSend both require its Display flag to be "Y".
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(1010)
    ''' <summary>
    ''' A readable description of the active filters, rebuilt by every BooksCommand call; cmdSend
    ''' passes it to the Excel heading.
    ''' </summary>
    Dim Criteria As String

    Private Sub frmBooksList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim con As New OleDbConnection
        con.ConnectionString = ConString
        con.Open()

        Me.MdiParent = MDIParent1

        ' Each combo lists the distinct, trimmed values of its column, so the user can pick an
        ' existing value; all four queries share the one connection that is closed once they
        ' finish.
        FillCombo(con, "Title", cmbTitle)
        FillCombo(con, "Author", cmbAuthor)
        FillCombo(con, "Subject", cmbSubject)
        FillCombo(con, "Publisher", cmbPublisher)

        con.Close()
    End Sub

    Private Sub FillCombo(ByVal con As OleDbConnection, ByVal Field As String, ByVal cmb As ComboBox)
        ' The column name is joined into the SQL text because a column cannot be a parameter; the
        ' Load handler passes only the four fixed names.
        Dim dR As OleDbDataReader = New OleDbCommand("Select Distinct " & Field & " From L_AccessionRegister", con).ExecuteReader
        While dR.Read
            cmb.Items.Add(Trim(dR.GetString(0)))
        End While
        dR.Close()
    End Sub

    Private Sub frmBooksList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' The character code is compared with Keys.Escape (27) and Keys.Enter (13), which have the
        ' same numbers.
        If KeyAscii = Keys.Escape Then
            Me.Close()
        ElseIf KeyAscii = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtAccNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccNoFrom.KeyPress, txtAccNoTo.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' GetDigit may set KeyAscii to 0 for a key that cannot belong to an unsigned integer, and
        ' a zero then swallows the keystroke.
        CommonLibrary.GetDigit(sender.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The books chosen by the filters, in accession number order, for the grid and for Excel.
    ''' </summary>
    Private Function BooksCommand(ByVal con As OleDbConnection) As OleDbCommand
        ' The always-true AccessionNo>0 condition gives a base Where clause, so every later filter
        ' can simply append " And ...".
        Dim Cmd As New OleDbCommand("Select AccessionNo,Title,Author,Publisher,Subject From L_AccessionRegister Where AccessionNo>0 ", con)
        ' Criteria is emptied so that a previous call's filters do not carry over.
        Criteria = ""
        If Trim(txtAccNoFrom.Text) <> "" Then
            ' OleDb placeholders are positional, so parameters must be added in the same order as
            ' their '?' marks; the range comes first and AddListFilter appends after it.
            Cmd.CommandText = Cmd.CommandText & " And AccessionNo>=? "
            Cmd.Parameters.Add(New OleDbParameter("@AccNoFrom", Long.Parse(Trim(txtAccNoFrom.Text))))
            Criteria = Criteria & " Accession No >= " & Trim(txtAccNoFrom.Text)
        End If
        If Trim(txtAccNoTo.Text) <> "" Then
            Cmd.CommandText = Cmd.CommandText & " And AccessionNo<=? "
            Cmd.Parameters.Add(New OleDbParameter("@AccNoTo", Long.Parse(Trim(txtAccNoTo.Text))))
            Criteria = Criteria & " Accession No <= " & Trim(txtAccNoTo.Text)
        End If
        ' Each list filter receives the column, the word used in Criteria, the box text and the
        ' advanced-search flag, in that order.
        AddListFilter(Cmd, Criteria, "Title", "title", cmbTitle.Text, chkAdvSearch.Checked)
        AddListFilter(Cmd, Criteria, "Author", "author", cmbAuthor.Text, chkAdvSearch.Checked)
        AddListFilter(Cmd, Criteria, "Subject", "subject", cmbSubject.Text, chkAdvSearch.Checked)
        AddListFilter(Cmd, Criteria, "Publisher", "publisher", cmbPublisher.Text, chkAdvSearch.Checked)
        ' For example, From 100 and To 200 give "Books having Accession No >= 100 Accession No <=
        ' 200".
        If Criteria <> "" Then Criteria = "Books having" & Criteria
        Cmd.CommandText = Cmd.CommandText & " Order By AccessionNo"
        Return Cmd
    End Function

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to show this query.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim con As New OleDbConnection
        con.ConnectionString = ConString
        con.Open()
        ' The same command as cmdSend is used, so the grid and Excel show the same books in the
        ' same order.
        Dim dR As OleDbDataReader = BooksCommand(con).ExecuteReader
        Grid.Rows.Clear()
        While dR.Read
            ' The grid takes the accession number, title, author and publisher plus getBookStatus
            ' for that number; the subject column, which the query selects for Excel, is not
            ' placed in the grid.
            Grid.Rows.Add(dR.GetInt64(0), Trim(dR.GetString(1)), Trim(dR.GetString(2)), Trim(dR.GetString(3)), getBookStatus(dR.GetInt64(0)))
        End While
        con.Close()
        Grid.Focus()
    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim objExcel As New Excel.Application
        Dim intExcelCnt As Long

        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to show this query.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim con As New OleDbConnection
        con.ConnectionString = ConString
        con.Open()
        Dim dR As OleDbDataReader = BooksCommand(con).ExecuteReader

        ' The six headings and widths are given in order, so Status is the sixth column, F.
        ExcelListHead(objExcel, "List of Books", Criteria, New String() {"Accession No", "Title", "Author", "Publisher", "Subject", "Status"}, New Integer() {12, 35, 25, 25, 20, 40})
        ' intExcelCnt is the sheet row for the next book; it starts at 4 and rises by one per
        ' book, so after 10 books it is 14.
        intExcelCnt = 4
        While dR.Read
            ExcelListRow(objExcel, intExcelCnt, dR.GetInt64(0), Trim(dR.GetString(1)), Trim(dR.GetString(2)), Trim(dR.GetString(3)), Trim(dR.GetString(4)), getBookStatus(dR.GetInt64(0)))
            intExcelCnt = intExcelCnt + 1
        End While
        ' The total is given column F, the row just after the last book, column B and its label.
        ExcelListTotal(objExcel, "F", intExcelCnt, "B", "Total Books")

        con.Close()
    End Sub

    ''' <summary>
    ''' Double-click or Enter on a row opens that book in the books entry form, display mode.
    ''' </summary>
    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' A RowIndex of -1 is the header row and is ignored; column 0 holds the accession number.
        If e.RowIndex >= 0 Then ShowBooksEntryForm(GC__DISPLAY, Grid.Item(0, e.RowIndex).Value)
    End Sub

    Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
        If e.KeyCode = Keys.Enter And Grid.CurrentRow IsNot Nothing Then
            ' Suppressing the key stops Enter from moving the grid down a row, so the book opened
            ' is the one that was selected.
            e.SuppressKeyPress = True
            ShowBooksEntryForm(GC__DISPLAY, Grid.Item(0, Grid.CurrentRow.Index).Value)
        End If
    End Sub
End Class
