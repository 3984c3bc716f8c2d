' Stands in for SQL Server LocalDB: one client connection speaking TDS 7.4 (PRELOGIN, LOGIN7, SQL batch,
' RPC sp_executesql, ATTENTION), the way System.Data.SqlClient talks to the server.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Friend Class TdsSession

    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private packetSize As Integer = 4096
    Private db As SqliteDatabase

    ''' <summary>The server's default collation, SQL_Latin1_General_CP1_CI_AS.</summary>
    Friend Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Sub New(client As TcpClient)
        Me.client = client
        client.NoDelay = True
        stream = client.GetStream()
    End Sub

    Sub Run()
        Try
            Do
                Dim type As Byte
                Dim msg = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Send(Prelogin())
                    Case &H10 : If Not Login(msg) Then Exit Do
                    Case &H1 : Send(Reply(Function() Batch(msg)))
                    Case &H3 : Send(Reply(Function() Rpc(msg)))
                    Case &H6 : Send(New TdsWriter().Done(&HFD, &H20, 0, 0))
                    Case Else
                        Dim w As New TdsWriter()
                        w.ErrorToken(40000, $"Request type {type} is not supported by this server.")
                        Send(w.Done(&HFD, &H2, 0, 0))
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session: " & ex.ToString())
        Finally
            db?.Dispose()
            client.Close()
        End Try
    End Sub

    ''' <summary>Reads one message (all its packets up to end-of-message); Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not ReadFull(header, 8) Then Return Nothing
            type = header(0)
            Dim length = (CInt(header(2)) << 8) Or header(3)
            Dim data(length - 9) As Byte
            If Not ReadFull(data, length - 8) Then Return Nothing
            body.Write(data, 0, data.Length)
            ' Status bit 1 ends the message; RESETCONNECTION (8, 16) needs nothing here: a session keeps no state.
            If (header(1) And 1) <> 0 Then Return body.ToArray()
        Loop
    End Function

    Private Function ReadFull(buffer As Byte(), count As Integer) As Boolean
        Dim got = 0
        Do While got < count
            Dim n = stream.Read(buffer, got, count - got)
            If n = 0 Then Return False
            got += n
        Loop
        Return True
    End Function

    ''' <summary>Sends a tabular-result message in packets of the negotiated size.</summary>
    Private Sub Send(w As TdsWriter)
        Dim data = w.ToArray()
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim packet(n + 7) As Byte
            packet(0) = 4
            packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte((n + 8) >> 8)
            packet(3) = CByte((n + 8) And &HFF)
            packet(5) = 1
            packet(6) = CByte(id And &HFF)
            Buffer.BlockCopy(data, pos, packet, 8, n)
            stream.Write(packet, 0, packet.Length)
            pos += n
            id += 1
            If last Then Exit Do
        Loop
    End Sub

    ''' <summary>PRELOGIN answer: version, encryption not supported, no instance, no MARS.</summary>
    Private Function Prelogin() As TdsWriter
        Dim options = {(0, New Byte() {13, 0, &HF, &HA1, 0, 0}), (1, New Byte() {2}), (2, New Byte() {0}), (4, New Byte() {0})}
        Dim w As New TdsWriter()
        Dim offset = options.Length * 5 + 1
        For Each o In options
            w.U8(o.Item1) : w.U16BE(offset) : w.U16BE(o.Item2.Length)
            offset += o.Item2.Length
        Next
        w.U8(&HFF)
        For Each o In options
            w.Bytes(o.Item2)
        Next
        Return w
    End Function

    ''' <summary>LOGIN7: any SQL login is accepted; the database is the AttachDbFilename file, else the Initial Catalog.</summary>
    Private Function Login(msg As Byte()) As Boolean
        Dim requested = BitConverter.ToInt32(msg, 8)
        Dim field = Function(at As Integer) As String
                        Dim ib = BitConverter.ToUInt16(msg, at), cch = BitConverter.ToUInt16(msg, at + 2)
                        Return Encoding.Unicode.GetString(msg, ib, cch * 2)
                    End Function
        Dim database = field(68), attach = field(82)
        Dim path = If(attach <> "", attach, database)
        Dim w As New TdsWriter()
        Try
            If path = "" Then Throw New InvalidOperationException("No database named: give AttachDbFilename (or Initial Catalog) in the connection string.")
            db = SqliteDatabase.Open(path)
        Catch ex As Exception
            ' 18456 (login failed) rather than 4060: the client gives up at once instead of retrying until its timeout.
            w.ErrorToken(18456, $"Cannot open database ""{path}"" requested by the login. {ex.Message} Login failed.", 14)
            Send(w.Done(&HFD, &H2, 0, 0))
            Return False
        End Try
        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        w.EnvChange(1, db.Name, "")
        w.EnvChangeBytes(7, Collation, Array.Empty(Of Byte)())
        w.LoginAck()
        w.EnvChange(4, packetSize.ToString(), "4096")
        Send(w.Done(&HFD, 0, 0, 0))
        Return True
    End Function

    ''' <summary>A request that could not be served (a value this server cannot convert) fails as an error, not a lost connection.</summary>
    Private Shared Function Reply(make As Func(Of TdsWriter)) As TdsWriter
        Try
            Return make()
        Catch ex As Exception
            Dim w As New TdsWriter()
            w.ErrorToken(50000, ex.Message)
            Return w.Done(&HFD, &H2, 0, 0)
        End Try
    End Function

    ''' <summary>SQL batch: ALL_HEADERS, then the statement text.</summary>
    Private Function Batch(msg As Byte()) As TdsWriter
        Dim headers = BitConverter.ToInt32(msg, 0)
        Dim sql = Encoding.Unicode.GetString(msg, headers, msg.Length - headers)
        Dim w As New TdsWriter()
        WriteResults(w, db.Execute(sql, Nothing), &HFD)
        Return w
    End Function

    ''' <summary>RPC: only sp_executesql (statement, declarations, then the typed parameters).</summary>
    Private Function Rpc(msg As Byte()) As TdsWriter
        Dim r As New TdsReader(msg)
        r.Position = BitConverter.ToInt32(msg, 0)
        Dim nameLen = r.U16()
        Dim proc = If(nameLen = &HFFFF, If(r.U16() = 10, "sp_executesql", "?"), r.Chars(nameLen))
        r.U16()
        Dim w As New TdsWriter()
        If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            w.ErrorToken(2812, $"Could not find stored procedure '{proc}'.")
            Return w.Done(&HFE, &H2, 0, 0)
        End If
        Dim values As New List(Of Object)
        Dim parameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Do While r.Position < msg.Length
            Dim name = r.Chars(r.U8())
            r.U8()
            Dim value = r.ParamValue()
            values.Add(value)
            If values.Count > 2 Then parameters(name) = value
        Loop
        Dim results = db.Execute(CStr(values(0)), parameters)
        WriteResults(w, results, &HFF)
        w.U8(&H79) : w.I32(0)
        Return w.Done(&HFE, If(results.Count > 0 AndAlso results.Last().ErrorNumber <> 0, &H2, 0), 0, 0)
    End Function

    ''' <summary>Each statement's rows and its DONE (or DONEINPROC); an error ends the list.</summary>
    Private Shared Sub WriteResults(w As TdsWriter, results As List(Of StatementResult), doneToken As Byte)
        For i = 0 To results.Count - 1
            Dim res = results(i)
            Dim more = doneToken = &HFF OrElse i < results.Count - 1
            If res.ErrorNumber <> 0 Then
                w.ErrorToken(res.ErrorNumber, res.ErrorMessage)
                w.Done(doneToken, &H2 Or If(more, 1, 0), res.Command, 0)
                Continue For
            End If
            If res.Columns IsNot Nothing Then w.Rows(res.Columns, res.Rows)
            w.Done(doneToken, If(more, 1, 0) Or If(res.HasCount, &H10, 0), res.Command, res.Count)
        Next
        If results.Count = 0 AndAlso doneToken = &HFD Then w.Done(&HFD, 0, 0, 0)
    End Sub

End Class
