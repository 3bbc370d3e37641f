Public Class frmNewspaperEntry
    Inherits System.Windows.Forms.Form
    Public byteOperation As Byte
End Class
