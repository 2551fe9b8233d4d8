''' <summary>Colors of the equipment and products (table tbcores).</summary>
Public Class clnCores
    Inherits clnTabelas

    ' Buscar, Gravar, Editar and Excluir work on the table's columns (frmCores).
    Public Sub New()
        MyBase.New("tbcores")
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbcores where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
