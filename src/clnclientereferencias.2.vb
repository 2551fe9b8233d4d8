''' <summary>What FrmClientes needs to keep a client's references: the client, saving and the list.</summary>
Partial Public Class clnclientereferencias

    Public Property codcliente As Integer

    ''' <summary>The next reference code (the largest + 1; 1 with the table empty).</summary>
    Public Function buscarcod() As Integer
        Dim dd As New clsDados
        Return dd.RetornarIdNumerico("select max(codclientereferencia) from " & vNomeEsquema & "tbclientereferencias") + 1
    End Function

    Public Sub gravar()
        Dim dd As New clsDados
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbclientereferencias (codcliente, nomereferencia, tiporeferencia, nomecontato, departamento, cargo, " &
                           "telefone, email, tiporeferenciadada, datacontato, valor, dataadmissao" & If(vGerarCodigo, ", codclientereferencia", "") & ") " &
                           "values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11" & If(vGerarCodigo, ", @p12", "") & ")",
                           codcliente, nomereferencia, tiporeferencia, nomecontato, departamento, cargo, telefone, email, tiporeferenciadada,
                           datacontato, valor, dataadmissao, codclientereferencia)
    End Sub

    Public Sub editar()
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & "tbclientereferencias set codcliente=@p0, nomereferencia=@p1, tiporeferencia=@p2, nomecontato=@p3, " &
                           "departamento=@p4, cargo=@p5, telefone=@p6, email=@p7, tiporeferenciadada=@p8, datacontato=@p9, valor=@p10, dataadmissao=@p11 " &
                           "where codclientereferencia=@p12",
                           codcliente, nomereferencia, tiporeferencia, nomecontato, departamento, cargo, telefone, email, tiporeferenciadada,
                           datacontato, valor, dataadmissao, codclientereferencia)
    End Sub

    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbclientereferencias where " & campo & " " & parametro & " @p0 order by codclientereferencia", valor)
    End Function
End Class
