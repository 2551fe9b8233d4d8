' Looks up the image file name stored for one entity, record id and order through clnImagens, and
' returns it trimmed.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports CATBLL.clnCreditoRotativo
Imports CATBLL.clnVendasCapaCartao
Imports MileRo.clsProdutosVantagens
Imports MileRo.clsLoginVendedorSite
Imports CATBLL.clnLancamentoFinanceiro
Imports MessagingToolkit.QRCode.Codec
Imports CATCEF
Imports System.Drawing.Printing

Partial Public Class frmParametros
    Inherits System.Windows.Forms.Form


#Region "Métodos Privados"

    Private Function buscaNomeImagem2(ByVal pEntidade As String, ByVal pIdRegistro As Integer, ByVal pOrdem As Integer) As String

        Dim mclnImagens As New clnImagens
        mclnImagens.Buscar(pEntidade, pIdRegistro, pOrdem, False)

        ' When Buscar finds no rows, the caller gets an empty string rather than Nothing.
        If mclnImagens.NumRegistros > 0 Then
            Return mclnImagens.arquivoimagem.Trim
        Else
            Return ""
        End If

    End Function

#End Region


End Class
