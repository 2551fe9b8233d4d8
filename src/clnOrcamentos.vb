''' <summary>
''' Quotes and sales of products (tborcamentos). tipooperacao: 0 not yet defined, 1 quote, 2 sale.
''' autenticacao is the validation code the point of sale (PDV) generates to find the quote it has just inserted.
''' </summary>
Public Class clnOrcamentos

    ''' <summary>
    ''' Key of the quote. Gravar does not send it, so the database assigns it; after Gravar it is
    ''' found with BuscarCod on the autenticacao just written.
    ''' </summary>
    Private midorcamento As Integer
    Private mdataorcamento As Date
    Private mhorarioorcamento As String = ""
    Private mtipooperacao As Integer
    Private mcodcliente As Integer
    Private mcodvendedor As Integer
    Private mcodcondicaopg As Integer
    Private mprazopgdias As Integer
    Private mvalidade As Date
    Private mvalortotal As Decimal
    Private mdesconto As Decimal
    Private macrescimo As Decimal
    ''' <summary>
    ''' Searched by BuscarCod to recover the code of a quote just inserted.
    ''' </summary>
    Private mautenticacao As String = ""
    Private mobservacoes As String = ""
    ''' <summary>
    ''' Row count of the last Buscar. 0 means not found, and the fields kept their previous values.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idorcamento() As Integer
        Get
            Return midorcamento
        End Get
        Set(ByVal Value As Integer)
            midorcamento = Value
        End Set
    End Property

    Public Property dataorcamento() As Date
        Get
            Return mdataorcamento
        End Get
        Set(ByVal Value As Date)
            mdataorcamento = Value
        End Set
    End Property

    Public Property horarioorcamento() As String
        Get
            Return mhorarioorcamento
        End Get
        Set(ByVal Value As String)
            mhorarioorcamento = Value
        End Set
    End Property

    Public Property tipooperacao() As Integer
        Get
            Return mtipooperacao
        End Get
        Set(ByVal Value As Integer)
            mtipooperacao = Value
        End Set
    End Property

    Public Property codcliente() As Integer
        Get
            Return mcodcliente
        End Get
        Set(ByVal Value As Integer)
            mcodcliente = Value
        End Set
    End Property

    Public Property codvendedor() As Integer
        Get
            Return mcodvendedor
        End Get
        Set(ByVal Value As Integer)
            mcodvendedor = Value
        End Set
    End Property

    Public Property codcondicaopg() As Integer
        Get
            Return mcodcondicaopg
        End Get
        Set(ByVal Value As Integer)
            mcodcondicaopg = Value
        End Set
    End Property

    Public Property prazopgdias() As Integer
        Get
            Return mprazopgdias
        End Get
        Set(ByVal Value As Integer)
            mprazopgdias = Value
        End Set
    End Property

    Public Property validade() As Date
        Get
            Return mvalidade
        End Get
        Set(ByVal Value As Date)
            mvalidade = Value
        End Set
    End Property

    Public Property valortotal() As Decimal
        Get
            Return mvalortotal
        End Get
        Set(ByVal Value As Decimal)
            mvalortotal = Value
        End Set
    End Property

    Public Property desconto() As Decimal
        Get
            Return mdesconto
        End Get
        Set(ByVal Value As Decimal)
            mdesconto = Value
        End Set
    End Property

    Public Property acrescimo() As Decimal
        Get
            Return macrescimo
        End Get
        Set(ByVal Value As Decimal)
            macrescimo = Value
        End Set
    End Property

    Public Property autenticacao() As String
        Get
            Return mautenticacao
        End Get
        Set(ByVal Value As String)
            mautenticacao = Value
        End Set
    End Property

    Public Property observacoes() As String
        Get
            Return mobservacoes
        End Get
        Set(ByVal Value As String)
            mobservacoes = Value
        End Set
    End Property

    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies each column of the row into its field. A null column leaves the field as it was, so a
    ''' reused instance can carry values from an earlier quote.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idorcamento")) Then midorcamento = Linha("idorcamento")
        If Not IsDBNull(Linha("dataorcamento")) Then mdataorcamento = Linha("dataorcamento")
        If Not IsDBNull(Linha("horarioorcamento")) Then mhorarioorcamento = Linha("horarioorcamento")
        If Not IsDBNull(Linha("tipooperacao")) Then mtipooperacao = Linha("tipooperacao")
        If Not IsDBNull(Linha("codcliente")) Then mcodcliente = Linha("codcliente")
        If Not IsDBNull(Linha("codvendedor")) Then mcodvendedor = Linha("codvendedor")
        If Not IsDBNull(Linha("codcondicaopg")) Then mcodcondicaopg = Linha("codcondicaopg")
        If Not IsDBNull(Linha("prazopgdias")) Then mprazopgdias = Linha("prazopgdias")
        If Not IsDBNull(Linha("validade")) Then mvalidade = Linha("validade")
        If Not IsDBNull(Linha("valortotal")) Then mvalortotal = Linha("valortotal")
        If Not IsDBNull(Linha("desconto")) Then mdesconto = Linha("desconto")
        If Not IsDBNull(Linha("acrescimo")) Then macrescimo = Linha("acrescimo")
        If Not IsDBNull(Linha("autenticacao")) Then mautenticacao = Linha("autenticacao")
        If Not IsDBNull(Linha("observacoes")) Then mobservacoes = Linha("observacoes")
    End Sub

    ''' <summary>
    ''' Campo is placed in the SQL text as written and must be a column of tborcamentos. Only the
    ''' first row returned is loaded, with no Order By to choose it.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tborcamentos Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>
    ''' Inserts every field but idorcamento, which stays unchanged here. To work on the new quote
    ''' afterwards, call BuscarCod with the same autenticacao and put the result in idorcamento.
    ''' </summary>
    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Insert Into cat.tborcamentos (")
        Sql.Append("dataorcamento, horarioorcamento, tipooperacao, codcliente, codvendedor, codcondicaopg, ")
        Sql.Append("prazopgdias, validade, valortotal, desconto, acrescimo, autenticacao, ")
        Sql.Append("observacoes")
        Sql.Append(") Values (")
        ' The thirteen values passed below fill @p0 to @p12 in the order of the column list, so
        ' both lists must change together.
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, ")
        Sql.Append("@p10, @p11, @p12")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            mdataorcamento, mhorarioorcamento, mtipooperacao, mcodcliente, mcodvendedor, mcodcondicaopg, _
            mprazopgdias, mvalidade, mvalortotal, mdesconto, macrescimo, mautenticacao, _
            mobservacoes)
    End Sub

    ''' <summary>
    ''' Writes all thirteen columns from the fields, so load the quote with Buscar first. A field
    ''' never set is written as 0, an empty string or the default Date, erasing what the row held.
    ''' </summary>
    Public Sub Editar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tborcamentos Set ")
        Sql.Append("dataorcamento = @p0, horarioorcamento = @p1, tipooperacao = @p2, codcliente = @p3, codvendedor = @p4, ")
        Sql.Append("codcondicaopg = @p5, prazopgdias = @p6, validade = @p7, valortotal = @p8, desconto = @p9, ")
        Sql.Append("acrescimo = @p10, autenticacao = @p11, observacoes = @p12")
        Sql.Append(" Where idorcamento = @p13")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            mdataorcamento, mhorarioorcamento, mtipooperacao, mcodcliente, mcodvendedor, mcodcondicaopg, _
            mprazopgdias, mvalidade, mvalortotal, mdesconto, macrescimo, mautenticacao, _
            mobservacoes, midorcamento)
    End Sub

    ''' <summary>The code of the quote written with authentication pAutenticacao; 0 when there is none.</summary>
    Public Function BuscarCod(ByVal pAutenticacao As String) As Integer
        Dim Dados As New clsDados
        ' If more than one quote has the same autenticacao, Order By idorcamento Desc with Limit 1
        ' picks the newest, the one with the largest code.
        Return Dados.RetornarNumero("Select idorcamento From cat.tborcamentos Where autenticacao = @p0 Order By idorcamento Desc Limit 1", pAutenticacao)
    End Function

    ''' <summary>How many quotes and sales there are (the FREE version limits this number).</summary>
    Public Function qtdRegistros() As Integer
        Dim Dados As New clsDados
        ' Counts every row whatever the tipooperacao, so quotes, sales and undefined operations
        ' all add to the total.
        Return Dados.RetornarNumero("Select count(*) From cat.tborcamentos")
    End Function

    ''' <summary>
    ''' Updates only the payment condition, surcharge, discount, total and payment term, leaving
    ''' date, client, seller and the other columns as stored. valortotal is written as given and is
    ''' not worked out from desconto and acrescimo here.
    ''' </summary>
    Public Sub EditarValores()
        Dim Dados As New clsDados
        Dados.ExecutarComando("Update cat.tborcamentos Set codcondicaopg = @p0, acrescimo = @p1, desconto = @p2, valortotal = @p3, prazopgdias = @p4 Where idorcamento = @p5", mcodcondicaopg, macrescimo, mdesconto, mvalortotal, mprazopgdias, midorcamento)
    End Sub

    Public Sub AtualizaAcrescimoDesconto()
        Dim Dados As New clsDados
        ' A narrower form of EditarValores that leaves codcondicaopg and prazopgdias as stored.
        ' The caller must set valortotal to match the new acrescimo and desconto.
        Dados.ExecutarComando("Update cat.tborcamentos Set acrescimo = @p0, desconto = @p1, valortotal = @p2 Where idorcamento = @p3", macrescimo, mdesconto, mvalortotal, midorcamento)
    End Sub

    ''' <summary>Changes the operation type (1 quote, 2 sale) of quote pIdOrcamento.</summary>
    Public Sub MudaOperacao(ByVal pTipoOperacao As String, ByVal pIdOrcamento As Integer)
        Dim Dados As New clsDados
        ' Works by pIdOrcamento alone and does not touch mtipooperacao, so an instance loaded
        ' before the call keeps the old type until Buscar runs again.
        Dados.ExecutarComando("Update cat.tborcamentos Set tipooperacao = @p0 Where idorcamento = @p1", pTipoOperacao, pIdOrcamento)
    End Sub

    ''' <summary>The list of quotes with client, salesperson and payment terms (the fields nomerazao, nome and descricao).</summary>
    Private Function Consulta(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pFiltro As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        ' Left joins keep a quote whose client, seller or payment condition is missing, with null
        ' names. The joined names come out as cliente, vendedor and condicaopgto.
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select tborcamentos.idorcamento, tbclientes.nomerazao as cliente, tbclientes.cpf as CPF, tbclientes.cnpj as CNPJ, tbusuario.nome as vendedor, ")
        Sql.Append("tbcondicoespgto.descricao as condicaopgto, tborcamentos.valortotal, tborcamentos.desconto, tborcamentos.acrescimo, tborcamentos.validade, ")
        Sql.Append("tborcamentos.tipooperacao, tborcamentos.status, tborcamentos.dataorcamento, tborcamentos.horarioorcamento, tborcamentos.codcliente, tborcamentos.codvendedor ")
        Sql.Append("From cat.tborcamentos tborcamentos ")
        Sql.Append("Left Join cat.tbclientes tbclientes On tborcamentos.codcliente = tbclientes.codcliente ")
        Sql.Append("Left Join cat.tbcondicoespgto tbcondicoespgto On tborcamentos.codcondicaopg = tbcondicoespgto.codcondicoespgto ")
        Sql.Append("Left Join cat.tbusuario tbusuario On tborcamentos.codvendedor = tbusuario.codusuario ")
        ' Campo and Parametro go into the text as written, and pFiltro is appended right after
        ' @p0. A filter must therefore start with a space and And, as PesquisarVendas passes it.
        Sql.Append("Where " & Campo & " " & Parametro & " @p0" & pFiltro)
        ' The dates go in as DBNull when no period is used, so three values always follow the SQL
        ' whether or not @p1 and @p2 appear.
        Dim Inicio As Object = DBNull.Value, Fim As Object = DBNull.Value
        ' The period applies only when both strings parse as dates. One of them blank, as
        ' Pesquisar passes, drops the period and lists every date. Both bounds are cut to the day,
        ' and Between includes them.
        If IsDate(pDataInicial) And IsDate(pDataFinal) Then
            Sql.Append(" And tborcamentos.dataorcamento Between @p1 And @p2")
            Inicio = CDate(pDataInicial).Date
            Fim = CDate(pDataFinal).Date
        End If
        ' Newest quote first, by code.
        Sql.Append(" Order By tborcamentos.idorcamento Desc")
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor), Inicio, Fim)
    End Function

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        ' No extra filter and no period: quotes, sales and undefined operations together.
        Return Consulta(Campo, Parametro, Valor, "", "", "")
    End Function

    ''' <summary>Only the sales (tipooperacao 2), in the period from pDataInicial to pDataFinal when the dates are given.</summary>
    Public Function PesquisarVendas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        ' The fixed filter keeps tipooperacao 2 only. Blank or invalid dates search every date.
        Return Consulta(Campo, Parametro, Valor, " And tborcamentos.tipooperacao = 2", pDataInicial, pDataFinal)
    End Function

    ''' <summary>List of the period's sales/quotes for the report.</summary>
    Public Function ImprimeRelVendas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        ' An empty Valor asks for every operation, sales and quotes together.
        If Valor = "" Then Return Consulta("1", "=", "1", "", pDataInicial, pDataFinal)
        ' With Valor given, Campo Parametro Valor filters the list within the period. Quotes and
        ' sales come together, since no pFiltro is passed.
        Return Consulta(Campo, Parametro, Valor, "", pDataInicial, pDataFinal)
    End Function

End Class
