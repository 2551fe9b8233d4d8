''' <summary>Itens encontrados no equipamento, por tipo de equipamento (tabela tbitensencontrados).</summary>
Public Class clnItensencontrados
    Inherits clnTabelas

    ' Buscar, Gravar, Editar e Excluir pelas colunas da tabela (frmItensencontrados).
    Public Sub New()
        MyBase.New("tbitensencontrados")
    End Sub

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbitensencontrados where " & Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

End Class
