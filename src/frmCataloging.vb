Imports System.Data.OleDb

''' <summary>
''' Catalogue Search (service 940): finds books by parts of their title, author, subject and
''' search keys, and shows where each copy stands and whether it can be had.
''' </summary>
Public Class frmCataloging
    ''' <summary>
    ''' Permissions for service 940; cmdSearch requires its Display flag to be "Y".
    ''' </summary>
    Dim Perm As New PermissionOnCCC(940)

    Private Sub frmCataloging_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub frmCataloging_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            ' Esc and Cancel both leave through ExitPoint.
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' The character is written back from KeyAscii, and a code of 0 swallows the key.
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Call ExitPoint()
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim MyConn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to search the catalogue.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The four boxes are joined and then trimmed, so the search is refused only when every box
        ' is empty or holds only spaces.
        If Trim(txtTitle.Text & txtAuthor.Text & txtSubject.Text & txtSearchKeys.Text) = "" Then
            MsgBox("Enter a title, author, subject or search key to search for.", MsgBoxStyle.Information)
            txtTitle.Focus()
            Exit Sub
        End If
        ' The grid is cleared before the query runs, so no rows from an earlier search remain if
        ' it fails.
        grdBooks.Rows.Clear()
        MyConn.ConnectionString = ConString
        MyConn.Open()
        ' Each box matches anywhere in its column, without regard to case; a blank box matches all.
        cmd = New OleDbCommand("Select AccessionNo,Title,Author,ClassNo,BookNo,BookPlace From L_AccessionRegister Where Upper(Title) Like ? And Upper(Author) Like ? And Upper(Subject) Like ? And Upper(SearchKeys) Like ? Order By Title,AccessionNo", MyConn)
        For Each txt As TextBox In New TextBox() {txtTitle, txtAuthor, txtSubject, txtSearchKeys}
            ' Parameters are added in the same order as the four '?' marks; for example, " history
            ' " in Title becomes "%HISTORY%", matching the upper-cased column anywhere.
            cmd.Parameters.AddWithValue("?", "%" & UCase(Trim(txt.Text)) & "%")
        Next
        dtRd = cmd.ExecuteReader
        While dtRd.Read
            ' Each row's status comes from getBookStatus for its accession number, after the
            ' location columns.
            grdBooks.Rows.Add(dtRd.GetInt64(0), Trim(dtRd.GetString(1)), Trim(dtRd.GetString(2)), Trim(dtRd.GetString(3)), Trim(dtRd.GetString(4)), Trim(dtRd.GetString(5)), getBookStatus(dtRd.GetInt64(0)))
        End While
        cmd = Nothing
        dtRd = Nothing
        MyConn.Close()
        ' The count is read back from the grid after filling rather than counted during the read.
        lblCount.Text = grdBooks.Rows.Count & " book(s) found"
    End Sub
End Class
