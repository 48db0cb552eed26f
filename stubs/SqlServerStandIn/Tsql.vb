' Stands in for SQL Server for the Manager program: reads T-SQL (tokens, statements, IF/BEGIN..END)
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
        Public Kind As String ' sql, if, block
        Public Toks As New List(Of Tok)
        Public Cond As New List(Of Tok)
        Public Body As New List(Of Stmt)
        Public ElseBody As New List(Of Stmt)
    End Class

    Public Module Tsql

        Public Function SplitGo(text As String) As List(Of String)
            Dim parts As New List(Of String)
            Dim sb As New StringBuilder()
            For Each line In text.Replace(vbCrLf, vbLf).Split(ChrW(10))
                If line.Trim().Equals("GO", StringComparison.OrdinalIgnoreCase) Then
                    parts.Add(sb.ToString()) : sb.Clear()
                Else
                    sb.Append(line).Append(ChrW(10))
                End If
            Next
            parts.Add(sb.ToString())
            Return parts
        End Function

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

        Private ReadOnly StartWords As New HashSet(Of String)({"SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "DROP", "ALTER", "USE", "EXEC", "EXECUTE", "SET", "IF", "DECLARE", "PRINT", "BEGIN", "COMMIT", "ROLLBACK", "TRUNCATE", "RETURN", "GRANT", "DENY", "REVOKE", "WHILE"})

        Public Function Parse(toks As List(Of Tok)) As List(Of Stmt)
            Dim i = 0
            Return ParseList(toks, i, False)
        End Function

        Private Function ParseList(toks As List(Of Tok), ByRef i As Integer, inBlock As Boolean) As List(Of Stmt)
            Dim r As New List(Of Stmt)
            While i < toks.Count
                If toks(i).U = ";" Then i += 1 : Continue While
                If inBlock AndAlso toks(i).U = "END" Then Return r
                r.Add(ParseOne(toks, i))
            End While
            Return r
        End Function

        Private Function ParseOne(toks As List(Of Tok), ByRef i As Integer) As Stmt
            Dim st As New Stmt()
            Dim u = toks(i).U
            Dim nextU = If(i + 1 < toks.Count, toks(i + 1).U, "")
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
                While i < toks.Count AndAlso toks(i).U = ";" : i += 1 : End While
                If i < toks.Count AndAlso toks(i).U = "ELSE" Then
                    i += 1
                    If i < toks.Count Then st.ElseBody.Add(ParseOne(toks, i))
                End If
                Return st
            End If
            If u = "BEGIN" AndAlso nextU <> "TRAN" AndAlso nextU <> "TRANSACTION" Then
                st.Kind = "block"
                i += 1
                st.Body = ParseList(toks, i, True)
                If i < toks.Count Then i += 1 ' END
                Return st
            End If
            st.Kind = "sql"
            Dim d = 0, caseDepth = 0
            Dim first = u
            Dim sawValuesOrSelect = False
            While i < toks.Count
                Dim t = toks(i)
                Dim tu = t.U
                If st.Toks.Count > 0 AndAlso d = 0 Then
                    If tu = ";" Then Exit While
                    If caseDepth = 0 AndAlso (tu = "END" OrElse tu = "ELSE") Then Exit While
                    If StartWords.Contains(tu) AndAlso IsNewStatement(tu, first, st.Toks, sawValuesOrSelect) Then Exit While
                End If
                If tu = "(" Then d += 1
                If tu = ")" Then d -= 1
                If tu = "CASE" Then caseDepth += 1
                If tu = "END" AndAlso caseDepth > 0 Then caseDepth -= 1
                If d = 0 AndAlso (tu = "VALUES" OrElse tu = "SELECT") AndAlso st.Toks.Count > 0 Then sawValuesOrSelect = True
                st.Toks.Add(t) : i += 1
            End While
            Return st
        End Function

        Private Function IsNewStatement(word As String, first As String, sofar As List(Of Tok), sawValuesOrSelect As Boolean) As Boolean
            Dim prev = sofar(sofar.Count - 1).U
            If prev = "ON" OrElse prev = "FOR" OrElse prev = "AFTER" OrElse prev = "OF" OrElse prev = "," OrElse prev = "(" Then Return False
            If prev = "TABLE" OrElse prev = "VIEW" OrElse prev = "INDEX" OrElse prev = "DATABASE" OrElse prev = "EXISTS" Then Return False
            If first = "GRANT" OrElse first = "DENY" OrElse first = "REVOKE" Then Return False
            Select Case word
                Case "SET"
                    If first = "UPDATE" OrElse first = "ALTER" Then Return False
                Case "SELECT"
                    If prev = "UNION" OrElse prev = "ALL" OrElse prev = "EXCEPT" OrElse prev = "INTERSECT" OrElse prev = "AS" Then Return False
                    If first = "INSERT" AndAlso Not sawValuesOrSelect Then Return False
                    If first = "CREATE" OrElse first = "ALTER" Then Return sawValuesOrSelect
                Case "DROP", "ALTER", "EXEC", "EXECUTE"
                    If first = "ALTER" AndAlso word = "DROP" Then Return False
                    If first = "INSERT" AndAlso (word = "EXEC" OrElse word = "EXECUTE") AndAlso Not sawValuesOrSelect Then Return False
            End Select
            Return True
        End Function

        ' ---------- translation ----------

        Public Class Context
            Public ParamKinds As New Dictionary(Of String, String)
            Public UsesSys As Boolean
        End Class

        Private ReadOnly SysNames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"databases", "sys_databases"}, {"sysdatabases", "sys_databases"},
            {"server_principals", "sys_logins"}, {"sql_logins", "sys_logins"}, {"syslogins", "sys_logins"},
            {"database_principals", "sys_users"}, {"sysusers", "sys_users"},
            {"objects", "sys_objects"}, {"tables", "sys_objects"}, {"sysobjects", "sys_objects"}}

        Private ReadOnly TableHints As New HashSet(Of String)({"NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READPAST", "READUNCOMMITTED", "TABLOCK", "TABLOCKX", "PAGLOCK", "XLOCK", "NOWAIT", "SERIALIZABLE", "REPEATABLEREAD", "READCOMMITTED", "PAD_INDEX", "STATISTICS_NORECOMPUTE", "IGNORE_DUP_KEY", "ALLOW_ROW_LOCKS", "ALLOW_PAGE_LOCKS", "FILLFACTOR", "SORT_IN_TEMPDB", "DROP_EXISTING", "ONLINE", "DATA_COMPRESSION", "OPTIMIZE_FOR_SEQUENTIAL_KEY"})

        Private ReadOnly TextFunctions As New HashSet(Of String)({"LTRIM", "RTRIM", "TRIM", "UPPER", "LOWER", "SUBSTRING", "REPLACE", "__LEFT", "__RIGHT", "CONCAT", "REPLICATE", "SPACE", "STR", "DB_NAME", "SUSER_SNAME", "NEWID"})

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
            If u0 = "INSERT" AndAlso u1 <> "INTO" Then t.Insert(1, W("INTO"))
            If u0 = "DELETE" AndAlso u1 <> "FROM" Then t.Insert(1, W("FROM"))
            If u0 = "TRUNCATE" AndAlso u1 = "TABLE" Then t(0) = W("DELETE", False) : t(1) = W("FROM")
            If (u0 = "BEGIN" OrElse u0 = "COMMIT" OrElse u0 = "ROLLBACK") Then Return u0
            If u0 = "CREATE" AndAlso u1 = "TABLE" Then t = CreateTable(t)
            If u0 = "UPDATE" Then t = UpdateFrom(t)
            If u0 = "DELETE" Then t = DeleteFrom(t)
            Return Join(Rewrite(t, ctx))
        End Function

        ''' <summary>Drops dbo. and database prefixes, maps sys views onto the stand-in's temp tables.</summary>
        Private Function Names(toks As List(Of Tok), ctx As Context) As List(Of Tok)
            Dim r As New List(Of Tok)
            Dim i = 0
            While i < toks.Count
                Dim t = toks(i)
                ' db.dbo.x, db..x, dbo.x, sys.x, INFORMATION_SCHEMA.x
                If t.IsName() AndAlso i + 1 < toks.Count AndAlso toks(i + 1).U = "." Then
                    Dim j = i
                    Dim parts As New List(Of Tok)
                    parts.Add(toks(j))
                    While j + 1 < toks.Count AndAlso toks(j + 1).U = "."
                        If j + 2 < toks.Count AndAlso toks(j + 2).U = "." Then
                            j += 1 ' db..x
                        ElseIf j + 2 < toks.Count AndAlso toks(j + 2).IsName() Then
                            parts.Add(toks(j + 2)) : j += 2
                        Else
                            Exit While
                        End If
                    End While
                    If parts.Count >= 2 Then
                        Dim schema = parts(parts.Count - 2).Value.ToLowerInvariant()
                        Dim last = parts(parts.Count - 1)
                        If schema = "dbo" OrElse schema = "sys" OrElse schema = "information_schema" OrElse parts.Count >= 3 OrElse (j > i + 2) Then
                            If SysNames.ContainsKey(last.Value) AndAlso (schema = "sys" OrElse last.Value.StartsWith("sys", StringComparison.OrdinalIgnoreCase)) Then
                                ctx.UsesSys = True
                                r.Add(New Tok("W"c, "temp." & SysNames(last.Value), SysNames(last.Value), t.Space))
                            ElseIf schema = "information_schema" Then
                                ctx.UsesSys = True
                                r.Add(New Tok("W"c, "temp.sys_itables", "sys_itables", t.Space))
                            Else
                                r.Add(New Tok(last.Kind, last.Text, last.Value, t.Space))
                            End If
                            i = j + 1
                            Continue While
                        End If
                    End If
                End If
                If t.Kind = "W"c AndAlso (t.U = "SYSDATABASES" OrElse t.U = "SYSLOGINS" OrElse t.U = "SYSOBJECTS") Then
                    ctx.UsesSys = True
                    r.Add(New Tok("W"c, "temp." & SysNames(t.Value), SysNames(t.Value), t.Space))
                    i += 1 : Continue While
                End If
                r.Add(t) : i += 1
            End While
            Return r
        End Function

        Private Function IndexAtDepth0(t As List(Of Tok), word As String, start As Integer) As Integer
            Dim d = 0
            For i = start To t.Count - 1
                If t(i).U = "(" Then d += 1
                If t(i).U = ")" Then d -= 1
                If d = 0 AndAlso t(i).U = word Then Return i
            Next
            Return -1
        End Function

        Private ReadOnly JoinWords As New HashSet(Of String)({"INNER", "LEFT", "RIGHT", "FULL", "CROSS", "JOIN", "WHERE", "OUTER", ",", "ON", "SET"})

        ''' <summary>UPDATE a SET ... FROM t a JOIN u ON c WHERE w becomes UPDATE t AS a SET ... FROM u WHERE c AND w.</summary>
        Private Function UpdateFrom(t As List(Of Tok)) As List(Of Tok)
            Dim setIdx = IndexAtDepth0(t, "SET", 1)
            Dim f = If(setIdx < 0, -1, IndexAtDepth0(t, "FROM", setIdx))
            If f < 0 OrElse f + 1 >= t.Count Then Return t
            Dim target = t(1).Value
            Dim table = t(f + 1)
            Dim k = f + 2
            Dim aliasTok As Tok = Nothing
            If k < t.Count AndAlso t(k).U = "AS" Then k += 1
            If k < t.Count AndAlso t(k).IsName() AndAlso Not JoinWords.Contains(t(k).U) Then aliasTok = t(k) : k += 1
            Dim aliasName = If(aliasTok Is Nothing, table.Value, aliasTok.Value)
            If Not (target.Equals(aliasName, StringComparison.OrdinalIgnoreCase) OrElse target.Equals(table.Value, StringComparison.OrdinalIgnoreCase)) Then Return t
            Dim r As New List(Of Tok) From {t(0), table}
            If aliasTok IsNot Nothing Then r.Add(W("AS")) : r.Add(aliasTok)
            ' SET list without alias qualifiers on the assigned columns
            Dim i = setIdx
            While i < f
                If (t(i - 1).U = "SET" OrElse t(i - 1).U = ",") AndAlso i + 3 < f AndAlso t(i).IsName() AndAlso t(i + 1).U = "." AndAlso t(i + 3).U = "=" Then
                    r.Add(New Tok(t(i + 2).Kind, t(i + 2).Text, t(i + 2).Value, True)) : i += 3 : Continue While
                End If
                r.Add(t(i)) : i += 1
            End While
            Dim rest = t.Skip(k).ToList()
            Dim wIdx = IndexAtDepth0(rest, "WHERE", 0)
            Dim where As List(Of Tok) = If(wIdx < 0, New List(Of Tok), rest.Skip(wIdx + 1).ToList())
            Dim joins = If(wIdx < 0, rest, rest.Take(wIdx).ToList())
            Dim conds As New List(Of List(Of Tok))
            If joins.Count > 0 AndAlso joins(0).U = "," Then
                joins.RemoveAt(0)
            ElseIf joins.Count > 0 Then
                While joins.Count > 0 AndAlso joins(0).U <> "JOIN" : joins.RemoveAt(0) : End While
                If joins.Count > 0 Then joins.RemoveAt(0)
                Dim onIdx = IndexAtDepth0(joins, "ON", 0)
                If onIdx > 0 Then
                    Dim e = onIdx + 1, d = 0
                    While e < joins.Count
                        If joins(e).U = "(" Then d += 1
                        If joins(e).U = ")" Then d -= 1
                        If d = 0 AndAlso JoinWords.Contains(joins(e).U) AndAlso joins(e).U <> "," AndAlso joins(e).U <> "ON" Then Exit While
                        e += 1
                    End While
                    conds.Add(joins.GetRange(onIdx + 1, e - onIdx - 1))
                    joins.RemoveRange(onIdx, e - onIdx)
                End If
            End If
            If where.Count > 0 Then conds.Add(where)
            If joins.Count > 0 Then r.Add(W("FROM")) : r.AddRange(joins)
            If conds.Count > 0 Then
                r.Add(W("WHERE"))
                For ci = 0 To conds.Count - 1
                    If ci > 0 Then r.Add(W("AND"))
                    r.Add(P("(", True)) : r.AddRange(conds(ci)) : r.Add(P(")"))
                Next
            End If
            Return r
        End Function

        ''' <summary>DELETE a FROM t a JOIN ... WHERE w becomes DELETE FROM t WHERE rowid IN (SELECT a.rowid FROM t a JOIN ... WHERE w).</summary>
        Private Function DeleteFrom(t As List(Of Tok)) As List(Of Tok)
            Dim first = If(t.Count > 1 AndAlso t(1).U = "FROM", 2, 1)
            Dim f = IndexAtDepth0(t, "FROM", first + 1)
            If f < 0 OrElse f + 1 >= t.Count Then Return t
            Dim target = t(first).Value
            Dim table = t(f + 1)
            Dim k = f + 2
            If k < t.Count AndAlso t(k).U = "AS" Then k += 1
            Dim aliasName = If(k < t.Count AndAlso t(k).IsName() AndAlso Not JoinWords.Contains(t(k).U), t(k).Value, table.Value)
            Dim tableName = table.Value
            If Not target.Equals(aliasName, StringComparison.OrdinalIgnoreCase) AndAlso Not target.Equals(tableName, StringComparison.OrdinalIgnoreCase) Then Return t
            Dim r = Seq(t(0), "FROM", table, "WHERE", "rowid", "IN", P("(", True), "SELECT", New Tok("Q"c, """" & aliasName.Replace("""", """""") & """", aliasName, True), P("."), New Tok("W"c, "rowid", "rowid", False))
            r.AddRange(t.Skip(f))
            r.Add(P(")"))
            Return r
        End Function

        Private Function IsCharType(type As String) As Boolean
            type = type.ToUpperInvariant()
            Return type.Contains("CHAR") OrElse type.Contains("TEXT") OrElse type = "SYSNAME" OrElse type = "XML" OrElse type = "UNIQUEIDENTIFIER"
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
                    Dim nd As New List(Of Tok) From {d(0), W("INTEGER"), W("PRIMARY"), W("KEY"), W("AUTOINCREMENT")}
                    outDefs.Add(nd)
                    Continue For
                End If
                outDefs.Add(d)
            Next
            Dim final As New List(Of List(Of Tok))
            For Each d In outDefs
                Dim u0 = d(0).U
                Dim isConstraint = u0 = "CONSTRAINT" OrElse u0 = "PRIMARY" OrElse u0 = "UNIQUE" OrElse u0 = "FOREIGN" OrElse u0 = "CHECK"
                Dim nd As New List(Of Tok)
                Dim k = 0
                While k < d.Count
                    Dim x = d(k)
                    If x.U = "CLUSTERED" OrElse x.U = "NONCLUSTERED" Then k += 1 : Continue While
                    If x.U = "WITH" AndAlso k + 1 < d.Count AndAlso d(k + 1).U = "(" Then k = Match(d, k + 1) + 1 : Continue While
                    If x.U = "ON" AndAlso k + 1 < d.Count AndAlso d(k + 1).Value.ToUpperInvariant() = "PRIMARY" Then k += 2 : Continue While
                    If x.U = "COLLATE" AndAlso k + 1 < d.Count Then nd.Add(x) : nd.Add(W("NOCASE")) : k += 2 : Continue While
                    If x.U = "(" AndAlso k + 2 < d.Count AndAlso d(k + 1).U = "MAX" Then k += 3 : Continue While
                    nd.Add(x) : k += 1
                End While
                If isConstraint AndAlso identityCol IsNot Nothing AndAlso nd.Any(Function(x) x.U = "PRIMARY") Then
                    Dim cols = nd.Where(Function(x) x.IsName() AndAlso x.U <> "CONSTRAINT" AndAlso x.U <> "PRIMARY" AndAlso x.U <> "KEY" AndAlso x.U <> "ASC" AndAlso x.U <> "DESC").Skip(If(u0 = "CONSTRAINT", 1, 0)).ToList()
                    If cols.Count = 1 AndAlso cols(0).Value.Equals(identityCol, StringComparison.OrdinalIgnoreCase) Then Continue For
                End If
                If Not isConstraint AndAlso nd.Count >= 2 AndAlso nd(1).Kind = "Q"c Then nd(1) = W(nd(1).Value)
                If Not isConstraint AndAlso nd.Count >= 2 AndAlso IsCharType(nd(1).Value) AndAlso Not nd.Any(Function(x) x.U = "COLLATE") Then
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
            ' table options after the definitions (ON [PRIMARY], TEXTIMAGE_ON [PRIMARY]) are dropped
            Return r
        End Function

        ''' <summary>Rewrites functions, TOP, table hints and string + at one level, recursing into parentheses.</summary>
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
                    Dim prevU = If(r.Count > 0, r(r.Count - 1).U, "")
                    If prevU = "WITH" AndAlso inner.Count > 0 AndAlso TableHints.Contains(inner(0).U) Then
                        r.RemoveAt(r.Count - 1)
                    Else
                        r.Add(t)
                        r.AddRange(Rewrite(inner, ctx))
                        r.Add(toks(close))
                    End If
                    i = close + 1
                    Continue While
                End If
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
                    If i < toks.Count AndAlso toks(i).U = "PERCENT" Then i += 1
                    If i + 1 < toks.Count AndAlso toks(i).U = "WITH" AndAlso toks(i + 1).U = "TIES" Then i += 2
                    Continue While
                End If
                If u = "CLUSTERED" OrElse u = "NONCLUSTERED" Then i += 1 : Continue While
                If u = "ON" AndAlso i + 1 < toks.Count AndAlso toks(i + 1).Value.ToUpperInvariant() = "PRIMARY" AndAlso toks(i + 1).Kind = "Q"c Then i += 2 : Continue While
                If t.Kind = "V"c AndAlso (t.Value = "@@identity") Then r.Add(W("last_insert_rowid()", t.Space)) : i += 1 : Continue While
                If t.Kind = "V"c AndAlso (t.Value = "@@rowcount") Then r.Add(W("changes()", t.Space)) : i += 1 : Continue While
                If t.Kind = "V"c AndAlso (t.Value = "@@version") Then r.Add(New Tok("S"c, "'Microsoft SQL Server (SQLite stand-in)'", "", t.Space)) : i += 1 : Continue While
                If u = "CURRENT_TIMESTAMP" Then r.Add(W("GETDATE()", t.Space)) : i += 1 : Continue While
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
                Case "LEFT", "RIGHT" : Return call1("__" & u, ArgList(args, ctx))
                Case "SCOPE_IDENTITY" : Return Seq(New Tok("W"c, "last_insert_rowid()", "", fn.Space))
                Case "COUNT_BIG" : Return call1("COUNT", ArgList(args, ctx))
                Case "GETUTCDATE" : Return call1("GETUTCDATE", New List(Of Tok))
                Case "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"
                    If args.Count > 0 AndAlso args(0).Count = 1 Then
                        Dim part = args(0)(0).Value
                        Dim rest = ArgList(args.Skip(1).ToList(), ctx)
                        Return call1(u, Seq(New Tok("S"c, "'" & part & "'", part, False), P(","), rest))
                    End If
                Case "CONVERT", "TRY_CONVERT"
                    If args.Count >= 2 Then
                        Dim type = Join(args(0)).Replace("""", "")
                        Return call1("__CONVERT", Seq(New Tok("S"c, "'" & type & "'", type, False), P(","), ArgList(args.Skip(1).ToList(), ctx)))
                    End If
                Case "CAST", "TRY_CAST"
                    Dim asIdx = -1, d = 0
                    For k = 0 To inner.Count - 1
                        If inner(k).U = "(" Then d += 1
                        If inner(k).U = ")" Then d -= 1
                        If d = 0 AndAlso inner(k).U = "AS" Then asIdx = k
                    Next
                    If asIdx > 0 Then
                        Dim type = Join(inner.Skip(asIdx + 1)).Replace("""", "")
                        Return call1("__CONVERT", Seq(New Tok("S"c, "'" & type & "'", type, False), P(","), Rewrite(inner.Take(asIdx).ToList(), ctx)))
                    End If
                Case "OBJECT_ID"
                    If args.Count >= 1 Then
                        Return Seq(New Tok("P"c, "(", "(", fn.Space), "SELECT name FROM sqlite_master WHERE type IN ('table','view','index','trigger') AND name = __OBJNAME(", Rewrite(args(0), ctx), P(")"), "COLLATE NOCASE", P(")"))
                    End If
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

        Private Function IsTextOperand(toks As List(Of Tok), s As Integer, ctx As Context) As Boolean
            Dim t = toks(s)
            If t.Kind = "S"c Then Return True
            If t.Kind = "V"c Then Return ctx.ParamKinds.ContainsKey(t.Value) AndAlso ctx.ParamKinds(t.Value) = "string"
            If t.Kind = "W"c AndAlso TextFunctions.Contains(t.U) Then Return True
            If t.Kind = "W"c AndAlso t.U = "__CONVERT" AndAlso s + 2 < toks.Count Then Return IsCharType(toks(s + 2).Value)
            Return False
        End Function

    End Module

End Namespace
