' Stand-in for SQL Server's OLE DB provider (System.Data.OleDb) over PostgreSQL, through Npgsql.
' Parameters are bound by position to the "?" markers; their names are ignored.
Imports System.Globalization
Imports Npgsql
Imports NpgsqlTypes

Namespace Global.System.Data.OleDb

    Public Class OleDbParameter

        Public Property ParameterName As String = ""
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        ''' <summary>
        ''' Sent untyped as text, so PostgreSQL converts it to the type the statement needs, as
        ''' SQL Server converts strings: "15-Dec-2026" to a date, "12" to a bigint. Byte arrays
        ''' go as bytea.
        ''' </summary>
        Friend Function ToNpgsql() As NpgsqlParameter
            Dim p As New NpgsqlParameter()
            Dim v As Object = Value
            If TypeOf v Is Byte() Then
                p.NpgsqlDbType = NpgsqlDbType.Bytea
                p.Value = v
                Return p
            End If
            p.NpgsqlDbType = NpgsqlDbType.Unknown
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                p.Value = DBNull.Value
            ElseIf TypeOf v Is Date Then
                p.Value = DirectCast(v, Date).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
            ElseIf TypeOf v Is Boolean Then
                p.Value = If(DirectCast(v, Boolean), "1", "0")
            ElseIf TypeOf v Is IFormattable Then
                p.Value = DirectCast(v, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
            Else
                p.Value = v.ToString()
            End If
            Return p
        End Function

    End Class

    Public Class OleDbParameterCollection

        Friend ReadOnly Items As New List(Of OleDbParameter)

        Public Function Add(parameter As OleDbParameter) As OleDbParameter
            Items.Add(parameter)
            Return parameter
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Sub Clear()
            Items.Clear()
        End Sub

    End Class

End Namespace
