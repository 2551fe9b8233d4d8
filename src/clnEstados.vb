''' <summary>States (federative units) (table tbestados).</summary>
Public Class clnEstados
    Inherits clnTabelas

    ' Buscar, Gravar, Editar and Excluir work on the table's columns (frmEstados).
    Public Sub New()
        MyBase.New("tbestados")
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbestados where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
