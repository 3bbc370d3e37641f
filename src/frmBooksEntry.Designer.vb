<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBooksEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBooksEntry))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAccessionNumber = New System.Windows.Forms.TextBox()
        Me.txtClassNo = New System.Windows.Forms.TextBox()
        Me.cmbAuthor = New System.Windows.Forms.ComboBox()
        Me.picCoverPage = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grpOparation = New System.Windows.Forms.GroupBox()
        Me.txtOperation = New System.Windows.Forms.Label()
        Me.chkShowPic = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.dtPurchaseDate = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkAuto = New System.Windows.Forms.CheckBox()
        Me.cmbPublisherPlace = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbSubject = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbPublisherName = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbTitle = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkReferenceBook = New System.Windows.Forms.CheckBox()
        Me.txtEdition = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtVolume = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPages = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbBookSource = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtBillNumber = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtAddInfo = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbContent = New System.Windows.Forms.RadioButton()
        Me.rdbCoverPage = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dtBillDate = New System.Windows.Forms.DateTimePicker()
        Me.txtCDInfo = New System.Windows.Forms.TextBox()
        Me.cmbBookPlace = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbSubTitle = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtISBNNo = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtISSNNO = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtSeries = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtSubSeries = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbCurrency = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbSourcePlace = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtSearchKeys = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkMultipleCopy = New System.Windows.Forms.CheckBox()
        Me.txtNoofBooks = New System.Windows.Forms.TextBox()
        Me.lblNoofBooks = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmbPrintLang = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBookNo = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtCostInfo = New System.Windows.Forms.TextBox()
        Me.txtOtherAuthors = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbIndexPlates = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtVolTitle = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        CType(Me.picCoverPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpOparation.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblTitle.Location = New System.Drawing.Point(353, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(265, 33)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Books Entry Form"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(15, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Accession Number *"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(15, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Class No."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(19, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "First Author"
        '
        'txtAccessionNumber
        '
        Me.txtAccessionNumber.BackColor = System.Drawing.Color.White
        Me.txtAccessionNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccessionNumber.Location = New System.Drawing.Point(166, 48)
        Me.txtAccessionNumber.MaxLength = 10
        Me.txtAccessionNumber.Name = "txtAccessionNumber"
        Me.txtAccessionNumber.Size = New System.Drawing.Size(143, 22)
        Me.txtAccessionNumber.TabIndex = 1
        '
        'txtClassNo
        '
        Me.txtClassNo.BackColor = System.Drawing.Color.White
        Me.txtClassNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClassNo.Location = New System.Drawing.Point(87, 74)
        Me.txtClassNo.MaxLength = 100
        Me.txtClassNo.Name = "txtClassNo"
        Me.txtClassNo.Size = New System.Drawing.Size(222, 22)
        Me.txtClassNo.TabIndex = 5
        '
        'cmbAuthor
        '
        Me.cmbAuthor.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbAuthor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAuthor.FormattingEnabled = True
        Me.cmbAuthor.ItemHeight = 16
        Me.cmbAuthor.Location = New System.Drawing.Point(135, 183)
        Me.cmbAuthor.MaxLength = 200
        Me.cmbAuthor.Name = "cmbAuthor"
        Me.cmbAuthor.Size = New System.Drawing.Size(418, 24)
        Me.cmbAuthor.TabIndex = 13
        '
        'picCoverPage
        '
        Me.picCoverPage.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.picCoverPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCoverPage.ErrorImage = CType(resources.GetObject("picCoverPage.ErrorImage"), System.Drawing.Image)
        Me.picCoverPage.InitialImage = CType(resources.GetObject("picCoverPage.InitialImage"), System.Drawing.Image)
        Me.picCoverPage.Location = New System.Drawing.Point(3, 3)
        Me.picCoverPage.Name = "picCoverPage"
        Me.picCoverPage.Size = New System.Drawing.Size(404, 458)
        Me.picCoverPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCoverPage.TabIndex = 42
        Me.picCoverPage.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.grpOparation)
        Me.Panel1.Controls.Add(Me.chkShowPic)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Location = New System.Drawing.Point(-1, -2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1030, 44)
        Me.Panel1.TabIndex = 1
        '
        'grpOparation
        '
        Me.grpOparation.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpOparation.Controls.Add(Me.txtOperation)
        Me.grpOparation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOparation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpOparation.Location = New System.Drawing.Point(0, 0)
        Me.grpOparation.Name = "grpOparation"
        Me.grpOparation.Size = New System.Drawing.Size(108, 42)
        Me.grpOparation.TabIndex = 42
        Me.grpOparation.TabStop = False
        Me.grpOparation.Text = "Operation"
        '
        'txtOperation
        '
        Me.txtOperation.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOperation.Location = New System.Drawing.Point(3, 18)
        Me.txtOperation.Name = "txtOperation"
        Me.txtOperation.Size = New System.Drawing.Size(99, 21)
        Me.txtOperation.TabIndex = 0
        Me.txtOperation.Text = "NEW"
        Me.txtOperation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkShowPic
        '
        Me.chkShowPic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowPic.ForeColor = System.Drawing.Color.Yellow
        Me.chkShowPic.Location = New System.Drawing.Point(626, 0)
        Me.chkShowPic.Name = "chkShowPic"
        Me.chkShowPic.Size = New System.Drawing.Size(109, 42)
        Me.chkShowPic.TabIndex = 82
        Me.chkShowPic.Text = "Show &Cover Page/Content"
        Me.chkShowPic.UseVisualStyleBackColor = True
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
        Me.cmdCancel.Location = New System.Drawing.Point(872, 77)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(105, 26)
        Me.cmdCancel.TabIndex = 110
        Me.cmdCancel.Text = "Exit"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.picCoverPage)
        Me.Panel5.Location = New System.Drawing.Point(608, 151)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(374, 470)
        Me.Panel5.TabIndex = 49
        '
        'dtPurchaseDate
        '
        Me.dtPurchaseDate.CalendarMonthBackground = System.Drawing.Color.LightCyan
        Me.dtPurchaseDate.CalendarTitleForeColor = System.Drawing.Color.LightCyan
        Me.dtPurchaseDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtPurchaseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPurchaseDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPurchaseDate.Location = New System.Drawing.Point(95, 102)
        Me.dtPurchaseDate.Name = "dtPurchaseDate"
        Me.dtPurchaseDate.Size = New System.Drawing.Size(102, 22)
        Me.dtPurchaseDate.TabIndex = 8
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(16, 105)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 16)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "Arrival Date"
        '
        'chkAuto
        '
        Me.chkAuto.AutoSize = True
        Me.chkAuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuto.ForeColor = System.Drawing.Color.Navy
        Me.chkAuto.Location = New System.Drawing.Point(315, 50)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(86, 20)
        Me.chkAuto.TabIndex = 2
        Me.chkAuto.Text = "A&utomatic"
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'cmbPublisherPlace
        '
        Me.cmbPublisherPlace.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPublisherPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPublisherPlace.FormattingEnabled = True
        Me.cmbPublisherPlace.ItemHeight = 16
        Me.cmbPublisherPlace.Location = New System.Drawing.Point(455, 237)
        Me.cmbPublisherPlace.MaxLength = 100
        Me.cmbPublisherPlace.Name = "cmbPublisherPlace"
        Me.cmbPublisherPlace.Size = New System.Drawing.Size(147, 24)
        Me.cmbPublisherPlace.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(339, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 16)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Place of Publisher"
        '
        'cmbSubject
        '
        Me.cmbSubject.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubject.FormattingEnabled = True
        Me.cmbSubject.ItemHeight = 16
        Me.cmbSubject.Location = New System.Drawing.Point(135, 264)
        Me.cmbSubject.MaxLength = 100
        Me.cmbSubject.Name = "cmbSubject"
        Me.cmbSubject.Size = New System.Drawing.Size(255, 24)
        Me.cmbSubject.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(19, 267)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 16)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "Subject"
        '
        'cmbPublisherName
        '
        Me.cmbPublisherName.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPublisherName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPublisherName.FormattingEnabled = True
        Me.cmbPublisherName.ItemHeight = 16
        Me.cmbPublisherName.Location = New System.Drawing.Point(135, 237)
        Me.cmbPublisherName.MaxLength = 100
        Me.cmbPublisherName.Name = "cmbPublisherName"
        Me.cmbPublisherName.Size = New System.Drawing.Size(189, 24)
        Me.cmbPublisherName.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(19, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 16)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "Publisher's Name"
        '
        'cmbTitle
        '
        Me.cmbTitle.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTitle.FormattingEnabled = True
        Me.cmbTitle.ItemHeight = 16
        Me.cmbTitle.Location = New System.Drawing.Point(135, 130)
        Me.cmbTitle.MaxLength = 200
        Me.cmbTitle.Name = "cmbTitle"
        Me.cmbTitle.Size = New System.Drawing.Size(418, 24)
        Me.cmbTitle.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(19, 133)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 16)
        Me.Label9.TabIndex = 62
        Me.Label9.Text = "Title *"
        '
        'chkReferenceBook
        '
        Me.chkReferenceBook.AutoSize = True
        Me.chkReferenceBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReferenceBook.ForeColor = System.Drawing.Color.Navy
        Me.chkReferenceBook.Location = New System.Drawing.Point(552, 74)
        Me.chkReferenceBook.Name = "chkReferenceBook"
        Me.chkReferenceBook.Size = New System.Drawing.Size(125, 20)
        Me.chkReferenceBook.TabIndex = 7
        Me.chkReferenceBook.Text = "&Reference Book"
        Me.chkReferenceBook.UseVisualStyleBackColor = True
        '
        'txtEdition
        '
        Me.txtEdition.BackColor = System.Drawing.Color.White
        Me.txtEdition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdition.Location = New System.Drawing.Point(73, 346)
        Me.txtEdition.MaxLength = 50
        Me.txtEdition.Name = "txtEdition"
        Me.txtEdition.Size = New System.Drawing.Size(56, 22)
        Me.txtEdition.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(18, 352)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 16)
        Me.Label10.TabIndex = 65
        Me.Label10.Text = "Edition"
        '
        'txtYear
        '
        Me.txtYear.BackColor = System.Drawing.Color.White
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(73, 372)
        Me.txtYear.MaxLength = 6
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(56, 22)
        Me.txtYear.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(18, 376)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 16)
        Me.Label11.TabIndex = 67
        Me.Label11.Text = "Year"
        '
        'txtCost
        '
        Me.txtCost.BackColor = System.Drawing.Color.White
        Me.txtCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCost.Location = New System.Drawing.Point(53, 398)
        Me.txtCost.MaxLength = 10
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(82, 22)
        Me.txtCost.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(18, 402)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 16)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "Cost"
        '
        'txtVolume
        '
        Me.txtVolume.BackColor = System.Drawing.Color.White
        Me.txtVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVolume.Location = New System.Drawing.Point(211, 371)
        Me.txtVolume.MaxLength = 100
        Me.txtVolume.Name = "txtVolume"
        Me.txtVolume.Size = New System.Drawing.Size(66, 22)
        Me.txtVolume.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(137, 374)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 16)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Volume"
        '
        'txtPages
        '
        Me.txtPages.BackColor = System.Drawing.Color.White
        Me.txtPages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPages.Location = New System.Drawing.Point(211, 345)
        Me.txtPages.MaxLength = 200
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Size = New System.Drawing.Size(179, 22)
        Me.txtPages.TabIndex = 23
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(137, 349)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 16)
        Me.Label14.TabIndex = 71
        Me.Label14.Text = "Pages Info."
        '
        'cmbBookSource
        '
        Me.cmbBookSource.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbBookSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBookSource.FormattingEnabled = True
        Me.cmbBookSource.ItemHeight = 16
        Me.cmbBookSource.Items.AddRange(New Object() {"Purchase", "Specimen", "Grat"})
        Me.cmbBookSource.Location = New System.Drawing.Point(135, 291)
        Me.cmbBookSource.MaxLength = 100
        Me.cmbBookSource.Name = "cmbBookSource"
        Me.cmbBookSource.Size = New System.Drawing.Size(255, 24)
        Me.cmbBookSource.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(19, 294)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 16)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "Book Source"
        '
        'cmbStatus
        '
        Me.cmbStatus.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.ItemHeight = 16
        Me.cmbStatus.Items.AddRange(New Object() {"Good", "Normal", "Bad", "Lost"})
        Me.cmbStatus.Location = New System.Drawing.Point(429, 426)
        Me.cmbStatus.MaxLength = 20
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(173, 24)
        Me.cmbStatus.TabIndex = 33
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(335, 429)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 16)
        Me.Label16.TabIndex = 77
        Me.Label16.Text = "Book's Status"
        '
        'txtBillNumber
        '
        Me.txtBillNumber.BackColor = System.Drawing.Color.White
        Me.txtBillNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillNumber.Location = New System.Drawing.Point(486, 102)
        Me.txtBillNumber.MaxLength = 15
        Me.txtBillNumber.Name = "txtBillNumber"
        Me.txtBillNumber.Size = New System.Drawing.Size(177, 22)
        Me.txtBillNumber.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(437, 105)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 16)
        Me.Label17.TabIndex = 79
        Me.Label17.Text = "Bill No."
        '
        'txtAddInfo
        '
        Me.txtAddInfo.BackColor = System.Drawing.Color.White
        Me.txtAddInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddInfo.Location = New System.Drawing.Point(150, 555)
        Me.txtAddInfo.MaxLength = 500
        Me.txtAddInfo.Multiline = True
        Me.txtAddInfo.Name = "txtAddInfo"
        Me.txtAddInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddInfo.Size = New System.Drawing.Size(409, 58)
        Me.txtAddInfo.TabIndex = 38
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(16, 570)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(136, 16)
        Me.Label18.TabIndex = 81
        Me.Label18.Text = "Additional Information"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbContent)
        Me.GroupBox1.Controls.Add(Me.rdbCoverPage)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(671, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 33)
        Me.GroupBox1.TabIndex = 83
        Me.GroupBox1.TabStop = False
        '
        'rdbContent
        '
        Me.rdbContent.AutoSize = True
        Me.rdbContent.ForeColor = System.Drawing.Color.Navy
        Me.rdbContent.Location = New System.Drawing.Point(130, 10)
        Me.rdbContent.Name = "rdbContent"
        Me.rdbContent.Size = New System.Drawing.Size(71, 20)
        Me.rdbContent.TabIndex = 1
        Me.rdbContent.Text = "Content"
        Me.rdbContent.UseVisualStyleBackColor = True
        '
        'rdbCoverPage
        '
        Me.rdbCoverPage.AutoSize = True
        Me.rdbCoverPage.Checked = True
        Me.rdbCoverPage.ForeColor = System.Drawing.Color.Navy
        Me.rdbCoverPage.Location = New System.Drawing.Point(6, 10)
        Me.rdbCoverPage.Name = "rdbCoverPage"
        Me.rdbCoverPage.Size = New System.Drawing.Size(98, 20)
        Me.rdbCoverPage.TabIndex = 0
        Me.rdbCoverPage.TabStop = True
        Me.rdbCoverPage.Text = "Cover Page"
        Me.rdbCoverPage.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(233, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 16)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "Bill Date"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(19, 533)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(102, 16)
        Me.Label19.TabIndex = 85
        Me.Label19.Text = "CDs Information"
        '
        'dtBillDate
        '
        Me.dtBillDate.CalendarMonthBackground = System.Drawing.Color.LightCyan
        Me.dtBillDate.CalendarTitleForeColor = System.Drawing.Color.LightCyan
        Me.dtBillDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtBillDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBillDate.Location = New System.Drawing.Point(297, 102)
        Me.dtBillDate.Name = "dtBillDate"
        Me.dtBillDate.ShowCheckBox = True
        Me.dtBillDate.Size = New System.Drawing.Size(117, 22)
        Me.dtBillDate.TabIndex = 10
        '
        'txtCDInfo
        '
        Me.txtCDInfo.BackColor = System.Drawing.Color.White
        Me.txtCDInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCDInfo.Location = New System.Drawing.Point(126, 530)
        Me.txtCDInfo.MaxLength = 100
        Me.txtCDInfo.Name = "txtCDInfo"
        Me.txtCDInfo.Size = New System.Drawing.Size(312, 22)
        Me.txtCDInfo.TabIndex = 37
        '
        'cmbBookPlace
        '
        Me.cmbBookPlace.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbBookPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBookPlace.FormattingEnabled = True
        Me.cmbBookPlace.ItemHeight = 16
        Me.cmbBookPlace.Location = New System.Drawing.Point(450, 398)
        Me.cmbBookPlace.MaxLength = 50
        Me.cmbBookPlace.Name = "cmbBookPlace"
        Me.cmbBookPlace.Size = New System.Drawing.Size(152, 24)
        Me.cmbBookPlace.TabIndex = 31
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(360, 402)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 16)
        Me.Label20.TabIndex = 87
        Me.Label20.Text = "Book Place"
        '
        'cmbSubTitle
        '
        Me.cmbSubTitle.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSubTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubTitle.FormattingEnabled = True
        Me.cmbSubTitle.ItemHeight = 16
        Me.cmbSubTitle.Location = New System.Drawing.Point(135, 157)
        Me.cmbSubTitle.MaxLength = 200
        Me.cmbSubTitle.Name = "cmbSubTitle"
        Me.cmbSubTitle.Size = New System.Drawing.Size(418, 24)
        Me.cmbSubTitle.TabIndex = 12
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(19, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(61, 16)
        Me.Label22.TabIndex = 89
        Me.Label22.Text = "Sub Title"
        '
        'txtISBNNo
        '
        Me.txtISBNNo.BackColor = System.Drawing.Color.White
        Me.txtISBNNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtISBNNo.Location = New System.Drawing.Point(466, 292)
        Me.txtISBNNo.MaxLength = 50
        Me.txtISBNNo.Name = "txtISBNNo"
        Me.txtISBNNo.Size = New System.Drawing.Size(136, 22)
        Me.txtISBNNo.TabIndex = 20
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(403, 295)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 16)
        Me.Label23.TabIndex = 91
        Me.Label23.Text = "ISBN No."
        '
        'txtISSNNO
        '
        Me.txtISSNNO.BackColor = System.Drawing.Color.White
        Me.txtISSNNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtISSNNO.Location = New System.Drawing.Point(466, 318)
        Me.txtISSNNO.MaxLength = 50
        Me.txtISSNNO.Name = "txtISSNNO"
        Me.txtISSNNO.Size = New System.Drawing.Size(136, 22)
        Me.txtISSNNO.TabIndex = 21
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(403, 321)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 16)
        Me.Label24.TabIndex = 93
        Me.Label24.Text = "ISSN No."
        '
        'txtSeries
        '
        Me.txtSeries.BackColor = System.Drawing.Color.White
        Me.txtSeries.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeries.Location = New System.Drawing.Point(102, 479)
        Me.txtSeries.MaxLength = 100
        Me.txtSeries.Name = "txtSeries"
        Me.txtSeries.Size = New System.Drawing.Size(335, 22)
        Me.txtSeries.TabIndex = 35
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(19, 485)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 16)
        Me.Label25.TabIndex = 95
        Me.Label25.Text = "Series"
        '
        'txtSubSeries
        '
        Me.txtSubSeries.BackColor = System.Drawing.Color.White
        Me.txtSubSeries.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubSeries.Location = New System.Drawing.Point(102, 504)
        Me.txtSubSeries.MaxLength = 100
        Me.txtSubSeries.Name = "txtSubSeries"
        Me.txtSubSeries.Size = New System.Drawing.Size(335, 22)
        Me.txtSubSeries.TabIndex = 36
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(19, 507)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(74, 16)
        Me.Label26.TabIndex = 97
        Me.Label26.Text = "Sub Series"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrency.FormattingEnabled = True
        Me.cmbCurrency.ItemHeight = 16
        Me.cmbCurrency.Location = New System.Drawing.Point(277, 399)
        Me.cmbCurrency.MaxLength = 10
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(74, 24)
        Me.cmbCurrency.TabIndex = 30
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(216, 402)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(61, 16)
        Me.Label27.TabIndex = 101
        Me.Label27.Text = "Currency"
        '
        'cmbLanguage
        '
        Me.cmbLanguage.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.ItemHeight = 16
        Me.cmbLanguage.Location = New System.Drawing.Point(102, 426)
        Me.cmbLanguage.MaxLength = 100
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(222, 24)
        Me.cmbLanguage.TabIndex = 32
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(19, 429)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(69, 16)
        Me.Label28.TabIndex = 103
        Me.Label28.Text = "Language"
        '
        'cmbSourcePlace
        '
        Me.cmbSourcePlace.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbSourcePlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSourcePlace.FormattingEnabled = True
        Me.cmbSourcePlace.ItemHeight = 16
        Me.cmbSourcePlace.Location = New System.Drawing.Point(135, 318)
        Me.cmbSourcePlace.MaxLength = 200
        Me.cmbSourcePlace.Name = "cmbSourcePlace"
        Me.cmbSourcePlace.Size = New System.Drawing.Size(255, 24)
        Me.cmbSourcePlace.TabIndex = 19
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(19, 321)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(89, 16)
        Me.Label29.TabIndex = 105
        Me.Label29.Text = "Source Place"
        '
        'txtSearchKeys
        '
        Me.txtSearchKeys.BackColor = System.Drawing.Color.White
        Me.txtSearchKeys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchKeys.Location = New System.Drawing.Point(103, 453)
        Me.txtSearchKeys.MaxLength = 500
        Me.txtSearchKeys.Name = "txtSearchKeys"
        Me.txtSearchKeys.Size = New System.Drawing.Size(456, 22)
        Me.txtSearchKeys.TabIndex = 34
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(20, 459)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 16)
        Me.Label30.TabIndex = 107
        Me.Label30.Text = "Search Keys"
        '
        'chkMultipleCopy
        '
        Me.chkMultipleCopy.AutoSize = True
        Me.chkMultipleCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMultipleCopy.ForeColor = System.Drawing.Color.Navy
        Me.chkMultipleCopy.Location = New System.Drawing.Point(436, 48)
        Me.chkMultipleCopy.Name = "chkMultipleCopy"
        Me.chkMultipleCopy.Size = New System.Drawing.Size(108, 20)
        Me.chkMultipleCopy.TabIndex = 3
        Me.chkMultipleCopy.Text = "Multiple Copy"
        Me.chkMultipleCopy.UseVisualStyleBackColor = True
        '
        'txtNoofBooks
        '
        Me.txtNoofBooks.BackColor = System.Drawing.Color.White
        Me.txtNoofBooks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoofBooks.Location = New System.Drawing.Point(666, 48)
        Me.txtNoofBooks.MaxLength = 4
        Me.txtNoofBooks.Name = "txtNoofBooks"
        Me.txtNoofBooks.Size = New System.Drawing.Size(68, 22)
        Me.txtNoofBooks.TabIndex = 4
        Me.txtNoofBooks.Visible = False
        '
        'lblNoofBooks
        '
        Me.lblNoofBooks.AutoSize = True
        Me.lblNoofBooks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoofBooks.ForeColor = System.Drawing.Color.Navy
        Me.lblNoofBooks.Location = New System.Drawing.Point(551, 51)
        Me.lblNoofBooks.Name = "lblNoofBooks"
        Me.lblNoofBooks.Size = New System.Drawing.Size(112, 16)
        Me.lblNoofBooks.TabIndex = 109
        Me.lblNoofBooks.Text = "Number of Books"
        Me.lblNoofBooks.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(761, 77)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(105, 26)
        Me.cmdSave.TabIndex = 111
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmbPrintLang
        '
        Me.cmbPrintLang.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbPrintLang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrintLang.FormattingEnabled = True
        Me.cmbPrintLang.ItemHeight = 16
        Me.cmbPrintLang.Location = New System.Drawing.Point(850, 47)
        Me.cmbPrintLang.MaxLength = 10
        Me.cmbPrintLang.Name = "cmbPrintLang"
        Me.cmbPrintLang.Size = New System.Drawing.Size(135, 24)
        Me.cmbPrintLang.TabIndex = 112
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(751, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 16)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "Print Language"
        '
        'txtBookNo
        '
        Me.txtBookNo.BackColor = System.Drawing.Color.White
        Me.txtBookNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBookNo.Location = New System.Drawing.Point(383, 76)
        Me.txtBookNo.MaxLength = 100
        Me.txtBookNo.Name = "txtBookNo"
        Me.txtBookNo.Size = New System.Drawing.Size(152, 22)
        Me.txtBookNo.TabIndex = 6
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(313, 79)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(64, 16)
        Me.Label31.TabIndex = 114
        Me.Label31.Text = "Book No."
        '
        'txtCostInfo
        '
        Me.txtCostInfo.BackColor = System.Drawing.Color.White
        Me.txtCostInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostInfo.Location = New System.Drawing.Point(135, 398)
        Me.txtCostInfo.MaxLength = 100
        Me.txtCostInfo.Name = "txtCostInfo"
        Me.txtCostInfo.Size = New System.Drawing.Size(82, 22)
        Me.txtCostInfo.TabIndex = 29
        '
        'txtOtherAuthors
        '
        Me.txtOtherAuthors.BackColor = System.Drawing.Color.White
        Me.txtOtherAuthors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherAuthors.Location = New System.Drawing.Point(135, 211)
        Me.txtOtherAuthors.MaxLength = 200
        Me.txtOtherAuthors.Name = "txtOtherAuthors"
        Me.txtOtherAuthors.Size = New System.Drawing.Size(418, 22)
        Me.txtOtherAuthors.TabIndex = 14
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(20, 214)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(115, 16)
        Me.Label32.TabIndex = 118
        Me.Label32.Text = "Other Authors Info."
        '
        'cmbIndexPlates
        '
        Me.cmbIndexPlates.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbIndexPlates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIndexPlates.FormattingEnabled = True
        Me.cmbIndexPlates.ItemHeight = 16
        Me.cmbIndexPlates.Items.AddRange(New Object() {"Includes Index", "Includes Plates"})
        Me.cmbIndexPlates.Location = New System.Drawing.Point(466, 343)
        Me.cmbIndexPlates.MaxLength = 40
        Me.cmbIndexPlates.Name = "cmbIndexPlates"
        Me.cmbIndexPlates.Size = New System.Drawing.Size(134, 24)
        Me.cmbIndexPlates.TabIndex = 24
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(405, 347)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(58, 16)
        Me.Label33.TabIndex = 120
        Me.Label33.Text = "Includes"
        '
        'txtVolTitle
        '
        Me.txtVolTitle.BackColor = System.Drawing.Color.White
        Me.txtVolTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVolTitle.Location = New System.Drawing.Point(371, 371)
        Me.txtVolTitle.MaxLength = 200
        Me.txtVolTitle.Name = "txtVolTitle"
        Me.txtVolTitle.Size = New System.Drawing.Size(229, 22)
        Me.txtVolTitle.TabIndex = 27
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(289, 373)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(83, 16)
        Me.Label34.TabIndex = 122
        Me.Label34.Text = "Volume Title"
        '
        'frmBooksEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(993, 625)
        Me.Controls.Add(Me.txtVolTitle)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.cmbIndexPlates)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtOtherAuthors)
        Me.Controls.Add(Me.txtCostInfo)
        Me.Controls.Add(Me.txtBookNo)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cmbPrintLang)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtNoofBooks)
        Me.Controls.Add(Me.lblNoofBooks)
        Me.Controls.Add(Me.chkMultipleCopy)
        Me.Controls.Add(Me.txtSearchKeys)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.cmbSourcePlace)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.cmbLanguage)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtSubSeries)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtSeries)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtISSNNO)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtISBNNo)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmbSubTitle)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cmbBookPlace)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtCDInfo)
        Me.Controls.Add(Me.dtBillDate)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtAddInfo)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtBillNumber)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmbBookSource)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtVolume)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtPages)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtCost)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtEdition)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.chkReferenceBook)
        Me.Controls.Add(Me.cmbTitle)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbPublisherName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbSubject)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbPublisherPlace)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkAuto)
        Me.Controls.Add(Me.dtPurchaseDate)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmbAuthor)
        Me.Controls.Add(Me.txtClassNo)
        Me.Controls.Add(Me.txtAccessionNumber)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmBooksEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Books Entry Form"
        CType(Me.picCoverPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpOparation.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAccessionNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtClassNo As System.Windows.Forms.TextBox
    Friend WithEvents cmbAuthor As System.Windows.Forms.ComboBox
    Friend WithEvents picCoverPage As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpOparation As System.Windows.Forms.GroupBox
    Friend WithEvents txtOperation As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents dtPurchaseDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPublisherPlace As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbSubject As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbPublisherName As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkReferenceBook As System.Windows.Forms.CheckBox
    Friend WithEvents txtEdition As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtVolume As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPages As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbBookSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtBillNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtAddInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkShowPic As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbContent As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCoverPage As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCDInfo As System.Windows.Forms.TextBox
    Friend WithEvents cmbBookPlace As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbSubTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtISBNNo As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtISSNNO As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtSeries As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtSubSeries As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbSourcePlace As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtSearchKeys As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkMultipleCopy As System.Windows.Forms.CheckBox
    Friend WithEvents txtNoofBooks As System.Windows.Forms.TextBox
    Friend WithEvents lblNoofBooks As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmbPrintLang As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBookNo As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtCostInfo As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherAuthors As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmbIndexPlates As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtVolTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
End Class
