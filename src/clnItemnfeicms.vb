''' <summary>The ICMS taxation of each invoice item, as tbitemnfecofins for COFINS (table tbitemnfeicms).</summary>
Public Class clnItemnfeicms

    Public Property ididtribicms As Integer
    Public Property NumRegistros As Integer

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbitemnfeicms where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0)("idtribicms")) Then ididtribicms = ds.Tables(0).Rows(0)("idtribicms")
    End Sub

End Class
