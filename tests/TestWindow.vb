Imports System.Reflection

''' <summary>Opens Form1 as the program does and reads what the NXT stand-in writes.</summary>
Friend Module TestWindow

    Friend Function Open() As Form1
        Dim form As New Form1
        form.Show()
        Return form
    End Function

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
