' Stand-in for the barcode classes of namespace BarCode (only Code39 is used), which can't be had
' here: it hands the code on to the ZXing.Net package, which draws the real Code 39 bars with the
' code written under them.
Namespace BarCode

    Public Class Code39
        Private ReadOnly codigo As String

        Public Sub New(codigo As String)
            Me.codigo = codigo
        End Sub

        ''' <summary>Two pixels a module, 60 pixels high.</summary>
        Public Function Paint() As Image
            Dim escritor As New ZXing.BarcodeWriter With {.Format = ZXing.BarcodeFormat.CODE_39}
            escritor.Options.Height = 60
            escritor.Options.Width = escritor.Encode(codigo).Width * 2
            Return escritor.Write(codigo)
        End Function
    End Class

End Namespace
