''' <summary>Variations of the product grid, such as color or size (table tbvariacoes); the items of each are in tbvariacoesitens.</summary>
Public Class clnVariacoes

    Public Property idvariacao As Integer
    Public Property descricao As String = ""
    Public Property NumRegistros As Integer

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        ' Example: a largest idvariacao of 4 gives 5.
        Return dd.RetornarNumero("select max(idvariacao) from " & vNomeEsquema & "tbvariacoes") + 1
    End Function

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbvariacoes where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        ' The key is read without a null check, while descricao is assigned only when not null.
        idvariacao = ds.Tables(0).Rows(0)("idvariacao")
        If Not IsDBNull(ds.Tables(0).Rows(0)("descricao")) Then descricao = ds.Tables(0).Rows(0)("descricao")
    End Sub

    ''' <summary>Writes the new variation and returns its code.</summary>
    Public Function Gravar() As Integer
        Dim dd As New clsDados
        ' Insert and select run as one command. With vGerarCodigo, the returned code is the
        ' idvariacao the caller set (@p1), for example from BuscarCod; otherwise vSGBD 0 selects
        ' lastval() (PostgreSQL) and any other value last_insert_id() (MySQL) to return the
        ' generated code. idvariacao is passed even when no placeholder uses it.
        Return dd.RetornarNumero("insert into " & vNomeEsquema & "tbvariacoes (descricao" & If(vGerarCodigo, ", idvariacao", "") & ") values (@p0" & If(vGerarCodigo, ", @p1", "") & "); " &
                                     "select " & If(vGerarCodigo, "@p1", If(vSGBD = 0, "lastval()", "last_insert_id()")), descricao, idvariacao)
    End Function

    Public Sub Editar()
        Dim dd As New clsDados
        ' The variation to change is found by idvariacao, so it must be set, for example by Buscar
        ' or from Gravar's return.
        dd.ExecutarComando("update " & vNomeEsquema & "tbvariacoes set descricao=@p0 where idvariacao=@p1", descricao, idvariacao)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbvariacoes where idvariacao=@p0", idvariacao)
    End Sub

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        ' pLinhas is appended after limit to cap the number of rows returned.
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbvariacoes where " & Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

End Class
