' Prints a "Fine List of All Members" report. The show button builds an Order By clause from the
' checked radio button and calls PrintReport, which sets the header flags, reads margins and page
' length from the stored PR_RP4_ settings, and then either previews or prints PD. PD_PrintPage
' runs once per page and keeps its progress in form fields: the open reader dtRd1, the running
' totals, the page number and the Y position. Members are read from L_Members, and
' DatabaseLibrary.TotalDueFine is asked for each member's fine. Only members whose fine is
' non-zero are printed, and a final footer shows the count and the total. The Setup and Save
' buttons enlarge the form to edit the stored margins and page length.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class frmFineListOfAllMembers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TotFine holds only the current member's fine. TotDueFine is the running sum over printed
    ''' rows and is reset to 0 on the report-header pass.
    ''' </summary>
    Dim TotFine As Double
    Dim TotDueFine As Double
    ''' <summary>
    ''' Counts printed rows (members with a non-zero fine), not rows read. The footer shows "NIL"
    ''' while it is 0.
    ''' </summary>
    Dim SrNo As Int64
    ''' <summary>
    ''' On the first page, Display, Print and PrintDuplicate must all be "Y" before anything is
    ''' queried or drawn.
    ''' </summary>
    Dim Perm As DatabaseLibrary.PermissionOnCCC = New DatabaseLibrary.PermissionOnCCC(930)
    Dim prnObj As CommonLibrary.PrintReport = New CommonLibrary.PrintReport    'For Smart Reporting
    Dim Page As Long
    Dim MyFont, MyTempFont As System.Drawing.Font                 'For Smart Reporting
    ''' <summary>
    ''' PD_PrintPage reads IsReportHeader and IsPageHeader on entry to decide what to draw.
    ''' PrintReport sets both to True, and so does the end of the report.
    ''' </summary>
    Dim IsReportHeader As Boolean                       'For Smart Reporting
    Dim IsPageHeader As Boolean             'For Smart Reporting
    Dim IsReportFooter As Boolean                   'For Smart Reporting
    Dim IsPageFooter As Boolean         'For Smart Reporting
    Dim LinePerPage As Single                   'For Smart Reporting
    Dim YCo_ordinate As Single                  'For Smart Reporting
    Dim LeftMarg As Single                      'For Smart Reporting
    Dim RightMarg As Single                     'For Smart Reporting
    Dim HeightOfNextLine As Single              'For Smart Reporting
    Dim LeftAline As StringFormat = New System.Drawing.StringFormat                   'For Smart Reporting
    Dim CenterAline As StringFormat = New System.Drawing.StringFormat             'for Smart Reporting
    Dim RightAline As StringFormat = New System.Drawing.StringFormat          'For Smart Reporting
    ''' <summary>
    ''' Declared As Object, so calls on it are late-bound. It is closed and reopened with
    ''' DatabaseLibrary.ConString on each report-header pass.
    ''' </summary>
    Dim MyConnG As Object = New OleDb.OleDbConnection
    ''' <summary>
    ''' Both strings are concatenated onto the member query, strFixCond first. strFixCond holds the
    ''' Order By clause chosen in cmdShow_Click.
    ''' </summary>
    Dim strCond, strFixCond As String
    Dim cmd1 As OleDbCommand
    ''' <summary>
    ''' Stays open between PrintPage calls, so each new page continues reading from the row where
    ''' the previous page stopped.
    ''' </summary>
    Dim dtRd1 As OleDbDataReader

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmFineListOfAllMembers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Esc closes the form and Enter is turned into Tab to move focus. The character is reassigned
    ''' unchanged, and only a NUL character is marked handled.
    ''' </summary>
    Private Sub frmFineListOfAllMembers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Asc(e.KeyChar)
            Case 27
                Call ExitPoint()
            Case 13
                SendKeys.Send("{TAB}")
        End Select
        e.KeyChar = Chr(Asc(e.KeyChar))
        If Asc(e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()

        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Call ExitPoint()
    End Sub

    ''' <summary>
    ''' If no radio button is checked, strFixCond stays empty and rows come back in whatever order
    ''' the database returns.
    ''' </summary>
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        strFixCond = ""
        If rdbMemberType.Checked = True Then
            strFixCond = " Order By MemberType"
        ElseIf rdbMemberID.Checked = True Then
            strFixCond = " Order By MemberID"
        ElseIf rdbMemberName.Checked = True Then
            strFixCond = " Order By MemberName"
        ElseIf rdbBranch.Checked = True Then
            strFixCond = " Order By Branch"
        End If
        Call PrintReport()
    End Sub

    ''' <summary>
    ''' The first call queries the members and draws the title. Every call draws the page header,
    ''' then prints rows until the next line would cross the bottom margin. At that point it sets
    ''' HasMorePages and returns, leaving the reader open for the next call.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        MatchPrinterUnits(PD, e)
        If IsReportHeader = True Then

            ' A failed check exits before any text is drawn and leaves HasMorePages False, so the
            ' job ends after one blank page and IsReportHeader stays True.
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

            ' Any reader from an earlier run is closed and the connection is closed first, because
            ' OleDbConnection does not accept a new ConnectionString while it is open.
            If dtRd1 IsNot Nothing Then dtRd1.Close()
            MyConnG.Close()
            MyConnG.ConnectionString = DatabaseLibrary.ConString

            MyConnG.Open()

            cmd1 = New OleDbCommand("Select MemberType,MemberID,MemberName,Branch,Contact_No1,Contact_No2 From L_Members " & strFixCond & strCond, MyConnG)
            dtRd1 = cmd1.ExecuteReader

            'Set Font Here
            If MyFont IsNot Nothing Then MyFont.Dispose()
            ' The fonts are sized in pixels. HeightOfNextLine, taken from this font, is the line
            ' height used by the page-break test further down.
            MyFont = New System.Drawing.Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)

            'Line height will differ from font to font. Line height is given by following.
            HeightOfNextLine = MyFont.GetHeight(e.Graphics)

            'Get Marguin
            YCo_ordinate = e.MarginBounds.Top
            LeftMarg = e.MarginBounds.Left

            'Set Page Number
            Page = 1

            'Initialize to 0
            TotFine = 0.0
            TotDueFine = 0.0

            'Prepare Heading
            SrNo = 0
            If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
            MyTempFont = New System.Drawing.Font("Verdana", 18, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The title is centred inside a 700-unit-wide rectangle that starts at the left
            ' margin.
            e.Graphics.DrawString("Fine List of All Members", MyTempFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyTempFont.GetHeight(e.Graphics)), CenterAline)
            YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("As On : " & Format(GetServerDateTime(), "dd-MMM-yyyy hh:mm:ss"), MyFont, Brushes.Black, New RectangleF(LeftMarg, YCo_ordinate, 700, MyFont.GetHeight(e.Graphics)), CenterAline)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)

            IsReportHeader = False

        End If

        ' Runs on every page, including the first, after the title. The page number is drawn at
        ' LeftMarg + 660.
        If IsPageHeader = True Then

            If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
            MyTempFont = New System.Drawing.Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString("Page : " & Page, MyFont, Brushes.Black, LeftMarg + 660, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("|Member Type(ID)       |Member's Name                     |Branch                  |Contact Numbers             |Total Fine(Rs.)|", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
            YCo_ordinate += MyFont.GetHeight(e.Graphics)
            IsPageHeader = False
        End If

        'Prepare Actual Report Detail Here
        Call prnObj.StartPrintFrom(LeftMarg + 5, YCo_ordinate)

        While dtRd1.Read

            ' Members whose fine is 0 are skipped entirely. They take no space, add nothing to
            ' SrNo and cannot trigger a page break.
            TotFine = DatabaseLibrary.TotalDueFine(dtRd1.GetString(0), dtRd1.GetInt64(1))
            If TotFine <> 0 Then
                Call prnObj.PrintField(e, Trim(dtRd1.GetString(0)) & "(" & Trim(dtRd1.GetInt64(1)) & ")", 143, 5, AlignEnum.Left, MyFont, Brushes.Black)
                Call prnObj.PrintField(e, dtRd1.GetString(2), 194, 5, AlignEnum.Left, MyFont, Brushes.Black)
                Call prnObj.PrintField(e, dtRd1.GetString(3), 123, 5, AlignEnum.Left, MyFont, Brushes.Black)
                ' The second contact number is added after a comma only when it is not blank. For
                ' example, "12345" and "" print as "12345", while "12345" and "67890" print as
                ' "12345,67890".
                Call prnObj.PrintField(e, Trim(dtRd1.GetString(4)) & IIf(Trim(dtRd1.GetString(5)) = "", "", ",") & Trim(dtRd1.GetString(5)), 170, 5, AlignEnum.Left, MyFont, Brushes.Black)
                Call prnObj.PrintField(e, FormatNum(TotFine, 2), 90, 5, AlignEnum.Right, MyFont, Brushes.Black)
                Call prnObj.NewLine(5)
                SrNo += 1
                TotDueFine += TotFine
                YCo_ordinate = prnObj.CurLine
                ' With a bottom margin of 1000, a current Y of 990 and a line height of 14, 990 +
                ' 14 = 1004 > 1000, so the page ends here. The next call redraws the page header
                ' and continues from the same reader.
                If (YCo_ordinate + HeightOfNextLine) > e.MarginBounds.Bottom Then
                    IsPageHeader = True
                    e.HasMorePages = True
                    YCo_ordinate = e.MarginBounds.Top
                    Page = Page + 1
                    Exit Sub
                End If
            End If
        End While

        ' Reached only after dtRd1.Read returns False, so the footer is drawn once, on the last
        ' page.
        e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)

        If MyTempFont IsNot Nothing Then MyTempFont.Dispose()
        MyTempFont = New System.Drawing.Font("Verdana", 12, FontStyle.Bold, GraphicsUnit.Pixel)
        e.Graphics.DrawString("Total Members         :", MyTempFont, Brushes.Black, LeftMarg, YCo_ordinate)
        ' Shows "NIL" when no member had a fine. Otherwise the count is formatted with no
        ' decimals.
        e.Graphics.DrawString(IIf(SrNo = 0, "NIL", FormatNum(SrNo, 0)), MyTempFont, Brushes.Black, LeftMarg + 150, YCo_ordinate)

        e.Graphics.DrawString("Total Fine :", MyTempFont, Brushes.Black, LeftMarg + 540, YCo_ordinate)
        ' The grand total is right-aligned inside a box 146 units wide that starts at LeftMarg +
        ' 600.
        e.Graphics.DrawString(IIf(TotDueFine = 0, "NIL", FormatNum(TotDueFine, 2)), MyTempFont, Brushes.Black, New RectangleF(LeftMarg + 600, YCo_ordinate, 146, MyTempFont.GetHeight(e.Graphics)), RightAline)

        YCo_ordinate += MyTempFont.GetHeight(e.Graphics)

        e.Graphics.DrawString("===========================================================================", MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(Trim(CommonLibrary.G__COMPANYNAME) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE1) & ", " & Trim(CommonLibrary.G__COMPANYADDRESSLINE2), MyFont, Brushes.Black, LeftMarg, YCo_ordinate)
        YCo_ordinate += MyFont.GetHeight(e.Graphics)
        ' Resetting both flags makes any re-render, such as printing from the preview window, take
        ' the header path again. That re-runs the query and resets the totals and page number.
        IsReportHeader = True
        IsPageHeader = True

        ' With dtRd1 set to Nothing, the next run skips the reader-close step and goes straight to
        ' resetting the connection.
        cmd1 = Nothing
        dtRd1 = Nothing

        MyConnG.Close()

    End Sub

    Private Sub PrintReport()
        IsReportHeader = True
        IsPageHeader = True
        IsReportFooter = False
        IsPageFooter = False

        LeftAline.Alignment = StringAlignment.Near                       'For Smart Reporting Near is same as Left
        CenterAline.Alignment = StringAlignment.Center                   'For Smart Reporting
        RightAline.Alignment = StringAlignment.Far                       'For Smart Reporting

        ' The page width is fixed at 850 hundredths of an inch and the bottom margin at 100. The
        ' left margin, top margin and page length come from the PR_RP4_LM, PR_RP4_TM and PR_RP4_PL
        ' settings.
        PD.DefaultPageSettings.Margins.Left = GetEnvironment("PR_RP4_LM", "**")
        PD.DefaultPageSettings.Margins.Top = GetEnvironment("PR_RP4_TM", "**")
        PD.DefaultPageSettings.Margins.Bottom = 100
        PD.DefaultPageSettings.PaperSize = New Printing.PaperSize("FullPage", 850, GetEnvironment("PR_RP4_PL", "**"))

        PP.Document = PD

        ' When the global preview setting is "Y", the dialog renders the pages for preview.
        ' Otherwise the document goes straight to the printer.
        If Trim(CommonLibrary.G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If

    End Sub

    ''' <summary>
    ''' Enlarges the form to show the setup fields, which are filled from the stored settings. Setup
    ''' stays disabled until Save shrinks the form back.
    ''' </summary>
    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Me.Height = 535
        cmdSetup.Enabled = False
        txtTopMargin.Text = GetEnvironment("PR_RP4_TM", "**")
        txtLeftMargin.Text = GetEnvironment("PR_RP4_LM", "**")
        txtPageLength.Text = GetEnvironment("PR_RP4_PL", "**")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The top margin is capped at 150 and the page length raised to at least 550. For example,
        ' a top margin of "200" becomes 150 and a page length of "400" becomes 550. The left
        ' margin is not limited. The comparisons convert the text to a number implicitly.
        If Trim(txtTopMargin.Text) <> "" AndAlso txtTopMargin.Text > 150 Then
            txtTopMargin.Text = 150
        End If
        If Trim(txtPageLength.Text) <> "" AndAlso txtPageLength.Text < 550 Then
            txtPageLength.Text = 550
        End If

        ' A blank field is not saved, so its previously stored value stays in effect.
        If Trim(txtTopMargin.Text) <> "" Then
            SetEnvironment("PR_RP4_TM", Trim(txtTopMargin.Text), "**", "")
        End If
        If Trim(txtLeftMargin.Text) <> "" Then
            SetEnvironment("PR_RP4_LM", Trim(txtLeftMargin.Text), "**", "")
        End If
        If Trim(txtPageLength.Text) <> "" Then
            SetEnvironment("PR_RP4_PL", Trim(txtPageLength.Text), "**", "")
        End If
        Me.Height = 345
        cmdSetup.Enabled = True

    End Sub

    ''' <summary>
    ''' GetDigit filters keystrokes for an unsigned integer and sets KeyAscii to 0 to reject a key.
    ''' A 0 is then marked handled, so the character never reaches the box. The other two margin
    ''' boxes follow the same pattern.
    ''' </summary>
    Private Sub txtLeftMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftMargin.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtLeftMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtPageLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageLength.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtPageLength.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtTopMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopMargin.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        GetDigit(txtTopMargin.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

End Class
