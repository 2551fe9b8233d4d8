''' <summary>Charges on the services, as a percentage of a calculation base (table tbencargosservicos).</summary>
Public Class clnEncargosservicos

    Public Property idencargosservicos As Integer
    Public Property descricao As String = ""
    Public Property percentual As Decimal
    Public Property percentualbasecalc As Decimal
    Public Property NumRegistros As Integer

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        Return dd.RetornarNumero("select max(idencargosservicos) from " & vNomeEsquema & "tbencargosservicos") + 1
    End Function

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbencargosservicos where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        idencargosservicos = r("idencargosservicos")
        ' A null column leaves its property unchanged, so an object reused for a second search
        ' keeps the earlier record's value there.
        If Not IsDBNull(r("descricao")) Then descricao = r("descricao")
        If Not IsDBNull(r("percentual")) Then percentual = r("percentual")
        If Not IsDBNull(r("percentualbasecalc")) Then percentualbasecalc = r("percentualbasecalc")
    End Sub

    ''' <summary>Writes the new charge and returns its code.</summary>
    Public Function Gravar() As Integer
        Dim dd As New clsDados
        ' With vGerarCodigo on, the key is written from idencargosservicos as @p3 and selected
        ' back, so idencargosservicos must be set first, for instance from BuscarCod. With it off,
        ' the database creates the key, and the trailing select reads it with lastval() when vSGBD
        ' is 0, else with last_insert_id(). idencargosservicos is passed in both cases but is only
        ' referenced in the first.
        Return dd.RetornarNumero("insert into " & vNomeEsquema & "tbencargosservicos (descricao, percentual, percentualbasecalc" & If(vGerarCodigo, ", idencargosservicos", "") &
                                     ") values (@p0, @p1, @p2" & If(vGerarCodigo, ", @p3", "") & "); select " & If(vGerarCodigo, "@p3", If(vSGBD = 0, "lastval()", "last_insert_id()")),
                                     descricao, percentual, percentualbasecalc, idencargosservicos)
    End Function

    Public Sub Editar()
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & "tbencargosservicos set descricao=@p0, percentual=@p1, percentualbasecalc=@p2 where idencargosservicos=@p3",
                           descricao, percentual, percentualbasecalc, idencargosservicos)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbencargosservicos where idencargosservicos=@p0", idencargosservicos)
    End Sub

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        ' Campo and Parametro (the comparison, such as = or like) become part of the SQL text,
        ' while Valor, after ValorDoLiteral, is bound as @p0. pLinhas caps how many rows come
        ' back.
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbencargosservicos where " & Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

End Class
