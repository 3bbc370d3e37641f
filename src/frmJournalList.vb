Public Class frmJournalList
    Inherits System.Windows.Forms.Form
End Class
