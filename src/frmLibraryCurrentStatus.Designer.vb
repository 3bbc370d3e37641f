<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLibraryCurrentStatus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLibraryCurrentStatus))
        Me.lblHeading = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PP = New System.Windows.Forms.PrintPreviewDialog
        Me.PD = New System.Drawing.Printing.PrintDocument
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTotBooks = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblTotIssuedBooks = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblBalBooks = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblBalMagazine = New System.Windows.Forms.Label
        Me.Lebel12 = New System.Windows.Forms.Label
        Me.lblTotIssuedMagazine = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblTotMagazine = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblBalJournal = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTotIssuedJournal = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblTotJournal = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblHeading.Location = New System.Drawing.Point(29, 3)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(414, 42)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Library Current Status"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.lblHeading)
        Me.Panel1.Location = New System.Drawing.Point(-4, -2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(490, 50)
        Me.Panel1.TabIndex = 1
        '
        'PP
        '
        Me.PP.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PP.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PP.ClientSize = New System.Drawing.Size(400, 300)
        Me.PP.Enabled = True
        Me.PP.Icon = CType(resources.GetObject("PP.Icon"), System.Drawing.Icon)
        Me.PP.Name = "PrintPreviewDialog1"
        Me.PP.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(13, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(324, 28)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Total No. of Books  :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotBooks
        '
        Me.lblTotBooks.AutoSize = True
        Me.lblTotBooks.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotBooks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotBooks.Location = New System.Drawing.Point(343, 69)
        Me.lblTotBooks.Name = "lblTotBooks"
        Me.lblTotBooks.Size = New System.Drawing.Size(19, 20)
        Me.lblTotBooks.TabIndex = 18
        Me.lblTotBooks.Text = "0"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.Tan
        Me.cmdCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdCancel.Location = New System.Drawing.Point(188, 347)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(113, 33)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "E&xit"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'lblTotIssuedBooks
        '
        Me.lblTotIssuedBooks.AutoSize = True
        Me.lblTotIssuedBooks.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIssuedBooks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotIssuedBooks.Location = New System.Drawing.Point(343, 97)
        Me.lblTotIssuedBooks.Name = "lblTotIssuedBooks"
        Me.lblTotIssuedBooks.Size = New System.Drawing.Size(19, 20)
        Me.lblTotIssuedBooks.TabIndex = 20
        Me.lblTotIssuedBooks.Text = "0"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(13, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(324, 28)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Total Issued Books  :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBalBooks
        '
        Me.lblBalBooks.AutoSize = True
        Me.lblBalBooks.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalBooks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBalBooks.Location = New System.Drawing.Point(343, 125)
        Me.lblBalBooks.Name = "lblBalBooks"
        Me.lblBalBooks.Size = New System.Drawing.Size(19, 20)
        Me.lblBalBooks.TabIndex = 22
        Me.lblBalBooks.Text = "0"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(13, 121)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(324, 28)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Total Available Books In Library  :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBalMagazine
        '
        Me.lblBalMagazine.AutoSize = True
        Me.lblBalMagazine.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalMagazine.ForeColor = System.Drawing.Color.Teal
        Me.lblBalMagazine.Location = New System.Drawing.Point(343, 209)
        Me.lblBalMagazine.Name = "lblBalMagazine"
        Me.lblBalMagazine.Size = New System.Drawing.Size(19, 20)
        Me.lblBalMagazine.TabIndex = 28
        Me.lblBalMagazine.Text = "0"
        '
        'Lebel12
        '
        Me.Lebel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lebel12.ForeColor = System.Drawing.Color.Teal
        Me.Lebel12.Location = New System.Drawing.Point(13, 205)
        Me.Lebel12.Name = "Lebel12"
        Me.Lebel12.Size = New System.Drawing.Size(324, 28)
        Me.Lebel12.TabIndex = 27
        Me.Lebel12.Text = "Total Available Magazine In Library  :"
        Me.Lebel12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotIssuedMagazine
        '
        Me.lblTotIssuedMagazine.AutoSize = True
        Me.lblTotIssuedMagazine.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIssuedMagazine.ForeColor = System.Drawing.Color.Teal
        Me.lblTotIssuedMagazine.Location = New System.Drawing.Point(343, 181)
        Me.lblTotIssuedMagazine.Name = "lblTotIssuedMagazine"
        Me.lblTotIssuedMagazine.Size = New System.Drawing.Size(19, 20)
        Me.lblTotIssuedMagazine.TabIndex = 26
        Me.lblTotIssuedMagazine.Text = "0"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Teal
        Me.Label10.Location = New System.Drawing.Point(13, 177)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(324, 28)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Total Issued Magazine  :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotMagazine
        '
        Me.lblTotMagazine.AutoSize = True
        Me.lblTotMagazine.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotMagazine.ForeColor = System.Drawing.Color.Teal
        Me.lblTotMagazine.Location = New System.Drawing.Point(343, 153)
        Me.lblTotMagazine.Name = "lblTotMagazine"
        Me.lblTotMagazine.Size = New System.Drawing.Size(19, 20)
        Me.lblTotMagazine.TabIndex = 24
        Me.lblTotMagazine.Text = "0"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Teal
        Me.Label12.Location = New System.Drawing.Point(13, 149)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(324, 28)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Total No. of Magazine  :"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBalJournal
        '
        Me.lblBalJournal.AutoSize = True
        Me.lblBalJournal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalJournal.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.lblBalJournal.Location = New System.Drawing.Point(343, 293)
        Me.lblBalJournal.Name = "lblBalJournal"
        Me.lblBalJournal.Size = New System.Drawing.Size(19, 20)
        Me.lblBalJournal.TabIndex = 34
        Me.lblBalJournal.Text = "0"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label3.Location = New System.Drawing.Point(13, 289)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(324, 28)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Total Available Journal In Library  :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotIssuedJournal
        '
        Me.lblTotIssuedJournal.AutoSize = True
        Me.lblTotIssuedJournal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIssuedJournal.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.lblTotIssuedJournal.Location = New System.Drawing.Point(343, 265)
        Me.lblTotIssuedJournal.Name = "lblTotIssuedJournal"
        Me.lblTotIssuedJournal.Size = New System.Drawing.Size(19, 20)
        Me.lblTotIssuedJournal.TabIndex = 32
        Me.lblTotIssuedJournal.Text = "0"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label7.Location = New System.Drawing.Point(13, 261)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(324, 28)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Total Issued Journal  :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotJournal
        '
        Me.lblTotJournal.AutoSize = True
        Me.lblTotJournal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotJournal.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.lblTotJournal.Location = New System.Drawing.Point(343, 237)
        Me.lblTotJournal.Name = "lblTotJournal"
        Me.lblTotJournal.Size = New System.Drawing.Size(19, 20)
        Me.lblTotJournal.TabIndex = 30
        Me.lblTotJournal.Text = "0"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label9.Location = New System.Drawing.Point(13, 233)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(324, 28)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Total No. of Journal  :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmLibraryCurrentStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(484, 392)
        Me.Controls.Add(Me.lblBalJournal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTotIssuedJournal)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblTotJournal)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblBalMagazine)
        Me.Controls.Add(Me.Lebel12)
        Me.Controls.Add(Me.lblTotIssuedMagazine)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblTotMagazine)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblBalBooks)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblTotIssuedBooks)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTotBooks)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdCancel)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmLibraryCurrentStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Library Current Status"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PP As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotBooks As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblTotIssuedBooks As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblBalBooks As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblBalMagazine As System.Windows.Forms.Label
    Friend WithEvents Lebel12 As System.Windows.Forms.Label
    Friend WithEvents lblTotIssuedMagazine As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblTotMagazine As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblBalJournal As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTotIssuedJournal As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTotJournal As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
