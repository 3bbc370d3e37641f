' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.DriveListBox and DirListBox
' (Microsoft.VisualBasic.Compatibility.dll), which Mono does not ship. Both work over this
' machine's real folders. On Linux the "drives" are "/" plus real mounted file systems.
Option Strict On
Imports System.IO

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>Drop-down list of drives (mount points here). Drive is the selected one.</summary>
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            For Each d In ListDrives()
                Items.Add(d)
            Next
            Dim cur = Path.GetPathRoot(Directory.GetCurrentDirectory())
            Dim i = Items.IndexOf(cur)
            SelectedIndex = If(i >= 0, i, If(Items.Count > 0, 0, -1))
        End Sub

        Private Shared Function ListDrives() As List(Of String)
            Dim list As New List(Of String)
            Dim skip = {"/proc", "/sys", "/dev", "/run"}
            Try
                For Each d In DriveInfo.GetDrives()
                    Dim n = d.Name
                    If skip.Any(Function(s) n = s OrElse n.StartsWith(s & "/")) Then Continue For
                    Select Case d.DriveType
                        Case DriveType.Fixed, DriveType.Removable, DriveType.Network, DriveType.CDRom
                            If Directory.Exists(n) AndAlso Not list.Contains(n) Then list.Add(n)
                    End Select
                Next
            Catch ex As Exception
            End Try
            Dim root = Path.GetPathRoot(Directory.GetCurrentDirectory())
            If Not list.Contains(root) Then list.Insert(0, root)
            Return list
        End Function

        ''' <summary>The selected drive ("/" or a mount point; "C:\" on Windows). Setting it to a
        ''' drive not in the list throws IOException (VB6: "Device unavailable").</summary>
        <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public Property Drive As String
            Get
                Return If(SelectedItem Is Nothing, "", SelectedItem.ToString())
            End Get
            Set(value As String)
                Dim i = -1
                For k = 0 To Items.Count - 1
                    If String.Equals(Items(k).ToString(), value, StringComparison.OrdinalIgnoreCase) Then i = k : Exit For
                Next
                If i < 0 Then
                    ' Accept a path on a listed drive, as VB6 accepts "c:\windows" for "c:".
                    Dim best = ""
                    For k = 0 To Items.Count - 1
                        Dim d = Items(k).ToString()
                        If value IsNot Nothing AndAlso value.StartsWith(d, StringComparison.OrdinalIgnoreCase) AndAlso d.Length > best.Length Then best = d : i = k
                    Next
                End If
                If i < 0 Then Throw New IOException("Device unavailable: " & value)
                SelectedIndex = i
            End Set
        End Property
    End Class

    ''' <summary>List of folders as VB6 shows them: the root, each parent of Path, Path itself
    ''' (selected), then Path's subfolders, indented. Selecting an item makes it the new Path.</summary>
    Public Class DirListBox
        Inherits ListBox

        Private _path As String = ""
        Private _filling As Boolean

        Private Class Entry
            Public ReadOnly FullPath As String
            Private ReadOnly _shown As String
            Public Sub New(full As String, name As String, depth As Integer)
                FullPath = full
                _shown = New String(" "c, depth * 3) & name
            End Sub
            Public Overrides Function ToString() As String
                Return _shown
            End Function
        End Class

        Public Sub New()
            Try
                Path = Directory.GetCurrentDirectory()
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>The current folder. Setting it to a folder that does not exist throws
        ''' DirectoryNotFoundException (VB6: "Path not found"); "" or Nothing is ignored.</summary>
        <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public Property Path As String
            Get
                Return _path
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) Then Exit Property   ' no drive selected: keep the folder
                Dim full = System.IO.Path.GetFullPath(value)
                If Not Directory.Exists(full) Then Throw New DirectoryNotFoundException("Path not found: " & value)
                If full.Length > 1 Then full = full.TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar)
                If full.Length = 0 OrElse full.EndsWith(":") Then full &= System.IO.Path.DirectorySeparatorChar
                Dim changed = full <> _path
                _path = full
                Fill()
                If changed Then MyBase.OnSelectedIndexChanged(EventArgs.Empty)
            End Set
        End Property

        Private Sub Fill()
            _filling = True
            Try
                BeginUpdate()
                Items.Clear()
                Dim chain As New List(Of String)
                Dim d As DirectoryInfo = New DirectoryInfo(_path)
                While d IsNot Nothing
                    chain.Insert(0, d.FullName)
                    d = d.Parent
                End While
                For i = 0 To chain.Count - 1
                    Dim name = If(i = 0, chain(i), System.IO.Path.GetFileName(chain(i).TrimEnd(System.IO.Path.DirectorySeparatorChar)))
                    Items.Add(New Entry(chain(i), name, i))
                Next
                Dim current = Items.Count - 1
                Dim subs As String() = {}
                Try
                    subs = Directory.GetDirectories(_path)
                    Array.Sort(subs, StringComparer.OrdinalIgnoreCase)
                Catch ex As Exception   ' unreadable folder: show no subfolders
                End Try
                For Each s In subs
                    Items.Add(New Entry(s, System.IO.Path.GetFileName(s), chain.Count))
                Next
                SelectedIndex = current
            Finally
                EndUpdate()
                _filling = False
            End Try
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If _filling Then Exit Sub
            Dim en = TryCast(SelectedItem, Entry)
            If en Is Nothing OrElse en.FullPath = _path Then
                MyBase.OnSelectedIndexChanged(e)
                Exit Sub
            End If
            Try
                Path = en.FullPath     ' refills the list and raises SelectedIndexChanged once
            Catch ex As IOException
                Fill()                 ' folder vanished: show the current one again
            Catch ex As UnauthorizedAccessException
                Fill()
            End Try
        End Sub
    End Class

End Namespace
