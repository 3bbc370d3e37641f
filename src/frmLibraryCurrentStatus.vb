' Shows a snapshot of library holdings when the form loads: for books, magazines and journals it
' counts the catalogue entries and the loans not marked returned, and shows the difference as the
' number available. The Load handler runs six count queries in a fixed order on one open
' connection. It reuses the two fields for every category, so each balance is worked out right
' after its own pair of counts. Enter moves focus as Tab does, and Escape or the cancel button
' closes the form.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class frmLibraryCurrentStatus
    ''' <summary>
    ''' Total for the category being processed; it is overwritten for magazines and then journals
    ''' once the previous balance is shown.
    ''' </summary>
    Dim lngTot As Long
    ''' <summary>
    ''' Outstanding loans for the same category as lngTot.
    ''' </summary>
    Dim lngTotIssued As Long
    Private Sub frmLibraryCurrentStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Declared as Object, so its members bind late; this relies on Option Strict Off.
        Dim MyConnection As Object = New OleDbConnection
        Dim MyCommand As OleDbCommand
        Dim MyDataReader As OleDbDataReader

        MyConnection.ConnectionString = ConString
        MyConnection.Open()
        Try

        MdiParent = MDIParent1

        MyCommand = New OleDbCommand("Select Count(AccessionNo) From L_AccessionRegister ", MyConnection)
        MyDataReader = MyCommand.ExecuteReader()
        ' COUNT yields one row; the IsDBNull check falls back to 0.
        If MyDataReader.Read() Then
            If MyDataReader.IsDBNull(0) Then
                lngTot = 0
            Else
                lngTot = MyDataReader.GetInt32(0)
            End If
        End If
        lblTotBooks.Text = lngTot
        MyDataReader.Close()
        MyCommand = Nothing
        MyDataReader = Nothing

        ' Rows whose IsReturned is NULL are not counted, since a SQL comparison with NULL is never
        ' true.
        MyCommand = New OleDbCommand("Select Count(AccessionNo) From L_IssueReturnRegister Where IsReturned<>'Y' ", MyConnection)
        MyDataReader = MyCommand.ExecuteReader()
        If MyDataReader.Read() Then
            If MyDataReader.IsDBNull(0) Then
                lngTotIssued = 0
            Else
                lngTotIssued = MyDataReader.GetInt32(0)
            End If
        End If
        lblTotIssuedBooks.Text = lngTotIssued
        MyDataReader.Close()
        MyCommand = Nothing
        MyDataReader = Nothing

        ' For example, 120 accessions with 15 unreturned loans shows 105.
        lblBalBooks.Text = lngTot - lngTotIssued

        ' Count(*) counts every row, while the book query counts only non-null AccessionNo values.
        MyCommand = New OleDbCommand("Select Count(*) From L_MagazineFile ", MyConnection)
        MyDataReader = MyCommand.ExecuteReader()
        If MyDataReader.Read() Then
            If MyDataReader.IsDBNull(0) Then
                lngTot = 0
            Else
                lngTot = MyDataReader.GetInt32(0)
            End If
        End If
        lblTotMagazine.Text = lngTot
        MyDataReader.Close()
        MyCommand = Nothing
        MyDataReader = Nothing

        MyCommand = New OleDbCommand("Select Count(*) From L_MagazineIssueReturn Where IsReturned<>'Y' ", MyConnection)
        MyDataReader = MyCommand.ExecuteReader()
        If MyDataReader.Read() Then
            If MyDataReader.IsDBNull(0) Then
                lngTotIssued = 0
            Else
                lngTotIssued = MyDataReader.GetInt32(0)
            End If
        End If
        lblTotIssuedMagazine.Text = lngTotIssued
        MyDataReader.Close()
        MyCommand = Nothing
        MyDataReader = Nothing

        ' This is correct only because the magazine count has just replaced the book total in
        ' lngTot.
        lblBalMagazine.Text = lngTot - lngTotIssued


        MyCommand = New OleDbCommand("Select Count(*) From L_JournalFile ", MyConnection)
        MyDataReader = MyCommand.ExecuteReader()
        If MyDataReader.Read() Then
            If MyDataReader.IsDBNull(0) Then
                lngTot = 0
            Else
                lngTot = MyDataReader.GetInt32(0)
            End If
        End If
        lblTotJournal.Text = lngTot
        MyDataReader.Close()
        MyCommand = Nothing
        MyDataReader = Nothing

        MyCommand = New OleDbCommand("Select Count(*) From L_JournalIssueReturn Where IsReturned<>'Y' ", MyConnection)
        MyDataReader = MyCommand.ExecuteReader()
        If MyDataReader.Read() Then
            If MyDataReader.IsDBNull(0) Then
                lngTotIssued = 0
            Else
                lngTotIssued = MyDataReader.GetInt32(0)
            End If
        End If
        lblTotIssuedJournal.Text = lngTotIssued
        MyDataReader.Close()
        MyCommand = Nothing
        MyDataReader = Nothing

        lblBalJournal.Text = lngTot - lngTotIssued

        Finally
            ' Readers are set to Nothing after each normal close, so this only closes one left
            ' open when a query threw.
            If MyDataReader IsNot Nothing Then MyDataReader.Close()
            MyConnection.Close()
        End Try
    End Sub

    Private Sub frmLibraryCurrentStatus_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' 27 is Escape and 13 is Enter.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 27 Then
            ExitPoint()
        ElseIf KeyAscii = 13 Then
            ' Enter is turned into Tab to advance focus to the next control.
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Shared close path for Escape and the cancel button.
    ''' </summary>
    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub


End Class
