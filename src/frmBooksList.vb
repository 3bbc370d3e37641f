Public Class frmBooksList
    Inherits System.Windows.Forms.Form
End Class
