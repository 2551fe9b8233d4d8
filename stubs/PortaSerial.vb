' Stand-in for a device on a serial port (the coupon printer that frmImpSerial tests, a GPRS modem),
' which can't be had here: there is no serial port, and Mono's SerialPort can't open the
' pseudo-terminal that could stand for one (it sets DTR, which a pty refuses). PortaSerial is the
' program's SerialPort: a port whose name was given to a stand-in device (DispositivoSerial.Conectar,
' or the environment variable MILERO_PORTA_SERIAL holding that name, several split by ";") is served
' by that device (a name there given as "COM3=modem" gets a ModemGPRS, any other a plain device, a
' printer, that prints what it gets on the program's output). What the program writes is kept in the
' device's Recebido; what it answers (Responder, given what it got) is read back with ReadExisting,
' announced through DataReceived. Any other name opens the real port.
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Text

Public Class PortaSerial
    Inherits SerialPort

    Private Dispositivo As DispositivoSerial
    Private ReadOnly Resposta As New StringBuilder

    Public Shadows Event DataReceived As SerialDataReceivedEventHandler

    Public Sub New(container As IContainer)
        MyBase.New(container)
        AddHandler MyBase.DataReceived, Sub(s, e) RaiseEvent DataReceived(Me, e)
    End Sub

    Public Shadows ReadOnly Property IsOpen As Boolean
        Get
            Return Dispositivo IsNot Nothing OrElse MyBase.IsOpen
        End Get
    End Property

    Public Shadows Sub Open()
        Dispositivo = DispositivoSerial.Na(PortName)
        If Dispositivo Is Nothing Then MyBase.Open()
    End Sub

    Public Shadows Sub Close()
        If Dispositivo Is Nothing Then MyBase.Close()
        Dispositivo = Nothing
    End Sub

    Public Shadows Sub Write(text As String)
        If Dispositivo Is Nothing Then
            MyBase.Write(text)
            Exit Sub
        End If
        Resposta.Append(Dispositivo.Receber(text))
        If Resposta.Length > 0 Then RaiseEvent DataReceived(Me, Nothing)
    End Sub

    Public Shadows Sub WriteLine(text As String)
        Write(text & NewLine)
    End Sub

    Public Shadows Function ReadExisting() As String
        If Dispositivo Is Nothing Then Return MyBase.ReadExisting()
        Dim Texto As String = Resposta.ToString
        Resposta.Clear()
        Return Texto
    End Function
End Class

Public Class DispositivoSerial
    Private Shared ReadOnly Portas As New Dictionary(Of String, DispositivoSerial)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>All the program sent to the device.</summary>
    Public ReadOnly Property Recebido As New StringBuilder
    ''' <summary>The device's answer to what it got ("" or Nothing for none).</summary>
    Public Property Responder As Func(Of String, String)

    ''' <summary>Puts the device on the port named pPorta.</summary>
    Public Shared Sub Conectar(pPorta As String, pDispositivo As DispositivoSerial)
        SyncLock Portas
            Portas(pPorta) = pDispositivo
        End SyncLock
    End Sub

    Friend Shared Function Na(pPorta As String) As DispositivoSerial
        SyncLock Portas
            Dim Nomes As String = Environment.GetEnvironmentVariable("MILERO_PORTA_SERIAL") & ""
            If Not Portas.ContainsKey(pPorta) AndAlso Nomes.Split(";"c).Select(Function(n) n.Split("="c)(0)).Contains(pPorta, StringComparer.OrdinalIgnoreCase) Then
                Portas(pPorta) = If(Nomes.Split(";"c).Contains(pPorta & "=modem", StringComparer.OrdinalIgnoreCase), New ModemGPRS, New DispositivoSerial With {.Responder = Function(t) Imprimir(pPorta, t)})
            End If
            Return If(Portas.ContainsKey(pPorta), Portas(pPorta), Nothing)
        End SyncLock
    End Function

    ' A plain device named in MILERO_PORTA_SERIAL (a printer) prints on the program's output what it
    ' gets, as the modem prints its SMS, and answers nothing.
    Private Shared Function Imprimir(pPorta As String, pTexto As String) As String
        Console.WriteLine("Impressora na porta " & pPorta & ":")
        Console.WriteLine(pTexto)
        Return ""
    End Function

    Friend Function Receber(pTexto As String) As String
        Recebido.Append(pTexto)
        If Responder Is Nothing Then Return ""
        Return Responder(pTexto) & ""
    End Function
End Class
