''' <summary>Sizes (table tbtamanho); the search shows the field tamanho under the name descricao.</summary>
Public Class clnTamanho
    Inherits clnTabelas

    ' Buscar, Gravar, Editar and Excluir work on the table's columns (frmTamanho).
    Public Sub New()
        MyBase.New("tbtamanho")
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select idtamanho, tamanho as descricao from " & vNomeEsquema & "tbtamanho where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
