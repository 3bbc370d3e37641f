' Shows and saves application environment settings: session description, default font face, print
' preview and cover page flags, current-date policy and default member type. On load, the fields
' are filled from GetEnvironment calls and global G__ values, and the member-type list is read
' from the L_MemberType table over an OleDb connection. Three buttons each save their own group of
' settings through SetEnvironment. Each save first requires Perm.Modify to equal "Y". Escape
' closes the form and Enter moves focus to the next control.
Imports System.Windows.Forms
Imports DatabaseLibrary
Imports System.Data.OleDb
Imports CommonLibrary

Public Class frmSetup

    ''' <summary>
    ''' Built with 460. The three save paths each check its Modify value before writing anything.
    ''' </summary>
    Private Perm As New PermissionOnCCC(460)

    Private Sub frmSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cmd As OleDbCommand
        Dim Rs As OleDbDataReader = Nothing
        Dim Cnn As Object = New OleDbConnection

        Cnn.ConnectionString = ConString
        Cnn.open()

        txtSessionDesc.Text = GetEnvironment("SessionDesc", "**")
        txtFontFace.Text = GetEnvironment("FefaultFntFace", "**")

        ' The box is ticked only when the trimmed global is exactly "Y". Any other value,
        ' including blank, leaves it unticked.
        If Trim(G__SHOWPRINTPREVIEW) = "Y" Then
            chkShowPrintPreview.Checked = True
        Else
            chkShowPrintPreview.Checked = False
        End If

        If Trim(G__SHOWCOVERPAGE) = "Y" Then
            chkShowCoverPage.Checked = True
        Else
            chkShowCoverPage.Checked = False
        End If


        ' Any value other than "Automatic", such as an unset policy, selects Manual.
        If Trim(G__CUR_DATE_POLICY) = "Automatic" Then
            rdbCurDateAutomatic.Checked = True
        Else
            rdbCurDateManual.Checked = True
        End If

        ' The combo items come straight from the table, trimmed, in reader order.
        Cmd = New OleDbCommand("Select MemberType From L_MemberType", Cnn)
        Try
            Rs = Cmd.ExecuteReader

            While Rs.Read
                cmbMemberType.Items.Add(Trim(Rs.GetString(0)))
            End While
        Finally
            ' Runs even if the query throws, so the reader and connection are closed either way.
            If Rs IsNot Nothing Then Rs.Close()
            Cnn.Close()
        End Try
        Cmd = Nothing
        ' Set after the items load. The text need not match a list entry.
        cmbMemberType.Text = Trim(GetEnvironment("DefaultMemberType", G__CURRENT_UID))

        Cnn.Close()

    End Sub

    Private Sub frmSetup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = vbKeyEscape Then
            ExitPoint()
        ElseIf KeyAscii = vbKeyReturn Then
            ' Enter is turned into a Tab so the user steps through fields from the keyboard.
            SendKeys.Send("{TAB}")
        End If

        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub ExitPoint()

        Me.Close()

    End Sub

    Private Sub SaveDataGeneral()

        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If


        ' These three settings are saved with the current user id, while font face, session
        ' description and date policy use "**".
        SetEnvironment("ShowPrintPrev", IIf(chkShowPrintPreview.Checked, "Y", "N"), G__CURRENT_UID, "")
        SetEnvironment("ShowCoverPage", IIf(chkShowCoverPage.Checked, "Y", "N"), G__CURRENT_UID, "")

        SetEnvironment("DefaultMemberType", Trim(cmbMemberType.Text), G__CURRENT_UID, "")
        ' Member Type

        SetEnvironment("FefaultFntFace", Trim(txtFontFace.Text), "**", "")


    End Sub

    Private Sub SaveDataCurDate()
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Writes the same "Automatic"/"Manual" strings that the load check compares against.
        If rdbCurDateAutomatic.Checked = True Then
            SetEnvironment("Cur_Date_Policy", "Automatic", "**", "")
        Else
            SetEnvironment("Cur_Date_Policy", "Manual", "**", "")
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdGeneralSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGeneralSetup.Click
        SaveDataGeneral()
    End Sub

    Private Sub cmdCurDateSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCurDateSetup.Click
        SaveDataCurDate()
    End Sub

    Private Sub cmdSessionSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSessionSetup.Click
        If Perm.Modify <> "Y" Then
            MsgBox("You are not authorised to modify environment.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' A blank or whitespace-only description is refused before anything is saved.
        If Trim(txtSessionDesc.Text) = "" Then
            MsgBox("Session Description Should Not Be Blank.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        SetEnvironment("SessionDesc", Trim(txtSessionDesc.Text), "**", "")
    End Sub


End Class
