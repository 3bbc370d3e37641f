Imports System.Data.OleDb
''' <summary>
''' Shared parts of the books, magazines, newspapers and journals lists. Each is sent to MS Excel
''' as frmMemberList sends the members: title in row 1, criteria in row 2, captions in row 3, one
''' row an item from row 4, and the total just below the last item.
''' </summary>
Module ModuleListLibrary

    Sub ExcelListHead(ByVal objExcel As Excel.Application, ByVal Title As String, ByVal Criteria As String, ByVal Captions() As String, ByVal Widths() As Integer)
        Dim LastCol As String = Chr(64 + Captions.Length)
        objExcel.Caption = Title
        objExcel.Workbooks.Add()

        objExcel.Cells.Range("A1:" & LastCol & "1").Merge()
        objExcel.Cells.Range("A1").Value = Title
        objExcel.Cells.Range("A1:" & LastCol & "1").Font.Size = 16
        objExcel.Cells.Range("A1:" & LastCol & "1").Font.Bold = True
        objExcel.Cells.Range("A1:" & LastCol & "1").HorizontalAlignment = 3

        objExcel.Cells.Range("A2:" & LastCol & "2").Merge()
        objExcel.Cells.Range("A2").Value = Criteria
        objExcel.Cells.Range("A2:" & LastCol & "2").Font.Size = 12
        objExcel.Cells.Range("A2:" & LastCol & "2").HorizontalAlignment = 3

        For i As Integer = 0 To Captions.Length - 1
            objExcel.Cells.Range(Chr(65 + i) & "3").Value = Captions(i)
            objExcel.Cells.Range(Chr(65 + i) & "3").ColumnWidth = Widths(i)
        Next
        objExcel.Cells.Range("A3:" & LastCol & "3").Font.Bold = True
    End Sub

    Sub ExcelListRow(ByVal objExcel As Excel.Application, ByVal Row As Long, ByVal ParamArray Values() As Object)
        For i As Integer = 0 To Values.Length - 1
            objExcel.Cells.Range(Chr(65 + i) & Trim(CStr(Row))).Value = Values(i)
        Next
    End Sub

    ''' <summary>
    ''' Row is one past the last item row, so Row - 4 items were written. Shows Excel at the end.
    ''' </summary>
    Sub ExcelListTotal(ByVal objExcel As Excel.Application, ByVal LastCol As String, ByVal Row As Long, ByVal TotalCol As String, ByVal Caption As String)
        objExcel.Cells.Range("A3:" & LastCol & Trim(CStr(Row - 1))).Borders.LineStyle = 1
        objExcel.Cells.Range("A3:" & LastCol & Trim(CStr(Row - 1))).Font.Size = 10
        objExcel.Cells.Range(TotalCol & Trim(CStr(Row))).Value = Caption & " : " & Trim(CStr(Row - 4))
        objExcel.Cells.Range(TotalCol & Trim(CStr(Row))).Font.Bold = True
        objExcel.Cells.Range(TotalCol & Trim(CStr(Row))).Font.Size = 10
        objExcel.Visible = True
    End Sub

    ''' <summary>
    ''' Adds one text filter to the command and its words to the criteria line: the exact value, or
    ''' with Advance Search any value containing it (CharIndex). The parameter is added together
    ''' with its "?", so the order always matches.
    ''' </summary>
    Sub AddListFilter(ByVal Cmd As OleDbCommand, ByRef Criteria As String, ByVal Field As String, ByVal Caption As String, ByVal Value As String, ByVal Contains As Boolean)
        If Trim(Value) = "" Then Exit Sub
        If Contains Then
            Cmd.CommandText = Cmd.CommandText & " And CharIndex(?," & Field & ")>0 "
            Criteria = Criteria & " " & Caption & " containing the word " & Trim(Value)
        Else
            Cmd.CommandText = Cmd.CommandText & " And " & Field & "=? "
            Criteria = Criteria & " " & Caption & " " & Trim(Value)
        End If
        Cmd.Parameters.Add(New OleDbParameter("@" & Field, Trim(Value)))
    End Sub

    ''' <summary>
    ''' Publish date range of the magazines, journals and newspapers lists; an unticked date
    ''' picker sets no limit.
    ''' </summary>
    Sub AddListDateFilter(ByVal Cmd As OleDbCommand, ByRef Criteria As String, ByVal dtFrom As DateTimePicker, ByVal dtTo As DateTimePicker)
        If dtFrom.Checked Then
            Cmd.CommandText = Cmd.CommandText & " And PublishDate>=? "
            Cmd.Parameters.Add(New OleDbParameter("@PublishDateFrom", dtFrom.Value.Date))
            Criteria = Criteria & " published from " & Format(dtFrom.Value, "dd-MMM-yyyy")
        End If
        If dtTo.Checked Then
            Cmd.CommandText = Cmd.CommandText & " And PublishDate<? "
            Cmd.Parameters.Add(New OleDbParameter("@PublishDateTo", dtTo.Value.Date.AddDays(1)))
            Criteria = Criteria & " published till " & Format(dtTo.Value, "dd-MMM-yyyy")
        End If
    End Sub

    ''' <summary>
    ''' Status text of a magazine, journal or newspaper copy, worded as getBookStatus words a book's.
    ''' </summary>
    Function IssueStatus(ByVal Issued As Boolean, ByVal MType As String, ByVal MID As Long) As String
        If Not Issued Then Return "Available"
        Return "Issued to : [" & Trim(MType) & "] " & Trim(GetMemberNameToID(MType, MID)) & " (" & MID & ")"
    End Function
End Module
