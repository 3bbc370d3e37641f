Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler System.Windows.Forms.Application.ThreadException, AddressOf OnThreadException
        End Sub

        ''' <summary>
        ''' Under Mono a closed MDI child can still get a queued window message, which throws
        ''' ObjectDisposedException in the message loop: that message is dropped. Other errors get
        ''' the usual Windows Forms dialog.
        ''' </summary>
        Friend Shared Sub OnThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
            If TypeOf e.Exception Is ObjectDisposedException Then Exit Sub
            Using d As New System.Windows.Forms.ThreadExceptionDialog(e.Exception)
                If d.ShowDialog() = System.Windows.Forms.DialogResult.Abort Then End
            End Using
        End Sub
    End Class
End Namespace
