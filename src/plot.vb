''' <summary>
''' Draws an x–y plot of the data in an aPlotRec onto the shared Graphics object paper, which must
''' be set before any drawing call. MinMax fills the per-column ranges when AutoY is on.
''' tekengrafiek clears the box, draws a centred black plot area with labelled grid lines, then maps
''' each data row to pixels and draws according to aType. It leaves the plot-area size in nb and nh
''' and the last point in oudx and oudy. DrawPunt needs those values, so it only places points
''' correctly after tekengrafiek has run.
''' </summary>
Module plot
''' <summary>
''' XYZ is indexed (row, column) and rows 0 to N are read. xkolom and ykolom pick the plotted
''' columns, and XYZmin and XYZmax hold one range per column index.
''' </summary>
Public Structure aPlotRec
    Public bestandnaam As String
    Public titel As String
    Public changed As Boolean
    Public funkoxr As Integer
    Public funktieString() As Array
    Public dat As Boolean
    Public aType As Byte
    Public aUnits As Byte
    Public N As Integer 'aantal punten
    Public XYZ(,) As Single
    Public akolom As Byte
    Public xkolom, ykolom As Byte
    Public AutoX, AutoY As Boolean
    Public XYZmin() As Single
    Public XYZmax() As Single
    Public aRaster As Boolean
    Public aLijndikte As Integer
    Public aLijnkleur As Integer
    Public aFormkleur As Integer
End Structure
''' <summary>
''' The pen, brush and font are shared by every drawing routine, and each routine sets the colours
''' it needs before drawing.
''' </summary>
Public myPen As New System.Drawing.Pen(Color.Black)
Public mybrush As New System.Drawing.SolidBrush(Color.Gray)
Public myfont As New System.Drawing.Font("Arial", 8)
Public f As aPlotRec
''' <summary>
''' Pixel width and height of the plot area, written by tekengrafiek and read again by DrawPunt.
''' </summary>
Public nb As Integer, nh As Integer
''' <summary>
''' Pixel position of the last drawn point, where the next line segment starts.
''' </summary>
Public oudx, oudy As Integer
Public paper As Graphics


Public uitvoer As Integer

''' <summary>
''' XYZmin and XYZmax must already be sized to hold indices xkolom and ykolom (0 and 1). Because
''' AutoY is set, MinMax then replaces these zeros with data ranges for columns 0 to akolom.
''' </summary>
Public Sub vulfunktie(ByRef a As aPlotRec)
    a.titel = "sin(x)"
    a.xkolom = 0
    a.ykolom = 1
    a.changed = False
    a.aLijnkleur = 1
    a.AutoX = True
    a.AutoY = True
    a.aFormkleur = 1
    a.aLijndikte = 1
    a.aLijnkleur = 1
    a.aRaster = True
    a.aType = 0
    a.aUnits = 0
    a.funkoxr = 1
    a.XYZmin(a.xkolom) = 0
    a.XYZmax(a.xkolom) = 0
    a.XYZmin(a.ykolom) = 0
    a.XYZmax(a.ykolom) = 0
    MinMax(a)
End Sub
''' <summary>
''' Both scans do nothing unless AutoY is set, so with AutoY off the stored ranges stay as they are.
''' </summary>
Public Sub MinMax(ByRef a As aPlotRec)
    MinXYZ(a)
    MaxXYZ(a)
End Sub
''' <summary>
''' Paints the whole picture box WhiteSmoke; the record argument is not read.
''' </summary>
Public Sub clearGrafiek(ByVal pic As PictureBox, ByRef a As aPlotRec)
    mybrush.Color = Color.WhiteSmoke
    paper.FillRectangle(mybrush, 0, 0, pic.Width, pic.Height)
