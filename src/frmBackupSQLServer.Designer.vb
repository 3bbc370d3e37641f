<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupSQLServer
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDatabaseName = New System.Windows.Forms.TextBox
        Me.CmbSaveFile = New System.Windows.Forms.Button
        Me.lblBackupFile = New System.Windows.Forms.Label
        Me.CmdBackup = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.FileDialog = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(15, 18)
        Me.Label1.Size = New System.Drawing.Size(110, 18)
        Me.Label1.Text = "Database Name"
        Me.txtDatabaseName.Location = New System.Drawing.Point(130, 15)
        Me.txtDatabaseName.Name = "txtDatabaseName"
        Me.txtDatabaseName.Size = New System.Drawing.Size(200, 20)
        Me.txtDatabaseName.TabIndex = 0
        Me.Label2.Location = New System.Drawing.Point(15, 50)
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.Text = "Backup To File"
        Me.CmbSaveFile.Location = New System.Drawing.Point(130, 46)
        Me.CmbSaveFile.Name = "CmbSaveFile"
        Me.CmbSaveFile.Size = New System.Drawing.Size(90, 25)
        Me.CmbSaveFile.TabIndex = 1
        Me.CmbSaveFile.Text = "&Browse..."
        Me.lblBackupFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBackupFile.Location = New System.Drawing.Point(15, 80)
        Me.lblBackupFile.Name = "lblBackupFile"
        Me.lblBackupFile.Size = New System.Drawing.Size(315, 22)
        Me.CmdBackup.Location = New System.Drawing.Point(174, 115)
        Me.CmdBackup.Name = "CmdBackup"
        Me.CmdBackup.Size = New System.Drawing.Size(75, 25)
        Me.CmdBackup.TabIndex = 2
        Me.CmdBackup.Text = "&Backup"
        Me.CmdExit.Location = New System.Drawing.Point(255, 115)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(75, 25)
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Text = "E&xit"
        Me.FileDialog.DefaultExt = "bak"
        Me.FileDialog.Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
        Me.ClientSize = New System.Drawing.Size(345, 155)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.txtDatabaseName, Me.CmbSaveFile, Me.lblBackupFile, Me.CmdBackup, Me.CmdExit})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmBackupSQLServer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup Database"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDatabaseName As System.Windows.Forms.TextBox
    Friend WithEvents CmbSaveFile As System.Windows.Forms.Button
    Friend WithEvents lblBackupFile As System.Windows.Forms.Label
    Friend WithEvents CmdBackup As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents FileDialog As System.Windows.Forms.SaveFileDialog
End Class
