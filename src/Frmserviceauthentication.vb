' Lets an operator pick a user other than ADMIN and edit that user's permission for each service
' in a grid, then save it. Grid columns are 0 Allowed tick, 1 ServiceNo, 2 service name, and 3 to
' 8 the Y/N flags for add, modify, delete, display, print and duplicate print. Load fills the user
' list and the grid with service defaults from P_Services. Choosing a user reloads those defaults,
' then overlays that user's saved rows from P_ServiceAuthentication. Entering a cell copies that
' row's flags into the Permission checkboxes, and ticking a checkbox writes Y or N back into the
' current row; Set replaces all of the user's saved rows with the grid's contents in one
' transaction.
Imports System.Data.OleDb
Public Class frmServiceAuthentication
    Private Sub frmServiceAuthentication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oCn As New OleDb.OleDbConnection
        Dim oCm As OleDb.OleDbCommand
        Dim oRs As OleDb.OleDbDataReader
        oCn.ConnectionString = ConString
        oCn.Open()
        Try
        Me.MdiParent = My.Forms.MDIParent1
        'fill combo with users
        oCm = New OleDb.OleDbCommand("Select U_ID From P_User Where Not U_ID='ADMIN'", oCn)
        ' ADMIN is excluded by the query, so its permissions can never be chosen or changed on
        ' this form.
        oRs = oCm.ExecuteReader
        While oRs.Read
            ' Ids are trimmed when listed, and every later query trims cmbUser.Text the same way
            ' before binding it.
            cmbUser.Items.Add(Trim(oRs.GetString(0)))
        End While
        oCm = Nothing
        oRs = Nothing
        ' FillGrid opens its own connection while this one is still open, and leaves the grid
        ' disabled until a user is chosen.
        FillGrid()
        Finally
        oCn.Close()
        End Try
    End Sub
    Private Sub frmServiceAuthentication_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' The key is handled as its character code: 27 is Escape, which closes the form, and 13 is
        ' Enter.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 27 Then
            ExitPoint()
        ElseIf KeyAscii = 13 Then
            ' Enter is turned into a Tab, so it moves focus to the next control instead of acting
            ' on the current one.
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
    ''' <summary>
    ''' Rebuilds the grid from the service defaults, sorted by ServiceNo, and discards any edits or
    ''' user overlay already shown.
    ''' </summary>
    Private Sub FillGrid()
        Dim oCn As New OleDb.OleDbConnection
        Dim oCm As OleDb.OleDbCommand
        Dim oRs As OleDb.OleDbDataReader
        Dim i As Integer
        oCn.ConnectionString = ConString
        oCn.Open()
        Try
        oCm = New OleDb.OleDbCommand("Select DefaultPermission,ServiceNo,ServiceName,AddNew,Mod,Del,Disp,Prn,PrnDupt From P_Services Order By ServiceNo", oCn)
        oRs = oCm.ExecuteReader
        i = 0
        ' Clearing the rows first keeps a reload from appending a second copy of every service.
        Grid.RowCount = 0
        Grid.Columns(0).Width = 60 ' For Check Box
        ' ServiceNo is hidden; a width under MinimumWidth throws under Mono.
        Grid.Columns(1).Width = Grid.Columns(1).MinimumWidth 'ServiceNo
        Grid.Columns(2).Width = 300 'Registration No
        While oRs.Read
            ' Since i is the number of rows already added, inserting at i appends the new row at
            ' the end.
            Grid.Rows.Insert(i)
            ' A DefaultPermission of "1" after trimming ticks Allowed, and any other value leaves
            ' it unticked.
            If Trim(oRs.GetString(0)) = "1" Then
                Grid.Item(0, i).Value = True
            Else
                Grid.Item(0, i).Value = False
            End If
            ' ServiceNo is read as a 16-bit integer, and FindServiceRow later compares it through
            ' CInt.
            Grid.Item(1, i).Value = oRs.GetInt16(1)
            Grid.Item(2, i).Value = oRs.GetString(2)
            Grid.Item(3, i).Value = Trim(oRs.GetString(3))
            Grid.Item(4, i).Value = Trim(oRs.GetString(4))
            Grid.Item(5, i).Value = Trim(oRs.GetString(5))
            Grid.Item(6, i).Value = Trim(oRs.GetString(6))
            Grid.Item(7, i).Value = Trim(oRs.GetString(7))
            Grid.Item(8, i).Value = Trim(oRs.GetString(8))
            i = i + 1
        End While
        ' The grid stays disabled here, and the user selection handler enables it again.
        Grid.Enabled = False
        oCm = Nothing
        oRs = Nothing
        Finally
        oCn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the chosen user's name and, for a non-blank id, loads that user's permissions and
    ''' enables editing and both buttons.
    ''' </summary>
    Private Sub cmbUser_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedValueChanged
        Dim oCn As New OleDb.OleDbConnection
        Dim oCm As OleDb.OleDbCommand
        oCn.ConnectionString = ConString
        oCn.Open()
        oCm = New OleDb.OleDbCommand("Select U_Name From P_User Where U_ID=?", oCn)
        oCm.Parameters.AddWithValue("?", Trim(cmbUser.Text))
        ' When no user matches, ExecuteScalar gives Nothing, and Trim turns that into an empty
        ' label.
        lblUserName.Text = Trim(CStr(oCm.ExecuteScalar))
        oCm = Nothing
        If Trim(cmbUser.Text) <> "" Then
            MarkAuthentication()
            Grid.Enabled = True
            cmbSet.Enabled = True
            cmdDefault.Enabled = True
        End If
        oCn.Close()
    End Sub

    ''' <summary>
    ''' Overlays the selected user's saved permissions on the defaults, so the grid shows one row
    ''' per service whether or not it was saved.
    ''' </summary>
    Private Sub MarkAuthentication()
        Dim oCn As New OleDb.OleDbConnection
        Dim oCm As OleDb.OleDbCommand
        Dim oRs As OleDb.OleDbDataReader
        Dim i As Integer
        oCn.ConnectionString = ConString
        ' FillGrid runs before this connection opens, so its own connection is already closed by
        ' the time this query runs.
        FillGrid()
        oCn.Open()
        oCm = New OleDb.OleDbCommand("Select ServiceNo,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt From P_ServiceAuthentication Where U_ID=? Order By ServiceNo", oCn)
        oCm.Parameters.AddWithValue("?", Trim(cmbUser.Text))
        oRs = oCm.ExecuteReader
        ' Rows are matched by ServiceNo to the grid row holding that service. The grid is first
        ' reloaded with the service defaults, so a service with no saved row keeps its default.
        While oRs.Read
            ' ServiceNo is read with GetValue and CInt, so the match does not depend on its exact
            ' column type.
            i = FindServiceRow(CInt(oRs.GetValue(0)))
            ' A saved row whose service is no longer in P_Services has no grid row, so it is
            ' skipped.
            If i < 0 Then Continue While
            If Trim(oRs.GetString(1)) = "1" Then
                Grid.Item(0, i).Value = True
            Else
                Grid.Item(0, i).Value = False
            End If
            ' Reader columns are one to the left of grid columns here: reader column 2, AddNew,
            ' goes to grid column 3.
            Grid.Item(3, i).Value = Trim(oRs.GetString(2))
            Grid.Item(4, i).Value = Trim(oRs.GetString(3))
            Grid.Item(5, i).Value = Trim(oRs.GetString(4))
            Grid.Item(6, i).Value = Trim(oRs.GetString(5))
            Grid.Item(7, i).Value = Trim(oRs.GetString(6))
            Grid.Item(8, i).Value = Trim(oRs.GetString(7))
        End While
        oCn.Close()
    End Sub

    ''' <summary>
    ''' Scans the grid for the row holding serviceNo and returns -1 if there is none. With
    ''' ServiceNos 5, 7 and 9 in rows 0 to 2, serviceNo 7 returns 1. A repeated number returns its
    ''' first row.
    ''' </summary>
    Private Function FindServiceRow(ByVal serviceNo As Integer) As Integer
        Dim r As Integer
        For r = 0 To Grid.RowCount - 1
            If CInt(Grid.Item(1, r).Value) = serviceNo Then Return r
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Saves the grid as the selected user's full permission set. Either every row is written or,
    ''' on any error, none of the changes are kept.
    ''' </summary>
    Private Sub cmbSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSet.Click
        Dim oCn As New OleDb.OleDbConnection
        Dim oCm As OleDb.OleDbCommand
        Dim i As Integer
        oCn.ConnectionString = ConString
        oCn.Open()
        ' The blank-user check runs after Open, so this branch closes the connection itself before
        ' leaving.
        If Trim(cmbUser.Text) = "" Then
            MsgBox("Select User.", MsgBoxStyle.Critical)
            cmbUser.Focus()
            oCn.Close()
            Exit Sub
        End If
        Dim oTrans As OleDb.OleDbTransaction
        oTrans = oCn.BeginTransaction()
        Try
            ' Deleting all of the user's rows before inserting keeps the saved set exactly equal
            ' to the grid, with one row per service.
            oCm = New OleDb.OleDbCommand("Delete From P_ServiceAuthentication Where U_ID=?", oCn)
            oCm.Parameters.AddWithValue("?", Trim(cmbUser.Text))
            oCm.Transaction = oTrans
            oCm.ExecuteNonQuery()
            'Grid
            i = 0
            While i < Grid.RowCount
                ' OleDb binds parameters by position, so the AddWithValue calls must stay in the
                ' same order as the column list; the "?" names are not used for matching.
                oCm = New OleDb.OleDbCommand("Insert Into P_ServiceAuthentication (ServiceNo,U_ID,Allowed,AddNew,Mod,Del,Disp,Prn,PrnDupt) " & _
                    " Values(?,?,?,?,?,?,?,?,?) ", oCn)
                oCm.Parameters.AddWithValue("?", Grid.Item(1, i).Value)
                oCm.Parameters.AddWithValue("?", Trim(cmbUser.Text))
                ' The tick is stored as 1 or 0, and MarkAuthentication reads it back as "1" after
                ' trimming.
                oCm.Parameters.AddWithValue("?", IIf(Grid.Item(0, i).Value = True, 1, 0))
                oCm.Parameters.AddWithValue("?", Trim(Grid.Item(3, i).Value))
                oCm.Parameters.AddWithValue("?", Trim(Grid.Item(4, i).Value))
                oCm.Parameters.AddWithValue("?", Trim(Grid.Item(5, i).Value))
                oCm.Parameters.AddWithValue("?", Trim(Grid.Item(6, i).Value))
                oCm.Parameters.AddWithValue("?", Trim(Grid.Item(7, i).Value))
                oCm.Parameters.AddWithValue("?", Trim(Grid.Item(8, i).Value))
                oCm.Transaction = oTrans
                oCm.ExecuteNonQuery()
                i = i + 1
            End While
            oTrans.Commit()
            oCn.Close()
            ' Set stays disabled until a grid click, a reset or a new user selection enables it
            ' again.
            cmbSet.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            ' Rolling back also restores the rows removed by the delete, so a failed save leaves
            ' the user's old permissions in place.
            oTrans.Rollback()
            oCn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Restores the service defaults in the grid only; nothing changes in the database until Set is
    ''' clicked.
    ''' </summary>
    Private Sub cmdDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDefault.Click
        FillGrid()
        cmdDefault.Enabled = False
        cmbSet.Enabled = True
    End Sub
    Private Sub cmbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        ExitPoint()
    End Sub
    ''' <summary>
    ''' Any click on cell content counts as an unsaved change, so both buttons are enabled again.
    ''' </summary>
    Private Sub Grid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick
        cmbSet.Enabled = True
        cmdDefault.Enabled = True
        ' Mono changes a tick only after CellMouseClick, so the Permission group follows it here too.
        Grid_CellMouseClick(sender, Nothing)
    End Sub
    ''' <summary>
    ''' When the grid is enabled, the Permission group follows the row's Allowed tick. Each checkbox
    ''' mirrors its Y/N column, and a value that is neither Y nor N disables that checkbox for the
    ''' row.
    ''' </summary>
    Private Sub Grid_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellEnter
        If Grid.Enabled = False Then
            grpPermission.Enabled = False
        Else
            grpPermission.Enabled = True
            If Grid.Item(0, e.RowIndex).Value = True Then
                grpPermission.Enabled = True
            Else
                grpPermission.Enabled = False
            End If
            chkNewEntry.Enabled = True
            If Trim(Grid.Item(3, e.RowIndex).Value) = "Y" Then
                ' Setting Checked raises the matching CheckStateChanged handler, which writes a Y
                ' or N back into the current row.
                chkNewEntry.Checked = True
            ElseIf Trim(Grid.Item(3, e.RowIndex).Value) = "N" Then
                chkNewEntry.Checked = False
            Else
                chkNewEntry.Enabled = False
            End If
            chkMod.Enabled = True
            If Trim(Grid.Item(4, e.RowIndex).Value) = "Y" Then
                chkMod.Checked = True
            ElseIf Trim(Grid.Item(4, e.RowIndex).Value) = "N" Then
                chkMod.Checked = False
            Else
                chkMod.Enabled = False
            End If
            chkDel.Enabled = True
            If Trim(Grid.Item(5, e.RowIndex).Value) = "Y" Then
                chkDel.Checked = True
            ElseIf Trim(Grid.Item(5, e.RowIndex).Value) = "N" Then
                chkDel.Checked = False
            Else
                chkDel.Enabled = False
            End If
            chkDisp.Enabled = True
            If Trim(Grid.Item(6, e.RowIndex).Value) = "Y" Then
                chkDisp.Checked = True
            ElseIf Trim(Grid.Item(6, e.RowIndex).Value) = "N" Then
                chkDisp.Checked = False
            Else
                chkDisp.Enabled = False
            End If
            chkPrn.Enabled = True
            If Trim(Grid.Item(7, e.RowIndex).Value) = "Y" Then
                chkPrn.Checked = True
            ElseIf Trim(Grid.Item(7, e.RowIndex).Value) = "N" Then
                chkPrn.Checked = False
            Else
                chkPrn.Enabled = False
            End If
            chkPrnDupt.Enabled = True
            If Trim(Grid.Item(8, e.RowIndex).Value) = "Y" Then
                chkPrnDupt.Checked = True
            ElseIf Trim(Grid.Item(8, e.RowIndex).Value) = "N" Then
                chkPrnDupt.Checked = False
            Else
                chkPrnDupt.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each of these six handlers writes its flag into the current row only, in column 3 for this
    ''' one through column 8 for duplicate print.
    ''' </summary>
    Private Sub chkNewEntry_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNewEntry.CheckStateChanged
        If chkNewEntry.Checked Then
            Grid.Item(3, Grid.CurrentCell.RowIndex).Value = "Y"
        Else
            Grid.Item(3, Grid.CurrentCell.RowIndex).Value = "N"
        End If
    End Sub
    Private Sub chkMod_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMod.CheckStateChanged
        If chkMod.Checked Then
            Grid.Item(4, Grid.CurrentCell.RowIndex).Value = "Y"
        Else
            Grid.Item(4, Grid.CurrentCell.RowIndex).Value = "N"
        End If
    End Sub
    Private Sub chkDel_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDel.CheckStateChanged
        If chkDel.Checked Then
            Grid.Item(5, Grid.CurrentCell.RowIndex).Value = "Y"
        Else
            Grid.Item(5, Grid.CurrentCell.RowIndex).Value = "N"
        End If
    End Sub
    Private Sub chkDisp_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDisp.CheckStateChanged
        If chkDisp.Checked Then
            Grid.Item(6, Grid.CurrentCell.RowIndex).Value = "Y"
        Else
            Grid.Item(6, Grid.CurrentCell.RowIndex).Value = "N"
        End If
    End Sub
    Private Sub chkPrn_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrn.CheckStateChanged
        If chkPrn.Checked Then
            Grid.Item(7, Grid.CurrentCell.RowIndex).Value = "Y"
        Else
            Grid.Item(7, Grid.CurrentCell.RowIndex).Value = "N"
        End If
    End Sub
    Private Sub chkPrnDupt_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrnDupt.CheckStateChanged
        If chkPrnDupt.Checked Then
            Grid.Item(8, Grid.CurrentCell.RowIndex).Value = "Y"
        Else
            Grid.Item(8, Grid.CurrentCell.RowIndex).Value = "N"
        End If
    End Sub
    Private Sub Grid_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grid.CellMouseClick
        ' The Permission group follows the Allowed tick of the current row, as shown even before
        ' the cell's edit is committed.
        If Grid.Item(0, Grid.CurrentCell.RowIndex).EditedFormattedValue = True Then
            grpPermission.Enabled = True
        Else
            grpPermission.Enabled = False
        End If
    End Sub
End Class
