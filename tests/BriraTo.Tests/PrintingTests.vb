Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection

''' <summary>
''' Bar code labels, spine labels and library cards, printed through the forms' own Print buttons
''' onto bitmaps (one pixel per hundredth of an inch), in the started program.
''' </summary>
<Collection("db")>
Public Class PrintingTests
    Public Sub New(ByVal db As DbFixture)
        DbFixture.StartProgram()
        ' Sets the current user to ADMIN. "N" sends printing straight to the PrintController
        ' instead of a preview.
        G__CURRENT_UID = "ADMIN"
        G__SHOWPRINTPREVIEW = "N"
    End Sub

    ''' <summary>
    ''' Collects printed pages as bitmaps, one new white 850 x 1100 bitmap per page. At one pixel
    ''' per hundredth of an inch that is 8.5 x 11 inches. The order of the list is the order of the
    ''' pages.
    ''' </summary>
    Private Class BitmapPrinter
        Inherits PrintController
        Public ReadOnly Pages As New List(Of Bitmap)
        Public Overrides ReadOnly Property IsPreview As Boolean
            Get
                Return True
            End Get
        End Property
        Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
            Pages.Add(New Bitmap(850, 1100))
            Dim g As Graphics = Graphics.FromImage(Pages.Last)
            g.Clear(Color.White)
            Return g
        End Function
    End Class

    Private Shared Function Dark(ByVal b As Bitmap, ByVal x As Integer, ByVal y As Integer) As Boolean
        ' A brightness under 0.5 counts as ink, so grey antialiased edges are split at the
        ' midpoint.
        Return b.GetPixel(x, y).GetBrightness < 0.5
    End Function

    ''' <summary>Wide (1) and narrow (0) bars and spaces met along row y from x0 to x1.</summary>
    Private Shared Function ReadBars(ByVal b As Bitmap, ByVal y As Integer, ByVal x0 As Integer, ByVal x1 As Integer) As String
        Dim s As String = "", Start As Integer = x0, Last As Integer = x1
        While Not Dark(b, Start, y) : Start += 1 : End While
        While Not Dark(b, Last, y) : Last -= 1 : End While
        For x As Integer = Start + 1 To Last + 1
            If x > Last OrElse Dark(b, x, y) <> Dark(b, x - 1, y) Then
                s &= IIf(x - Start > 1, "1", "0")
                Start = x
            End If
        Next
        Return s
    End Function

    <Fact>
    Public Sub BarCodeLabelsCarryTheCode39OfEachNumber()
        ' Two consecutive accession numbers give two labels on the first row of the page.
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title) Values(10101,'T10-A'),(10102,'T10-B')")
        Dim p As New BitmapPrinter
        Dim f As New frmAdmitCardPrinting
        ShowChild(f)
        f.txtFromAccNo.Text = "10101" : f.txtToAccNo.Text = "10102"
        f.PD.PrintController = p
        f.cmdPrint.PerformClick()
        f.Close()

        ' Code 39: nine elements a character, "1" wide; * starts and stops, a narrow gap between.
        Dim Code As New Dictionary(Of Char, String) From {{"*"c, "010010100"}, {"0"c, "000110100"}, {"1"c, "100100001"}, {"2"c, "001100001"}}
        Assert.Equal(1, p.Pages.Count)
        ' Joining with "0" puts the narrow gap between characters. The x ranges cover the first
        ' and second labels on row 60.
        Assert.Equal(String.Join("0", "*10101*".Select(Function(c) Code(c))), ReadBars(p.Pages(0), 60, 26, 284))
        Assert.Equal(String.Join("0", "*10102*".Select(Function(c) Code(c))), ReadBars(p.Pages(0), 60, 286, 544))
    End Sub

    <Fact>
    Public Sub BarCodesRefuseAWrongRangeAndARangeWithoutBooks()
        ' One printer is shared by both attempts, so an empty Pages list proves that neither
        ' attempt printed.
        Dim p As New BitmapPrinter
        Using box As New MsgBoxCatcher(DialogResult.OK)
            ' The first pair has From above To. The second range holds no accession rows.
            For Each t As String() In New String()() {New String() {"10105", "10104"}, New String() {"10990", "10999"}}
                Dim f As New frmAdmitCardPrinting
                ShowChild(f)
                f.PD.PrintController = p
                f.txtFromAccNo.Text = t(0) : f.txtToAccNo.Text = t(1)
                f.cmdPrint.PerformClick()
                f.Dispose()
            Next
            Assert.Equal("Wrong range of accession numbers. | No book in this range of accession numbers.", box.All)
        End Using
        Assert.Empty(p.Pages)
    End Sub

    <Fact>
    Public Sub SpineLabelsFollowTheSavedLayoutAndThePrintLanguageSymbols()
        DbFixture.Sql("Insert Into L_Language (PrintLanguage,FontFace,FontSize) Values('T10R','DejaVu Serif',14)")
        ' The map turns "1" into "I" and "." into "-", so "1.1" in T10R reads "I-I".
        DbFixture.Sql("Insert Into P_SymbleMap (PrintLanguage,EnglishSymble,LanguageSymble) Values('T10R','1','I'),('T10R','.','-')")
        DbFixture.Sql("Insert Into L_AccessionRegister (AccessionNo,Title,ClassNo,BookNo,PrnLang) Values(10111,'T10-C','891.4','T12','English'),(10112,'T10-D','1.1','A1','T10R'),(10113,'T10-E','','','English')")
        Dim p As New BitmapPrinter
        Dim f As New frmSignPrint
        ShowChild(f)
        f.cmdSetup.PerformClick()
        f.txtLeftMargin.Text = "40" : f.txtTopMargin.Text = "30" : f.txtLabelWidth.Text = "20" : f.txtLabelHeight.Text = "200"
        ' A width of 20 is saved as 50, which the assert on the next line shows.
        f.cmdSave.PerformClick()
        Assert.Equal("50", GetPrintSetupEnvironment("LabelWidth", "SpineLabel"))
        Assert.Equal("I-I", f.GetType().GetMethod("LangText", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {"1.1", "T10R"}))

        ' 10113 has an empty class and book number but still gets a label, so three labels are
        ' printed.
        f.txtFromAccNo.Text = "10111" : f.txtToAccNo.Text = "10113"
        f.PD.PrintController = p
        f.cmdPrint.PerformClick()
        f.Close()
        ' Three labels of 50 x 200 side by side from (40, 30): their edges, and nothing beyond.
        Assert.Equal(1, p.Pages.Count)
        ' Three labels 50 wide from left 40 have edges at 40, 90, 140 and 190. y 150 lies inside
        ' the 30 to 230 band.
        For Each x As Integer In {40, 90, 140, 190}
            Assert.True(Dark(p.Pages(0), x, 150), "edge at " & x)
        Next
        Assert.True(Dark(p.Pages(0), 65, 230))
        ' x 240 is past the third label, so a fourth label would show here.
        Assert.False(Dark(p.Pages(0), 240, 150))
    End Sub

    <Fact>
    Public Sub LibraryCardsShowTheMembersOfTheTypeAndTheirPhotos()
        DbFixture.Sql("Insert Into L_MemberType (MemberType) Values('T10T')")
        ' 10123 is of type T10U, so the range 10121-10123 yields only two T10T cards.
        DbFixture.Sql("Insert Into L_Members (MemberID,MemberType,MemberName,FatherName,Branch) Values(10121,'T10T','Asha','Ram','Civil'),(10122,'T10T','Bimal','Hari','Mech'),(10123,'T10U','Other','X','Y')")
        ' A solid red 40 x 50 PNG is stored only for 10121.
        Using Photo As New Bitmap(40, 50), ms As New MemoryStream
            Graphics.FromImage(Photo).Clear(Color.Red)
            Photo.Save(ms, Imaging.ImageFormat.Png)
            DbFixture.Sql("Insert Into P_Photograph (MemberID,MemberType,PassportPhoto) Values(10121,'T10T',?)", ms.ToArray)
        End Using
        Dim p As New BitmapPrinter
        Dim f As New frmCardPrinting
        ShowChild(f)
        f.cmbMemberType.Text = "T10T"
        f.txtFromID.Text = "10121" : f.txtToID.Text = "10123"
        f.PD.PrintController = p
        f.cmdPrint.PerformClick()
        f.Close()

        ' Two cards (the third ID is of another type): a red photo on the first only, text on both.
        Assert.Equal(1, p.Pages.Count)
        Dim Page As Bitmap = p.Pages(0)
        ' Cards are 362 pixels apart. The same point on the second card is white because 10122 has
        ' no photo.
        Assert.Equal(Color.Red.ToArgb, Page.GetPixel(77, 131).ToArgb)
        Assert.Equal(Color.White.ToArgb, Page.GetPixel(77 + 362, 131).ToArgb)
        For Each x As Integer In {25, 25 + 362}
            ' The name text must ink at least one pixel on row 91 within 150 pixels starting at x
            ' + 165 on each card.
            Assert.True(Enumerable.Range(x + 165, 150).Any(Function(i) Dark(Page, i, 91)), "name on card at " & x)
        Next
        Assert.False(Dark(Page, 25, 300))
    End Sub
End Class
