''' <summary>COFINS taxations, like the PIS ones in tbtribpis (table tbtribcofins).</summary>
Public Class clnTribcofins
    Inherits clnTabelas

    ' Buscar, Gravar, Editar and Excluir work on the table's columns (frmTribcofins).
    Public Sub New()
        MyBase.New("tbtribcofins")
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbtribcofins where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
