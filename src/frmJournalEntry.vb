''' <summary>
''' Journal entry (service 630): the magazine entry form over L_JournalFile.
''' </summary>
Public Class frmJournalEntry
    Inherits frmMagazineEntry

    ''' <summary>
    ''' These are set before Load runs, so the inherited Load, its queries and its permission check
    ''' use service 630 and L_JournalFile instead of the magazine defaults.
    ''' </summary>
    Public Sub New()
        ServiceNo = 630
        FileTable = "L_JournalFile"
        Kind = "Journal"
        Name = "frmJournalEntry"
        Text = "Journal Entry Form"
        lblTitle.Text = Text
        Label2.Text = "Journal Title *"
        chkReference.Text = "&Reference Journal"
    End Sub

    Protected Overrides Function IsCopyIssued() As Boolean
        Return IsJournalIssued(cmbTitle.Text, dtPublishDate.Value.Date, Integer.Parse(txtCopyID.Text))
    End Function

    ''' <summary>
    ''' Called once a save has closed this form; 1 is the new-entry operation.
    ''' </summary>
    Protected Overrides Sub ShowNewForm()
        ShowJournalEntryForm(1)
    End Sub
End Class
