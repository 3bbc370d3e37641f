' Lists every member of the type in MemberType in a grid sorted by name, then lets the user search
' it by typing a name and move through it with the arrow keys. Enter stores the selected row's
' member ID in lngRegNo and closes the form, while Escape closes it and leaves lngRegNo as it was.
' MemberType must be set before the form loads, because the load query uses it.
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports AxMSFlexGridLib
Public Class frmGetMemberIDList

    Public lngRegNo As Long, MemberType As String

    Private Sub frmGetMemberIDList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As New OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Try
        GridFind.Clear()
        GridFind.FormatString = "|<Member Name|<Member ID|<Branch|<Father's Name|"
        ' Rows starts at 2 so that row 1 is the first row filled. Each read fills the last row and
        ' then adds a blank one, and the loop's extra blank row is removed afterwards. With 3
        ' members Rows ends at 4; with none it ends at 1.
        GridFind.Rows = 2
        ' Columns 0 and 5 get zero width, so only the four data columns show.
        GridFind.ColWidth(0) = 0
        GridFind.ColWidth(1) = 2500
        GridFind.ColWidth(2) = 1300
        GridFind.ColWidth(3) = 1000
        GridFind.ColWidth(4) = 2500
        GridFind.ColWidth(5) = 0
        'Generate cn Command
        Dim cmd As New OleDb.OleDbCommand("Select MemberName,MemberID,Branch,FatherName From L_Members  Where MemberType=? Order By MemberName", cn)
        With cmd
            ' OleDb matches ? placeholders by position, not by the parameter name.
            cmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(MemberType)))
            Dim rs As OleDb.OleDbDataReader
            rs = cmd.ExecuteReader
            Do While rs.Read = True
                GridFind.TextMatrix(GridFind.Rows - 1, 1) = Trim(rs.GetString(0))
                ' GetInt64 throws if MemberID is not stored as a 64-bit integer. Enter later
                ' parses this text back into a Long.
                GridFind.TextMatrix(GridFind.Rows - 1, 2) = rs.GetInt64(1)
                GridFind.TextMatrix(GridFind.Rows - 1, 3) = Trim(rs.GetString(2))
                GridFind.TextMatrix(GridFind.Rows - 1, 4) = Trim(rs.GetString(3))
                GridFind.Rows = GridFind.Rows + 1
            Loop
            GridFind.Rows = GridFind.Rows - 1
            cmd = Nothing
            rs = Nothing
            txtName.Focus()
        End With
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub frmGetMemberIDList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 27 Then
            ExitPoint()
        ElseIf KeyAscii = 13 Then
            ' Enter records an ID only when the selected row is below the fixed rows.
            If GridFind.Row >= GridFind.FixedRows Then lngRegNo = Long.Parse(GridFind.TextMatrix(GridFind.Row, 2))
            ExitPoint()
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If Not GridFind.Visible Then GridFind.Visible = True
        ' Passes the typed text with column 1, the Member Name column.
        MSHGridFind(GridFind, txtName.Text, 1)
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        Dim Shift As Short = CShort((e.KeyData \ &H10000))
        If (KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down) And GridFind.Visible Then
            MoveUpDown(GridFind, CInt(e.KeyCode))
        End If
    End Sub
End Class
