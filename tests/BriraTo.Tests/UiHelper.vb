Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the program's message boxes while a test runs and keeps their text.
''' </summary>
Public Class MsgBoxCatcher
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Public Answer As DialogResult
    Private ReadOnly Seen As New HashSet(Of Form)
    Private ReadOnly Tick As Threading.Timer

    Public Sub New(Optional ByVal Answer As DialogResult = DialogResult.Yes)
        Me.Answer = Answer
        Tick = New Threading.Timer(AddressOf Look, Nothing, 30, 30)
    End Sub

    Private Sub Look(ByVal state As Object)
        Dim Forms As Form()
        SyncLock Seen
            Forms = Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.IsHandleCreated AndAlso f.Visible AndAlso Not Seen.Contains(f)).ToArray()
            Seen.UnionWith(Forms)
        End SyncLock
        For Each f As Form In Forms
            f.BeginInvoke(New MethodInvoker(Sub()
                                                SyncLock Texts
                                                    Texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                                End SyncLock
                                                f.DialogResult = Answer
                                            End Sub))
        Next
    End Sub

    Public ReadOnly Property All As String
        Get
            SyncLock Texts
                Return String.Join(" | ", Texts)
            End SyncLock
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Dispose()
    End Sub
End Class
