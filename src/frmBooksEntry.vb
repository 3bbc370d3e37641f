' Windows form for entering, changing, deleting and viewing rows of L_AccessionRegister, one
' accession number per book copy, with cover and content images taken from L_BooksImage. The
' caller sets byteOperation and lngAccessionNo before the form loads. Load fills the pick lists
' and, unless the mode is New, loads the record through PrintData, which switches any mode other
' than Display to Modify. Keyboard shortcuts, Enter in the additional-info box and the Save button
' all lead to SaveData. SaveData checks the Perm flags, validates the fields, asks for
' confirmation, writes inside one transaction, and then closes the form and opens a fresh entry
' form. Changing the print language refits the fonts and reloads the suggestion lists for that
' language.
Imports System.Data.OleDb
Public Class frmBooksEntry

    ''' <summary>
    ''' Mode of the form, and it changes while the form is open: PrintData turns any mode except
    ''' Display into Modify, LostFocus on an unknown number turns it into New, Ctrl+D sets Delete,
    ''' and a refused or cancelled delete falls back to Modify.
    ''' </summary>
    Public byteOperation As Byte        '*** 1-New, 2-Modify, 3- Delete, 5-Display
    ''' <summary>
    ''' Record to load when the form opens in a mode other than New; 0 leaves the fields blank.
    ''' PrintData has a parameter with the same name, which hides this field inside it.
    ''' </summary>
    Public lngAccessionNo As Long
    ''' <summary>
    ''' Permission flags for this form; SaveData and PrintData allow an action only when the
    ''' matching flag is the string Y.
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(EnumForms.AccesionEntryForm)

    ''' <summary>
    ''' Opens one connection for all the pick-list queries and closes it after the record, if any,
    ''' has been shown; PrintData and setPhotoInPictureBox open their own connections.
    ''' </summary>
    Private Sub frmBooksEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cmd As OleDbCommand
        Dim con As New OleDbConnection
        Dim dR As OleDbDataReader

        con.ConnectionString = DatabaseLibrary.ConString
        con.Open()

        ' Places the form inside the MDIParent1 window.
        Me.MdiParent = MDIParent1

        '*** Forming Combo Boxes ***
        Cmd = New OleDbCommand("Select Distinct Source From L_AccessionRegister", con)
        ' Each pick list is seeded with the distinct values already stored, so earlier entries are
        ' offered again; on an empty register the lists start empty.
        dR = Cmd.ExecuteReader
        While dR.Read
            cmbBookSource.Items.Add(Trim(dR.GetString(0)))
        End While
        Cmd = Nothing
        ' Default shown for a new record; PrintData overwrites it when a stored record is loaded.
        cmbBookSource.Text = "Purchase"

        Cmd = New OleDbCommand("Select Distinct SourcePlace From L_AccessionRegister", con)
        dR = Cmd.ExecuteReader
        While dR.Read
            cmbSourcePlace.Items.Add(Trim(dR.GetString(0)))
        End While
        Cmd = Nothing

        Cmd = New OleDbCommand("Select Distinct Status From L_AccessionRegister", con)
        dR = Cmd.ExecuteReader
        While dR.Read
            cmbStatus.Items.Add(Trim(dR.GetString(0)))
        End While
        Cmd = Nothing
        cmbStatus.Text = "Good"

        Cmd = New OleDbCommand("Select Distinct BookPlace From L_AccessionRegister", con)
        dR = Cmd.ExecuteReader
        While dR.Read
            cmbBookPlace.Items.Add(Trim(dR.GetString(0)))
        End While

        Cmd = Nothing

        Cmd = New OleDbCommand("Select Distinct IndexPlates From L_AccessionRegister", con)
        dR = Cmd.ExecuteReader
        While dR.Read
            cmbIndexPlates.Items.Add(Trim(dR.GetString(0)))
        End While
        Cmd = Nothing

        ' Print languages come from L_Language rather than from the register, and the global
        ' G__PRINT_LANG is the starting choice.
        Cmd = New OleDbCommand("Select Distinct PrintLanguage From L_Language", con)
        dR = Cmd.ExecuteReader
        While dR.Read
            cmbPrintLang.Items.Add(Trim(dR.GetString(0)))
        End While
        Cmd = Nothing
        cmbPrintLang.Text = Trim(G__PRINT_LANG)

        ' Today's date is the default before a record is loaded, so a loaded record keeps its own
        ' dates.
        dtPurchaseDate.Value = G__CUR_DATE
        dtBillDate.Value = G__CUR_DATE

        ' New mode hides the picture toggle because an unsaved number has no stored image; every
        ' other mode shows it and loads lngAccessionNo when it is set.
        If byteOperation = 1 Then    '**  New
            txtOperation.Text = "NEW"
            chkShowPic.Visible = False
        Else                        '** Modify/Delete
            chkShowPic.Visible = True
            If lngAccessionNo <> 0 Then PrintData(lngAccessionNo)
        End If

        con.Close()

        ' Sets the picture box to its error image as the placeholder.
        picCoverPage.Image = picCoverPage.ErrorImage

        ' Class and book numbers use getDefaultFont at size 12, independent of the print-language
        ' font that setFont applies to other fields.
        txtClassNo.Font = getDefaultFont(12)
        txtBookNo.Font = getDefaultFont(12)
    End Sub

    '*** KeyPress ***
    Private Sub frmBooksEntry_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyChar is compared with Keys values by character code: Escape is 27 and Return is 13,
        ' the same numbers as the matching Keys members.
        Dim k As Short
        k = Asc(e.KeyChar)


        If k = Keys.Escape Then    '*** To Quit Form
            ExitPoint()
        ElseIf k = Keys.Return And Me.ActiveControl.Name <> txtAddInfo.Name Then
            SendKeys.Send("{TAB}")
        End If

        '*** Cancel Invalid Keys
        e.KeyChar = Chr(k)
        ' A code of 0 marks a key to drop; setting Handled stops it from reaching the control.
        If k = 0 Then e.Handled = True
    End Sub

    '*** KeyDown ***
    Private Sub frmBooksEntry_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim k As Short, sh As Short
        k = e.KeyCode
        ' KeyData holds the modifier flags above the low 16 bits, and dividing by &H10000 leaves
        ' them as a small number. Control is &H20000, so Ctrl alone gives 2, while Ctrl+Shift
        ' gives 3 and matches none of the shortcuts below.
        sh = e.KeyData \ &H10000

        ' Ctrl+S saves in any mode; SaveData itself does nothing in Display mode.
        If k = Keys.S And sh = 2 Then       '*** Saving Data   
            SaveData()
        ElseIf k = Keys.D And sh = 2 And byteOperation <> 1 And byteOperation <> 5 Then       '*** Deleting Data
            e.SuppressKeyPress = True
            byteOperation = 3
            txtOperation.Text = "DELETE"
            SaveData()
        ElseIf k = Keys.PageUp Then
            Dim AccNo As Long
            e.SuppressKeyPress = True
            AccNo = PreAccNumber()
            If AccNo > 0 Then
                PrintData(AccNo)
            Else
                If byteOperation <> 5 Then
                    Me.Close()
                    ShowBooksEntryForm(1, 0)
                End If
            End If
        ElseIf k = Keys.PageDown Then
            Dim AccNo As Long
            e.SuppressKeyPress = True
            AccNo = NextAccNumber()
            If AccNo > 0 Then
                PrintData(AccNo)
            Else
                If byteOperation <> 5 Then
                    Me.Close()
                    ShowBooksEntryForm(1, 0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the smallest accession number above the one in the box, or 0 when there is none. A
    ''' blank box counts as 0, which gives the lowest stored number. For example, with 100, 104 and
    ''' 110 stored and 104 shown, the query returns 110.
    ''' </summary>
    Private Function NextAccNumber() As Long
        Dim AccNo As Long
        If Trim(txtAccessionNumber.Text) = "" Then
            AccNo = 0
        Else
            AccNo = txtAccessionNumber.Text
        End If
        Dim con As New OleDbConnection
        con.ConnectionString = DatabaseLibrary.ConString
        con.Open()
        Dim Cmd As New OleDbCommand("Select Min(AccessionNo) From L_AccessionRegister Where AccessionNo > " & AccNo & " ", con)
        ' Min over no rows gives DBNull, whose ToString is an empty string; that case maps to 0,
        ' which callers read as no record. The query is run a second time to fetch the value.
        If Cmd.ExecuteScalar.ToString = "" Then
            AccNo = 0
        Else
            AccNo = Cmd.ExecuteScalar
        End If
        Cmd = Nothing
        NextAccNumber = AccNo
        con.Close()
    End Function

    ''' <summary>
    ''' Returns the largest accession number below the one in the box, or 0. A blank box starts from
    ''' NewAccNumber, one past the highest stored number, so the result is the highest record: with
    ''' 250 as the maximum, the search runs below 251 and returns 250.
    ''' </summary>
    Private Function PreAccNumber() As Long
        Dim AccNo As Long
        If Trim(txtAccessionNumber.Text) = "" Then
            AccNo = NewAccNumber()
        Else
            AccNo = txtAccessionNumber.Text
        End If
        Dim con As New OleDbConnection
        con.ConnectionString = DatabaseLibrary.ConString
        con.Open()

        Dim Cmd As New OleDbCommand("Select Max(AccessionNo) From L_AccessionRegister Where AccessionNo < " & AccNo & " ", con)
        If Cmd.ExecuteScalar.ToString = "" Then
            AccNo = 0
        Else
            AccNo = Cmd.ExecuteScalar
        End If
        Cmd = Nothing
        PreAccNumber = AccNo
        con.Close()
    End Function

    ''' <summary>
    ''' Next accession number, taken as the highest stored one plus 1; an empty register gives 1.
    ''' Gaps below the maximum are never offered.
    ''' </summary>
    Private Function NewAccNumber() As Long
        Dim AccNo As Long
        Dim con As New OleDbConnection()
        con.ConnectionString = DatabaseLibrary.ConString
        con.Open()
        Dim Cmd As New OleDbCommand("Select Max(AccessionNo) From L_AccessionRegister ", con)
        If Cmd.ExecuteScalar.ToString = "" Then
            AccNo = 0
        Else
            AccNo = Cmd.ExecuteScalar
        End If
        AccNo = AccNo + 1
        Cmd = Nothing
        NewAccNumber = AccNo
        con.Close()
    End Function

    ''' <summary>
    ''' The copy count accepts only what GetDigit allows in Mode.Unsignedint; a key that comes back
    ''' as code 0 is dropped.
    ''' </summary>
    Private Sub txtNoofBooks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoofBooks.KeyPress
        Dim k As Short
        k = Asc(e.KeyChar)
        GetDigit(txtNoofBooks.Text, k, Mode.Unsignedint)
        e.KeyChar = Chr(k)
        If k = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same digit filter as the copy count, so only unsigned whole numbers reach Long.Parse
    ''' elsewhere on this form.
    ''' </summary>
    Private Sub txtAccessionNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccessionNumber.KeyPress
        Dim k As Short
        k = Asc(e.KeyChar)
        GetDigit(txtAccessionNumber.Text, k, Mode.Unsignedint)
        e.KeyChar = Chr(k)
        If k = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Leaving the accession box picks the mode from the number typed. A stored number loads that
    ''' record, and PrintData switches to Modify. Any other number switches to New and shows the
    ''' auto-number and multiple-copy options. In Delete mode nothing is looked up, so the record
    ''' being deleted stays on screen.
    ''' </summary>
    Private Sub txtAccessionNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccessionNumber.LostFocus
        '*** Exit Pointing
        If byteOperation <> 3 Then
            Dim con As New OleDbConnection
            con.ConnectionString = DatabaseLibrary.ConString
            con.Open()
            Dim Cmd As New OleDbCommand("Select AccessionNo From L_AccessionRegister Where AccessionNo=?", con)
            If Trim(txtAccessionNumber.Text) <> "" Then
                Cmd.Parameters.Add(New OleDbParameter("@AccessionNo", Long.Parse(Trim(txtAccessionNumber.Text))))
                ' ExecuteScalar returns Nothing when no row matches, and VB compares Nothing as 0,
                ' so any unknown number other than 0 takes the New branch.
                If Cmd.ExecuteScalar = Long.Parse(txtAccessionNumber.Text) Then
                    PrintData(Long.Parse(Trim(txtAccessionNumber.Text)))
                Else
                    byteOperation = 1
                    txtOperation.Text = "NEW"
                    chkAuto.Visible = True
                    chkMultipleCopy.Visible = True
                End If
            End If
            con.Close()
        End If
    End Sub

    Private Sub dtBillDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtBillDate.ValueChanged
        ' An unticked bill date is shown blank by using a single space as the format; SaveData
        ' stores DBNull for it, and PrintData restores the same state from a null column.
        If dtBillDate.Checked Then
            dtBillDate.CustomFormat = "dd-MMM-yyyy"
        Else
            dtBillDate.CustomFormat = " "
        End If
    End Sub

    ''' <summary>
    ''' Year is limited to unsigned whole numbers because SaveData passes it through Integer.Parse.
    ''' </summary>
    Private Sub txtYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYear.KeyPress
        Dim k As Short
        k = Asc(e.KeyChar)
        GetDigit(txtYear.Text, k, Mode.Unsignedint)
        e.KeyChar = Chr(k)
        If k = 0 Then e.Handled = True
    End Sub

    Private Sub txtCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCost.KeyPress
        Dim k As Short
        k = Asc(e.KeyChar)
        ' Cost is filtered with Mode.UnsignedFloat instead of the integer mode used by the other
        ' numeric boxes, and SaveData passes it through Double.Parse.
        GetDigit(txtCost.Text, k, Mode.UnsignedFloat)
        e.KeyChar = Chr(k)
        If k = 0 Then e.Handled = True
    End Sub

    Private Sub txtAddInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddInfo.KeyPress
        Dim k As Short
        k = Asc(e.KeyChar)
        ' Enter in the additional-info box saves the record directly instead of moving to the next
        ' field.
        If k = Keys.Return Then
            SaveData()
        ElseIf k = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub chkAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuto.CheckedChanged
        ' Auto numbering fills the box with NewAccNumber and locks it; SaveData still checks the
        ' number against the register before inserting.
        If chkAuto.Checked Then
            txtAccessionNumber.Text = NewAccNumber()
            txtAccessionNumber.Enabled = False
        Else
            txtAccessionNumber.Enabled = True
        End If
    End Sub

    Private Sub chkMultipleCopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultipleCopy.CheckedChanged
        ' The copy count is visible only when multiple copies are wanted, and SaveData reads it
        ' only in that case.
        If chkMultipleCopy.Checked Then
            lblNoofBooks.Visible = True
            txtNoofBooks.Visible = True
        Else
            lblNoofBooks.Visible = False
            txtNoofBooks.Visible = False
        End If
    End Sub

    Private Sub rdbCoverPage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbCoverPage.CheckedChanged
        ' Switching between the two radio buttons reloads the image for the current number;
        ' setPhotoInPictureBox picks the column from whichever button is checked.
        If Trim(txtAccessionNumber.Text) <> "" Then
            setPhotoInPictureBox(Long.Parse(txtAccessionNumber.Text))
        End If
    End Sub

    Private Sub rdbContent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbContent.CheckedChanged
        If Trim(txtAccessionNumber.Text) <> "" Then
            setPhotoInPictureBox(Long.Parse(txtAccessionNumber.Text))
        End If
    End Sub

    Private Sub chkShowPic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowPic.CheckedChanged
        ' The choice is kept in G__SHOWCOVERPAGE, which PrintData reads to decide whether to show
        ' the image of each record loaded later.
        If chkShowPic.Checked Then
            If Trim(txtAccessionNumber.Text) <> "" Then
                setPhotoInPictureBox(Long.Parse(txtAccessionNumber.Text))
            End If
            G__SHOWCOVERPAGE = "Y"
        Else
            G__SHOWCOVERPAGE = "N"
        End If
    End Sub

    Private Sub ExitPoint()
        ' The accession box is emptied before closing, so if its LostFocus handler runs during the
        ' close, it finds no number and skips its lookup.
        txtAccessionNumber.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Single path for new entries, changes and deletes. Checks run in this order: mode and
    ''' permission, blank number, duplicate number in New mode, blank title, copy count, clashes
    ''' within a block of copies, and issue history for deletes. Any failure shows a message,
    ''' focuses the field where there is one, closes the connection and leaves the form as it is.
    ''' Writing starts only after confirmation.
    ''' </summary>
    Private Sub SaveData()
        ' Display mode saves nothing and shows no message.
        If byteOperation = 5 Then           '*** Display
        ElseIf Perm.AddNew <> "Y" And byteOperation = 1 Then
            MsgBox("You are not authorised to make new books entry.", MsgBoxStyle.Information)
        ElseIf Perm.Modify <> "Y" And byteOperation = 2 Then
            MsgBox("You are not authorised to modify books details.", MsgBoxStyle.Information)
        ElseIf Perm.Delete <> "Y" And byteOperation = 3 Then
            MsgBox("You are not authorised to delete the record of books.", MsgBoxStyle.Information)
            txtOperation.Text = "MODIFY"
            byteOperation = 2
        Else
            Dim con As New OleDbConnection       '*** MODIFY/Delete Operations
            Dim cmd As OleDbCommand
            con.ConnectionString = DatabaseLibrary.ConString
            con.Open()
            If Trim(txtAccessionNumber.Text) = "" Then
                MsgBox("Accession Number Should Not Be Blank", MsgBoxStyle.Critical)
                txtAccessionNumber.Focus()
                con.Close()
                Exit Sub
            End If
            cmd = New OleDbCommand("Select AccessionNo From L_AccessionRegister Where AccessionNo=?", con)
            cmd.Parameters.Add(New OleDbParameter("@AccessionNo", Long.Parse(Trim(txtAccessionNumber.Text))))
            ' Only New mode rejects an existing number; in Modify and Delete modes the number is
            ' expected to exist.
            If cmd.ExecuteScalar = Long.Parse(txtAccessionNumber.Text) And byteOperation = 1 Then
                MsgBox("Accession Number Already Exists.")
                txtAccessionNumber.Focus()
                cmd = Nothing
                con.Close()
                Exit Sub
            End If
            cmd = Nothing
            If Trim(cmbTitle.Text) = "" Then
                MsgBox("Books Title Should Not be Blank", MsgBoxStyle.Critical)
                cmbTitle.Focus()
                con.Close()
                Exit Sub
            End If

            If chkMultipleCopy.Checked Then
                ' Val turns text such as 0 or letters into 0, so those counts are rejected just
                ' like a blank box.
                If Trim(txtNoofBooks.Text) = "" Or Val(txtNoofBooks.Text) = 0 Then
                    MsgBox("Number of Books Should Not be Blank.", MsgBoxStyle.Critical)
                    txtNoofBooks.Focus()
                    con.Close()
                    Exit Sub
                End If
            End If

            Dim noofbooks As Long
            Dim accno As Long, Accnum As Long
            ' accno is the first number to insert and Accnum the last; for a single copy both
            ' equal the typed number, so the insert loop runs once.
            accno = CLng(Val(txtAccessionNumber.Text))
            Accnum = CLng(Val(txtAccessionNumber.Text))

            If byteOperation = 1 And chkMultipleCopy.Checked Then
                Dim AllPresent As Boolean
                ' CheckAccNo names the first stored number inside the block in its own message,
                ' and focus goes back to the copy count.
                AllPresent = CheckAccNo()
                If AllPresent Then
                    txtNoofBooks.Focus()
                    con.Close()
                    Exit Sub
                End If
                accno = CLng(Val(txtAccessionNumber.Text))
                ' Last number of the block is the typed number plus the copy count minus 1. For
                ' 500 with 3 copies this gives 502, and the loop inserts 500, 501 and 502.
                Accnum = CLng(Val(txtAccessionNumber.Text) + Val(txtNoofBooks.Text) - 1)
            End If


            If byteOperation = 3 Then
                ' A book with any row in L_IssueReturnRegister cannot be deleted, and the form
                ' drops back to Modify.
                If IsExistStrValue("L_IssueReturnRegister", "AccessionNo", Trim(txtAccessionNumber.Text)) Then
                    MsgBox("Deletion Ristricted...! There are some transactions regarding this book.", MsgBoxStyle.Critical)
                    con.Close()
                    txtOperation.Text = "MODIFY"
                    byteOperation = 2
                    Exit Sub
                End If
            End If


            ' Writing happens only when MYQUIT is 1 after ShowQuit; any other value cancels the
            ' save.
            ShowQuit(byteOperation)   '*** Confirming Save
            If MYQUIT = 1 Then
                Dim TXN As OleDbTransaction
                ' All inserts for a block of copies, the update, or both deletes run in one
                ' transaction, so a failure part way through rolls back everything written by this
                ' save.
                TXN = con.BeginTransaction
                Try
                    If byteOperation = 1 Then        '*** New Entry
                        ' Each pass inserts one copy with the same field values, except for
                        ' AccessionNo.
                        While accno <= Accnum
                            cmd = New OleDbCommand("Insert Into L_AccessionRegister " & _
                                "(AccessionNo,PurDate,Author,OtherAuthors,Title,SubTitle,Subject,Reference,Status," & _
                                "Edition,Publisher,Pub_Place,Pub_Year,Pages,Volume,VolumeTitle,Source,SourcePlace,Cost,CostInfo,Currency," & _
                                "MediumLanguage,BillNo,BillDate,ClassNo,BookNo,ISBNNo,ISSNNo,SearchKeys,Series,SubSeries," & _
                                "IndexPlates,CDInfo,AdditionalInfo,BookPlace,U_ID,PrnLang) " & _
                                "Values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", con)
                            ' OleDb parameters are bound by position, not by name, so the Add
                            ' calls must follow the column order of the statement exactly.
                            cmd.Parameters.Add(New OleDbParameter("@AccessionNo", accno))
                            ' Dates are passed as the picker's displayed text, and the provider
                            ' does the conversion.
                            cmd.Parameters.Add(New OleDbParameter("@PurDate", dtPurchaseDate.Text))
                            cmd.Parameters.Add(New OleDbParameter("@Author", Trim(cmbAuthor.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@OtherAuthors", Trim(txtOtherAuthors.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Title", Trim(cmbTitle.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@SubTitle", Trim(cmbSubTitle.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Subject", Trim(cmbSubject.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Reference", IIf(chkReferenceBook.Checked, "Y", "N")))
                            cmd.Parameters.Add(New OleDbParameter("@Status", Trim(cmbStatus.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Edition", Trim(txtEdition.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Publisher", Trim(cmbPublisherName.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Pub_Place", Trim(cmbPublisherPlace.Text)))
                            ' A blank year or cost is stored as 0; any other text must parse, or
                            ' the exception rolls the transaction back.
                            cmd.Parameters.Add(New OleDbParameter("@Pub_Year", Integer.Parse(IIf(Trim(txtYear.Text) = "", 0, txtYear.Text))))
                            cmd.Parameters.Add(New OleDbParameter("@Pages", Trim(txtPages.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Volume", Trim(txtVolume.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@VolumeTitle", Trim(txtVolTitle.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Source", Trim(cmbBookSource.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@SourcePlace", Trim(cmbSourcePlace.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Cost", Double.Parse(IIf(Trim(txtCost.Text) = "", 0, txtCost.Text))))
                            cmd.Parameters.Add(New OleDbParameter("@CostInfo", Trim(txtCostInfo.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Currency", Trim(cmbCurrency.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@MediumLanguage", Trim(cmbLanguage.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@BillNo", Trim(txtBillNumber.Text)))
                            ' An unticked bill date is stored as DBNull.
                            cmd.Parameters.Add(New OleDbParameter("@BillDate", IIf(Not dtBillDate.Checked, DBNull.Value, dtBillDate.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@ClassNo", Trim(txtClassNo.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@BookNo", Trim(txtBookNo.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@ISBNNo", Trim(txtISBNNo.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@ISSNNo", Trim(txtISSNNO.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@SearchKeys", Trim(txtSearchKeys.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@Series", Trim(txtSeries.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@SubSeries", Trim(txtSubSeries.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@IndexPlates", Trim(cmbIndexPlates.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@CDInfo", Trim(txtCDInfo.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@AdditionalInfo", Trim(txtAddInfo.Text)))
                            cmd.Parameters.Add(New OleDbParameter("@BookPlace", Trim(cmbBookPlace.Text)))
                            ' Records who entered the row; the update below leaves U_ID unchanged.
                            cmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(G__CURRENT_UID)))
                            cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(cmbPrintLang.Text)))
                            cmd.Transaction = TXN
                            cmd.ExecuteNonQuery()
                            cmd = Nothing

                            accno = accno + 1
                            noofbooks = noofbooks + 1
                        End While


                    ElseIf byteOperation = 2 Then
                        '*** Update L_AccessionRegister
                        cmd = New OleDbCommand("Update L_AccessionRegister Set " & _
                            "AccessionNo=?, PurDate=?, Author=?, OtherAuthors=?, Title=?, SubTitle=?, Subject=?, Reference=?, Status=?, " & _
                            "Edition=?, Publisher=?, Pub_Place=?, Pub_Year=?, Pages=?, Volume=?, VolumeTitle=?, Source=?, SourcePlace=?, Cost=?, CostInfo=?, Currency=?, " & _
                            "MediumLanguage=?, BillNo=?, BillDate=?, ClassNo=?, BookNo=?, ISBNNo=?, ISSNNo=?, SearchKeys=?, Series=?, SubSeries=?, " & _
                            "IndexPlates=?, CDInfo=?, AdditionalInfo=?, BookPlace=?, PrnLang=? Where AccessionNo=?", con)
                        ' The key column is set to its own value, because the same number also
                        ' fills the WHERE placeholder, so this form never renumbers a record.
                        cmd.Parameters.Add(New OleDbParameter("@AccessionNo", Long.Parse(txtAccessionNumber.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@PurDate", dtPurchaseDate.Text))
                        cmd.Parameters.Add(New OleDbParameter("@Author", Trim(cmbAuthor.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@OtherAuthors", Trim(txtOtherAuthors.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Title", Trim(cmbTitle.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@SubTitle", Trim(cmbSubTitle.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Subject", Trim(cmbSubject.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Reference", IIf(chkReferenceBook.Checked, "Y", "N")))
                        cmd.Parameters.Add(New OleDbParameter("@Status", Trim(cmbStatus.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Edition", Trim(txtEdition.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Publisher", Trim(cmbPublisherName.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Pub_Place", Trim(cmbPublisherPlace.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Pub_Year", Integer.Parse(IIf(Trim(txtYear.Text) = "", 0, txtYear.Text))))
                        cmd.Parameters.Add(New OleDbParameter("@Pages", Trim(txtPages.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Volume", Trim(txtVolume.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@VolumeTitle", Trim(txtVolTitle.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Source", Trim(cmbBookSource.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@SourcePlace", Trim(cmbSourcePlace.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Cost", Double.Parse(IIf(Trim(txtCost.Text) = "", 0, txtCost.Text))))
                        cmd.Parameters.Add(New OleDbParameter("@CostInfo", Trim(txtCostInfo.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Currency", Trim(cmbCurrency.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@MediumLanguage", Trim(cmbLanguage.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@BillNo", Trim(txtBillNumber.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@BillDate", IIf(Not dtBillDate.Checked, DBNull.Value, dtBillDate.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@ClassNo", Trim(txtClassNo.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@BookNo", Trim(txtBookNo.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@ISBNNo", Trim(txtISBNNo.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@ISSNNo", Trim(txtISSNNO.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@SearchKeys", Trim(txtSearchKeys.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@Series", Trim(txtSeries.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@SubSeries", Trim(txtSubSeries.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@IndexPlates", Trim(cmbIndexPlates.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@CDInfo", Trim(txtCDInfo.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@AdditionalInfo", Trim(txtAddInfo.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@BookPlace", Trim(cmbBookPlace.Text)))
                        cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(cmbPrintLang.Text)))
                        ' Last positional parameter, matching the WHERE placeholder.
                        cmd.Parameters.Add(New OleDbParameter("@WhereAccessionNo", Long.Parse(txtAccessionNumber.Text)))
                        cmd.Transaction = TXN
                        cmd.ExecuteNonQuery()
                        cmd = Nothing
                    ElseIf byteOperation = 3 Then
                        '*** Delete Operation
                        cmd = New OleDbCommand("Delete From L_AccessionRegister Where AccessionNo=?", con)
                        cmd.Parameters.Add(New OleDbParameter("@AccessionNo", Long.Parse(txtAccessionNumber.Text)))
                        cmd.Transaction = TXN
                        cmd.ExecuteNonQuery()
                        cmd = New OleDbCommand("Delete From L_BooksImage Where AccessionNumber=?", con)
                        cmd.Parameters.Add(New OleDbParameter("@AccessionNumber", Long.Parse(txtAccessionNumber.Text)))
                        cmd.Transaction = TXN
                        cmd.ExecuteNonQuery()
                    End If
                    TXN.Commit()
                    con.Close()
                    ' Restores the default print language after a successful write.
                    cmbPrintLang.Text = Trim(G__PRINT_LANG)
                Catch ex As Exception
                    ' On any error the exception text is shown before the general message, and the
                    ' rollback leaves no partial block of copies.
                    MsgBox(ex.Message)
                    MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                    TXN.Rollback()
                    con.Close()
                End Try
                ' Whether the write succeeded or failed, the form closes and ShowBooksEntryForm(1,
                ' 0) is called.
                Me.Close()
                ShowBooksEntryForm(1, 0)
            Else
                ' Declining a delete returns to Modify; declining a new entry or a change keeps
                ' the mode and the entered values.
                If byteOperation = 3 Then
                    txtOperation.Text = "MODIFY"
                    byteOperation = 2
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Fills every field from the register row for the given number, after checking the Display
    ''' permission. The reader's ordinals follow the SELECT list, not the order of the assignments
    ''' below, so a column added to the query must be read at its new position. If no row exists,
    ''' the fields keep their contents.
    ''' </summary>
    Private Sub PrintData(ByVal lngAccessionNo As Long)
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to show the details of books.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Cmd As OleDbCommand
        Dim DR As OleDbDataReader
        Dim con As New OleDbConnection

        con.ConnectionString = DatabaseLibrary.ConString
        con.Open()
        chkAuto.Visible = True
        chkMultipleCopy.Visible = True

        Cmd = New OleDbCommand("Select AccessionNo,PurDate,Author,Title,SubTitle,Subject,Reference,Status," & _
        "Edition,Publisher,Pub_Place,Pub_Year,Pages,Volume,Source,Cost,BillNo,ClassNo,AdditionalInfo,BillDate,ISBNNo,ISSNNo," & _
        "Series,SubSeries,IndexPlates,CDInfo,BookPlace,Currency,MediumLanguage,SourcePlace,SearchKeys,PrnLang,BookNo,CostInfo,OtherAuthors,VolumeTitle " & _
        "From L_AccessionRegister Where AccessionNo=" & lngAccessionNo & " ", con)
        DR = Cmd.ExecuteReader
        If DR.Read Then
            ' Display mode stays read-only, and any other mode becomes Modify because a stored
            ' record is now shown; both hide the new-entry options.
            If byteOperation = 5 Then          '*** If Display Operation
                txtOperation.Text = "DISPLAY"
                chkAuto.Visible = False
                chkMultipleCopy.Visible = False
                lblNoofBooks.Visible = False
                txtNoofBooks.Visible = False

            Else                              '*** If Modify Operation
                byteOperation = 2
                txtOperation.Text = "MODIFY"
                chkAuto.Visible = False
                chkMultipleCopy.Visible = False
                lblNoofBooks.Visible = False
                txtNoofBooks.Visible = False
            End If
            ' GetInt64 needs AccessionNo to be stored as a 64-bit integer.
            txtAccessionNumber.Text = DR.GetInt64(0)
            dtPurchaseDate.Value = DR.GetDateTime(1)
            ' Text columns are read without null checks, so each must hold a value; SaveData
            ' always writes trimmed strings, which may be empty.
            cmbAuthor.Text = Trim(DR.GetString(2))
            txtOtherAuthors.Text = Trim(DR.GetString(34))
            cmbTitle.Text = Trim(DR.GetString(3))
            cmbSubTitle.Text = Trim(DR.GetString(4))
            cmbSubject.Text = Trim(DR.GetString(5))
            chkReferenceBook.Checked = IIf(Trim(DR.GetString(6)) = "Y", True, False)
            cmbStatus.Text = Trim(DR.GetString(7))
            txtEdition.Text = Trim(DR.GetString(8))
            cmbPublisherName.Text = Trim(DR.GetString(9))
            cmbPublisherPlace.Text = Trim(DR.GetString(10))
            ' GetInt16 needs Pub_Year to be a 16-bit integer column.
            txtYear.Text = DR.GetInt16(11)
            txtPages.Text = Trim(DR.GetString(12))
            txtVolume.Text = Trim(DR.GetString(13))
            txtVolTitle.Text = Trim(DR.GetString(35))
            cmbBookSource.Text = Trim(DR.GetString(14))
            txtCost.Text = DR.GetDouble(15)
            cmbCurrency.Text = Trim(DR.GetString(27))
            cmbLanguage.Text = Trim(DR.GetString(28))
            txtBillNumber.Text = Trim(DR.GetString(16))
            cmbSourcePlace.Text = Trim(DR.GetString(29))
            txtSearchKeys.Text = Trim(DR.GetString(30))
            cmbPrintLang.Text = Trim(DR.GetString(31))
            txtBookNo.Text = Trim(DR.GetString(32))
            txtCostInfo.Text = Trim(DR.GetString(33))
            ' BillDate is the only column checked for null; a null value maps to an unticked,
            ' blank picker.
            If DR.IsDBNull(19) Then
                dtBillDate.Checked = False
                dtBillDate.CustomFormat = " "
            Else
                dtBillDate.Value = DR.GetDateTime(19)
                dtBillDate.Checked = True
                dtBillDate.CustomFormat = "dd-MMM-yyyy"
            End If
            txtClassNo.Text = Trim(DR.GetString(17))
            txtISBNNo.Text = Trim(DR.GetString(20))
            txtISSNNO.Text = Trim(DR.GetString(21))
            txtSeries.Text = Trim(DR.GetString(22))
            txtSubSeries.Text = Trim(DR.GetString(23))
            cmbIndexPlates.Text = Trim(DR.GetString(24))
            txtCDInfo.Text = Trim(DR.GetString(25))
            txtAddInfo.Text = Trim(DR.GetString(18))
            cmbBookPlace.Text = Trim(DR.GetString(26))

            Cmd = Nothing
            chkShowPic.Visible = True

            ' The picture toggle follows G__SHOWCOVERPAGE; when Checked actually changes,
            ' chkShowPic_CheckedChanged also runs and may load the image.
            If Trim(G__SHOWCOVERPAGE) = "Y" Then
                chkShowPic.Checked = True
            Else
                chkShowPic.Checked = False
            End If

            If chkShowPic.Checked Then
                setPhotoInPictureBox(lngAccessionNo)
            End If

        End If
        con.Close()
    End Sub

    ''' <summary>
    ''' Loads the cover or content image for an accession number from L_BooksImage into the single
    ''' picture box, depending on rdbCoverPage. GetImageFromRawdata converts the stored column, and
    ''' a missing row or any conversion error shows the box's ErrorImage instead.
    ''' </summary>
    Private Sub setPhotoInPictureBox(ByVal lngAccessionNo As Long)
        Dim Cmd As OleDbCommand
        Dim DR As OleDbDataReader
        Dim con As New OleDbConnection

        con.ConnectionString = DatabaseLibrary.ConString
        con.Open()

        Cmd = New OleDbCommand("Select CoverPage,ContentPage From L_BooksImage Where AccessionNumber=" & lngAccessionNo & " ", con)
        DR = Cmd.ExecuteReader
        If DR.Read Then
            Try
                If rdbCoverPage.Checked Then
                    picCoverPage.Image = GetImageFromRawdata(DR("CoverPage"))
                Else
                    picCoverPage.Image = GetImageFromRawdata(DR("ContentPage"))
                End If
            Catch ex As Exception
                picCoverPage.Image = picCoverPage.ErrorImage
            End Try
        Else
            picCoverPage.Image = picCoverPage.ErrorImage
        End If

        Cmd = Nothing
        con.Close()
    End Sub

    ''' <summary>
    ''' Tests each number from the typed number up to the typed number plus the copy count minus 1.
    ''' It returns True at the first number that already exists, after naming it in a message. For
    ''' 500 with 3 copies it tests 500, 501 and 502, and a clash at 501 stops the loop before 502.
    ''' </summary>
    Private Function CheckAccNo() As Boolean
        Dim i As Long, tb As Long, AllPresent As Boolean = False
        Dim con As New OleDbConnection
        Dim cmd As OleDbCommand
        i = CLng(Val(txtAccessionNumber.Text))
        tb = CLng(Val(txtAccessionNumber.Text) + Val(txtNoofBooks.Text) - 1)
        con.ConnectionString = DatabaseLibrary.ConString
        con.Open()
        Do While i <= tb
            cmd = New OleDbCommand("Select AccessionNo From L_AccessionRegister Where AccessionNo=" & i & " ", con)
            ' A missing row gives Nothing from ExecuteScalar, which does not equal the tested
            ' number unless that number is 0.
            If cmd.ExecuteScalar = i Then
                MsgBox("Accession Number " & i & " Already Exists.")
                AllPresent = True
                Exit Do
            End If
            cmd = Nothing
            i = i + 1
        Loop
        con.Close()
        CheckAccNo = AllPresent
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel does the same as Escape.
        ExitPoint()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

#Region "Print Lanvuage setting"
    ''' <summary>
    ''' A new print language changes the font of the language-dependent fields and reloads the
    ''' suggestion lists with values stored for that language.
    ''' </summary>
    Private Sub cmbPrintLang_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrintLang.SelectedValueChanged
        setFont(cmbPrintLang.Text)
        SetCmbBox(cmbPrintLang.Text)
    End Sub

    Private Sub setFont(ByVal Lang As String)
        ' getFont is called with the language, FontName.BARDO and False, and setFontOfField
        ' applies the Font it returns.
        setFontOfField(getFont(Lang, FontName.BARDO, False))
    End Sub

    ''' <summary>
    ''' Only fields that hold text in the print language change font; the class and book number
    ''' boxes keep the size-12 font set in Load.
    ''' </summary>
    Private Sub setFontOfField(ByVal fnt As Font)
        cmbTitle.Font = fnt
        cmbSubTitle.Font = fnt
        cmbAuthor.Font = fnt
        cmbPublisherName.Font = fnt
        cmbPublisherPlace.Font = fnt
        cmbSubject.Font = fnt
        cmbLanguage.Font = fnt
        cmbCurrency.Font = fnt
        txtSearchKeys.Font = fnt
        txtOtherAuthors.Font = fnt
        txtVolTitle.Font = fnt
        txtCDInfo.Font = fnt
        txtAddInfo.Font = fnt
        txtEdition.Font = fnt
        txtSeries.Font = fnt
        txtSubSeries.Font = fnt
    End Sub

    ''' <summary>
    ''' Clears and refills the eight suggestion combos with distinct values from records in the
    ''' given print language, so each list offers only values stored for that language.
    ''' </summary>
    Private Sub SetCmbBox(ByVal Lang As String)
        Dim Cmd As OleDbCommand
        Dim DR As OleDbDataReader
        Dim con As New OleDbConnection

        con.ConnectionString = DatabaseLibrary.ConString
        con.Open()

        '***
        Cmd = New OleDbCommand("Select Distinct Author From L_AccessionRegister Where PrnLang=?", con)
        ' The language is trimmed to match the trimmed PrnLang values that SaveData stores.
        Cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(Lang)))
        DR = Cmd.ExecuteReader
        cmbAuthor.Items.Clear()
        While DR.Read
            cmbAuthor.Items.Add(Trim(DR.GetString(0)))
        End While
        Cmd = Nothing
        '***
        Cmd = New OleDbCommand("Select Distinct Title From L_AccessionRegister Where PrnLang=?", con)
        Cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(Lang)))
        DR = Cmd.ExecuteReader
        cmbTitle.Items.Clear()
        While DR.Read
            cmbTitle.Items.Add(Trim(DR.GetString(0)))
        End While
        Cmd = Nothing
        '****
        Cmd = New OleDbCommand("Select Distinct SubTitle From L_AccessionRegister Where PrnLang=?", con)
        Cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(Lang)))
        DR = Cmd.ExecuteReader
        cmbSubTitle.Items.Clear()
        While DR.Read
            cmbSubTitle.Items.Add(Trim(DR.GetString(0)))
        End While
        Cmd = Nothing
        '****
        Cmd = New OleDbCommand("Select Distinct Publisher From L_AccessionRegister  Where PrnLang=?", con)
        Cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(Lang)))
        DR = Cmd.ExecuteReader
        cmbPublisherName.Items.Clear()
        While DR.Read
            cmbPublisherName.Items.Add(Trim(DR.GetString(0)))
        End While
        Cmd = Nothing

        '****
        Cmd = New OleDbCommand("Select Distinct Pub_Place From L_AccessionRegister Where PrnLang=?", con)
        Cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(Lang)))
        DR = Cmd.ExecuteReader
        cmbPublisherPlace.Items.Clear()
        While DR.Read
            cmbPublisherPlace.Items.Add(Trim(DR.GetString(0)))
        End While
        Cmd = Nothing
        '****
        Cmd = New OleDbCommand("Select Distinct Subject From L_AccessionRegister Where PrnLang=?", con)
        Cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(Lang)))
        DR = Cmd.ExecuteReader
        cmbSubject.Items.Clear()
        While DR.Read
            cmbSubject.Items.Add(Trim(DR.GetString(0)))
        End While
        Cmd = Nothing
        '****
        Cmd = New OleDbCommand("Select Distinct Currency From L_AccessionRegister Where PrnLang=?", con)
        Cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(Lang)))
        DR = Cmd.ExecuteReader
        cmbCurrency.Items.Clear()
        While DR.Read
            cmbCurrency.Items.Add(Trim(DR.GetString(0)))
        End While
        Cmd = Nothing
        '****
        Cmd = New OleDbCommand("Select Distinct MediumLanguage From L_AccessionRegister Where PrnLang=?", con)
        Cmd.Parameters.Add(New OleDbParameter("@PrnLang", Trim(Lang)))
        DR = Cmd.ExecuteReader
        cmbLanguage.Items.Clear()
        While DR.Read
            cmbLanguage.Items.Add(Trim(DR.GetString(0)))
        End While
        Cmd = Nothing
        '****
        con.Close()
    End Sub

#End Region

End Class
