' Stand-in for MessagingToolkit.QRCode.Codec.QRCodeEncoder, which can't be had here: it hands the
' text on to the QRCoder package, which draws the real QR code.
Namespace MessagingToolkit.QRCode.Codec

    Public Class QRCodeEncoder
        Public Function Encode(content As String) As Bitmap
            Using gerador As New QRCoder.QRCodeGenerator, dados = gerador.CreateQrCode(content, QRCoder.QRCodeGenerator.ECCLevel.M),
                  codigo As New QRCoder.QRCode(dados)
                Return codigo.GetGraphic(4)
            End Using
        End Function
    End Class

End Namespace
