Public Class FormMessage
    ' create a new Timer
    Dim t As New Timer
    ' we'll use 250 steps
    Const max As Integer = 250
    ' we'll use 20 milliseconds Interval
    Const interval As Integer = 20

    Public Sub New()

        ' forms designer
        InitializeComponent()

        ' enable my timer
        AddHandler t.Tick,
            AddressOf Timer1_Tick

        t.Enabled = True
        t.Interval = interval
        ' initialize our ProgressBar1 with min and max values
        Me.MyProgressBar1.Value = 0
        Me.MyProgressBar1.Maximum = max

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' increments the progressbar value by one at each tick
        Me.MyProgressBar1.Value += 1
        ' Once the count is reached, disable the timer
        If Me.MyProgressBar1.Value >= max Then
            t.Enabled = False
            Me.Close()
        End If
    End Sub

    Private Sub FormMessage_Paint(sender As Object, e As PaintEventArgs) _
        Handles Me.Paint
        ControlPaint.DrawBorder(e.Graphics, ClientRectangle, _
                  Color.Black, ButtonBorderStyle.Solid)
    End Sub
End Class
