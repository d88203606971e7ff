' Stand-in for the sensors of the LEGO NXT brick and their library Bram.Lego: nothing is measured;
' while the brick is connected, a sensor with AutoPoll raises Polled every AutoPollDelay ms.
Public Enum NxtSensorPort
    Port1
    Port2
    Port3
    Port4
End Enum

Public MustInherit Class NxtSensor
    Inherits Component

    Private WithEvents pollTimer As New System.Windows.Forms.Timer()

    Public Event Polled(ByVal sensor As NxtSensor)

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub

    Public Property Brick As NxtBrick
    Public Property Port As NxtSensorPort

    Public Property AutoPoll As Boolean
        Get
            Return pollTimer.Enabled
        End Get
        Set(ByVal value As Boolean)
            pollTimer.Enabled = value
        End Set
    End Property

    Public Property AutoPollDelay As Integer
        Get
            Return pollTimer.Interval
        End Get
        Set(ByVal value As Integer)
            pollTimer.Interval = value
        End Set
    End Property

    Private Sub pollTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles pollTimer.Tick
        If Brick IsNot Nothing AndAlso Brick.IsConnected Then RaiseEvent Polled(Me)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then pollTimer.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

Public Class NxtPressureSensor
    Inherits NxtSensor

    Public Sub New(ByVal container As IContainer)
        MyBase.New(container)
    End Sub

    Public ReadOnly Property IsPressed As Boolean
        Get
            ' IsPressed is fixed at False in this stub, whereas a real touch sensor reports
            ' whether its button is pressed.
            Return False
        End Get
    End Property
End Class

Public Class NxtSoundSensor
    Inherits NxtSensor

    Public Sub New(ByVal container As IContainer)
        MyBase.New(container)
    End Sub

    Public Property AdjustForHumanEar As Boolean
End Class

Public Class NxtLightSensor
    Inherits NxtSensor

    Public Sub New(ByVal container As IContainer)
        MyBase.New(container)
    End Sub

    Public Property Active As Boolean
End Class

Public Class NxtSonar
    Inherits NxtSensor

    Public Sub New(ByVal container As IContainer)
        MyBase.New(container)
    End Sub
End Class
