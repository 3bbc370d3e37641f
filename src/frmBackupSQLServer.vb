Public Class frmBackupSQLServer
    Inherits System.Windows.Forms.Form
End Class
