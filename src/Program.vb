''' <summary>
''' Asks each running process named mjotter to close its main window. It then stores four required
''' command-line arguments in fields that FormMain reads: the updater URL, its download path, the
''' license URL and the license path. Finally it runs FormMain.
''' </summary>
Module Program

    Public restUpdaterUrl, mjExe, restLicenseUrl, mjLicense As String

    <STAThread()>
    Sub Main(cmdArgs As String())
        ' get list of processes
        Dim processes() As Process = Process.GetProcessesByName("mjotter")
        For i = 0 To processes.Count - 1
            processes(i).CloseMainWindow()
        Next

        restUpdaterUrl = cmdArgs(0)
        mjExe = cmdArgs(1)
        restLicenseUrl = cmdArgs(2)
        mjLicense = cmdArgs(3)

        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New FormMain())
    End Sub

End Module
