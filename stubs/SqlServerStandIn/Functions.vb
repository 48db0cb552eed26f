' Stands in for SQL Server for the Manager program: the T-SQL function SQLite lacks (GETDATE) and the
' dates as the stand-in stores them.
Namespace SqlServerStandIn

    ''' <summary>
    ''' Parses dates and registers a SQLite GETDATE giving local time as ISO text, where SQL
    ''' Server's GETDATE gives a datetime.
    ''' </summary>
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

        Public Function Iso(d As DateTime) As String
            Return d.ToString(IsoFormat, Inv)
        End Function

        Public Sub Register(con As SqliteConnection)
            con.CreateFunction("GETDATE", Function() Iso(DateTime.Now))
        End Sub

    End Module

End Namespace
