Imports System.Net
Imports System.Net.Sockets
Imports System.Threading


Public Class FTPSession_smtp

    'Flag that dictates wether or not our thread is running
    Private run As Boolean = True
    Public Event anzFolge2(ByVal e As class_MeineArgs_base2)
    Public Event anzCounter(ByVal e As class_statistikSMTP)

    ' Server-Related Objects and Members
    Private tcpListener As TcpListener
    Private clientSocket As Socket
    Private _args As class_uebergabeArgs

    Dim clientIP As String = Nothing     'Client ip address
    Dim dataPort As Integer              'Client data port

    Dim arrayClient As New SortedList

    Public Sub New(ByVal args As class_uebergabeArgs)
        _args = args
        tcpListener = args.tcpListener

    End Sub
    ''' <summary>
    ''' Accepts connections until the listener is stopped or the thread aborted, and gives each
    ''' client its own thread. A socket error of one connection ends only that connection.
    ''' </summary>
    Public Sub ProcessThread()

        While run
            Try
                clientSocket = tcpListener.AcceptSocket()
                Dim client As class_Client
                Dim clientIPEnd As System.Net.IPEndPoint = CType(clientSocket.RemoteEndPoint, System.Net.IPEndPoint)
                ' The new client's number is the count of clients added so far.
                client = New class_Client(arrayClient.Count, clientSocket, clientIPEnd.Address.ToString, clientIPEnd.Port, _args)

                ' Handlers are attached before the client thread starts, so none of its messages
                ' are lost.
                AddHandler client.anzFolge, AddressOf addText3
                AddHandler client.anzStatistikSMTP, AddressOf addStatistik
                RaiseEvent anzFolge2(New class_MeineArgs_base2("Client: " & clientIPEnd.Address.ToString & ":" & clientIPEnd.Port.ToString))
                arrayClient.Add(client.ID, client)

                Dim ClientThread As New Thread(AddressOf client.ProcessRequest)
                ClientThread.Start()


            Catch e As Exception
                MsgBox(e.Message)
                RaiseEvent anzFolge2(New class_MeineArgs_base2(e.StackTrace))
                run = TypeOf e Is SocketException AndAlso DirectCast(e, SocketException).SocketErrorCode <> SocketError.Interrupted
            End Try
        End While
    End Sub

    Public Sub addStatistik(ByVal e As class_statistikSMTP)
        RaiseEvent anzCounter(e)
    End Sub
    ''' <summary>
    ''' Rewraps client messages in the argument type the form expects.
    ''' </summary>
    Public Sub addText3(ByVal e As class_MeineArgs_base)
        RaiseEvent anzFolge2(New class_MeineArgs_base2(e.meldung))
    End Sub


End Class
