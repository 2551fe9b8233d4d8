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

End Class
