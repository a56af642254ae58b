''' <summary>
''' Draws and shows the custom progress controls, then checks pixels and timing against numbers
''' worked out from their settings.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub MyProgressBarFillsInProportionToValue()
        ' Value 150 is a quarter of the way from Minimum 100 to Maximum 300, so the fill should
        ' cover 50 of the 200 pixels: pixel 45 must be the fore colour and pixel 55 the back
        ' colour.
        Using form As New Form, bar As New MyProgressBar With {.Size = New Size(200, 20),
                .Maximum = 300, .Minimum = 100, .Value = 150, .ForeColor = Color.Blue, .BackColor = Color.White}
            form.Controls.Add(bar)
            Using bitmap As New Bitmap(200, 20)
                bar.DrawToBitmap(bitmap, New Rectangle(0, 0, 200, 20))
                Assert.Equal(Color.Blue.ToArgb(), bitmap.GetPixel(45, 10).ToArgb())
                Assert.Equal(Color.White.ToArgb(), bitmap.GetPixel(55, 10).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub FormMessageClosesOnceItsTimerHasFilledTheBar()
        Using message As New FormMessage
            Dim watch As Stopwatch = Stopwatch.StartNew()
            message.ShowDialog()
            Assert.True(watch.ElapsedMilliseconds >= 250 * 20)
            Assert.Equal(250, CType(message.Controls("MyProgressBar1"), MyProgressBar).Value)
        End Using
    End Sub

End Class
