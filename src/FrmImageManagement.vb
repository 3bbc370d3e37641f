' Manages stored images in three independent sections: member photographs in P_Photograph keyed by
' MemberID and MemberType, reusable pictures in P_UsedPicture keyed by PictureID, and book cover
' and content images in L_BooksImage keyed by accession number. Each section follows the same
' sequence. A lookup handler checks whether a row exists, writes "NEW" or "MODIFY" into its
' operation text box and shows any stored image. A file dialog then sets the picture box's
' ImageLocation, and the save handler checks Perm against that operation, reads the chosen file's
' bytes and inserts or updates inside a transaction. In the photo and book sections, radio buttons
' pick which of two image columns is shown and written, and each handler that touches the database
' opens its own connection from ConString.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Data
Imports System.IO
Imports System.IO.StringWriter
Imports BriraTo.CommonLibrary

Public Class frmImageManagement
    ''' <summary>
    ''' Permission record whose AddNew and Modify flags are compared with "Y" by all three save
    ''' handlers before anything is written.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(130)
    Private Sub frmImageManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As OleDbConnection
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand
        cn = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        MdiParent = MDIParent1
        ' Every stored PictureID goes into the txtImageID drop-down so an existing picture can be
        ' chosen; cmdSaveImg_Click appends the IDs it inserts later.
        cmd = New OleDbCommand("Select PictureID From P_UsedPicture", cn)
        dr = cmd.ExecuteReader
        While dr.Read
            txtImageID.Items.Add(dr.GetString(0))
        End While
        cmd = Nothing
        dr = Nothing
        '========For L_MemberType
        cmd = New OleDbCommand("Select MemberType From L_MemberType", cn)
        dr = cmd.ExecuteReader
        While dr.Read
            cmbMemberType.Items.Add(Trim(dr.GetString(0)))
        End While
        cmd = Nothing
        dr = Nothing
        ' Defaults to the first type so member lookups have a type before the user chooses one;
        ' with an empty L_MemberType nothing is selected and lookups send an empty MemberType.
        If cmbMemberType.Items.Count > 0 Then cmbMemberType.Text = cmbMemberType.Items.Item(0)
        cn.Close()
    End Sub

#Region "Form's Calling Event & Function"
    ''' <summary>
    ''' Escape closes the form through ExitPoint, and Enter is turned into a Tab keystroke so the
    ''' next control takes focus, letting data entry move from field to field with Enter.
    ''' </summary>
    Private Sub frmImageManagement_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 27 Then ' If ESCAPE Key has been pressed, then
            ExitPoint()
        ElseIf KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        ' KeyAscii is never changed in this handler, so the key passes through untouched; only a
        ' NUL character would be marked handled.
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True

    End Sub

#Region "Exit Point"
    Private Sub ExitPoint()
        Me.Close()
    End Sub
#End Region

#End Region

#Region "Students' Photos"
    ''' <summary>
    ''' GetDigit gets the current text, the key code and the Unsignedint mode, and a key code of
    ''' zero afterwards marks the key handled so the box drops it. This keeps Long.Parse in the
    ''' lookup and save handlers from seeing letters, though a digit string past Long's range still
    ''' makes it throw.
    ''' </summary>
    Private Sub txtMemberID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberID.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Call GetDigit(txtMemberID.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True

    End Sub
    ''' <summary>
    ''' Clearing the ID and name after a type change forces a new lookup, because cmbSave_Click
    ''' refuses to save while txtMemberName is empty.
    ''' </summary>
    Private Sub cmbMemberType_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMemberType.SelectedValueChanged
        txtMemberID.Text = ""
        txtMemberName.Text = ""
    End Sub
    ''' <summary>
    ''' Runs the member lookup when the ID box loses focus. It first decides NEW or MODIFY from
    ''' P_Photograph, then fills the name fields from L_Members for the same ID and type. A blank ID
    ''' skips both queries and leaves the fields as they were.
    ''' </summary>
    Private Sub txtMemberID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMemberID.LostFocus
        Dim cn As OleDbConnection
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand
        cn = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        If Trim(txtMemberID.Text) <> "" Then
            ' Clearing ImageLocation records that no new file has been picked yet; the save
            ' handler treats a missing ImageLocation as nothing to store and returns without a
            ' message.
            picPhotograph.ImageLocation = Nothing
            cmd = New OleDbCommand("Select MemberID From P_Photograph Where MemberID=? And MemberType=? ", cn)
            cmd.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
            cmd.Parameters.Add(New OleDbParameter("@MemberType", CType(Trim(cmbMemberType.Text), String)))
            dr = cmd.ExecuteReader
            ' A matching photo row makes the next save an Update that needs Modify permission. No
            ' row makes it an Insert that needs AddNew permission, and the error image is shown
            ' meanwhile.
            If dr.Read Then
                txtOperation.Text = "MODIFY"
                setPhotoInPictureBox(CType(txtMemberID.Text, Long))
            Else
                txtOperation.Text = "NEW"
                picPhotograph.Image = picPhotograph.ErrorImage
            End If
            cmd = Nothing
            ' The name filled here is the save handler's proof that the ID exists: an ID with no
            ' L_Members row clears the name, and saving is then refused as a wrong member ID.
            cmd = New OleDbCommand("Select MemberName,FatherName,Branch From L_Members Where MemberID=? And MemberType=? ", cn)
            cmd.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
            cmd.Parameters.Add(New OleDbParameter("@MemberType", CType(Trim(cmbMemberType.Text), String)))
            dr = cmd.ExecuteReader
            If dr.Read Then
                txtMemberName.Text = Trim(dr.GetString(0))
                txtFatherName.Text = Trim(dr.GetString(1))
                txtBranch.Text = Trim(dr.GetString(2))
            Else
                txtMemberName.Text = ""
                txtFatherName.Text = ""
                txtBranch.Text = ""
            End If
        End If
        cn.Close()
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set, so
    ''' switching size reloads the picture twice. Each call reads whichever button is checked by
    ''' then and shows that size for the current ID.
    ''' </summary>
    Private Sub rdbPassportSize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbPassportSize.CheckedChanged
        If Trim(txtMemberID.Text) = "" Then
            picPhotograph.Image = picPhotograph.ErrorImage
        Else
            setPhotoInPictureBox(CType(txtMemberID.Text, Long))
        End If
    End Sub
    Private Sub rdbStampSize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbStampSize.CheckedChanged
        If Trim(txtMemberID.Text) = "" Then
            picPhotograph.Image = picPhotograph.ErrorImage
        Else
            setPhotoInPictureBox(CType(txtMemberID.Text, Long))
        End If
    End Sub
    ''' <summary>
    ''' Reads both photo columns for the ID and the current member type, then shows the one matching
    ''' the checked radio button. Inserts here write only one of the two columns. For a row saved
    ''' with only PassportPhoto, choosing stamp size finds no bytes if StampPhoto is null, so the
    ''' cast to Byte() throws and the catch shows the error image.
    ''' </summary>
    Private Sub setPhotoInPictureBox(ByVal RegNo As Long)
        Dim cn As OleDbConnection
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand
        cn = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        cmd = New OleDbCommand("Select PassportPhoto,StampPhoto From P_Photograph Where MemberID=? And MemberType=? ", cn)
        cmd.Parameters.Add(New OleDbParameter("@MemberID", CType(RegNo, Long)))
        cmd.Parameters.Add(New OleDbParameter("@MemberType", CType(Trim(cmbMemberType.Text), String)))
        dr = cmd.ExecuteReader
        If dr.Read Then
            Try
                If rdbPassportSize.Checked Then
                    picPhotograph.Image = GetImageFromRawdata(CType(dr.Item("PassportPhoto"), Byte()))
                Else
                    picPhotograph.Image = GetImageFromRawdata(CType(dr.Item("StampPhoto"), Byte()))
                End If
            Catch ex As Exception
                picPhotograph.Image = picPhotograph.ErrorImage
            End Try
        Else
            picPhotograph.Image = picPhotograph.ErrorImage
        End If
        cmd = Nothing
        cn.Close()
    End Sub

    ''' <summary>
    ''' The chosen path is loaded by the picture box and kept in ImageLocation, which cmbSave_Click
    ''' later reads to get the bytes to store; cancelling the dialog leaves the current picture and
    ''' path alone.
    ''' </summary>
    Private Sub cmbSetPhotograph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSetPhotograph.Click
        If StudentPhotoDia.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            picPhotograph.ImageLocation = StudentPhotoDia.FileName
        Catch ex As Exception
            MsgBox("Wrong Image File...", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        ExitPoint()
    End Sub
    ''' <summary>
    ''' Permission depends on the operation set by the lookup: "NEW" needs AddNew equal to "Y", and
    ''' anything else, including an empty box before any lookup, needs Modify equal to "Y". For
    ''' example, AddNew "N" with operation "NEW" shows the first message and writes nothing.
    ''' </summary>
    Private Sub cmbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        If Perm.AddNew <> "Y" And Trim(txtOperation.Text) = "NEW" Then
            MsgBox("You are not authorised to add new photograph.", MsgBoxStyle.Information)
        ElseIf Not Perm.Modify = "Y" And Trim(txtOperation.Text) <> "NEW" Then
            MsgBox("You are not authorised to change photograph.", MsgBoxStyle.Information)
        Else
            Dim cn As OleDbConnection
            Dim Tran As OleDbTransaction
            Dim cmd As OleDbCommand
            Dim Photo() As Byte
            cn = New OleDbConnection
            cn.ConnectionString = ConString
            cn.Open()
            If Trim(txtMemberName.Text) = "" Then
                MsgBox("Wrong Member ID Number...", MsgBoxStyle.Critical)
                cn.Close()
            ElseIf picPhotograph.ImageLocation = Nothing Then
                cn.Close()
            Else
                ' Each save runs a single statement inside this transaction. Any exception from
                ' reading the file or running the command rolls it back and shows both the
                ' exception text and a failure message.
                Tran = cn.BeginTransaction
                Try
                    Photo = Nothing
                    ' The bytes come from the file at ImageLocation, not from the bitmap on
                    ' screen, so the stored data is the file exactly as chosen.
                    Photo = GetRawdataOfImage(picPhotograph.ImageLocation)
                    ' A new row gets only the selected size's column; the other size is added by a
                    ' second save with the other button checked, which then runs as an Update.
                    If Trim(txtOperation.Text) = "NEW" Then
                        If rdbPassportSize.Checked Then
                            cmd = New OleDbCommand("Insert Into P_Photograph (MemberID,MemberType,PassportPhoto) Values(?,?,?)", cn)
                            cmd.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@MemberType", CType(Trim(cmbMemberType.Text), String)))
                            cmd.Parameters.Add(New OleDbParameter("@PassportPhoto", CType(Photo, Byte())))
                            cmd.Transaction = Tran
                            cmd.ExecuteNonQuery()

                        Else
                            cmd = New OleDbCommand("Insert Into P_Photograph (MemberID,MemberType,StampPhoto) Values(?,?,?)", cn)
                            cmd.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@MemberType", CType(Trim(cmbMemberType.Text), String)))
                            cmd.Parameters.Add(New OleDbParameter("@StampPhoto", CType(Photo, Byte())))
                            cmd.Transaction = Tran
                            cmd.ExecuteNonQuery()
                        End If
                    Else
                        If rdbPassportSize.Checked Then
                            ' OLE DB matches ? markers by position, not by parameter name, so the
                            ' Add calls must follow the order photo, MemberID, MemberType used in
                            ' the SQL text.
                            cmd = New OleDbCommand("Update P_Photograph Set PassportPhoto=? Where MemberID=? And MemberType=? ", cn)
                            cmd.Parameters.Add(New OleDbParameter("@PassportPhoto", CType(Photo, Byte())))
                            cmd.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@MemberType", CType(Trim(cmbMemberType.Text), String)))
                            cmd.Transaction = Tran
                            cmd.ExecuteNonQuery()
                        Else
                            cmd = New OleDbCommand("Update P_Photograph Set StampPhoto=? Where MemberID=? And MemberType=? ", cn)
                            cmd.Parameters.Add(New OleDbParameter("@StampPhoto", CType(Photo, Byte())))
                            cmd.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@MemberType", CType(Trim(cmbMemberType.Text), String)))
                            cmd.Transaction = Tran
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                    Tran.Commit()
                    cn.Close()
                    ' Switching to MODIFY after commit makes a following save, for example of the
                    ' other size, update this row instead of inserting a second one for the same
                    ' member.
                    txtOperation.Text = "MODIFY"

                Catch ex As Exception
                    MsgBox(ex.Message)
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    Tran.Rollback()
                    cn.Close()
                End Try
            End If
        End If
    End Sub
#End Region

#Region "Used Images"

    ''' <summary>
    ''' Fires on every change of the combo text, so typing "AB" queries for "A" and then for "AB".
    ''' Each pass sets NEW or MODIFY in txtOperation1 and shows the stored picture or the error
    ''' image. A blank ID runs no query and leaves the previous operation and picture in place.
    ''' </summary>
    Private Sub txtImageID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImageID.TextChanged
        Dim cn As OleDbConnection
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand
        cn = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        If Trim(txtImageID.Text) <> "" Then
            picImage.ImageLocation = Nothing
            cmd = New OleDbCommand("Select PictureID,Picture From P_UsedPicture Where PictureID=? ", cn)
            cmd.Parameters.Add(New OleDbParameter("@PictureID", Trim(txtImageID.Text)))
            dr = cmd.ExecuteReader
            If dr.Read Then
                txtOperation1.Text = "MODIFY"
                Try
                    ' A null Picture value makes the cast throw, and the catch falls back to the
                    ' error image borrowed from picPhotograph.
                    picImage.Image = GetImageFromRawdata(CType(dr.Item("Picture"), Byte()))
                Catch ex As Exception
                    picImage.Image = picPhotograph.ErrorImage
                End Try
            Else
                txtOperation1.Text = "NEW"
                picImage.Image = picPhotograph.ErrorImage
            End If
            cmd = Nothing
        End If
        cn.Close()
    End Sub
    ''' <summary>
    ''' Shares the member photo file dialog; the chosen path in picImage.ImageLocation is what
    ''' cmdSaveImg_Click later reads and stores.
    ''' </summary>
    Private Sub SetImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetImage.Click
        If StudentPhotoDia.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            picImage.ImageLocation = StudentPhotoDia.FileName
        Catch ex As Exception
            MsgBox("Wrong Image File...", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same permission rule as the photo save, keyed on txtOperation1. The only existence
    ''' check is a non-empty Image ID, since pictures are not tied to another table.
    ''' </summary>
    Private Sub cmdSaveImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveImg.Click
        If Perm.AddNew <> "Y" And Trim(txtOperation1.Text) = "NEW" Then
            MsgBox("You are not authorised to add new photograph.", MsgBoxStyle.Information)
        ElseIf Not Perm.Modify = "Y" And Trim(txtOperation1.Text) <> "NEW" Then
            MsgBox("You are not authorised to change photograph.", MsgBoxStyle.Information)
        Else
            Dim cn As OleDbConnection
            Dim Tran As OleDbTransaction
            Dim cmd As OleDbCommand
            Dim Photo() As Byte
            cn = New OleDbConnection
            cn.ConnectionString = ConString
            cn.Open()
            If Trim(txtImageID.Text) = "" Then
                MsgBox("Wrong Image ID...", MsgBoxStyle.Critical)
                cn.Close()
            ElseIf picImage.ImageLocation = Nothing Then
                cn.Close()
            Else
                Tran = cn.BeginTransaction
                Try
                    Photo = Nothing
                    Photo = GetRawdataOfImage(picImage.ImageLocation)
                    If Trim(txtOperation1.Text) = "NEW" Then
                        cmd = New OleDbCommand("Insert Into P_UsedPicture (PictureID,Picture) Values(?,?)", cn)
                        cmd.Parameters.Add(New OleDbParameter("@PictureID", CType(txtImageID.Text, String)))
                        cmd.Parameters.Add(New OleDbParameter("@Picture", CType(Photo, Byte())))
                        cmd.Transaction = Tran
                        cmd.ExecuteNonQuery()
                        ' The new ID is added to the drop-down so it can be picked again without
                        ' reloading the form.
                        txtImageID.Items.Add(Trim(txtImageID.Text))
                    Else
                        ' PictureID is set from the same text box the WHERE clause reads, so the
                        ' row keeps its key and only Picture changes; the parameters again follow
                        ' the ? order.
                        cmd = New OleDbCommand("Update P_UsedPicture Set PictureID=? ,Picture=? Where PictureID=? ", cn)
                        cmd.Parameters.Add(New OleDbParameter("@PictureID", CType(txtImageID.Text, String)))
                        cmd.Parameters.Add(New OleDbParameter("@Picture", CType(Photo, Byte())))
                        cmd.Parameters.Add(New OleDbParameter("@OldPictureID", Trim(txtImageID.Text)))
                        cmd.Transaction = Tran
                        cmd.ExecuteNonQuery()
                    End If
                    Tran.Commit()
                    cn.Close()
                    txtOperation1.Text = "MODIFY"

                Catch ex As Exception
                    MsgBox(ex.Message)
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    Tran.Rollback()
                    cn.Close()
                End Try
            End If
        End If
    End Sub

    Private Sub cmdExitImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExitImg.Click
        ExitPoint()
    End Sub
    ''' <summary>
    ''' Writes the picture shown on the selected tab to a PNG file rather than printing it.
    ''' DialogResult.OK and vbOK are both 1, so the byte comparison matches an OK close of the save
    ''' dialog.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim Response As Byte
        Response = CType(SaveFileDialog1.ShowDialog, Byte)
        If Response = vbOK Then
            Try
                ' Only TabPage1 (member photos) and TabPage3 (used images) are handled; with any
                ' other tab selected, the dialog closes and no file is written.
                If Trim(TabControl1.SelectedTab.Name) = "TabPage1" Then
                    ' The picture is redrawn onto a white-cleared bitmap of the same size, so
                    ' transparent areas come out white. An empty picture box leaves Image as
                    ' Nothing, and the resulting exception is shown by the catch.
                    Dim displayedImage As Bitmap = New Bitmap(picPhotograph.Image.Width, picPhotograph.Image.Height)
                    Dim imgGraphics As Graphics = Graphics.FromImage(displayedImage)
                    imgGraphics.Clear(System.Drawing.Color.White)
                    imgGraphics.DrawImage(picPhotograph.Image, 0, 0)
                    ' ".png" is appended to the chosen name, so a dialog result of report.jpg is
                    ' saved as report.jpg.png.
                    displayedImage.Save(Trim(SaveFileDialog1.FileName) & ".png")
                ElseIf Trim(TabControl1.SelectedTab.Name) = "TabPage3" Then
                    Dim displayedImage As Bitmap = New Bitmap(picImage.Image.Width, picImage.Image.Height)
                    Dim imgGraphics As Graphics = Graphics.FromImage(displayedImage)
                    imgGraphics.Clear(System.Drawing.Color.White)
                    imgGraphics.DrawImage(picImage.Image, 0, 0)
                    displayedImage.Save(Trim(SaveFileDialog1.FileName) & ".png")
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

#End Region

#Region "....For Books Image...."
    ''' <summary>
    ''' Applies the same digit filter as txtMemberID, guarding the Long conversions of the accession
    ''' number in the lookup and save handlers.
    ''' </summary>
    Private Sub txtAccessionNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccessionNo.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Call GetDigit(txtAccessionNo.Text, KeyAscii, CommonLibrary.Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Looks up the accession number in two tables: L_BooksImage decides NEW or MODIFY and supplies
    ''' the image, and L_AccessionRegister supplies the author, title and publisher. The first
    ''' column of the register row is only the matched number, so reading starts at index 1.
    ''' </summary>
    Private Sub txtAccessionNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccessionNo.LostFocus
        Dim cn As OleDbConnection
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand
        cn = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        If Trim(txtAccessionNo.Text) <> "" Then
            picBookImage.ImageLocation = Nothing
            cmd = New OleDbCommand("Select AccessionNumber From L_BooksImage Where AccessionNumber=? ", cn)
            cmd.Parameters.Add(New OleDbParameter("@AccessionNumber", CType(Trim(txtAccessionNo.Text), Long)))
            dr = cmd.ExecuteReader
            If dr.Read Then
                txtOperation2.Text = "MODIFY"
                setBookImageInPictureBox(CType(txtAccessionNo.Text, Long))
            Else
                txtOperation2.Text = "NEW"
                picBookImage.Image = picBookImage.ErrorImage
            End If
            cmd = Nothing
            cmd = New OleDbCommand("Select AccessionNo,Author,Title,Publisher From L_AccessionRegister Where AccessionNo=? ", cn)
            cmd.Parameters.Add(New OleDbParameter("@AccessionNo", CType(Trim(txtAccessionNo.Text), Long)))
            dr = cmd.ExecuteReader
            ' The author filled here is what cmdSaveBook_Click tests to accept the accession
            ' number; an unknown number clears it, and the save is refused.
            If dr.Read Then
                txtAuthorName.Text = Trim(dr.GetString(1))
                txtTitle.Text = Trim(dr.GetString(2))
                txtPublisherName.Text = Trim(dr.GetString(3))
            Else
                txtAuthorName.Text = ""
                txtTitle.Text = ""
                txtPublisherName.Text = ""
            End If
        End If
        cn.Close()
    End Sub
    ''' <summary>
    ''' As with the photo sizes, both the cover and content buttons fire on a switch, and each
    ''' reload shows the column for whichever button is then checked; a blank number shows the error
    ''' image.
    ''' </summary>
    Private Sub rdbCoverPage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbCoverPage.CheckedChanged
        If Trim(txtAccessionNo.Text) = "" Then
            picBookImage.Image = picPhotograph.ErrorImage
        Else
            setBookImageInPictureBox(CType(txtAccessionNo.Text, Long))
        End If
    End Sub
    Private Sub rdbContent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbContent.CheckedChanged
        If Trim(txtAccessionNo.Text) = "" Then
            picBookImage.Image = picPhotograph.ErrorImage
        Else
            setBookImageInPictureBox(CType(txtAccessionNo.Text, Long))
        End If
    End Sub
    ''' <summary>
    ''' Follows the same flow as setPhotoInPictureBox with cover and content columns, keyed by
    ''' accession number alone. The number is written into the SQL text, so 1024 gives "...Where
    ''' AccessionNumber=1024 ", and a null column again ends in the error image.
    ''' </summary>
    Private Sub setBookImageInPictureBox(ByVal AccNo As Long)
        Dim cn As OleDbConnection
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand
        cn = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        cmd = New OleDbCommand("Select CoverPage,ContentPage From L_BooksImage Where AccessionNumber=" & CType(AccNo, String) & " ", cn)
        dr = cmd.ExecuteReader
        If dr.Read Then
            Try
                If rdbCoverPage.Checked Then
                    picBookImage.Image = GetImageFromRawdata(CType(dr.Item("CoverPage"), Byte()))
                Else
                    picBookImage.Image = GetImageFromRawdata(CType(dr.Item("ContentPage"), Byte()))
                End If
            Catch ex As Exception
                picBookImage.Image = picPhotograph.ErrorImage
            End Try
        Else
            picBookImage.Image = picPhotograph.ErrorImage
        End If
        cmd = Nothing
        cn.Close()
    End Sub

    ''' <summary>
    ''' The chosen file path stays in picBookImage.ImageLocation and is the data cmdSaveBook_Click
    ''' stores.
    ''' </summary>
    Private Sub cmdSetBookImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetBookImage.Click
        If StudentPhotoDia.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            picBookImage.ImageLocation = StudentPhotoDia.FileName
        Catch ex As Exception
            MsgBox("Wrong Image File...", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cmdExitBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExitBook.Click
        ExitPoint()
    End Sub
    ''' <summary>
    ''' Uses the same permission and save sequence as the photo save, with txtOperation2 and the
    ''' cover or content column. The accession number must have a register entry, tested through the
    ''' author box, and a file must have been picked since the last lookup.
    ''' </summary>
    Private Sub cmdSaveBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveBook.Click
        If Perm.AddNew <> "Y" And Trim(txtOperation2.Text) = "NEW" Then
            MsgBox("You are not authorised to add new Books Image.", MsgBoxStyle.Information)
        ElseIf Not Perm.Modify = "Y" And Trim(txtOperation2.Text) <> "NEW" Then
            MsgBox("You are not authorised to change Books Image.", MsgBoxStyle.Information)
        Else
            Dim cn As OleDbConnection
            Dim Tran As OleDbTransaction
            Dim cmd As OleDbCommand
            Dim Photo() As Byte
            cn = New OleDbConnection
            cn.ConnectionString = ConString
            cn.Open()
            If Trim(txtAuthorName.Text) = "" Then
                MsgBox("Wrong txtAccession Number...", MsgBoxStyle.Critical)
                cn.Close()
            ElseIf picBookImage.ImageLocation = Nothing Then
                cn.Close()
            Else
                Tran = cn.BeginTransaction
                Try
                    Photo = Nothing
                    Photo = GetRawdataOfImage(picBookImage.ImageLocation)
                    If Trim(txtOperation2.Text) = "NEW" Then
                        If rdbCoverPage.Checked Then
                            cmd = New OleDbCommand("Insert Into L_BooksImage (AccessionNumber,CoverPage) Values(?,?)", cn)
                            cmd.Parameters.Add(New OleDbParameter("@AccessionNumber", Long.Parse(txtAccessionNo.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@CoverPage", CType(Photo, Byte())))
                            cmd.Transaction = Tran
                            cmd.ExecuteNonQuery()
                        Else
                            cmd = New OleDbCommand("Insert Into L_BooksImage (AccessionNumber,ContentPage) Values(?,?)", cn)
                            cmd.Parameters.Add(New OleDbParameter("@AccessionNumber", Long.Parse(txtAccessionNo.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@ContentPage", CType(Photo, Byte())))
                            cmd.Transaction = Tran
                            cmd.ExecuteNonQuery()
                        End If
                    Else
                        If rdbCoverPage.Checked Then
                            ' AccessionNumber is set to the same value the WHERE clause matches,
                            ' so the key stays and only the chosen image column changes; the
                            ' parameter order follows the ? markers.
                            cmd = New OleDbCommand("Update L_BooksImage Set AccessionNumber=? ,CoverPage=? Where AccessionNumber=? ", cn)
                            cmd.Parameters.Add(New OleDbParameter("@AccessionNumber", Long.Parse(txtAccessionNo.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@CoverPage", CType(Photo, Byte())))
                            cmd.Parameters.Add(New OleDbParameter("@OldAccessionNumber", Long.Parse(txtAccessionNo.Text)))
                            cmd.Transaction = Tran
                            cmd.ExecuteNonQuery()
                        Else
                            cmd = New OleDbCommand("Update L_BooksImage Set AccessionNumber=? ,ContentPage=? Where AccessionNumber=? ", cn)
                            cmd.Parameters.Add(New OleDbParameter("@AccessionNumber", Long.Parse(txtAccessionNo.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@ContentPage", CType(Photo, Byte())))
                            cmd.Parameters.Add(New OleDbParameter("@OldAccessionNumber", Long.Parse(txtAccessionNo.Text)))
                            cmd.Transaction = Tran
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                    Tran.Commit()
                    cn.Close()
                    ' After commit, the next save for this number, such as the other page image,
                    ' becomes an Update of the same row.
                    txtOperation2.Text = "MODIFY"

                Catch ex As Exception
                    MsgBox(ex.Message)
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    Tran.Rollback()
                    cn.Close()
                End Try
            End If
        End If
    End Sub
#End Region
End Class
