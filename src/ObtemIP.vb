''' <summary>Nome e endereço IP desta estação.</summary>
Public Class ObtemIP

    Public Shared Function ObtemHostName() As String
        Return System.Net.Dns.GetHostName()
    End Function

    ''' <summary>O primeiro endereço IPv4 desta estação que não é o de loopback; "127.0.0.1" quando não há outro.</summary>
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
