' Stands in for SQL Server for the Manager program: starts the TDS server on 127.0.0.1 with the
' settings read from SqlServerStandIn.settings beside the program, overridden by the command line.
Namespace SqlServerStandIn

    ''' <summary>
    ''' Merges settings-file lines with command-line pairs, the latter winning, then serves, through
    ''' one shared Engine, loopback-only connections forever, each as a Session on its own
    ''' background thread with a SPID counted up from 51.
    ''' </summary>
    Public Class Settings
        Public Port As Integer = 1433
        Public DataFolder As String = "data"
        Public SaPassword As String = ""
    End Class

    Public Module Program

        Public Function Main(args As String()) As Integer
            CultureInfo.DefaultThreadCurrentCulture = CultureInfo.InvariantCulture
            CultureInfo.CurrentCulture = CultureInfo.InvariantCulture
            Dim s As New Settings()
            Dim baseDir = AppContext.BaseDirectory
            Dim file = Path.Combine(baseDir, "SqlServerStandIn.settings")
            Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            If IO.File.Exists(file) Then
                For Each line In IO.File.ReadAllLines(file)
                    Dim t = line.Trim()
                    If t = "" OrElse t.StartsWith("#") OrElse Not t.Contains("=") Then Continue For
                    values(t.Substring(0, t.IndexOf("=")).Trim()) = t.Substring(t.IndexOf("=") + 1).Trim()
                Next
            End If
            Dim i = 0
            While i < args.Length
                Dim a = args(i).TrimStart("-"c)
                If a.Contains("=") Then
                    values(a.Substring(0, a.IndexOf("="))) = a.Substring(a.IndexOf("=") + 1)
                ElseIf i + 1 < args.Length Then
                    values(a) = args(i + 1)
                    i += 1
                Else
                    Console.Error.WriteLine("Missing value for " & args(i))
                    Return 2
                End If
                i += 1
            End While
            If values.ContainsKey("port") Then s.Port = Integer.Parse(values("port"))
            If values.ContainsKey("data") Then s.DataFolder = values("data")
            If values.ContainsKey("sa-password") Then s.SaPassword = values("sa-password")
            If Not Path.IsPathRooted(s.DataFolder) Then s.DataFolder = Path.GetFullPath(Path.Combine(baseDir, s.DataFolder))
            Directory.CreateDirectory(s.DataFolder)

            Dim engine As New Engine(s)
            Dim listener As New TcpListener(IPAddress.Loopback, s.Port)
            listener.Start()
            Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & s.Port & ", data in " & s.DataFolder)
            Dim spid = 50
            While True
                Dim client = listener.AcceptTcpClient()
                spid += 1
                Dim session As New Session(engine, client, spid)
                Dim th As New Thread(AddressOf session.Run)
                th.IsBackground = True
                th.Start()
            End While
            Return 0
        End Function

    End Module

End Namespace
