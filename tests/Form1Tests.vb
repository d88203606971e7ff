<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets a fresh shown Form1, but the plot data in plot.f and the console output are
''' shared, which is why the assembly turns test parallelization off.
''' </summary>
Public Class Form1Tests
    Inherits ShownForm1

    ''' <summary>Shows the plot of the given ComboBox1 item for 52 N, 5 E on 21 June 2026.</summary>
    Private Sub ShowPlot(ByVal mode As Integer)
        ' The date is set before the mode, so the plot drawn for the chosen item is already of 21
        ' June.
        form.DateTimePicker1.Value = New Date(2026, 6, 21)
        form.ComboBox1.SelectedIndex = mode
    End Sub

    Private Shared Function Column(ByVal kolom As Integer) As Single()
        ' XYZ rows run from 0 to N inclusive, so N + 1 values are read. Column 0 holds the x
        ' value, and the tests read the height from column 1 and the azimuth from column 2.
        Return Enumerable.Range(0, plot.f.N + 1).Select(Function(i) plot.f.XYZ(i, kolom)).ToArray()
    End Function

    Private Shared Sub AssertAxes(ByVal xmax As Single, ByVal ymin As Single, ByVal ymax As Single)
        ' The x axis always starts at 0. xkolom and ykolom pick which XYZ columns lie on each
        ' axis.
        Assert.Equal({0, xmax}, {plot.f.XYZmin(plot.f.xkolom), plot.f.XYZmax(plot.f.xkolom)})
        Assert.Equal({ymin, ymax}, {plot.f.XYZmin(plot.f.ykolom), plot.f.XYZmax(plot.f.ykolom)})
    End Sub

    <Fact>
    Public Sub LoadAsksForTheNxtAndHidesTheMotorButtons()
        ' Before a connection, Label1 asks for the NXT and the motor buttons stay hidden.
        Assert.Equal("Zet eerst de NXT aan !", form.Label1.Text)
        Assert.All({form.Button1, form.Button2, form.Button3, form.Button4, form.Button6}, Sub(b) Assert.False(b.Visible))
        Assert.Equal(Date.Today, form.DateTimePicker1.Value.Date)
    End Sub

    <Fact>
    Public Sub DayHeightPlotPeaksAtMidday()
        ShowPlot(0)
        Dim height = Column(1)
        Dim top = Array.IndexOf(height, height.Max())
        ' On the solstice at 52 N, the noon height is 90 - 52 + 23.4 = 61.4 degrees.
        Assert.InRange(height(top), 61.0!, 61.9!)
        ' Column 0 is the hour of the day, which matches the 0 to 24 x axis.
        Assert.InRange(plot.f.XYZ(top, 0), 11.0!, 12.5!)
        Assert.EndsWith(": Declinatie", form.Label2.Text)
        AssertAxes(24, 0, 90)
    End Sub

    <Fact>
    Public Sub DayAzimuthPlotCrossesSouthAtMidday()
        ShowPlot(1)
        Dim azimuth = Column(2)
        ' Azimuth east of south is positive, so the first step from above 0 to 0 or below is the
        ' sun's pass through south.
        Dim crossing = Enumerable.Range(1, plot.f.N).First(Function(i) azimuth(i - 1) > 0 AndAlso azimuth(i) <= 0)
        Assert.InRange(plot.f.XYZ(crossing, 0), 11.0!, 12.5!)
        Assert.EndsWith(": Azimuth", form.Label2.Text)
        AssertAxes(24, -180, 180)
    End Sub

    <Fact>
    Public Sub YearHeightPlotPeaksInJune()
        ShowPlot(2)
        Dim height = Column(1)
        ' Rows are days of the year, so 21 June falls on row 172.
        Assert.InRange(Array.IndexOf(height, height.Max()), 165, 180)
        Assert.InRange(height.Max(), 61.0!, 61.9!)
        Assert.Equal("2026: Declinatie 12 uur", form.Label2.Text)
        AssertAxes(365, 0, 90)
    End Sub

    <Fact>
    Public Sub YearAzimuthPlotHoldsTheNoonAzimuthOfEachDay()
        ShowPlot(3)
        ' Row 172's x value is the day number itself.
        Assert.Equal(172.0!, plot.f.XYZ(172, 0))
        ' A negative azimuth lies west of south, so at 12 the sun has already passed the meridian.
        Assert.InRange(plot.f.XYZ(172, 2), -10.5!, -7.0!)
        Assert.Equal("2026: Azimuth 12 uur", form.Label2.Text)
        AssertAxes(365, -180, 180)
    End Sub

    <Fact>
    Public Sub DateAndScrollBarReplot()
        ShowPlot(0)
        ' 52 N on 21 December: the sun stands 90 - 52 - 23.4 degrees high at noon.
        form.DateTimePicker1.Value = New Date(2026, 12, 21)
        ' Changing the date alone replots, without choosing the mode again.
        Assert.InRange(Column(1).Max(), 14.0!, 15.2!)
        Assert.StartsWith(CStr(New Date(2026, 12, 21)), form.Label2.Text)
        ' At the equator it stands 90 - 23.4 degrees high.
        form.VScrollBar1.Value = 0
        ' Setting Value raises no Scroll event, so OnScroll is called by reflection, as a drag of
        ' the thumb would call it.
        TestWindow.Raise(form.VScrollBar1, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 0))
        ' TextBox1 follows the latitude set by the scroll bar.
        Assert.Equal("0", form.TextBox1.Text)
        Assert.InRange(Column(1).Max(), 66.0!, 67.0!)
    End Sub

    <Fact>
    Public Sub AutoScaleSwitchesBetweenDataAndFixedAxes()
        ShowPlot(0)
        form.AutoScaleToolStripMenuItem.PerformClick()
        Assert.True(form.AutoScaleToolStripMenuItem.Checked)
        ' With AutoScale on, the y axis fits the data's lowest and highest height. Turned off, it
        ' goes back to the fixed 0 to 90 range.
        AssertAxes(24, Column(1).Min(), Column(1).Max())
        form.AutoScaleToolStripMenuItem.PerformClick()
        Assert.False(form.AutoScaleToolStripMenuItem.Checked)
        AssertAxes(24, 0, 90)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersionAndOpensAgainAfterOk()
        form.AboutToolStripMenuItem.PerformClick()
        ' Single fails unless exactly one AboutBox1 is open.
        Dim about = Application.OpenForms.OfType(Of AboutBox1)().Single()
        Assert.Equal("LEGO HelioStat", about.LabelTitle.Text)
        Assert.Contains("1.0", about.LabelVersion.Text)
        about.OKButton.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of AboutBox1)())
        form.AboutToolStripMenuItem.PerformClick()
        ' Closes the window that the second click opened, so it does not stay open after the test.
        Application.OpenForms.OfType(Of AboutBox1)().Single().Close()
    End Sub

End Class
