''' <summary>
''' The module stand-in on a pseudo-terminal for the tests, through stubs/module.sh, on its own
''' port name so that a stand-in started by hand keeps its own.
''' </summary>
Public Class Line
    Implements IDisposable

    Public Const Port As String = "/dev/ttyUSB8"

    Public Sub New()
        Script("start")
        ' The window lists the ports again and the user picks the stand-in's.
        Ui.Run(Sub()
                   Ui.Main.ComCheck()
                   Ui.Main.ToolStripSplitButton1.SelectedItem = Port
               End Sub)
        WaitFor(Function() Not Com_Err AndAlso Not ComData_Err AndAlso COM.IsOpen AndAlso COM.PortName = Port)
    End Sub

    Public Shared Sub Script(ByVal ParamArray args() As String)
        Dim dir = New IO.FileInfo(GetType(Line).Assembly.Location).Directory
        While Not IO.File.Exists(IO.Path.Combine(dir.FullName, "stubs/module.sh"))
            dir = dir.Parent
        End While
        Dim p As New ProcessStartInfo("bash", """" & IO.Path.Combine(dir.FullName, "stubs/module.sh") & """ " & String.Join(" ", args)) With {.UseShellExecute = False}
        p.EnvironmentVariables("PORT") = Port
        Process.Start(p).WaitForExit()
    End Sub

    ''' <summary>Changes the stand-in's inputs or registers, as name=value.</summary>
    Public Shared Sub SetInputs(ByVal ParamArray kv() As String)
        Script({"set"}.Concat(kv).ToArray())
    End Sub

    ''' <summary>The requests the stand-in has seen, one line each.</summary>
    Public Shared Function Requests() As String()
        Using r As New IO.StreamReader(New IO.FileStream("/tmp/norlenix-module" & Port.Replace("/", "-") & "/log", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
            Return r.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    Public Shared Function WritesSince(ByVal mark As Integer) As String()
        Return Requests().Skip(mark).Where(Function(l) l.StartsWith("write")).ToArray()
    End Function

    ''' <summary>Waits until cond, checked on the window's thread, holds.</summary>
    Public Shared Sub WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 15)
        Dim until = Date.Now.AddSeconds(seconds)
        While Not Ui.Run(cond)
            If Date.Now > until Then Throw New TimeoutException("condition not met")
            Threading.Thread.Sleep(100)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Script("stop")
    End Sub
End Class
