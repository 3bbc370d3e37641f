Public Class frmAuditCheckList
    Inherits System.Windows.Forms.Form
End Class
