' Part of the SQL Server Compact stand-in: turns the SQL CE / T-SQL that the program and Entity Framework's SQL Server generator
' write into SQLite, token by token (string literals are left alone but for N'' and SQL CE's date strings).
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace System.Data.SqlServerCe

    Friend Module TSqlToSqlite
        ''' <summary>DateTime values are stored as sortable text in this form.</summary>
        Friend Const DateFormat As String = "yyyy-MM-dd HH:mm:ss.fff"

        Private Enum K
            Space
            Word
            Str
            Num
            Param
            Sym
        End Enum

        Private Class Tok
            Public Kind As K
            Public Text As String
            Public Sub New(ByVal kind As K, ByVal text As String)
                Me.Kind = kind
                Me.Text = text
            End Sub
        End Class

        Private ReadOnly Lexer As New Regex("\G(?:(?<sp>\s+|--[^\n]*|/\*.*?\*/)|(?<str>[Nn]?'(?:[^']|'')*')|(?<w>\[[^\]]*\]|[A-Za-z_][A-Za-z0-9_$]*)|(?<num>\d+(?:\.\d+)?)|(?<par>@@?\w+)|(?<sym><=|>=|<>|!=|\|\||.))", RegexOptions.Singleline)
        Private ReadOnly UsDate As New Regex("^'(\d{1,2})/(\d{1,2})/(\d{4})(?: (\d{1,2}):(\d{2}):(\d{2}))?'$")
        Private ReadOnly DotDate As New Regex("^'(\d{4})[./](\d{1,2})[./](\d{1,2})\.?(?: (\d{1,2}):(\d{2}):(\d{2}))?'$")

        Private Function Lex(ByVal sql As String) As List(Of Tok)
            Dim l As New List(Of Tok)
            Dim m = Lexer.Match(sql)
            While m.Success AndAlso m.Length > 0
                Dim kind = If(m.Groups("sp").Success, K.Space, If(m.Groups("str").Success, K.Str, If(m.Groups("w").Success, K.Word,
                           If(m.Groups("num").Success, K.Num, If(m.Groups("par").Success, K.Param, K.Sym)))))
                l.Add(New Tok(kind, m.Value))
                m = m.NextMatch()
            End While
            Return l
        End Function

        Private Function Is_(ByVal t As Tok, ByVal ParamArray words() As String) As Boolean
            Return t IsNot Nothing AndAlso (t.Kind = K.Word OrElse t.Kind = K.Sym) AndAlso words.Any(Function(w) String.Equals(t.Text.Trim("["c, "]"c), w, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>Index of the next token that is not white space, or -1.</summary>
        Private Function NextTok(ByVal l As List(Of Tok), ByVal i As Integer) As Integer
            For j = i + 1 To l.Count - 1
                If l(j).Kind <> K.Space Then Return j
            Next
            Return -1
        End Function

        Private Function PrevTok(ByVal l As List(Of Tok), ByVal i As Integer) As Integer
            For j = i - 1 To 0 Step -1
                If l(j).Kind <> K.Space Then Return j
            Next
            Return -1
        End Function

        Private Function At(ByVal l As List(Of Tok), ByVal i As Integer) As Tok
            Return If(i >= 0 AndAlso i < l.Count, l(i), Nothing)
        End Function

        ''' <summary>'MM/dd/yyyy HH:mm:ss' and 'yyyy.MM.dd' as SQL CE read them against datetime columns, written as sortable text.</summary>
        Private Function DateLiteral(ByVal s As String) As String
            Dim m = UsDate.Match(s)
            Dim y, mo, d As Integer
            If m.Success Then
                mo = m.Groups(1).Value : d = m.Groups(2).Value : y = m.Groups(3).Value
            Else
                m = DotDate.Match(s)
                If Not m.Success Then Return s
                y = m.Groups(1).Value : mo = m.Groups(2).Value : d = m.Groups(3).Value
            End If
            ' Only the month and day ranges are checked, so '02/31/2024' becomes '2024-02-31' and
            ' is stored, where SQL Server Compact rejects that date.
            If mo < 1 OrElse mo > 12 OrElse d < 1 OrElse d > 31 Then Return s
            Dim r = String.Format("{0:0000}-{1:00}-{2:00}", y, mo, d)
            If m.Groups(4).Success Then r &= String.Format(" {0:00}:{1}:{2}.000", CInt(m.Groups(4).Value), m.Groups(5).Value, m.Groups(6).Value)
            Return "'" & r & "'"
        End Function

        Friend Function Translate(ByVal sql As String) As String
            If String.IsNullOrEmpty(sql) Then Return sql
            Dim l = Lex(sql)
            Dim depth = 0, insertStmt = False, valuesSeen = False
            Dim i = 0
            While i < l.Count
                Dim t = l(i)
                Dim n = NextTok(l, i)
                Select Case t.Kind
                    Case K.Str
                        If t.Text(0) = "N"c OrElse t.Text(0) = "n"c Then t.Text = t.Text.Substring(1)
                        t.Text = DateLiteral(t.Text)
                    Case K.Param
                        ' changes() counts only rows written by the latest INSERT, UPDATE or
                        ' DELETE, while T-SQL's @@ROWCOUNT also counts the rows a SELECT returned.
                        If t.Text.Equals("@@ROWCOUNT", StringComparison.OrdinalIgnoreCase) Then t.Text = "changes()"
                    Case K.Sym
                        If t.Text = "(" Then depth += 1
                        If t.Text = ")" Then depth -= 1
                        If t.Text = ";" Then insertStmt = False : valuesSeen = False
                        ' Only a + next to a string literal becomes ||; two string columns joined
                        ' with + stay SQLite addition, which turns the texts into numbers, where
                        ' T-SQL concatenates them.
                        If t.Text = "+" AndAlso (At(l, PrevTok(l, i))?.Kind = K.Str OrElse At(l, n)?.Kind = K.Str) Then t.Text = "||"
                    Case K.Word
                        If Is_(t, "INSERT") Then
                            insertStmt = True
                            If Not Is_(At(l, n), "INTO") Then t.Text &= " INTO"
                        ElseIf Is_(t, "VALUES") AndAlso depth = 0 Then
                            valuesSeen = True
                        ElseIf Is_(t, "SELECT") AndAlso depth = 0 AndAlso insertStmt AndAlso valuesSeen Then
                            t.Text = ";" & t.Text
                            insertStmt = False : valuesSeen = False
                        ElseIf Is_(t, "DELETE") AndAlso Not Is_(At(l, n), "FROM") Then
                            t.Text &= " FROM"
                        ElseIf Is_(t, "scope_identity") Then
                            t.Text = "last_insert_rowid"
                        ElseIf Is_(t, "SysDateTime", "GetDate", "SysUtcDateTime", "GetUtcDate") AndAlso Is_(At(l, n), "(") Then
                            Dim utc = t.Text.ToLowerInvariant().Contains("utc")
                            t.Text = "strftime('%Y-%m-%d %H:%M:%f','now'" & If(utc, "", ",'localtime'") & ")"
                            Dim close = NextTok(l, n)
                            l.RemoveRange(i + 1, close - i)
                        ElseIf Is_(t, "AS") AndAlso Is_(At(l, n), "datetime2", "datetime", "date", "smalldatetime", "time", "datetimeoffset") AndAlso Is_(At(l, NextTok(l, n)), ")", "(") Then
                            ' A CAST to a date type becomes a CAST to TEXT, so the value is
                            ' neither checked nor brought into DateFormat, where SQL Server
                            ' Compact converts or rejects it.
                            l(n).Text = "TEXT"
                        ElseIf Is_(t, "max") AndAlso Is_(At(l, PrevTok(l, i)), "(") AndAlso Is_(At(l, PrevTok(l, PrevTok(l, i))), "nvarchar", "varchar", "varbinary") Then
                            t.Text = "1000000000"
                        ElseIf Is_(t, "convert") AndAlso Is_(At(l, n), "(") AndAlso Is_(At(l, NextTok(l, n)), "datetime2", "datetime") Then
                            ' convert(datetime2, '2024-03-15 00:00:00.0000000', 121) -> '2024-03-15 00:00:00.000'
                            Dim lit = NextTok(l, NextTok(l, NextTok(l, n)))
                            Dim close = NextTok(l, NextTok(l, NextTok(l, lit)))
                            Dim s = l(lit).Text.Trim("'"c)
                            t.Text = "'" & If(s.Length > 23, s.Substring(0, 23), s) & "'"
                            l.RemoveRange(i + 1, close - i)
                        ElseIf Is_(t, "LEFT", "RIGHT") AndAlso Is_(At(l, n), "(") Then
                            t.Text = "SQL" & t.Text.ToUpperInvariant()
                        ElseIf Is_(t, "INFORMATION_SCHEMA") AndAlso Is_(At(l, n), ".") AndAlso Is_(At(l, NextTok(l, n)), "TABLES") Then
                            ' sqlite_master also lists SQLite's own tables such as
                            ' sqlite_sequence, so they show up here as user tables, which SQL
                            ' Server Compact's INFORMATION_SCHEMA.TABLES does not list.
                            t.Text = "(SELECT NULL AS TABLE_CATALOG, NULL AS TABLE_SCHEMA, name AS TABLE_NAME, 'TABLE' AS TABLE_TYPE FROM sqlite_master WHERE type = 'table')"
                            l.RemoveRange(i + 1, NextTok(l, n) - i)
                        End If
                End Select
                i += 1
            End While
            MoveTopToLimit(l)
            ParenthesizeNestedJoins(l)
            Return String.Concat(l.Select(Function(x) x.Text))
        End Function

        ''' <summary>SELECT TOP (n) ... -> SELECT ... LIMIT n, at the end of the same parenthesis level.</summary>
        Private Sub MoveTopToLimit(ByVal l As List(Of Tok))
            Dim i = 0
            While i < l.Count
                If Is_(l(i), "TOP") AndAlso Is_(At(l, PrevTok(l, i)), "SELECT", "DISTINCT") Then
                    Dim a = NextTok(l, i), b = a
                    If Is_(l(a), "(") Then
                        Dim d = 0
                        Do
                            If Is_(l(b), "(") Then d += 1
                            If Is_(l(b), ")") Then d -= 1
                            If d = 0 Then Exit Do
                            b += 1
                        Loop
                    End If
                    Dim limit = String.Concat(l.Skip(a).Take(b - a + 1).Select(Function(x) x.Text))
                    l.RemoveRange(i, b - i + 1)
                    Dim depth = 0, j = i
                    While j < l.Count
                        If Is_(l(j), "(") Then depth += 1
                        If Is_(l(j), ")") OrElse (Is_(l(j), ";") AndAlso depth = 0) Then
                            If depth = 0 Then Exit While
                            depth -= 1
                        End If
                        j += 1
                    End While
                    l.Insert(j, New Tok(K.Sym, " LIMIT " & limit & " "))
                End If
                i += 1
            End While
        End Sub

        Private Class PendingJoin
            Public Depth As Integer
            Public After As Integer
            Public Opened As Boolean
        End Class

        ''' <summary>SQL CE's "a JOIN b JOIN c ON x ON y" (each ON closing the latest open join) as SQLite's "a JOIN (b JOIN c ON x) ON y".</summary>
        Private Sub ParenthesizeNestedJoins(ByVal l As List(Of Tok))
            Dim stack As New List(Of PendingJoin)
            Dim depth = 0, i = 0
            While i < l.Count
                Dim t = l(i)
                If Is_(t, "(") Then
                    depth += 1
                ElseIf Is_(t, ")") Then
                    depth -= 1
                    stack.RemoveAll(Function(p) p.Depth > depth)
                ElseIf Is_(t, "JOIN") AndAlso Not Is_(At(l, PrevTok(l, i)), "CROSS") Then
                    Dim top = stack.LastOrDefault()
                    If top IsNot Nothing AndAlso top.Depth = depth AndAlso Not top.Opened Then
                        l.Insert(top.After, New Tok(K.Sym, " ("))
                        top.Opened = True
                        i += 1
                    End If
                    stack.Add(New PendingJoin With {.Depth = depth, .After = i + 1})
                ElseIf Is_(t, "ON") Then
                    Dim top = stack.LastOrDefault()
                    If top IsNot Nothing AndAlso top.Depth = depth Then
                        stack.RemoveAt(stack.Count - 1)
                        If top.Opened Then
                            l.Insert(i, New Tok(K.Sym, ") "))
                            i += 1
                        End If
                    End If
                End If
                i += 1
            End While
        End Sub
    End Module

End Namespace
