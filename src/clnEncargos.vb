''' <summary>Encargos sobre o custo dos produtos, como ICMS e IPI da nota de compra (tabela tbencargos).</summary>
Public Class clnEncargos

    Public Property descricao As String = ""
    Public Property tipo As Integer
    Public Property tipovencimento As Integer
    Public Property diavencimento As Integer
    Public Property mesvencimento As Integer
    Public Property reembolsavel As Boolean

    ''' <summary>O próximo código (o maior + 1; 1 com a tabela vazia).</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        Return dd.RetornarIdNumerico("select max(idencargo) from " & vNomeEsquema & "tbencargos") + 1
    End Function

    Public Sub Gravar()
        Dim dd As New clsDados
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbencargos (descricao, tipo, tipovencimento, diavencimento, mesvencimento, reembolsavel) values (@p0, @p1, @p2, @p3, @p4, @p5)",
                           descricao, tipo, tipovencimento, diavencimento, mesvencimento, reembolsavel)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbencargos where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
