''' <summary>
''' Runs the updater end to end against the stub server while a sleeping process named mjotter
''' stands in for the program, and expects it to stop that process, fail on the 403 licence reply
''' and leave no target files.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartClosesMjotterAndEndsAtTheLicenceRefusal()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(dir)
        IO.File.WriteAllText(IO.Path.Combine(dir, "update.exe"), "update")
        Dim exe As String = IO.Path.Combine(dir, "mjotter.exe"), licence As String = IO.Path.Combine(dir, "mjotter.lic")
        ' Sleep under the name mjotter is the live process the updater must close, and 60 seconds
        ' outlasts the 5-second wait below.
        IO.File.Copy("/bin/sleep", IO.Path.Combine(dir, "mjotter"))
        Dim mjotter As Process = Process.Start(IO.Path.Combine(dir, "mjotter"), "60")
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        ' Binding port 0 makes the OS pick a free port, which is then released for the server to
        ' take.
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        Dim server As Process = Process.Start(New ProcessStartInfo("mono",
            String.Format("""{0}"" {1} ""{2}""", IO.Path.Combine(here, "RestServer.exe"), port, dir)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' The server prints its line only after the listener starts, so this read waits until
            ' requests can be served.
            server.StandardOutput.ReadLine()
            Using run As Process = Process.Start(New ProcessStartInfo("mono",
                String.Format("""{0}"" http://127.0.0.1:{1}/update.exe ""{2}"" http://127.0.0.1:{1}/licence ""{3}""",
                              IO.Path.Combine(here, "MusicJotterUpdater.exe"), port, exe, licence)) With {.UseShellExecute = False, .RedirectStandardError = True})
                ' Draining standard error before WaitForExit keeps a full pipe from blocking the
                ' updater.
                Dim output As String = run.StandardError.ReadToEnd()
                run.WaitForExit()
                Assert.NotEqual(0, run.ExitCode)
                Assert.Contains("(403) Forbidden", output)
            End Using
            Assert.True(mjotter.WaitForExit(5000))
            Assert.False(IO.File.Exists(licence))
            Assert.False(IO.File.Exists(exe))
        Finally
            server.Kill()
            If Not mjotter.HasExited Then mjotter.Kill()
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

End Class
