' Stands in for SQL Server for the Manager program: one client connection (pre-login, login, SQL
' batches, RPC calls of sp_executesql, attention), served on its own thread.
Namespace SqlServerStandIn

    ''' <summary>
    ''' A reader thread queues client messages while Serve answers them in order, so an attention or
    ''' a dropped client can call sqlite3_interrupt on the Connection in the middle of a statement.
    ''' Login checks the user and the database before any batch or RPC is accepted.
    ''' </summary>
    Public Class Session
        Private ReadOnly _engine As Engine
        Private ReadOnly _client As TcpClient
        Private ReadOnly _tds As TdsStream
        Public LoginDatabase As String = "master"
        Public Database As String = "master"
        Public Connection As SqliteConnection
        Public ConnectionDatabase As String

        Public Sub New(engine As Engine, client As TcpClient, spid As Integer)
            _engine = engine
            _client = client
            _tds = New TdsStream(client.GetStream(), spid)
        End Sub

        Public Sub Run()
            Try
                Serve()
            Catch ex As IOException
            Catch ex As Exception
                Console.Error.WriteLine("session " & _tds.Spid & ": " & ex.ToString())
            Finally
                _engine.CloseSession(Me)
                _client.Close()
            End Try
        End Sub

        Private ReadOnly _inbox As New Concurrent.BlockingCollection(Of Tuple(Of Byte, Byte, Byte()))

        ''' <summary>Reads the client's messages on a second thread, so that an attention stops a running statement.</summary>
        Private Sub ReadLoop()
            Try
                Do
                    Dim type As Byte, status As Byte
                    Dim msg = _tds.ReadMessage(type, status)
                    If msg Is Nothing Then Exit Do
                    If type = 6 Then Interrupt()
                    _inbox.Add(Tuple.Create(type, status, msg))
                Loop
            Catch
            End Try
            Interrupt() ' the client has gone: stop what it started
            _inbox.CompleteAdding()
        End Sub

        Private Sub Interrupt()
            Try
                Dim con = Connection
                If con IsNot Nothing AndAlso con.Handle IsNot Nothing Then SQLitePCL.raw.sqlite3_interrupt(con.Handle)
            Catch
            End Try
        End Sub

        Private Sub Serve()
            Dim type As Byte, status As Byte
            Dim loggedIn = False
            Dim reader As New Thread(AddressOf ReadLoop)
            reader.IsBackground = True
            reader.Start()
            Do
                Dim item As Tuple(Of Byte, Byte, Byte()) = Nothing
                If Not _inbox.TryTake(item, Timeout.Infinite) Then Return
                type = item.Item1 : status = item.Item2
                Dim msg = item.Item3
                Select Case type
                    Case &H12 ' pre-login
                        _tds.WriteMessage(4, PreLoginAnswer())
                    Case &H10 ' LOGIN7
                        If Not DoLogin(msg) Then Return
                        loggedIn = True
                    Case 1, 3 ' SQL batch, RPC
                        If Not loggedIn Then Return
                        ' Only the database is restored here, while SQL Server's connection reset
                        ' also drops temporary tables and restores SET options and other session
                        ' state.
                        If (status And &H18) <> 0 Then Database = LoginDatabase ' reset connection from the pool
                        Dim w As New TokenWriter()
                        Try
                            If type = 1 Then
                                Dim r As New TdsReader(msg)
                                r.Pos = BitConverter.ToInt32(msg, 0) ' skip ALL_HEADERS
                                _engine.RunBatch(Me, Encoding.Unicode.GetString(msg, r.Pos, msg.Length - r.Pos), Nothing, w, False)
                            Else
                                DoRpc(msg, w)
                            End If
                        Catch ex As Exception
                            ' Every failure goes out as error 50000, class 16, whereas SQL Server
                            ' reports each error under its own number and severity.
                            w.ErrorToken(50000, 1, 16, ex.Message)
                            w.Done(&HFD, 2, 0, 0)
                        End Try
                        w.EndLastDone()
                        _tds.WriteMessage(4, w.Buf.ToArray())
                    Case 6 ' attention
                        Dim w As New TokenWriter()
                        w.Done(&HFD, &H20, 0, 0)
                        _tds.WriteMessage(4, w.Buf.ToArray())
                    Case Else
                        Dim w As New TokenWriter()
                        w.ErrorToken(50000, 1, 16, "The SQL Server stand-in does not support TDS message type " & type & ".")
                        w.Done(&HFD, 2, 0, 0)
                        _tds.WriteMessage(4, w.Buf.ToArray())
                End Select
            Loop
        End Sub

        Private Function PreLoginAnswer() As Byte()
            ' options: VERSION, ENCRYPTION (2 = not supported), INSTOPT, MARS; then the terminator
            Dim ms As New MemoryStream()
            Dim opts = {New Byte() {0, 16, 0, 3, &HE8, 0, 0}, New Byte() {1, 2}, New Byte() {2, 0}, New Byte() {4, 0}}
            Dim offset = opts.Length * 5 + 1
            For Each o In opts
                ms.WriteByte(o(0)) : ms.WriteByte(CByte(offset >> 8)) : ms.WriteByte(CByte(offset And &HFF))
                ms.WriteByte(0) : ms.WriteByte(CByte(o.Length - 1))
                offset += o.Length - 1
            Next
            ms.WriteByte(&HFF)
            For Each o In opts
                ms.Write(o, 1, o.Length - 1)
            Next
            Return ms.ToArray()
        End Function

        Private Function DoLogin(msg As Byte()) As Boolean
            Dim r As New TdsReader(msg)
            Dim field = Function(offset As Integer) As String
                            Dim ib = BitConverter.ToUInt16(msg, offset)
                            Dim cch = BitConverter.ToUInt16(msg, offset + 2)
                            Return Encoding.Unicode.GetString(msg, ib, cch * 2)
                        End Function
            Dim packetSize = BitConverter.ToInt32(msg, 8)
            Dim user = field(40)
            Dim ibPwd = BitConverter.ToUInt16(msg, 44)
            Dim cchPwd = BitConverter.ToUInt16(msg, 46)
            Dim pwdBytes(cchPwd * 2 - 1) As Byte
            For i = 0 To pwdBytes.Length - 1
                Dim b = msg(ibPwd + i) Xor &HA5
                pwdBytes(i) = CByte(((b << 4) And &HF0) Or (b >> 4))
            Next
            Dim password = Encoding.Unicode.GetString(pwdBytes)
            Dim db = field(68)
            Dim w As New TokenWriter()
            If Not _engine.CheckLogin(user, password) Then
                w.ErrorToken(18456, 1, 14, "Login failed for user '" & user & "'.")
                w.Done(&HFD, 2, 0, 0)
                _tds.WriteMessage(4, w.Buf.ToArray())
                Return False
            End If
            If db = "" Then db = "master"
            Dim realName = _engine.FindDatabase(db)
            If realName Is Nothing Then
                w.ErrorToken(4060, 1, 11, "Cannot open database """ & db & """ requested by the login. The login failed.")
                w.ErrorToken(18456, 1, 14, "Login failed for user '" & user & "'.")
                w.Done(&HFD, 2, 0, 0)
                _tds.WriteMessage(4, w.Buf.ToArray())
                Return False
            End If
            LoginDatabase = realName
            Database = realName
            If packetSize >= 512 AndAlso packetSize <= 32767 Then _tds.PacketSize = packetSize
            w.EnvChange(1, realName, "master")
            w.EnvCollation()
            w.LoginAck()
            w.EnvChange(4, _tds.PacketSize.ToString(), "4096")
            w.Done(&HFD, 0, 0, 0)
            _tds.WriteMessage(4, w.Buf.ToArray())
            Return True
        End Function

        Private Sub DoRpc(msg As Byte(), w As TokenWriter)
            Dim r As New TdsReader(msg)
            r.Pos = BitConverter.ToInt32(msg, 0) ' skip ALL_HEADERS
            Dim nameLen = r.U16()
            Dim procName As String
            If nameLen = &HFFFF Then
                Dim id = r.U16()
                ' Only procedure id 10 is recognised, so the other built-in procedure ids that SQL
                ' Server accepts end in error 2812 below.
                procName = If(id = 10, "sp_executesql", "#" & id)
            Else
                procName = r.Chars(nameLen)
            End If
            r.U16() ' option flags
            Dim pars As New List(Of RpcParam)
            While r.Pos < msg.Length
                Dim p As New RpcParam()
                p.Name = r.Chars(r.B())
                r.B() ' status flags
                p.Value = r.TypedValue(p.Kind)
                pars.Add(p)
            End While
            Dim bare = procName.Split("."c).Last().Trim("["c, "]"c)
            If bare.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim stmt = CStr(pars(0).Value)
                Dim named As New List(Of RpcParam)
                ' The parameter-declaration string in the second parameter is skipped, so declared
                ' types are not checked as SQL Server checks them.
                For i = 2 To pars.Count - 1
                    named.Add(pars(i))
                Next
                _engine.RunBatch(Me, stmt, named, w, True)
            Else
                Throw New SqlError(2812, "Could not find stored procedure '" & procName & "'.")
            End If
            ' The return status is always 0 here, not a value set by the executed statement.
            w.ReturnStatus(0)
            w.Done(&HFE, 0, 0, 0)
        End Sub
    End Class

    Public Class RpcParam
        Public Name As String
        Public Kind As String
        Public Value As Object
    End Class

End Namespace
