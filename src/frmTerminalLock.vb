Public Class frmTerminalLock
    Inherits System.Windows.Forms.Form
End Class
