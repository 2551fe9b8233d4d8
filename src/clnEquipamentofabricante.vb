''' <summary>The manufacturers of each equipment type (table tbequipamentofabricante).</summary>
Public Class clnEquipamentofabricante

    Public Property codtipoequipamento As Integer
    Public Property codfabricante As Integer
    Public Property NumRegistros As Integer

    ''' <summary>Searches by the given pair of fields and values; NumRegistros tells how many were found.</summary>
    Public Sub Buscar2(ByVal Campo As String, ByVal Valor As Object, ByVal Campo2 As String, ByVal Valor2 As Object)
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbequipamentofabricante where " & Campo & "=@p0 and " & Campo2 & "=@p1", Valor, Valor2)
        NumRegistros = ds.Tables(0).Rows.Count
    End Sub

    Public Sub Gravar()
        Dim dd As New clsDados
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbequipamentofabricante (codtipoequipamento, codfabricante) values (@p0, @p1)", codtipoequipamento, codfabricante)
    End Sub

End Class
