' A date-picker dialog whose behaviour depends on the shared USEANDTHROW value set before opening.
' In "CurrentDate" mode it suggests the day after G__CUR_DATE, and Enter stores the picked date
' through SetEnvironment and then calls PrintCurrentTransaction. Escape sets USEANDTHROW to
' "ESCAP" so the caller can tell a cancel apart.
Imports System.Windows.Forms

Public Class frmDate
    Private Sub frmDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            USEANDTHROW = "ESCAP"
            Me.Close()
        End If
        e.KeyChar = Chr(KeyAscii)
        ' A key code of zero suppresses the keystroke.
        If KeyAscii = 0 Then e.Handled = True
    End Sub
    Private Sub frmDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If USEANDTHROW = "CurrentDate" Then
            Me.Text = "Current Date"
            ' Adds one whole day via the OLE Automation date serial.
            dtDate.Value = Date.FromOADate(G__CUR_DATE.ToOADate + 1)
        ElseIf USEANDTHROW = "CurrentVoucherDate" Then
        ElseIf USEANDTHROW = "FinancialYear" Then
        End If
    End Sub
    Private Sub dtDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            If USEANDTHROW = "CurrentDate" Then
                ' A non-ADMIN user may not set the date while the policy is "Automatic".
                If Trim(G__CUR_DATE_POLICY) = "Automatic" And Trim(G__CURRENT_UID) <> "ADMIN" Then
                    MsgBox("You Can't Set Current Date. The Current Date Policy Has Been Set As Automatic. Meet administrator to set it Manual.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                Else
                    ' The comparison is strict, so a non-ADMIN user picking exactly the lock date
                    ' is refused.
                    If dtDate.Value > G__ADMIN_LOCK_DATE Or Trim(G__CURRENT_UID) = "ADMIN" Then
                        Call SetEnvironment("Cur_Date", Format(dtDate.Value, "dd-MMM-yyyy"), "**", "")
                        Call PrintCurrentTransaction()
                    Else
                        MsgBox("You Can't Set Current Date Before The Admin Lock Date. Meet administrator to unlock it.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                    End If
                End If
            ElseIf USEANDTHROW = "CurrentVoucherDate" Then
            End If
            ' Closes after Enter even when the date was refused.
            Me.Close()
        End If
    End Sub
End Class
