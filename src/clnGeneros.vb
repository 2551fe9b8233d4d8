''' <summary>Product genres (table tbgeneros).</summary>
Public Class clnGeneros

    Public Property idgenero As Integer
    Public Property codigogenero As String = ""
    Public Property descricao As String = ""
    Public Property NumRegistros As Integer

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        Return dd.RetornarNumero("select max(idgenero) from " & vNomeEsquema & "tbgeneros") + 1
    End Function

    ''' <summary>
    ''' NumRegistros holds the number of matches, and with zero the properties keep their values.
    ''' Only the first row is read. codigogenero is a text code, separate from the numeric key
    ''' idgenero.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbgeneros where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        idgenero = ds.Tables(0).Rows(0)("idgenero")
        If Not IsDBNull(ds.Tables(0).Rows(0)("codigogenero")) Then codigogenero = ds.Tables(0).Rows(0)("codigogenero")
        If Not IsDBNull(ds.Tables(0).Rows(0)("descricao")) Then descricao = ds.Tables(0).Rows(0)("descricao")
    End Sub

    Public Sub Gravar()
        Dim dd As New clsDados
        ' The column list and values grow together. With vGerarCodigo on, idgenero is appended as
        ' @p2 and must be set first, for instance from BuscarCod. With it off, idgenero is passed
        ' but not referenced, and the key the database creates is not read back, since Gravar
        ' returns nothing.
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbgeneros (codigogenero, descricao" & If(vGerarCodigo, ", idgenero", "") & ") values (@p0, @p1" & If(vGerarCodigo, ", @p2", "") & ")",
                           codigogenero, descricao, idgenero)
    End Sub

    Public Sub Editar()
        Dim dd As New clsDados
        ' Both codigogenero and descricao are overwritten, located by idgenero (@p2).
        dd.ExecutarComando("update " & vNomeEsquema & "tbgeneros set codigogenero=@p0, descricao=@p1 where idgenero=@p2", codigogenero, descricao, idgenero)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbgeneros where idgenero=@p0", idgenero)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' Campo and Parametro are spliced into the SQL, Valor is bound as @p0, and no order is
        ' set.
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbgeneros where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
