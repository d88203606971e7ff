' Stand-in for a motor of the LEGO NXT brick and its library Bram.Lego: no motor turns; each order
' is written as a line to standard output.
Public Enum NxtMotorPort
    PortA
    PortB
    PortC
End Enum

Public Class NxtMotor
    Inherits Component

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub

    Public Property Brick As NxtBrick
    Public Property Flip As Boolean
    Public Property Port As NxtMotorPort

    Public Sub Turn(ByVal speed As Integer, ByVal degrees As Integer)
        Console.WriteLine("NXT " & Port.ToString() & ": Turn " & speed & " " & degrees)
    End Sub

    Public Sub Coast()
        Console.WriteLine("NXT " & Port.ToString() & ": Coast")
    End Sub

    Public Sub Brake()
        Console.WriteLine("NXT " & Port.ToString() & ": Brake")
    End Sub
End Class
