''' <summary>
''' Balances of the daily cash register per payment method (tbcaixadetalhes): the opening and closing balance of each method in a cash register (idcaixa).
''' </summary>
Public Class clnCaixadetalhes


    ''' <summary>The cash register's balances per payment method, with the method's description and the cash register's date (field dataabertura).</summary>
    Public Function PesquisarResumoRPT(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select tbcaixadetalhes.*, tbformaefetivapg.descricao, tbcaixa.dataabertura, tbcaixa.datafechamento From cat.tbcaixadetalhes tbcaixadetalhes " & _
            "Inner Join cat.tbcaixa tbcaixa On tbcaixa.idcaixa = tbcaixadetalhes.idcaixa " & _
            "Left Join cat.tbformaefetivapg tbformaefetivapg On tbformaefetivapg.idformaefetivapg = tbcaixadetalhes.idformaefetivapg " & _
            "Where " & Campo & " " & Parametro & " @p0 Order By tbformaefetivapg.descricao", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>Writes the opening and closing balance of payment method pIdFormaEfetivaPg in cash register pIdCaixa.</summary>
    Public Sub Gravar(ByVal pIdCaixa As Integer, ByVal pIdFormaEfetivaPg As Integer, ByVal pSaldoInicial As Decimal, ByVal pSaldoFinal As Decimal)
        Dim Dados As New clsDados
        Dados.ExecutarComando("Insert Into cat.tbcaixadetalhes (idcaixa, idformaefetivapg, saldoinicial, saldofinal) Values (@p0, @p1, @p2, @p3)", pIdCaixa, pIdFormaEfetivaPg, pSaldoInicial, pSaldoFinal)
    End Sub

    ''' <summary>Deletes the balances per payment method of cash register pIdCaixa.</summary>
    Public Sub ExcluirDoCaixa(ByVal pIdCaixa As Integer)
        Dim Dados As New clsDados
        Dados.ExecutarComando("Delete From cat.tbcaixadetalhes Where idcaixa = @p0", pIdCaixa)
    End Sub

End Class
