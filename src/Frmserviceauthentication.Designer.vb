<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServiceAuthentication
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ServiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegistrationNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AddNew = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modify = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Del = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Disp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrnDupt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.cmbUser = New System.Windows.Forms.ComboBox()
        Me.cmbSet = New System.Windows.Forms.Button()
        Me.cmbExit = New System.Windows.Forms.Button()
        Me.cmdDefault = New System.Windows.Forms.Button()
        Me.grpPermission = New System.Windows.Forms.GroupBox()
        Me.chkPrnDupt = New System.Windows.Forms.CheckBox()
        Me.chkPrn = New System.Windows.Forms.CheckBox()
        Me.chkDisp = New System.Windows.Forms.CheckBox()
        Me.chkDel = New System.Windows.Forms.CheckBox()
        Me.chkMod = New System.Windows.Forms.CheckBox()
        Me.chkNewEntry = New System.Windows.Forms.CheckBox()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPermission.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(0, -2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(581, 39)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Service Authentication"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(1, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Authentication For The User"
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Grid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Peru
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Check, Me.ServiceNo, Me.RegistrationNo, Me.AddNew, Me.Modify, Me.Del, Me.Disp, Me.Prn, Me.PrnDupt})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.GridColor = System.Drawing.Color.DarkRed
        Me.Grid.Location = New System.Drawing.Point(4, 80)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSalmon
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grid.RowHeadersVisible = False
        Me.Grid.RowHeadersWidth = 4
        Me.Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Grid.ShowEditingIcon = False
        Me.Grid.Size = New System.Drawing.Size(405, 300)
        Me.Grid.TabIndex = 3
        '
        'Check
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle8.NullValue = False
        Me.Check.DefaultCellStyle = DataGridViewCellStyle8
        Me.Check.HeaderText = "Allowed"
        Me.Check.Name = "Check"
        '
        'ServiceNo
        '
        Me.ServiceNo.HeaderText = "ServiseNo"
        Me.ServiceNo.Name = "ServiceNo"
        Me.ServiceNo.ReadOnly = True
        Me.ServiceNo.Visible = False
        '
        'RegistrationNo
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.NullValue = Nothing
        Me.RegistrationNo.DefaultCellStyle = DataGridViewCellStyle9
        Me.RegistrationNo.HeaderText = "Services"
        Me.RegistrationNo.Name = "RegistrationNo"
        Me.RegistrationNo.ReadOnly = True
        '
        'AddNew
        '
        Me.AddNew.HeaderText = "AddNew"
        Me.AddNew.Name = "AddNew"
        Me.AddNew.Visible = False
        '
        'Modify
        '
        Me.Modify.HeaderText = "Modify"
        Me.Modify.Name = "Modify"
        Me.Modify.Visible = False
        '
        'Del
        '
        Me.Del.HeaderText = "Del"
        Me.Del.Name = "Del"
        Me.Del.Visible = False
        '
        'Disp
        '
        Me.Disp.HeaderText = "Disp"
        Me.Disp.Name = "Disp"
        Me.Disp.Visible = False
        '
        'Prn
        '
        Me.Prn.HeaderText = "Prn"
        Me.Prn.Name = "Prn"
        Me.Prn.Visible = False
        '
        'PrnDupt
        '
        Me.PrnDupt.HeaderText = "PrnDupt"
        Me.PrnDupt.Name = "PrnDupt"
        Me.PrnDupt.Visible = False
        '
        'lblUserName
        '
        Me.lblUserName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUserName.Location = New System.Drawing.Point(308, 51)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(259, 20)
        Me.lblUserName.TabIndex = 34
        '
        'cmbUser
        '
        Me.cmbUser.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.ItemHeight = 13
        Me.cmbUser.Location = New System.Drawing.Point(207, 50)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(95, 21)
        Me.cmbUser.TabIndex = 2
        '
        'cmbSet
        '
        Me.cmbSet.BackColor = System.Drawing.Color.Tan
        Me.cmbSet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbSet.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSet.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSet.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSet.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSet.Location = New System.Drawing.Point(49, 395)
        Me.cmbSet.Name = "cmbSet"
        Me.cmbSet.Size = New System.Drawing.Size(150, 31)
        Me.cmbSet.TabIndex = 57
        Me.cmbSet.Text = "&Set Authentication"
        Me.cmbSet.UseVisualStyleBackColor = False
        '
        'cmbExit
        '
        Me.cmbExit.BackColor = System.Drawing.Color.Tan
        Me.cmbExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmbExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbExit.Location = New System.Drawing.Point(361, 395)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(150, 31)
        Me.cmbExit.TabIndex = 58
        Me.cmbExit.Text = "E&xit"
        Me.cmbExit.UseVisualStyleBackColor = False
        '
        'cmdDefault
        '
        Me.cmdDefault.BackColor = System.Drawing.Color.Tan
        Me.cmdDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDefault.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDefault.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDefault.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDefault.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdDefault.Location = New System.Drawing.Point(205, 395)
        Me.cmdDefault.Name = "cmdDefault"
        Me.cmdDefault.Size = New System.Drawing.Size(150, 31)
        Me.cmdDefault.TabIndex = 59
        Me.cmdDefault.Text = "&Restore Default"
        Me.cmdDefault.UseVisualStyleBackColor = False
        '
        'grpPermission
        '
        Me.grpPermission.Controls.Add(Me.chkPrnDupt)
        Me.grpPermission.Controls.Add(Me.chkPrn)
        Me.grpPermission.Controls.Add(Me.chkDisp)
        Me.grpPermission.Controls.Add(Me.chkDel)
        Me.grpPermission.Controls.Add(Me.chkMod)
        Me.grpPermission.Controls.Add(Me.chkNewEntry)
        Me.grpPermission.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPermission.Location = New System.Drawing.Point(415, 116)
        Me.grpPermission.Name = "grpPermission"
        Me.grpPermission.Size = New System.Drawing.Size(152, 183)
        Me.grpPermission.TabIndex = 60
        Me.grpPermission.TabStop = False
        Me.grpPermission.Text = "Permission"
        '
        'chkPrnDupt
        '
        Me.chkPrnDupt.AutoSize = True
        Me.chkPrnDupt.ForeColor = System.Drawing.Color.Black
        Me.chkPrnDupt.Location = New System.Drawing.Point(20, 141)
        Me.chkPrnDupt.Name = "chkPrnDupt"
        Me.chkPrnDupt.Size = New System.Drawing.Size(128, 20)
        Me.chkPrnDupt.TabIndex = 5
        Me.chkPrnDupt.Text = "Duplicate Print"
        Me.chkPrnDupt.UseVisualStyleBackColor = True
        '
        'chkPrn
        '
        Me.chkPrn.AutoSize = True
        Me.chkPrn.ForeColor = System.Drawing.Color.Black
        Me.chkPrn.Location = New System.Drawing.Point(20, 118)
        Me.chkPrn.Name = "chkPrn"
        Me.chkPrn.Size = New System.Drawing.Size(58, 20)
        Me.chkPrn.TabIndex = 4
        Me.chkPrn.Text = "Print"
        Me.chkPrn.UseVisualStyleBackColor = True
        '
        'chkDisp
        '
        Me.chkDisp.AutoSize = True
        Me.chkDisp.ForeColor = System.Drawing.Color.Black
        Me.chkDisp.Location = New System.Drawing.Point(20, 98)
        Me.chkDisp.Name = "chkDisp"
        Me.chkDisp.Size = New System.Drawing.Size(80, 20)
        Me.chkDisp.TabIndex = 3
        Me.chkDisp.Text = "Display"
        Me.chkDisp.UseVisualStyleBackColor = True
        '
        'chkDel
        '
        Me.chkDel.AutoSize = True
        Me.chkDel.ForeColor = System.Drawing.Color.Black
        Me.chkDel.Location = New System.Drawing.Point(20, 75)
        Me.chkDel.Name = "chkDel"
        Me.chkDel.Size = New System.Drawing.Size(73, 20)
        Me.chkDel.TabIndex = 2
        Me.chkDel.Text = "Delete"
        Me.chkDel.UseVisualStyleBackColor = True
        '
        'chkMod
        '
        Me.chkMod.AutoSize = True
        Me.chkMod.ForeColor = System.Drawing.Color.Black
        Me.chkMod.Location = New System.Drawing.Point(20, 52)
        Me.chkMod.Name = "chkMod"
        Me.chkMod.Size = New System.Drawing.Size(73, 20)
        Me.chkMod.TabIndex = 1
        Me.chkMod.Text = "Modify"
        Me.chkMod.UseVisualStyleBackColor = True
        '
        'chkNewEntry
        '
        Me.chkNewEntry.AutoSize = True
        Me.chkNewEntry.ForeColor = System.Drawing.Color.Black
        Me.chkNewEntry.Location = New System.Drawing.Point(20, 29)
        Me.chkNewEntry.Name = "chkNewEntry"
        Me.chkNewEntry.Size = New System.Drawing.Size(96, 20)
        Me.chkNewEntry.TabIndex = 0
        Me.chkNewEntry.Text = "New Entry"
        Me.chkNewEntry.UseVisualStyleBackColor = True
        '
        'frmServiceAuthentication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(579, 440)
        Me.Controls.Add(Me.grpPermission)
        Me.Controls.Add(Me.cmdDefault)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.cmbSet)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.cmbUser)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmServiceAuthentication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Service Authentication"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPermission.ResumeLayout(False)
        Me.grpPermission.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents cmbUser As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSet As System.Windows.Forms.Button
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents cmdDefault As System.Windows.Forms.Button
    Friend WithEvents grpPermission As System.Windows.Forms.GroupBox
    Friend WithEvents chkPrnDupt As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrn As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisp As System.Windows.Forms.CheckBox
    Friend WithEvents chkDel As System.Windows.Forms.CheckBox
    Friend WithEvents chkMod As System.Windows.Forms.CheckBox
    Friend WithEvents chkNewEntry As System.Windows.Forms.CheckBox
    Friend WithEvents Check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ServiceNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegistrationNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddNew As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Modify As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Del As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Disp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrnDupt As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
