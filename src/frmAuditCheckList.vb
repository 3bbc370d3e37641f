Imports System.Data.OleDb

''' <summary>
''' Library Audit List (service 960): the accession register printed for a stock check, one line
''' per copy with its place and present status.
''' </summary>
Public Class frmAuditCheckList
#Region " Variable Declaration and Memory Allocation"
    ''' <summary>
    ''' Service 960's rights; PD_PrintPage checks Display, Print and PrintDuplicate before anything
    ''' is drawn, and all three must be "Y".
    ''' </summary>
    Dim Perm As New PermissionOnCCC(960)
#End Region

#Region "  Variable Declaration for Priniting Reports "
    ''' <summary>
    ''' The fields from here on carry state from one PrintPage call to the next, because the
    ''' printing system calls PD_PrintPage once per page and each call resumes where the last one
    ''' stopped.
    ''' </summary>
    Dim prnObj As New PrintReport
    Private Page As Long
    Dim MyFont, MyTempFont As Font
    Dim IsReportHeader, IsPageHeader As Boolean
    Dim YCo_ordinate, LeftMarg As Single
    Dim HeightOfNextLine As Single
    Dim CenterAline As New StringFormat
    Dim STot1 As Long
    ''' <summary>
    ''' One connection is kept for the whole print run. The reader opened on it must stay open until
    ''' the last page is drawn.
    ''' </summary>
    Dim MyConnG As Object = New OleDbConnection
    Dim strCond As String
    Dim fnt As Font
    Dim cmd1 As OleDbCommand
    Dim dtRd1 As OleDbDataReader
#End Region

#Region "Form Load Event"
    Private Sub frmAuditCheckList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim tmpConn As Object = New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dtRd As OleDbDataReader
        tmpConn.ConnectionString = ConString
        tmpConn.Open()
        ' The range starts as the whole register.
        cmd = New OleDbCommand("Select Min(AccessionNo),Max(AccessionNo) From L_AccessionRegister", tmpConn)
        dtRd = cmd.ExecuteReader
        ' Min over an empty register returns NULL, so in that case both boxes stay blank and
        ' cmdShow rejects the range until numbers are typed in.
        If dtRd.Read AndAlso Not dtRd.IsDBNull(0) Then
            txtFrom.Text = dtRd.GetInt64(0)
            txtTo.Text = dtRd.GetInt64(1)
        End If
        cmd = Nothing
        dtRd = Nothing
        tmpConn.Close()
        Me.MdiParent = MDIParent1
    End Sub
#End Region

#Region " Key Press Events "
    Private Sub frmAuditCheckList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = Keys.Escape Then
            Call ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Only digits and Backspace reach these boxes. A refused key comes back from GetDigit as 0 and
    ''' is then swallowed through e.Handled.
    ''' </summary>
    Private Sub txtNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFrom.KeyPress, txtTo.KeyPress, txtTopMargin.KeyPress, txtLeftMargin.KeyPress, txtPageLength.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(sender.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

#Region "Button Click "
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Call ExitPoint()
    End Sub

    ''' <summary>
    ''' Val compares the two boxes as numbers, so "9" to "10" is accepted even though "9" &gt; "10"
    ''' as text.
    ''' </summary>
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        If Trim(txtFrom.Text) = "" OrElse Trim(txtTo.Text) = "" OrElse Val(txtFrom.Text) > Val(txtTo.Text) Then
            MsgBox("Wrong accession number range.", MsgBoxStyle.Critical)
            txtFrom.Focus()
            Exit Sub
        End If
        ' strCond is appended after the Where clause in PD_PrintPage. Place-wise sorts by
        ' BookPlace and breaks ties by accession number.
        If rdbPlaceWise.Checked = True Then
            strCond = " Order By BookPlace,AccessionNo "
        Else
            strCond = " Order By AccessionNo "
        End If
        Call PrintReport()
    End Sub
#End Region

#Region " PD Printing Event "
    ''' <summary>
    ''' Runs once per page; the reader opened on the first page stays open, so each later page
    ''' carries on at the next unread copy.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        MatchPrinterUnits(PD, e)
        ' IsReportHeader is True only on the first page of a run. If a right is missing, Exit Sub
        ' leaves HasMorePages False, so the job ends with this empty page and no reader is opened.
        If IsReportHeader = True Then
            If Perm.Display <> "Y" Then
                MsgBox("You are not authorised to show this report.", MsgBoxStyle.Information)
                Exit Sub
            ElseIf Perm.Print <> "Y" Then
                MsgBox("You are not authorised to print this report.", MsgBoxStyle.Information)
                Exit Sub
            ElseIf Perm.PrintDuplicate <> "Y" Then
                MsgBox("You are not authorised to print duplicate copy of this report.", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' A run that threw part way leaves the connection open, so it is closed first.
            MyConnG.Close()
            MyConnG.ConnectionString = ConString
            MyConnG.Open()
            ' The two "?" are bound in order, From then To, so the AddWithValue calls below must
            ' stay in that order.
            cmd1 = New OleDbCommand("Select AccessionNo,Title,Author,BookPlace From L_AccessionRegister Where AccessionNo>=? And AccessionNo<=? " & strCond, MyConnG)
            cmd1.Parameters.AddWithValue("?", CLng(txtFrom.Text))
            cmd1.Parameters.AddWithValue("?", CLng(txtTo.Text))
            dtRd1 = cmd1.ExecuteReader

            MyFont = New Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)
            ' This is the height of one line in the body font. It is used below to decide whether
            ' another row still fits on the page.
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)
            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left
            ' Page numbering and the copy count restart on every run, including each time the
            ' preview renders the document again.
            Page = 1
            STot1 = 0

            MyTempFont = New Font("Verdana", 18, FontStyle.Regular, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Library Audit List", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            ' The sort caption comes from the ticked radio button's own text, for example "[Place
            ' Wise]".
            e.Graphics.DrawString("[" & IIf(rdbPlaceWise.Checked, Trim(rdbPlaceWise.Text), Trim(rdbAccessionNoWise.Text)) & " Wise]", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
            YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("Accession No. From " & Trim(txtFrom.Text) & "  To  " & Trim(txtTo.Text) & "   As On : " & Format(GetServerDateTime, "dd-MMM-yyyy hh:mm:ss"), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            IsReportHeader = False
        End If
        If IsPageHeader = True Then
            ' The page number is drawn at the right end of the header, 10 units above the first
            ' rule.
            e.Graphics.DrawString("Page : " & Page, MyFont, Brushes.Black, LeftMarg + 660, YCo_ordinate - 10)
            e.Graphics.DrawString("=============================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("|Accession No.|Book's Title                                    |Author's Name                  |Place               |Status                          |", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("=============================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
            IsPageHeader = False
        End If

        ' PrintReport lays out each row from just inside the left margin. Widths
        ' 94+225+150+100+170 plus five gaps of 5 make 764 hundredths of an inch across.
        prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)
        Do While dtRd1.Read
            ' Title and author are drawn in the font chosen for this copy's print language. The
            ' number, place and status always use Verdana.
            fnt = getFont(getPrintLang(dtRd1.GetInt64(0)), 1, False)
            prnObj.PrintField(e, dtRd1.GetInt64(0), 94, 5, 1, MyFont, Brushes.Black)
            prnObj.PrintField(e, Trim(dtRd1.GetString(1)), 225, 5, 1, fnt, Brushes.Black)
            prnObj.PrintField(e, Trim(dtRd1.GetString(2)), 150, 5, 1, fnt, Brushes.Black)
            prnObj.PrintField(e, Trim(dtRd1.GetString(3)), 100, 5, 1, MyFont, Brushes.Black)
            prnObj.PrintField(e, getBookStatus(dtRd1.GetInt64(0)), 170, 5, 1, MyFont, Brushes.Black)
            ' NewLine drops below the tallest wrapped field of the row, so a long title pushes the
            ' next row down.
            prnObj.NewLine(5)
            STot1 = STot1 + 1
            YCo_ordinate = prnObj.CurLine
            ' The row just read has already been drawn, so breaking here loses nothing. For
            ' example, with a page length of 1100 and a bottom margin of 80, the bottom is 1020; a
            ' row ending at 1010 with a 14-unit line gives 1024, so the next page starts.
            If YCo_ordinate + HeightOfNextLine > e.MarginBounds.Bottom Then
                IsPageHeader = True
                e.HasMorePages = True
                YCo_ordinate = e.MarginBounds.Top
                Page = Page + 1
                ' Leaving the loop here keeps dtRd1 open. The next call skips the report header,
                ' draws the page header at the top margin and continues at the next unread row.
                Exit Sub
            End If
        Loop

        ' The loop is reached only once the reader is exhausted, so the totals and address appear
        ' only on the last page.
        e.Graphics.DrawString("=============================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        MyTempFont = New Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)
        ' An empty range prints "NIL" instead of 0.
        e.Graphics.DrawString("Total Books :  " & IIf(STot1 = 0, "NIL", STot1), MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyTempFont.GetHeight(e.Graphics)
        e.Graphics.DrawString("=============================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate = YCo_ordinate + MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(Trim(G__COMPANYNAME) & ", " & Trim(G__COMPANYADDRESSLINE1) & ", " & Trim(G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)

        ' Reset so that the preview can render the document again (and print it from there).
        IsReportHeader = True
        ' Clearing the command and reader and closing the connection here lets the next run's
        ' first page open them again.
        IsPageHeader = True
        cmd1 = Nothing
        dtRd1 = Nothing
        MyConnG.Close()
    End Sub
#End Region

#Region "Setting and Printing Starts Here"
    ''' <summary>
    ''' Both flags must be True before printing starts, so the first page draws the report title and
    ''' the column header.
    ''' </summary>
    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        CenterAline.Alignment = StringAlignment.Center

        ' Hundredths of an inch; the bottom margin is fixed at 0.8 inch.
        PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_RP5_LM", "**")
        PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_RP5_TM", "**")
        PD.DefaultPageSettings.Margins.Bottom = 80
        PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("FullPage", 850, GetEnvironment("PR_RP5_PL", "**"))

        ' The preview may render the document twice, once on screen and once when printed from
        ' there. The flag reset at the end of PD_PrintPage makes both renders start from the top.
        PP.Document = PD
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub

    ''' <summary>
    ''' These boxes show the stored values that PrintReport reads. Setup stays disabled until
    ''' cmdSave hides the group again.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        ' The taller form uncovers the page setting group below the buttons.
        Me.ClientSize = New Size(Me.ClientSize.Width, GroupBox1.Bottom + 8)
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_RP5_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_RP5_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_RP5_PL", "**")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Top margin at most 150, page length at least 550; a blank box keeps its setting.
        If Trim(txtTopMargin.Text) <> "" AndAlso txtTopMargin.Text > 150 Then txtTopMargin.Text = 150
        ' The text is compared as a number here: a page length of "400" becomes 550 and a top
        ' margin of "200" becomes 150. The left margin has no bound.
        If Trim(txtPageLength.Text) <> "" AndAlso txtPageLength.Text < 550 Then txtPageLength.Text = 550
        If Trim(txtTopMargin.Text) <> "" Then SetEnvironment("PR_RP5_TM", Trim(txtTopMargin.Text), "**")
        If Trim(txtLeftMargin.Text) <> "" Then SetEnvironment("PR_RP5_LM", Trim(txtLeftMargin.Text), "**")
        If Trim(txtPageLength.Text) <> "" Then SetEnvironment("PR_RP5_PL", Trim(txtPageLength.Text), "**")
        ' Shrinking the form to just above GroupBox1 hides the page settings again.
        Me.ClientSize = New Size(Me.ClientSize.Width, GroupBox1.Top - 4)
        cmdSetup.Enabled = True
    End Sub
#End Region

End Class
