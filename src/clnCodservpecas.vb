''' <summary>
''' Parts (products and quantities) that a standard service uses (tbcodservpecas).
''' </summary>
Public Class clnCodservpecas


    Public Function PesquisarGrid(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select a.idcodservpecas, a.idcodserv, a.codproduto, b.descricao, a.qtd From cat.tbcodservpecas a " & _
            "Left Join cat.tbprodutos b On b.codproduto = a.codproduto Where " & Campo & " " & Parametro & " @p0 Order By a.idcodservpecas", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
