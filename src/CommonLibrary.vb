Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' Session globals, constants and small helpers shared by every screen.
''' </summary>
Public Module CommonLibrary

    Public G__CURRENT_UID As String = ""
    Public G__CURRENT_UNAME As String = ""
    Public G__CUR_DATE As Date
    Public G__ADMIN_LOCK_DATE As Date
    Public G__CUR_DATE_POLICY As String = ""
    Public G__SHOWPRINTPREVIEW As String = ""
    Public G__SHOWCOVERPAGE As String = ""
    Public G__VOUCHER_DATE_POLICY As String = ""
    Public G__VOUCHER_NUMBER_POLICY As String = ""
    Public G__DATABASE_ENV As Byte
    Public G__PRINT_LANG As String = ""
    Public G__COMPANYNAME As String = ""
    Public G__COMPANYADDRESSLINE1 As String = ""
    Public G__COMPANYADDRESSLINE2 As String = ""
    ''' <summary>
    ''' The licence's user count. Nothing gives it a value, so frmUserCreation adds no user.
    ''' </summary>
    Public G__NOOFUSERS As Integer
    Public USEANDTHROW As String = ""
    Public MYQUIT As Byte

    Public Const OPERATION_ADD As Byte = 1
    Public Const OPERATION_MODIFY As Byte = 2
    Public Const OPERATION_DELETE As Byte = 3
    Public Const vbKeyEscape As Short = 27
    Public Const vbKeyReturn As Short = 13

    ''' <summary>
    ''' Key filter modes of GetDigit. Modify is 1, the size that makes getFont use the stored size.
    ''' </summary>
    Public Enum Mode
        Modify = 1
        Unsignedint = 2
        UnsignedFloat = 3
    End Enum

    Public Enum AlignEnum
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum EnumForms As Short
        AccesionEntryForm = 600
    End Enum

    Public Enum FontName As Byte
        BARDO = 1
    End Enum

    Public Enum FontType As Byte
        Writing = 1
    End Enum

    ''' <summary>
    ''' Lets digits and Backspace through; UnsignedFloat also one decimal point. Any other key
    ''' becomes 0.
    ''' </summary>
    Public Sub GetDigit(ByVal Text As String, ByRef KeyAscii As Short, ByVal m As Mode)
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then Exit Sub
        If m = Mode.UnsignedFloat And KeyAscii = 46 And InStr(Text, ".") = 0 Then Exit Sub
        KeyAscii = 0
    End Sub

    ''' <summary>
    ''' Asks to confirm an add, modify or delete (1/2/3); MYQUIT is 1 on Yes, else 0.
    ''' </summary>
    Public Sub ShowQuit(ByVal op As Byte)
        Dim Msg As String
        Select Case op
            Case OPERATION_ADD : Msg = "Do you want to save this record?"
            Case OPERATION_MODIFY : Msg = "Do you want to save the changes?"
            Case OPERATION_DELETE : Msg = "Do you want to delete this record?"
            Case Else : Msg = "Do you want to continue?"
        End Select
        MYQUIT = IIf(MsgBox(Msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes, 1, 0)
    End Sub

    Public Function ProperText(ByVal s As String) As String
        Return Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(LCase(s))
    End Function

    Public Function FormatNum(ByVal value As Object, ByVal decimals As Integer) As String
        Return CDbl(value).ToString("F" & decimals)
    End Function

    Public Sub Send(ByVal keys As String)
        SendKeys.Send(keys)
    End Sub

    Private Const CipherKey As String = "BriraTo-AutoLib"

    ''' <summary>
    ''' Reversible text encoding for passwords and stored dates: each character is mixed with the
    ''' key and its position and written as four hex digits, so the result has no quote or space.
    ''' </summary>
    Public Function Encrypt_v1(ByVal Text As String) As String
        Dim s As New System.Text.StringBuilder
        For i As Integer = 0 To Len(Text) - 1
            s.Append(Hex(AscW(Text(i)) Xor KeyAt(i)).PadLeft(4, "0"c))
        Next
        Return s.ToString
    End Function

    Public Function Decrypt_v1(ByVal Text As String) As String
        Dim s As New System.Text.StringBuilder
        Text = Trim(Text)
        For i As Integer = 0 To Len(Text) \ 4 - 1
            s.Append(ChrW(Convert.ToInt32(Text.Substring(i * 4, 4), 16) Xor KeyAt(i)))
        Next
        Return s.ToString
    End Function

    Private Function KeyAt(ByVal i As Integer) As Integer
        Return (AscW(CipherKey(i Mod CipherKey.Length)) * 7 + i * 13) And &HFFF
    End Function

    ''' <summary>
    ''' A quoted date literal for SQL text, date only, in the dialect of env (1 Access, 2 SQL Server).
    ''' </summary>
    Public Function MakeDateConstForDisp(ByVal d As Date, ByVal env As Integer) As String
        If env = 1 Then Return "#" & d.ToString("MM\/dd\/yyyy", Globalization.CultureInfo.InvariantCulture) & "#"
        Return "'" & d.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "'"
    End Function

    Public Function GetImageFromRawdata(ByVal data As Object) As Image
        Using ms As New MemoryStream(CType(data, Byte()))
            Using img As Image = Image.FromStream(ms)
                Return New Bitmap(img)
            End Using
        End Using
    End Function

    Public Function GetRawdataOfImage(ByVal path As String) As Byte()
        Return File.ReadAllBytes(path)
    End Function

    ''' <summary>
    ''' Makes current, and visible, the first data row whose cell in column col starts with text.
    ''' </summary>
    Public Sub MSHGridFind(ByVal grid As Object, ByVal text As String, ByVal col As Integer)
        If Trim(text) = "" Then Exit Sub
        For r As Integer = 1 To grid.Rows - 1
            If UCase(grid.TextMatrix(r, col)).StartsWith(UCase(Trim(text))) Then
                grid.Row = r
                grid.TopRow = r
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Up and Down move the current row within the data rows; other keys are ignored.
    ''' </summary>
    Public Sub MoveUpDown(ByVal grid As Object, ByVal keyCode As Integer)
        If keyCode = Keys.Up And grid.Row > 1 Then
            grid.Row = grid.Row - 1
        ElseIf keyCode = Keys.Down And grid.Row < grid.Rows - 1 Then
            grid.Row = grid.Row + 1
        Else
            Exit Sub
        End If
        If grid.Row < grid.TopRow Then grid.TopRow = grid.Row
    End Sub

    ''' <summary>
    ''' Under Mono a printer page draws text in points but lines in hundredths of an inch; drawing
    ''' the page in points, scaled to hundredths, puts both in one unit. The preview needs nothing.
    ''' </summary>
    Public Sub MatchPrinterUnits(ByVal Doc As PrintDocument, ByVal e As PrintPageEventArgs)
        If Doc.PrintController.IsPreview Then Exit Sub
        e.Graphics.PageUnit = GraphicsUnit.Point
        e.Graphics.Transform = New Drawing2D.Matrix(0.72, 0, 0, 0.72, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes a report line by line: each field is drawn, wrapped, in its own column box, and the
    ''' next field starts after width + gap. NewLine goes below the tallest field of the line.
    ''' </summary>
    Public Class PrintReport
        Private StartX, X, Y, Bottom As Single

        Public Sub StartPrintFrom(ByVal Left As Single, ByVal Top As Single)
            StartX = Left : X = Left : Y = Top : Bottom = Top
        End Sub

        Public Sub PrintField(ByVal e As PrintPageEventArgs, ByVal Value As Object, ByVal Width As Single, ByVal Gap As Single, ByVal Align As AlignEnum, ByVal Fnt As Font, ByVal Brush As Brush)
            Dim sf As New StringFormat
            If Align = AlignEnum.Center Then
                sf.Alignment = StringAlignment.Center
            ElseIf Align = AlignEnum.Right Then
                sf.Alignment = StringAlignment.Far
            End If
            Dim Text As String = CStr(Value)
            Dim h As Single = e.Graphics.MeasureString(Text, Fnt, CInt(Width), sf).Height
            e.Graphics.DrawString(Text, Fnt, Brush, New RectangleF(X, Y, Width, h), sf)
            If Y + h > Bottom Then Bottom = Y + h
            X += Width + Gap
        End Sub

        Public Sub NewLine(ByVal Gap As Single)
            Y = Bottom + Gap : X = StartX : Bottom = Y
        End Sub

        Public ReadOnly Property CurLine() As Single
            Get
                Return Y
            End Get
        End Property
    End Class
End Module
