' Opens a TcpClient connection with a time limit: Connect starts an asynchronous connect and
' blocks on a reset event that the callback sets whether the connect succeeds or fails. The
' callback leaves its outcome in the success flag and exception fields, which Connect reads after
' the wait.
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Class cliConnector
        Private IsConnectionSuccessful As Boolean = False
        Private socketexception As Exception
        Private TimeoutObject As New System.Threading.ManualResetEvent(False)

        Public Function Connect(remoteEndPoint As System.Net.IPEndPoint, timeoutMSec As Integer) As System.Net.Sockets.TcpClient
            TimeoutObject.Reset()
            socketexception = Nothing
            Dim serverip As String = remoteEndPoint.Address.ToString()
            Dim serverport As Integer = remoteEndPoint.Port
            Dim client As New System.Net.Sockets.TcpClient()
            client.BeginConnect(serverip, serverport, New AsyncCallback(AddressOf CallBackMethod), client)
            ' WaitOne returns False when the timeout expires before the callback has signalled, so
            ' the client is closed and a TimeoutException is thrown instead.
            If TimeoutObject.WaitOne(timeoutMSec, False) Then
                If IsConnectionSuccessful Then
                    Return client
                Else
                    client.Close()
                    Throw socketexception
                End If
            Else
                client.Close()
                Throw New TimeoutException("Connection Timed Out")
            End If
        End Function

        Private Sub CallBackMethod(asyncresult As IAsyncResult)
            Try
                ' Clearing the flag first stops a success left over from an earlier call from
                ' carrying into this one, since Connect only resets the exception field.
                IsConnectionSuccessful = False
                Dim client As System.Net.Sockets.TcpClient = CType(asyncresult.AsyncState, System.Net.Sockets.TcpClient)
                If client IsNot Nothing Then
                    ' EndConnect comes first: it raises the connect's own error.
                    client.EndConnect(asyncresult)
                    Dim stream As System.Net.Sockets.NetworkStream = client.GetStream()
                    IsConnectionSuccessful = True
                End If
            Catch ex As Exception
                IsConnectionSuccessful = False
                socketexception = ex
            Finally
                ' Setting the event in Finally wakes Connect on failure as well as success.
                TimeoutObject.Set()
            End Try
        End Sub
    End Class

    Public Delegate Sub UpdateProgressEventHandler(current As Integer, total As Integer)
End Class
