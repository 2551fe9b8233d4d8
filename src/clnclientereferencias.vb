''' <summary>A client's commercial and personal references (table tbclientereferencias).</summary>
Public Class clnclientereferencias

    Public Property codclientereferencia As Integer
    Public Property codcliente As Integer
    Public Property nomereferencia As String = ""
    Public Property tiporeferencia As String = ""
    Public Property nomecontato As String = ""
    Public Property departamento As String = ""
    Public Property cargo As String = ""
    Public Property telefone As String = ""
    Public Property email As String = ""
    Public Property tiporeferenciadada As String = ""
    Public Property datacontato As Date
    Public Property valor As Decimal
    Public Property dataadmissao As Date
    Public Property NumRegistros As Integer

    ''' <summary>
    ''' The key comes from the codclientereferencia property, not from an argument, so it must be
    ''' set before the call; the key itself is not reloaded.
    ''' </summary>
    Public Sub buscar()
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbclientereferencias where codclientereferencia=@p0", codclientereferencia)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        If Not IsDBNull(r("codcliente")) Then codcliente = r("codcliente")
        If Not IsDBNull(r("nomereferencia")) Then nomereferencia = r("nomereferencia")
        If Not IsDBNull(r("tiporeferencia")) Then tiporeferencia = r("tiporeferencia")
        If Not IsDBNull(r("nomecontato")) Then nomecontato = r("nomecontato")
        If Not IsDBNull(r("departamento")) Then departamento = r("departamento")
        If Not IsDBNull(r("cargo")) Then cargo = r("cargo")
        If Not IsDBNull(r("telefone")) Then telefone = r("telefone")
        If Not IsDBNull(r("email")) Then email = r("email")
        If Not IsDBNull(r("tiporeferenciadada")) Then tiporeferenciadada = r("tiporeferenciadada")
        ' Dates that are null stay at the Date type's default value, which is then written back by
        ' gravar or editar.
        If Not IsDBNull(r("datacontato")) Then datacontato = r("datacontato")
        If Not IsDBNull(r("valor")) Then valor = r("valor")
        If Not IsDBNull(r("dataadmissao")) Then dataadmissao = r("dataadmissao")
    End Sub

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function buscarcod() As Integer
        Dim dd As New clsDados
        ' Example: a largest code of 20 gives 21.
        Return dd.RetornarNumero("select max(codclientereferencia) from " & vNomeEsquema & "tbclientereferencias") + 1
    End Function

    ' Values of gravar and editar, in the columns' order; the last (@p12) is codclientereferencia.
    Private Function Valores() As Object()
        ' The array order matches @p0 to @p12 in both gravar and editar, so a new column must be
        ' added here and in both SQL texts at the same position.
        Return New Object() {codcliente, nomereferencia, tiporeferencia, nomecontato, departamento, cargo, telefone, email, tiporeferenciadada,
                             datacontato, valor, dataadmissao, codclientereferencia}
    End Function

    Public Sub gravar()
        Dim dd As New clsDados
        ' All thirteen values are always passed, but @p12 and the key column appear only when
        ' vGerarCodigo is set; then codclientereferencia must be filled first, for example from
        ' buscarcod.
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbclientereferencias (codcliente, nomereferencia, tiporeferencia, nomecontato, departamento, cargo, telefone, " &
                           "email, tiporeferenciadada, datacontato, valor, dataadmissao" & If(vGerarCodigo, ", codclientereferencia", "") &
                           ") values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11" & If(vGerarCodigo, ", @p12", "") & ")", Valores())
    End Sub

    Public Sub editar()
        Dim dd As New clsDados
        ' Every column is rewritten from the properties, so the record should be loaded by buscar
        ' before changing some of them; the key, @p12, picks the row.
        dd.ExecutarComando("update " & vNomeEsquema & "tbclientereferencias set codcliente=@p0, nomereferencia=@p1, tiporeferencia=@p2, nomecontato=@p3, departamento=@p4, " &
                           "cargo=@p5, telefone=@p6, email=@p7, tiporeferenciadada=@p8, datacontato=@p9, valor=@p10, dataadmissao=@p11 where codclientereferencia=@p12", Valores())
    End Sub

    Public Sub excluir()
        Dim dd As New clsDados
        ' The row is chosen by the codclientereferencia property alone.
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbclientereferencias where codclientereferencia=@p0", codclientereferencia)
    End Sub

    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' Campo and parametro go into the SQL text, while the value is bound as @p0; all columns
        ' are returned, sorted by nomereferencia.
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbclientereferencias where " & campo & " " & parametro & " @p0 order by nomereferencia",
                                  clsDados.ValorDoLiteral(valor))
    End Function

End Class
