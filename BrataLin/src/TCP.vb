Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading
Module TCP

#Region "TCP Stuff"
    Private client1 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client2 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client3 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client4 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client5 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client6 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client7 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client8 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client9 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client10 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client11 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client12 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client13 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client14 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client15 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private client16 As Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

    Private buffer(65535) As Byte

    Public Class StateObject
        ' Client socket.
        Public workSocket As Socket = Nothing
        ' Size of receive buffer.
        Public BufferSize As Integer = 1024
        ' Receive buffer.
        Public buffer(BufferSize) As Byte
        ' Received data string.
        Public sb As New StringBuilder
    End Class ' StateObject


    Public Class AsynchronousClient
        Shared port As Integer = 10001

        Public Shared Sub Receive(ByVal nDev As Integer)
            Dim buf(200000) As Byte
            Dim i As Integer
            Dim n As Integer
            Try
                n = GetClientHandle(nDev).Available
                If n > 0 Then
                    GetClientHandle(nDev).Receive(buf, 0, n, SocketFlags.Partial)
                    For i = 0 To n - 1
                        If buf(i) = 0 Then
                            Form1.Label7.Text = Val(Form1.Label7.Text) + 1
                        Else
                            nRx(nRxPtr) = buf(i)
                            nRxPtr += 1
                        End If
                    Next

                End If
            Catch e As Exception
                Console.WriteLine(e.ToString())
                MsgBox("Error in EnetReceive: " & e.ToString())
            End Try

        End Sub

        Private Shared connectDone As New ManualResetEvent(False)
        Private Shared sendDone As New ManualResetEvent(False)
        Private Shared receiveDone As New ManualResetEvent(False)
        Private Shared receive1Done As New ManualResetEvent(False)

        Public Shared Sub StartClient(ByVal nDev As Integer)

            ' Connect to a remote device.
            Dim sIP As String
            Try

                sIP = m_nComIP(nDev, 0) & "." & m_nComIP(nDev, 1) & "." & m_nComIP(nDev, 2) & "." & m_nComIP(nDev, 3)
                ' Establish the remote endpoint for the socket.
                Dim address As IPAddress = IPAddress.Parse(sIP)
                Dim remoteEP = New IPEndPoint(address, port)

                ' Connect to the remote endpoint.
                GetClientHandle(nDev).Connect(remoteEP)
                Do While Not GetClientHandle(nDev).Connected
                    Application.DoEvents()
                Loop
                If Not GetClientHandle(nDev).Connected Then MsgBox("Winsock error: " & Convert.ToString(Marshal.GetLastWin32Error()))
            Catch e As Exception
                Console.WriteLine(e.ToString())
                MsgBox("Unable to connect to Navigator at address " & sIP, MsgBoxStyle.Critical, "Navigator")
                StatusStr = "Offline"
                DoConnect = False
                Setup.RadioButton1.Enabled = True
                Setup.RadioButton2.Enabled = True
                DoOnce(0) = False
                EnetTrying = False
                ConnectStatus = 2
            End Try
            EnetTrying = False
        End Sub

        Public Shared Sub ConnectCallback(ByVal ar As IAsyncResult)
            ' Retrieve the socket from the state object.
            Dim client As Socket = CType(ar.AsyncState, Socket)

            ' Complete the connection.
            client.EndConnect(ar)

            ' Signal that the connection has been made.
            connectDone.Set()
        End Sub 'ConnectCallback

        Private Shared Sub ConnectCallbackold(ByVal ar As IAsyncResult)
            Try
                ' Retrieve the socket from the state object.
                Dim client As Socket = CType(ar.AsyncState, Socket)

                ' Complete the connection.
                client.EndConnect(ar)

                Console.WriteLine("Socket connected to {0}", _
                    client.RemoteEndPoint.ToString())

                ' Signal that the connection has been made.
                connectDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'ConnectCallbackold


        Public Shared Sub Send(ByVal dev As Integer, ByVal [data] As String)
            ' Convert the string data to byte data using ASCII encoding.
            Dim byteData As Byte() = Encoding.ASCII.GetBytes([data])

            ' Begin sending the data to the remote device.
            Select Case dev
                Case 0
                    client1.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback1), GetClientHandle(dev))
                Case 1
                    client2.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback2), GetClientHandle(dev))
                Case 2
                    client3.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback3), GetClientHandle(dev))
                Case 3
                    client4.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback4), GetClientHandle(dev))
                Case 4
                    client5.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback5), GetClientHandle(dev))
                Case 5
                    client6.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback6), GetClientHandle(dev))
                Case 6
                    client7.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback7), GetClientHandle(dev))
                Case 7
                    client8.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback8), GetClientHandle(dev))
                Case 8
                    client9.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback9), GetClientHandle(dev))
                Case 9
                    client10.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback10), GetClientHandle(dev))
                Case 10
                    client11.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback11), GetClientHandle(dev))
                Case 11
                    client12.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback12), GetClientHandle(dev))
                Case 12
                    client13.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback13), GetClientHandle(dev))
                Case 13
                    client14.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback14), GetClientHandle(dev))
                Case 14
                    client15.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback15), GetClientHandle(dev))
                Case 15
                    client16.BeginSend(byteData, 0, byteData.Length, 0, New AsyncCallback(AddressOf SendCallback16), GetClientHandle(dev))
            End Select

            receiveDone.Reset()
        End Sub 'Send


        Private Shared Sub SendCallback1(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client1

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback2(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client2
                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback3(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client3

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback4(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client4
                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback5(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client5
                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback


        Private Shared Sub SendCallback6(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client6

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback7(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client7
                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback8(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client8
                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback


        Private Shared Sub SendCallback9(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client9

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback10(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client10

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback11(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client11

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback


        Private Shared Sub SendCallback12(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client12

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback13(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client13

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback14(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client14

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback


        Private Shared Sub SendCallback15(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client15

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

        Private Shared Sub SendCallback16(ByVal ar As IAsyncResult)
            Try
                Dim client As Socket = client16

                ' Complete sending the data to the remote device.
                Dim bytesSent As Integer = client.EndSend(ar)

                ' Signal that all bytes have been sent.
                sendDone.Set()
            Catch e As Exception
                Console.WriteLine(e.ToString())
            End Try
        End Sub 'SendCallback

    End Class 'AsynchronousClient

    Public Function GetClientHandle(ByVal dev As Integer) As Socket
        Select Case dev
            Case 0
                GetClientHandle = client1
            Case 1
                GetClientHandle = client2
            Case 2
                GetClientHandle = client3
            Case 3
                GetClientHandle = client4
            Case 4
                GetClientHandle = client5
            Case 5
                GetClientHandle = client6
            Case 6
                GetClientHandle = client7
            Case 7
                GetClientHandle = client8
            Case 8
                GetClientHandle = client9
            Case 9
                GetClientHandle = client10
            Case 10
                GetClientHandle = client11
            Case 11
                GetClientHandle = client12
            Case 12
                GetClientHandle = client13
            Case 13
                GetClientHandle = client14
            Case 14
                GetClientHandle = client15
            Case 15
                GetClientHandle = client16
        End Select
    End Function

    Function ClientIsConnected(ByVal dev As Integer) As Boolean
        ClientIsConnected = GetClientHandle(dev).Connected
    End Function

#End Region

End Module
