''' <summary>Charges on the products' cost, such as ICMS and IPI of the purchase invoice (table tbencargos).</summary>
Public Class clnEncargos

    Public Property idencargo As Integer
    Public Property descricao As String = ""
    Public Property tipo As Integer
    Public Property tipovencimento As Integer
    Public Property diavencimento As Integer
    Public Property mesvencimento As Integer
    Public Property reembolsavel As Boolean
    ''' <summary>
    ''' Buscar sets this to the number of matching rows; when it is 0 the other properties are left
    ''' as they were.
    ''' </summary>
    Public Property NumRegistros As Integer

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        Return dd.RetornarNumero("select max(idencargo) from " & vNomeEsquema & "tbencargos") + 1
    End Function

    ''' <summary>
    ''' The insert leaves idencargo out, so the property's value is not written and the stored code
    ''' is left to the database; BuscarCod only reads max + 1.
    ''' </summary>
    Public Sub Gravar()
        Dim dd As New clsDados
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbencargos (descricao, tipo, tipovencimento, diavencimento, mesvencimento, reembolsavel) values (@p0, @p1, @p2, @p3, @p4, @p5)",
                           descricao, tipo, tipovencimento, diavencimento, mesvencimento, reembolsavel)
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbencargos where " & Campo & " = @p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        ' Only the first matching row is read, and each null column leaves its property as it was,
        ' so descricao stays empty on a new object.
        Dim r As DataRow = ds.Tables(0).Rows(0)
        idencargo = r("idencargo")
        If Not IsDBNull(r("descricao")) Then descricao = r("descricao")
        If Not IsDBNull(r("tipo")) Then tipo = r("tipo")
        If Not IsDBNull(r("tipovencimento")) Then tipovencimento = r("tipovencimento")
        If Not IsDBNull(r("diavencimento")) Then diavencimento = r("diavencimento")
        If Not IsDBNull(r("mesvencimento")) Then mesvencimento = r("mesvencimento")
        If Not IsDBNull(r("reembolsavel")) Then reembolsavel = r("reembolsavel")
    End Sub

    ''' <summary>
    ''' Every column of the row with code idencargo is overwritten from the properties, so load the
    ''' row with Buscar first; an unset property writes 0, False or empty text.
    ''' </summary>
    Public Sub Editar()
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & "tbencargos set descricao = @p0, tipo = @p1, tipovencimento = @p2, diavencimento = @p3, mesvencimento = @p4, reembolsavel = @p5 where idencargo = @p6",
                           descricao, tipo, tipovencimento, diavencimento, mesvencimento, reembolsavel, idencargo)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        ' Deletes by idencargo alone, so the property must hold the code of the row to remove.
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbencargos where idencargo = @p0", idencargo)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' Campo and Parametro are joined into the SQL as text, so descricao with like gives where
        ' descricao like @p0; Valor is passed through clsDados.ValorDoLiteral.
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbencargos where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class
