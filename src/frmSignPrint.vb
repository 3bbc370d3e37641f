Imports System.Data.OleDb
Imports DatabaseLibrary

''' <summary>
''' Spine labels for a range of accession numbers: class number, book number and accession number,
''' in the book's print language with that language's symbols. The label layout is kept in
''' P_PrintSetupEnvironment under SetupFor "SpineLabel".
''' </summary>
Public Class frmSignPrint
    Private Perm As New PermissionOnCCC(600)
    Private AccNos As New List(Of Long)
    Private NextLabel As Integer
    Private LabelWidth, LabelHeight As Single
    Private Symbols As New Dictionary(Of String, String)
    Private Const SetupFor As String = "SpineLabel"

#Region " Key Press and Validation "
    Private Sub frmSignPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub frmSignPrint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' KeyPreview is on: Esc closes the form and Enter moves on like Tab.
        If KeyAscii = vbKeyEscape Then
            Me.Close()
        ElseIf KeyAscii = vbKeyReturn Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFromAccNo.KeyPress, txtToAccNo.KeyPress, txtTopMargin.KeyPress, txtLeftMargin.KeyPress, txtLabelWidth.KeyPress, txtLabelHeight.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        GetDigit(sender.Text, KeyAscii, Mode.Unsignedint)
        If KeyAscii = 0 Then e.Handled = True
    End Sub
#End Region

#Region " Button Click "
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print spine labels.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Trim(txtFromAccNo.Text) = "" Or Trim(txtToAccNo.Text) = "" OrElse Val(txtFromAccNo.Text) > Val(txtToAccNo.Text) Then
            MsgBox("Wrong range of accession numbers.", MsgBoxStyle.Critical)
            txtFromAccNo.Focus()
            Exit Sub
        End If

        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        Dim cmd As New OleDbCommand("Select AccessionNo From L_AccessionRegister Where AccessionNo>=? And AccessionNo<=? Order By AccessionNo", Con)
        cmd.Parameters.AddWithValue("?", CLng(txtFromAccNo.Text))
        cmd.Parameters.AddWithValue("?", CLng(txtToAccNo.Text))
        Dim dtRd As OleDbDataReader = cmd.ExecuteReader
        AccNos.Clear()
        While dtRd.Read
            AccNos.Add(dtRd.GetInt64(0))
        End While
        dtRd.Close()
        Con.Close()

        If AccNos.Count = 0 Then
            MsgBox("No book in this range of accession numbers.", MsgBoxStyle.Information)
            txtFromAccNo.Focus()
            Exit Sub
        End If
        ' Symbol maps are read afresh for each print.
        Symbols.Clear()
        Call PrintReport()
    End Sub

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        ' The taller form uncovers the label setting group below the buttons.
        Me.Height = 390
        cmdSetup.Enabled = False
        txtLeftMargin.Text = GetPrintSetupEnvironment("LeftMargin", SetupFor)
        txtTopMargin.Text = GetPrintSetupEnvironment("TopMargin", SetupFor)
        txtLabelWidth.Text = GetPrintSetupEnvironment("LabelWidth", SetupFor)
        txtLabelHeight.Text = GetPrintSetupEnvironment("LabelHeight", SetupFor)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' A label is at least half an inch each way; a blank box leaves its setting unchanged.
        If Trim(txtLabelWidth.Text) <> "" AndAlso Val(txtLabelWidth.Text) < 50 Then txtLabelWidth.Text = 50
        If Trim(txtLabelHeight.Text) <> "" AndAlso Val(txtLabelHeight.Text) < 50 Then txtLabelHeight.Text = 50
        If Trim(txtLeftMargin.Text) <> "" Then SetPrintSetupEnvironment("LeftMargin", Trim(txtLeftMargin.Text), SetupFor)
        If Trim(txtTopMargin.Text) <> "" Then SetPrintSetupEnvironment("TopMargin", Trim(txtTopMargin.Text), SetupFor)
        If Trim(txtLabelWidth.Text) <> "" Then SetPrintSetupEnvironment("LabelWidth", Trim(txtLabelWidth.Text), SetupFor)
        If Trim(txtLabelHeight.Text) <> "" Then SetPrintSetupEnvironment("LabelHeight", Trim(txtLabelHeight.Text), SetupFor)
        Me.Height = 200
        cmdSetup.Enabled = True
    End Sub
#End Region

#Region " Printing "
    ''' <summary>
    ''' Text with each character replaced by the print language's symbol for it from P_SymbleMap;
    ''' a character with no symbol stays as it is.
    ''' </summary>
    Private Function LangText(ByVal Text As String, ByVal Lang As String) As String
        Dim s As String = "", k As String
        For Each c As Char In Text
            k = Lang & vbTab & c
            If Not Symbols.ContainsKey(k) Then Symbols(k) = getSymble(Lang, c)
            s = s & IIf(Symbols(k) = "", c, Symbols(k))
        Next
        Return s
    End Function

    Private Sub PD_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PD.BeginPrint
        ' The preview renders the document once for the screen and again when printed from there.
        NextLabel = 0
    End Sub

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        MatchPrinterUnits(PD, e)
        Dim CenterAline As New StringFormat
        CenterAline.Alignment = StringAlignment.Center
        Dim Columns As Integer = Math.Max(1, e.MarginBounds.Width \ LabelWidth)
        Dim X, LineY As Single, Y As Single = e.MarginBounds.Top
        Dim Lang As String, Fnt As Font, AccNo As Long

        ' At least one row goes on each page, so a label taller than the page cannot stall the job.
        Do While NextLabel < AccNos.Count AndAlso (Y = e.MarginBounds.Top OrElse Y + LabelHeight <= e.MarginBounds.Bottom)
            For Col As Integer = 0 To Columns - 1
                If NextLabel >= AccNos.Count Then Exit For
                AccNo = AccNos(NextLabel)
                X = e.MarginBounds.Left + Col * LabelWidth
                Lang = getPrintLang(AccNo)
                Fnt = getFont(Lang, 1, True)
                e.Graphics.DrawRectangle(Pens.Black, X, Y, LabelWidth, LabelHeight)
                LineY = Y + 8
                For Each Line As String In New String() {getClassNo(AccNo), getBookNo(AccNo), CStr(AccNo)}
                    e.Graphics.DrawString(LangText(Line, Lang), Fnt, Brushes.Black, New RectangleF(X, LineY, LabelWidth, Fnt.GetHeight(e.Graphics)), CenterAline)
                    LineY = LineY + Fnt.GetHeight(e.Graphics) + 4
                Next
                NextLabel = NextLabel + 1
            Next
            Y = Y + LabelHeight
        Loop
        e.HasMorePages = NextLabel < AccNos.Count
    End Sub

    Private Sub PrintReport()
        ' The layout is in hundredths of an inch, on an 8.5 x 11 inch page.
        LabelWidth = Val(GetPrintSetupEnvironment("LabelWidth", SetupFor))
        LabelHeight = Val(GetPrintSetupEnvironment("LabelHeight", SetupFor))
        PD.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(Val(GetPrintSetupEnvironment("LeftMargin", SetupFor)), 25, Val(GetPrintSetupEnvironment("TopMargin", SetupFor)), 25)
        PD.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("FullPage", 850, 1100)
        PP.Document = PD
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            PP.ShowDialog()
        Else
            PP.Document.Print()
        End If
    End Sub
#End Region

End Class
