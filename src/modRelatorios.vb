''' <summary>The receivables and payables lists, printed through frmImp for frmImpContas and the accounts searches.</summary>
Public Module modRelatorios

    ''' <summary>
    ''' Receivables from pDataInicial to pDataFinal in the date column pCampoReferencia (vencimento
    ''' or datapgamento): pStatus T all, A open, R or P paid; the accounting code when both ends of
    ''' its range are one code; people pIdPessoaInicial to pIdPessoaFinal; the extra filter pCampo
    ''' pParametro pValor and the order pCampoOrdem (pOrdem descending) when given.
    ''' </summary>
    Public Sub imprimecontasareceber(pDataInicial As String, pDataFinal As String, pCodContaInicial As Integer, pCodContaFinal As Integer,
                                     pIdPessoaInicial As Integer, pIdPessoaFinal As Integer, pStatus As String, pOwner As Form, pCampoReferencia As String,
                                     pCampo As String, pParametro As String, pValor As String, pCampoOrdem As String, pOrdem As Boolean, pReferencia As String)
        imprimeContas("Contas a Receber", pDataInicial, pDataFinal, pCodContaInicial, pCodContaFinal, pIdPessoaInicial, pIdPessoaFinal, pStatus, pOwner,
                      pCampoReferencia, pCampo, pParametro, pValor, pCampoOrdem, pOrdem, pReferencia)
    End Sub

    ''' <summary>The payables, as imprimecontasareceber lists the receivables.</summary>
    Public Sub imprimecontasapagar(pDataInicial As String, pDataFinal As String, pCodContaInicial As Integer, pCodContaFinal As Integer,
                                   pIdPessoaInicial As Integer, pIdPessoaFinal As Integer, pStatus As String, pOwner As Form, pCampoReferencia As String,
                                   pCampo As String, pParametro As String, pValor As String, pCampoOrdem As String, pOrdem As Boolean, pReferencia As String)
        imprimeContas("Contas a Pagar", pDataInicial, pDataFinal, pCodContaInicial, pCodContaFinal, pIdPessoaInicial, pIdPessoaFinal, pStatus, pOwner,
                      pCampoReferencia, pCampo, pParametro, pValor, pCampoOrdem, pOrdem, pReferencia)
    End Sub

    Private Sub imprimeContas(pTitulo As String, pDataInicial As String, pDataFinal As String, pCodContaInicial As Integer, pCodContaFinal As Integer,
                              pIdPessoaInicial As Integer, pIdPessoaFinal As Integer, pStatus As String, pOwner As Form, pCampoReferencia As String,
                              pCampo As String, pParametro As String, pValor As String, pCampoOrdem As String, pOrdem As Boolean, pReferencia As String)
        frmImp.Text = pTitulo
        frmImp.dpDataInicial.Text = pDataInicial
        frmImp.dpDataFinal.Text = pDataFinal
        frmImp.lblCod1.Text = IIf(pCodContaInicial = pCodContaFinal, pCodContaInicial, 0)
        frmImp.lblCodInicial.Text = pIdPessoaInicial
        frmImp.lblCodFinal.Text = pIdPessoaFinal
        frmImp.lblStatus.Text = pStatus
        frmImp.lblReferencia.Text = pCampoReferencia
        frmImp.lblcampo.Text = pCampo
        frmImp.lblparametro.Text = pParametro
        frmImp.lblvalor.Text = pValor
        frmImp.lblordem.Text = pCampoOrdem
        frmImp.chkordem.Checked = pOrdem
        frmImp.lblreferencia2.Text = pReferencia
        frmImp.Owner = pOwner
        frmImp.ShowDialog()
    End Sub

End Module
