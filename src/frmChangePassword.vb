Public Class frmChangePassword
    Inherits System.Windows.Forms.Form
End Class
