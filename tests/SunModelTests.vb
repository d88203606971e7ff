Public Class SunModelTests

    <Fact>
    Public Sub ZonpositieGivesKnownPositions()
        ' 52 N, 5 E on 21 June 2026 at the sun's transit (11:42 UT): height 90 - 52 + 23.4, due south.
        Dim summer = zonModel.Zonpositie(2026, 1, 1, 11.7, 5, 52, 172)
        Assert.InRange(summer.h, 61.0!, 61.9!)
        Assert.InRange(summer.a, -2.0!, 2.0!)
        ' The same place on 21 December 2026 at 9:00 UT: low in the south-east (azimuth east of south is positive).
        Dim winter = zonModel.Zonpositie(2026, 1, 1, 9, 5, 52, 355)
        Assert.InRange(winter.h, 6.5!, 7.5!)
        Assert.InRange(winter.a, 34.5!, 37.5!)
    End Sub

    <Fact>
    Public Sub InvSinAndInvCosGiveArcsAndZeroFromOneOutward()
        Assert.Equal(0.0, CDbl(gonio.InvSin(1)))
        Assert.Equal(0.0, CDbl(gonio.InvSin(-1.5)))
        Assert.Equal(Math.Asin(0.5), CDbl(gonio.InvSin(0.5)), 6)
        Assert.Equal(Math.Acos(0.5), CDbl(gonio.InvCos(0.5)), 6)
    End Sub

End Class
