''' <summary>
''' Service quote of a service order (idos) or of a call (idchamado) in tborcamentosserv: amounts for parts and services,
''' surcharges and discounts (as percentages and in reais), payment terms and the client's approval.
''' </summary>
Public Class clnOrcamentosserv

    ''' <summary>
    ''' Row key. It is written by none of the inserts and read by Excluir, AtualizaStatusInicial and
    ''' AtualizaAprovacao, so it must be loaded by Buscar or set before those run.
    ''' </summary>
    Private midorcamentoserv As Integer
    ''' <summary>
    ''' The service order the quote belongs to, 0 when there is none; Excluir's cascade goes through
    ''' it and is skipped when it is 0. midchamado holds the call instead.
    ''' </summary>
    Private midos As Integer
    Private midchamado As Integer
    ''' <summary>
    ''' codcondicaopg and prazopgdias are written only by Gravar and AtualizaStatusInicial.
    ''' </summary>
    Private mcodcondicaopg As Integer
    ''' <summary>
    ''' Payment term in days. vencimento is stored separately and nothing here computes it from this
    ''' value.
    ''' </summary>
    Private mprazopgdias As Integer
    Private mvalidade As Date
    Private mvencimento As Date
    ''' <summary>
    ''' Set by the caller: Gravar writes it, and no update method changes it afterwards.
    ''' </summary>
    Private mdatainclusao As Date
    ''' <summary>
    ''' Only Gravar and AtualizaAprovacao write this; AtualizaStatusInicial leaves the stored value
    ''' as it is.
    ''' </summary>
    Private mdataultimaalteracao As Date
    ''' <summary>
    ''' Amounts are stored as given: no method here derives valortotal from services, products,
    ''' surcharges and discounts, so the caller keeps them consistent.
    ''' </summary>
    Private mvalorservicos As Decimal
    Private mvalorprodutos As Decimal
    Private mvalortotal As Decimal
    Private mcustoprodutos As Decimal
    ''' <summary>
    ''' Surcharges and discounts come in pairs, a percentage and an amount in reais, separately for
    ''' products and services, plus overall acrescimoreal and descontoreal. Gravar and
    ''' AtualizaStatusInicial write them all together.
    ''' </summary>
    Private macrescimopercpro As Decimal
    Private macrescimopercserv As Decimal
    Private macrescimorealprod As Decimal
    Private macrescimorealserv As Decimal
    Private macrescimoreal As Decimal
    Private mdescontopercprod As Decimal
    Private mdescontopercserv As Decimal
    Private mdescontorealprod As Decimal
    Private mdescontorealserv As Decimal
    Private mdescontoreal As Decimal
    ''' <summary>
    ''' concluso and aprovado start False. AtualizaStatusInicial writes both; AtualizaAprovacao
    ''' writes only aprovado.
    ''' </summary>
    Private mconcluso As Boolean
    Private maprovado As Boolean
    ''' <summary>
    ''' An unset Date field holds Date.MinValue, and Gravar writes it as it is.
    ''' </summary>
    Private mdataaprovacao As Date
    ''' <summary>
    ''' Reason and person for the approval decision, written only by Gravar and AtualizaAprovacao.
    ''' </summary>
    Private mmotivaonaoaprovacao As String = ""
    Private mresponsavelaprovacao As String = ""
    ''' <summary>
    ''' Row count of the last Buscar; 0 means nothing matched and the fields were not changed.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idorcamentoserv() As Integer
        Get
            Return midorcamentoserv
        End Get
        Set(ByVal Value As Integer)
            midorcamentoserv = Value
        End Set
    End Property

    Public Property idos() As Integer
        Get
            Return midos
        End Get
        Set(ByVal Value As Integer)
            midos = Value
        End Set
    End Property

    Public Property idchamado() As Integer
        Get
            Return midchamado
        End Get
        Set(ByVal Value As Integer)
            midchamado = Value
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

    Public Property vencimento() As Date
        Get
            Return mvencimento
        End Get
        Set(ByVal Value As Date)
            mvencimento = Value
        End Set
    End Property

    Public Property datainclusao() As Date
        Get
            Return mdatainclusao
        End Get
        Set(ByVal Value As Date)
            mdatainclusao = Value
        End Set
    End Property

    Public Property dataultimaalteracao() As Date
        Get
            Return mdataultimaalteracao
        End Get
        Set(ByVal Value As Date)
            mdataultimaalteracao = Value
        End Set
    End Property

    Public Property valorservicos() As Decimal
        Get
            Return mvalorservicos
        End Get
        Set(ByVal Value As Decimal)
            mvalorservicos = Value
        End Set
    End Property

    Public Property valorprodutos() As Decimal
        Get
            Return mvalorprodutos
        End Get
        Set(ByVal Value As Decimal)
            mvalorprodutos = Value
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

    Public Property custoprodutos() As Decimal
        Get
            Return mcustoprodutos
        End Get
        Set(ByVal Value As Decimal)
            mcustoprodutos = Value
        End Set
    End Property

    Public Property acrescimopercpro() As Decimal
        Get
            Return macrescimopercpro
        End Get
        Set(ByVal Value As Decimal)
            macrescimopercpro = Value
        End Set
    End Property

    Public Property acrescimopercserv() As Decimal
        Get
            Return macrescimopercserv
        End Get
        Set(ByVal Value As Decimal)
            macrescimopercserv = Value
        End Set
    End Property

    Public Property acrescimorealprod() As Decimal
        Get
            Return macrescimorealprod
        End Get
        Set(ByVal Value As Decimal)
            macrescimorealprod = Value
        End Set
    End Property

    Public Property acrescimorealserv() As Decimal
        Get
            Return macrescimorealserv
        End Get
        Set(ByVal Value As Decimal)
            macrescimorealserv = Value
        End Set
    End Property

    Public Property acrescimoreal() As Decimal
        Get
            Return macrescimoreal
        End Get
        Set(ByVal Value As Decimal)
            macrescimoreal = Value
        End Set
    End Property

    Public Property descontopercprod() As Decimal
        Get
            Return mdescontopercprod
        End Get
        Set(ByVal Value As Decimal)
            mdescontopercprod = Value
        End Set
    End Property

    Public Property descontopercserv() As Decimal
        Get
            Return mdescontopercserv
        End Get
        Set(ByVal Value As Decimal)
            mdescontopercserv = Value
        End Set
    End Property

    Public Property descontorealprod() As Decimal
        Get
            Return mdescontorealprod
        End Get
        Set(ByVal Value As Decimal)
            mdescontorealprod = Value
        End Set
    End Property

    Public Property descontorealserv() As Decimal
        Get
            Return mdescontorealserv
        End Get
        Set(ByVal Value As Decimal)
            mdescontorealserv = Value
        End Set
    End Property

    Public Property descontoreal() As Decimal
        Get
            Return mdescontoreal
        End Get
        Set(ByVal Value As Decimal)
            mdescontoreal = Value
        End Set
    End Property

    Public Property concluso() As Boolean
        Get
            Return mconcluso
        End Get
        Set(ByVal Value As Boolean)
            mconcluso = Value
        End Set
    End Property

    Public Property aprovado() As Boolean
        Get
            Return maprovado
        End Get
        Set(ByVal Value As Boolean)
            maprovado = Value
        End Set
    End Property

    Public Property dataaprovacao() As Date
        Get
            Return mdataaprovacao
        End Get
        Set(ByVal Value As Date)
            mdataaprovacao = Value
        End Set
    End Property

    Public Property motivaonaoaprovacao() As String
        Get
            Return mmotivaonaoaprovacao
        End Get
        Set(ByVal Value As String)
            mmotivaonaoaprovacao = Value
        End Set
    End Property

    Public Property responsavelaprovacao() As String
        Get
            Return mresponsavelaprovacao
        End Get
        Set(ByVal Value As String)
            mresponsavelaprovacao = Value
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
    ''' Copies one row into the fields. DBNull columns are skipped, so those fields keep their
    ''' previous values, which matters when the same object loads a second quote.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idorcamentoserv")) Then midorcamentoserv = Linha("idorcamentoserv")
        If Not IsDBNull(Linha("idos")) Then midos = Linha("idos")
        If Not IsDBNull(Linha("idchamado")) Then midchamado = Linha("idchamado")
        If Not IsDBNull(Linha("codcondicaopg")) Then mcodcondicaopg = Linha("codcondicaopg")
        If Not IsDBNull(Linha("prazopgdias")) Then mprazopgdias = Linha("prazopgdias")
        If Not IsDBNull(Linha("validade")) Then mvalidade = Linha("validade")
        If Not IsDBNull(Linha("vencimento")) Then mvencimento = Linha("vencimento")
        If Not IsDBNull(Linha("datainclusao")) Then mdatainclusao = Linha("datainclusao")
        If Not IsDBNull(Linha("dataultimaalteracao")) Then mdataultimaalteracao = Linha("dataultimaalteracao")
        If Not IsDBNull(Linha("valorservicos")) Then mvalorservicos = Linha("valorservicos")
        If Not IsDBNull(Linha("valorprodutos")) Then mvalorprodutos = Linha("valorprodutos")
        If Not IsDBNull(Linha("valortotal")) Then mvalortotal = Linha("valortotal")
        If Not IsDBNull(Linha("custoprodutos")) Then mcustoprodutos = Linha("custoprodutos")
        If Not IsDBNull(Linha("acrescimopercpro")) Then macrescimopercpro = Linha("acrescimopercpro")
        If Not IsDBNull(Linha("acrescimopercserv")) Then macrescimopercserv = Linha("acrescimopercserv")
        If Not IsDBNull(Linha("acrescimorealprod")) Then macrescimorealprod = Linha("acrescimorealprod")
        If Not IsDBNull(Linha("acrescimorealserv")) Then macrescimorealserv = Linha("acrescimorealserv")
        If Not IsDBNull(Linha("acrescimoreal")) Then macrescimoreal = Linha("acrescimoreal")
        If Not IsDBNull(Linha("descontopercprod")) Then mdescontopercprod = Linha("descontopercprod")
        If Not IsDBNull(Linha("descontopercserv")) Then mdescontopercserv = Linha("descontopercserv")
        If Not IsDBNull(Linha("descontorealprod")) Then mdescontorealprod = Linha("descontorealprod")
        If Not IsDBNull(Linha("descontorealserv")) Then mdescontorealserv = Linha("descontorealserv")
        If Not IsDBNull(Linha("descontoreal")) Then mdescontoreal = Linha("descontoreal")
        If Not IsDBNull(Linha("concluso")) Then mconcluso = Linha("concluso")
        If Not IsDBNull(Linha("aprovado")) Then maprovado = Linha("aprovado")
        If Not IsDBNull(Linha("dataaprovacao")) Then mdataaprovacao = Linha("dataaprovacao")
        If Not IsDBNull(Linha("motivaonaoaprovacao")) Then mmotivaonaoaprovacao = Linha("motivaonaoaprovacao")
        If Not IsDBNull(Linha("responsavelaprovacao")) Then mresponsavelaprovacao = Linha("responsavelaprovacao")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        ' Campo becomes part of the SQL text and only the value is a parameter, passed through
        ' clsDados.ValorDoLiteral; Buscar("idos", 15) gives "Where idos = @p0".
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tborcamentosserv Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        ' Only the first row is loaded even when several match, for example an idos with more than
        ' one quote.
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Insert Into cat.tborcamentosserv (")
        Sql.Append("idos, idchamado, codcondicaopg, prazopgdias, validade, vencimento, ")
        Sql.Append("datainclusao, dataultimaalteracao, valorservicos, valorprodutos, valortotal, custoprodutos, ")
        Sql.Append("acrescimopercpro, acrescimopercserv, acrescimorealprod, acrescimorealserv, acrescimoreal, descontopercprod, ")
        Sql.Append("descontopercserv, descontorealprod, descontorealserv, descontoreal, concluso, aprovado, ")
        Sql.Append("dataaprovacao, motivaonaoaprovacao, responsavelaprovacao")
        Sql.Append(") Values (")
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, ")
        Sql.Append("@p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, ")
        Sql.Append("@p20, @p21, @p22, @p23, @p24, @p25, @p26")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            midos, midchamado, mcodcondicaopg, mprazopgdias, mvalidade, mvencimento, _
            mdatainclusao, mdataultimaalteracao, mvalorservicos, mvalorprodutos, mvalortotal, mcustoprodutos, _
            macrescimopercpro, macrescimopercserv, macrescimorealprod, macrescimorealserv, macrescimoreal, mdescontopercprod, _
            mdescontopercserv, mdescontorealprod, mdescontorealserv, mdescontoreal, mconcluso, maprovado, _
            mdataaprovacao, mmotivaonaoaprovacao, mresponsavelaprovacao)
    End Sub

    ''' <summary>Deletes quote idorcamentoserv and, with it, the service order's interventions and their parts.</summary>
    Public Sub Excluir()
        Dim Dados As New clsDados
        ' First step of the cascade: deletes the parts of every intervention of the quote's
        ' service order, reaching them through interventions joined on idos. This covers all of
        ' that order's interventions, not only those of this quote. The idos <> 0 test keeps a
        ' quote tied only to a call from touching interventions whose idos is 0.
        Dados.ExecutarComando("Delete p From cat.tborcamentosservprod p Inner Join cat.tbosintervencoes i On i.idosintervencoes = p.idosintervencoes " & _
            "Inner Join cat.tborcamentosserv o On o.idos = i.idos Where o.idorcamentoserv = @p0 And o.idos <> 0", midorcamentoserv)
        ' Runs after the parts, because the first statement reaches the parts through these
        ' intervention rows. Both run before the quote's row is removed, since they find idos
        ' through that row; in reverse order they would match nothing.
        Dados.ExecutarComando("Delete i From cat.tbosintervencoes i Inner Join cat.tborcamentosserv o On o.idos = i.idos Where o.idorcamentoserv = @p0 And o.idos <> 0", midorcamentoserv)
        ' Removed last; when idos is 0, this is the only statement that deletes anything.
        Dados.ExecutarComando("Delete From cat.tborcamentosserv Where idorcamentoserv = @p0", midorcamentoserv)
    End Sub

    ''' <summary>Writes the closing of quote idorcamentoserv: terms, deadline, amounts, surcharges, discounts, cost, completion and approval.</summary>
    Public Sub AtualizaStatusInicial()
        ' Writes the commercial fields plus concluso and aprovado, keyed by idorcamentoserv. idos,
        ' idchamado, the inclusion, change and approval dates, and the approval reason and person
        ' are not touched.
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tborcamentosserv Set codcondicaopg = @p0, prazopgdias = @p1, validade = @p2, vencimento = @p3, valorservicos = @p4, ")
        Sql.Append("valorprodutos = @p5, valortotal = @p6, custoprodutos = @p7, acrescimopercpro = @p8, acrescimopercserv = @p9, ")
        Sql.Append("acrescimorealprod = @p10, acrescimorealserv = @p11, acrescimoreal = @p12, descontopercprod = @p13, descontopercserv = @p14, ")
        Sql.Append("descontorealprod = @p15, descontorealserv = @p16, descontoreal = @p17, concluso = @p18, aprovado = @p19 Where idorcamentoserv = @p20")
        Dim Dados As New clsDados
        ' The argument list follows @p0 to @p20 with the key last; a new column needs a
        ' placeholder and an argument at the same position.
        Dados.ExecutarComando(Sql.ToString, mcodcondicaopg, mprazopgdias, mvalidade, mvencimento, mvalorservicos, _
            mvalorprodutos, mvalortotal, mcustoprodutos, macrescimopercpro, macrescimopercserv, _
            macrescimorealprod, macrescimorealserv, macrescimoreal, mdescontopercprod, mdescontopercserv, _
            mdescontorealprod, mdescontorealserv, mdescontoreal, mconcluso, maprovado, midorcamentoserv)
    End Sub

    ''' <summary>Writes the client's approval (or not) of the quote.</summary>
    Public Sub AtualizaAprovacao()
        Dim Dados As New clsDados
        ' dataultimaalteracao is taken from the field, not from the clock, so the caller sets it,
        ' and dataaprovacao, before calling.
        Dados.ExecutarComando("Update cat.tborcamentosserv Set aprovado = @p0, dataaprovacao = @p1, motivaonaoaprovacao = @p2, responsavelaprovacao = @p3, " & _
            "dataultimaalteracao = @p4 Where idorcamentoserv = @p5", maprovado, mdataaprovacao, mmotivaonaoaprovacao, mresponsavelaprovacao, mdataultimaalteracao, midorcamentoserv)
    End Sub

    Public Sub EditarVencimento(ByVal pIdOrcamentoServ As Integer)
        Dim Dados As New clsDados
        ' The key comes from the parameter rather than the idorcamentoserv field, so this works on
        ' an object that was never loaded; only vencimento changes.
        Dados.ExecutarComando("Update cat.tborcamentosserv Set vencimento = @p0 Where idorcamentoserv = @p1", mvencimento, pIdOrcamentoServ)
    End Sub

End Class
