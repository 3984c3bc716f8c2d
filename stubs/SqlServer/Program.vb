' Stands in for SQL Server LocalDB: a console server that speaks TDS 7.4 on 127.0.0.1 at the port given
' on its command line and keeps each database (the file AttachDbFilename names) as a SQLite file.
' Usage: dotnet SqlServer.dll <port> [--schema <script that builds a database file that does not exist>]
'        [--create <database file to build now, as an installer places it>]
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program

    ''' <summary>The schema-and-data script for new database files (Nothing: a new file starts empty).</summary>
    Friend SchemaScript As String

    Function Main(args As String()) As Integer
        If args.Length < 1 OrElse Not Integer.TryParse(args(0), Nothing) Then
            Console.Error.WriteLine("usage: SqlServer <port> [--schema <script>] [--create <database file>]")
            Return 2
        End If
        For i = 1 To args.Length - 2
            If args(i) = "--schema" Then SchemaScript = IO.Path.GetFullPath(args(i + 1))
        Next
        For i = 1 To args.Length - 2
            If args(i) = "--create" Then SqliteDatabase.Open(args(i + 1)).Dispose()
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Dim acceptor As New Thread(Sub() AcceptLoop(listener)) With {.IsBackground = True}
        acceptor.Start()
        Console.WriteLine("listening on 127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
        ' Ends when standard input ends (the starter went away); an input of /dev/null means "run until killed".
        If IO.File.ResolveLinkTarget("/proc/self/fd/0", False)?.FullName = "/dev/null" Then Thread.Sleep(Timeout.Infinite)
        Do While Console.In.ReadLine() IsNot Nothing
        Loop
        listener.Stop()
        Return 0
    End Function

    Private Sub AcceptLoop(listener As TcpListener)
        Try
            Do
                Dim client = listener.AcceptTcpClient()
                Dim session As New TdsSession(client)
                Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
                t.Start()
            Loop
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

End Module
