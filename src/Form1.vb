Imports System.IO
Imports System.Globalization

Public Class Form1
    Friend fn As String
    Friend Port As Integer
    Friend DebugFn As String
    Friend Ecms(4) As Ecm

    Public Sub New()
        InitializeComponent()
        ' My.Settings.EcmEnabled holds one "1" or "0" per ECM, ECM 1 first. An ECM with no flag
        ' there, as after Mono saves a setting that was never set as empty, stays enabled.
        For i As Integer = 0 To 4
            Ecms(i) = New Ecm
            Ecms(i).Enabled = Mid(My.Settings.EcmEnabled, i + 1, 1) <> "0"
        Next
    End Sub

    Friend Sub SaveEcmSettings()
        Dim flags As String = ""
        For i As Integer = 0 To 4
            flags = flags & If(Ecms(i).Enabled, "1", "0")
        Next
        My.Settings.EcmEnabled = flags
        My.Settings.Save()
    End Sub


    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The startup timer may not have created the Receiver yet.
        If Receiver IsNot Nothing Then Receiver.ShutDown()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bPortFound As Boolean = False
        Dim bArgFailed As Boolean = False
        Dim Dlg1 As New Dialog1
        'parse the command line and retrieve the port argument
        While bPortFound = False
            ' A port argument that is not a number falls back to the dialog after the beep.
            If My.Application.CommandLineArgs.Count <> 1 OrElse bArgFailed Then
                Try
                    Dlg1.ShowDialog()
                    Port = CType(Dlg1.txtUdpPort.Text, Integer)
                    bPortFound = True
                Catch ex As Exception
                    bPortFound = False
                    Beep()
                End Try
            Else
                Try
                    Port = CType(My.Application.CommandLineArgs.Item(0), Integer)
                    bPortFound = True
                Catch ex As Exception
                    bPortFound = False
                    bArgFailed = True
                    Beep()
                End Try

            End If
        End While


        'now setup the UI and file writer
        lblUdpPort.Text = "Listening on UDP Port " & Port.ToString

        'add the trailing \ to the temp directory if it is missing,
        'otherwise the filename would not be inside the directory
        fn = My.Computer.FileSystem.SpecialDirectories.Temp
        If fn.Substring(fn.Length - 1, 1) <> "\" Then
            fn = fn & "\"
        End If
        DebugFn = fn & "tenEcmCsvLogger_" & Port.ToString & "_debug.txt"
        fn = fn & "tenEcmCsvLogger_" & Port.ToString & ".csv"
        Label1.Text = "Writing Records to: " & fn

        tmrStartup.Start()
    End Sub

    Private Sub tmrStartup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStartup.Tick
        tmrStartup.Stop()
        ' Started from the timer rather than in Load so the form is on screen before listening
        ' begins.
        Receiver = New tenEcmReceive(Port)
    End Sub
    Friend WithEvents Receiver As tenEcmReceive

    Private Sub ProcessPackets(ByVal p As String) Handles Receiver.PacketReceived
        tenLog(p)
        LogPacket(p)
    End Sub

    Friend Sub tenLog(ByVal p As String) Handles Receiver.ReceiveError
        ListBox1.Items.Add(p)
        ' The oldest entry is at index 0, so the list keeps the last ten.
        If ListBox1.Items.Count > 10 Then
            ListBox1.Items.RemoveAt(0)
        End If
        If My.Settings.DebugOn Then
            My.Computer.FileSystem.WriteAllText(DebugFn, DateTime.Now.ToString & " " & p & vbCrLf, True)
        End If
    End Sub

    Private Sub LogPacket(ByVal s As String)
        Dim dt As DateTime
        ' Records shorter than 24 characters, or whose 14 characters from index 10 are not a valid
        ' MMddyyyyHHmmss time, are shown in the list but not written to the file.
        If s Is Nothing OrElse s.Length < 24 OrElse Not DateTime.TryParseExact(s.Substring(10, 14), "MMddyyyyHHmmss", CultureInfo.InvariantCulture, DateTimeStyles.None, dt) Then
            Return
        End If
        ' The file is opened and closed for each record, so each line reaches disk at once and
        ' earlier runs on the same port are appended to.
        Dim writer As TextWriter = File.AppendText(fn)
        writer.WriteLine(dt.ToString & "," & s)
        writer.Flush()
        writer.Close()
    End Sub

End Class
