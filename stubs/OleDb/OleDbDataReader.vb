' Stand-in for SQL Server's OLE DB provider (System.Data.OleDb) over PostgreSQL, through Npgsql.
' The rows are read into memory when the command runs, so the connection stays free for other
' commands while this reader is open (SQL Server's provider allows that). The typed getters convert,
' so GetInt32 reads a PostgreSQL bigint Count(*) and GetByte a smallint, as they did on SQL Server.
Imports System.Globalization

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly _names As String()
        Private ReadOnly _rows As List(Of Object())
        Private _position As Integer = -1
        Private _closed As Boolean

        Friend Sub New(names As String(), rows As List(Of Object()), recordsAffected As Integer)
            _names = names
            _rows = rows
            Me.RecordsAffected = recordsAffected
        End Sub

        Public ReadOnly Property RecordsAffected As Integer

        Public Function Read() As Boolean
            If _closed Then Throw New InvalidOperationException("The reader is closed.")
            If _position < _rows.Count Then _position += 1
            Return _position < _rows.Count
        End Function

        Public ReadOnly Property HasRows As Boolean
            Get
                Return _rows.Count > 0
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return _names.Length
            End Get
        End Property

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property

        Public Function GetName(ordinal As Integer) As String
            Return _names(ordinal)
        End Function

        Public Function GetOrdinal(name As String) As Integer
            For i As Integer = 0 To _names.Length - 1
                If String.Equals(_names(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Function GetValue(ordinal As Integer) As Object
            If _closed OrElse _position < 0 OrElse _position >= _rows.Count Then
                Throw New InvalidOperationException("No data exists for the row/column.")
            End If
            Return _rows(_position)(ordinal)
        End Function

        Default Public ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Function IsDBNull(ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        ' Typed getters throw on NULL, as the real ones do.
        Private Function NotNull(ordinal As Integer) As Object
            Dim v As Object = GetValue(ordinal)
            If TypeOf v Is DBNull Then Throw New InvalidCastException("Column " & ordinal & " is NULL.")
            Return v
        End Function

        Public Function GetString(ordinal As Integer) As String
            Return Convert.ToString(NotNull(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(NotNull(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(NotNull(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(NotNull(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(NotNull(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(NotNull(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(NotNull(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Function GetBoolean(ordinal As Integer) As Boolean
            Return Convert.ToBoolean(NotNull(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Function GetDateTime(ordinal As Integer) As Date
            ' Unlike the real getter, which throws for a column that is not a date, this one
            ' converts the value. Text is parsed by the current culture, not the invariant one
            ' that the other getters use.
            Return Convert.ToDateTime(NotNull(ordinal), CultureInfo.CurrentCulture)
        End Function

        Public Sub Close()
            _closed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

End Namespace
