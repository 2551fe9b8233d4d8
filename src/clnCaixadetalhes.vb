''' <summary>
''' Saldos do caixa diário por forma de pagamento (tbcaixadetalhes): o saldo inicial e o final de cada forma num caixa (idcaixa).
''' </summary>
Public Class clnCaixadetalhes


    ''' <summary>Os saldos por forma de pagamento do caixa, com a descrição da forma e a data do caixa (campo dataabertura).</summary>
    Public Function PesquisarResumoRPT(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select tbcaixadetalhes.*, tbformaefetivapg.descricao, tbcaixa.dataabertura, tbcaixa.datafechamento From cat.tbcaixadetalhes tbcaixadetalhes " & _
            "Inner Join cat.tbcaixa tbcaixa On tbcaixa.idcaixa = tbcaixadetalhes.idcaixa " & _
            "Left Join cat.tbformaefetivapg tbformaefetivapg On tbformaefetivapg.idformaefetivapg = tbcaixadetalhes.idformaefetivapg " & _
            "Where " & Campo & " " & Parametro & " @p0 Order By tbformaefetivapg.descricao", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>Grava o saldo inicial e o final da forma de pagamento pIdFormaEfetivaPg no caixa pIdCaixa.</summary>
    Public Sub Gravar(ByVal pIdCaixa As Integer, ByVal pIdFormaEfetivaPg As Integer, ByVal pSaldoInicial As Decimal, ByVal pSaldoFinal As Decimal)
        Dim Dados As New clsDados
        Dados.ExecutarComando("Insert Into cat.tbcaixadetalhes (idcaixa, idformaefetivapg, saldoinicial, saldofinal) Values (@p0, @p1, @p2, @p3)", pIdCaixa, pIdFormaEfetivaPg, pSaldoInicial, pSaldoFinal)
    End Sub

    ''' <summary>Apaga os saldos por forma de pagamento do caixa pIdCaixa.</summary>
    Public Sub ExcluirDoCaixa(ByVal pIdCaixa As Integer)
        Dim Dados As New clsDados
        Dados.ExecutarComando("Delete From cat.tbcaixadetalhes Where idcaixa = @p0", pIdCaixa)
    End Sub

End Class
