Imports System.Runtime.InteropServices

''' <summary>
''' Envia texto ou arquivo, sem formatação, direto à impressora (comandos da impressora inclusos).
''' No Windows vai pelo spooler (winspool.drv); fora dele, ou quando as configurações indicam uma
''' pasta (pastaSpoolImpressao), os bytes são gravados nessa pasta, um arquivo .prn por trabalho.
''' </summary>
Public Class RawPrinterHelper

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Private Class DOCINFOW
        <MarshalAs(UnmanagedType.LPWStr)> Public pDocName As String
        <MarshalAs(UnmanagedType.LPWStr)> Public pOutputFile As String
        <MarshalAs(UnmanagedType.LPWStr)> Public pDataType As String
    End Class

    <DllImport("winspool.drv", EntryPoint:="OpenPrinterW", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Private Shared Function OpenPrinter(ByVal src As String, ByRef hPrinter As IntPtr, ByVal pd As IntPtr) As Boolean
    End Function
    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function ClosePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    <DllImport("winspool.drv", EntryPoint:="StartDocPrinterW", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Private Shared Function StartDocPrinter(ByVal hPrinter As IntPtr, ByVal level As Integer, <[In]()> ByVal di As DOCINFOW) As Boolean
    End Function
    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function EndDocPrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function StartPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function EndPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function
    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function WritePrinter(ByVal hPrinter As IntPtr, ByVal pBytes As Byte(), ByVal dwCount As Integer, ByRef dwWritten As Integer) As Boolean
    End Function

    Public Shared Function SendBytesToPrinter(ByVal szPrinterName As String, ByVal pBytes As Byte()) As Boolean
        If My.Settings.pastaSpoolImpressao.Trim <> "" Or Environment.OSVersion.Platform <> PlatformID.Win32NT Then
            Dim vPasta As String = If(My.Settings.pastaSpoolImpressao.Trim <> "", My.Settings.pastaSpoolImpressao.Trim, IO.Path.Combine(IO.Path.GetTempPath(), "MileRoSpool"))
            IO.Directory.CreateDirectory(vPasta)
            Dim vImpressora As String = String.Join("_", szPrinterName.Split(IO.Path.GetInvalidFileNameChars()))
            IO.File.WriteAllBytes(IO.Path.Combine(vPasta, vImpressora & "_" & Now.ToString("yyyyMMddHHmmssfff") & ".prn"), pBytes)
            Return True
        End If
        Dim hPrinter As IntPtr
        Dim vEscritos As Integer
        Dim vOk As Boolean = False
        If OpenPrinter(szPrinterName.Normalize(), hPrinter, IntPtr.Zero) Then
            If StartDocPrinter(hPrinter, 1, New DOCINFOW With {.pDocName = "MileRo", .pDataType = "RAW"}) Then
                If StartPagePrinter(hPrinter) Then
                    vOk = WritePrinter(hPrinter, pBytes, pBytes.Length, vEscritos)
                    EndPagePrinter(hPrinter)
                End If
                EndDocPrinter(hPrinter)
            End If
            ClosePrinter(hPrinter)
        End If
        Return vOk
    End Function

    Public Shared Function SendFileToPrinter(ByVal szPrinterName As String, ByVal szFileName As String) As Boolean
        Return SendBytesToPrinter(szPrinterName, IO.File.ReadAllBytes(szFileName))
    End Function

    ''' <summary>O texto vai na página de código padrão do sistema (ANSI no Windows).</summary>
    Public Shared Function SendStringToPrinter(ByVal szPrinterName As String, ByVal szString As String) As Boolean
        Return SendBytesToPrinter(szPrinterName, System.Text.Encoding.Default.GetBytes(szString))
    End Function

End Class
