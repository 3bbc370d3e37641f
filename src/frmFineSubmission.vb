Public Class frmFineSubmission
    Inherits System.Windows.Forms.Form
    Public byteOperation As Byte
End Class
