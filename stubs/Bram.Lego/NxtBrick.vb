' Stand-in for the LEGO NXT brick and its library Bram.Lego: no brick or Bluetooth port is reached;
' Connect and Disconnect only keep the link's state and write a line to standard output.
Public Class NxtBrick
    Inherits Component

    Private connected As Boolean

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub

    Public Property AutoPoll As Boolean
    Public Property COMPortName As String
    Public Property MotorA As NxtMotor
    Public Property MotorB As NxtMotor
    Public Property MotorC As NxtMotor
    Public Property Sensor1 As NxtSensor
    Public Property Sensor2 As NxtSensor
    Public Property Sensor3 As NxtSensor
    Public Property Sensor4 As NxtSensor

    Friend ReadOnly Property IsConnected As Boolean
        Get
            Return connected
        End Get
    End Property

    Public Sub Connect()
        connected = True
        Console.WriteLine("NXT " & COMPortName & ": Connect")
    End Sub

    Public Sub Disconnect()
        connected = False
        Console.WriteLine("NXT " & COMPortName & ": Disconnect")
    End Sub
End Class