End Sub
Public Sub tekengrafiek(ByVal pic As PictureBox, ByRef a As aPlotRec)
    clearGrafiek(pic, f)

    ' For a 500 by 300 box this gives nb 400 and nh 240. The area then starts at nleft 50 and ntop
    ' 30.
    nb = 0.8 * pic.Width
    nh = 0.8 * pic.Height

    Dim nleft As Integer = (pic.Width - nb) / 2
    Dim ntop As Integer = (pic.Height - nh) / 2
    mybrush.Color = Color.Black
    myPen.Color = Color.DarkGreen
    paper.FillRectangle(mybrush, nleft, ntop, nb, nh)

    ' The first segment of a line plot starts from the plot area's top-left corner.
    oudx = nleft
    oudy = ntop

    mybrush.Color = Color.Blue
    myPen.Color = Color.DarkGreen
    Dim teker, nwaarde, nbasis As Integer
    Dim dwaarde, dwaarde2, csecaantal As Double
    'assenrooster
     teker = 0
    Dim label As String
    Dim joteker As Double = 0
    Dim jdwaarde As Integer = 0
    'vertical scale
     For jdwaarde = 0 To 5
        If jdwaarde <= 5 Then
            label = Format(a.XYZmax(a.ykolom) + joteker, "0.0")
            paper.DrawString(label, myfont, mybrush, 5, ntop + teker)
        End If
        paper.DrawLine(myPen, nleft, ntop + teker, nb + nleft, ntop + teker)
        joteker += (a.XYZmin(a.ykolom) - a.XYZmax(a.ykolom)) / 5
        teker += nh / 5
    Next
    'horizontal scale
    mybrush.Color = Color.Blue
    myPen.Color = Color.DarkGreen
     teker = 0
     joteker = 0
     ' Draws seven vertical lines nb/6 apart. Because joteker accumulates (min − max)/6, which is
     ' negative, the labels rise from x min to x max; for 0 to 360 they read 0, 60, …, 360.
     For jdwaarde = 0 To 6
        label = Format(a.XYZmin(a.xkolom) - joteker, "0")
        paper.DrawString(label, myfont, mybrush, nleft + teker, nh + 30)
        paper.DrawLine(myPen, nleft + teker, ntop, nleft + teker, nh + ntop)
        joteker += (a.XYZmin(a.xkolom) - a.XYZmax(a.xkolom)) / 6
        teker += nb / 6
    Next

    ' Skips the data when the x or y range is zero or negative, which would otherwise divide by zero.
    If (a.XYZmax(a.xkolom) - a.XYZmin(a.xkolom)) > 0 And (a.XYZmax(a.ykolom) - a.XYZmin(a.ykolom)) > 0 Then
        dwaarde = nb / (a.XYZmax(a.xkolom) - a.XYZmin(a.xkolom))
        csecaantal = (a.XYZmax(a.xkolom) - a.XYZmin(a.xkolom)) / ((a.N))
        ' Reads rows 0 to N inclusive, so XYZ needs N + 1 rows.
        For jdwaarde = 0 To a.N
            dwaarde2 = a.XYZ(jdwaarde, a.xkolom)
            ' Values outside the stored range are clamped, so such points sit on the plot area's
            ' edge.
            If dwaarde2 < a.XYZmin(a.xkolom) Then dwaarde2 = a.XYZmin(a.xkolom)
            If dwaarde2 > a.XYZmax(a.xkolom) Then dwaarde2 = a.XYZmax(a.xkolom)
            dwaarde = a.XYZ(jdwaarde, a.ykolom)
            If dwaarde < a.XYZmin(a.ykolom) Then dwaarde = a.XYZmin(a.ykolom)
            If dwaarde > a.XYZmax(a.ykolom) Then dwaarde = a.XYZmax(a.ykolom)
            ' x maps linearly from nleft to nleft + nb. y is flipped because pixel y grows
            ' downward: with y range -1 to 1, nh 240 and ntop 30, the value 0.5 lands at 270 − 180
            ' = 90.
            nwaarde = nleft + Math.Round(nb / (a.XYZmax(a.xkolom) - a.XYZmin(a.xkolom)) * (dwaarde2 - a.XYZmin(a.xkolom)))
            teker = nh + ntop - Math.Round(nh / (a.XYZmax(a.ykolom) - a.XYZmin(a.ykolom)) * (dwaarde - a.XYZmin(a.ykolom)))

            ' Line plot: a gold segment from the previous point to this one.
            If a.aType = 0 Then
                myPen.Color = Color.Gold
                mybrush.Color = Color.Blue
                paper.DrawLine(myPen, oudx, oudy, nwaarde, teker)
            End If
            If a.aType = 1 Then
            End If
            ' Bar plot: a yellow vertical line from the base line to the point. With y range -1 to
            ' 1, nh 240 and ntop 30, the base sits at 270 − 120 = 150.
            If a.aType = 2 Then
                myPen.Color = Color.Yellow
                mybrush.Color = Color.Blue
                ' Bars stand on the line of value 0, or on the nearest edge when 0 is off the axis.
                nbasis = nh + ntop - Math.Round(nh / (a.XYZmax(a.ykolom) - a.XYZmin(a.ykolom)) * (Math.Min(Math.Max(0, a.XYZmin(a.ykolom)), a.XYZmax(a.ykolom)) - a.XYZmin(a.ykolom)))
                paper.DrawLine(myPen, nwaarde, nbasis, nwaarde, teker)
            End If
            If a.aType = 3 Then
                ' Uses whatever colour the pen last had; on the first point this is the grid's
                ' DarkGreen.
                paper.DrawLine(myPen, oudx, oudy, nwaarde, teker)
            End If
            
            ' Stores this point as the start of the next segment, and also for a later DrawPunt
            ' call.
            oudx = nwaarde
            oudy = teker

        Next
    End If
