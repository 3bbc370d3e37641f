Public Class frmAboutProduct
    Inherits System.Windows.Forms.Form
End Class
