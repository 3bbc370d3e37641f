' Stand-in for the OLE DB "Data Link" dialog (MSDASC.DataLinks, oledb32.dll) and the ADO
' connection object it returns (ADODB.Connection, msado15.dll), which cannot be had here.
' PromptNew shows a plain modal dialog where the user types or edits a connection string.
Option Strict On
Imports System.Reflection

Namespace Global.ADODB

    Public Class Connection
        Public Property ConnectionString As String = ""
    End Class

End Namespace

Namespace Global.MSDASC

    Public Class DataLinks
        Private Shared _lastTyped As String

        ''' <summary>Asks for a connection string. OK gives a new ADODB.Connection holding it;
        ''' Cancel (or closing the dialog) gives Nothing. The box is prefilled with the string
        ''' last typed here, else with the program's BriraTo.DatabaseLibrary.ConString if any.</summary>
        Public Function PromptNew() As Global.ADODB.Connection
            Using dlg As New Form(), lbl As New Label(), txt As New TextBox(),
                  ok As New Button(), cancel As New Button()
                dlg.Text = "Data Link Properties"
                dlg.Name = "DataLinkDialog"
                dlg.FormBorderStyle = FormBorderStyle.FixedDialog
                dlg.StartPosition = FormStartPosition.CenterScreen
                dlg.MinimizeBox = False : dlg.MaximizeBox = False : dlg.ShowInTaskbar = False
                dlg.ClientSize = New Size(460, 150)

                lbl.Text = "Connection string:"
                lbl.SetBounds(10, 10, 440, 18)
                txt.Name = "txtConnectionString"
                txt.Multiline = True
                txt.ScrollBars = ScrollBars.Vertical
                txt.SetBounds(10, 30, 440, 70)
                txt.Text = If(_lastTyped, ProgramConString())
                ok.Text = "OK" : ok.Name = "cmdOK" : ok.DialogResult = DialogResult.OK
                ok.SetBounds(290, 112, 75, 26)
                cancel.Text = "Cancel" : cancel.Name = "cmdCancel" : cancel.DialogResult = DialogResult.Cancel
                cancel.SetBounds(375, 112, 75, 26)
                dlg.Controls.AddRange(New Control() {lbl, txt, ok, cancel})
                dlg.AcceptButton = ok
                dlg.CancelButton = cancel

                If dlg.ShowDialog() <> DialogResult.OK Then Return Nothing
                _lastTyped = txt.Text.Replace(vbCr, "").Replace(vbLf, "").Trim()
                Return New Global.ADODB.Connection With {.ConnectionString = _lastTyped}
            End Using
        End Function

        ''' <summary>The program's current connection string, looked up by name so that this file
        ''' also compiles without the program; "" when not found.</summary>
        Private Shared Function ProgramConString() As String
            Try
                For Each asm In {Assembly.GetEntryAssembly(), GetType(DataLinks).Assembly}
                    If asm Is Nothing Then Continue For
                    Dim t = asm.GetType("BriraTo.DatabaseLibrary", False)
                    Dim f = t?.GetField("ConString", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
                    If f IsNot Nothing Then Return If(TryCast(f.GetValue(Nothing), String), "")
                Next
            Catch ex As Exception
            End Try
            Return ""
        End Function
    End Class

End Namespace
