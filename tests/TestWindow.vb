Imports System.Reflection

''' <summary>Each test gets a Form1 shown as the program shows it, disposed after the test.</summary>
Public MustInherit Class ShownForm1
    Implements IDisposable

    Protected ReadOnly form As New Form1

    Protected Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

End Class

''' <summary>Drives Form1's controls as a user would and reads what the NXT stand-in writes.</summary>
Friend Module TestWindow

    ''' <summary>Calls a control's protected On... method, as the mouse or keyboard would.</summary>
    Friend Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing) _
            .Invoke(control, {e})
    End Sub

    ''' <summary>Runs the action and returns the lines it wrote to standard output.</summary>
    Friend Function ConsoleLines(ByVal action As Action) As String()
        Dim saved = Console.Out
        Dim writer As New StringWriter
        Console.SetOut(writer)
        Try
            action()
        Finally
            Console.SetOut(saved)
        End Try
        Return writer.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
    End Function

End Module
