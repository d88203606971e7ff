Public Class PlotTests

    ''' <summary>Plots x = 0..4 against the given y values, axes fitted, in a 500 x 300 box: the plot area
    ''' runs from 50 to 450 across and from 30 to 270 down.</summary>
    Private Shared Function Plotted(ByVal type As Byte, ByVal y As Single(), ByVal box As PictureBox, ByRef a As plot.aPlotRec) As Bitmap
        Dim image As New Bitmap(500, 300)
        plot.paper = Graphics.FromImage(image)
        box.Size = New Size(500, 300)
        a.N = y.Length - 1
        a.akolom = 1
        a.xkolom = 0
        a.ykolom = 1
        a.aType = type
        a.AutoY = True
        ReDim a.XYZ(a.N, 1), a.XYZmin(1), a.XYZmax(1)
        For i = 0 To a.N
            a.XYZ(i, 0) = i
            a.XYZ(i, 1) = y(i)
        Next
        plot.MinMax(a)
        plot.tekengrafiek(box, a)
        Return image
    End Function

    <Fact>
    Public Sub BarsStandOnZeroAndDrawPuntGoesOnInThePlotArea()
        Dim a As New plot.aPlotRec
        Using box As New PictureBox, bars = Plotted(2, {1, -1, 1, -1, 1}, box, a)
            ' The bar of x = 1 (150 across) hangs from the zero line (150 down) to -1 (270 down).
            Assert.Equal(Color.Yellow.ToArgb(), bars.GetPixel(150, 200).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), bars.GetPixel(150, 100).ToArgb())
        End Using
        Using box As New PictureBox, lines = Plotted(3, {1, -1, 1, -1, 1}, box, a)
            ' From the last point (4, 1) at the top right corner down to (4, -1) at the bottom right.
            Dim x As Double = 4, y As Double = -1, unused As Double
            plot.DrawPunt(box, a, x, y, unused, unused, unused)
            Assert.Equal(Color.Yellow.ToArgb(), lines.GetPixel(450, 150).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub FlatDataDrawsItsAxes()
        Dim a As New plot.aPlotRec
        Using box As New PictureBox, flat = Plotted(0, {2, 2, 2}, box, a)
            Assert.Equal(Color.Black.ToArgb(), flat.GetPixel(100, 100).ToArgb())
        End Using
    End Sub

End Class
