''' <summary>
''' Equipment covered by the clients' contracts (tbclientecontratoitens).
''' </summary>
Public Class clnClientecontratoitens

    ''' <summary>
    ''' Key of the item. Buscar reads it separately, Editar and Excluir address the row by it, and
    ''' Gravar leaves it out of the insert.
    ''' </summary>
    Public Property idclientecontratoitem As Integer
    Public Property idclientecontrato As Integer
    Public Property codtipoequipamento As Integer
    Public Property codfabricante As Integer
    Public Property descfabricante As String = ""
    Public Property codmarcamodelo As Integer
    Public Property descmarca As String = ""
    Public Property cor As String = ""
    Public Property imei As String = ""
    Public Property placa As String = ""
    Public Property operadora As String = ""
    Public Property nrserie As String = ""
    Public Property nrpatrimonio As String = ""
    Public Property tensao As String = ""
    Public Property hodometro As Integer
    Public Property horimetro As Decimal
    Public Property qtdacessorios As Integer
    Public Property descacessorios As String = ""
    Public Property numeronfcompra As String = ""
    Public Property datanfcompra As Date
    Public Property numero As String = ""
    Public Property avarias As String = ""
    Public Property estadoconservacao As String = ""
    Public Property localizacao As String = ""
    Public Property estanocontrato As Boolean
    Public Property numeroultimolacre As String = ""
    Public Property dataultimolacre As Date
    Public Property ultimapreventiva As Date
    Public Property proximapreventiva As Date
    ''' <summary>
    ''' Row count of the last Buscar. When it is 0, the properties are left unchanged.
    ''' </summary>
    Public Property NumRegistros As Integer

    ''' <summary>
    ''' Column list shared by Buscar, Gravar and Editar. Each name must also be the exact name of a
    ''' property of this class, because Buscar finds the property by reflection. Valores must list
    ''' the values in the same order.
    ''' </summary>
    Private Const Campos As String = "idclientecontrato, codtipoequipamento, codfabricante, descfabricante, codmarcamodelo, descmarca, cor, imei, placa, operadora, " &
        "nrserie, nrpatrimonio, tensao, hodometro, horimetro, qtdacessorios, descacessorios, numeronfcompra, datanfcompra, numero, avarias, estadoconservacao, " &
        "localizacao, estanocontrato, numeroultimolacre, dataultimolacre, ultimapreventiva, proximapreventiva"

    Private Function Valores() As Object()
        Return {idclientecontrato, codtipoequipamento, codfabricante, descfabricante, codmarcamodelo, descmarca, cor, imei, placa, operadora,
                nrserie, nrpatrimonio, tensao, hodometro, horimetro, qtdacessorios, descacessorios, numeronfcompra, datanfcompra, numero, avarias, estadoconservacao,
                localizacao, estanocontrato, numeroultimolacre, dataultimolacre, ultimapreventiva, proximapreventiva, idclientecontratoitem}
    End Function

    ''' <summary>
    ''' Loads the first row whose column Campo equals the value, then walks Campos. Each name,
    ''' trimmed of the space after the comma, selects both the column and the property of the same
    ''' name. Convert.ChangeType turns the database value into the property's type, for example a
    ''' long column into Integer. A null column leaves the property with its earlier value.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim ds As DataSet = New clsDados().RetornarDataSet("Select * From cat.tbclientecontratoitens Where " & Campo & " = @p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        ' The key is not in Campos, so it is copied here directly, which needs the column to be
        ' non-null.
        idclientecontratoitem = r("idclientecontratoitem")
        For Each Nome As String In Campos.Split(","c)
            Dim Propriedade = Me.GetType.GetProperty(Nome.Trim)
            If Not IsDBNull(r(Nome.Trim)) Then Propriedade.SetValue(Me, Convert.ChangeType(r(Nome.Trim), Propriedade.PropertyType))
        Next
    End Sub

    Public Sub Gravar()
        Dim Marcas As New List(Of String)
        ' Builds @p0..@p27, one placeholder for each name in Campos, so the placeholder list grows
        ' with the column list and stays aligned with Valores.
        For i As Integer = 0 To Campos.Split(","c).Length - 1
            Marcas.Add("@p" & i)
        Next
        Call New clsDados().ExecutarComando("Insert Into cat.tbclientecontratoitens (" & Campos & ") Values (" & String.Join(", ", Marcas) & ")", Valores())
    End Sub

    Public Sub Editar()
        Dim Nomes() As String = Campos.Split(","c)
        For i As Integer = 0 To Nomes.Length - 1
            Nomes(i) = Nomes(i).Trim & " = @p" & i
        Next
        ' Each name becomes "name = @pk", with k its position in Campos. The Where takes @p28, the
        ' position of idclientecontratoitem in Valores. Example: the first pair reads
        ' "idclientecontrato = @p0".
        Call New clsDados().ExecutarComando("Update cat.tbclientecontratoitens Set " & String.Join(", ", Nomes) & " Where idclientecontratoitem = @p" & Nomes.Length, Valores())
    End Sub

    Public Sub Excluir()
        ' Deletes only the item row, addressed by its key.
        Call New clsDados().ExecutarComando("Delete From cat.tbclientecontratoitens Where idclientecontratoitem = @p0", idclientecontratoitem)
    End Sub


    ''' <summary>The items (a) with the contract (b), the client (d) and the equipment type's description (c).</summary>
    Private Function Consulta(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pLimite As Integer) As DataSet
        ' The Inner Join with tbclientecontratos returns only items whose contract exists. The
        ' Left Joins keep items with no equipment type or client, leaving tipoequipamento or
        ' nomerazao null. Campo may name a column of any alias, such as d.nomerazao or
        ' b.numerocontrato.
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select a.idclientecontratoitem, a.idclientecontrato, a.codtipoequipamento, c.descricao as tipoequipamento, a.descfabricante, a.descmarca, a.cor, ")
        Sql.Append("a.imei, a.placa, a.operadora, a.nrserie, a.tensao, a.codfabricante, a.codmarcamodelo, a.nrpatrimonio, a.hodometro, a.horimetro, ")
        Sql.Append("a.estadoconservacao, a.localizacao, a.ultimapreventiva, a.proximapreventiva, b.numerocontrato, b.datainicio, b.datafinal, b.codcliente, d.nomerazao ")
        Sql.Append("From cat.tbclientecontratoitens a Inner Join cat.tbclientecontratos b On b.idclientecontrato = a.idclientecontrato ")
        Sql.Append("Left Join cat.tbtipoequipamento c On c.codtipoequipamento = a.codtipoequipamento Left Join cat.tbclientes d On d.codcliente = b.codcliente ")
        Sql.Append("Where " & Campo & " " & Parametro & " @p0 Order By a.idclientecontrato, a.idclientecontratoitem")
        ' A pLimite of 0 or less returns every row. Any limit applies after the sort by contract
        ' and item.
        If pLimite > 0 Then Sql.Append(" Limit " & pLimite)
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor))
    End Function

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLimite As Integer) As DataSet
        ' Listing capped at pLimite rows through Consulta.
        Return Consulta(Campo, Parametro, Valor, pLimite)
    End Function

    Public Function PesquisarRpt(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        ' Passes a limit of 0, so every matching item is returned.
        Return Consulta(Campo, Parametro, Valor, 0)
    End Function

End Class
