' Lets a user record, edit or remove a write-off note for a library book, keyed by accession
' number. Leaving the accession box fills the author, title, publisher and shelf fields from
' L_AccessionRegister, then PrintData loads any existing P_WriteoffBooks note. PrintData also sets
' byteOperation to 1 or 2, which decides whether SaveData will insert or update. SaveData checks
' permissions, refuses books that are currently issued, asks for confirmation, and runs the
' insert, update or delete inside one transaction.
Option Strict On
Imports DatabaseLibrary
Imports CommonLibrary
Public Class frmWriteoffBooks
    ''' <summary>
    ''' Selects the save action: 1 inserts, 2 updates and 3 deletes. When it is 5, both the lookup
    ''' and the save return at once; note that the lookup and SaveData change this value as they
    ''' run.
    ''' </summary>
    Public byteOperation As Byte
    Private Perm As PermissionOnCCC = New PermissionOnCCC(800)

    Private Sub frmWriteoffBooks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Esc closes the form. Enter acts like Tab on every control except the narration box, which
    ''' keeps Enter for itself.
    ''' </summary>
    Private Sub frmWriteoffBooks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim intKeyAscii As Short = CShort(Asc(e.KeyChar))

        If intKeyAscii = 27 Then
            ExitPoint()
        ElseIf intKeyAscii = 13 And ActiveControl.Name <> txtNarration.Name Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(intKeyAscii)

        If intKeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub frmWriteoffBooks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' KeyData keeps modifier flags above the key code, so this division leaves only the
        ' modifiers. For example, Ctrl gives &H20000 \ &H10000 = 2, and Ctrl+Shift gives 3, which
        ' matches neither shortcut.
        Dim Shift As Short = CShort(e.KeyData \ &H10000)

        If KeyCode = System.Windows.Forms.Keys.S And Shift = 2 Then
            ' Ctrl+S saves. If focus is still in the accession box, its lookup has not run yet, so
            ' it is run first to fill the fields and set byteOperation for the typed number.
            If ActiveControl Is txtAccessionNumber Then txtAccessionNumber_LostFocus(txtAccessionNumber, System.EventArgs.Empty)
            SaveData()
        ElseIf KeyCode = System.Windows.Forms.Keys.D And Shift = 2 And byteOperation <> 1 Then
            e.SuppressKeyPress = True
            byteOperation = 3
            SaveData()
        End If
    End Sub

    Private Sub txtAccessionNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccessionNumber.KeyPress
        Dim intKeyAscii As Short = CShort(Asc(e.KeyChar))
        ' GetDigit checks the key against the unsigned-integer mode. If it leaves the code at
        ' zero, the key is marked handled and dropped.
        Call GetDigit(txtAccessionNumber.Text, intKeyAscii, Mode.Unsignedint)

        e.KeyChar = Chr(intKeyAscii)

        If intKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtAccessionNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccessionNumber.LostFocus
        Dim cmd As OleDb.OleDbCommand
        Dim rsAuthorTitle As OleDb.OleDbDataReader

        If byteOperation = 5 Then Exit Sub

        Dim ValueToCompare As String = "                "
        Dim cn As New OleDb.OleDbConnection
        With cn
            .ConnectionString = ConString
            .Open()
        End With

        ' A blank box clears all the fields, narration included, and runs no query, so
        ' byteOperation stays as it was.
        If Trim(txtAccessionNumber.Text) <> "" Then
            ' The display font is switched to suit this book before the text fields are filled.
            Call setFont(CLng(txtAccessionNumber.Text))

            cmd = New OleDb.OleDbCommand("Select Author,Title,Publisher,Pages,BookPlace,Reference From L_AccessionRegister Where AccessionNo=?", cn)
            cmd.Parameters.Add(New OleDb.OleDbParameter("@AccessionNo", CObj(Long.Parse(txtAccessionNumber.Text))))
            rsAuthorTitle = cmd.ExecuteReader()

            ' Only Author, Title, Publisher and BookPlace are shown. If no register row matches,
            ' those fields are emptied, and that later makes SaveData reject the number.
            If rsAuthorTitle.Read() Then
                txtAuthor.Text = rsAuthorTitle.GetString(0)
                txtTitle.Text = rsAuthorTitle.GetString(1)
                txtPublisher.Text = rsAuthorTitle.GetString(2)
                txtBookPlace.Text = rsAuthorTitle.GetString(4)
            Else
                txtAuthor.Text = ""
                txtTitle.Text = ""
                txtPublisher.Text = ""
                txtBookPlace.Text = ""

            End If
            ' Loads the narration and sets byteOperation to 1 or 2, whether or not the register
            ' row was found.
            Call PrintData(CLng(txtAccessionNumber.Text))
        Else
            txtAuthor.Text = ""
            txtTitle.Text = ""
            txtPublisher.Text = ""
            txtBookPlace.Text = ""
            txtNarration.Text = ""
        End If

        cmd = Nothing
        rsAuthorTitle = Nothing
        cn.Close()
    End Sub

    Private Sub ExitPoint()
        txtAccessionNumber.Text = ""
        Me.Close()
    End Sub

    Private Sub SaveData()

        Dim memberid As Long
        Dim members As String = ""
        Dim strIssueTo As String = ""

        If byteOperation = 5 Then Exit Sub
        ' Each mode needs its own permission flag set to "Y".
        If Perm.AddNew <> "Y" And byteOperation = 1 Then
            MsgBox("You are not authorised to write-off books.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And byteOperation = 2 Then
            MsgBox("You are not authorised to modify the write-off details of books.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And byteOperation = 3 Then
            MsgBox("You are not authorised to delete the write-off details of books.", MsgBoxStyle.Information)
            ' A refused delete drops back to update, because a note exists for this book.
            byteOperation = 2
            Exit Sub
        Else
            ' A book currently on loan cannot be written off. The message names the member type,
            ' the member's name and the ID that IsBookIssued returned.
            If Trim(txtAccessionNumber.Text) <> "" AndAlso IsBookIssued(CLng(txtAccessionNumber.Text), members, memberid, Nothing, Nothing) Then
                strIssueTo = "issued to : [" & Trim(members) & "] " & Trim(GetMemberNameToID(members, memberid)) & " (" & memberid & ")"
                MsgBox("You can not write-off this book becouse it is " & strIssueTo, MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim cn As New OleDb.OleDbConnection
            With cn
                .ConnectionString = ConString
                .Open()
            End With

            If Trim(Me.txtAccessionNumber.Text) = "" Then
                MsgBox("Accession Number Should Not Be Blank", MsgBoxStyle.Critical)
                txtAccessionNumber.Focus()
                cn.Close()
                Exit Sub
            End If

            ' An empty author field means the last lookup found no register row for this number.
            If Trim(txtAuthor.Text) = "" Then
                MsgBox("Wrong Accession Number.", MsgBoxStyle.Critical)
                txtAccessionNumber.Focus()
                cn.Close()
                Exit Sub
            End If

            ' ShowQuit asks the user to confirm and leaves the answer in MYQUIT. Only 1 goes on to
            ' the database work.
            Call ShowQuit(byteOperation)

            If MYQUIT = 1 Then
                Dim cmd As OleDb.OleDbCommand
                Dim cr As OleDb.OleDbTransaction = cn.BeginTransaction
                Try
                    If byteOperation = 1 Then
                        cmd = New OleDb.OleDbCommand("Insert Into P_WriteoffBooks (AccessionNo,Narration) Values(?,?)", cn)
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@AccessionNo", CObj(Long.Parse(txtAccessionNumber.Text))))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@Narration", CObj(Trim(txtNarration.Text))))
                        cmd.Transaction = cr
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                        ' With the row stored, the next save on this form must be an update.
                        byteOperation = 2
                    ElseIf byteOperation = 2 Then
                        cmd = New OleDb.OleDbCommand("Update P_WriteoffBooks Set Narration=? Where AccessionNo=?", cn)
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@Narration", CObj(Trim(txtNarration.Text))))
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@AccessionNo", CObj(Long.Parse(txtAccessionNumber.Text))))
                        cmd.Transaction = cr
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    ElseIf byteOperation = 3 Then
                        cmd = New OleDb.OleDbCommand("Delete From P_WriteoffBooks Where AccessionNo=? ", cn)
                        cmd.Parameters.Add(New OleDb.OleDbParameter("@AccessionNo", CObj(Long.Parse(txtAccessionNumber.Text))))
                        cmd.Transaction = cr
                        cmd.ExecuteNonQuery()
                        cmd = Nothing

                        ' After a delete, the form is cleared and reset to insert mode, ready for
                        ' the next book.
                        txtAccessionNumber.Text = ""
                        txtAuthor.Text = ""
                        txtTitle.Text = ""
                        txtPublisher.Text = ""
                        txtBookPlace.Text = ""
                        txtNarration.Text = ""
                        byteOperation = 1
                    End If

                    cr.Commit()
                    cn.Close()

                Catch ex As Exception
                    MsgBox(ex.Message)
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    cr.Rollback()
                    cn.Close()
                End Try
            Else
                cn.Close()
                ' Cancelling a delete returns to update mode, since the note is still stored.
                If byteOperation = 3 Then
                    byteOperation = 2
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the write-off narration for the given accession number. A match switches the form
    ''' to update mode; no match switches it to insert mode and blanks the narration.
    ''' </summary>
    Private Sub PrintData(ByVal lngAccessionNo As Long)
        Dim cmd As OleDb.OleDbCommand
        Dim rsTemp As OleDb.OleDbDataReader

        Dim cn As New OleDb.OleDbConnection
        With cn
            .ConnectionString = ConString
            .Open()
        End With

        cmd = New OleDb.OleDbCommand("Select Narration From P_WriteoffBooks Where AccessionNo=? ", cn)
        cmd.Parameters.Add(New OleDb.OleDbParameter("@AccessionNo", CObj(lngAccessionNo)))
        rsTemp = cmd.ExecuteReader()

        If rsTemp.Read() Then
            txtNarration.Text = Trim(rsTemp.GetString(0))
            byteOperation = 2
        Else
            byteOperation = 1
            txtNarration.Text = ""
        End If

        cmd = Nothing
        rsTemp = Nothing
        cn.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' getPrintLang picks the language recorded for this accession number. The matching writing
    ''' font is applied to the author, title and publisher boxes only.
    ''' </summary>
    Private Sub setFont(ByVal AcceNo As Long)
        setFontOfField(getFont(getPrintLang(AcceNo), FontType.Writing, False))
    End Sub

    Private Sub setFontOfField(ByVal fnt As Font)
        txtAuthor.Font = fnt
        txtTitle.Font = fnt
        txtPublisher.Font = fnt
    End Sub
End Class
