<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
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
        Me.cmdExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbMemberType = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkShowCoverPage = New System.Windows.Forms.CheckBox
        Me.cmdGeneralSetup = New System.Windows.Forms.Button
        Me.chkShowPrintPreview = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdCurDateSetup = New System.Windows.Forms.Button
        Me.rdbCurDateManual = New System.Windows.Forms.RadioButton
        Me.rdbCurDateAutomatic = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSessionDesc = New System.Windows.Forms.TextBox
        Me.cmdSessionSetup = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFontFace = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(-2, -2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(498, 47)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Setting Environment"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.cmdExit.Location = New System.Drawing.Point(174, 336)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(102, 28)
        Me.cmdExit.TabIndex = 14
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtFontFace)
        Me.GroupBox1.Controls.Add(Me.cmbMemberType)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkShowCoverPage)
        Me.GroupBox1.Controls.Add(Me.cmdGeneralSetup)
        Me.GroupBox1.Controls.Add(Me.chkShowPrintPreview)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(444, 129)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General Setting"
        '
        'cmbMemberType
        '
        Me.cmbMemberType.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbMemberType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMemberType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemberType.FormattingEnabled = True
        Me.cmbMemberType.ItemHeight = 16
        Me.cmbMemberType.Location = New System.Drawing.Point(173, 69)
        Me.cmbMemberType.MaxLength = 10
        Me.cmbMemberType.Name = "cmbMemberType"
        Me.cmbMemberType.Size = New System.Drawing.Size(265, 24)
        Me.cmbMemberType.TabIndex = 59
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(31, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(138, 16)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Default Member Type"
        '
        'chkShowCoverPage
        '
        Me.chkShowCoverPage.AutoSize = True
        Me.chkShowCoverPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowCoverPage.ForeColor = System.Drawing.Color.Navy
        Me.chkShowCoverPage.Location = New System.Drawing.Point(29, 22)
        Me.chkShowCoverPage.Name = "chkShowCoverPage"
        Me.chkShowCoverPage.Size = New System.Drawing.Size(220, 20)
        Me.chkShowCoverPage.TabIndex = 47
        Me.chkShowCoverPage.Text = "Show Cover Page/Content Page"
        Me.chkShowCoverPage.UseVisualStyleBackColor = True
        '
        'cmdGeneralSetup
        '
        Me.cmdGeneralSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdGeneralSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGeneralSetup.FlatAppearance.BorderSize = 2
        Me.cmdGeneralSetup.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdGeneralSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGeneralSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdGeneralSetup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGeneralSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGeneralSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdGeneralSetup.Location = New System.Drawing.Point(336, 22)
        Me.cmdGeneralSetup.Name = "cmdGeneralSetup"
        Me.cmdGeneralSetup.Size = New System.Drawing.Size(102, 28)
        Me.cmdGeneralSetup.TabIndex = 46
        Me.cmdGeneralSetup.Text = "&Set"
        Me.cmdGeneralSetup.UseVisualStyleBackColor = False
        '
        'chkShowPrintPreview
        '
        Me.chkShowPrintPreview.AutoSize = True
        Me.chkShowPrintPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowPrintPreview.ForeColor = System.Drawing.Color.Navy
        Me.chkShowPrintPreview.Location = New System.Drawing.Point(29, 48)
        Me.chkShowPrintPreview.Name = "chkShowPrintPreview"
        Me.chkShowPrintPreview.Size = New System.Drawing.Size(311, 20)
        Me.chkShowPrintPreview.TabIndex = 45
        Me.chkShowPrintPreview.Text = "Show Print Preview Before Printing The Reports."
        Me.chkShowPrintPreview.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdCurDateSetup)
        Me.GroupBox2.Controls.Add(Me.rdbCurDateManual)
        Me.GroupBox2.Controls.Add(Me.rdbCurDateAutomatic)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 246)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(444, 82)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Current Date Setting"
        '
        'cmdCurDateSetup
        '
        Me.cmdCurDateSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdCurDateSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCurDateSetup.FlatAppearance.BorderSize = 2
        Me.cmdCurDateSetup.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdCurDateSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCurDateSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCurDateSetup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCurDateSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCurDateSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdCurDateSetup.Location = New System.Drawing.Point(336, 47)
        Me.cmdCurDateSetup.Name = "cmdCurDateSetup"
        Me.cmdCurDateSetup.Size = New System.Drawing.Size(102, 28)
        Me.cmdCurDateSetup.TabIndex = 47
        Me.cmdCurDateSetup.Text = "&Set"
        Me.cmdCurDateSetup.UseVisualStyleBackColor = False
        '
        'rdbCurDateManual
        '
        Me.rdbCurDateManual.AutoSize = True
        Me.rdbCurDateManual.Location = New System.Drawing.Point(29, 47)
        Me.rdbCurDateManual.Name = "rdbCurDateManual"
        Me.rdbCurDateManual.Size = New System.Drawing.Size(280, 20)
        Me.rdbCurDateManual.TabIndex = 1
        Me.rdbCurDateManual.TabStop = True
        Me.rdbCurDateManual.Text = "Manual (User can change the current date.)"
        Me.rdbCurDateManual.UseVisualStyleBackColor = True
        '
        'rdbCurDateAutomatic
        '
        Me.rdbCurDateAutomatic.AutoSize = True
        Me.rdbCurDateAutomatic.Location = New System.Drawing.Point(29, 21)
        Me.rdbCurDateAutomatic.Name = "rdbCurDateAutomatic"
        Me.rdbCurDateAutomatic.Size = New System.Drawing.Size(337, 20)
        Me.rdbCurDateAutomatic.TabIndex = 0
        Me.rdbCurDateAutomatic.TabStop = True
        Me.rdbCurDateAutomatic.Text = "Automatic (Current date will be same as server date.)"
        Me.rdbCurDateAutomatic.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtSessionDesc)
        Me.GroupBox3.Controls.Add(Me.cmdSessionSetup)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(16, 48)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(444, 57)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Current Session Setting"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(26, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Session Description"
        '
        'txtSessionDesc
        '
        Me.txtSessionDesc.ForeColor = System.Drawing.Color.Black
        Me.txtSessionDesc.Location = New System.Drawing.Point(158, 22)
        Me.txtSessionDesc.Name = "txtSessionDesc"
        Me.txtSessionDesc.Size = New System.Drawing.Size(120, 22)
        Me.txtSessionDesc.TabIndex = 47
        '
        'cmdSessionSetup
        '
        Me.cmdSessionSetup.BackColor = System.Drawing.Color.Tan
        Me.cmdSessionSetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSessionSetup.FlatAppearance.BorderSize = 2
        Me.cmdSessionSetup.FlatAppearance.CheckedBackColor = System.Drawing.Color.Olive
        Me.cmdSessionSetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSessionSetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSessionSetup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSessionSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSessionSetup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSessionSetup.Location = New System.Drawing.Point(336, 22)
        Me.cmdSessionSetup.Name = "cmdSessionSetup"
        Me.cmdSessionSetup.Size = New System.Drawing.Size(102, 28)
        Me.cmdSessionSetup.TabIndex = 46
        Me.cmdSessionSetup.Text = "&Set"
        Me.cmdSessionSetup.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(31, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 16)
        Me.Label3.TabIndex = 61
        Me.Label3.Text = "Default Font Face"
        '
        'txtFontFace
        '
        Me.txtFontFace.ForeColor = System.Drawing.Color.Black
        Me.txtFontFace.Location = New System.Drawing.Point(173, 99)
        Me.txtFontFace.Name = "txtFontFace"
        Me.txtFontFace.Size = New System.Drawing.Size(265, 22)
        Me.txtFontFace.TabIndex = 62
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(476, 381)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmSetup"
        Me.Opacity = 0.9
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdGeneralSetup As System.Windows.Forms.Button
    Friend WithEvents chkShowPrintPreview As System.Windows.Forms.CheckBox
    Friend WithEvents rdbCurDateManual As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCurDateAutomatic As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCurDateSetup As System.Windows.Forms.Button
    Friend WithEvents chkShowCoverPage As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSessionSetup As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSessionDesc As System.Windows.Forms.TextBox
    Friend WithEvents cmbMemberType As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFontFace As System.Windows.Forms.TextBox
End Class
