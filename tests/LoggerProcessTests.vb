Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Xunit

' The tests share one settings file and one desktop, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the built tenEcmCsvLogger.exe under Mono, as the README does, on the DISPLAY that
''' .ci/run opens: Xvfb with openbox, whose Alt+F4 closes the active window.
''' </summary>
Public Class LoggerProcessTests
    Implements IDisposable

    ''' <summary>
    ''' Each CSV line expected for this record is its DateTime.ToString time, a comma, then the
    ''' record unchanged.
    ''' </summary>
    Private Const First As String = "ECM0000001120120261330011,2,3"
    Private Logger As Process

    ''' <summary>
    ''' Kills a program left running by a failed assertion so it does not keep the port or its
    ''' window for the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Logger IsNot Nothing AndAlso Not Logger.HasExited Then Logger.Kill()
    End Sub

    Private Sub Start(ByVal argument As String)
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tenEcmCsvLogger.exe")
        Logger = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & argument) With {.UseShellExecute = False})
    End Sub

    Private Sub CloseWindow()
        ' --sync makes xdotool wait until a window titled exactly tenEcmCsvLogger exists before
        ' activating it and sending Alt+F4.
        Xdotool("search --sync --name ""^tenEcmCsvLogger$"" windowactivate --sync key alt+F4")
        Assert.True(Logger.WaitForExit(20000), "the program did not end")
    End Sub

    Private Shared Sub Xdotool(ByVal arguments As String)
        Using x As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False})
            ' A hung xdotool is killed after 20 seconds so the test fails instead of hanging.
            If Not x.WaitForExit(20000) Then x.Kill()
            Assert.True(x.HasExited AndAlso x.ExitCode = 0, "xdotool " & arguments)
        End Using
    End Sub

    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim giveUp As DateTime = DateTime.Now.AddSeconds(20)
        While Not condition()
            ' The condition is checked every 100 ms, and the test fails once 20 seconds pass
            ' without it holding.
            Assert.True(DateTime.Now < giveUp, "timed out")
            Threading.Thread.Sleep(100)
        End While
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system pick a free port, which is released when this client is disposed
        ' so the program can bind it.
        Using c As New UdpClient(0)
            Dim port As Integer = CType(c.Client.LocalEndPoint, IPEndPoint).Port
            ' Removes a CSV left on the same port by an earlier run so line counts start at zero.
            File.Delete(CsvPath(port))
            Return port
        End Using
    End Function

    Private Shared Function Listening(ByVal port As Integer) As Boolean
        ' /proc/net/udp shows local ports as four uppercase hex digits after a colon, so port
        ' 5000, for example, is matched as ":1388 ".
        Return File.ReadAllText("/proc/net/udp").Contains(":" & port.ToString("X4") & " ")
    End Function

    Private Shared Sub Send(ByVal port As Integer, ByVal record As String)
        Using c As New UdpClient
            Dim data() As Byte = Text.Encoding.ASCII.GetBytes(record)
            c.Send(data, data.Length, New IPEndPoint(IPAddress.Loopback, port))
        End Using
    End Sub

    Private Shared Function CsvPath(ByVal port As Integer) As String
        Return Path.Combine(Path.GetTempPath(), "tenEcmCsvLogger_" & port & ".csv")
    End Function

    Private Shared Function CsvLines(ByVal port As Integer) As String()
        ' An empty array before the program creates the file lets WaitFor poll from the start.
        Return If(File.Exists(CsvPath(port)), File.ReadAllLines(CsvPath(port)), New String() {})
    End Function

    <Fact>
    Public Sub RecordsWithValidTimesAreAppendedToThePortsCsv()
        Dim port As Integer = FreePort()
        Dim second As String = "ECM0000002123120262359594,5,6"
        Dim expected As New List(Of String) From {New DateTime(2026, 12, 1, 13, 30, 1).ToString & "," & First,
                                                   New DateTime(2026, 12, 31, 23, 59, 59).ToString & "," & second}
        Start(port.ToString)
        WaitFor(Function() Listening(port))
        Send(port, First)
        ' Neither this short record nor the next one is in the expected lines, so both must be
        ' dropped.
        Send(port, "ECM0000003 short")
        Send(port, "ECM0000004133220262561617,8,9")
        Send(port, second)
        ' Waiting for both good lines keeps the window from closing before the second is written.
        WaitFor(Function() CsvLines(port).Length >= 2)
        CloseWindow()
        Assert.Equal(expected, CsvLines(port))

        Start(port.ToString)
        WaitFor(Function() Listening(port))
        Send(port, First)
        WaitFor(Function() CsvLines(port).Length >= 3)
        CloseWindow()
        ' Restarting on the same port appends to the file, so the first line shows up again at the
        ' end.
        expected.Add(expected(0))
        Assert.Equal(expected, CsvLines(port))
    End Sub

    <Fact>
    Public Sub ClosingTheWindowShutsTheReceiverDown()
        Dim port As Integer = FreePort()
        Start(port.ToString)
        WaitFor(Function() Listening(port))
        CloseWindow()
        ' Binding the same port throws if the closed program still holds it, so creating this
        ' client is the check.
        Using again As New UdpClient(port)
        End Using
    End Sub

    <Fact>
    Public Sub PortArgumentThatIsNotANumberIsAskedForWithTheDialog()
        Dim port As Integer = FreePort()
        Start("abc")
        ' A port argument that is not a number brings up this dialog; Tab is pressed, the free
        ' port is typed, and the next call presses Return.
        Xdotool("search --sync --name ""^tenEcmServer UDP Port$"" windowactivate --sync key Tab type " & port)
        Xdotool("key Return")
        WaitFor(Function() Listening(port))
        Send(port, First)
        WaitFor(Function() CsvLines(port).Length = 1)
        CloseWindow()
    End Sub

End Class

