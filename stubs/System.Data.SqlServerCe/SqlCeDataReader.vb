' Stand-in for SQL Server Compact 3.5's SqlCeDataReader: reads a SQLite result and gives each column the CLR type that its
' declared SQL CE type had (int as Int32, real as Single, datetime as DateTime), and no key information, as SQL CE's reader did.
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeDataReader
        Inherits DbDataReader

        Private ReadOnly _inner As SqliteDataReader

        Friend Sub New(ByVal inner As SqliteDataReader)
            _inner = inner
        End Sub

        Private Function DeclaredType(ByVal i As Integer) As Type
            Dim t As String = If(_inner.GetDataTypeName(i), "").ToLowerInvariant()
            ' Every type name containing int, bigint, smallint and tinyint included, is reported
            ' as Int32, where SQL Server Compact's reader gives Int64, Int16 and Byte; GetValue
            ' still returns Int64 for a value outside Int32's range.
            If t.Contains("int") Then Return GetType(Integer)
            If t = "real" Then Return GetType(Single)
            If t = "float" OrElse t = "double" Then Return GetType(Double)
            If t.Contains("date") Then Return GetType(DateTime)
            Dim f = _inner.GetFieldType(i)
            Return If(f Is GetType(Long), GetType(Integer), f)
        End Function

        Public Overrides Function GetValue(ByVal i As Integer) As Object
            Dim v = _inner.GetValue(i)
            If v Is DBNull.Value Then Return v
            Dim t = DeclaredType(i)
            If t Is GetType(Integer) AndAlso TypeOf v Is Long AndAlso CLng(v) <= Integer.MaxValue AndAlso CLng(v) >= Integer.MinValue Then Return CInt(v)
            If t Is GetType(Single) AndAlso Not TypeOf v Is Single Then Return Convert.ToSingle(v, Globalization.CultureInfo.InvariantCulture)
            If t Is GetType(Double) AndAlso (TypeOf v Is Long OrElse TypeOf v Is Integer) Then Return Convert.ToDouble(v)
            If t Is GetType(DateTime) AndAlso TypeOf v Is String Then Return DateTime.Parse(v, Globalization.CultureInfo.InvariantCulture)
            Return v
        End Function

        Public Overrides Function GetFieldType(ByVal i As Integer) As Type
            Return DeclaredType(i)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim t = _inner.GetSchemaTable()
            For Each c As String In {"IsKey", "IsUnique", "IsAutoIncrement", "IsRowVersion"}
                If t.Columns.Contains(c) Then t.Columns(c).ReadOnly = False
            Next
            For Each r As DataRow In t.Rows
                For Each c As String In {"IsKey", "IsUnique", "IsAutoIncrement", "IsRowVersion"}
                    If t.Columns.Contains(c) Then r(c) = False
                Next
                ' AllowDBNull is set true for every column, NOT NULL ones too, whereas SQL Server
                ' Compact's schema table reports each column's own nullability.
                If t.Columns.Contains("AllowDBNull") Then r("AllowDBNull") = True
                r("ColumnName") = GetName(CInt(r("ColumnOrdinal")))
                r("DataType") = DeclaredType(CInt(r("ColumnOrdinal")))
            Next
            Return t
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            For i = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function GetInt32(ByVal i As Integer) As Integer
            Return Convert.ToInt32(GetValue(i))
        End Function
        Public Overrides Function GetInt64(ByVal i As Integer) As Long
            Return Convert.ToInt64(GetValue(i))
        End Function
        Public Overrides Function GetInt16(ByVal i As Integer) As Short
            Return Convert.ToInt16(GetValue(i))
        End Function
        Public Overrides Function GetByte(ByVal i As Integer) As Byte
            Return Convert.ToByte(GetValue(i))
        End Function
        Public Overrides Function GetBoolean(ByVal i As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(i))
        End Function
        Public Overrides Function GetDouble(ByVal i As Integer) As Double
            Return Convert.ToDouble(GetValue(i))
        End Function
        Public Overrides Function GetFloat(ByVal i As Integer) As Single
            Return Convert.ToSingle(GetValue(i))
        End Function
        Public Overrides Function GetDecimal(ByVal i As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(i))
        End Function
        Public Overrides Function GetDateTime(ByVal i As Integer) As DateTime
            Return CDate(GetValue(i))
        End Function
        Public Overrides Function GetString(ByVal i As Integer) As String
            Return Convert.ToString(GetValue(i), Globalization.CultureInfo.InvariantCulture)
        End Function
        Public Overrides Function GetChar(ByVal i As Integer) As Char
            Return GetString(i)(0)
        End Function
        Public Overrides Function GetGuid(ByVal i As Integer) As Guid
            Return _inner.GetGuid(i)
        End Function
        Public Overrides Function GetBytes(ByVal i As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return _inner.GetBytes(i, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetChars(ByVal i As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return _inner.GetChars(i, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDataTypeName(ByVal i As Integer) As String
            Return _inner.GetDataTypeName(i)
        End Function
        ''' <summary>SQLite names a column that a nested join repeats "name:1"; SQL Server Compact gave the plain name.</summary>
        Public Overrides Function GetName(ByVal i As Integer) As String
            Return Text.RegularExpressions.Regex.Replace(_inner.GetName(i), ":\d+$", "")
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            For i = 0 To FieldCount - 1
                If String.Equals(GetName(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return _inner.GetOrdinal(name)
        End Function
        Public Overrides Function IsDBNull(ByVal i As Integer) As Boolean
            Return _inner.IsDBNull(i)
        End Function
        Default Public Overrides ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return GetValue(i)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _inner.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _inner.HasRows
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _inner.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _inner.RecordsAffected
            End Get
        End Property
        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property
        Public Overrides Function Read() As Boolean
            Return _inner.Read()
        End Function
        Public Overrides Function NextResult() As Boolean
            Return _inner.NextResult()
        End Function
        Public Overrides Sub Close()
            _inner.Close()
        End Sub
        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
