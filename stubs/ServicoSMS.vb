' Stand-in for the SMS web services (SMSBarato, SMS Legal, LocaSMS), which can't be had here, and for the
' page the program asks to know whether there is internet. It listens on an address of this machine
' (the settings urlServicoSMS and urlTesteInternet point at it), keeps each form posted to it in
' Recebidos with the last part of the address (the service: "smsbarato", "smslegal", "locasms"),
' announcing it through Recebeu, and answers Resposta ("SUCESSO" unless told otherwise) to every request.
Imports System.Collections.Specialized
Imports System.IO
Imports System.Net

Public Class ServicoSMS
    Implements IDisposable

    Public ReadOnly Property Recebidos As New List(Of KeyValuePair(Of String, NameValueCollection))
    Public Property Resposta As String = "SUCESSO"
    Private ReadOnly Escuta As New HttpListener
    Public Event Recebeu(pServico As String, pCampos As NameValueCollection)

    ''' <summary>pEndereco: the address served, e.g. "http://localhost:8095/".</summary>
    Public Sub New(pEndereco As String)
        Escuta.Prefixes.Add(pEndereco)
        Escuta.Start()
        Escuta.BeginGetContext(AddressOf Atende, Nothing)
    End Sub

    Private Sub Atende(pResultado As IAsyncResult)
        Dim Contexto As HttpListenerContext
        Try
            Contexto = Escuta.EndGetContext(pResultado)
        Catch ex As Exception
            Exit Sub
        End Try
        Escuta.BeginGetContext(AddressOf Atende, Nothing)
        If Contexto.Request.HttpMethod = "POST" Then
            Dim Campos As New NameValueCollection
            Using Leitor As New StreamReader(Contexto.Request.InputStream)
                For Each Par As String In Leitor.ReadToEnd.Split("&"c).Where(Function(p) p.Contains("="))
                    Campos.Add(Uri.UnescapeDataString(Par.Split("="c)(0).Replace("+", " ")), Uri.UnescapeDataString(Par.Split("="c)(1).Replace("+", " ")))
                Next
            End Using
            SyncLock Recebidos
                Recebidos.Add(New KeyValuePair(Of String, NameValueCollection)(Contexto.Request.Url.Segments.Last.Trim("/"c), Campos))
            End SyncLock
            RaiseEvent Recebeu(Contexto.Request.Url.Segments.Last.Trim("/"c), Campos)
        End If
        Dim Bytes As Byte() = Text.Encoding.UTF8.GetBytes(Resposta)
        Contexto.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Contexto.Response.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Escuta.Close()
    End Sub
End Class
