Imports System.Net
Imports System.Net.Sockets
Public Class tenEcmReceive

    Private t As System.Threading.Thread
    Private AsynOp As System.ComponentModel.AsyncOperation
    Private _UdpPort As Integer
    Private _ShuttingDown As Boolean

    Public Event PacketReceived(ByVal Packet As String)
    Public Event ReceiveError(ByVal ErrorMessage As String)

    Private aEndPoint As IPEndPoint
    Private aUdpClient As UdpClient

    Public Sub New(ByVal UdpPort As Integer)

        ' The port and AsynOp are set before t.Start because Listener reads both as soon as it
        ' runs.
        t = New System.Threading.Thread(AddressOf Me.Listener)
        _UdpPort = UdpPort
        ' CreateOperation captures the constructing thread's synchronization context, so Post
        ' delivers both events on that thread (the UI thread under Windows Forms). Construct this
        ' class on the thread that handles the events.
        AsynOp = System.ComponentModel.AsyncOperationManager.CreateOperation(Nothing)
        t.Start()

    End Sub

    Public Sub ShutDown()

        _ShuttingDown = True
        t.Join(20000)

        ' A port that IPEndPoint refuses leaves the Listener without a client.
        If aUdpClient IsNot Nothing Then aUdpClient.Close()
        aUdpClient = Nothing
        aEndPoint = Nothing

    End Sub

    Private Sub Listener()

        Dim recievedData As Byte()
        Dim Message As String

        While True

            Try

                aEndPoint = New IPEndPoint(IPAddress.Any, _UdpPort)
                aUdpClient = New UdpClient
                ' Socket options must be set before Bind. ReuseAddress lets a rebuilt client bind
                ' the same port again after a failure.
                aUdpClient.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
                aUdpClient.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReceiveBuffer, 10000)
                ' A timed-out Receive throws every second, so the loop re-checks _ShuttingDown
                ' well within ShutDown's 20 second Join.
                aUdpClient.Client.ReceiveTimeout = 1000       'this allows the client to close quicker
                aUdpClient.Client.Bind(aEndPoint)

                While True                          'start recieving loop

                    Try

                        ' Receive replaces aEndPoint with the sender's address. The next rebuild
                        ' makes a new endpoint anyway.
                        recievedData = aUdpClient.Receive(aEndPoint)
                        ' A packet that arrives after shutdown is requested is dropped, not
                        ' posted.
                        If _ShuttingDown Then Exit Sub    'If we have shut down then leave the thread

                        ' ASCII turns any byte above 127 into "?".
                        Message = System.Text.Encoding.ASCII.GetString(recievedData)
                        AsynOp.Post(AddressOf Me.ReceivedCallback, Message)

                    Catch se As SocketException

                        ' Checked first, so errors caused by closing the socket during shutdown
                        ' are never reported.
                        If _ShuttingDown Then                                'so if we shutting down then you might throw a awkward exception here
                            Exit Sub                               'If we have shut down then leave the thread
                        ElseIf se.SocketErrorCode = System.Net.Sockets.SocketError.TimedOut Then
                        Else
                            Message = "Receive Socket Error= " & se.SocketErrorCode.ToString
                            AsynOp.Post(AddressOf Me.ErrorCallback, Message)
                        End If

                    Catch ex As Exception

                        If _ShuttingDown Then
                            Exit Sub                               'If we have shut down then leave the thread
                        Else
                            Message = "Listener Exception= " & ex.Message
                            AsynOp.Post(AddressOf Me.ErrorCallback, Message)
                        End If
                    End Try

                    If _ShuttingDown Then
                        Exit Sub                               'If we have shut down then leave the thread
                    End If

                End While

            Catch ex2 As SocketException

                If _ShuttingDown Then
                    Exit While                                 'If we have shut down a go of the thread then exit disposing the closing UdpClient
                Else
                    Try                                   'now things have gone wrong and we have to start the process all over again
                        aUdpClient.Close()                  'The may be a close exception or something else wrong
                    Catch exit_ex As Exception  'This might throw us out here if we are trying to shutdown before we restart
                        If _ShuttingDown Then
                            Exit While                               'If we have shut down a go of the thread then exit disposing the closing UdpClient
                        End If
                    End Try
                    ' Socket errors in setup, such as Bind, are reported, close the client and retry
                    ' the whole setup after 3 seconds.
                    Message = "Listener Socket Error= " & ex2.SocketErrorCode.ToString
                    AsynOp.Post(AddressOf Me.ErrorCallback, Message)
                    System.Threading.Thread.Sleep(3000)               'lets wait for a bit before we try again
                End If


            Catch ex3 As Exception

                Try
                    aUdpClient.Close()
                Catch exit_ex2 As Exception
                    If _ShuttingDown Then
                        Exit While
                    Else     'We do not want to post in the Window during shutting down since the control might have been disposed of
                        Message = "Listener Exception trying to Close Conncection= " & ex3.Message
                        AsynOp.Post(AddressOf Me.ErrorCallback, Message)
                    End If
                End Try
                System.Threading.Thread.Sleep(6000)               'lets wait for a bit before we try again

            End Try
        End While

    End Sub

    Private Sub ReceivedCallback(ByVal s As Object)
        RaiseEvent PacketReceived(CStr(s))
    End Sub

    Private Sub ErrorCallback(ByVal s As Object)
        RaiseEvent ReceiveError(CStr(s))
    End Sub

End Class
