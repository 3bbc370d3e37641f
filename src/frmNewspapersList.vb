Public Class frmNewspapersList
    Inherits System.Windows.Forms.Form
End Class