End Sub

Public Sub test(ByRef x As Byte)

End Sub
''' <summary>
''' Maps (x, y) to pixels with the same formula as tekengrafiek. Only aType 3 draws, as a yellow
''' segment from the stored last point. The new pixel position is stored in every case.
''' </summary>
Public Sub DrawPunt(ByVal pic As PictureBox, ByVal a As aPlotRec, ByRef x As Double, _
  ByRef y As Double, ByRef sx As Double, ByRef dx As Double, ByRef t As Double)
    myPen.Color = Color.Yellow
    ' Like tekengrafiek, draws nothing when the x or y range is zero or negative.
    If Not ((a.XYZmax(a.xkolom) - a.XYZmin(a.xkolom)) > 0 And (a.XYZmax(a.ykolom) - a.XYZmin(a.ykolom)) > 0) Then Exit Sub
    Dim nwaarde, nleft, teker, oudteker As Integer
    ' The same plot area as tekengrafiek: 80% of the box, centred.
    nleft = (pic.Width - nb) / 2
    Dim ntop As Integer = (pic.Height - nh) / 2
    nwaarde = nleft + Math.Round(nb / (a.XYZmax(a.xkolom) - a.XYZmin(a.xkolom)) * (x - a.XYZmin(a.xkolom)))
    teker = nh + ntop - Math.Round(nh / (a.XYZmax(a.ykolom) - a.XYZmin(a.ykolom)) * (y - a.XYZmin(a.ykolom)))

    If a.aType = 1 Then
        nleft = pic.Left + Math.Round(nb / (a.XYZmax(a.xkolom) - a.XYZmin(a.xkolom)) * (oudx - a.XYZmin(a.xkolom)))
        oudteker = pic.Height - Math.Round(nh / (a.XYZmax(a.ykolom) - a.XYZmin(a.ykolom)) * (oudy - a.XYZmin(a.ykolom)))
        Dim stersterkte As Integer = pic.Height
    End If
    If a.aType = 2 Then oudteker = pic.Height - Math.Round(nh / (a.XYZmax(a.ykolom) - a.XYZmin(a.ykolom)) * (oudy - a.XYZmin(a.ykolom)))

    If a.aType = 3 Then
        paper.DrawLine(myPen, oudx, oudy, nwaarde, teker)
    End If
    oudx = nwaarde
    oudy = teker
End Sub
''' <summary>
''' For each column 0 to akolom, scans rows 0 to N and stores the largest value in XYZmax. The start
''' value of -1.0E+36 is replaced by any ordinary data value.
''' </summary>
Public Function MaxXYZ(ByRef a As aPlotRec) As Double
    Dim wMax As Double
    Dim jkol, jrecord As Integer
    If a.AutoY Then
        For jkol = 0 To a.akolom
            wMax = -1.0E+36
            For jrecord = 0 To a.N
                If a.XYZ(jrecord, jkol) > wMax Then wMax = a.XYZ(jrecord, jkol)
            Next
            a.XYZmax(jkol) = wMax
        Next
    End If
End Function
''' <summary>
''' Mirror of MaxXYZ: stores each column's smallest value in XYZmin, starting from 1.0E+36.
''' </summary>
Public Function MinXYZ(ByRef a As aPlotRec) As Double
    Dim wMin As Double
    Dim jkol, jrecord As Integer
    If a.AutoY Then
        For jkol = 0 To a.akolom
            wMin = 1.0E+36
            For jrecord = 0 To a.N
                If a.XYZ(jrecord, jkol) < wMin Then
                    wMin = a.XYZ(jrecord, jkol)
                End If
            Next
            a.XYZmin(jkol) = wMin
        Next
    End If
End Function
End Module
