''' <summary>Fiscal operation codes (CFOP) (table tbcfop).</summary>
Public Class clnCfop
    Inherits clnTabelas

    ' Buscar, Gravar, Editar and Excluir work on the table's columns (frmCfop).
    Public Sub New()
        MyBase.New("tbcfop")
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbcfop where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
