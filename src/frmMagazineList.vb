Public Class frmMagazineList
    Inherits System.Windows.Forms.Form
End Class
