' Part of the SQL Server Compact stand-in: SQL CE's case-insensitive collation for all letters (accented ones too), and the
' T-SQL functions that SQLite lacks or treats as ASCII only, registered for every connection the stand-in opens.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Friend Module SqliteFunctions
        Friend ReadOnly Culture As CultureInfo = CultureInfo.InvariantCulture
        Private _registered As Boolean

        Friend Sub Register()
            If _registered Then Return
            _registered = True
            For Each t In {GetType(NoCaseCollation), GetType(LikeFunction), GetType(LikeEscapeFunction), GetType(UpperFunction), GetType(LowerFunction),
                           GetType(LenFunction), GetType(CharIndexFunction), GetType(CharIndexFromFunction), GetType(LeftFunction), GetType(RightFunction)}
                SqliteFunction.RegisterFunction(t)
            Next
        End Sub

        Private ReadOnly Patterns As New Dictionary(Of String, Regex)

        ''' <summary>T-SQL LIKE, case-insensitive for every letter: % any run, _ one character, esc makes the next one literal.</summary>
        Friend Function SqlLike(ByVal pattern As Object, ByVal value As Object, ByVal esc As String) As Object
            If pattern Is Nothing OrElse pattern Is DBNull.Value OrElse value Is Nothing OrElse value Is DBNull.Value Then Return Nothing
            Dim key = esc & ChrW(0) & CStr(pattern)
            Dim rx As Regex = Nothing
            SyncLock Patterns
                If Not Patterns.TryGetValue(key, rx) Then
                    Dim sb As New Text.StringBuilder("^")
                    Dim p As String = CStr(pattern)
                    Dim i = 0
                    While i < p.Length
                        Dim c = p(i)
                        If esc <> "" AndAlso c = esc(0) AndAlso i + 1 < p.Length Then
                            i += 1
                            sb.Append(Regex.Escape(p(i)))
                        ElseIf c = "%"c Then
                            sb.Append(".*")
                        ElseIf c = "_"c Then
                            sb.Append(".")
                        Else
                            ' Any other character, a bracket included, is matched literally, so
                            ' [abc] and [^abc] sets are not wildcards here as they are in T-SQL's
                            ' LIKE.
                            sb.Append(Regex.Escape(c))
                        End If
                        i += 1
                    End While
                    rx = New Regex(sb.Append("$").ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant)
                    Patterns(key) = rx
                End If
            End SyncLock
            Return If(rx.IsMatch(Convert.ToString(value, CultureInfo.InvariantCulture)), 1, 0)
        End Function

        Friend Function Str(ByVal v As Object) As String
            Return If(v Is Nothing OrElse v Is DBNull.Value, Nothing, Convert.ToString(v, CultureInfo.InvariantCulture))
        End Function
    End Module

    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend Class NoCaseCollation
        Inherits SqliteFunction
        Public Overrides Function Compare(ByVal param1 As String, ByVal param2 As String) As Integer
            Return String.Compare(param1, param2, Culture, CompareOptions.IgnoreCase)
        End Function
    End Class

    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class LikeFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return SqlLike(args(0), args(1), "")
        End Function
    End Class

    <SqliteFunction(Name:="like", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class LikeEscapeFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return SqlLike(args(0), args(1), If(Str(args(2)), ""))
        End Function
    End Class

    <SqliteFunction(Name:="UPPER", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class UpperFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim s = Str(args(0))
            Return If(s Is Nothing, Nothing, s.ToUpper(Culture))
        End Function
    End Class

    <SqliteFunction(Name:="LOWER", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class LowerFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim s = Str(args(0))
            Return If(s Is Nothing, Nothing, s.ToLower(Culture))
        End Function
    End Class

    ''' <summary>T-SQL LEN: length without trailing spaces.</summary>
    <SqliteFunction(Name:="LEN", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class LenFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim s = Str(args(0))
            Return If(s Is Nothing, Nothing, CObj(s.TrimEnd(" "c).Length))
        End Function
    End Class

    ''' <summary>T-SQL CHARINDEX(find, text[, start]): 1-based position, 0 when not found.</summary>
    <SqliteFunction(Name:="CHARINDEX", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class CharIndexFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim f = Str(args(0)), s = Str(args(1))
            If f Is Nothing OrElse s Is Nothing Then Return Nothing
            Dim start = If(args.Length > 2 AndAlso args(2) IsNot DBNull.Value, Math.Max(1, Convert.ToInt32(args(2))), 1)
            If start > s.Length + 1 Then Return 0
            ' An empty search string gives the start position here (1 by default), where T-SQL's
            ' CHARINDEX gives 0.
            Return Culture.CompareInfo.IndexOf(s, f, start - 1, CompareOptions.IgnoreCase) + 1
        End Function
    End Class

    <SqliteFunction(Name:="CHARINDEX", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class CharIndexFromFunction
        Inherits CharIndexFunction
    End Class

    <SqliteFunction(Name:="SQLLEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class LeftFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim s = Str(args(0))
            If s Is Nothing OrElse args(1) Is DBNull.Value Then Return Nothing
            ' A negative count gives an empty string here, where T-SQL's LEFT raises an invalid
            ' length error.
            Return s.Substring(0, Math.Max(0, Math.Min(s.Length, Convert.ToInt32(args(1)))))
        End Function
    End Class

    <SqliteFunction(Name:="SQLRIGHT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class RightFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim s = Str(args(0))
            If s Is Nothing OrElse args(1) Is DBNull.Value Then Return Nothing
            ' As in SQLLEFT, a negative count gives an empty string instead of T-SQL's invalid
            ' length error.
            Dim n = Math.Max(0, Math.Min(s.Length, Convert.ToInt32(args(1))))
            Return s.Substring(s.Length - n)
        End Function
    End Class

End Namespace
