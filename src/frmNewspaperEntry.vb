Imports System.Data.OleDb
Public Class frmNewspaperEntry

    ''' <summary>
    ''' 1-New, 2-Modify, 3-Delete, 5-Display. Loading a copy sets 2 unless it is 5, Ctrl+D sets 3,
    ''' and a refused or turned-down delete sets 2 again.
    ''' </summary>
    Public byteOperation As Byte
    Private Perm As New DatabaseLibrary.PermissionOnCCC(620)

    Private Sub frmNewspaperEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim con As New OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        con.Open()
        Me.MdiParent = MDIParent1

        '*** Forming Combo Boxes ***
        FillCombo(cmbLanguage, "Select Distinct MediumLanguage From L_NewspaperFile", con)
        FillCombo(cmbPlace, "Select Distinct Place From L_NewspaperFile", con)
        FillCombo(cmbPrintLang, "Select Distinct PrintLanguage From L_Language", con)
        con.Close()
        ' Setting the language fires cmbPrintLang_SelectedValueChanged, which loads the name list.
        cmbPrintLang.Text = Trim(G__PRINT_LANG)
        ' With no print language set up, the first one is taken, so the issue/return forms list the copy.
        If cmbPrintLang.SelectedIndex < 0 And cmbPrintLang.Items.Count > 0 Then cmbPrintLang.SelectedIndex = 0

        dtPublishDate.Value = G__CUR_DATE
        txtOperation.Text = IIf(byteOperation = 5, "DISPLAY", "NEW")
    End Sub

    ''' <summary>
    ''' Adds the distinct values read by the query that are not in the list yet.
    ''' </summary>
    Private Sub FillCombo(ByVal cmb As ComboBox, ByVal strSQL As String, ByVal con As OleDbConnection)
        Dim dR As OleDbDataReader = New OleDbCommand(strSQL, con).ExecuteReader
        While dR.Read
            If Trim(dR.GetString(0)) <> "" And Not cmb.Items.Contains(Trim(dR.GetString(0))) Then cmb.Items.Add(Trim(dR.GetString(0)))
        End While
        dR.Close()
    End Sub

    Private Sub frmNewspaperEntry_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then    '*** To Quit Form
            ExitPoint()
        ElseIf Asc(e.KeyChar) = Keys.Return Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmNewspaperEntry_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' e.KeyData \ &H10000 = 2 means Ctrl alone.
        If e.KeyCode = Keys.S And e.KeyData \ &H10000 = 2 Then       '*** Saving Data
            SaveData()
        ElseIf e.KeyCode = Keys.D And e.KeyData \ &H10000 = 2 And byteOperation <> 1 Then       '*** Deleting Data
            e.SuppressKeyPress = True
            byteOperation = 3
            txtOperation.Text = "DELETE"
            SaveData()
        End If
    End Sub

    Private Sub txtCopyID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCopyID.KeyPress
        Dim k As Short = Asc(e.KeyChar)
        GetDigit(txtCopyID.Text, k, Mode.Unsignedint)
        If k = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Leaving the copy ID of a copy already in the file loads it for modify (or display).
    ''' </summary>
    Private Sub txtCopyID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCopyID.LostFocus
        If (byteOperation = 1 Or byteOperation = 5) And Trim(cmbNewspaperName.Text) <> "" And Val(txtCopyID.Text) > 0 Then PrintData()
    End Sub

    Private Sub ExitPoint()
        ' Cleared so the leave-focus handler that runs on close does nothing.
        txtCopyID.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds the key of the copy (newspaper name, publish date, copy id) as the last three parameters.
    ''' </summary>
    Private Sub AddKeyParameters(ByVal cmd As OleDbCommand)
        cmd.Parameters.Add(New OleDbParameter("@NewspaperName", Trim(cmbNewspaperName.Text)))
        cmd.Parameters.Add(New OleDbParameter("@PublishDate", dtPublishDate.Value.Date))
        cmd.Parameters.Add(New OleDbParameter("@SameCopyID", Integer.Parse(txtCopyID.Text)))
    End Sub

    Private Sub SaveData()
        If byteOperation = 5 Then           '*** Display
        ElseIf Perm.AddNew <> "Y" And byteOperation = 1 Then
            MsgBox("You are not authorised to make new newspapers entry.", MsgBoxStyle.Information)
        ElseIf Perm.Modify <> "Y" And byteOperation = 2 Then
            MsgBox("You are not authorised to modify newspapers details.", MsgBoxStyle.Information)
        ElseIf Perm.Delete <> "Y" And byteOperation = 3 Then
            MsgBox("You are not authorised to delete the record of newspapers.", MsgBoxStyle.Information)
            txtOperation.Text = "MODIFY"
            byteOperation = 2
        ElseIf Trim(cmbNewspaperName.Text) = "" Then
            MsgBox("Newspaper Name Should Not be Blank", MsgBoxStyle.Critical)
            cmbNewspaperName.Focus()
        ElseIf Val(txtCopyID.Text) = 0 Then
            MsgBox("Copy ID Should Not be Blank", MsgBoxStyle.Critical)
            txtCopyID.Focus()
        ElseIf byteOperation = 1 And IsCopyExist() Then
            MsgBox("This Copy Already Exists.", MsgBoxStyle.Critical)
            txtCopyID.Focus()
        ElseIf byteOperation = 3 And IsNewspaperIssued(cmbNewspaperName.Text, dtPublishDate.Value.Date, Integer.Parse(txtCopyID.Text)) Then
            MsgBox("Deletion Ristricted...! This copy is issued.", MsgBoxStyle.Critical)
            txtOperation.Text = "MODIFY"
            byteOperation = 2
        Else
            ShowQuit(byteOperation)   '*** Confirming Save
            If MYQUIT = 1 Then
                Dim con As New OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
                Dim cmd As OleDbCommand
                con.Open()
                Dim TXN As OleDbTransaction = con.BeginTransaction
                Try
                    If byteOperation = 3 Then
                        cmd = New OleDbCommand("Delete From L_NewspaperFile Where NewspaperName=? And PublishDate=? And SameCopyID=?", con)
                    Else
                        ' Insert and update take the same parameters in the same order.
                        If byteOperation = 1 Then
                            cmd = New OleDbCommand("Insert Into L_NewspaperFile (MediumLanguage,Place,PrnLang,NewspaperName,PublishDate,SameCopyID) Values(?,?,?,?,?,?)", con)
                        Else
                            cmd = New OleDbCommand("Update L_NewspaperFile Set MediumLanguage=?, Place=?, PrnLang=? Where NewspaperName=? And PublishDate=? And SameCopyID=?", con)
                        End If
                        cmd.Parameters.Add(New OleDbParameter("@MediumLanguage", Trim(cmbLanguage.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Place", Trim(cmbPlace.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(cmbPrintLang.Text)))
                    End If
                    AddKeyParameters(cmd)
                    cmd.Transaction = TXN
                    cmd.ExecuteNonQuery()
                    TXN.Commit()
                    con.Close()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    TXN.Rollback()
                    con.Close()
                End Try
                ' The form reopens empty in new mode.
                ExitPoint()
                ShowNewspaperEntryForm(1)
            ElseIf byteOperation = 3 Then
                txtOperation.Text = "MODIFY"
                byteOperation = 2
            End If
        End If
    End Sub

    Private Function IsCopyExist() As Boolean
        Dim con As New OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        con.Open()
        Dim cmd As New OleDbCommand("Select Count(*) From L_NewspaperFile Where NewspaperName=? And PublishDate=? And SameCopyID=?", con)
        AddKeyParameters(cmd)
        IsCopyExist = CInt(cmd.ExecuteScalar) > 0
        con.Close()
    End Function

    Private Sub PrintData()
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to show the details of newspapers.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim con As New OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        con.Open()
        Dim cmd As New OleDbCommand("Select MediumLanguage,Place,PrnLang From L_NewspaperFile Where NewspaperName=? And PublishDate=? And SameCopyID=?", con)
        AddKeyParameters(cmd)
        Dim DR As OleDbDataReader = cmd.ExecuteReader
        If DR.Read Then
            If byteOperation <> 5 Then
                byteOperation = 2
                txtOperation.Text = "MODIFY"
            End If
            ' The language change reloads the name list, so the name is put back after it.
            Dim strName As String = cmbNewspaperName.Text
            cmbPrintLang.Text = Trim(DR.GetString(2))
            cmbNewspaperName.Text = strName
            cmbLanguage.Text = Trim(DR.GetString(0))
            cmbPlace.Text = Trim(DR.GetString(1))
            ' The key of a loaded copy stays fixed; a new copy needs a new form.
            cmbNewspaperName.Enabled = False
            dtPublishDate.Enabled = False
            txtCopyID.Enabled = False
        End If
        DR.Close()
        con.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' The print language sets the font of the text fields and the names listed.
    ''' </summary>
    Private Sub cmbPrintLang_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrintLang.SelectedValueChanged
        Dim fnt As Font = getFont(cmbPrintLang.Text, FontName.BARDO, False)
        cmbNewspaperName.Font = fnt
        cmbLanguage.Font = fnt
        cmbPlace.Font = fnt
        Dim con As New OleDbConnection With {.ConnectionString = DatabaseLibrary.ConString}
        con.Open()
        Dim cmd As New OleDbCommand("Select Distinct NewspaperName From L_NewspaperFile Where PrnLang=?", con)
        cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(cmbPrintLang.Text)))
        Dim dR As OleDbDataReader = cmd.ExecuteReader
        cmbNewspaperName.Items.Clear()
        While dR.Read
            cmbNewspaperName.Items.Add(Trim(dR.GetString(0)))
        End While
        dR.Close()
        con.Close()
    End Sub

End Class
