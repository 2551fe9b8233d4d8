''' <summary>Items found with the equipment, by equipment type (table tbitensencontrados).</summary>
Public Class clnItensencontrados
    Inherits clnTabelas

    ' Buscar, Gravar, Editar and Excluir work on the table's columns (frmItensencontrados).
    Public Sub New()
        MyBase.New("tbitensencontrados")
    End Sub

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbitensencontrados where " & Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

End Class
