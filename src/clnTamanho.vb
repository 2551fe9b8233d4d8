''' <summary>Tamanhos (tabela tbtamanho); a consulta mostra o campo tamanho com o nome descricao.</summary>
Public Class clnTamanho
    Inherits clnTabelas

    ' Buscar, Gravar, Editar e Excluir pelas colunas da tabela (frmTamanho).
    Public Sub New()
        MyBase.New("tbtamanho")
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select idtamanho, tamanho as descricao from " & vNomeEsquema & "tbtamanho where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
