''' <summary>
''' Displays a payment method's image in PicturePix when the form loads, and closes after an
''' informational prompt. The record id is read from lblidformaefetivapg during Load.
''' </summary>
Public Class frmQrcodePix

    Private Sub frmQrcodePix_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)

        carregaQrCodePix()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        MsgBox("Confirme o recebimento sem seu aplicativo do banco", vbInformation, Me.Text)

        Close()

    End Sub

    Private Sub carregaQrCodePix()
        ' Non-numeric id text skips everything, leaving PicturePix as designed.
        If IsNumeric(lblidformaefetivapg.Text) Then
            PicturePix.Visible = False

            Try

                Dim formaPagtoX As New clnFormaefetivapg

                formaPagtoX.buscarForma("idformaefetivapg", lblidformaefetivapg.Text)

                ' Null or empty arquivoimagem skips the image load, yet the box is still shown.
                If Not IsDBNull(formaPagtoX.arquivoimagem) Then
                    If formaPagtoX.arquivoimagem <> "" Then
                        Dim dadosx As New clsDados

                        dadosx.retornaBlobDeArquivoMy("tbformaefetivapg", "idformaefetivapg", formaPagtoX.idformaefetivapg, "logo", "", PicturePix)

                    End If
                End If

                PicturePix.Visible = True

            Catch ex As Exception
                ' Any failure leaves PicturePix hidden.
                MsgBox(ex.Message, vbCritical, Me.Text)
            End Try

        End If
    End Sub

End Class
