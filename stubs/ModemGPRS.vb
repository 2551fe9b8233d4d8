' Stand-in for the GPRS modem (or mobile phone) on a serial port through which the receivables
' search sends SMS reminders with AT commands, which can't be had here. Put on the port that the
' parameters name for the modem (vPortaModemSMS) with DispositivoSerial.Conectar, it answers the
' text-mode commands as a modem does: OK to AT, AT&F and AT+CMGF=1, the prompt "> " to
' AT+CMGS="number", then, for the text that ends with Ctrl+Z, "+CMGS: n" and OK, keeping each
' message sent as (number, text) in Enviadas and printing it on the program's output.
Public Class ModemGPRS
    Inherits DispositivoSerial

    Public ReadOnly Property Enviadas As New List(Of KeyValuePair(Of String, String))
    Private Numero As String

    Public Sub New()
        Responder = AddressOf Responde
    End Sub

    Private Function Responde(ByVal pTexto As String) As String
        If Numero IsNot Nothing Then
            Enviadas.Add(New KeyValuePair(Of String, String)(Numero, pTexto.TrimEnd(Chr(26))))
            Console.WriteLine("SMS pelo modem para " & Numero & ": " & pTexto.TrimEnd(Chr(26)))
            Numero = Nothing
            Return vbCrLf & "+CMGS: " & Enviadas.Count & vbCrLf & vbCrLf & "OK" & vbCrLf
        End If
        Dim Comando As String = pTexto.Trim.ToUpper
        If Comando.StartsWith("AT+CMGS=") Then
            Numero = pTexto.Trim.Substring(8).Trim(""""c)
            Return vbCrLf & "> "
        End If
        Return vbCrLf & If(Comando.StartsWith("AT"), "OK", "ERROR") & vbCrLf
    End Function
End Class
