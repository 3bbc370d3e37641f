Imports System.Data.OleDb
Imports DatabaseLibrary

''' <summary>
''' Bar code labels for a range of accession numbers. Each bar code is drawn from the number itself
''' in Code 39, with the number printed under it; no bar code font is needed.
''' </summary>
Public Class frmAdmitCardPrinting
    Private Perm As New PermissionOnCCC(400)
    Private AccNos As New List(Of Long)
    Private NextLabel As Integer

    ' Sizes are in hundredths of an inch, the unit of the printer's page: labels of 2.6 x 1 inch,
    ' three across an 8.5 inch page. A wide element is three times a narrow one.
    Private Const LabelWidth As Single = 260, LabelHeight As Single = 100
    Private Const Narrow As Single = 1, Wide As Single = 3, BarHeight As Single = 55

    ' The Code 39 characters a number needs, with "*" as the start and stop character. Each has nine
    ' elements, bar and space by turns starting with a bar; "1" marks a wide element.
    Private Const Code39Chars As String = "0123456789*"
    Private ReadOnly Code39Elements() As String = {"000110100", "100100001", "001100001", "101100000", "000110001", "100110000", "001110000", "000100101", "100100100", "001100100", "010010100"}

#Region " Key Press and Validation "
    Private Sub frmAdmitCardPrinting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub frmAdmitCardPrinting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' KeyPreview is on: Esc closes the form and Enter moves on like Tab.
        If KeyAscii = vbKeyEscape Then
            Me.Close()
        ElseIf KeyAscii = vbKeyReturn Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtAccNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFromAccNo.KeyPress, txtToAccNo.KeyPress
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
            MsgBox("You are not authorised to print bar codes.", MsgBoxStyle.Information)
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
        Call PrintReport()
    End Sub
#End Region

#Region " Printing "
    ''' <summary>
    ''' Wide/narrow elements of the bar code of Text ("1" wide), start and stop characters included;
    ''' a narrow space ("0") separates the characters.
    ''' </summary>
    Private Function Code39Pattern(ByVal Text As String) As String
        Dim s As String = ""
        For Each c As Char In "*" & Text & "*"
            s = s & IIf(s = "", "", "0") & Code39Elements(Code39Chars.IndexOf(c))
        Next
        Return s
    End Function

    ''' <summary>
    ''' Draws the bar code of Text centred on CenterX, bars from Top down.
    ''' </summary>
    Private Sub DrawCode39(ByVal g As Graphics, ByVal Text As String, ByVal CenterX As Single, ByVal Top As Single)
        Dim Pattern As String = Code39Pattern(Text)
        Dim TotalWidth, x, w As Single
        For Each c As Char In Pattern
            TotalWidth = TotalWidth + IIf(c = "1"c, Wide, Narrow)
        Next
        x = CenterX - TotalWidth / 2
        For i As Integer = 0 To Pattern.Length - 1
            w = IIf(Pattern(i) = "1"c, Wide, Narrow)
            ' Each character starts with a bar, and its nine elements plus the gap make ten, so
            ' bars are the even places.
            If i Mod 2 = 0 Then g.FillRectangle(Brushes.Black, x, Top, w, BarHeight)
            x = x + w
        Next
    End Sub

    Private Sub PD_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PD.BeginPrint
        ' The preview renders the document once for the screen and again when printed from there.
        NextLabel = 0
    End Sub

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        MatchPrinterUnits(PD, e)
        Dim MyFont As New Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim CenterAline As New StringFormat
        CenterAline.Alignment = StringAlignment.Center
        Dim Columns As Integer = Math.Max(1, e.MarginBounds.Width \ LabelWidth)
        Dim X As Single, Y As Single = e.MarginBounds.Top

        Do While NextLabel < AccNos.Count AndAlso Y + LabelHeight <= e.MarginBounds.Bottom
            For Col As Integer = 0 To Columns - 1
                If NextLabel >= AccNos.Count Then Exit For
                X = e.MarginBounds.Left + Col * LabelWidth
                DrawCode39(e.Graphics, CStr(AccNos(NextLabel)), X + LabelWidth / 2, Y + 10)
                e.Graphics.DrawString(CStr(AccNos(NextLabel)), MyFont, Brushes.Black, New RectangleF(X, Y + BarHeight + 14, LabelWidth, 25), CenterAline)
                NextLabel = NextLabel + 1
            Next
            Y = Y + LabelHeight
        Loop
        e.HasMorePages = NextLabel < AccNos.Count
    End Sub

    Private Sub PrintReport()
        ' An 8.5 x 11 inch page with quarter-inch margins, in hundredths of an inch as the reports.
        PD.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(25, 25, 25, 25)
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
