' Stands in for SQL Server for the Manager program: runs the statements of a session against SQLite
' (one file per database in the data folder) and answers with result sets, row counts and SQL Server's
' errors.
Namespace SqlServerStandIn

    Public Class SqlError
        Inherits Exception
        Public Number As Integer
        Public Sub New(number As Integer, message As String)
            MyBase.New(message)
            Me.Number = number
        End Sub
    End Class

    Public Class Engine
        ''' <summary>
        ''' One lock is taken by every batch and by CloseSession, so statements from all sessions
        ''' run one at a time here, whereas SQL Server runs the batches of different sessions
        ''' concurrently.
        ''' </summary>
        Public ReadOnly Gate As New Object()
        Private ReadOnly _settings As Settings
        Private ReadOnly _sessions As New List(Of Session)
        Private ReadOnly _master As SqliteConnection
        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Public Sub New(settings As Settings)
            _settings = settings
            _master = New SqliteConnection("Data Source=" & DbPath("master") & ";Mode=ReadWriteCreate;Pooling=False")
            _master.Open()
        End Sub

        Private Shared Function Exec(con As SqliteConnection, sql As String, ParamArray values As Object()) As Integer
            Using cmd = con.CreateCommand()
                cmd.CommandText = sql
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("$" & (i + 1), If(values(i), DBNull.Value))
                Next
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function DbPath(name As String) As String
            Return Path.Combine(_settings.DataFolder, name & ".sqlite")
        End Function

        Public Function DatabaseNames() As List(Of String)
            Dim names = Directory.GetFiles(_settings.DataFolder, "*.sqlite").Select(Function(f) Path.GetFileNameWithoutExtension(f)).Where(Function(n) Not n.Equals("master", StringComparison.OrdinalIgnoreCase)).OrderBy(Function(n) n, StringComparer.OrdinalIgnoreCase).ToList()
            names.Insert(0, "master")
            Return names
        End Function

        ''' <summary>The stored name of a database, found without regard to case; Nothing when there is none.</summary>
        Public Function FindDatabase(name As String) As String
            Return DatabaseNames().FirstOrDefault(Function(n) n.Equals(name.Trim(), StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function CheckLogin(user As String, password As String) As Boolean
            ' Only the login sa is accepted here: its name is matched without regard to case and
            ' its password is compared with the configured one. SQL Server authenticates any login
            ' defined on the server.
            Return user.Equals("sa", StringComparison.OrdinalIgnoreCase) AndAlso password = _settings.SaPassword
        End Function

        Public Sub CloseSession(s As Session)
            SyncLock Gate
                _sessions.Remove(s)
                If s.Connection IsNot Nothing Then s.Connection.Dispose() : s.Connection = Nothing
            End SyncLock
        End Sub

        ' ---------- batches ----------

        Public Sub RunBatch(s As Session, text As String, pars As List(Of RpcParam), w As TokenWriter, inProc As Boolean)
            SyncLock Gate
                If Not _sessions.Contains(s) Then _sessions.Add(s)
                Dim ctx As New Tsql.Context()
                Dim values As New Dictionary(Of String, Object)
                If pars IsNot Nothing Then
                    For Each p In pars
                        Dim name = If(p.Name.StartsWith("@"), p.Name, "@" & p.Name).ToLowerInvariant()
                        ctx.ParamKinds(name) = p.Kind
                        values(name) = p.Value
                    Next
                End If
                Dim before = w.Buf.Length
                ExecList(s, Tsql.Parse(Tsql.Tokenize(text)), ctx, values, w, inProc)
                If w.Buf.Length = before AndAlso Not inProc Then w.Done(&HFD, 0, 0, 0)
            End SyncLock
        End Sub

        Private Function ExecList(s As Session, stmts As List(Of Stmt), ctx As Tsql.Context, values As Dictionary(Of String, Object), w As TokenWriter, inProc As Boolean) As Boolean
            Dim doneToken = If(inProc, &HFF, &HFD)
            For Each st In stmts
                Try
                    Select Case st.Kind
                        Case "if"
                            Dim cond = Tsql.Translate(st.Cond, ctx)
                            Dim res = QueryValue(s, "SELECT CASE WHEN " & cond & " THEN 1 ELSE 0 END", ctx, values)
                            If Convert.ToInt64(res) = 1 AndAlso Not ExecList(s, st.Body, ctx, values, w, inProc) Then Return False
                        Case Else
                            If st.Toks.Count > 0 Then ExecSimple(s, st.Toks, ctx, values, w, doneToken)
                    End Select
                Catch ex As SqlError
                    ' Each error goes out with state 1 and severity 16, while SQL Server reports a
                    ' syntax error such as 102 with severity 15.
                    w.ErrorToken(ex.Number, 1, 16, ex.Message)
                    w.Done(doneToken, 3, 0, 0)
                    ' The first error ends the whole batch here, and the statements after it are
                    ' not run. In SQL Server, statement-level errors such as a key violation
                    ' (2627) or a NULL inserted into a NOT NULL column (515) leave the rest of the
                    ' batch running.
                    Return False
                Catch ex As SqliteException When ex.SqliteErrorCode = 9
                    Return False ' interrupted by the client's attention, which is answered next
                Catch ex As SqliteException
                    Dim e = MapError(ex)
                    w.ErrorToken(e.Number, 1, 16, e.Message)
                    w.Done(doneToken, 3, 0, 0)
                    Return False
                End Try
            Next
            Return True
        End Function

        Private Shared Function MapError(ex As SqliteException) As SqlError
            Dim m = ex.Message
            Dim msg = m
            If msg.StartsWith("SQLite Error ") AndAlso msg.Contains(": ") Then msg = msg.Substring(msg.IndexOf(": ") + 2).TrimEnd("."c).Trim("'"c)
            Dim after = Function(prefix As String) msg.Substring(msg.IndexOf(prefix) + prefix.Length).Trim()
            If msg.Contains("no such table: ") Then Return New SqlError(208, "Invalid object name '" & after("no such table: ").Replace("main.", "") & "'.")
            If msg.Contains("no such column: ") Then Return New SqlError(207, "Invalid column name '" & after("no such column: ").Split("."c).Last() & "'.")
            If msg.Contains(" has no column named ") Then Return New SqlError(207, "Invalid column name '" & after(" has no column named ") & "'.")
            If msg.Contains("already exists") AndAlso msg.StartsWith("table ") Then Return New SqlError(2714, "There is already an object named '" & msg.Split(" "c)(1) & "' in the database.")
            If msg.Contains("UNIQUE constraint failed: ") Then Return New SqlError(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key (" & after("UNIQUE constraint failed: ") & ").")
            If msg.Contains("NOT NULL constraint failed: ") Then
                Dim tc = after("NOT NULL constraint failed: ").Split("."c)
                Return New SqlError(515, "Cannot insert the value NULL into column '" & tc.Last() & "', table '" & tc.First() & "'; column does not allow nulls. INSERT fails.")
            End If
            If msg.Contains("FOREIGN KEY constraint failed") Then Return New SqlError(547, "The statement conflicted with a FOREIGN KEY constraint.")
            If msg.Contains("syntax error") Then
                Dim near = If(msg.Contains("near """), msg.Substring(msg.IndexOf("near """) + 6).Split(""""c)(0), "")
                Return New SqlError(102, "Incorrect syntax near '" & near & "'.")
            End If
            ' A SQLite message that matches none of the patterns above goes out as number 50000
            ' with SQLite's own text, rather than with the number and wording SQL Server would
            ' use.
            Return New SqlError(50000, msg)
        End Function

        Private Function Conn(s As Session) As SqliteConnection
            If s.Connection IsNot Nothing AndAlso s.ConnectionDatabase = s.Database Then Return s.Connection
            If s.Connection IsNot Nothing Then s.Connection.Dispose() : s.Connection = Nothing
            Dim name = FindDatabase(s.Database)
            If name Is Nothing Then Throw New SqlError(911, "Database '" & s.Database & "' does not exist. Make sure that the name is entered correctly.")
            Dim con As New SqliteConnection("Data Source=" & DbPath(name) & ";Mode=ReadWrite;Pooling=False;Foreign Keys=True")
            con.Open()
            Functions.Register(con)
            s.Connection = con
            s.ConnectionDatabase = s.Database
            Return con
        End Function

        Private Function Command(s As Session, sql As String, ctx As Tsql.Context, values As Dictionary(Of String, Object)) As SqliteCommand
            Dim con = Conn(s)
            If ctx.UsesSys Then FillSys(s, con)
            Dim cmd = con.CreateCommand()
            cmd.CommandText = sql
            For Each kv In values
                Dim v = kv.Value
                ' Decimal parameters are bound as Double here, so digits beyond a Double's
                ' precision are lost, unlike SQL Server's exact decimal. Dates are bound as the
                ' text that Functions.Iso gives.
                If TypeOf v Is Decimal Then v = CDbl(v)
                If TypeOf v Is DateTime Then v = Functions.Iso(CDate(v))
                cmd.Parameters.AddWithValue(kv.Key, If(v, DBNull.Value))
            Next
            Return cmd
        End Function

        Private Function QueryValue(s As Session, sql As String, ctx As Tsql.Context, values As Dictionary(Of String, Object)) As Object
            Using cmd = Command(s, sql, ctx, values)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>A temp table in the session's connection that answers sys.databases.</summary>
        Private Sub FillSys(s As Session, con As SqliteConnection)
            Exec(con, "CREATE TEMP TABLE IF NOT EXISTS sys_databases (name TEXT COLLATE NOCASE)")
            Exec(con, "DELETE FROM temp.sys_databases")
            For Each n In DatabaseNames()
                Exec(con, "INSERT INTO temp.sys_databases VALUES ($1)", n)
            Next
        End Sub

        ' ---------- one statement ----------

        Private Shared Function NameAt(t As List(Of Tok), i As Integer) As String
            If i >= t.Count Then Throw New SqlError(102, "Incorrect syntax near the end of the statement.")
            Return t(i).Value
        End Function

        Private Shared Function ValidName(name As String) As String
            If name = "" OrElse name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse name.Contains("..") Then
                Throw New SqlError(102, "Incorrect syntax near '" & name & "'.")
            End If
            Return name
        End Function

        Private Sub ExecSimple(s As Session, t As List(Of Tok), ctx As Tsql.Context, values As Dictionary(Of String, Object), w As TokenWriter, doneToken As Integer)
            Dim u0 = t(0).U
            Dim u1 = If(t.Count > 1, t(1).U, "")
            Dim quiet = Sub() w.Done(doneToken, 1, 0, 0)
            Select Case True
                Case u0 = "CREATE" AndAlso u1 = "DATABASE"
                    Dim name = ValidName(NameAt(t, 2))
                    If FindDatabase(name) IsNot Nothing Then Throw New SqlError(1801, "Database '" & name & "' already exists. Choose a different database name.")
                    Using con As New SqliteConnection("Data Source=" & DbPath(name) & ";Mode=ReadWriteCreate;Pooling=False")
                        con.Open()
                        Exec(con, "PRAGMA user_version = 1")
                    End Using
                    quiet()
                Case u0 = "DROP" AndAlso u1 = "DATABASE"
                    Dim name = FindDatabase(NameAt(t, 2))
                    If name Is Nothing Then
                        Throw New SqlError(3701, "Cannot drop the database '" & NameAt(t, 2) & "', because it does not exist or you do not have permission.")
                    End If
                    If name = "master" Then Throw New SqlError(3708, "Cannot drop the database 'master' because it is a system database.")
                    If s.Database.Equals(name, StringComparison.OrdinalIgnoreCase) Then Throw New SqlError(3702, "Cannot drop database """ & name & """ because it is currently in use.")
                    ' Other sessions on the dropped database have their connections closed and its
                    ' files are deleted. SQL Server instead refuses DROP DATABASE with error 3702
                    ' while any other session is using the database.
                    For Each other In _sessions
                        If other.Connection IsNot Nothing AndAlso other.ConnectionDatabase.Equals(name, StringComparison.OrdinalIgnoreCase) Then
                            other.Connection.Dispose() : other.Connection = Nothing
                        End If
                    Next
                    SqliteConnection.ClearAllPools()
                    For Each f In {DbPath(name), DbPath(name) & "-journal", DbPath(name) & "-wal", DbPath(name) & "-shm"}
                        If IO.File.Exists(f) Then IO.File.Delete(f)
                    Next
                    quiet()
                Case Else
                    ExecSqlite(s, t, ctx, values, w, doneToken)
            End Select
        End Sub

        ' ---------- statements run by SQLite ----------

        Private Sub ExecSqlite(s As Session, t As List(Of Tok), ctx As Tsql.Context, values As Dictionary(Of String, Object), w As TokenWriter, doneToken As Integer)
            Dim sql = Tsql.Translate(t, ctx)
            Dim curCmd = 0
            Select Case t(0).U
                Case "SELECT" : curCmd = &HC1
                Case "INSERT" : curCmd = &HC3
                Case "DELETE" : curCmd = &HC4
                Case "UPDATE" : curCmd = &HC5
            End Select
            Using cmd = Command(s, sql, ctx, values)
                Using r = cmd.ExecuteReader()
                    If r.FieldCount = 0 Then
                        If curCmd = &HC3 OrElse curCmd = &HC4 OrElse curCmd = &HC5 Then
                            w.Done(doneToken, &H11, curCmd, r.RecordsAffected)
                        Else
                            w.Done(doneToken, 1, curCmd, 0)
                        End If
                        Return
                    End If
                    Dim cols As New List(Of ColumnInfo)
                    For i = 0 To r.FieldCount - 1
                        Dim decl = ""
                        Try
                            decl = r.GetDataTypeName(i)
                        Catch
                        End Try
                        cols.Add(KindOf(r.GetName(i), decl))
                    Next
                    If cols.Any(Function(c) c.Kind = "decimal") Then DecimalScales(cmd.Connection, r, cols)
                    Dim rows As New List(Of Object())
                    While r.Read()
                        Dim vals(r.FieldCount - 1) As Object
                        r.GetValues(vals)
                        rows.Add(vals)
                    End While
                    For i = 0 To cols.Count - 1
                        Resolve(cols(i), rows, i)
                    Next
                    w.ColMetadata(cols)
                    For Each row In rows
                        w.Row(cols, row)
                    Next
                    w.Done(doneToken, &H11, &HC1, rows.Count)
                End Using
            End Using
        End Sub

        ''' <summary>Precision and scale of decimal columns from their table's declared types (the reader gives the bare type name).</summary>
        Private Shared Sub DecimalScales(con As SqliteConnection, r As SqliteDataReader, cols As List(Of ColumnInfo))
            Dim schema = r.GetSchemaTable()
            For i = 0 To cols.Count - 1
                If cols(i).Kind <> "decimal" Then Continue For
                Dim row = schema.Rows(i)
                If Functions.IsNull(row("BaseTableName")) OrElse Functions.IsNull(row("BaseColumnName")) Then Continue For
                Dim catalog = If(Functions.IsNull(row("BaseCatalogName")), "main", CStr(row("BaseCatalogName")))
                Using cmd = con.CreateCommand()
                    cmd.CommandText = "SELECT type FROM pragma_table_info($1, $2) WHERE name = $3"
                    cmd.Parameters.AddWithValue("$1", CStr(row("BaseTableName")))
                    cmd.Parameters.AddWithValue("$2", catalog)
                    cmd.Parameters.AddWithValue("$3", CStr(row("BaseColumnName")))
                    Dim full = cmd.ExecuteScalar()
                    If Not Functions.IsNull(full) Then
                        Dim c = KindOf(cols(i).Name, CStr(full))
                        If c.Kind = "decimal" Then cols(i).Precision = c.Precision : cols(i).Scale = c.Scale
                    End If
                End Using
            Next
        End Sub

        ''' <summary>The SQL Server type of a column from its SQLite declared type; "auto" when the values decide.</summary>
        Private Shared Function KindOf(name As String, decl As String) As ColumnInfo
            Dim c As New ColumnInfo With {.Name = name, .Kind = "auto"}
            Dim d = If(decl, "").ToUpperInvariant()
            If d = "INTEGER" OrElse d = "REAL" OrElse d = "TEXT" OrElse d = "BLOB" OrElse d = "" Then Return c
            If d.Contains("BIT") Then
                c.Kind = "bit"
            ElseIf d.Contains("INT") Then
                c.Kind = "int"
            ElseIf d.Contains("DEC") OrElse d.Contains("NUMERIC") Then
                c.Kind = "decimal" : c.Precision = 18 : c.Scale = 0
                If d.Contains("(") Then
                    Dim a = d.Substring(d.IndexOf("(") + 1).TrimEnd(")"c, " "c).Split(","c)
                    Integer.TryParse(a(0).Trim(), c.Precision)
                    If a.Length > 1 Then Integer.TryParse(a(1).Trim(), c.Scale)
                End If
            ElseIf d.Contains("DATE") OrElse d.Contains("TIME") Then
                c.Kind = "datetime"
            ElseIf d.Contains("CHAR") OrElse d.Contains("TEXT") Then
                c.Kind = "nvarchar"
            End If
            Return c
        End Function

        Private Shared ReadOnly IsoDate As New System.Text.RegularExpressions.Regex("^\d{4}-\d{2}-\d{2}([ T]\d{2}:\d{2}(:\d{2}(\.\d+)?)?)?$")

        ''' <summary>Settles the column's type (from the values when "auto") and converts the values to it.</summary>
        Private Shared Sub Resolve(c As ColumnInfo, rows As List(Of Object()), i As Integer)
            Dim vals = rows.Select(Function(r) r(i)).Where(Function(v) Not Functions.IsNull(v)).ToList()
            ' A column with no declared SQL Server type takes its type from the values returned,
            ' so the same query can report int, bigint, decimal, datetime or nvarchar depending on
            ' the rows, and an empty result reports int. SQL Server reports the declared type
            ' whatever the rows hold.
            If c.Kind = "auto" Then
                If vals.Count = 0 Then
                    c.Kind = "int"
                ElseIf vals.All(Function(v) TypeOf v Is Long) Then
                    c.Kind = If(vals.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), "int", "bigint")
                ElseIf vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then
                    c.Kind = "decimal" : c.Precision = 38
                    c.Scale = vals.Select(Function(v) Math.Min(10, BitConverter.GetBytes(Decimal.GetBits(Convert.ToDecimal(v, Inv))(3))(2))).Max()
                ElseIf vals.All(Function(v) TypeOf v Is String AndAlso IsoDate.IsMatch(CStr(v))) Then
                    c.Kind = "datetime"
                Else
                    c.Kind = "nvarchar"
                End If
            End If
            For Each r In rows
                r(i) = Coerce(r(i), c)
            Next
            ' nvarchar(max) is reported only when some value exceeds 4000 characters, rather than
            ' from the column's declared length as SQL Server does.
            If c.Kind = "nvarchar" Then c.IsMax = rows.Any(Function(r) TypeOf r(i) Is String AndAlso CStr(r(i)).Length > 4000)
        End Sub

        Private Shared Function Coerce(v As Object, c As ColumnInfo) As Object
            If Functions.IsNull(v) Then Return DBNull.Value
            Try
                Select Case c.Kind
                    Case "int", "bigint"
                        If TypeOf v Is String Then Return CLng(Math.Truncate(Double.Parse(CStr(v), Inv)))
                        Return Convert.ToInt64(If(TypeOf v Is Double, Math.Truncate(CDbl(v)), v), Inv)
                    Case "bit"
                        If TypeOf v Is String Then Return CStr(v) = "1" OrElse CStr(v).Equals("true", StringComparison.OrdinalIgnoreCase)
                        Return Convert.ToDouble(v, Inv) <> 0
                    Case "decimal"
                        If TypeOf v Is String Then Return Decimal.Parse(CStr(v), NumberStyles.Float, Inv)
                        Return Convert.ToDecimal(v, Inv)
                    Case "datetime"
                        Dim d = Functions.ToDate(v)
                        Return If(d Is Nothing, CObj(DBNull.Value), CObj(d.Value))
                    Case Else
                        If TypeOf v Is Double Then Return CDbl(v).ToString("0.############", Inv)
                        Return Convert.ToString(v, Inv)
                End Select
            Catch ex As FormatException
                Throw New SqlError(245, "Conversion failed when converting the value '" & Convert.ToString(v, Inv) & "' to data type " & c.Kind & ".")
            End Try
        End Function

    End Class

End Namespace
