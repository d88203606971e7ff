''' <summary>
''' Computes the sun's azimuth and altitude in degrees from a year, day number, clock time, zone
''' values and geographic position. It counts days from 1980, then derives ecliptic longitude,
''' obliquity, right ascension, declination, sidereal time and hour angle. Intermediate results are
''' kept in module-level fields, so each call overwrites them.
''' </summary>
Module zonModel
Public jaar, maand, dag, uur, min, sec As Long
Public wl, ol, nbr, td As Single
Public df, schrikjaar, zt, zone, dagnr As Long
Public theta, g, el, sel, s, uh, phi As Single
Public h, h0, h2 As Single
Public a, h1, eps As Single
Public ra, dekl, sid As Single
Public Structure Posrecord
    Public a As Single
    Public h As Single
End Structure
Public Function Zonpositie(ByVal jaar, ByVal zt, ByVal zone, ByVal tijd, ByVal ol, ByVal nb, ByVal Dagnr) As Posrecord
    wl = 360 - ol
    ' Counts days since 1980 with one extra day per four years. For jaar 1984, Dagnr 1 and tijd 0
    ' this gives 1461, and the next line then lowers it to 1460.
    df = jaar - 1980
    schrikjaar = Int(df / 4)
    dag = (df * 365 + schrikjaar) + Dagnr - 1 + tijd / 24
    If df = 4 * schrikjaar Then dag = dag - 1
    If df < 0 And Not df = 4 * schrikjaar Then dag = dag - 1

    theta = twopi * dag / 365.25
    g = -0.031271 - 0.000000453963 * dag + theta
    el = 4.900968 + 0.00000036747 * dag + (0.033434 - 0.0000000023 * dag) * Math.Sin(g)
    el = el + 0.000349 * Math.Sin(2 * g) + theta
    sel = Math.Sin(el)
    h1 = Math.Sin(el + 0.0017)
    eps = 0.40914 - 0.0000000062149 * dag

    ra = Math.Atan(sel * Math.Cos(eps) / Math.Cos(el))
    ' Math.Atan returns values between -pi/2 and pi/2, so negative results are moved up by a full
    ' turn.
    If ra < 0 Then ra = ra + twopi
    dekl = InvSin(sel * Math.Sin(eps))

    sid = 1.759335 + twopi * (dag / 365.25 - df) + 0.0000003694 * dag
    If sid > twopi Then sid = sid - twopi

    ' Turns clock hours, shifted by zone − zt, into sidereal angle at 15 degrees per hour times
    ' 1.0027379, then subtracts the west longitude wl.
    s = (sid + 1.0027379 * (zone - zt + tijd) * 15 * rad) - (wl * rad)
    If s >= twopi Then s = s - twopi
    uh = ra - s
    phi = nb * rad

    h0 = Math.Sin(phi) * Math.Sin(dekl)

    h2 = Math.Cos(phi) * Math.Cos(dekl) * Math.Cos(uh)

    If h1 < sel Then
        h = InvSin(h0 - h2)
    Else
        h = InvSin(h0 + h2)
    End If

    a = InvSin(Math.Cos(dekl) * Math.Sin(uh) / Math.Cos(h)) / rad


    If h1 < sel Then a = -a
    If Math.Sin(h) < Math.Sin(dekl) / Math.Sin(phi) Then
        If a < 0 Then a = a + 360
        a = 180 - a

    End If
    h = h / rad

    Dim aa As Posrecord

    aa.a = a
    aa.h = h
    Return aa
End Function
End Module
