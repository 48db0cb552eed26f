' Stands in for SQL Server for the Manager program: the MS-TDS packets and tokens it reads and writes.
Namespace SqlServerStandIn

    ''' <summary>A column of a result set as sent in COLMETADATA.</summary>
    Public Class ColumnInfo
        ''' <summary>
        ''' TdsStream splits and joins packets, TokenWriter builds the response tokens that Session
        ''' sends through it, and TdsReader decodes login and RPC payloads, handling a small set of
        ''' column and parameter types.
        ''' </summary>
        Public Name As String
        Public Kind As String ' int, bigint, bit, decimal, datetime, nvarchar
        Public Precision As Integer = 38
        Public Scale As Integer = 0
        Public IsMax As Boolean
    End Class

    ''' <summary>Reads whole TDS messages (one or more packets) and writes responses split into packets.</summary>
    Public Class TdsStream
        Private ReadOnly _s As Stream
        Public PacketSize As Integer = 4096
        Public Spid As Integer

        Public Sub New(s As Stream, spid As Integer)
            _s = s
            Me.Spid = spid
        End Sub

        Private Function ReadExact(buf As Byte(), count As Integer) As Boolean
            Dim got = 0
            While got < count
                Dim n = _s.Read(buf, got, count - got)
                If n <= 0 Then Return False
                got += n
            End While
            Return True
        End Function

        ''' <summary>Returns Nothing when the client has gone.</summary>
        Public Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
            Dim ms As New MemoryStream()
            Dim first = True
            Dim header(7) As Byte
            Do
                If Not ReadExact(header, 8) Then Return Nothing
                Dim len = (CInt(header(2)) << 8) Or header(3)
                Dim body(len - 9) As Byte
                If len > 8 AndAlso Not ReadExact(body, len - 8) Then Return Nothing
                If first Then type = header(0) : status = header(1) : first = False
                ms.Write(body, 0, len - 8)
                If (header(1) And 1) <> 0 Then Exit Do
            Loop
            Return ms.ToArray()
        End Function

        Public Sub WriteMessage(type As Byte, data As Byte())
            Dim max = PacketSize - 8
            Dim pos = 0
            Dim id As Byte = 1
            Do
                Dim n = Math.Min(max, data.Length - pos)
                Dim last = pos + n >= data.Length
                Dim pkt(n + 7) As Byte
                pkt(0) = type
                pkt(1) = If(last, CByte(1), CByte(0))
                pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And &HFF)
                pkt(4) = CByte((Spid >> 8) And &HFF) : pkt(5) = CByte(Spid And &HFF)
                pkt(6) = id : id = CByte((id + 1) And &HFF)
                Buffer.BlockCopy(data, pos, pkt, 8, n)
                _s.Write(pkt, 0, pkt.Length)
                pos += n
                If last Then Exit Do
            Loop
            _s.Flush()
        End Sub
    End Class

    ''' <summary>Builds the token stream of one response.</summary>
    Public Class TokenWriter
        Public ReadOnly Buf As New MemoryStream()
        Private _lastDoneStatusPos As Long = -1
        Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34} ' SQL_Latin1_General_CP1_CI_AS

        Public Sub B(v As Integer)
            Buf.WriteByte(CByte(v And &HFF))
        End Sub
        Public Sub U16(v As Integer)
            B(v) : B(v >> 8)
        End Sub
        Public Sub I32(v As Integer)
            Buf.Write(BitConverter.GetBytes(v), 0, 4)
        End Sub
        Public Sub I64(v As Long)
            Buf.Write(BitConverter.GetBytes(v), 0, 8)
        End Sub
        Public Sub Bytes(b As Byte())
            Buf.Write(b, 0, b.Length)
        End Sub
        Public Sub BVarchar(s As String)
            B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
        End Sub
        Public Sub USVarchar(s As String)
            U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
        End Sub

        Private Sub WithLength(token As Integer, body As Action(Of TokenWriter))
            Dim inner As New TokenWriter()
            body(inner)
            B(token) : U16(CInt(inner.Buf.Length)) : Bytes(inner.Buf.ToArray())
        End Sub

        Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
            WithLength(&HE3, Sub(w)
                                 w.B(type) : w.BVarchar(newValue) : w.BVarchar(oldValue)
                             End Sub)
        End Sub

        Public Sub EnvCollation()
            WithLength(&HE3, Sub(w)
                                 w.B(7) : w.B(5) : w.Bytes(Collation) : w.B(0)
                             End Sub)
        End Sub

        Public Sub LoginAck()
            WithLength(&HAD, Sub(w)
                                 w.B(1) : w.Bytes({&H74, 0, 0, 4}) : w.BVarchar("Microsoft SQL Server")
                                 w.Bytes({16, 0, 3, &HE8})
                             End Sub)
        End Sub

        Public Sub ErrorToken(number As Integer, state As Integer, cls As Integer, message As String, Optional isInfo As Boolean = False)
            WithLength(If(isInfo, &HAB, &HAA), Sub(w)
                                                  w.I32(number) : w.B(state) : w.B(cls) : w.USVarchar(message)
                                                  ' The server name is fixed, the procedure name is
                                                  ' empty and the line number is always 1, whereas SQL
                                                  ' Server reports the real procedure and line.
                                                  w.BVarchar("SQLSTANDIN") : w.BVarchar("") : w.I32(1)
                                              End Sub)
        End Sub

        ''' <summary>token: &HFD DONE, &HFE DONEPROC, &HFF DONEINPROC. status: 1 more, 2 error, &H10 count, &H20 attention.</summary>
        Public Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
            B(token)
            _lastDoneStatusPos = Buf.Position
            U16(status) : U16(curCmd) : I64(count)
        End Sub

        ''' <summary>Clears the MORE bit of the last DONE written, making it the final one.</summary>
        Public Sub EndLastDone()
            If _lastDoneStatusPos < 0 Then Return
            Dim arr = Buf.GetBuffer()
            arr(CInt(_lastDoneStatusPos)) = CByte(arr(CInt(_lastDoneStatusPos)) And &HFE)
        End Sub

        Public Sub ReturnStatus(v As Integer)
            B(&H79) : I32(v)
        End Sub

        Public Sub ColMetadata(cols As List(Of ColumnInfo))
            B(&H81) : U16(cols.Count)
            For Each c In cols
                I32(0) ' user type
                U16(&H9) ' nullable, updatable unknown
                Select Case c.Kind
                    Case "int" : B(&H26) : B(4)
                    Case "bigint" : B(&H26) : B(8)
                    Case "bit" : B(&H68) : B(1)
                    Case "decimal" : B(&H6A) : B(17) : B(c.Precision) : B(c.Scale)
                    Case "datetime" : B(&H6F) : B(8)
                    Case Else
                        ' Every other kind goes out as nvarchar with one fixed collation, where
                        ' SQL Server sends each column's actual type and collation.
                        B(&HE7) : U16(If(c.IsMax, &HFFFF, 8000)) : Bytes(Collation)
                End Select
                BVarchar(If(c.Name, ""))
            Next
        End Sub

        Public Sub Row(cols As List(Of ColumnInfo), values As Object())
            B(&HD1)
            For i = 0 To cols.Count - 1
                Dim v = values(i)
                Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
                Dim c = cols(i)
                Select Case c.Kind
                    Case "int", "bigint"
                        If isNull Then B(0) : Continue For
                        Dim l = Convert.ToInt64(v)
                        Select Case c.Kind
                            Case "int" : B(4) : I32(CInt(l))
                            Case "bigint" : B(8) : I64(l)
                        End Select
                    Case "bit"
                        If isNull Then B(0) Else B(1) : B(If(CBool(v), 1, 0))
                    Case "decimal"
                        If isNull Then B(0) : Continue For
                        ' Decimals always go out with a 16-byte mantissa, while SQL Server sizes
                        ' it by precision, using 5, 9, 13 or 17 bytes.
                        Dim d = Math.Round(CDec(v), Math.Min(c.Scale, 28), MidpointRounding.AwayFromZero)
                        Dim unscaled = Numerics.BigInteger.Abs(New Numerics.BigInteger(d * CDec(Math.Pow(10, c.Scale))))
                        Dim mant(15) As Byte
                        Dim raw = unscaled.ToByteArray()
                        Array.Copy(raw, mant, Math.Min(16, raw.Length))
                        B(17) : B(If(d < 0, 0, 1)) : Bytes(mant)
                    Case "datetime"
                        If isNull Then B(0) : Continue For
                        Dim dt = CDate(v)
                        Dim days = CInt((dt.Date - New DateTime(1900, 1, 1)).TotalDays)
                        Dim ticks = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                        If ticks > 25919999 Then ticks = 25919999
                        B(8) : I32(days) : I32(CInt(ticks))
                    Case Else
                        If c.IsMax Then
                            If isNull Then I64(-1) : Continue For
                            Dim sb = Encoding.Unicode.GetBytes(CStr(v))
                            I64(sb.Length)
                            If sb.Length > 0 Then I32(sb.Length) : Bytes(sb)
                            I32(0)
                        Else
                            If isNull Then U16(&HFFFF) : Continue For
                            Dim sb = Encoding.Unicode.GetBytes(CStr(v))
                            U16(sb.Length) : Bytes(sb)
                        End If
                End Select
            Next
        End Sub
    End Class

    ''' <summary>Reads values from a request payload.</summary>
    Public Class TdsReader
        Public ReadOnly Data As Byte()
        Public Pos As Integer
        Public Sub New(d As Byte(), Optional p As Integer = 0)
            Data = d : Pos = p
        End Sub
        Public Function B() As Integer
            Pos += 1 : Return Data(Pos - 1)
        End Function
        Public Function U16() As Integer
            Pos += 2 : Return BitConverter.ToUInt16(Data, Pos - 2)
        End Function
        Public Function I32() As Integer
            Pos += 4 : Return BitConverter.ToInt32(Data, Pos - 4)
        End Function
        Public Function U32() As UInteger
            Pos += 4 : Return BitConverter.ToUInt32(Data, Pos - 4)
        End Function
        Public Function I64() As Long
            Pos += 8 : Return BitConverter.ToInt64(Data, Pos - 8)
        End Function
        Public Function Take(n As Integer) As Byte()
            Dim r(n - 1) As Byte
            Array.Copy(Data, Pos, r, 0, n) : Pos += n
            Return r
        End Function
        Public Function Chars(n As Integer) As String
            Dim s = Encoding.Unicode.GetString(Data, Pos, n * 2) : Pos += n * 2
            Return s
        End Function
        Public Function Plp() As Byte()
            Dim total = I64()
            If total = -1 Then Return Nothing
            Dim ms As New MemoryStream()
            Do
                Dim n = I32()
                If n = 0 Then Exit Do
                ms.Write(Data, Pos, n) : Pos += n
            Loop
            Return ms.ToArray()
        End Function

        ''' <summary>Reads a TYPE_INFO and then the value of an RPC parameter; kind tells "string" for text values.</summary>
        Public Function TypedValue(ByRef kind As String) As Object
            Dim t = B()
            kind = "number"
            Select Case t
                Case &H26, &H68, &H6F ' int, bit, datetime
                    Dim maxLen = B()
                    Dim len = B()
                    If len = 0 Then Return DBNull.Value
                    Select Case t
                        Case &H26
                            If len = 4 Then Return CLng(I32())
                            Return I64()
                        Case &H68 : Return CLng(If(B() <> 0, 1, 0))
                        Case Else
                            kind = "date"
                            Dim days = I32() : Dim ticks = U32()
                            Return New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3))
                    End Select
                Case &H6A, &H6C ' decimal / numeric
                    B() : B() : Dim scale = B()
                    Dim len = B()
                    If len = 0 Then Return DBNull.Value
                    Dim sign = B()
                    Dim mant = Take(len - 1)
                    Dim big As New Numerics.BigInteger(mant.Concat({CByte(0)}).ToArray())
                    Dim d = CDec(big) / CDec(Numerics.BigInteger.Pow(10, scale))
                    Return If(sign = 0, -d, d)
                Case &HE7 ' nvarchar
                    Dim maxLen = U16()
                    Take(5)
                    Dim raw As Byte()
                    If maxLen = &HFFFF Then
                        raw = Plp()
                    Else
                        Dim len = U16()
                        raw = If(len = &HFFFF, Nothing, Take(len))
                    End If
                    kind = "string"
                    If raw Is Nothing Then Return DBNull.Value
                    Return Encoding.Unicode.GetString(raw)
                Case Else
                    ' Parameter types such as float, varchar, varbinary, datetime2 or
                    ' uniqueidentifier end here, though SQL Server accepts them.
                    Throw New NotSupportedException("parameter type 0x" & t.ToString("X2"))
            End Select
        End Function
    End Class

End Namespace
