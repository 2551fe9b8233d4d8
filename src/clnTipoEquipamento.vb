''' <summary>Equipment types serviced in the service orders (table tbtipoequipamento).</summary>
Public Class clnTipoEquipamento

    Public Property codtipoequipamento As Integer
    Public Property descricao As String = ""
    Public Property valor_hora As Decimal
    Public Property tempo_medio As Decimal
    Public Property tempo As String = ""
    Public Property arquivoimagem As String = ""
    ''' <summary>
    ''' Rows found by the last Buscar; when it is 0 the other properties keep whatever values they
    ''' had before.
    ''' </summary>
    Public Property NumRegistros As Integer

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        ' Example: a largest code of 7 gives 8.
        Return dd.RetornarNumero("select max(codtipoequipamento) from " & vNomeEsquema & "tbtipoequipamento") + 1
    End Function

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        ' Campo is put into the SQL text as a column name, while the value is bound as @p0; only
        ' the first matching row is loaded.
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbtipoequipamento where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        codtipoequipamento = r("codtipoequipamento")
        ' A null column skips its assignment, so the property keeps its previous or default value
        ' rather than being cleared.
        If Not IsDBNull(r("descricao")) Then descricao = r("descricao")
        If Not IsDBNull(r("valor_hora")) Then valor_hora = r("valor_hora")
        If Not IsDBNull(r("tempo_medio")) Then tempo_medio = r("tempo_medio")
        If Not IsDBNull(r("tempo")) Then tempo = r("tempo")
        If Not IsDBNull(r("arquivoimagem")) Then arquivoimagem = r("arquivoimagem")
    End Sub

    Public Sub Gravar()
        Dim dd As New clsDados
        ' codtipoequipamento is not inserted; the record's key is not written by this command, and
        ' there is no vGerarCodigo branch here as in the other classes.
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbtipoequipamento (descricao, valor_hora, tempo_medio, tempo, arquivoimagem) values (@p0, @p1, @p2, @p3, @p4)",
                           descricao, valor_hora, tempo_medio, tempo, arquivoimagem)
    End Sub

    Public Sub Editar()
        Dim dd As New clsDados
        ' The values follow the placeholders in order, with the key last as @p5, so
        ' codtipoequipamento must hold the record's code, for example after Buscar.
        dd.ExecutarComando("update " & vNomeEsquema & "tbtipoequipamento set descricao = @p0, valor_hora = @p1, tempo_medio = @p2, tempo = @p3, arquivoimagem = @p4 where codtipoequipamento = @p5",
                           descricao, valor_hora, tempo_medio, tempo, arquivoimagem, codtipoequipamento)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbtipoequipamento where codtipoequipamento = @p0", codtipoequipamento)
    End Sub

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        ' pLinhas is appended as text after limit, capping the rows returned; arquivoimagem is
        ' left out of the result columns.
        Return dd.RetornarDataSet("select codtipoequipamento, descricao, valor_hora, tempo_medio, tempo from " & vNomeEsquema & "tbtipoequipamento where " & Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

End Class
