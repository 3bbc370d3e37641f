' Stand-in for SQL Server's OLE DB provider (System.Data.OleDb) over PostgreSQL, through Npgsql.
' Takes the program's OLE DB connection string (Provider=SQLOLEDB;Initial Catalog=...;Data Source=...;
' User ID=...;Password=...) and opens the matching PostgreSQL database.
Imports Npgsql

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private _connectionString As String = ""
        Friend Npg As NpgsqlConnection
        Friend Host As String = "localhost"
        Friend Port As Integer = 5432
        Friend Database As String = ""
        Friend User As String = ""
        Friend Password As String = ""

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>Returned exactly as it was set, password included.</summary>
        Public Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = If(value, "")
                For Each part As String In _connectionString.Split(";"c)
                    Dim eq As Integer = part.IndexOf("="c)
                    If eq < 0 Then Continue For
                    Dim key As String = part.Substring(0, eq).Trim().ToLowerInvariant()
                    Dim val As String = part.Substring(eq + 1).Trim().Trim(""""c, "'"c)
                    ' Keys other than those below are ignored, Provider included. The real
                    ' connection rejects a string that names no Provider; this one opens without
                    ' it.
                    Select Case key
                        Case "initial catalog", "database"
                            ' PostgreSQL folds unquoted names to lower case; SQL Server's master
                            ' database is PostgreSQL's maintenance database postgres.
                            Database = val.ToLowerInvariant()
                            If Database = "master" Then Database = "postgres"
                        Case "data source", "server", "address"
                            Dim host As String = val
                            If host.Contains(",") Then
                                Port = Integer.Parse(host.Substring(host.IndexOf(","c) + 1).Trim())
                                host = host.Substring(0, host.IndexOf(","c))
                            End If
                            If host.Contains("\") Then host = host.Substring(0, host.IndexOf("\"c))
                            If host = "" OrElse host = "." OrElse host.ToLowerInvariant() = "(local)" Then host = "localhost"
                            Me.Host = host
                        Case "user id", "uid", "user"
                            User = val
                        Case "password", "pwd"
                            Password = val
                    End Select
                Next
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                If Npg IsNot Nothing AndAlso Npg.State = ConnectionState.Open Then Return ConnectionState.Open
                Return ConnectionState.Closed
            End Get
        End Property

        Public Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim b As New NpgsqlConnectionStringBuilder()
            b.Host = Host
            b.Port = Port
            b.Database = Database
            b.Username = User
            b.Password = Password
            ' Day-first dates, as the program writes them (e.g. 15-12-2026 or 15-Dec-2026).
            b.Options = "-c DateStyle=ISO,DMY"
            ' No pool: a database dropped and made anew (tests, restore) never meets a stale session.
            b.Pooling = False
            Npg = New NpgsqlConnection(b.ConnectionString)
            Try
                Npg.Open()
            Catch
                Npg.Dispose()
                Npg = Nothing
                Throw
            End Try
        End Sub

        Public Sub Close()
            If Npg IsNot Nothing Then
                Npg.Dispose()
                Npg = Nothing
            End If
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            If State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is not open.")
            Return New OleDbTransaction(Me, Npg.BeginTransaction())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

End Namespace
