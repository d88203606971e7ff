''' <summary>
''' Provides angle helpers: constants built from pi, degree and radian conversion, arcsine and
''' arccosine computed with Math.Atan (both return 0 when the absolute input is 1 or more), tangent
''' as sine over cosine, and a clock time turned into degrees at 15 degrees per hour.
''' </summary>
Module gonio
Public Const pi = 3.1415927
Public Const twopi = pi * 2
Public Const halfpi = pi / 2
Public Const rad = pi / 180
Public Const invrad = 180 / pi

Function InvSin(ByVal x)
    If Math.Abs(x) >= 1 Then
        InvSin = 0
    Else
        InvSin = Math.Atan(x / Math.Sqrt(-x * x + 1))
    End If
End Function

Function InvCos(ByVal x)
    If Math.Abs(x) >= 1 Then
        InvCos = 0
    Else
        InvCos = Math.Atan(-x / Math.Sqrt(-x * x + 1)) + 2 * Math.Atan(1)
    End If
End Function
Function Graden(ByVal x)
    Graden = x * invrad
End Function
Function Radialen(ByVal x)
    Radialen = x * rad
End Function

Function TAN(ByVal x)
    TAN = Math.Sin(x) / Math.Cos(x)
End Function

Function TijdGraden(ByVal uur, ByVal min, ByVal sec)
    TijdGraden = (uur + (min * 60 + sec) / 3600) * 15
End Function
End Module
