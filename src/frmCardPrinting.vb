Imports System.Data.OleDb
Imports DatabaseLibrary

''' <summary>
''' Library cards for the members of one type within a range of member IDs: name, type and ID,
''' father's name, branch and the photograph kept in P_Photograph.
''' </summary>
Public Class frmCardPrinting
    Private Perm As New PermissionOnCCC(1050)
    ' Each member is {MemberID, MemberName, FatherName, Branch}.
    Private Members As New List(Of String())
    Private NextCard As Integer

    ' Sizes are in hundredths of an inch: cards of 3.375 x 2.125 inch, two across and four down.
    Private Const CardWidth As Single = 337, CardHeight As Single = 212, CardGap As Single = 25

#Region " Form Load, Key Press and Validation "
    Private Sub frmCardPrinting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        Me.MdiParent = MDIParent1
        Dim cmd As New OleDbCommand("Select MemberType From L_MemberType", Con)
        Dim dtRd As OleDbDataReader = cmd.ExecuteReader
        ' Mono raises Load again inside the MdiParent assignment above, so the list is filled afresh.
        cmbMemberType.Items.Clear()
        While dtRd.Read
            cmbMemberType.Items.Add(Trim(dtRd.GetString(0)))
        End While
        dtRd.Close()
        Con.Close()
        ' As the siblings: the first type, then the default type when it is one of the list.
        If cmbMemberType.Items.Count > 0 Then cmbMemberType.Text = cmbMemberType.Items(0)
        cmbMemberType.Text = G__tmpMemberType
    End Sub

    Private Sub frmCardPrinting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' KeyPreview is on: Esc closes the form and Enter moves on like Tab.
        If KeyAscii = vbKeyEscape Then
            Me.Close()
        ElseIf KeyAscii = vbKeyReturn Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmCardPrinting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+F in an ID box opens the member picker, as in the other member screens.
        If e.KeyCode = Keys.F And e.Modifiers = Keys.Control Then
            If Me.ActiveControl Is txtFromID Then ShowFindAndSetMemberID(txtFromID, cmbMemberType.Text)
            If Me.ActiveControl Is txtToID Then ShowFindAndSetMemberID(txtToID, cmbMemberType.Text)
        End If
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFromID.KeyPress, txtToID.KeyPress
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
            MsgBox("You are not authorised to print library cards.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Trim(cmbMemberType.Text) = "" Or Trim(txtFromID.Text) = "" Or Trim(txtToID.Text) = "" OrElse Val(txtFromID.Text) > Val(txtToID.Text) Then
            MsgBox("Wrong member type or range of member IDs.", MsgBoxStyle.Critical)
            txtFromID.Focus()
            Exit Sub
        End If

        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        Dim cmd As New OleDbCommand("Select MemberID,MemberName,FatherName,Branch From L_Members Where MemberType=? And MemberID>=? And MemberID<=? Order By MemberID", Con)
        cmd.Parameters.AddWithValue("?", Trim(cmbMemberType.Text))
        cmd.Parameters.AddWithValue("?", CLng(txtFromID.Text))
        cmd.Parameters.AddWithValue("?", CLng(txtToID.Text))
        Dim dtRd As OleDbDataReader = cmd.ExecuteReader
        Members.Clear()
        While dtRd.Read
            Members.Add(New String() {dtRd.GetInt64(0), Trim(dtRd.GetString(1)), Trim(dtRd.GetString(2)), Trim(dtRd.GetString(3))})
        End While
        dtRd.Close()
        Con.Close()

        If Members.Count = 0 Then
            MsgBox("No member of this type in this range of member IDs.", MsgBoxStyle.Information)
            txtFromID.Focus()
            Exit Sub
        End If
        Call PrintReport()
    End Sub
#End Region

#Region " Printing "
    ''' <summary>
    ''' The member's passport-size photo, else the stamp-size one; Nothing when there is neither.
    ''' </summary>
    Private Function GetPhoto(ByVal MemberType As String, ByVal MemberID As Long) As Image
        Dim Con As Object = New OleDbConnection
        Con.ConnectionString = ConString
        Con.Open()
        Dim cmd As New OleDbCommand("Select PassportPhoto,StampPhoto From P_Photograph Where MemberID=? And MemberType=? ", Con)
        cmd.Parameters.AddWithValue("?", MemberID)
        cmd.Parameters.AddWithValue("?", Trim(MemberType))
        Dim dtRd As OleDbDataReader = cmd.ExecuteReader
        GetPhoto = Nothing
        If dtRd.Read Then
            Try
                If Not IsDBNull(dtRd.Item("PassportPhoto")) Then
                    GetPhoto = GetImageFromRawdata(dtRd.Item("PassportPhoto"))
                ElseIf Not IsDBNull(dtRd.Item("StampPhoto")) Then
                    GetPhoto = GetImageFromRawdata(dtRd.Item("StampPhoto"))
                End If
            Catch ex As Exception
                ' Data that is not a picture leaves the photo box empty.
            End Try
        End If
        dtRd.Close()
        Con.Close()
    End Function

    Private Sub PD_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PD.BeginPrint
        ' The preview renders the document once for the screen and again when printed from there.
        NextCard = 0
    End Sub

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        MatchPrinterUnits(PD, e)
        Dim MyFont As New Font("Verdana", 12, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim BoldFont As New Font("Verdana", 14, FontStyle.Bold, GraphicsUnit.Pixel)
        Dim CenterAline As New StringFormat, LeftAline As New StringFormat
        CenterAline.Alignment = StringAlignment.Center
        Dim X, LineY As Single, Y As Single = e.MarginBounds.Top
        Dim Photo As Image, Scale As Single
        Dim Member() As String

        Do While NextCard < Members.Count AndAlso Y + CardHeight <= e.MarginBounds.Bottom
            For Col As Integer = 0 To 1
                If NextCard >= Members.Count Then Exit For
                Member = Members(NextCard)
                X = e.MarginBounds.Left + Col * (CardWidth + CardGap)
                e.Graphics.DrawRectangle(Pens.Black, X, Y, CardWidth, CardHeight)
                e.Graphics.DrawString(Trim(G__COMPANYNAME), MyFont, Brushes.Black, New RectangleF(X, Y + 5, CardWidth, 16), CenterAline)
                e.Graphics.DrawString("LIBRARY CARD", BoldFont, Brushes.Black, New RectangleF(X, Y + 22, CardWidth, 18), CenterAline)
                e.Graphics.DrawLine(Pens.Black, X, Y + 44, X + CardWidth, Y + 44)

                ' The photo keeps its shape inside an 85 x 105 box.
                e.Graphics.DrawRectangle(Pens.Black, X + 10, Y + 54, 85, 105)
                Photo = GetPhoto(cmbMemberType.Text, Member(0))
                If Photo IsNot Nothing Then
                    Scale = Math.Min(85 / Photo.Width, 105 / Photo.Height)
                    e.Graphics.DrawImage(Photo, X + 10 + (85 - Photo.Width * Scale) / 2, Y + 54 + (105 - Photo.Height * Scale) / 2, Photo.Width * Scale, Photo.Height * Scale)
                End If

                LineY = Y + 58
                For Each Field As String() In New String()() {New String() {"Name", Member(1)}, New String() {"Type/ID", Trim(cmbMemberType.Text) & " / " & Member(0)}, New String() {"Father", Member(2)}, New String() {"Branch", Member(3)}}
                    e.Graphics.DrawString(Field(0), MyFont, Brushes.Black, New RectangleF(X + 105, LineY, 60, 16), LeftAline)
                    e.Graphics.DrawString(": " & Field(1), MyFont, Brushes.Black, New RectangleF(X + 165, LineY, CardWidth - 170, 26), LeftAline)
                    LineY = LineY + 26
                Next
                NextCard = NextCard + 1
            Next
            Y = Y + CardHeight + CardGap
        Loop
        e.HasMorePages = NextCard < Members.Count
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
