' Stand-in for SQL Server's OLE DB provider (System.Data.OleDb) over PostgreSQL, through Npgsql.
' The program's SQL Server SQL is sent nearly as it is: "?" markers become $1, $2, ... and
' [bracketed] names become "quoted" lower-case ones. BACKUP DATABASE, RESTORE FILELISTONLY and
' RESTORE DATABASE, which PostgreSQL has no statement for, are carried out here with pg_dump and
' pg_restore.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            CommandText = cmdText
            Me.Connection = connection
            Me.Transaction = transaction
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return Run()
        End Function

        ''' <summary>First column of the first row; Nothing when there is no row, DBNull.Value for NULL.</summary>
        Public Function ExecuteScalar() As Object
            Dim r As OleDbDataReader = Run()
            If r.FieldCount = 0 OrElse Not r.Read() Then Return Nothing
            Return r.GetValue(0)
        End Function

        ''' <summary>
        ''' The statement runs through the same path as a query, so any rows it returns are first
        ''' read into memory and then dropped.
        ''' </summary>
        Public Function ExecuteNonQuery() As Integer
            Return Run().RecordsAffected
        End Function

        ''' <summary>
        ''' Empty in this stub, unlike the real command, whose Dispose releases the command's
        ''' provider resources.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Private Function Run() As OleDbDataReader
            ' The Transaction property is never read here. The real provider throws when the
            ' connection has a pending transaction and the command's Transaction is not set to it;
            ' this stub has no such check.
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("ExecuteReader requires an open connection.")
            End If

            Dim m As Match
            m = Regex.Match(CommandText, "^\s*BACKUP\s+DATABASE\s+\[?([^\]\s]+)\]?\s+TO\s+DISK\s*=\s*'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
            If m.Success Then
                RunTool("pg_dump", "-Fc --no-owner --no-privileges -f " & Quote(Unquote(m.Groups(2).Value)) & " " & Quote(m.Groups(1).Value.ToLowerInvariant()))
                Return New OleDbDataReader(New String() {}, New List(Of Object()), -1)
            End If
            m = Regex.Match(CommandText, "^\s*RESTORE\s+FILELISTONLY\s+FROM\s+DISK\s*=\s*'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
            If m.Success Then
                ' Fails unless the file is an archive written by BACKUP DATABASE above.
                RunTool("pg_restore", "-l " & Quote(Unquote(m.Groups(1).Value)))
                Dim rows As New List(Of Object())
                ' These rows are fixed whatever the archive holds. SQL Server returns the backup's
                ' own file list, with many more columns than these three.
                rows.Add(New Object() {"AutoLib_dat", "AutoLib.mdf", "D"})
                rows.Add(New Object() {"AutoLib_log", "AutoLib_log.ldf", "L"})
                Return New OleDbDataReader(New String() {"LogicalName", "PhysicalName", "Type"}, rows, -1)
            End If
            m = Regex.Match(CommandText, "^\s*RESTORE\s+DATABASE\s+(?:\[((?:[^\]]|\]\])+)\]|(\S+))\s+FROM\s+DISK\s*=\s*'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
            If m.Success Then
                ' The WITH MOVE file placement has no meaning here and is ignored.
                Dim db As String = Quote((m.Groups(1).Value.Replace("]]", "]") & m.Groups(2).Value).ToLowerInvariant())
                RunTool("createdb", db)
                Try
                    RunTool("pg_restore", "--no-owner --no-privileges -d " & db & " " & Quote(Unquote(m.Groups(3).Value)))
                Catch
                    RunTool("dropdb", db)
                    Throw
                End Try
                Return New OleDbDataReader(New String() {}, New List(Of Object()), -1)
            End If

            Using c As New NpgsqlCommand(Translate(CommandText), Connection.Npg)
                For Each p As OleDbParameter In Parameters.Items
                    c.Parameters.Add(p.ToNpgsql())
                Next
                Using r As NpgsqlDataReader = c.ExecuteReader()
                    Dim names(r.FieldCount - 1) As String
                    For i As Integer = 0 To r.FieldCount - 1
                        names(i) = r.GetName(i)
                    Next
                    Dim rows As New List(Of Object())
                    While r.Read()
                        Dim values(r.FieldCount - 1) As Object
                        r.GetValues(values)
                        rows.Add(values)
                    End While
                    While r.NextResult()
                    End While
                    r.Close()
                    Return New OleDbDataReader(names, rows, r.RecordsAffected)
                End Using
            End Using
        End Function

        ''' <summary>"?" outside quoted text becomes $1, $2, ...; [Name] becomes "name".</summary>
        Private Shared Function Translate(sql As String) As String
            Dim sb As New StringBuilder()
            Dim n As Integer = 0
            Dim i As Integer = 0
            While i < sql.Length
                Dim ch As Char = sql(i)
                If ch = "'"c OrElse ch = """"c Then
                    Dim j As Integer = sql.IndexOf(ch, i + 1)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf ch = "["c AndAlso sql.IndexOf("]"c, i + 1) > 0 Then
                    Dim j As Integer = sql.IndexOf("]"c, i + 1)
                    sb.Append(""""c).Append(sql.Substring(i + 1, j - i - 1).ToLowerInvariant()).Append(""""c)
                    i = j + 1
                ElseIf ch = "?"c Then
                    n += 1
                    sb.Append("$"c).Append(n)
                    i += 1
                Else
                    sb.Append(ch)
                    i += 1
                End If
            End While
            Return sb.ToString()
        End Function

        Private Shared Function Unquote(sqlLiteral As String) As String
            Return sqlLiteral.Replace("''", "'")
        End Function

        Private Shared Function Quote(arg As String) As String
            Return """" & arg.Replace("\", "\\").Replace("""", "\""") & """"
        End Function

        ''' <summary>Runs a PostgreSQL client program against this connection's server; throws if it fails.</summary>
        Private Sub RunTool(program As String, args As String)
            Dim info As New ProcessStartInfo(program, "-h " & Quote(Connection.Host) & " -p " & Connection.Port & " -U " & Quote(Connection.User) & " " & args)
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            info.RedirectStandardError = True
            info.EnvironmentVariables("PGPASSWORD") = Connection.Password
            Using p As Process = Process.Start(info)
                Dim errText As Threading.Tasks.Task(Of String) = p.StandardError.ReadToEndAsync()
                p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New Exception(program & " failed: " & errText.Result.Trim())
            End Using
        End Sub

    End Class

End Namespace
