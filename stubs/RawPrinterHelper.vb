' Stand-in for RawPrinterHelper, which sends raw bytes to a printer through the Windows spooler
' (winspool.drv) and can't be had here: it keeps what was sent, as (printer name, text), in Sent.
Public Class RawPrinterHelper
    Public Shared ReadOnly Property Sent As New List(Of KeyValuePair(Of String, String))

    Public Shared Function SendStringToPrinter(printerName As String, text As String) As Boolean
        Sent.Add(New KeyValuePair(Of String, String)(printerName, text))
        Return True
    End Function

    Public Shared Function SendFileToPrinter(printerName As String, fileName As String) As Boolean
        Return SendStringToPrinter(printerName, System.IO.File.ReadAllText(fileName))
    End Function
End Class
