' Computes sun positions through zonModel, plots them in PictureBox1 through plot, exports the
' plotted table to a file, and turns NXT motors to follow the sun. Every input change runs
' tekendeGrafiek, which reads the date, latitude, longitude and zone fields, fills plot.f.XYZ with
' one row per sample and redraws. Mode 5 instead computes the current position and, while the NXT
' is connected, turns motors A and B by the change since its last call. The checkbox connects the
' brick and sets LegoActive, which lets mode 5 move motors and makes closing the form disconnect.
' The export writes whatever table the last draw left in plot.f.
Imports System.IO
Imports Bram.Lego
Public Class Form1

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ' constanten 
    Const Speed As Integer = 75
    Const TurnDegrees As Integer = 1
    ''' <summary>
    ''' True only between checking and unchecking CheckBox1, which is when Connect has been called
    ''' on the brick.
    ''' </summary>
    Dim LegoActive As Boolean = False
    Dim LegoStop As Boolean = False
    ' Motor counts that mode 5 last turned motors A and B to, from where they stood at the start.
    Dim PositieA As Integer = 0
    Dim PositieB As Integer = 0


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Graphics from CreateGraphics draw straight onto the picture box; the plot module keeps
        ' it for every later draw.
        plot.paper = PictureBox1.CreateGraphics
        Button1.Hide()
        Button2.Hide()
        Button3.Hide()
        Button4.Hide()
        Button6.Hide()
        Label1.Text = "Zet eerst de NXT aan !"
        ' CheckState converts to Boolean: Unchecked gives False, and Checked or Indeterminate
        ' gives True.
        plot.f.AutoX = AutoScaleToolStripMenuItem.CheckState
        plot.f.AutoY = AutoScaleToolStripMenuItem.CheckState
        plot.f.bestandnaam = "helioRes.csv"
        DateTimePicker1.Format = DateTimePickerFormat.Custom
        DateTimePicker1.CustomFormat = "dddd dd MMM yyyy "
        DateTimePicker1.Value = Date.Now

    End Sub

    ''' <summary>
    ''' Disconnect runs only when the checkbox left the brick connected.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If LegoActive Then
            NxtBrick.Disconnect()
        End If
    End Sub

    ''' <summary>
    ''' Also runs when a scroll bar writes its text box or the auto-scale item is clicked. With no
    ''' combo item chosen, SelectedIndex is -1, so uitvoer is 0 and no branch runs.
    ''' </summary>
    Private Sub tekendeGrafiek(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged, DateTimePicker1.ValueChanged, TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        plot.uitvoer = ComboBox1.SelectedIndex + 1
        zonModel.jaar = DateTimePicker1.Value.Year
        zonModel.dagnr = DateTimePicker1.Value.DayOfYear
        ' The hour comes from the clock, not the picker, so mode 5 uses the current time of day on
        ' the picked date, for example 14:30 gives 14.5.
        zonModel.td = Date.Now.Hour + Date.Now.Minute / 60
        ' Val returns 0 for text that does not start with a number, so an empty box means 0
        ' degrees.
        zonModel.nbr = Val(TextBox1.Text)
        zonModel.ol = Val(TextBox2.Text)
        zonModel.zone = Val(TextBox3.Text)
        zonModel.zt = 1

        Dim ut As Single
        Dim azi As Single
        Dim h As Single
        Dim i As Integer
        Dim jaardag As Single
        Const Noordelijke_Breedte As Integer = 52
        Const Oosterlengte As Integer = 5

        ' Column 0 holds the x value, column 1 the model's h result and column 2 its a result;
        ' akolom is the highest column index.
        plot.f.akolom = 2
        plot.f.xkolom = 0


        If plot.uitvoer = 1 Then
            plot.f.N = 100
            plot.f.ykolom = 1
            plot.f.titel = "Declinatie"

            ' 101 samples cover the day in steps of 24/100 = 0.24 hours, so i = 50 gives h = 12.0
            ' and i = 100 gives 24.0.
            ut = 24 / plot.f.N
            ' ReDim sizes rows 0..N and columns 0..akolom and discards the previous table.
            ReDim plot.f.XYZ(plot.f.N, plot.f.akolom)
            ReDim plot.f.XYZmin(plot.f.akolom)
            ReDim plot.f.XYZmax(plot.f.akolom)
            For i = 0 To plot.f.N
                h = ut * i
                plot.f.XYZ(i, 0) = h
                ' The model is evaluated twice per sample, once for each field.
                plot.f.XYZ(i, 1) = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, h, zonModel.ol, zonModel.nbr, zonModel.dagnr).h
                plot.f.XYZ(i, 2) = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, h, zonModel.ol, zonModel.nbr, zonModel.dagnr).a

            Next i
            ' With auto scaling, MinMax sets the ranges from the data. Otherwise fixed ranges
            ' apply: 0 to 24 hours across and 0 to 90 degrees up.
            If plot.f.AutoY Then
                plot.MinMax(plot.f)
            Else
                plot.f.XYZmin(plot.f.xkolom) = 0
                plot.f.XYZmax(plot.f.xkolom) = 24
                plot.f.XYZmin(plot.f.ykolom) = 0
                plot.f.XYZmax(plot.f.ykolom) = 90
            End If

            plot.clearGrafiek(PictureBox1, plot.f)
            plot.tekengrafiek(PictureBox1, plot.f)
            Label2.Text = DateTimePicker1.Value.Date & "  : " & plot.f.titel

        End If

        ' Fills the same table as mode 1 and differs only in the plotted column (a) and its fixed
        ' range of -180 to 180.
        If plot.uitvoer = 2 Then
            plot.f.N = 100
            plot.f.ykolom = 2
            plot.f.titel = "Azimuth"
            ut = 24 / plot.f.N
            ReDim plot.f.XYZ(plot.f.N, plot.f.akolom)
            ReDim plot.f.XYZmin(plot.f.akolom)
            ReDim plot.f.XYZmax(plot.f.akolom)
            For i = 0 To plot.f.N
                h = ut * i
                plot.f.XYZ(i, 0) = h
                plot.f.XYZ(i, 1) = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, h, zonModel.ol, zonModel.nbr, zonModel.dagnr).h
                plot.f.XYZ(i, 2) = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, h, zonModel.ol, zonModel.nbr, zonModel.dagnr).a
            Next i
            If plot.f.AutoY Then
                plot.MinMax(plot.f)
            Else
                plot.f.XYZmin(plot.f.xkolom) = 0
                plot.f.XYZmax(plot.f.xkolom) = 24
                plot.f.XYZmin(plot.f.ykolom) = -180
                plot.f.XYZmax(plot.f.ykolom) = 180
            End If
            plot.clearGrafiek(PictureBox1, plot.f)
            plot.tekengrafiek(PictureBox1, plot.f)
            Label2.Text = DateTimePicker1.Value.Date & "  : " & plot.f.titel
        End If

        If plot.uitvoer = 3 Then
            plot.f.N = 365
            plot.f.ykolom = 1
            plot.f.titel = "Declinatie 12 uur"

            ' With N = 365 the step is exactly 1, so the x values run over whole days 0 to 365 at
            ' the fixed time of 12 hours.
            jaardag = 365 / plot.f.N
            ReDim plot.f.XYZ(plot.f.N, plot.f.akolom)
            ReDim plot.f.XYZmin(plot.f.akolom)
            ReDim plot.f.XYZmax(plot.f.akolom)
            For i = 0 To plot.f.N
                ' This overwrites zonModel.dagnr, which ends at 365; the next run restores it from
                ' the picker before any branch uses it.
                zonModel.dagnr = jaardag * i
                plot.f.XYZ(i, 0) = zonModel.dagnr
                plot.f.XYZ(i, 1) = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, 12, zonModel.ol, zonModel.nbr, zonModel.dagnr).h
                plot.f.XYZ(i, 2) = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, 12, zonModel.ol, zonModel.nbr, zonModel.dagnr).a

            Next i
            If plot.f.AutoY Then
                plot.MinMax(plot.f)
            Else
                plot.f.XYZmin(plot.f.xkolom) = 0
                plot.f.XYZmax(plot.f.xkolom) = 365
                plot.f.XYZmin(plot.f.ykolom) = 0
                plot.f.XYZmax(plot.f.ykolom) = 90
            End If

            plot.clearGrafiek(PictureBox1, plot.f)
            plot.tekengrafiek(PictureBox1, plot.f)
            ' Shows only the year, because the plot covers the whole year. The export writes this
            ' label as its header line.
            Label2.Text = (zonModel.jaar.ToString) & ": " & plot.f.titel

        End If
        ' Same yearly table as mode 3, plotted from column 2 with the fixed range -180 to 180.
        If plot.uitvoer = 4 Then
            plot.f.N = 365
            plot.f.ykolom = 2
            plot.f.titel = "Azimuth 12 uur"

            jaardag = 365 / plot.f.N
            ReDim plot.f.XYZ(plot.f.N, plot.f.akolom)
            ReDim plot.f.XYZmin(plot.f.akolom)
            ReDim plot.f.XYZmax(plot.f.akolom)
            For i = 0 To plot.f.N
                zonModel.dagnr = jaardag * i
                plot.f.XYZ(i, 0) = zonModel.dagnr
                plot.f.XYZ(i, 1) = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, 12, zonModel.ol, zonModel.nbr, zonModel.dagnr).h
                plot.f.XYZ(i, 2) = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, 12, zonModel.ol, zonModel.nbr, zonModel.dagnr).a

            Next i
            If plot.f.AutoY Then
                plot.MinMax(plot.f)
            Else
                plot.f.XYZmin(plot.f.xkolom) = 0
                plot.f.XYZmax(plot.f.xkolom) = 365
                plot.f.XYZmin(plot.f.ykolom) = -180
                plot.f.XYZmax(plot.f.ykolom) = 180
            End If

            plot.clearGrafiek(PictureBox1, plot.f)
            plot.tekengrafiek(PictureBox1, plot.f)
            Label2.Text = (zonModel.jaar.ToString) & ": " & plot.f.titel
        End If

        If plot.uitvoer = 5 Then
            ' ut is reused to hold the height, which is clamped at 0 so a sun below the horizon
            ' shows and drives as 0.
            ut = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, zonModel.td, zonModel.ol, zonModel.nbr, zonModel.dagnr).h
            If ut < 0 Then ut = 0
            ' The azimuth is not clamped, so a negative value drives motor B the other way.
            azi = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, zonModel.td, zonModel.ol, zonModel.nbr, zonModel.dagnr).a
            Label1.Text = "Hoogte: " & Math.Round(ut).ToString & "  Azimuth:  " & Math.Round(azi).ToString
            If LegoActive Then
                ' Motor A count falls linearly with sun height: 0° gives 5000, 45° gives 2500 and
                ' 90° gives 0. Because of the clamp above, the count is never more than 5000.
                ' Each motor turns only the difference from its last count. The sign of the speed
                ' sets the direction and the count is always made positive. A count of 0 would run
                ' the motor until Brake, so an unchanged count turns nothing.
                Dim stapA As Integer = Math.Round(5000 - (ut * 5000 / 90)) - PositieA
                ' Example: with PositieA at 0, a height of 30 gives Math.Round(5000 - 1666.7) =
                ' 3333, so motor A turns 3333 with power -75 and PositieA becomes 3333.
                PositieA += stapA
                If stapA > 0 Then NxtMotorA.Turn(-Speed, stapA)
                If stapA < 0 Then NxtMotorA.Turn(Speed, -stapA)
                ' 180° of azimuth maps to 30250 motor degrees, so 90° gives 15125.
                Dim stapB As Integer = Math.Round(azi * 30250 / 180) - PositieB
                PositieB += stapB
                If stapB > 0 Then NxtMotorB.Turn(-Speed, stapB)
                If stapB < 0 Then NxtMotorB.Turn(Speed, -stapB)
            End If
        End If
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Writing the text box fires its TextChanged, which redraws the graph with the new value.
        TextBox1.Text = VScrollBar1.Value.ToString
    End Sub

    Private Sub VScrollBar2_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar2.Scroll
        TextBox2.Text = VScrollBar2.Value.ToString
    End Sub

    Private Sub VScrollBar3_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar3.Scroll
        TextBox3.Text = VScrollBar3.Value.ToString
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub AutoScaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoScaleToolStripMenuItem.Click
        ' A checked item means auto scaling.
        If AutoScaleToolStripMenuItem.Checked Then
            plot.f.AutoX = True
            plot.f.AutoY = True
        Else
            plot.f.AutoX = False
            plot.f.AutoY = False
        End If
        ' Redraws right away so the new scaling shows without another input change.
        tekendeGrafiek(sender, e)
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        ' The next Connect uses the chosen port; with nothing chosen the designer's COM9 stays.
        NxtBrick.COMPortName = ToolStripComboBox2.SelectedItem
    End Sub

    Private Sub ExportDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportDataToolStripMenuItem.Click
        ' Each export starts from c:\ and proposes the last saved name; cancelling keeps that
        ' name.
        SaveFileDialog1.InitialDirectory = "c:\"
        SaveFileDialog1.FileName = plot.f.bestandnaam
        SaveFileDialog1.Filter = "CSV|*.csv|tekst|*.txt"

        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        plot.f.bestandnaam = SaveFileDialog1.FileName
        ' FileMode.Create empties an existing file. Disposing the StreamWriter at the end of the
        ' Using block also closes this stream.
        Dim fs As New FileStream(plot.f.bestandnaam, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
        Using writer As New StreamWriter(fs)
            ' With no mode chosen the file is left empty.
            If plot.uitvoer > 0 Then
                writer.WriteLine(Label2.Text)
                Dim i As Integer
                Dim a As Integer

                ' Each row begins with a line break after the header, and each value is followed
                ' by ";", so every row ends with a semicolon. Numbers are formatted with the
                ' current culture.
                For i = 0 To plot.f.N
                    writer.WriteLine()
                    For a = 0 To plot.f.akolom
                        writer.Write(plot.f.XYZ(i, a))
                        writer.Write(";")

                    Next a
                Next i
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Turns motors A and C together by the same count. The default 0 starts a run that lasts until
    ''' Brake or Coast.
    ''' </summary>
    Public Sub GoAzimuth(Optional ByVal degrees As Integer = 0)
        NxtMotorA.Turn(Speed, degrees)
        NxtMotorC.Turn(Speed, degrees)
    End Sub

    ''' <summary>
    ''' The same move as GoAzimuth with the direction reversed.
    ''' </summary>
    Public Sub GoDeclinatie(Optional ByVal degrees As Integer = 0)
        NxtMotorA.Turn(-Speed, degrees)
        NxtMotorC.Turn(-Speed, degrees)
    End Sub

    ''' <summary>
    ''' Coast lets both motors run down freely, while StopAndBrakeMotor calls Brake on both.
    ''' </summary>
    Public Sub StopMotor()
        NxtMotorA.Coast()
        NxtMotorC.Coast()
    End Sub

    Public Sub StopAndBrakeMotor()
        NxtMotorA.Brake()
        NxtMotorC.Brake()
    End Sub


    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' LegoActive is set before Connect, and the jog and demo buttons are shown only while
        ' checked.
        If CheckBox1.Checked Then
            LegoActive = True
            NxtBrick.Connect()
            Button1.Show()
            Button2.Show()
            Button3.Show()
            Button4.Show()
            Button6.Show()
        Else
            LegoActive = False
            NxtBrick.Disconnect()
            Button1.Hide()
            Button2.Hide()
            Button3.Hide()
            Button4.Hide()
            Button6.Hide()

        End If
    End Sub

    Private Sub NxtPressureSensor1_Polled(ByVal sensor As Bram.Lego.NxtSensor) Handles NxtPressureSensor1.Polled
        ' The handler is bound only to NxtPressureSensor1, so the cast matches the sensor it
        ' receives.
        Dim pressureSensor As NxtPressureSensor = DirectCast(sensor, NxtPressureSensor)

        If pressureSensor.IsPressed Then
            ' Meaning: the push button of the pressure sensor is pressed.

        Else
            ' Meaning: the push button of the pressure sensor is NOT pressed.
        End If

    End Sub

    '' acties voor taak demenstratie en subs voor onderdelen daarvoor
    Private Sub Move_Demo()
        ' Turns A by 3000 and B by 605 one way, then B by 3000 and A by 605 the other way. The
        ' final positions are not written back to PositieA or PositieB.
        NxtMotorA.Turn(-Speed, 3000)
        NxtMotorB.Turn(-Speed, 605)
        NxtMotorB.Turn(Speed, 3000)
        NxtMotorA.Turn(Speed, 605)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Move_Demo()
    End Sub

    Private Sub Button1_MouseDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        ' A count of 0 starts an open run, and releasing the mouse stops it through Brake. Buttons
        ' 1 and 4 jog motor A in opposite directions, and buttons 6 and 3 do the same for motor B.
        NxtMotorA.Turn(-Speed, 0)
    End Sub

    Private Sub Button1_MouseUp1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseUp
        NxtMotorA.Brake()
    End Sub

    Private Sub Button4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseDown
        NxtMotorA.Turn(Speed, 0)
    End Sub

    Private Sub Button4_MouseUp1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseUp
        NxtMotorA.Brake()
    End Sub

    Private Sub Button6_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseDown
        NxtMotorB.Turn(-Speed, 0)
    End Sub

    Private Sub Button6_MouseUp1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseUp
        NxtMotorB.Brake()
    End Sub

    Private Sub Button3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseDown
        NxtMotorB.Turn(Speed, 0)
    End Sub

    Private Sub Button3_MouseUp1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseUp
        NxtMotorB.Brake()
    End Sub

End Class
