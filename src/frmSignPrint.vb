Public Class frmSignPrint
    Inherits System.Windows.Forms.Form
End Class
