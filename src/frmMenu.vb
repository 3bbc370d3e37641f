''' <summary>
''' The desktop behind the other MDI children: opens the connection, asks for the log-in, loads the
''' session's settings and shows today's issue and return counts.
''' </summary>
Public Class frmMenu

    Public Sub New()
        InitializeComponent()
        ' Set here rather than in Load: under Mono a form made an MDI child during its own Load
        ' is loaded a second time.
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub frmMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not OpenConnection() Then
            MsgBox("Fail to make connection to the Database Server.", MsgBoxStyle.Critical)
            End
        End If
        If frmLogin.ShowDialog() <> DialogResult.OK Then End
        LoadSessionEnvironment()
        MDIParent1.BlockUnauthorisedServices()
        PrintCurrentTransaction()
    End Sub

    ''' <summary>
    ''' The globals that SetEnvironment keeps in step, read back at log-in.
    ''' </summary>
    Public Sub LoadSessionEnvironment()
        Dim CurDate As String = GetEnvironment("Cur_Date")
        Dim LockDate As String = GetEnvironment("Admin_Lock_Date")
        G__CUR_DATE_POLICY = GetEnvironment("Cur_Date_Policy")
        If Trim(G__CUR_DATE_POLICY) = "Automatic" Or CurDate = "" Then
            G__CUR_DATE = GetServerDateTime().Date
        Else
            G__CUR_DATE = CDate(CurDate)
        End If
        If LockDate <> "" Then G__ADMIN_LOCK_DATE = CDate(Decrypt_v1(LockDate))
        G__SHOWPRINTPREVIEW = GetEnvironment("ShowPrintPrev", G__CURRENT_UID)
        G__SHOWCOVERPAGE = GetEnvironment("ShowCoverPage", G__CURRENT_UID)
        G__tmpMemberType = GetEnvironment("DefaultMemberType", G__CURRENT_UID)
        G__VOUCHER_DATE_POLICY = GetEnvironment("VoucherDtPolicy")
        G__VOUCHER_NUMBER_POLICY = GetEnvironment("VoucherNoPolicy")
        ' The print language the entry and issue/return screens start with: the first of L_Language.
        Dim Con As New OleDb.OleDbConnection With {.ConnectionString = ConString}
        Con.Open()
        G__PRINT_LANG = Trim(New OleDb.OleDbCommand("Select PrintLanguage From L_Language", Con).ExecuteScalar & "")
        Con.Close()
        lblDate.Text = "Today is:[" & Format(G__CUR_DATE, "dd-MMM-yyyy") & "]"
    End Sub

    Private Sub lblDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate.Click
        USEANDTHROW = "CurrentDate"
        frmDate.ShowDialog()
    End Sub

    Public Sub ExitPointFromSoftware()
        End
    End Sub
End Class
