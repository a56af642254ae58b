''' <summary>
''' Draws the progress bar itself once UserPaint is set. OnPaint fills the background, then draws a
''' foreground strip whose width is the value's fraction of the Minimum to Maximum range, and
''' centres the rounded percentage in the parent's font. For example, Value 30 in a range of 0 to
''' 120 gives a quarter-width bar labelled 25%.
''' </summary>
Public Class MyProgressBar : Inherits ProgressBar
    Public Sub New()
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    End Sub
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim rect As Rectangle = ClientRectangle
        Dim g As Graphics = e.Graphics
        Dim diff As Integer = Maximum - Minimum
        Dim percent As Double = (Value - Minimum) / diff
        Dim barWidth As Double = percent * rect.Width
        Dim percentText As String = String.Format("{0:0%}", percent)
        Dim sz As SizeF = g.MeasureString(percentText, Parent.Font)
        Dim x As Single = (rect.Width - sz.Width) / 2.0F
        Dim y As Single = (rect.Height - sz.Height) / 2.0F

        Using b1 As New SolidBrush(BackColor), b2 As New SolidBrush(ForeColor)
            g.FillRectangle(b1, rect)
            g.FillRectangle(b2, New RectangleF(0, 0, CSng(barWidth), rect.Height))
            g.DrawString(percentText, Parent.Font, Brushes.Black, x, y)

            ControlPaint.DrawBorder(g, rect, Color.Black, ButtonBorderStyle.Solid)
        End Using
    End Sub
End Class
