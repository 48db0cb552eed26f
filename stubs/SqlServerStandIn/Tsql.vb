' Stands in for SQL Server for the Manager program: reads T-SQL (tokens, statements, IF)
' and translates what SQLite lacks into SQLite's SQL.
Namespace SqlServerStandIn

    Public Class Tok
        Public Kind As Char ' W word, Q quoted name, S string, N number, V variable, P punctuation
        Public Text As String ' as written for SQLite (strings keep quotes, names are double-quoted)
        Public Value As String ' word or name without quotes, string contents
        Public Space As Boolean
        Public Sub New(kind As Char, text As String, value As String, space As Boolean)
            Me.Kind = kind : Me.Text = text : Me.Value = value : Me.Space = space
        End Sub
        Public ReadOnly Property U As String
            Get
                Return If(Kind = "W"c, Value.ToUpperInvariant(), If(Kind = "P"c, Text, ""))
            End Get
        End Property
        Public Function IsName() As Boolean
            Return Kind = "W"c OrElse Kind = "Q"c
        End Function
    End Class

    Public Class Stmt
        Public Kind As String ' sql, if
        Public Toks As New List(Of Tok)
        Public Cond As New List(Of Tok)
        Public Body As New List(Of Stmt)
    End Class

    Public Module Tsql

        Public Function Tokenize(sql As String) As List(Of Tok)
            Dim r As New List(Of Tok)
            Dim i = 0, n = sql.Length
            Dim space = False
            While i < n
                Dim c = sql(i)
                If Char.IsWhiteSpace(c) Then
                    space = True : i += 1 : Continue While
                End If
                If c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                    While i < n AndAlso sql(i) <> ChrW(10) : i += 1 : End While
                    space = True : Continue While
                End If
                If c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                    Dim e = sql.IndexOf("*/", i + 2)
                    i = If(e < 0, n, e + 2) : space = True : Continue While
                End If
                Dim start = i
                If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                    If c <> "'"c Then i += 1
                    Dim sb As New StringBuilder()
                    i += 1
                    While i < n
                        If sql(i) = "'"c Then
                            If i + 1 < n AndAlso sql(i + 1) = "'"c Then
                                sb.Append("'"c) : i += 2 : Continue While
                            End If
                            Exit While
                        End If
                        sb.Append(sql(i)) : i += 1
                    End While
                    i += 1
                    Dim v = sb.ToString()
                    r.Add(New Tok("S"c, "'" & v.Replace("'", "''") & "'", v, space))
                ElseIf c = "["c OrElse c = """"c Then
                    Dim close = If(c = "["c, "]"c, """"c)
                    Dim sb As New StringBuilder()
                    i += 1
                    While i < n
                        If sql(i) = close Then
                            If i + 1 < n AndAlso sql(i + 1) = close Then
                                sb.Append(close) : i += 2 : Continue While
                            End If
                            Exit While
                        End If
                        sb.Append(sql(i)) : i += 1
                    End While
                    i += 1
                    Dim v = sb.ToString()
                    r.Add(New Tok("Q"c, """" & v.Replace("""", """""") & """", v, space))
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                    While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                    If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) Then
                        i += 2
                        While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                    End If
                    Dim v = sql.Substring(start, i - start)
                    r.Add(New Tok("N"c, v, v, space))
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "@"c Then
                    i += 1
                    While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "#"c OrElse sql(i) = "@"c OrElse sql(i) = "$"c) : i += 1 : End While
                    Dim v = sql.Substring(start, i - start)
                    If c = "@"c Then
                        r.Add(New Tok("V"c, v.ToLowerInvariant(), v.ToLowerInvariant(), space))
                    Else
                        r.Add(New Tok("W"c, v, v, space))
                    End If
                Else
                    Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                    If two = "<>" OrElse two = "!=" OrElse two = ">=" OrElse two = "<=" OrElse two = "||" OrElse two = "!<" OrElse two = "!>" Then
                        r.Add(New Tok("P"c, two, two, space)) : i += 2
                    Else
                        r.Add(New Tok("P"c, c.ToString(), c.ToString(), space)) : i += 1
                    End If
                End If
                space = False
            End While
            Return r
        End Function

        Public Function Join(toks As IEnumerable(Of Tok)) As String
            Dim sb As New StringBuilder()
            For Each t In toks
                If sb.Length > 0 AndAlso t.Space Then sb.Append(" "c)
                sb.Append(t.Text)
            Next
            Return sb.ToString()
        End Function

        ' ---------- statements ----------

        Private ReadOnly StartWords As New HashSet(Of String)({"SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "DROP", "IF"})

        Public Function Parse(toks As List(Of Tok)) As List(Of Stmt)
            Dim i = 0
            Return ParseList(toks, i)
        End Function

        Private Function ParseList(toks As List(Of Tok), ByRef i As Integer) As List(Of Stmt)
            Dim r As New List(Of Stmt)
            While i < toks.Count
                If toks(i).U = ";" Then i += 1 : Continue While
                r.Add(ParseOne(toks, i))
            End While
            Return r
        End Function

        Private Function ParseOne(toks As List(Of Tok), ByRef i As Integer) As Stmt
            Dim st As New Stmt()
            Dim u = toks(i).U
            ' An IF takes only the single next statement as its body. ELSE and BEGIN...END get no
            ' handling, so an ELSE is just a word inside that statement's tokens. T-SQL supports
            ' both.
            If u = "IF" Then
                st.Kind = "if"
                i += 1
                Dim depth = 0
                While i < toks.Count
                    Dim t = toks(i)
                    If t.U = "(" Then depth += 1
                    If t.U = ")" Then depth -= 1
                    If depth = 0 AndAlso StartWords.Contains(t.U) AndAlso st.Cond.Count > 0 Then Exit While
                    st.Cond.Add(t) : i += 1
                End While
                If i < toks.Count Then st.Body.Add(ParseOne(toks, i))
                Return st
            End If
            st.Kind = "sql"
            Dim d = 0
            Dim first = u
            Dim sawValuesOrSelect = False
            While i < toks.Count
                Dim t = toks(i)
                Dim tu = t.U
                If st.Toks.Count > 0 AndAlso d = 0 Then
                    If tu = ";" Then Exit While
                    If StartWords.Contains(tu) AndAlso IsNewStatement(tu, first, st.Toks, sawValuesOrSelect) Then Exit While
                End If
                If tu = "(" Then d += 1
                If tu = ")" Then d -= 1
                If d = 0 AndAlso (tu = "VALUES" OrElse tu = "SELECT") AndAlso st.Toks.Count > 0 Then sawValuesOrSelect = True
                st.Toks.Add(t) : i += 1
            End While
            Return st
        End Function

        Private Function IsNewStatement(word As String, first As String, sofar As List(Of Tok), sawValuesOrSelect As Boolean) As Boolean
            Dim prev = sofar(sofar.Count - 1).U
            If prev = "," OrElse prev = "(" Then Return False
            Select Case word
                Case "SELECT"
                    If first = "INSERT" AndAlso Not sawValuesOrSelect Then Return False
            End Select
            Return True
        End Function

        ' ---------- translation ----------

        Public Class Context
            Public ParamKinds As New Dictionary(Of String, String)
            Public UsesSys As Boolean
        End Class

        ''' <summary>
        ''' Only sys.databases is mapped to a table. Any other sys view is left as written, while
        ''' SQL Server offers many catalog views.
        ''' </summary>
        Private ReadOnly SysNames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"databases", "sys_databases"}}

        Private Function W(text As String, Optional space As Boolean = True) As Tok
            Return New Tok("W"c, text, text, space)
        End Function
        Private Function P(text As String, Optional space As Boolean = False) As Tok
            Return New Tok("P"c, text, text, space)
        End Function

        ''' <summary>Index of the ")" matching the "(" at open.</summary>
        Public Function Match(toks As List(Of Tok), open As Integer) As Integer
            Dim d = 0
            For j = open To toks.Count - 1
                If toks(j).U = "(" Then d += 1
                If toks(j).U = ")" Then
                    d -= 1
                    If d = 0 Then Return j
                End If
            Next
            Return toks.Count - 1
        End Function

        Public Function SplitArgs(toks As List(Of Tok)) As List(Of List(Of Tok))
            Dim r As New List(Of List(Of Tok))
            Dim cur As New List(Of Tok)
            Dim d = 0
            For Each t In toks
                If t.U = "(" Then d += 1
                If t.U = ")" Then d -= 1
                If d = 0 AndAlso t.U = "," Then
                    r.Add(cur) : cur = New List(Of Tok)
                Else
                    cur.Add(t)
                End If
            Next
            If cur.Count > 0 OrElse r.Count > 0 Then r.Add(cur)
            Return r
        End Function

        ''' <summary>Translates one statement's tokens into SQLite's SQL.</summary>
        Public Function Translate(toks As List(Of Tok), ctx As Context) As String
            Dim t = Names(toks, ctx)
            Dim u0 = If(t.Count > 0, t(0).U, "")
            Dim u1 = If(t.Count > 1, t(1).U, "")
            If u0 = "CREATE" AndAlso u1 = "TABLE" Then t = CreateTable(t)
            Return Join(Rewrite(t, ctx))
        End Function

        ''' <summary>Maps sys.databases onto the stand-in's temp table.</summary>
        Private Function Names(toks As List(Of Tok), ctx As Context) As List(Of Tok)
            Dim r As New List(Of Tok)
            Dim i = 0
            While i < toks.Count
                Dim t = toks(i)
                If t.U = "SYS" AndAlso i + 2 < toks.Count AndAlso toks(i + 1).U = "." AndAlso SysNames.ContainsKey(toks(i + 2).Value) Then
                    ctx.UsesSys = True
                    r.Add(New Tok("W"c, "temp." & SysNames(toks(i + 2).Value), SysNames(toks(i + 2).Value), t.Space))
                    i += 3 : Continue While
                End If
                r.Add(t) : i += 1
            End While
            Return r
        End Function

        Private Function IsCharType(type As String) As Boolean
            type = type.ToUpperInvariant()
            Return type.Contains("CHAR") OrElse type.Contains("TEXT")
        End Function

        ''' <summary>IDENTITY(1,1) becomes INTEGER PRIMARY KEY AUTOINCREMENT; text columns compare without case.</summary>
        Private Function CreateTable(toks As List(Of Tok)) As List(Of Tok)
            Dim open = toks.FindIndex(Function(x) x.U = "(")
            If open < 0 Then Return toks
            Dim close = Match(toks, open)
            Dim defs = SplitArgs(toks.GetRange(open + 1, close - open - 1))
            Dim identityCol As String = Nothing
            Dim outDefs As New List(Of List(Of Tok))
            For Each d In defs
                If d.Count = 0 Then Continue For
                Dim idIdx = d.FindIndex(Function(x) x.U = "IDENTITY")
                If idIdx >= 0 Then
                    identityCol = d(0).Value
                    ' The seed and step inside IDENTITY(s, i) are dropped, and so is every other
                    ' word of that column definition, such as NOT NULL. Numbering follows SQLite's
                    ' AUTOINCREMENT, which starts at 1 and steps by 1 however the IDENTITY was
                    ' written.
                    Dim nd As New List(Of Tok) From {d(0), W("INTEGER"), W("PRIMARY"), W("KEY"), W("AUTOINCREMENT")}
                    outDefs.Add(nd)
                    Continue For
                End If
                outDefs.Add(d)
            Next
            Dim final As New List(Of List(Of Tok))
            For Each d In outDefs
                Dim nd As New List(Of Tok)(d)
                If nd.Count >= 2 AndAlso IsCharType(nd(1).Value) Then
                    ' NOCASE folds only the ASCII letters A to Z, so 'É' and 'é' still compare as
                    ' different. A case-insensitive SQL Server collation treats them as equal.
                    nd.Add(W("COLLATE")) : nd.Add(W("NOCASE"))
                End If
                final.Add(nd)
            Next
            Dim r As New List(Of Tok)(toks.GetRange(0, open + 1))
            For di = 0 To final.Count - 1
                If di > 0 Then r.Add(P(","))
                r.AddRange(final(di))
            Next
            r.Add(P(")"))
            Return r
        End Function

        ''' <summary>Rewrites functions, TOP and string + at one level, recursing into parentheses.</summary>
        Private Function Rewrite(toks As List(Of Tok), ctx As Context) As List(Of Tok)
            Dim r As New List(Of Tok)
            Dim limit As List(Of Tok) = Nothing
            Dim i = 0
            While i < toks.Count
                Dim t = toks(i)
                Dim u = t.U
                Dim isCall = t.Kind = "W"c AndAlso i + 1 < toks.Count AndAlso toks(i + 1).U = "("
                If isCall Then
                    Dim close = Match(toks, i + 1)
                    Dim inner = toks.GetRange(i + 2, close - i - 2)
                    Dim rep = RewriteCall(t, inner, ctx)
                    If rep IsNot Nothing Then
                        r.AddRange(rep)
                        i = close + 1
                        Continue While
                    End If
                End If
                If u = "(" Then
                    Dim close = Match(toks, i)
                    Dim inner = toks.GetRange(i + 1, close - i - 1)
                    r.Add(t)
                    r.AddRange(Rewrite(inner, ctx))
                    r.Add(toks(close))
                    i = close + 1
                    Continue While
                End If
                ' Only a plain TOP n or TOP (expr) is moved to a trailing LIMIT. PERCENT and WITH
                ' TIES stay in the text as plain words, unlike SQL Server, which applies them.
                If u = "TOP" AndAlso r.Count > 0 AndAlso (r(r.Count - 1).U = "SELECT" OrElse r(r.Count - 1).U = "DISTINCT") Then
                    i += 1
                    If i < toks.Count AndAlso toks(i).U = "(" Then
                        Dim close = Match(toks, i)
                        limit = Rewrite(toks.GetRange(i, close - i + 1), ctx)
                        i = close + 1
                    Else
                        limit = New List(Of Tok) From {toks(i)}
                        i += 1
                    End If
                    Continue While
                End If
                r.Add(t) : i += 1
            End While
            If limit IsNot Nothing Then
                r.Add(W("LIMIT")) : r.AddRange(limit)
            End If
            Return Concats(r, ctx)
        End Function

        Private Function Seq(ParamArray parts As Object()) As List(Of Tok)
            Dim r As New List(Of Tok)
            For Each o In parts
                If TypeOf o Is Tok Then
                    r.Add(CType(o, Tok))
                ElseIf TypeOf o Is List(Of Tok) Then
                    r.AddRange(CType(o, List(Of Tok)))
                Else
                    r.Add(W(CStr(o)))
                End If
            Next
            Return r
        End Function

        Private Function ArgList(args As List(Of List(Of Tok)), ctx As Context) As List(Of Tok)
            Dim r As New List(Of Tok)
            For k = 0 To args.Count - 1
                If k > 0 Then r.Add(P(","))
                r.AddRange(Rewrite(args(k), ctx))
            Next
            Return r
        End Function

        ''' <summary>Rewrites a function call name(inner); Nothing leaves it as written.</summary>
        Private Function RewriteCall(fn As Tok, inner As List(Of Tok), ctx As Context) As List(Of Tok)
            Dim u = fn.U
            Dim args = SplitArgs(inner)
            Dim call1 = Function(name As String, a As List(Of Tok)) Seq(New Tok("W"c, name, name, fn.Space), P("("), a, P(")"))
            Select Case u
                Case "ISNULL" : Return call1("IFNULL", ArgList(args, ctx))
                ' last_insert_rowid() gives 0 when the connection has inserted nothing.
                ' SCOPE_IDENTITY gives NULL in that case, and it also ignores inserts made by
                ' triggers, while last_insert_rowid() counts them.
                Case "SCOPE_IDENTITY" : Return Seq(New Tok("W"c, "last_insert_rowid()", "", fn.Space))
            End Select
            Return Nothing
        End Function

        ''' <summary>A chain a + b + c turns into a || b || c when one of its operands is text.</summary>
        Private Function Concats(toks As List(Of Tok), ctx As Context) As List(Of Tok)
            If Not toks.Any(Function(x) x.U = "+") Then Return toks
            Dim breakers As New HashSet(Of String)({",", "AS", "FROM", "WHERE", "AND", "OR", "THEN", "ELSE", "WHEN", "END", "SELECT", "SET", "=", "<", ">", "<>", "!=", ">=", "<=", "LIKE", "IN", "ON", "BY", "CASE", "VALUES", "NOT", "IS", "BETWEEN", "-", "*", "/", "%", ";"})
            Dim i = 0
            While i < toks.Count
                ' collect a chain starting at i: operand (+ operand)*
                Dim plusIdx As New List(Of Integer)
                Dim operandStarts As New List(Of Integer) From {i}
                Dim j = i, d = 0
                While j < toks.Count
                    Dim u = toks(j).U
                    If u = "(" Then d += 1
                    If u = ")" Then d -= 1
                    If d = 0 Then
                        If u = "+" Then
                            plusIdx.Add(j) : operandStarts.Add(j + 1)
                        ElseIf breakers.Contains(u) Then
                            Exit While
                        End If
                    End If
                    If d < 0 Then Exit While
                    j += 1
                End While
                If plusIdx.Count > 0 Then
                    Dim textual = False
                    For Each s In operandStarts
                        If s < toks.Count AndAlso IsTextOperand(toks, s, ctx) Then textual = True
                    Next
                    If textual Then
                        For Each pi In plusIdx
                            toks(pi) = New Tok("P"c, "||", "||", True)
                        Next
                    End If
                End If
                i = Math.Max(j + 1, i + 1)
            End While
            Return toks
        End Function

        ''' <summary>
        ''' Only string literals and variables declared as string count as text. So two text columns
        ''' joined with + stay a numeric + in SQLite, where SQL Server would concatenate them.
        ''' </summary>
        Private Function IsTextOperand(toks As List(Of Tok), s As Integer, ctx As Context) As Boolean
            Dim t = toks(s)
            If t.Kind = "S"c Then Return True
            If t.Kind = "V"c Then Return ctx.ParamKinds.ContainsKey(t.Value) AndAlso ctx.ParamKinds(t.Value) = "string"
            Return False
        End Function

    End Module

End Namespace
