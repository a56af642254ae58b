''' <summary>
''' Downloads two files named by the Program module's fields and shows the progress of the second
''' download before the application closes. The constructor first shows FormMessage as a modal
''' dialog. It then fetches the license file synchronously and finally starts the updater download
''' asynchronously. The WebClient events then update the bar and end the application.
''' </summary>
Public Class FormMain

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim client As New Net.WebClient
        AddHandler client.DownloadProgressChanged,
            AddressOf client_ProgressChanged

        AddHandler client.DownloadFileCompleted,
            AddressOf client_DownloadCompleted

        ' initialise and show form message
        Dim FormMessage As New FormMessage
        FormMessage.ShowDialog()

        ' download from rest server
        client.DownloadFile(New Uri(restLicenseUrl),
                                  mjLicense)

        client.DownloadFileAsync(New Uri(restUpdaterUrl),
                                  mjExe)

    End Sub

    Private Sub client_ProgressChanged(ByVal sender As Object,
    ByVal e As System.Net.DownloadProgressChangedEventArgs)
        Dim bytesIn As Double = e.BytesReceived
        Dim totalBytes As Double = e.TotalBytesToReceive
        ' When the size is unknown, TotalBytesToReceive is zero or less, so the bar is left as it
        ' is; for example, 512 of 2048 bytes sets it to 25.
        Dim percentage As Double = bytesIn / totalBytes * 100
        If totalBytes > 0 Then MyProgressBar1.Value = CInt(Math.Truncate(percentage))
    End Sub


    Private Sub client_DownloadCompleted(ByVal sender As Object,
                                          e As System.ComponentModel.AsyncCompletedEventArgs)
        ' The application exits whether or not the download succeeded; a failure also shows its
        ' message and sets exit code 1.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, Text)
            Environment.ExitCode = 1
        End If
        Application.Exit()
    End Sub
    Private Sub FormMain_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Black, ButtonBorderStyle.Solid)
    End Sub

End Class
