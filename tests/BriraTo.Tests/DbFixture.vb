Imports System.IO

''' <summary>
''' A fresh AutoLib database for the tests that need one: the set-up script creates it and writes
''' ConnectionString.Txt beside BriraTo.exe; the program's own OpenConnection then reads it.
''' </summary>
Public Class DbFixture
    Public Sub New()
        Dim Root As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(Root, "scripts", "setup-db.sh"))
            Root = Path.GetDirectoryName(Root.TrimEnd("/"c))
        End While
        Dim DbName As String = If(Environment.GetEnvironmentVariable("AUTOLIB_TEST_DB"), "autolib_test")
        Dim OutDir As String = Path.GetDirectoryName(GetType(BriraTo.frmMenu).Assembly.Location)
        Dim p As Process = Process.Start(New ProcessStartInfo("bash", String.Format("""{0}"" --fresh {1} ""{2}""", Path.Combine(Root, "scripts", "setup-db.sh"), DbName, OutDir)) With {.UseShellExecute = False})
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New Exception("setup-db.sh failed")
        If Not OpenConnection() Then Throw New Exception("OpenConnection failed")
        G__CURRENT_UID = "ADMIN"
        G__CUR_DATE = Today
    End Sub

    ''' <summary>
    ''' Starts the program on this thread as a user does: the main window opens frmMenu, which
    ''' connects and asks for the log-in, answered here as ADMIN with password a. Forms opened
    ''' afterwards are children of a visible main window, as in the program, which also drops
    ''' Mono's stray messages to closed forms.
    ''' </summary>
    Public Shared Sub StartProgram()
        Dim Main As Form = BriraTo.My.MyProject.Forms.MDIParent1
        If Main.Visible Then Exit Sub
        Dim Answered As Boolean
        G__CONNECTION.Close()
        AddHandler Application.ThreadException, AddressOf BriraTo.My.MyApplication.OnThreadException
        Using t As New Threading.Timer(Sub(s)
                                           Dim f As frmLogin = Application.OpenForms.OfType(Of frmLogin).FirstOrDefault(Function(x) x.Visible)
                                           If f Is Nothing Or Answered Then Exit Sub
                                           Answered = True
                                           f.BeginInvoke(New MethodInvoker(Sub()
                                                                               f.txtUserID.Text = "ADMIN" : f.txtPassword.Text = "a"
                                                                               f.cmdOK.PerformClick()
                                                                           End Sub))
                                       End Sub, Nothing, 50, 50)
            Main.Show()
        End Using
        G__CUR_DATE = Today
    End Sub

    ''' <summary>
    ''' Runs SQL, through the program's own OleDb classes, with ? markers bound to values in order and gives the first column of the first
    ''' row (Nothing when there is no row).
    ''' </summary>
    Public Shared Function Sql(ByVal Text As String, ByVal ParamArray Values() As Object) As Object
        Dim Program As Reflection.Assembly = GetType(BriraTo.frmMenu).Assembly
        Dim Con As Object = Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbConnection"), ConString)
        Con.Open()
        Dim Cmd As Object = Activator.CreateInstance(Program.GetType("System.Data.OleDb.OleDbCommand"), Text, Con)
        For Each v As Object In Values
            Cmd.Parameters.AddWithValue("@p", v)
        Next
        Sql = Cmd.ExecuteScalar
        Con.Close()
    End Function
End Class

<CollectionDefinition("db")>
Public Class DbCollection
    Implements ICollectionFixture(Of DbFixture)
End Class
