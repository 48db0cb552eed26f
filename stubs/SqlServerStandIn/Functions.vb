' Stands in for SQL Server for the Manager program: the T-SQL functions SQLite lacks (GETDATE, LEN,
' DATEADD, DATEDIFF, DATEPART, YEAR/MONTH/DAY, CONVERT/CAST, CHARINDEX, LEFT/RIGHT, CONCAT, ...).
Namespace SqlServerStandIn

    Public Module Functions

        Public Const IsoFormat As String = "yyyy-MM-dd HH:mm:ss.fff"
        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        Private ReadOnly DateFormats As String() = {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm", "yyyyMMdd", "yyyyMMdd HH:mm:ss.FFFFFFF", "yyyyMMdd HH:mm"}

        Public Function IsNull(v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull
        End Function

        Public Function ToDate(v As Object) As DateTime?
            If IsNull(v) Then Return Nothing
            If TypeOf v Is DateTime Then Return CDate(v)
            Dim s = Convert.ToString(v, Inv).Trim()
            Dim d As DateTime
            If DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.None, d) Then Return d
            If DateTime.TryParse(s, Inv, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function

        Private Function NeedDate(v As Object) As DateTime
            Dim d = ToDate(v)
            If d Is Nothing Then Throw New InvalidOperationException("Conversion failed when converting date and/or time from character string.")
            Return d.Value
        End Function

        Public Function Iso(d As DateTime) As String
            Return d.ToString(IsoFormat, Inv)
        End Function

        Private Function Part(p As String) As String
            Select Case p.ToLowerInvariant()
                Case "year", "yy", "yyyy" : Return "year"
                Case "quarter", "qq", "q" : Return "quarter"
                Case "month", "mm", "m" : Return "month"
                Case "dayofyear", "dy", "y" : Return "dayofyear"
                Case "day", "dd", "d" : Return "day"
                Case "week", "wk", "ww" : Return "week"
                Case "weekday", "dw", "w" : Return "weekday"
                Case "hour", "hh" : Return "hour"
                Case "minute", "mi", "n" : Return "minute"
                Case "second", "ss", "s" : Return "second"
                Case "millisecond", "ms" : Return "millisecond"
            End Select
            Throw New InvalidOperationException("'" & p & "' is not a recognized datepart option.")
        End Function

        Public Function DatePart(p As String, v As Object) As Object
            If IsNull(v) Then Return Nothing
            Dim d = NeedDate(v)
            Select Case Part(p)
                Case "year" : Return CLng(d.Year)
                Case "quarter" : Return CLng((d.Month - 1) \ 3 + 1)
                Case "month" : Return CLng(d.Month)
                Case "dayofyear" : Return CLng(d.DayOfYear)
                Case "day" : Return CLng(d.Day)
                Case "week" : Return CLng(Inv.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday))
                Case "weekday" : Return CLng(d.DayOfWeek) + 1
                Case "hour" : Return CLng(d.Hour)
                Case "minute" : Return CLng(d.Minute)
                Case "second" : Return CLng(d.Second)
                Case Else : Return CLng(d.Millisecond)
            End Select
        End Function

        Public Function DateAdd(p As String, n As Object, v As Object) As Object
            If IsNull(v) OrElse IsNull(n) Then Return Nothing
            Dim d = NeedDate(v)
            Dim k = Convert.ToDouble(n, Inv)
            Dim ki = CInt(Math.Truncate(k))
            Select Case Part(p)
                Case "year" : d = d.AddYears(ki)
                Case "quarter" : d = d.AddMonths(3 * ki)
                Case "month" : d = d.AddMonths(ki)
                Case "day", "dayofyear", "weekday" : d = d.AddDays(ki)
                Case "week" : d = d.AddDays(7 * ki)
                Case "hour" : d = d.AddHours(ki)
                Case "minute" : d = d.AddMinutes(ki)
                Case "second" : d = d.AddSeconds(ki)
                Case Else : d = d.AddMilliseconds(ki)
            End Select
            Return Iso(d)
        End Function

        Public Function DateDiff(p As String, a As Object, b As Object) As Object
            If IsNull(a) OrElse IsNull(b) Then Return Nothing
            Dim x = NeedDate(a), y = NeedDate(b)
            Select Case Part(p)
                Case "year" : Return CLng(y.Year - x.Year)
                Case "quarter" : Return CLng((y.Year - x.Year) * 4 + ((y.Month - 1) \ 3 - (x.Month - 1) \ 3))
                Case "month" : Return CLng((y.Year - x.Year) * 12 + y.Month - x.Month)
                Case "day", "dayofyear", "weekday" : Return CLng((y.Date - x.Date).TotalDays)
                Case "week" : Return CLng((y.Date.AddDays(-CInt(y.DayOfWeek)) - x.Date.AddDays(-CInt(x.DayOfWeek))).TotalDays / 7)
                Case "hour" : Return CLng(Math.Floor(y.Ticks / TimeSpan.TicksPerHour) - Math.Floor(x.Ticks / TimeSpan.TicksPerHour))
                Case "minute" : Return CLng(Math.Floor(y.Ticks / TimeSpan.TicksPerMinute) - Math.Floor(x.Ticks / TimeSpan.TicksPerMinute))
                Case "second" : Return CLng(Math.Floor(y.Ticks / TimeSpan.TicksPerSecond) - Math.Floor(x.Ticks / TimeSpan.TicksPerSecond))
                Case Else : Return CLng((y - x).TotalMilliseconds)
            End Select
        End Function

        Private Function StyleFormat(style As Integer) As String
            Select Case style
                Case 1 : Return "MM/dd/yy"
                Case 3 : Return "dd/MM/yy"
                Case 101 : Return "MM/dd/yyyy"
                Case 103 : Return "dd/MM/yyyy"
                Case 104 : Return "dd.MM.yyyy"
                Case 105 : Return "dd-MM-yyyy"
                Case 108, 8, 24 : Return "HH:mm:ss"
                Case 112 : Return "yyyyMMdd"
                Case 114 : Return "HH:mm:ss:fff"
                Case 120, 20 : Return "yyyy-MM-dd HH:mm:ss"
                Case 121, 21, 25 : Return IsoFormat
                Case 23 : Return "yyyy-MM-dd"
                Case 126, 127 : Return "yyyy-MM-ddTHH:mm:ss.fff"
            End Select
            Return "MMM dd yyyy h:mmtt"
        End Function

        ''' <summary>CONVERT(type, value [, style]) and CAST(value AS type).</summary>
        Public Function ConvertTo(type As String, v As Object, style As Object) As Object
            If IsNull(v) Then Return Nothing
            Dim t = type.ToUpperInvariant().Replace(" ", "")
            Dim baseType = If(t.Contains("("), t.Substring(0, t.IndexOf("(")), t)
            Dim args = If(t.Contains("("), t.Substring(t.IndexOf("(") + 1).TrimEnd(")"c).Split(","c), New String() {})
            Dim st = If(IsNull(style), -1, Convert.ToInt32(style, Inv))
            Select Case baseType
                Case "INT", "INTEGER", "BIGINT", "SMALLINT", "TINYINT"
                    If TypeOf v Is String Then
                        Dim l As Long
                        If Long.TryParse(CStr(v).Trim(), NumberStyles.Integer, Inv, l) Then Return l
                        Throw New InvalidOperationException("Conversion failed when converting the varchar value '" & CStr(v) & "' to data type int.")
                    End If
                    Return CLng(Math.Truncate(Convert.ToDouble(v, Inv)))
                Case "BIT"
                    If TypeOf v Is String Then Return If(CStr(v).Trim().ToLowerInvariant() = "true" OrElse CStr(v).Trim() = "1", 1L, 0L)
                    Return If(Convert.ToDouble(v, Inv) <> 0, 1L, 0L)
                Case "DECIMAL", "NUMERIC", "MONEY", "SMALLMONEY"
                    Dim scale = If(baseType.Contains("MONEY"), 4, If(args.Length > 1, Integer.Parse(args(1)), 0))
                    Dim dv As Decimal
                    If TypeOf v Is String Then
                        If Not Decimal.TryParse(CStr(v).Trim(), NumberStyles.Float, Inv, dv) Then Throw New InvalidOperationException("Error converting data type varchar to numeric.")
                    Else
                        dv = Convert.ToDecimal(v, Inv)
                    End If
                    Return CDbl(Math.Round(dv, scale, MidpointRounding.AwayFromZero))
                Case "FLOAT", "REAL"
                    Return Convert.ToDouble(v, Inv)
                Case "DATETIME", "SMALLDATETIME", "DATETIME2", "DATE", "DATETIMEOFFSET"
                    Dim d As DateTime
                    If TypeOf v Is String AndAlso st > 0 AndAlso (StyleFormat(st).StartsWith("d") OrElse StyleFormat(st).StartsWith("MM/")) Then
                        Dim f = StyleFormat(st)
                        Dim s = CStr(v).Trim()
                        If Not DateTime.TryParseExact(s, {f, f & " HH:mm:ss", f & " HH:mm", f & " HH:mm:ss.fff"}, Inv, DateTimeStyles.None, d) Then Return NeedDate(v)
                    Else
                        d = NeedDate(v)
                    End If
                    If baseType = "DATE" Then Return d.ToString("yyyy-MM-dd", Inv) & " 00:00:00.000"
                    Return Iso(d)
                Case "TIME"
                    Return NeedDate(v).ToString("HH:mm:ss.fff", Inv)
                Case Else ' character types
                    Dim s As String
                    If st >= 0 AndAlso ToDate(v) IsNot Nothing AndAlso TypeOf v Is String Then
                        s = ToDate(v).Value.ToString(StyleFormat(st), Inv)
                    ElseIf TypeOf v Is Double Then
                        s = CDbl(v).ToString("0.############", Inv)
                    Else
                        s = Convert.ToString(v, Inv)
                    End If
                    Dim n = 30
                    If args.Length > 0 AndAlso args(0) <> "MAX" AndAlso Integer.TryParse(args(0), n) Then
                    ElseIf args.Length > 0 Then
                        n = Integer.MaxValue
                    End If
                    If Not (baseType.Contains("CHAR") OrElse baseType = "SYSNAME") Then n = Integer.MaxValue
                    Return If(s.Length > n, s.Substring(0, n), s)
            End Select
        End Function

        Private Function Str(v As Object) As String
            If IsNull(v) Then Return Nothing
            If TypeOf v Is Double Then Return CDbl(v).ToString("0.############", Inv)
            Return Convert.ToString(v, Inv)
        End Function

        Public Sub Register(con As SqliteConnection, engine As Engine, session As Session)
            con.CreateFunction("GETDATE", Function() Iso(DateTime.Now))
            con.CreateFunction("SYSDATETIME", Function() Iso(DateTime.Now))
            con.CreateFunction("GETUTCDATE", Function() Iso(DateTime.UtcNow))
            con.CreateFunction("LEN", Function(v As Object) If(IsNull(v), Nothing, CObj(CLng(Str(v).TrimEnd(" "c).Length))))
            con.CreateFunction("DATALENGTH", Function(v As Object) If(IsNull(v), Nothing, CObj(CLng(Encoding.Unicode.GetByteCount(Str(v))))))
            con.CreateFunction("YEAR", Function(v As Object) DatePart("year", v))
            con.CreateFunction("MONTH", Function(v As Object) DatePart("month", v))
            con.CreateFunction("DAY", Function(v As Object) DatePart("day", v))
            con.CreateFunction("DATEPART", Function(p As String, v As Object) DatePart(p, v))
            con.CreateFunction("DATENAME", Function(p As String, v As Object) Str(DatePart(p, v)))
            con.CreateFunction("DATEADD", Function(p As String, n As Object, v As Object) DateAdd(p, n, v))
            con.CreateFunction("DATEDIFF", Function(p As String, a As Object, b As Object) DateDiff(p, a, b))
            con.CreateFunction("__CONVERT", Function(t As String, v As Object) ConvertTo(t, v, Nothing))
            con.CreateFunction("__CONVERT", Function(t As String, v As Object, s As Object) ConvertTo(t, v, s))
            con.CreateFunction("__LEFT", Function(v As Object, n As Long) If(IsNull(v), Nothing, CObj(Str(v).Substring(0, CInt(Math.Min(Math.Max(n, 0), Str(v).Length))))))
            con.CreateFunction("__RIGHT", Function(v As Object, n As Long) If(IsNull(v), Nothing, CObj(Str(v).Substring(Str(v).Length - CInt(Math.Min(Math.Max(n, 0), Str(v).Length))))))
            con.CreateFunction("CHARINDEX", Function(f As Object, v As Object) If(IsNull(f) OrElse IsNull(v), Nothing, CObj(CLng(Str(v).IndexOf(Str(f), StringComparison.OrdinalIgnoreCase) + 1))))
            con.CreateFunction("CHARINDEX", Function(f As Object, v As Object, s As Long) If(IsNull(f) OrElse IsNull(v), Nothing, CObj(CLng(Str(v).IndexOf(Str(f), CInt(Math.Min(Math.Max(s - 1, 0), Str(v).Length)), StringComparison.OrdinalIgnoreCase) + 1))))
            con.CreateFunction("CONCAT", New Func(Of Object(), Object)(Function(a) String.Concat(a.Select(Function(x) If(Str(x), "")))))
            con.CreateFunction("REPLICATE", Function(v As Object, n As Long) If(IsNull(v), Nothing, CObj(String.Concat(Enumerable.Repeat(Str(v), CInt(Math.Max(n, 0)))))))
            con.CreateFunction("SPACE", Function(n As Long) New String(" "c, CInt(Math.Max(n, 0))))
            con.CreateFunction("FLOOR", Function(v As Object) If(IsNull(v), Nothing, CObj(Math.Floor(Convert.ToDouble(v, Inv)))))
            con.CreateFunction("CEILING", Function(v As Object) If(IsNull(v), Nothing, CObj(Math.Ceiling(Convert.ToDouble(v, Inv)))))
            con.CreateFunction("NEWID", Function() Guid.NewGuid().ToString().ToUpperInvariant())
            con.CreateFunction("__OBJNAME", Function(v As Object) If(IsNull(v), Nothing, CObj(Str(v).Split("."c).Last().Trim("["c, "]"c, """"c))))
        End Sub

    End Module

End Namespace
