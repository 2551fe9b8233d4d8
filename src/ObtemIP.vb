''' <summary>Name and IP address of this station.</summary>
Public Class ObtemIP

    Public Shared Function ObtemHostName() As String
        Return System.Net.Dns.GetHostName()
    End Function

    ''' <summary>The first IPv4 address of this station that is not the loopback one; "127.0.0.1" when there is no other.</summary>
    Public Shared Function ObtemEnderecoIP() As String
        Try
            For Each vEndereco As System.Net.IPAddress In System.Net.Dns.GetHostAddresses(ObtemHostName())
                If vEndereco.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork AndAlso Not System.Net.IPAddress.IsLoopback(vEndereco) Then
                    Return vEndereco.ToString
                End If
            Next
        Catch ex As Exception
        End Try
        Return "127.0.0.1"
    End Function

End Class
