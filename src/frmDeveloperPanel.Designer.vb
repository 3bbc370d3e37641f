<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeveloperPanel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdSetup = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkEmptyDatabase = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.chkLockSoftware = New System.Windows.Forms.CheckBox
        Me.txtLockSoftwareYear = New System.Windows.Forms.TextBox
        Me.chkResetPass = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCommand = New System.Windows.Forms.TextBox
        Me.cmdExecute = New System.Windows.Forms.Button
        Me.cmdDataUpdater = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGray
        Me.Label1.Location = New System.Drawing.Point(-2, -2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(527, 47)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Developer Panel"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSetup
        '
        Me.cmdSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatAppearance.BorderSize = 2
        Me.cmdSetup.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSetup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSetup.Location = New System.Drawing.Point(105, 219)
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(102, 28)
        Me.cmdSetup.TabIndex = 40
        Me.cmdSetup.Text = "Do Action"
        Me.cmdSetup.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.BorderSize = 2
        Me.cmdExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(223, 219)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(102, 28)
        Me.cmdExit.TabIndex = 41
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkEmptyDatabase)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(12, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(508, 74)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transaction Deletion From Database"
        '
        'chkEmptyDatabase
        '
        Me.chkEmptyDatabase.AutoSize = True
        Me.chkEmptyDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmptyDatabase.ForeColor = System.Drawing.Color.Navy
        Me.chkEmptyDatabase.Location = New System.Drawing.Point(39, 21)
        Me.chkEmptyDatabase.Name = "chkEmptyDatabase"
        Me.chkEmptyDatabase.Size = New System.Drawing.Size(165, 20)
        Me.chkEmptyDatabase.TabIndex = 18
        Me.chkEmptyDatabase.Text = "Make Database Empty"
        Me.chkEmptyDatabase.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Teal
        Me.Label6.Location = New System.Drawing.Point(156, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(127, 16)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Authentication Code"
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.LightGray
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.Color.Teal
        Me.txtPassword.Location = New System.Drawing.Point(289, 48)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(88, 20)
        Me.txtPassword.TabIndex = 17
        '
        'chkLockSoftware
        '
        Me.chkLockSoftware.AutoSize = True
        Me.chkLockSoftware.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLockSoftware.ForeColor = System.Drawing.Color.Navy
        Me.chkLockSoftware.Location = New System.Drawing.Point(27, 179)
        Me.chkLockSoftware.Name = "chkLockSoftware"
        Me.chkLockSoftware.Size = New System.Drawing.Size(118, 20)
        Me.chkLockSoftware.TabIndex = 44
        Me.chkLockSoftware.Text = "Diagnose Error"
        Me.chkLockSoftware.UseVisualStyleBackColor = True
        '
        'txtLockSoftwareYear
        '
        Me.txtLockSoftwareYear.BackColor = System.Drawing.Color.LightGray
        Me.txtLockSoftwareYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLockSoftwareYear.ForeColor = System.Drawing.Color.Teal
        Me.txtLockSoftwareYear.Location = New System.Drawing.Point(151, 179)
        Me.txtLockSoftwareYear.Name = "txtLockSoftwareYear"
        Me.txtLockSoftwareYear.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtLockSoftwareYear.Size = New System.Drawing.Size(88, 20)
        Me.txtLockSoftwareYear.TabIndex = 45
        '
        'chkResetPass
        '
        Me.chkResetPass.AutoSize = True
        Me.chkResetPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResetPass.ForeColor = System.Drawing.Color.Navy
        Me.chkResetPass.Location = New System.Drawing.Point(289, 179)
        Me.chkResetPass.Name = "chkResetPass"
        Me.chkResetPass.Size = New System.Drawing.Size(126, 20)
        Me.chkResetPass.TabIndex = 54
        Me.chkResetPass.Text = "Reset Password"
        Me.chkResetPass.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(2, 372)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 16)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "SQL"
        '
        'txtCommand
        '
        Me.txtCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommand.Location = New System.Drawing.Point(38, 369)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(422, 22)
        Me.txtCommand.TabIndex = 56
        '
        'cmdExecute
        '
        Me.cmdExecute.AutoSize = True
        Me.cmdExecute.BackColor = System.Drawing.Color.Tan
        Me.cmdExecute.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExecute.FlatAppearance.BorderSize = 2
        Me.cmdExecute.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdExecute.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExecute.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExecute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExecute.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExecute.Location = New System.Drawing.Point(466, 365)
        Me.cmdExecute.Name = "cmdExecute"
        Me.cmdExecute.Size = New System.Drawing.Size(51, 29)
        Me.cmdExecute.TabIndex = 55
        Me.cmdExecute.Text = "Run"
        Me.cmdExecute.UseVisualStyleBackColor = False
        '
        'cmdDataUpdater
        '
        Me.cmdDataUpdater.AutoSize = True
        Me.cmdDataUpdater.BackColor = System.Drawing.Color.Tan
        Me.cmdDataUpdater.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDataUpdater.FlatAppearance.BorderSize = 2
        Me.cmdDataUpdater.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdDataUpdater.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDataUpdater.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDataUpdater.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDataUpdater.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdDataUpdater.Location = New System.Drawing.Point(341, 330)
        Me.cmdDataUpdater.Name = "cmdDataUpdater"
        Me.cmdDataUpdater.Size = New System.Drawing.Size(176, 29)
        Me.cmdDataUpdater.TabIndex = 58
        Me.cmdDataUpdater.Text = "Run DataUpdater.int File"
        Me.cmdDataUpdater.UseVisualStyleBackColor = False
        '
        'frmDeveloperPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(522, 400)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdDataUpdater)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCommand)
        Me.Controls.Add(Me.cmdExecute)
        Me.Controls.Add(Me.chkResetPass)
        Me.Controls.Add(Me.txtLockSoftwareYear)
        Me.Controls.Add(Me.chkLockSoftware)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSetup)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "frmDeveloperPanel"
        Me.Opacity = 0.8
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Developer Panel"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSetup As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkEmptyDatabase As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkLockSoftware As System.Windows.Forms.CheckBox
    Friend WithEvents txtLockSoftwareYear As System.Windows.Forms.TextBox
    Friend WithEvents chkResetPass As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCommand As System.Windows.Forms.TextBox
    Friend WithEvents cmdExecute As System.Windows.Forms.Button
    Friend WithEvents cmdDataUpdater As System.Windows.Forms.Button
End Class
