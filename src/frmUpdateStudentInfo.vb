Public Class frmUpdateStudentInfo
    Inherits System.Windows.Forms.Form
End Class
