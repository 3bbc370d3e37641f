Public Class frmCataloging
    Inherits System.Windows.Forms.Form
End Class
