' Stands in for Microsoft SQL Server: the rewrite rules that turn the T-SQL the program sends into MariaDB SQL
' (sessions run in sql_mode MSSQL, so brackets, double-quoted names and quoted-string aliases already work).
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

' Session options that T-SQL SET statements change and that outlive one batch.
Public Class SessionFlags
    Public FmtOnly As Boolean
    Public Browse As Boolean
    Public NoCount As Boolean
End Class

Public Class Statement
    Public Sql As String
    Public Verb As String       ' first word: SELECT, INSERT, UPDATE, DELETE, CALL, USE...
    Public FmtOnly As Boolean
    Public Browse As Boolean
    Public NoCount As Boolean
End Class

Public Module Translator
    Private Class Tok
        Public Kind As Char     ' s string, q quoted name, n number, w word, p punctuation
        Public Text As String
        Public Space As Boolean ' whitespace before it
    End Class

    ' Words that begin a statement; any other first word of a batch is a procedure name (implicit EXEC).
    Private ReadOnly Verbs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "SET", "WITH", "CREATE", "DROP", "ALTER", "USE", "DECLARE", "IF",
        "BEGIN", "COMMIT", "ROLLBACK", "TRUNCATE", "GRANT", "REVOKE", "SHOW", "CALL", "WHILE", "RETURN", "DESCRIBE",
        "EXPLAIN", "REPLACE", "START", "DO", "EXEC", "EXECUTE", "PRINT", "SAVE", "KILL"}
    ' Words that end an operand chain of +.
    Private ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "AS", "ON", "JOIN", "INNER", "LEFT", "RIGHT", "OUTER", "CROSS",
        "GROUP", "ORDER", "BY", "HAVING", "UNION", "ALL", "DISTINCT", "INSERT", "INTO", "VALUES", "UPDATE", "SET",
        "DELETE", "CASE", "WHEN", "THEN", "ELSE", "END", "IN", "IS", "NULL", "LIKE", "BETWEEN", "EXISTS", "ASC", "DESC"}
    Private ReadOnly StringFunctions As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "RTRIM", "LTRIM", "UPPER", "LOWER", "SUBSTRING", "LEFT", "RIGHT", "REPLACE", "CONCAT", "CHAR", "SPACE", "STR",
        "REPLICATE", "DATE_FORMAT"}
    ' T-SQL SET options that MariaDB has no use for.
    Private ReadOnly IgnoredSets As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "ANSI_NULLS", "ANSI_PADDING", "ANSI_WARNINGS", "ANSI_NULL_DFLT_ON", "QUOTED_IDENTIFIER", "ARITHABORT",
        "CONCAT_NULL_YIELDS_NULL", "NUMERIC_ROUNDABORT", "XACT_ABORT", "IMPLICIT_TRANSACTIONS", "CURSOR_CLOSE_ON_COMMIT",
        "DATEFORMAT", "DATEFIRST", "LANGUAGE", "TEXTSIZE", "LOCK_TIMEOUT", "DEADLOCK_PRIORITY"}

    ' Splits a batch into MariaDB statements. lookup gives a procedure's parameter names in order (Nothing if unknown).
    Public Function Translate(sql As String, flags As SessionFlags, lookup As Func(Of String, List(Of String))) As List(Of Statement)
        Dim t = Tokenize(sql)
        Dim result As New List(Of Statement)
        Dim start = 0, i = 0
        Dim flush = Sub(e As Integer)
                        If e > start Then result.Add(MakeStatement(t, start, e, flags, lookup, result.Count = 0))
                    End Sub
        Dim depth = 0
        While i < t.Count
            Dim k = t(i)
            If k.Text = "(" Then depth += 1
            If k.Text = ")" Then depth -= 1
            If depth = 0 AndAlso k.Text = ";" Then
                flush(i) : i += 1 : start = i : Continue While
            End If
            ' SET <option> ON|OFF ends the statement before it (SqlClient wraps SELECTs in them without a ';').
            If depth = 0 AndAlso IsWord(k, "SET") AndAlso i + 2 < t.Count AndAlso (IsWord(t(i + 2), "ON") OrElse IsWord(t(i + 2), "OFF")) AndAlso
               ({"FMTONLY", "NO_BROWSETABLE", "NOCOUNT"}.Contains(t(i + 1).Text.ToUpperInvariant()) OrElse IgnoredSets.Contains(t(i + 1).Text)) Then
                flush(i)
                Dim name = t(i + 1).Text.ToUpperInvariant(), onOff = IsWord(t(i + 2), "ON")
                If name = "FMTONLY" Then flags.FmtOnly = onOff
                If name = "NO_BROWSETABLE" Then flags.Browse = onOff
                If name = "NOCOUNT" Then flags.NoCount = onOff
                i += 3 : start = i : Continue While
            End If
            ' In this stub, these options are dropped along with everything up to the next ';' or
            ' SET. SQL Server applies them, so DATEFORMAT, LANGUAGE and XACT_ABORT change nothing
            ' here.
            If depth = 0 AndAlso i = start AndAlso IsWord(k, "SET") AndAlso i + 1 < t.Count AndAlso IgnoredSets.Contains(t(i + 1).Text) Then
                flush(i)
                i += 2
                While i < t.Count AndAlso t(i).Text <> ";" AndAlso Not IsWord(t(i), "SET") : i += 1 : End While
                start = i : Continue While
            End If
            i += 1
        End While
        flush(t.Count)
        Return result
    End Function

    ' CALL for a procedure invoked by RPC name with named parameters (CommandType.StoredProcedure).
    Public Function ProcCall(name As String, paramNames As List(Of String), lookup As Func(Of String, List(Of String))) As String
        Dim named = paramNames.Select(Function(p) New KeyValuePair(Of String, String)(p, p)).ToList()
        Return BuildCall(StripDbo(name), New List(Of String), named, lookup)
    End Function

    Private Function MakeStatement(t As List(Of Tok), a As Integer, b As Integer, flags As SessionFlags,
                                   lookup As Func(Of String, List(Of String)), first As Boolean) As Statement
        Dim st As New Statement With {.FmtOnly = flags.FmtOnly, .Browse = flags.Browse, .NoCount = flags.NoCount}
        Dim head = t(a)
        Dim isExec = IsWord(head, "EXEC") OrElse IsWord(head, "EXECUTE")
        If isExec OrElse (first AndAlso (head.Kind = "q"c OrElse (head.Kind = "w"c AndAlso Not Verbs.Contains(head.Text) AndAlso Not head.Text.StartsWith("@")))) Then
            st.Verb = "CALL"
            st.Sql = ProcFromTokens(t, If(isExec, a + 1, a), b, lookup)
        Else
            st.Verb = head.Text.ToUpperInvariant()
            Dim u = UnionOrderBy(t.GetRange(a, b - a))
            st.Sql = Render(u, 0, u.Count, True).Text.Trim()
        End If
        Return st
    End Function

    ' ... UNION ... ORDER BY x.col: SQL Server sorts by the first SELECT's item x.col, the engine knows only the union's
    ' column names, so x.col becomes that item's alias (its column name when it has none).
    Private Function UnionOrderBy(t As List(Of Tok)) As List(Of Tok)
        Dim depth = 0, from = -1, union = -1, order = -1
        For i = 0 To t.Count - 1
            If t(i).Text = "(" Then depth += 1
            If t(i).Text = ")" Then depth -= 1
            If depth <> 0 Then Continue For
            If from < 0 AndAlso IsWord(t(i), "FROM") Then from = i
            If IsWord(t(i), "UNION") Then union = i
            If union >= 0 AndAlso IsWord(t(i), "ORDER") Then order = i
        Next
        If order < 0 OrElse from < 0 Then Return t
        Dim r As New List(Of Tok)(t)
        For i = r.Count - 3 To order + 2 Step -1
            If r(i).Kind <> "w"c OrElse r(i + 1).Text <> "." Then Continue For
            For j = 1 To from - 3
                If Not (String.Equals(r(j).Text, r(i).Text, StringComparison.OrdinalIgnoreCase) AndAlso r(j + 1).Text = "." AndAlso
                        String.Equals(r(j + 2).Text, r(i + 2).Text, StringComparison.OrdinalIgnoreCase) AndAlso
                        (r(j - 1).Text = "," OrElse IsWord(r(j - 1), "SELECT"))) Then Continue For
                Dim k = If(IsWord(r(j + 3), "AS"), j + 4, j + 3)
                Dim name = If(k < from AndAlso r(k).Kind <> "p"c, r(k).Text.Trim("'"c, "`"c), r(i + 2).Text.Trim("`"c))
                r(i) = New Tok With {.Kind = "q"c, .Text = "`" & name.Replace("`", "``") & "`", .Space = r(i).Space}
                r.RemoveRange(i + 1, 2)
                Exit For
            Next
        Next
        Return r
    End Function

    ' name arg, arg, @p = arg ...: literals pass as they are, bare words become strings.
    Private Function ProcFromTokens(t As List(Of Tok), a As Integer, b As Integer, lookup As Func(Of String, List(Of String))) As String
        Dim name As New StringBuilder()
        Dim i = a
        While i < b AndAlso (t(i).Kind = "w"c OrElse t(i).Kind = "q"c OrElse t(i).Text = ".") AndAlso (name.Length = 0 OrElse Not t(i).Space)
            name.Append(t(i).Text) : i += 1
        End While
        Dim positional As New List(Of String), named As New List(Of KeyValuePair(Of String, String))
        For Each arg In SplitArgs(t, i, b)
            Dim x = arg.Item1, y = arg.Item2
            If y <= x Then Continue For
            Dim pname As String = Nothing
            If y - x >= 3 AndAlso t(x).Text.StartsWith("@") AndAlso t(x + 1).Text = "=" Then pname = t(x).Text : x += 2
            Dim v As String
            If y - x = 1 AndAlso t(x).Kind = "w"c AndAlso Not t(x).Text.StartsWith("@") Then
                ' DEFAULT is passed as NULL in this stub, while SQL Server gives the parameter its
                ' declared default value.
                v = If(IsWord(t(x), "NULL") OrElse IsWord(t(x), "DEFAULT"), "NULL", "'" & t(x).Text.Replace("'", "''") & "'")
            Else
                v = Render(t, x, y, False).Text.Trim()
            End If
            If pname Is Nothing Then positional.Add(v) Else named.Add(New KeyValuePair(Of String, String)(pname, v))
        Next
        Return BuildCall(StripDbo(name.ToString()), positional, named, lookup)
    End Function

    ' Missing trailing arguments become NULL, as the procedures' defaults.
    Private Function BuildCall(name As String, positional As List(Of String), named As List(Of KeyValuePair(Of String, String)),
                               lookup As Func(Of String, List(Of String))) As String
        Dim pars = lookup(name.Trim("`"c))
        Dim args As New List(Of String)(positional)
        If pars IsNot Nothing Then
            ' SQL Server uses each omitted parameter's declared default and raises an error when a
            ' parameter without a default is left out. This stub fills NULL for every omitted
            ' parameter. Extra positional arguments also pass through here, where SQL Server
            ' rejects too many arguments.
            While args.Count < pars.Count : args.Add("NULL") : End While
            For Each kv In named
                Dim ix = pars.FindIndex(Function(p) String.Equals(p.TrimStart("@"c), kv.Key.TrimStart("@"c), StringComparison.OrdinalIgnoreCase))
                ' A name that matches no parameter is silently skipped here, while SQL Server
                ' raises an error that it is not a parameter of the procedure.
                If ix >= 0 Then args(ix) = kv.Value
            Next
        Else
            ' With no parameter list, named values are passed in the order written, not matched by
            ' name as SQL Server matches them.
            args.AddRange(named.Select(Function(kv) kv.Value))
        End If
        Return "CALL " & name & "(" & String.Join(", ", args) & ")"
    End Function

    Private Function StripDbo(name As String) As String
        Return Regex.Replace(name, "^(\[?dbo\]?|`dbo`)\.", "", RegexOptions.IgnoreCase)
    End Function

    ' ---- rendering with rewrites ----

    Private Class Unit
        Public Text As String
        Public Kind As Char     ' o operand, + plus, x anything else
        Public Stringy As Boolean
    End Class

    Private Class Rendered
        Public Text As String
        Public Stringy As Boolean
    End Class

    ' dates: rewrite 'dd/MM/yyyy' literals (not in procedure arguments, which the procedures read themselves).
    Private Function Render(t As List(Of Tok), a As Integer, b As Integer, dates As Boolean) As Rendered
        Dim units As New List(Of Unit)
        Dim limit As String = Nothing
        Dim i = a
        While i < b
            Dim k = t(i)
            Dim sp = If(k.Space OrElse (k.Kind = "w"c AndAlso i > a AndAlso t(i - 1).Kind = "n"c), " ", "")
            Dim u As New Unit With {.Kind = "x"c}
            If IsWord(k, "WITH") AndAlso i + 1 < b AndAlso t(i + 1).Text = "(" Then
                ' A table hint (WITH (UPDLOCK, HOLDLOCK)): the engine locks what a statement reads by itself.
                i = MatchParen(t, i + 1, b) + 1 : Continue While
            ElseIf k.Kind = "w"c AndAlso i + 1 < b AndAlso t(i + 1).Text = "(" AndAlso Not Keywords.Contains(k.Text) Then
                Dim close = MatchParen(t, i + 1, b)
                Dim r = RewriteCall(k.Text, t, i + 2, close, dates)
                u.Text = sp & r.Text : u.Kind = "o"c : u.Stringy = r.Stringy
                i = close + 1
            ElseIf k.Text = "(" Then
                Dim close = MatchParen(t, i, b)
                Dim r = Render(t, i + 1, close, dates)
                u.Text = sp & "(" & r.Text & ")" : u.Kind = "o"c
                i = close + 1
            ElseIf IsWord(k, "TOP") AndAlso i > a AndAlso (IsWord(t(i - 1), "SELECT") OrElse IsWord(t(i - 1), "DISTINCT")) Then
                If t(i + 1).Text = "(" Then limit = t(i + 2).Text : i += 4 Else limit = t(i + 1).Text : i += 2
                Continue While
            ElseIf (IsWord(k, "dbo") OrElse k.Text = "`dbo`") AndAlso i + 2 < b AndAlso t(i + 1).Text = "." Then
                t(i + 2).Space = t(i + 2).Space OrElse k.Space
                i += 2 : Continue While
            ElseIf k.Text = "." AndAlso units.Count > 0 AndAlso i + 1 < b Then
                units(units.Count - 1).Text &= "." & t(i + 1).Text
                i += 2 : Continue While
            ElseIf k.Kind = "s"c AndAlso i > a AndAlso t(i - 1).Kind = "s"c Then
                ' 'value' 'alias': the engine would join the two literals.
                u.Text = sp & "`" & k.Text.Substring(1, k.Text.Length - 2).Replace("''", "'").Replace("`", "``") & "`" : i += 1
            ElseIf k.Kind = "s"c Then
                u.Text = sp & If(dates, DateLiteral(k.Text), k.Text) : u.Kind = "o"c : u.Stringy = True
                i += 1
            ElseIf k.Kind = "w"c AndAlso (k.Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase)) Then
                u.Text = sp & "LAST_INSERT_ID()" : u.Kind = "o"c : i += 1
            ElseIf IsWord(k, "DIV") Then
                ' An alias to T-SQL (RepRelevantes: moneda div), an operator to the engine.
                u.Text = sp & "`" & k.Text & "`" : u.Kind = "o"c : i += 1
            ElseIf IsWord(k, "DELETE") AndAlso i + 1 < b AndAlso Not IsWord(t(i + 1), "FROM") Then
                u.Text = sp & "DELETE FROM" : i += 1
            ElseIf k.Text = "+" Then
                u.Text = sp & "+" : u.Kind = "+"c : i += 1
            Else
                u.Text = sp & k.Text
                If k.Kind = "n"c OrElse k.Kind = "q"c OrElse (k.Kind = "w"c AndAlso Not Keywords.Contains(k.Text)) Then u.Kind = "o"c
                i += 1
            End If
            units.Add(u)
        End While
        Dim result = JoinChains(units)
        If limit IsNot Nothing Then result.Text &= " LIMIT " & limit
        Return result
    End Function

    ' operand + operand + ...: when any operand is a string, the chain is string concatenation (|| under MSSQL mode).
    Private Function JoinChains(units As List(Of Unit)) As Rendered
        Dim sb As New StringBuilder(), anyString = False
        Dim i = 0
        While i < units.Count
            Dim j = i
            If units(i).Kind = "o"c Then
                While j + 2 < units.Count AndAlso units(j + 1).Kind = "+"c AndAlso units(j + 2).Kind = "o"c : j += 2 : End While
            End If
            Dim isString = False
            ' In this stub, one string operand makes the whole chain concatenation, so 1 + '2'
            ' gives '12'. SQL Server converts the string by type precedence and returns 3.
            For m = i To j Step 2 : isString = isString OrElse units(m).Stringy : Next
            For m = i To j
                sb.Append(If(isString AndAlso units(m).Kind = "+"c, " ||", units(m).Text))
            Next
            anyString = anyString OrElse isString
            i = j + 1
        End While
        Return New Rendered With {.Text = sb.ToString(), .Stringy = anyString}
    End Function

    Private Function RewriteCall(name As String, t As List(Of Tok), a As Integer, b As Integer, dates As Boolean) As Rendered
        Dim args = SplitArgs(t, a, b)
        Dim r = args.Select(Function(x) Render(t, x.Item1, x.Item2, dates)).ToList()
        Dim s = r.Select(Function(x) x.Text.Trim()).ToList()
        Dim out As New Rendered With {.Stringy = StringFunctions.Contains(name)}
        Select Case name.ToUpperInvariant()
            Case "ISNULL"
                ' SQL Server's ISNULL returns the first argument's type and truncates the
                ' replacement to it. IFNULL does not, so ISNULL on a varchar(2) value with
                ' 'abcdef' gives 'ab' in SQL Server and 'abcdef' here.
                out.Text = "IFNULL(" & String.Join(", ", s) & ")" : out.Stringy = r.Any(Function(x) x.Stringy)
            ' In this stub, NOW() without a precision gives whole seconds, while GETDATE keeps
            ' milliseconds.
            Case "GETDATE" : out.Text = "NOW()"
            ' After a multi-row insert, LAST_INSERT_ID gives the first generated value, while
            ' SCOPE_IDENTITY gives the last. With no insert in the scope it gives 0, not
            ' SCOPE_IDENTITY's NULL.
            Case "SCOPE_IDENTITY" : out.Text = "LAST_INSERT_ID()"
            Case "LEN" : out.Text = "CHAR_LENGTH(RTRIM(" & s(0) & "))"
            Case "CHARINDEX" : out.Text = "LOCATE(" & String.Join(", ", s) & ")"
            Case "DATEADD" : out.Text = "TIMESTAMPADD(" & DatePart(s(0)) & ", " & s(1) & ", " & s(2) & ")"
            Case "DATEDIFF"
                Dim p = DatePart(s(0)), x = s(1), y = s(2)
                If p = "MONTH" Then
                    out.Text = "((YEAR(" & y & ") - YEAR(" & x & ")) * 12 + MONTH(" & y & ") - MONTH(" & x & "))"
                ElseIf p = "YEAR" Then
                    out.Text = "(YEAR(" & y & ") - YEAR(" & x & "))"
                ElseIf p = "DAY" Then
                    out.Text = "DATEDIFF(" & y & ", " & x & ")"
                Else
                    ' TIMESTAMPDIFF counts whole units elapsed, while SQL Server's DATEDIFF counts
                    ' boundaries crossed. So from 10:59 to 11:01 gives 0 hours here and 1 in SQL
                    ' Server.
                    out.Text = "TIMESTAMPDIFF(" & p & ", " & x & ", " & y & ")"
                End If
            Case "CONVERT"
                Dim style = If(s.Count > 2, s(2), Nothing)
                Dim raw = If(args(1).Item2 - args(1).Item1 = 1 AndAlso t(args(1).Item1).Kind = "s"c, t(args(1).Item1).Text, Nothing)
                out = Convert(s(0), s(1), raw, style)
            Case "CAST"
                Dim asAt = Enumerable.Range(a, b - a).LastOrDefault(Function(ix) IsWord(t(ix), "AS"))
                Dim x = Render(t, a, asAt, dates)
                Dim ty = String.Join("", Enumerable.Range(asAt + 1, b - asAt - 1).Select(Function(ix) t(ix).Text))
                Dim raw = If(asAt - a = 1 AndAlso t(a).Kind = "s"c, t(a).Text, Nothing)
                out = Convert(ty, x.Text.Trim(), raw, Nothing)
            ' In this stub, the value is 1 for any property named, while SQL Server returns the
            ' value of the property asked for.
            Case "FULLTEXTSERVICEPROPERTY" : out.Text = "1"   ' full-text indexes are built into the engine
            Case "DATABASEPROPERTYEX"
                ' This stub gives 1 when the schema exists and NULL otherwise, whatever property
                ' is asked. SQL Server returns that property's own value, such as a status text.
                out.Text = "(SELECT 1 FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = " & s(0) & ")"
            Case Else
                out.Text = name & "(" & String.Join(", ", s) & ")"
        End Select
        Return out
    End Function

    Private Function DatePart(p As String) As String
        Select Case p.Trim().ToLowerInvariant()
            Case "yy", "yyyy", "year" : Return "YEAR"
            Case "qq", "q", "quarter" : Return "QUARTER"
            Case "mm", "m", "month" : Return "MONTH"
            Case "wk", "ww", "week" : Return "WEEK"
            Case "dd", "d", "day", "dy", "y", "dayofyear" : Return "DAY"
            Case "hh", "hour" : Return "HOUR"
            Case "mi", "n", "minute" : Return "MINUTE"
            Case "ss", "s", "second" : Return "SECOND"
            Case Else : Return p.ToUpperInvariant()
        End Select
    End Function

    ' CONVERT(type, x[, style]) and CAST(x AS type). raw is x when it is one string literal.
    Private Function Convert(type As String, x As String, raw As String, style As String) As Rendered
        Dim ty = Regex.Replace(type, "\s+", "").ToLowerInvariant()
        Dim baseType = Regex.Match(ty, "^[a-z0-9_]+").Value
        Dim len = Regex.Match(ty, "\((\d+)\)").Groups(1).Value
        Select Case baseType
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname"
                Dim fmt As String = Nothing
                ' Styles not listed here leave the value unformatted, while SQL Server formats
                ' each of its documented styles. For example, 104 gives dd.mm.yyyy in SQL Server.
                Select Case style
                    Case "112" : fmt = "%Y%m%d"
                    Case "103" : fmt = "%d/%m/%Y"
                    Case "108" : fmt = "%H:%i:%s"
                    Case "101" : fmt = "%m/%d/%Y"
                    Case "111" : fmt = "%Y/%m/%d"
                    Case "120" : fmt = "%Y-%m-%d %H:%i:%s"
                    Case "23" : fmt = "%Y-%m-%d"
                End Select
                Dim v = If(fmt IsNot Nothing, "DATE_FORMAT(" & x & ", '" & fmt & "')", x)
                ' With no length, SQL Server's CONVERT and CAST to varchar cut the text to 30
                ' characters. CHAR with no length cuts nothing.
                Return New Rendered With {.Text = "CAST(" & v & " AS CHAR" & If(len <> "", "(" & len & ")", "") & ")", .Stringy = True}
            Case "datetime", "smalldatetime", "datetime2", "datetimeoffset", "date", "time"
                Dim target = If(baseType = "date", "DATE", If(baseType = "time", "TIME", "DATETIME"))
                If raw IsNot Nothing Then
                    Dim d = ParseDate(raw.Substring(1, raw.Length - 2).Trim(), style)
                    If d.HasValue Then Return New Rendered With {.Text = "CAST('" & d.Value.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture) & "' AS " & target & ")"}
                End If
                Dim v = x
                Select Case style
                    Case "103", "104", "105" : v = "STR_TO_DATE(REPLACE(REPLACE(" & x & ", '-', '/'), '.', '/'), '%d/%m/%Y %H:%i:%s')"
                    Case "101" : v = "STR_TO_DATE(" & x & ", '%m/%d/%Y %H:%i:%s')"
                End Select
                ' The style applies only to text in that layout; a date value or 'yyyymmdd' converts as it is.
                If v <> x Then v = "IF(CAST(" & x & " AS CHAR) REGEXP '^[0-9]{1,2}[-/.][0-9]{1,2}[-/.][0-9]{4}', " & v & ", " & x & ")"
                Return New Rendered With {.Text = "CAST(" & v & " AS " & target & ")"}
            Case "int", "integer", "bigint", "smallint", "tinyint", "bit"
                ' Every integer type and bit becomes SIGNED in this stub. So casting 5 to bit
                ' gives 5 here and 1 in SQL Server, and a value outside tinyint or smallint raises
                ' no overflow error.
                Return New Rendered With {.Text = "CAST(" & x & " AS SIGNED)"}
            Case "money", "smallmoney"
                Return New Rendered With {.Text = "CAST(" & x & " AS DECIMAL(19,4))"}
            Case "decimal", "numeric"
                Dim ps = Regex.Match(ty, "\(\d+(,\d+)?\)").Value
                Return New Rendered With {.Text = "CAST(" & x & " AS DECIMAL" & If(ps = "", "(18,0)", ps) & ")"}
            Case "float", "real"
                Return New Rendered With {.Text = "CAST(" & x & " AS DOUBLE)"}
            Case "varbinary", "binary", "image"
                Return New Rendered With {.Text = "CAST(" & x & " AS BINARY)"}
            Case "uniqueidentifier"
                ' SQL Server rejects text that is not a valid GUID, while this cast accepts any
                ' text.
                Return New Rendered With {.Text = "CAST(" & x & " AS CHAR(36))", .Stringy = True}
            Case Else
                Return New Rendered With {.Text = "CAST(" & x & " AS " & type & ")"}
        End Select
    End Function

    Private ReadOnly TimePart As String = "(?:[ T](?<h>\d{1,2}):(?<mi>\d{2})(?::(?<s>\d{2})(?:\.(?<f>\d{1,7}))?)?\s*(?<ap>[ap]\.?\s?m\.?)?)?$"

    ' A date text read as SQL Server reads the forms the program sends: yyyymmdd and yyyy/mm/dd as year first,
    ' dd/mm/yyyy day first (style 103 or the program's Spanish dates), mm/dd/yyyy only with style 101.
    Public Function ParseDate(s As String, style As String) As DateTime?
        Dim m = Regex.Match(s, "^(?<y>\d{4})(?<mo>\d{2})(?<d>\d{2})" & TimePart, RegexOptions.IgnoreCase)
        If Not m.Success Then m = Regex.Match(s, "^(?<y>\d{4})[-/.](?<mo>\d{1,2})[-/.](?<d>\d{1,2})" & TimePart, RegexOptions.IgnoreCase)
        If Not m.Success AndAlso style = "101" Then m = Regex.Match(s, "^(?<mo>\d{1,2})[-/.](?<d>\d{1,2})[-/.](?<y>\d{4})" & TimePart, RegexOptions.IgnoreCase)
        ' Day-first order is fixed here unless style is 101. SQL Server reads this order by the
        ' session's DATEFORMAT, which is month-first under us_english, and this stub drops SET
        ' DATEFORMAT.
        If Not m.Success Then m = Regex.Match(s, "^(?<d>\d{1,2})[-/.](?<mo>\d{1,2})[-/.](?<y>\d{4})" & TimePart, RegexOptions.IgnoreCase)
        If Not m.Success Then Return Nothing
        Try
            Dim h = If(m.Groups("h").Success, Integer.Parse(m.Groups("h").Value), 0)
            Dim ap = m.Groups("ap").Value.ToLowerInvariant()
            If ap.StartsWith("p") AndAlso h < 12 Then h += 12
            If ap.StartsWith("a") AndAlso h = 12 Then h = 0
            Dim d As New DateTime(Integer.Parse(m.Groups("y").Value), Integer.Parse(m.Groups("mo").Value), Integer.Parse(m.Groups("d").Value),
                                  h, If(m.Groups("mi").Success, Integer.Parse(m.Groups("mi").Value), 0),
                                  If(m.Groups("s").Success, Integer.Parse(m.Groups("s").Value), 0))
            If m.Groups("f").Success Then d = d.AddTicks(Long.Parse(m.Groups("f").Value.PadRight(7, "0"c)))
            Return d
        Catch ex As ArgumentOutOfRangeException
            Return Nothing
        End Try
    End Function

    ' 'dd/MM/yyyy[ time]' written into or compared with a date column: the engine reads it year first, so it gets ISO.
    Private Function DateLiteral(lit As String) As String
        Dim body = lit.Substring(1, lit.Length - 2)
        If Not Regex.IsMatch(body, "^\d{1,2}/\d{1,2}/\d{4}" & TimePart, RegexOptions.IgnoreCase) Then Return lit
        Dim d = ParseDate(body, Nothing)
        If Not d.HasValue Then Return lit
        Return "'" & d.Value.ToString(If(d.Value.TimeOfDay = TimeSpan.Zero, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"), CultureInfo.InvariantCulture) & "'"
    End Function

    ' ---- tokens ----

    Private Function IsWord(k As Tok, w As String) As Boolean
        Return k.Kind = "w"c AndAlso String.Equals(k.Text, w, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function MatchParen(t As List(Of Tok), open As Integer, b As Integer) As Integer
        Dim depth = 0
        For i = open To b - 1
            If t(i).Text = "(" Then depth += 1
            If t(i).Text = ")" Then depth -= 1 : If depth = 0 Then Return i
        Next
        Return b
    End Function

    ' Top-level comma-separated ranges of [a, b).
    Private Function SplitArgs(t As List(Of Tok), a As Integer, b As Integer) As List(Of Tuple(Of Integer, Integer))
        Dim res As New List(Of Tuple(Of Integer, Integer))
        If a >= b Then Return res
        Dim depth = 0, start = a
        For i = a To b - 1
            If t(i).Text = "(" Then depth += 1
            If t(i).Text = ")" Then depth -= 1
            If depth = 0 AndAlso t(i).Text = "," Then res.Add(Tuple.Create(start, i)) : start = i + 1
        Next
        res.Add(Tuple.Create(start, b))
        Return res
    End Function

    Private Function Tokenize(s As String) As List(Of Tok)
        Dim res As New List(Of Tok)
        Dim i = 0, space = False
        While i < s.Length
            Dim c = s(i)
            Dim k As New Tok With {.Space = space}
            Dim j = i + 1
            If Char.IsWhiteSpace(c) Then
                space = True : i += 1 : Continue While
            ElseIf c = "-"c AndAlso j < s.Length AndAlso s(j) = "-"c Then
                While j < s.Length AndAlso s(j) <> ControlChars.Lf : j += 1 : End While
                space = True : i = j : Continue While
            ElseIf c = "/"c AndAlso j < s.Length AndAlso s(j) = "*"c Then
                Dim e = s.IndexOf("*/", j + 1)
                space = True : i = If(e < 0, s.Length, e + 2) : Continue While
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso j < s.Length AndAlso s(j) = "'"c) Then
                If c <> "'"c Then j += 1
                ' An unclosed quote takes the rest of the text as the string here, while SQL
                ' Server raises an unclosed quotation mark error.
                While j < s.Length
                    If s(j) = "'"c Then
                        If j + 1 < s.Length AndAlso s(j + 1) = "'"c Then j += 2 : Continue While
                        Exit While
                    End If
                    j += 1
                End While
                ' A backslash is plain text in T-SQL and an escape for the engine.
                k.Kind = "s"c : k.Text = s.Substring(i, Math.Min(j + 1, s.Length) - i).TrimStart("N"c, "n"c).Replace("\", "\\") : j += 1
            ElseIf c = "["c OrElse c = """"c OrElse c = "`"c Then
                Dim close = If(c = "["c, "]"c, c)
                Dim sb As New StringBuilder()
                While j < s.Length
                    If s(j) = close Then
                        If j + 1 < s.Length AndAlso s(j + 1) = close Then sb.Append(close) : j += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(s(j)) : j += 1
                End While
                k.Kind = "q"c : k.Text = "`" & sb.ToString().Replace("`", "``") & "`" : j += 1
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < s.Length AndAlso Char.IsDigit(s(j))) Then
                If c = "0"c AndAlso j < s.Length AndAlso (s(j) = "x"c OrElse s(j) = "X"c) Then
                    j += 1
                    While j < s.Length AndAlso Uri.IsHexDigit(s(j)) : j += 1 : End While
                Else
                    While j < s.Length AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                    If j + 1 < s.Length AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso (Char.IsDigit(s(j + 1)) OrElse ((s(j + 1) = "-"c OrElse s(j + 1) = "+"c) AndAlso j + 2 < s.Length AndAlso Char.IsDigit(s(j + 2)))) Then
                        j += 2
                        While j < s.Length AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                    End If
                End If
                k.Kind = "n"c : k.Text = s.Substring(i, j - i)
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c OrElse c = "$"c Then
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".IndexOf(s(j)) >= 0) : j += 1 : End While
                k.Kind = "w"c : k.Text = s.Substring(i, j - i)
            Else
                If j < s.Length AndAlso {"<>", "<=", ">=", "!=", "||", "!<", "!>"}.Contains(s.Substring(i, 2)) Then j += 1
                k.Kind = "p"c : k.Text = s.Substring(i, j - i)
            End If
            res.Add(k)
            space = False
            i = j
        End While
        Return res
    End Function
End Module
