Public Class frmAdmitCardPrinting
    Inherits System.Windows.Forms.Form
End Class
