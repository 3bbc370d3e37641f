<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDate = New System.Windows.Forms.Label
        Me.grpToday = New System.Windows.Forms.GroupBox
        Me.lblBooks = New System.Windows.Forms.Label
        Me.lblMagazines = New System.Windows.Forms.Label
        Me.lblNewspaper = New System.Windows.Forms.Label
        Me.lblIssued = New System.Windows.Forms.Label
        Me.lblReturned = New System.Windows.Forms.Label
        Me.txtIssuedBooks = New System.Windows.Forms.TextBox
        Me.txtReturnedBooks = New System.Windows.Forms.TextBox
        Me.txtIssuedMagazines = New System.Windows.Forms.TextBox
        Me.txtReturnedMagazines = New System.Windows.Forms.TextBox
        Me.txtIssuedNewspaper = New System.Windows.Forms.TextBox
        Me.txtReturnedNewspaper = New System.Windows.Forms.TextBox
        Me.grpToday.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblDate.Location = New System.Drawing.Point(12, 9)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Text = "Today is:[]"
        '
        'grpToday
        '
        Me.grpToday.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblIssued, Me.lblReturned, Me.lblBooks, Me.lblMagazines, Me.lblNewspaper, Me.txtIssuedBooks, Me.txtReturnedBooks, Me.txtIssuedMagazines, Me.txtReturnedMagazines, Me.txtIssuedNewspaper, Me.txtReturnedNewspaper})
        Me.grpToday.Location = New System.Drawing.Point(12, 40)
        Me.grpToday.Name = "grpToday"
        Me.grpToday.Size = New System.Drawing.Size(330, 130)
        Me.grpToday.Text = "Today's Transactions"
        '
        Me.lblIssued.Location = New System.Drawing.Point(120, 20)
        Me.lblIssued.Size = New System.Drawing.Size(90, 18)
        Me.lblIssued.Text = "Issued"
        Me.lblReturned.Location = New System.Drawing.Point(220, 20)
        Me.lblReturned.Size = New System.Drawing.Size(90, 18)
        Me.lblReturned.Text = "Returned"
        Me.lblBooks.Location = New System.Drawing.Point(10, 45)
        Me.lblBooks.Size = New System.Drawing.Size(100, 18)
        Me.lblBooks.Text = "Books"
        Me.lblMagazines.Location = New System.Drawing.Point(10, 72)
        Me.lblMagazines.Size = New System.Drawing.Size(100, 18)
        Me.lblMagazines.Text = "Magazines"
        Me.lblNewspaper.Location = New System.Drawing.Point(10, 99)
        Me.lblNewspaper.Size = New System.Drawing.Size(100, 18)
        Me.lblNewspaper.Text = "Newspapers"
        Me.txtIssuedBooks.Location = New System.Drawing.Point(120, 42)
        Me.txtReturnedBooks.Location = New System.Drawing.Point(220, 42)
        Me.txtIssuedMagazines.Location = New System.Drawing.Point(120, 69)
        Me.txtReturnedMagazines.Location = New System.Drawing.Point(220, 69)
        Me.txtIssuedNewspaper.Location = New System.Drawing.Point(120, 96)
        Me.txtReturnedNewspaper.Location = New System.Drawing.Point(220, 96)
        For Each t As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.txtIssuedBooks, Me.txtReturnedBooks, Me.txtIssuedMagazines, Me.txtReturnedMagazines, Me.txtIssuedNewspaper, Me.txtReturnedNewspaper}
            t.ReadOnly = True
            t.Size = New System.Drawing.Size(90, 20)
            t.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Next
        '
        'frmMenu
        '
        Me.ClientSize = New System.Drawing.Size(360, 185)
        Me.Controls.Add(Me.grpToday)
        Me.Controls.Add(Me.lblDate)
        Me.ControlBox = False
        Me.Name = "frmMenu"
        Me.Text = "Menu"
        Me.grpToday.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents grpToday As System.Windows.Forms.GroupBox
    Friend WithEvents lblBooks As System.Windows.Forms.Label
    Friend WithEvents lblMagazines As System.Windows.Forms.Label
    Friend WithEvents lblNewspaper As System.Windows.Forms.Label
    Friend WithEvents lblIssued As System.Windows.Forms.Label
    Friend WithEvents lblReturned As System.Windows.Forms.Label
    Friend WithEvents txtIssuedBooks As System.Windows.Forms.TextBox
    Friend WithEvents txtReturnedBooks As System.Windows.Forms.TextBox
    Friend WithEvents txtIssuedMagazines As System.Windows.Forms.TextBox
    Friend WithEvents txtReturnedMagazines As System.Windows.Forms.TextBox
    Friend WithEvents txtIssuedNewspaper As System.Windows.Forms.TextBox
    Friend WithEvents txtReturnedNewspaper As System.Windows.Forms.TextBox
End Class
