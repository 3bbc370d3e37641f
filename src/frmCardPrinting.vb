Public Class frmCardPrinting
    Inherits System.Windows.Forms.Form
End Class
