' Stand-in for SQL Server's OLE DB provider (System.Data.OleDb) over PostgreSQL, through Npgsql.
Imports Npgsql

Namespace Global.System.Data.OleDb

    Public Class OleDbTransaction
        Implements IDisposable

        ''' <summary>
        ''' Commit, Rollback and Dispose all go to this Npgsql transaction.
        ''' </summary>
        Private ReadOnly _npg As NpgsqlTransaction

        Friend Sub New(connection As OleDbConnection, npg As NpgsqlTransaction)
            Me.Connection = connection
            _npg = npg
        End Sub

        Public ReadOnly Property Connection As OleDbConnection

        Public Sub Commit()
            _npg.Commit()
        End Sub

        Public Sub Rollback()
            _npg.Rollback()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _npg.Dispose()
        End Sub

    End Class

End Namespace
