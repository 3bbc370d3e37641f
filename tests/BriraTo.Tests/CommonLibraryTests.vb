Imports System.Drawing.Printing

''' <summary>
''' These helpers run without the database, so the class has no collection fixture.
''' </summary>
Public Class CommonLibraryTests

    ''' <summary>
    ''' GetDigit takes the current text and the key code ByRef, and clears the code to 0 to reject
    ''' the key. Digits and key code 8 pass. Letters are rejected. A point is rejected in integer
    ''' mode, let through once in float mode, and refused when the text already holds one.
    ''' </summary>
    <Fact>
    Public Sub GetDigitLetsDigitsThroughAndOneDecimalPoint()
        Dim k As Short = AscW("7"c)
        GetDigit("12", k, Mode.Unsignedint)
        Assert.Equal(AscW("7"c), CInt(k))
        ' 8 is the backspace code, which must pass so the user can still delete.
        k = 8
        GetDigit("12", k, Mode.Unsignedint)
        Assert.Equal(8, CInt(k))
        k = AscW("a"c)
        GetDigit("12", k, Mode.UnsignedFloat)
        Assert.Equal(0, CInt(k))
        k = AscW("."c)
        GetDigit("12", k, Mode.Unsignedint)
        Assert.Equal(0, CInt(k))
        k = AscW("."c)
        GetDigit("12", k, Mode.UnsignedFloat)
        Assert.Equal(AscW("."c), CInt(k))
        k = AscW("."c)
        GetDigit("12.5", k, Mode.UnsignedFloat)
        Assert.Equal(0, CInt(k))
    End Sub

    <Fact>
    Public Sub MakeDateConstForDispIsAQuotedDateOnlyLiteral()
        ' The time of day is dropped and the date comes back as a quoted yyyyMMdd literal.
        Dim s As String = MakeDateConstForDisp(New Date(2026, 12, 15, 17, 30, 0), 2)
        Assert.Equal("'20261215'", s)
    End Sub

    <Fact>
    Public Sub EncryptV1RoundTripsAndStaysPlainText()
        ' The inputs include spaces, a date and a single quote.
        For Each t As String In New String() {"a", "Secret Pass 20 chars", "15-Dec-2026", " x'y "}
            Dim enc As String = Encrypt_v1(t)
            Assert.Equal(t, Decrypt_v1(enc))
            ' Encrypting the same text twice gives the same result.
            Assert.Equal(enc, Encrypt_v1(t))
            ' The output has no quote and no outer spaces, so it can go straight into a SQL string
            ' literal and survives trimming.
            Assert.DoesNotContain("'", enc)
            Assert.Equal(Trim(enc), enc)
            Assert.NotEqual(t, enc)
        Next
    End Sub

    <Fact>
    Public Sub PrintReportWrapsFieldsInColumnsAndMovesBelowTheTallestField()
        Using bmp As New Bitmap(800, 600), g As Graphics = Graphics.FromImage(bmp)
            Dim e As New PrintPageEventArgs(g, New Rectangle(0, 0, 800, 600), New Rectangle(0, 0, 800, 600), New PageSettings)
            Dim fnt As New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Pixel)
            Dim line As Single = fnt.GetHeight(g)
            Dim p As New PrintReport
            ' CurLine starts at the 100 given here.
            p.StartPrintFrom(10, 100)
            p.PrintField(e, "short", 200, 5, AlignEnum.Left, fnt, Brushes.Black)
            p.PrintField(e, "a long title that has to wrap over several lines in its narrow box", 60, 5, AlignEnum.Right, fnt, Brushes.Black)
            ' Printing fields leaves CurLine where it was; only NewLine moves it.
            Assert.Equal(100.0F, p.CurLine)
            p.NewLine(5)
            ' The wrapped field takes at least three lines in its 60-wide box, and NewLine moves
            ' below the tallest field plus the gap of 5.
            Assert.True(p.CurLine > 100 + 2 * line + 5, "the next line starts below the wrapped field")
            Dim second As Single = p.CurLine
            p.PrintField(e, "one", 200, 5, AlignEnum.Center, fnt, Brushes.Black)
            p.NewLine(5)
            ' A one-line row moves down by about one line height plus 5, within a margin of 1.
            Assert.InRange(p.CurLine - second, 5.0F + 1, line + 5 + 1)
        End Using
    End Sub
End Class
