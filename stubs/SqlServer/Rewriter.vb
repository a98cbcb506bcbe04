' SQL Server stand-in: T-SQL tokens, statement splitting and the rewrites PostgreSQL needs for
' the SQL the program sends (TOP, [names], DELETE without FROM, CONVERT, CAST types, date parts,
' CROSS APPLY, LIKE case-insensitive as under the default collation, dbo., N'' literals, variables). Functions and operators live in compat.sql.
Public Enum TK
    ''' <summary>
    ''' Tokenize cuts T-SQL into typed tokens, Split groups them into statements, and ToPg rewrites
    ''' each statement's tokens, using MapType and Args for types and argument lists, before Emit
    ''' prints PostgreSQL text; Spellings scans SQL files for the case of names.
    ''' </summary>
    Word
    Ident
    Str
    Num
    Var
    Sys
    Op
    Raw
End Enum

Public Class Tok
    Public Kind As TK
    Public Text As String
    Public Sub New(k As TK, t As String)
        Kind = k : Text = t
    End Sub
    Public Function IsW(ParamArray words As String()) As Boolean
        If Kind <> TK.Word Then Return False
        For Each w In words
            If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public Function IsOp(s As String) As Boolean
        Return Kind = TK.Op AndAlso Text = s
    End Function
End Class

Public Module Rewriter
    Private ReadOnly StartWords As String() = {"SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "EXEC", "EXECUTE",
        "IF", "ELSE", "BEGIN", "END", "WITH", "TRUNCATE", "CREATE", "DROP", "ALTER", "PRINT", "RETURN", "WHILE", "MERGE"}

    Public Function Tokenize(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) OrElse c = ChrW(0) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> ControlChars.Lf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim e = s.IndexOf("*/", i + 2, StringComparison.Ordinal) : i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                r.Add(New Tok(TK.Str, Quoted(s, i, "'"c)))
            ElseIf c = "["c Then
                r.Add(New Tok(TK.Ident, Quoted(s, i, "]"c)))
            ElseIf c = """"c Then
                r.Add(New Tok(TK.Ident, Quoted(s, i, """"c)))
            ElseIf c = "@"c Then
                Dim j = i + 1
                If j < n AndAlso s(j) = "@"c Then j += 1
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "#"c OrElse s(j) = "$"c) : j += 1 : End While
                r.Add(New Tok(If(s.Substring(i).StartsWith("@@"), TK.Sys, TK.Var), s.Substring(i, j - i)))
                i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim j = i
                While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                If j < n AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(s(j + 1)) OrElse s(j + 1) = "-"c OrElse s(j + 1) = "+"c) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                End If
                r.Add(New Tok(TK.Num, s.Substring(i, j - i))) : i = j
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim j = i
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "#"c OrElse s(j) = "$"c) : j += 1 : End While
                r.Add(New Tok(TK.Word, s.Substring(i, j - i))) : i = j
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If {"<=", ">=", "<>", "!=", "!<", "!>", "||", "::"}.Contains(two) Then
                    r.Add(New Tok(TK.Op, two)) : i += 2
                Else
                    r.Add(New Tok(TK.Op, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    ' Reads a quoted run starting at s(i) (the opening quote); doubled closers are escapes.
    Private Function Quoted(s As String, ByRef i As Integer, close As Char) As String
        Dim sb As New StringBuilder
        i += 1
        While i < s.Length
            If s(i) = close Then
                If i + 1 < s.Length AndAlso s(i + 1) = close Then sb.Append(close) : i += 2 : Continue While
                Exit While
            End If
            sb.Append(s(i)) : i += 1
        End While
        i += 1
        Return sb.ToString()
    End Function

    Public Function IsPlainName(s As String) As Boolean
        Return s.Length > 0 AndAlso Not Char.IsDigit(s(0)) AndAlso s.All(Function(ch) Char.IsLetterOrDigit(ch) OrElse ch = "_"c)
    End Function

    ' PostgreSQL text of tokens.
    Public Function Emit(t As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder, prev As Tok = Nothing
        For Each k In t
            Dim glue = prev Is Nothing OrElse prev.IsOp("(") OrElse prev.IsOp(".") OrElse k.IsOp(")") OrElse k.IsOp(",") OrElse k.IsOp(".") OrElse k.IsOp("::") OrElse prev.IsOp("::")
            If Not glue Then sb.Append(" "c)
            Select Case k.Kind
                Case TK.Str : sb.Append("'").Append(k.Text.Replace("'", "''")).Append("'")
                Case TK.Ident
                    Dim nm = If(IsPlainName(k.Text), LowerAscii(k.Text), k.Text)
                    sb.Append("""").Append(nm.Replace("""", """""")).Append("""")
                Case Else : sb.Append(k.Text)
            End Select
            prev = k
        Next
        Return sb.ToString()
    End Function

    Public Function LowerAscii(s As String) As String
        Return New String(s.Select(Function(ch) If(ch >= "A"c AndAlso ch <= "Z"c, Char.ToLowerInvariant(ch), ch)).ToArray())
    End Function

    ' Splits a batch into statements (semicolons, or a statement keyword where one can start).
    Public Function Split(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok)), cur As New List(Of Tok)
        Dim depth = 0, caseDepth = 0, kind = "", hasSelect = False, hasSet = False
        For i = 0 To t.Count - 1
            Dim k = t(i)
            If k.IsOp(";") AndAlso depth = 0 Then
                If cur.Count > 0 Then r.Add(cur)
                cur = New List(Of Tok) : kind = "" : caseDepth = 0
                Continue For
            End If
            If k.IsOp("(") Then depth += 1
            If k.IsOp(")") Then depth -= 1
            If k.IsW("CASE") Then caseDepth += 1
            Dim u = If(k.Kind = TK.Word, k.Text.ToUpperInvariant(), "")
            If depth = 0 AndAlso cur.Count > 0 AndAlso StartWords.Contains(u) Then
                Dim prev = cur(cur.Count - 1)
                Dim joins As Boolean
                Select Case u
                    Case "SELECT" : joins = prev.IsW("UNION", "ALL", "EXCEPT", "INTERSECT") OrElse ((kind = "INSERT" OrElse kind = "WITH") AndAlso Not hasSelect)
                    Case "INSERT", "UPDATE", "DELETE", "MERGE" : joins = kind = "WITH" AndAlso Not hasSelect
                    Case "SET" : joins = kind = "UPDATE" AndAlso Not hasSet
                    Case "EXEC", "EXECUTE" : joins = kind = "INSERT" AndAlso Not hasSelect
                    Case "END", "ELSE" : joins = caseDepth > 0
                    Case "WITH" : joins = True
                    Case "IF" : joins = kind = "DROP" OrElse kind = "CREATE" OrElse kind = "ALTER"
                    Case Else : joins = False
                End Select
                If u = "END" AndAlso caseDepth > 0 Then caseDepth -= 1
                If Not joins Then
                    r.Add(cur) : cur = New List(Of Tok) : kind = "" : caseDepth = 0
                ElseIf u = "SET" Then
                    hasSet = True
                ElseIf u <> "END" AndAlso u <> "ELSE" AndAlso u <> "WITH" Then
                    hasSelect = True
                End If
            ElseIf u = "END" AndAlso caseDepth > 0 Then
                caseDepth -= 1
            End If
            If cur.Count = 0 Then kind = u : hasSelect = False : hasSet = False
            cur.Add(k)
        Next
        If cur.Count > 0 Then r.Add(cur)
        Return r
    End Function

    ' Splits the tokens between an opening parenthesis at t(open) and its match into top-level
    ' comma-separated lists; close gets the index of the closing parenthesis.
    Public Function Args(t As List(Of Tok), open As Integer, ByRef close As Integer) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok)) From {New List(Of Tok)}, depth = 0
        For i = open + 1 To t.Count - 1
            Dim k = t(i)
            If k.IsOp("(") Then depth += 1
            If k.IsOp(")") Then
                If depth = 0 Then close = i : Return r
                depth -= 1
            End If
            If k.IsOp(",") AndAlso depth = 0 Then r.Add(New List(Of Tok)) Else r(r.Count - 1).Add(k)
        Next
        close = t.Count - 1
        Return r
    End Function

    ' Top-level comma-separated pieces of a token list.
    Public Function Commas(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok)) From {New List(Of Tok)}, depth = 0
        For Each k In t
            If k.IsOp("(") Then depth += 1
            If k.IsOp(")") Then depth -= 1
            If k.IsOp(",") AndAlso depth = 0 Then r.Add(New List(Of Tok)) Else r(r.Count - 1).Add(k)
        Next
        Return r
    End Function

    ' Reads a T-SQL type name (with its arguments) at t(i); returns the PostgreSQL type.
    Public Function MapType(t As List(Of Tok), ByRef i As Integer) As String
        Dim orig = t(i).Text, name = orig.ToUpperInvariant(), arg As String = Nothing
        i += 1
        If i < t.Count AndAlso t(i).IsOp("(") Then
            Dim close As Integer
            arg = String.Join(",", Args(t, i, close).Select(Function(a) Emit(a)))
            i = close + 1
        End If
        Dim withArg = If(arg Is Nothing OrElse arg.ToUpperInvariant() = "MAX", "", "(" & arg & ")")
        Select Case name
            ' A type without a length becomes unbounded varchar here, while SQL Server's CAST and
            ' CONVERT to varchar without a length cut the value to 30 characters.
            Case "NVARCHAR", "VARCHAR", "SYSNAME" : Return "varchar" & withArg
            Case "NCHAR", "CHAR" : Return "char" & withArg
            Case "TEXT", "NTEXT", "XML" : Return "text"
            Case "DATETIME", "SMALLDATETIME", "DATETIME2" : Return "timestamp"
            ' BIT becomes smallint, so a nonzero value other than 1 keeps its value instead of
            ' turning into 1 as SQL Server's bit does, and TINYINT loses its 0 to 255 bounds.
            Case "TINYINT", "BIT" : Return "smallint"
            Case "MONEY", "SMALLMONEY" : Return "numeric(19,4)"
            Case "DECIMAL", "NUMERIC", "DEC" : Return "numeric" & withArg
            Case "FLOAT" : Return "float8"
            Case "REAL" : Return "float4"
            Case "UNIQUEIDENTIFIER" : Return "uuid"
            Case "VARBINARY", "BINARY", "IMAGE" : Return "bytea"
            Case Else : Return LowerAscii(orig) & withArg
        End Select
    End Function

    ' Rewrites one statement (or expression) to PostgreSQL. vars gives the SQL for @name.
    Public Function ToPg(t As List(Of Tok), vars As Func(Of String, String)) As String
        Dim o As New List(Of Tok), depth = 0
        Dim limits As New Dictionary(Of Integer, String), casts As New Stack(Of Integer)
        Dim i = 0
        While i < t.Count
            Dim k = t(i)
            Dim nx = If(i + 1 < t.Count, t(i + 1), New Tok(TK.Op, ""))
            If k.Kind = TK.Var Then
                o.Add(New Tok(TK.Raw, vars(k.Text)))
            ElseIf (k.IsW("dbo") OrElse (k.Kind = TK.Ident AndAlso k.Text.ToLowerInvariant() = "dbo")) AndAlso nx.IsOp(".") Then
                i += 1
            ElseIf k.IsW("TOP") AndAlso i > 0 AndAlso t(i - 1).IsW("SELECT", "DISTINCT", "ALL") Then
                Dim n As String
                If nx.IsOp("(") Then
                    Dim close As Integer
                    n = ToPg(Args(t, i + 1, close)(0), vars) : i = close
                Else
                    n = If(nx.Kind = TK.Var, vars(nx.Text), nx.Text) : i += 1
                End If
                ' TOP n PERCENT drops the PERCENT and sets no LIMIT, so every row comes back,
                ' unlike SQL Server.
                If i + 1 < t.Count AndAlso t(i + 1).IsW("PERCENT") Then i += 1 Else limits(depth) = n
            ElseIf k.IsOp("(") Then
                depth += 1 : o.Add(k)
            ElseIf k.IsOp(")") Then
                If limits.ContainsKey(depth) Then o.Add(New Tok(TK.Raw, "LIMIT " & limits(depth))) : limits.Remove(depth)
                If casts.Count > 0 AndAlso casts.Peek() = depth Then casts.Pop()
                depth -= 1 : o.Add(k)
            ElseIf k.IsW("DELETE") AndAlso Not nx.IsW("FROM") AndAlso nx.Kind <> TK.Op Then
                o.Add(k) : o.Add(New Tok(TK.Raw, "FROM"))
            ElseIf k.IsW("CAST") AndAlso nx.IsOp("(") Then
                o.Add(k) : casts.Push(depth + 1)
            ElseIf k.IsW("AS") AndAlso casts.Count > 0 AndAlso casts.Peek() = depth AndAlso nx.Kind = TK.Word Then
                o.Add(k) : i += 1
                o.Add(New Tok(TK.Raw, MapType(t, i))) : Continue While
            ElseIf k.IsW("CONVERT") AndAlso nx.IsOp("(") Then
                Dim close As Integer, a = Args(t, i + 1, close), ti = 0
                Dim ty = MapType(a(0), ti), ex = ToPg(a(1), vars)
                If a.Count > 2 AndAlso (ty.StartsWith("varchar") OrElse ty.StartsWith("char")) Then
                    o.Add(New Tok(TK.Raw, "convert_style((" & ex & ")::timestamp," & ToPg(a(2), vars) & ")::" & ty))
                Else
                    ' A style argument is dropped when the target is not a character type, so
                    ' CONVERT(datetime, text, style) parses the text by PostgreSQL's rules rather
                    ' than by the style.
                    o.Add(New Tok(TK.Raw, "CAST((" & ex & ") AS " & ty & ")"))
                End If
                i = close
            ElseIf k.IsW("DATEDIFF", "DATEADD", "DATEPART", "DATENAME") AndAlso nx.IsOp("(") AndAlso i + 2 < t.Count AndAlso t(i + 2).Kind = TK.Word Then
                o.Add(k) : o.Add(nx) : o.Add(New Tok(TK.Str, t(i + 2).Text.ToLowerInvariant())) : i += 2
            ElseIf k.IsW("CROSS") AndAlso nx.IsW("APPLY") Then
                o.Add(New Tok(TK.Raw, "CROSS JOIN LATERAL")) : i += 1
            ElseIf k.IsW("LIKE") Then
                o.Add(New Tok(TK.Raw, "ILIKE"))
            Else
                o.Add(k)
            End If
            i += 1
        End While
        If limits.ContainsKey(0) Then o.Add(New Tok(TK.Raw, "LIMIT " & limits(0)))
        Return Emit(o)
    End Function

    ' The spellings of the names in a SQL text, by lower case: column aliases first (after AS,
    ' or after an expression and before a comma or FROM), then the first spelling of any name.
    Public Sub Spellings(sql As String, into As Dictionary(Of String, String))
        Dim t = Tokenize(sql)
        For pass = 0 To 1
            For i = 0 To t.Count - 1
                Dim k = t(i)
                If (k.Kind <> TK.Word AndAlso k.Kind <> TK.Ident) OrElse into.ContainsKey(k.Text.ToLowerInvariant()) Then Continue For
                If pass = 0 Then
                    Dim prev = If(i > 0, t(i - 1), Nothing), nx = If(i + 1 < t.Count, t(i + 1), Nothing)
                    Dim afterExpr = prev IsNot Nothing AndAlso (prev.IsOp(")") OrElse prev.Kind = TK.Ident OrElse prev.Kind = TK.Num OrElse prev.Kind = TK.Str OrElse
                        (prev.Kind = TK.Word AndAlso Not prev.IsW("SELECT", "DISTINCT", "ALL", "TOP", "FROM", "JOIN", "ON", "AND", "OR", "WHERE", "BY", "NOT", "IN", "CASE", "WHEN", "THEN", "ELSE", "END", "SET", "INTO", "UPDATE", "VALUES")))
                    Dim beforeEnd = nx Is Nothing OrElse nx.IsOp(",") OrElse nx.IsW("FROM", "INTO")
                    If Not ((prev IsNot Nothing AndAlso prev.IsW("AS")) OrElse (afterExpr AndAlso beforeEnd)) Then Continue For
                End If
                into(k.Text.ToLowerInvariant()) = k.Text
            Next
        Next
    End Sub
End Module
