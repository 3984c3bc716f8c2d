Imports System.IO
Imports System.Text

''' <summary>
''' Runs the plug-in as its users do: the SQL Server stand-in on a free port, the installer's registry
''' key and the updater's run (once per test run), then the AutoCAD host with ZKADA.dll, fed typed lines.
''' Each run gets the test's own HOME, so the plug-in's trial and settings stay out of the user's registry.
''' </summary>
Public Module Host
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "zkada-tests-" & Process.GetCurrentProcess().Id)
    Private ReadOnly started As New Lazy(Of Process)(AddressOf Install)
    Private database As String

    ''' <summary>Starts the host, types the lines and QUIT, and returns what the host printed.</summary>
    Public Function Run(ParamArray lines As String()) As String
        Dim unused = started.Value
        Return Start("AcadHost.exe", Path.Combine(Folder, "ZKADA.dll"), String.Join(vbLf, lines) & vbLf & "QUIT" & vbLf)
    End Function

    ''' <summary>As Run, with the host started on a drawing file (the plug-in starts in that drawing).</summary>
    Public Function RunOn(drawing As String, ParamArray lines As String()) As String
        Dim unused = started.Value
        Return Start("AcadHost.exe", Path.Combine(Folder, "ZKADA.dll") & " " & Quote(drawing), String.Join(vbLf, lines) & vbLf & "QUIT" & vbLf)
    End Function

    ''' <summary>
    ''' Points the plug-in's setting in this process at the stand-in, as the host's .config does for the
    ''' host, and returns the connection string that Initialize makes of it.
    ''' </summary>
    Public Function UseDatabase() As String
        Dim unused = started.Value
        ZKADA.My.MySettings.Default("ZKada_DbConnectionString") = database
        Return database
    End Function

    ''' <summary>Runs the updater again, as the installer does on an update.</summary>
    Public Sub RunUpdater()
        Dim unused = started.Value
        Start("App.exe", "", "")
    End Sub

    ''' <summary>A file in the test's own temporary folder (made after the install, which empties it).</summary>
    Public Function TempFile(name As String) As String
        Dim unused = started.Value
        Directory.CreateDirectory(Home)

        Return Path.Combine(Home, name)
    End Function

    Private Function Install() As Process
        Dim root = Path.GetFullPath(Path.Combine(Folder, "..", "..", "..", "..", ".."))
        Dim db = Path.Combine(Folder, "ZKada_DB2.mdf")
        If Directory.Exists(Home) Then Directory.Delete(Home, True)
        File.Delete(db)
        Dim info As New ProcessStartInfo("dotnet", String.Join(" ", Quote(Path.Combine(root, "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll")),
                                         "0 --schema", Quote(Path.Combine(Folder, "ZKada_DB2.sql")), "--create", Quote(db))) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        Dim server = Process.Start(info)
        Dim listening = server.StandardOutput.ReadLine()
        If listening Is Nothing OrElse Not listening.StartsWith("listening on") Then Throw New InvalidOperationException("The SQL Server stand-in did not start: " & listening)
        Dim port = listening.Split(":"c).Last()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                           If Not server.HasExited Then server.Kill()
                                                           Directory.Delete(Home, True)
                                                       End Sub
        Dim setting = "Data Source=127.0.0.1," & port & ";AttachDbFilename=ZKada_DB2.mdf;User ID=zkada;Password=zkada;Connect Timeout=30"
        database = setting.Replace("ZKada_DB2.mdf", db)
        For Each exe In {"AcadHost.exe", "App.exe"}
            File.WriteAllText(Path.Combine(Folder, exe & ".config"),
                "<?xml version=""1.0"" encoding=""utf-8""?><configuration><configSections><sectionGroup name=""applicationSettings"" type=""System.Configuration.ApplicationSettingsGroup, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"">" &
                "<section name=""ZKADA.My.MySettings"" type=""System.Configuration.ClientSettingsSection, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"" /></sectionGroup></configSections>" &
                "<applicationSettings><ZKADA.My.MySettings><setting name=""ZKada_DbConnectionString"" serializeAs=""String""><value>" & setting & "</value></setting></ZKADA.My.MySettings></applicationSettings></configuration>")
        Next
        ' The installer's key: the plug-in's folder, read by the updater.
        Dim key = Path.Combine(Home, ".mono", "registry", "CurrentUser", "software", "fentatortelvoria", "zkada")
        Directory.CreateDirectory(key)
        File.WriteAllText(Path.Combine(key, "values.xml"), "<values><value name=""AcadInstalled"" type=""string"">True</value><value name=""AcadPluginInstallDir"" type=""string"">" &
                          Folder.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar & "</value></values>")
        Start("App.exe", "", "")
        Return server
    End Function

    Private Function Start(exe As String, arguments As String, input As String) As String
        Dim info As New ProcessStartInfo("mono", Quote(Path.Combine(Folder, exe)) & " " & arguments) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True,
            .WorkingDirectory = Home, .StandardOutputEncoding = Encoding.UTF8}
        Directory.CreateDirectory(Home)
        info.EnvironmentVariables("HOME") = Home
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(info)
            Dim output = p.StandardOutput.ReadToEndAsync()
            Dim errors = p.StandardError.ReadToEndAsync()
            p.StandardInput.Write(input)
            p.StandardInput.Close()
            If Not p.WaitForExit(120000) Then p.Kill() : Throw New TimeoutException(exe & " did not end:" & vbLf & output.Result)
            Return output.Result & errors.Result
        End Using
    End Function

    Private Function Quote(s As String) As String
        Return """" & s & """"
    End Function
End Module
