' The tests share one message loop and the working directory's COM links: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The sensor-line stand-in for one test: socat's pseudo-terminal pair with COM(n) linked in the
''' working directory (the runner's, the tests' output folder) for the program, and stubs/SensorBus
''' on the other end (SENSORS(n)) with the arguments given. With none, the other end is left for
''' the test itself.
''' </summary>
Public Class Bench
    Implements IDisposable

    Private ReadOnly ComN As Integer
    Private ReadOnly Line As Process
    Private ReadOnly Bus As Process
    Public ReadOnly Output As New List(Of String)

    Public Sub New(ByVal ComN As Integer, ByVal ParamArray args() As String)
        Me.ComN = ComN
        Line = Process.Start("socat", "pty,raw,echo=0,link=COM" & ComN & " pty,raw,echo=0,link=SENSORS" & ComN)
        Pump(Function() IO.File.Exists("COM" & ComN) AndAlso IO.File.Exists("SENSORS" & ComN))
        If args.Length = 0 Then Return

        Dim psi As New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/SensorBus/bin/Debug/net48/SensorBus.exe") & " SENSORS" & ComN & " " & String.Join(" ", args))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Bus = Process.Start(psi)
        AddHandler Bus.OutputDataReceived, Sub(s, e)
                                               SyncLock Output
                                                   If e.Data IsNot Nothing Then Output.Add(e.Data)
                                               End SyncLock
                                           End Sub
        Bus.BeginOutputReadLine()
        If Not Pump(Function() Printed("SensorBus on")) Then
            Dispose()
            Throw New Exception("SensorBus did not start")
        End If
    End Sub

    ''' <summary>True once SensorBus has printed a line holding text.</summary>
    Public Function Printed(ByVal text As String) As Boolean
        SyncLock Output
            Return Output.Exists(Function(l) l.Contains(text))
        End SyncLock
    End Function

    ''' <summary>Runs the message loop until done gives True or seconds pass.</summary>
    Public Shared Function Pump(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until done()
            If Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Bus IsNot Nothing AndAlso Not Bus.HasExited Then Bus.Kill()
        Line.Kill()
        Line.WaitForExit()
        IO.File.Delete("COM" & ComN)
        IO.File.Delete("SENSORS" & ComN)
    End Sub

End Class
