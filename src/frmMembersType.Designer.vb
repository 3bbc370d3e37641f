<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMembersType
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grpOparation = New System.Windows.Forms.GroupBox
        Me.txtOperation = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbMemberType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMaxNoBooks = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMaxNoDays = New System.Windows.Forms.TextBox
        Me.chkIsFineCharged = New System.Windows.Forms.CheckBox
        Me.grpFine = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtRupees1 = New System.Windows.Forms.TextBox
        Me.txtTillDays1 = New System.Windows.Forms.TextBox
        Me.chkPerDay1 = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtRupees2 = New System.Windows.Forms.TextBox
        Me.txtTillDays2 = New System.Windows.Forms.TextBox
        Me.chkPerDay2 = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtRupees3 = New System.Windows.Forms.TextBox
        Me.chkPerDay3 = New System.Windows.Forms.CheckBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.grpOparation.SuspendLayout()
        Me.grpFine.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.grpOparation)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(-1, -2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(472, 63)
        Me.Panel1.TabIndex = 20
        '
        'grpOparation
        '
        Me.grpOparation.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpOparation.Controls.Add(Me.txtOperation)
        Me.grpOparation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOparation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpOparation.Location = New System.Drawing.Point(0, 0)
        Me.grpOparation.Name = "grpOparation"
        Me.grpOparation.Size = New System.Drawing.Size(108, 60)
        Me.grpOparation.TabIndex = 0
        Me.grpOparation.TabStop = False
        Me.grpOparation.Text = "Operation"
        '
        'txtOperation
        '
        Me.txtOperation.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOperation.Location = New System.Drawing.Point(3, 18)
        Me.txtOperation.Name = "txtOperation"
        Me.txtOperation.Size = New System.Drawing.Size(99, 27)
        Me.txtOperation.TabIndex = 0
        Me.txtOperation.Text = "NEW"
        Me.txtOperation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(140, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 29)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Member Type Creation"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(15, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Member Type"
        '
        'cmbMemberType
        '
        Me.cmbMemberType.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbMemberType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemberType.FormattingEnabled = True
        Me.cmbMemberType.Location = New System.Drawing.Point(175, 77)
        Me.cmbMemberType.MaxLength = 10
        Me.cmbMemberType.Name = "cmbMemberType"
        Me.cmbMemberType.Size = New System.Drawing.Size(180, 24)
        Me.cmbMemberType.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(15, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Max. No. of Books"
        '
        'txtMaxNoBooks
        '
        Me.txtMaxNoBooks.BackColor = System.Drawing.Color.White
        Me.txtMaxNoBooks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxNoBooks.Location = New System.Drawing.Point(175, 107)
        Me.txtMaxNoBooks.MaxLength = 3
        Me.txtMaxNoBooks.Name = "txtMaxNoBooks"
        Me.txtMaxNoBooks.Size = New System.Drawing.Size(60, 22)
        Me.txtMaxNoBooks.TabIndex = 2
        Me.txtMaxNoBooks.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(15, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 16)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Max. No. of Days"
        '
        'txtMaxNoDays
        '
        Me.txtMaxNoDays.BackColor = System.Drawing.Color.White
        Me.txtMaxNoDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxNoDays.Location = New System.Drawing.Point(175, 135)
        Me.txtMaxNoDays.MaxLength = 3
        Me.txtMaxNoDays.Name = "txtMaxNoDays"
        Me.txtMaxNoDays.Size = New System.Drawing.Size(60, 22)
        Me.txtMaxNoDays.TabIndex = 3
        Me.txtMaxNoDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkIsFineCharged
        '
        Me.chkIsFineCharged.AutoSize = True
        Me.chkIsFineCharged.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsFineCharged.ForeColor = System.Drawing.Color.Navy
        Me.chkIsFineCharged.Location = New System.Drawing.Point(15, 164)
        Me.chkIsFineCharged.Name = "chkIsFineCharged"
        Me.chkIsFineCharged.Size = New System.Drawing.Size(140, 20)
        Me.chkIsFineCharged.TabIndex = 4
        Me.chkIsFineCharged.Text = "Late Fine Charged"
        Me.chkIsFineCharged.UseVisualStyleBackColor = True
        '
        'grpFine
        '
        Me.grpFine.Controls.Add(Me.Label5)
        Me.grpFine.Controls.Add(Me.Label6)
        Me.grpFine.Controls.Add(Me.Label7)
        Me.grpFine.Controls.Add(Me.txtRupees1)
        Me.grpFine.Controls.Add(Me.txtTillDays1)
        Me.grpFine.Controls.Add(Me.chkPerDay1)
        Me.grpFine.Controls.Add(Me.Label8)
        Me.grpFine.Controls.Add(Me.txtRupees2)
        Me.grpFine.Controls.Add(Me.txtTillDays2)
        Me.grpFine.Controls.Add(Me.chkPerDay2)
        Me.grpFine.Controls.Add(Me.Label9)
        Me.grpFine.Controls.Add(Me.txtRupees3)
        Me.grpFine.Controls.Add(Me.chkPerDay3)
        Me.grpFine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFine.ForeColor = System.Drawing.Color.Navy
        Me.grpFine.Location = New System.Drawing.Point(12, 192)
        Me.grpFine.Name = "grpFine"
        Me.grpFine.Size = New System.Drawing.Size(446, 130)
        Me.grpFine.TabIndex = 5
        Me.grpFine.TabStop = False
        Me.grpFine.Text = "Late Fine"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(110, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Rupees"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(210, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 16)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Till Days"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(10, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 16)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "1st Range"
        '
        'txtRupees1
        '
        Me.txtRupees1.BackColor = System.Drawing.Color.White
        Me.txtRupees1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRupees1.Location = New System.Drawing.Point(110, 43)
        Me.txtRupees1.MaxLength = 7
        Me.txtRupees1.Name = "txtRupees1"
        Me.txtRupees1.Size = New System.Drawing.Size(80, 22)
        Me.txtRupees1.TabIndex = 0
        Me.txtRupees1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTillDays1
        '
        Me.txtTillDays1.BackColor = System.Drawing.Color.White
        Me.txtTillDays1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTillDays1.Location = New System.Drawing.Point(210, 43)
        Me.txtTillDays1.MaxLength = 3
        Me.txtTillDays1.Name = "txtTillDays1"
        Me.txtTillDays1.Size = New System.Drawing.Size(60, 22)
        Me.txtTillDays1.TabIndex = 1
        Me.txtTillDays1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkPerDay1
        '
        Me.chkPerDay1.AutoSize = True
        Me.chkPerDay1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPerDay1.ForeColor = System.Drawing.Color.Navy
        Me.chkPerDay1.Location = New System.Drawing.Point(310, 44)
        Me.chkPerDay1.Name = "chkPerDay1"
        Me.chkPerDay1.Size = New System.Drawing.Size(75, 20)
        Me.chkPerDay1.TabIndex = 2
        Me.chkPerDay1.Text = "Per Day"
        Me.chkPerDay1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(10, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 16)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "2nd Range"
        '
        'txtRupees2
        '
        Me.txtRupees2.BackColor = System.Drawing.Color.White
        Me.txtRupees2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRupees2.Location = New System.Drawing.Point(110, 71)
        Me.txtRupees2.MaxLength = 7
        Me.txtRupees2.Name = "txtRupees2"
        Me.txtRupees2.Size = New System.Drawing.Size(80, 22)
        Me.txtRupees2.TabIndex = 3
        Me.txtRupees2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTillDays2
        '
        Me.txtTillDays2.BackColor = System.Drawing.Color.White
        Me.txtTillDays2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTillDays2.Location = New System.Drawing.Point(210, 71)
        Me.txtTillDays2.MaxLength = 3
        Me.txtTillDays2.Name = "txtTillDays2"
        Me.txtTillDays2.Size = New System.Drawing.Size(60, 22)
        Me.txtTillDays2.TabIndex = 4
        Me.txtTillDays2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkPerDay2
        '
        Me.chkPerDay2.AutoSize = True
        Me.chkPerDay2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPerDay2.ForeColor = System.Drawing.Color.Navy
        Me.chkPerDay2.Location = New System.Drawing.Point(310, 72)
        Me.chkPerDay2.Name = "chkPerDay2"
        Me.chkPerDay2.Size = New System.Drawing.Size(75, 20)
        Me.chkPerDay2.TabIndex = 5
        Me.chkPerDay2.Text = "Per Day"
        Me.chkPerDay2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(10, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 16)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Above"
        '
        'txtRupees3
        '
        Me.txtRupees3.BackColor = System.Drawing.Color.White
        Me.txtRupees3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRupees3.Location = New System.Drawing.Point(110, 99)
        Me.txtRupees3.MaxLength = 7
        Me.txtRupees3.Name = "txtRupees3"
        Me.txtRupees3.Size = New System.Drawing.Size(80, 22)
        Me.txtRupees3.TabIndex = 6
        Me.txtRupees3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkPerDay3
        '
        Me.chkPerDay3.AutoSize = True
        Me.chkPerDay3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPerDay3.ForeColor = System.Drawing.Color.Navy
        Me.chkPerDay3.Location = New System.Drawing.Point(310, 100)
        Me.chkPerDay3.Name = "chkPerDay3"
        Me.chkPerDay3.Size = New System.Drawing.Size(75, 20)
        Me.chkPerDay3.TabIndex = 7
        Me.chkPerDay3.Text = "Per Day"
        Me.chkPerDay3.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(242, 336)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(105, 26)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.Tan
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdCancel.Location = New System.Drawing.Point(353, 336)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(105, 26)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Exit"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'frmMembersType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(470, 374)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbMemberType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMaxNoBooks)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMaxNoDays)
        Me.Controls.Add(Me.chkIsFineCharged)
        Me.Controls.Add(Me.grpFine)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmMembersType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Member Type Creation"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpOparation.ResumeLayout(False)
        Me.grpFine.ResumeLayout(False)
        Me.grpFine.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpOparation As System.Windows.Forms.GroupBox
    Friend WithEvents txtOperation As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbMemberType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMaxNoBooks As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMaxNoDays As System.Windows.Forms.TextBox
    Friend WithEvents chkIsFineCharged As System.Windows.Forms.CheckBox
    Friend WithEvents grpFine As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRupees1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTillDays1 As System.Windows.Forms.TextBox
    Friend WithEvents chkPerDay1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRupees2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTillDays2 As System.Windows.Forms.TextBox
    Friend WithEvents chkPerDay2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtRupees3 As System.Windows.Forms.TextBox
    Friend WithEvents chkPerDay3 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
