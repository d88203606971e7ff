Public Class NxtTests
    Inherits ShownForm1

    ''' <summary>
    ''' Connects through the checkbox, as a user would, so the form's own handler calls Connect on
    ''' the brick.
    ''' </summary>
    Private Sub Connect()
        form.CheckBox1.Checked = True
    End Sub

    <Fact>
    Public Sub CheckBoxConnectsAndClosingDisconnects()
        Assert.Equal({"NXT COM9: Connect"}, TestWindow.ConsoleLines(AddressOf Connect))
        ' The five motor buttons are expected to be visible only while the brick is connected.
        Assert.All({form.Button1, form.Button2, form.Button3, form.Button4, form.Button6}, Sub(b) Assert.True(b.Visible))
        Assert.Equal({"NXT COM9: Disconnect"}, TestWindow.ConsoleLines(Sub() form.CheckBox1.Checked = False))
        Assert.All({form.Button1, form.Button2, form.Button3, form.Button4, form.Button6}, Sub(b) Assert.False(b.Visible))
        Connect()
        ' Closing the form while it is connected must also disconnect the brick.
        Assert.Equal({"NXT COM9: Disconnect"}, TestWindow.ConsoleLines(AddressOf form.Close))
    End Sub

    <Fact>
    Public Sub ChosenComPortIsUsedOnConnect()
        ' Index 2 of the port list is expected to give the lowercase name "com3", which is passed
        ' to the brick unchanged.
        form.ToolStripComboBox2.SelectedIndex = 2
        Assert.Equal({"NXT com3: Connect"}, TestWindow.ConsoleLines(AddressOf Connect))
    End Sub

    <Fact>
    Public Sub DemoTurnsMotorsAAndB()
        Connect()
        ' Assert.Equal compares the arrays element by element, so the demo must send these four
        ' turns in exactly this order.
        Assert.Equal({"NXT PortA: Turn -75 3000", "NXT PortB: Turn -75 605", "NXT PortB: Turn 75 3000", "NXT PortA: Turn 75 605"},
                     TestWindow.ConsoleLines(AddressOf form.Button2.PerformClick))
    End Sub

    <Fact>
    Public Sub JogButtonsTurnWhileHeldAndBrakeOnRelease()
        Connect()
        Dim mouse As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        Dim lines = TestWindow.ConsoleLines(
            Sub()
                ' Button1 and Button4 jog motor A backward and forward, and Button6 and Button3 do
                ' the same for motor B. Each press should send a turn of 0 counts, and each
                ' release a Brake.
                For Each button In {form.Button1, form.Button4, form.Button6, form.Button3}
                    TestWindow.Raise(button, "OnMouseDown", mouse)
                    TestWindow.Raise(button, "OnMouseUp", mouse)
                Next
            End Sub)
        Assert.Equal({"NXT PortA: Turn -75 0", "NXT PortA: Brake", "NXT PortA: Turn 75 0", "NXT PortA: Brake",
                      "NXT PortB: Turn -75 0", "NXT PortB: Brake", "NXT PortB: Turn 75 0", "NXT PortB: Brake"}, lines)
    End Sub

    <Fact>
    Public Sub RealTimeModeFollowsTheSunNow()
        Connect()
        Dim lines = TestWindow.ConsoleLines(Sub() form.ComboBox1.SelectedIndex = 4)
        ' The mode must set the model's time to the current time in decimal hours: 14:30 gives
        ' 14.5. The tolerance of 0.02 h is about 1.2 minutes.
        Assert.InRange(Date.Now.Hour + Date.Now.Minute / 60 - zonModel.td, -0.02, 0.02)
        Dim sun = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, zonModel.td, zonModel.ol, zonModel.nbr, zonModel.dagnr)
        ' A sun below the horizon is clamped to height 0, which puts motor A at the full 5000
        ' counts.
        Dim height As Single = Math.Max(sun.h, 0)
        Assert.Equal("Hoogte: " & Math.Round(height) & "  Azimuth:  " & Math.Round(sun.a), form.Label1.Text)
        ' Height maps to motor A as 5000 - h * 5000 / 90, so h = 45 gives 2500. Azimuth maps to
        ' motor B as a * 30250 / 180, so a = 90 gives 15125, turned at -75 when the azimuth is
        ' positive.
        Assert.Equal({"NXT PortA: Turn -75 " & Math.Round(5000 - height * 5000 / 90),
                      "NXT PortB: Turn " & If(sun.a > 0, -75, 75) & " " & Math.Abs(Math.Round(sun.a * 30250 / 180))}, lines)
        ' Later changes turn only the difference: after 0 N and back to 52 N the motors stand at the
        ' sun's counts, and a replot with the sun unchanged turns nothing.
        lines = lines.Concat(TestWindow.ConsoleLines(Sub() form.TextBox1.Text = "0")) _
            .Concat(TestWindow.ConsoleLines(Sub() form.TextBox1.Text = "52")).ToArray()
        sun = zonModel.Zonpositie(zonModel.jaar, zonModel.zt, zonModel.zone, zonModel.td, zonModel.ol, zonModel.nbr, zonModel.dagnr)
        Assert.Equal(CInt(Math.Round(5000 - Math.Max(sun.h, 0) * 5000 / 90)), Turned(lines, "PortA"))
        Assert.Equal(CInt(Math.Round(sun.a * 30250 / 180)), Turned(lines, "PortB"))
        Assert.Empty(TestWindow.ConsoleLines(AddressOf form.AutoScaleToolStripMenuItem.PerformClick))
    End Sub

    ''' <summary>Adds up the counts that a port turned, those at a negative speed as positive.</summary>
    Private Shared Function Turned(ByVal lines As String(), ByVal port As String) As Integer
        ' "NXT PortA: Turn -75 3000" splits into a speed at index 3 and counts at index 4, giving
        ' +3000, while "Turn 75 605" gives -605.
        Return lines.Where(Function(l) l.StartsWith("NXT " & port & ": Turn ")) _
            .Sum(Function(l) -Math.Sign(CInt(l.Split(" "c)(3))) * CInt(l.Split(" "c)(4)))
    End Function

    <Fact>
    Public Sub PublicMotorCallsReachMotorsAAndC()
        Dim lines = TestWindow.ConsoleLines(
            Sub()
                form.GoAzimuth(10)
                form.GoDeclinatie(20)
                form.StopMotor()
                form.StopAndBrakeMotor()
            End Sub)
        ' Each call is expected to reach motor A and then motor C, with azimuth at speed +75 and
        ' declination at speed -75.
        Assert.Equal({"NXT PortA: Turn 75 10", "NXT PortC: Turn 75 10", "NXT PortA: Turn -75 20", "NXT PortC: Turn -75 20",
                      "NXT PortA: Coast", "NXT PortC: Coast", "NXT PortA: Brake", "NXT PortC: Brake"}, lines)
    End Sub

End Class
