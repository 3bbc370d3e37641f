''' <summary>
''' Journal list (service 1040): the magazine list over L_JournalFile.
''' </summary>
Public Class frmJournalList
    Inherits frmMagazineList

    ''' <summary>
    ''' Set before Load runs, so the inherited Load and export read L_JournalFile under service
    ''' 1040, and headings say Journals.
    ''' </summary>
    Public Sub New()
        ServiceNo = 1040
        FileTable = "L_JournalFile"
        Kind = "Journals"
        Name = "frmJournalList"
        Text = "Journal List"
        Label1.Text = "List of Journals"
        TabPage1.Text = Label1.Text
    End Sub

    ''' <summary>
    ''' Journal loans fill the inherited Status column.
    ''' </summary>
    Protected Overrides Function IsCopyIssued(ByVal Title As String, ByVal PublishDate As Date, ByVal CopyID As Integer, ByRef MType As String, ByRef MID As Long) As Boolean
        Return IsJournalIssued(Title, PublishDate, CopyID, MType, MID)
    End Function
End Class
