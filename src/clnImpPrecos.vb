Option Explicit On
Option Strict Off
Imports System.Text
Imports MileRo.clsDados
''' <summary>
''' Pairs a row-shaped set of properties with five query methods that build SQL for product, stock
''' and service-order reports and return whatever clsDados.RetornarDataSet gives back. The query
''' methods read no instance state and set no property, so any instance can run them. The property
''' names mirror the column aliases the queries emit, such as produto, descricaoitemvariacao,
''' estoquefinancusto and valorliquido.
''' </summary>
Public Class clnImpPrecos

    ''' <summary>
    ''' Until assigned, backing fields keep their type defaults: 0 for the Decimal and Int32 fields,
    ''' Nothing for the String fields and DateTime.MinValue for mdata.
    ''' </summary>
    Private mproduto As String
    Private mnomerazao As String
    Private mnome As String
    Private mprecodevenda As Decimal
    Private munidade As String
    Private mlocalizacaoestoque As String
    Private mnomefabricante As String
    Private mmarcamodelo As String
    Private mdepartamento As String
    Private mgrupo As String
    Private msubgrupo As String
    Private mcodproduto As Int32
    Private midos As Int32
    Private mstatusproduto As String
    Private mprazoreposicao As Decimal
    Private mprazoreposicaoestoque As Decimal
    Private mprecocusto As Decimal
    Private mprecopromocional As Decimal
    Private mqtdestoqueatual As Decimal
    Private mqtdestoquemaximo As Decimal
    Private mqtdestoqueminimo As Decimal
    Private mqtdestoquepa As Decimal
    Private mqtd As Decimal
    Private mtotal As Decimal
    Private mtotalservico As Decimal
    Private mvalorliquidoservico As Decimal
    Private mencargos As Decimal
    Private mdesconto As Decimal
    Private mdata As DateTime
    Private mvalorliquido As Decimal
    Private mcomissoes As Decimal
    Private midosintervencoes As Integer
    Private mdescsolucao As String
    Private mvalorservico As Decimal
    Private mvalorservicos As Decimal
    Private mvalorprodutos As Decimal
    Private mqtdservico As Decimal
    Private munitarioservico As Decimal
    Private mencargosservico As Decimal
    Private mvalortotalliquidoservicos As Decimal
    Private mcustoprodutos As Decimal
    Private mencargosservicos As Decimal
    Private mencargosprodutos As Decimal
    Private mvalortotalliquidoprodutos As Decimal

    ''' <summary>
    ''' These hold stock value at cost and at sale price. Their names match the estoquefinancusto
    ''' and estoquefinanvenda columns that the stock queries compute in SQL.
    ''' </summary>
    Private mestoquefinancusto As Decimal
    Private mestoquefinanvenda As Decimal

    Private mcustoservicos As Decimal
    Private mcustoservico As Decimal

    Private midprodutovariacao As Int32 'ID
    Private mdescricaoitemvariacao As String 'DESCRICAO
    Private midvariacaoitemlinha As Int32 'ID
    Private midvariacaoitemcoluna As Int32 'ID
    Private mreferenciaitem As String 'REFERENCIA
    ''' <summary>
    ''' These are per-variation cost, sale price and stock. The grade query multiplies the stock by
    ''' each price to derive its stock values.
    ''' </summary>
    Private mvalorcustoitem As Decimal
    Private mvalorunitarioitem As Decimal
    Private mestoqueatualitem As Decimal

    ''' <summary>
    ''' Per-line product margin as computed by PesquisarRPTUsadoOS. It takes unit price minus cost
    ''' minus charges, all times quantity, and reads a null cost as 0. The line discount is not part
    ''' of it.
    ''' </summary>
    Public Property valorliquido() As Decimal
        Get
            Return mvalorliquido
        End Get
        Set(ByVal Value As Decimal)
            mvalorliquido = Value
        End Set
    End Property
    ''' <summary>
    ''' Stock value at sale price. For the per-product rows it is qtdestoqueatual × precodevenda, so
    ''' 10 units at 4.00 give 40.00. The grade query uses each variation's own stock and unit price
    ''' instead.
    ''' </summary>
    Public Property estoquefinanvenda() As Decimal
        Get
            Return mestoquefinanvenda
        End Get
        Set(ByVal Value As Decimal)
            mestoquefinanvenda = Value
        End Set
    End Property
    ''' <summary>
    ''' Stock value at cost, built like estoquefinanvenda but with precocusto or valorcustoitem. In
    ''' the aggregated branch of PesquisarRPTEstoque a tipoproduto 3 product sums its variations.
    ''' For example, 3 units at 10.00 plus 2 units at 12.00 give 30.00 + 24.00 = 54.00.
    ''' </summary>
    Public Property estoquefinancusto() As Decimal
        Get
            Return mestoquefinancusto
        End Get
        Set(ByVal Value As Decimal)
            mestoquefinancusto = Value
        End Set
    End Property
    Public Property comissoes() As Decimal
        Get
            Return mcomissoes
        End Get
        Set(ByVal Value As Decimal)
            mcomissoes = Value
        End Set
    End Property
    ''' <summary>
    ''' Order-level product total from tborcamentosserv, which is joined on idos alone. It therefore
    ''' repeats on every intervention and product line of the same order, and summing it across
    ''' lines counts it once per line.
    ''' </summary>
    Public Property valorprodutos() As Decimal
        Get
            Return mvalorprodutos
        End Get
        Set(ByVal Value As Decimal)
            mvalorprodutos = Value
        End Set
    End Property
    ''' <summary>
    ''' Product description. PesquisarRPTEstoque appends '¹' to it when tipoproduto is 3 and a
    ''' single space otherwise, so there the text for every other product ends in a trailing space.
    ''' </summary>
    Public Property produto() As String
        Get
            Return mproduto
        End Get
        Set(ByVal Value As String)
            mproduto = Value
        End Set
    End Property
    ''' <summary>
    ''' Only PesquisarRPTUsadoOS returns this column, from the client linked through
    ''' tbos.codcliente. Because of the left join it comes back null when no client row matches.
    ''' </summary>
    Public Property nomerazao() As String
        Get
            Return mnomerazao
        End Get
        Set(ByVal Value As String)
            mnomerazao = Value
        End Set
    End Property

    ''' <summary>
    ''' Order-level service cost from tborcamentosserv. It is subtracted when
    ''' valortotalliquidoservicos is derived.
    ''' </summary>
    Public Property custoservicos() As Decimal
        Get
            Return mcustoservicos
        End Get
        Set(ByVal Value As Decimal)
            mcustoservicos = Value
        End Set
    End Property
    ''' <summary>
    ''' Cost of one intervention (tbosintervencoes.custo). It is subtracted once in
    ''' valorliquidoservico, not multiplied by the intervention quantity.
    ''' </summary>
    Public Property custoservico() As Decimal
        Get
            Return mcustoservico
        End Get
        Set(ByVal Value As Decimal)
            mcustoservico = Value
        End Set
    End Property

    ''' <summary>
    ''' In the catalogue and stock queries this is tbprodutos.precodevenda. In PesquisarRPTUsadoOS
    ''' the same alias carries the unit price stored on the order line
    ''' (tborcamentosservprod.unitario) instead.
    ''' </summary>
    Public Property precodevenda() As Decimal
        Get
            Return mprecodevenda
        End Get
        Set(ByVal Value As Decimal)
            mprecodevenda = Value
        End Set
    End Property
    ''' <summary>
    ''' Intervention quantity times unit price. For example, 3 at 80.00 gives 240.00.
    ''' </summary>
    Public Property totalservico() As Decimal
        Get
            Return mtotalservico
        End Get
        Set(ByVal Value As Decimal)
            mtotalservico = Value
        End Set
    End Property
    ''' <summary>
    ''' totalservico minus the intervention's encargos and custo. Those two are taken as line totals
    ''' rather than per unit, unlike the product margin in valorliquido. For example, 3 × 80 − 15 −
    ''' 60 = 165.
    ''' </summary>
    Public Property valorliquidoservico() As Decimal
        Get
            Return mvalorliquidoservico
        End Get
        Set(ByVal Value As Decimal)
            mvalorliquidoservico = Value
        End Set
    End Property
    ''' <summary>
    ''' Product-line charges from tborcamentosservprod.encargosproduto. Inside valorliquido they are
    ''' multiplied by qtd, so they act there as a per-unit amount.
    ''' </summary>
    Public Property encargos() As Decimal
        Get
            Return mencargos
        End Get
        Set(ByVal Value As Decimal)
            mencargos = Value
        End Set
    End Property
    ''' <summary>
    ''' Gross product-line value, unitario × qtd. The query returns desconto as a separate column
    ''' and subtracts it from neither total nor valorliquido.
    ''' </summary>
    Public Property total() As Decimal
        Get
            Return mtotal
        End Get
        Set(ByVal Value As Decimal)
            mtotal = Value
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
    ''' <summary>
    ''' PesquisarRPTUsadoOS fills this alias with the technician's name (tbusuario joined on
    ''' codtecnico). PesquisarRPTEstoqueGrade fills it with the product description. Its meaning
    ''' therefore depends on the query a row came from.
    ''' </summary>
    Public Property nome() As String
        Get
            Return mnome
        End Get
        Set(ByVal Value As String)
            mnome = Value
        End Set
    End Property

    ''' <summary>
    ''' Abbreviation of the product's sale unit, taken from tbunidades.sigla and matched through
    ''' tbprodutos.undvenda.
    ''' </summary>
    Public Property unidade() As String
        Get
            Return munidade
        End Get
        Set(ByVal Value As String)
            munidade = Value
        End Set
    End Property

    Public Property localizacaoestoque() As String
        Get
            Return mlocalizacaoestoque
        End Get
        Set(ByVal Value As String)
            mlocalizacaoestoque = Value
        End Set
    End Property

    Public Property nomefabricante() As String
        Get
            Return mnomefabricante
        End Get
        Set(ByVal Value As String)
            mnomefabricante = Value
        End Set
    End Property

    Public Property marcamodelo() As String
        Get
            Return mmarcamodelo
        End Get
        Set(ByVal Value As String)
            mmarcamodelo = Value
        End Set
    End Property

    ''' <summary>
    ''' Group and subgroup descriptions come from left joins. They are null when the product's code
    ''' has no match, and they take part in the ordering of PesquisarRPT and of the detailed stock
    ''' listing.
    ''' </summary>
    Public Property grupo() As String
        Get
            Return mgrupo
        End Get
        Set(ByVal Value As String)
            mgrupo = Value
        End Set
    End Property

    Public Property subgrupo() As String
        Get
            Return msubgrupo
        End Get
        Set(ByVal Value As String)
            msubgrupo = Value
        End Set
    End Property

    ''' <summary>
    ''' Product key. The OS queries order by codproduto and then idos, so all lines of one product
    ''' stay together.
    ''' </summary>
    Public Property codproduto() As Int32
        Get
            Return mcodproduto
        End Get
        Set(ByVal Value As Int32)
            mcodproduto = Value
        End Set
    End Property

    ''' <summary>
    ''' Service-order number. The catalogue and stock queries return a constant 0 for it, so a zero
    ''' here marks a row that did not come from an order.
    ''' </summary>
    Public Property idos() As Int32
        Get
            Return midos
        End Get
        Set(ByVal Value As Int32)
            midos = Value
        End Set
    End Property

    ''' <summary>
    ''' Returned as stored. No query here filters on it unless the caller passes it as Campo.
    ''' </summary>
    Public Property statusproduto() As String
        Get
            Return mstatusproduto
        End Get
        Set(ByVal Value As String)
            mstatusproduto = Value
        End Set
    End Property

    Public Property prazoreposicao() As Decimal
        Get
            Return mprazoreposicao
        End Get
        Set(ByVal Value As Decimal)
            mprazoreposicao = Value
        End Set
    End Property

    Public Property prazoreposicaoestoque() As Decimal
        Get
            Return mprazoreposicaoestoque
        End Get
        Set(ByVal Value As Decimal)
            mprazoreposicaoestoque = Value
        End Set
    End Property

    Public Property precocusto() As Decimal
        Get
            Return mprecocusto
        End Get
        Set(ByVal Value As Decimal)
            mprecocusto = Value
        End Set
    End Property

    Public Property precopromocional() As Decimal
        Get
            Return mprecopromocional
        End Get
        Set(ByVal Value As Decimal)
            mprecopromocional = Value
        End Set
    End Property

    ''' <summary>
    ''' Product-level current stock. The MÍNIMO, MÁXIMO and ZERADO filters all compare this value,
    ''' never the per-variation estoqueatualitem.
    ''' </summary>
    Public Property qtdestoqueatual() As Decimal
        Get
            Return mqtdestoqueatual
        End Get
        Set(ByVal Value As Decimal)
            mqtdestoqueatual = Value
        End Set
    End Property

    ''' <summary>
    ''' Used by MÁXIMO, which keeps products whose current stock is at or above this maximum.
    ''' </summary>
    Public Property qtdestoquemaximo() As Decimal
        Get
            Return mqtdestoquemaximo
        End Get
        Set(ByVal Value As Decimal)
            mqtdestoquemaximo = Value
        End Set
    End Property

    ''' <summary>
    ''' Used by MÍNIMO, which keeps products whose current stock is at or below this minimum. For
    ''' example, stock 3 with minimum 5 passes and stock 6 does not.
    ''' </summary>
    Public Property qtdestoqueminimo() As Decimal
        Get
            Return mqtdestoqueminimo
        End Get
        Set(ByVal Value As Decimal)
            mqtdestoqueminimo = Value
        End Set
    End Property

    Public Property qtdestoquepa() As Decimal
        Get
            Return mqtdestoquepa
        End Get
        Set(ByVal Value As Decimal)
            mqtdestoquepa = Value
        End Set
    End Property

    ''' <summary>
    ''' Quantity on the order line (tborcamentosservprod.qtd). Only the two OS queries return it.
    ''' </summary>
    Public Property qtd() As Decimal
        Get
            Return mqtd
        End Get
        Set(ByVal Value As Decimal)
            mqtd = Value
        End Set
    End Property

    ''' <summary>
    ''' Intervention date. It holds DateTime.MinValue until assigned, and it is the column the
    ''' non-analytic usage report filters on.
    ''' </summary>
    Public Property data() As DateTime
        Get
            Return mdata
        End Get
        Set(ByVal Value As DateTime)
            mdata = Value
        End Set
    End Property

    Public Property descsolucao() As String
        Get
            Return mdescsolucao
        End Get
        Set(ByVal Value As String)
            mdescsolucao = Value
        End Set
    End Property

    ''' <summary>
    ''' Intervention key that links tbosintervencoes to its product lines in tborcamentosservprod.
    ''' </summary>
    Public Property idosintervencoes() As Integer
        Get
            Return midosintervencoes
        End Get
        Set(ByVal Value As Integer)
            midosintervencoes = Value
        End Set
    End Property

    ''' <summary>
    ''' tbosintervencoes.valor as stored, kept separate from the qtd × unitario product returned as
    ''' totalservico.
    ''' </summary>
    Public Property valorservico() As Decimal
        Get
            Return mvalorservico
        End Get
        Set(ByVal Value As Decimal)
            mvalorservico = Value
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

    ''' <summary>
    ''' Intervention quantity, multiplied by unitarioservico to give totalservico.
    ''' </summary>
    Public Property qtdservico() As Decimal
        Get
            Return mqtdservico
        End Get
        Set(ByVal Value As Decimal)
            mqtdservico = Value
        End Set
    End Property
    Public Property unitarioservico() As Decimal
        Get
            Return munitarioservico
        End Get
        Set(ByVal Value As Decimal)
            munitarioservico = Value
        End Set
    End Property
    Public Property encargosservico() As Decimal
        Get
            Return mencargosservico
        End Get
        Set(ByVal Value As Decimal)
            mencargosservico = Value
        End Set
    End Property
    ''' <summary>
    ''' Order-level service margin: valorservicos − encargosservicos − custoservicos. For example,
    ''' 500 − 50 − 200 = 250.
    ''' </summary>
    Public Property valortotalliquidoservicos() As Decimal
        Get
            Return mvalortotalliquidoservicos
        End Get
        Set(ByVal Value As Decimal)
            mvalortotalliquidoservicos = Value
        End Set
    End Property
    ''' <summary>
    ''' Order-level product cost, subtracted in valortotalliquidoprodutos.
    ''' </summary>
    Public Property custoprodutos() As Decimal
        Get
            Return mcustoprodutos
        End Get
        Set(ByVal Value As Decimal)
            mcustoprodutos = Value
        End Set
    End Property
    ''' <summary>
    ''' Order-level product margin: valorprodutos − encargosprodutos − custoprodutos. Charges and
    ''' cost here are order totals and are not multiplied by any quantity.
    ''' </summary>
    Public Property valortotalliquidoprodutos() As Decimal
        Get
            Return mvalortotalliquidoprodutos
        End Get
        Set(ByVal Value As Decimal)
            mvalortotalliquidoprodutos = Value
        End Set
    End Property
    ''' <summary>
    ''' Order-level service charges from tborcamentosserv. Like the other order figures, they repeat
    ''' on each line of the order.
    ''' </summary>
    Public Property encargosservicos() As Decimal
        Get
            Return mencargosservicos
        End Get
        Set(ByVal Value As Decimal)
            mencargosservicos = Value
        End Set
    End Property
    Public Property encargosprodutos() As Decimal
        Get
            Return mencargosprodutos
        End Get
        Set(ByVal Value As Decimal)
            mencargosprodutos = Value
        End Set
    End Property
    ''' <summary>
    ''' Comes back null for products with no variation rows, because the variations table is
    ''' left-joined.
    ''' </summary>
    Public Property idprodutovariacao() As Int32
        Get
            Return midprodutovariacao
        End Get
        Set(ByVal Value As Int32)
            midprodutovariacao = Value
        End Set
    End Property

    ''' <summary>
    ''' Built in SQL when both the row and column variation names exist. It is the product
    ''' description followed by the row variation name, its item, the column variation name and its
    ''' item, for example 'Shirt Color Blue Size M'. Otherwise it is just the description. The grade
    ''' query leaves the product description out of this text.
    ''' </summary>
    Public Property descricaoitemvariacao() As String
        Get
            Return mdescricaoitemvariacao
        End Get
        Set(ByVal Value As String)
            mdescricaoitemvariacao = Value
        End Set
    End Property

    ''' <summary>
    ''' Row-axis variation item. When pVariacaoLinha is above 0, the detailed stock listing and the
    ''' grade query keep only rows whose p.idvariacaoitemlinha equals it.
    ''' </summary>
    Public Property idvariacaoitemlinha() As Int32
        Get
            Return midvariacaoitemlinha
        End Get
        Set(ByVal Value As Int32)
            midvariacaoitemlinha = Value
        End Set
    End Property

    ''' <summary>
    ''' Column-axis variation item. pVariacaoColuna filters on it the same way, only when above 0.
    ''' </summary>
    Public Property idvariacaoitemcoluna() As Int32
        Get
            Return midvariacaoitemcoluna
        End Get
        Set(ByVal Value As Int32)
            midvariacaoitemcoluna = Value
        End Set
    End Property
    ''' <summary>
    ''' The queries return this value under the column name referencia, not referenciaitem.
    ''' </summary>
    Public Property referenciaitem() As String
        Get
            Return mreferenciaitem
        End Get
        Set(ByVal Value As String)
            mreferenciaitem = Value
        End Set
    End Property
    ''' <summary>
    ''' Per-variation cost. For tipoproduto 3 it feeds the summed stock value at cost in the
    ''' aggregated stock query, and it feeds the per-row value at cost in the grade query.
    ''' </summary>
    Public Property valorcustoitem() As Decimal
        Get
            Return mvalorcustoitem
        End Get
        Set(ByVal Value As Decimal)
            mvalorcustoitem = Value
        End Set
    End Property
    ''' <summary>
    ''' Per-variation sale price. It plays the same role as valorcustoitem for the values at sale
    ''' price.
    ''' </summary>
    Public Property valorunitarioitem() As Decimal
        Get
            Return mvalorunitarioitem
        End Get
        Set(ByVal Value As Decimal)
            mvalorunitarioitem = Value
        End Set
    End Property
    ''' <summary>
    ''' Per-variation stock, the multiplier for both per-variation stock values.
    ''' </summary>
    Public Property estoqueatualitem() As Decimal
        Get
            Return mestoqueatualitem
        End Get
        Set(ByVal Value As Decimal)
            mestoqueatualitem = Value
        End Set
    End Property

    Public Function PesquisarRPT(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String) As DataSet
        Dim StrSqL As New StringBuilder

        StrSqL.Append(" SELECT")
        StrSqL.Append("      tbprodutos.descricao as produto,")
        ' Both variation names must be non-null to build the composed text. A product with only
        ' one axis, or none, shows just its description.
        StrSqL.Append(" if(linha.descricao is not null and coluna.descricao is not null, concat(tbprodutos.descricao, ' ' ,linha.descricao, ' ',itemlinha.descricao, ' ', coluna.descricao, ' ', itemcoluna.descricao) , tbprodutos.descricao) as descricaoitemvariacao,")
        StrSqL.Append("      tbprodutos.precodevenda,")
        StrSqL.Append("      tbprodutos.precocusto,")
        StrSqL.Append("      tbprodutos.precopromocional,")
        StrSqL.Append("      tbprodutos.qtdestoqueatual,")
        StrSqL.Append("      tbprodutos.qtdestoquemaximo,")
        StrSqL.Append("      tbprodutos.qtdestoqueminimo,")
        StrSqL.Append("      tbprodutos.qtdestoquepa,")
        StrSqL.Append("      tbunidades.sigla as unidade,")
        StrSqL.Append("      tbprodutos.localizacaoestoque,")
        StrSqL.Append("      tbfabricante.nomefabricante,")
        StrSqL.Append("      tbmarcamodelo.descricao as marcamodelo,")
        StrSqL.Append("      tbdepartamento.descricao as departamento,")
        StrSqL.Append("      tbgrupoproduto.descricao as grupo,")
        StrSqL.Append("      tbsubgrupoproduto.descricao as subgrupo,")
        StrSqL.Append("      tbprodutos.codproduto,")
        StrSqL.Append("      tbprodutos.statusproduto ,")
        StrSqL.Append("      p.idprodutovariacao,")
        StrSqL.Append("      p.referencia,")
        StrSqL.Append("      p.valorcustoitem,")
        StrSqL.Append("      p.valorunitarioitem,")
        StrSqL.Append("      p.estoqueatualitem, ")
        ' A constant 0 keeps an idos column in the result, as the OS queries have.
        StrSqL.Append("      0 as idos ")
        StrSqL.Append(" FROM")
        StrSqL.Append("      cat.tbprodutos tbprodutos")
        ' Left joins keep products that lack a group, subgroup, unit, brand, maker or department.
        ' Those columns then come back null instead of the product being dropped.
        StrSqL.Append("      LEFT OUTER JOIN cat.tbgrupoproduto tbgrupoproduto ON tbprodutos.codgrupoproduto=tbgrupoproduto.codgrupoproduto")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbsubgrupoproduto tbsubgrupoproduto ON tbprodutos.codsubgrupo=tbsubgrupoproduto.codsubgrupoproduto")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbunidades tbunidades ON tbprodutos.undvenda=tbunidades.codunidade")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbmarcamodelo tbmarcamodelo ON tbprodutos.codmarcamodelo=tbmarcamodelo.codmarcamodelo")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbfabricante tbfabricante ON tbprodutos.codfabricante=tbfabricante.codfabricante")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbdepartamento tbdepartamento ON tbprodutos.coddepartamento=tbdepartamento.coddepartamento")
        ' Joining variations multiplies rows: a product with four variation rows yields four rows,
        ' each with its own p columns.
        StrSqL.Append(" left join cat.tbprodutosvariacoes as p on tbprodutos.codproduto = p.idproduto")
        ' itemlinha and itemcoluna are two aliases of the same items table, one per axis. linha
        ' and coluna then resolve the variation name that each item belongs to.
        StrSqL.Append(" left join cat.tbvariacoesitens as itemlinha on p.idvariacaoitemlinha = itemlinha.idvariacaoitem")
        StrSqL.Append(" left join cat.tbvariacoesitens as itemcoluna on p.idvariacaoitemcoluna = itemcoluna.idvariacaoitem")
        StrSqL.Append(" left join cat.tbvariacoes as linha on itemlinha.idvariacao = linha.idvariacao")
        StrSqL.Append(" left join cat.tbvariacoes as coluna on itemcoluna.idvariacao = coluna.idvariacao")


        ' Campo and Parametro go in as raw SQL. They must name a column reachable through the
        ' aliases above and a valid operator, or the statement fails to parse.
        StrSqL.Append(" WHERE " & Campo & " ")
        StrSqL.Append(Parametro & " ")
        StrSqL.Append("@p0")
        StrSqL.Append(" ORDER BY")
        StrSqL.Append("      tbdepartamento.descricao, tbgrupoproduto.descricao, tbsubgrupoproduto.descricao, tbprodutos.descricao")
        Dim StrConsulta As String = StrSqL.ToString
        Dim Ds As DataSet

        Dim Dados As New clsDados
        ' Valor passes through clsDados.ValorDoLiteral and is handed over with the query for the
        ' @p0 placeholder. There is no Try block here, so any exception from RetornarDataSet
        ' reaches the caller.
        Ds = Dados.RetornarDataSet(StrConsulta, clsDados.ValorDoLiteral(Valor))

        Return Ds
    End Function
    Public Function PesquisarRPTEstoque(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pMinOuMax As String, Optional pTipoProduto As Int32 = 4, Optional pVariacaoLinha As Int32 = 0, Optional pVariacaoColuna As Int32 = 0) As DataSet
        Dim StrSqL As New StringBuilder

        ' DISTINCT drops result rows that are identical in every selected column.
        StrSqL.Append(" SELECT DISTINCT ")
        ' Products whose tipoproduto is 3 get the '¹' marker after their description; every other
        ' product gets a trailing space.
        StrSqL.Append("      concat(tbprodutos.descricao, if(tipoproduto=3,'¹',' ')) as produto,")

        StrSqL.Append("      tbprodutos.precodevenda,")
        ' Only the exact empty string selects this detailed branch, which is the only one that
        ' joins the variation tables.
        If pMinOuMax = "" Then

            StrSqL.Append(" if(linha.descricao is not null and coluna.descricao is not null, concat(tbprodutos.descricao, ' ' ,linha.descricao, ' ',itemlinha.descricao, ' ', coluna.descricao, ' ', itemcoluna.descricao) , tbprodutos.descricao) as descricaoitemvariacao,")
            StrSqL.Append("      tbprodutos.precocusto,")
            StrSqL.Append("      tbprodutos.precopromocional,")
            StrSqL.Append("      tbprodutos.qtdestoqueatual,")
            StrSqL.Append("      tbprodutos.qtdestoquemaximo,")
            StrSqL.Append("      tbprodutos.qtdestoqueminimo,")
            StrSqL.Append("      tbprodutos.qtdestoquepa,")
            StrSqL.Append("      tbunidades.sigla as unidade,")
            StrSqL.Append("      tbprodutos.localizacaoestoque,")
            StrSqL.Append("      tbfabricante.nomefabricante,")
            StrSqL.Append("      tbmarcamodelo.descricao as marcamodelo,")
            StrSqL.Append("      tbdepartamento.descricao as departamento,")
            StrSqL.Append("      tbgrupoproduto.descricao as grupo,")
            StrSqL.Append("      tbsubgrupoproduto.descricao as subgrupo,")
            StrSqL.Append("      tbprodutos.codproduto,")
            StrSqL.Append("      tbprodutos.statusproduto,")
            StrSqL.Append("      p.idprodutovariacao,")
            StrSqL.Append("      p.referencia,")
            StrSqL.Append("      p.valorcustoitem,")
            StrSqL.Append("      p.valorunitarioitem,")
            StrSqL.Append("      p.estoqueatualitem, ")
            StrSqL.Append("      0 as idos, ")
            ' Here the stock values use the product's own totals even on variation rows. Every
            ' variation row of a product therefore repeats the same product-level figures.
            StrSqL.Append("      (tbprodutos.qtdestoqueatual * tbprodutos.precocusto) as estoquefinancusto,")
            StrSqL.Append("      (tbprodutos.qtdestoqueatual * tbprodutos.precodevenda) as estoquefinanvenda ")
            StrSqL.Append(" FROM")
            StrSqL.Append("      cat.tbprodutos tbprodutos")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbgrupoproduto tbgrupoproduto ON tbprodutos.codgrupoproduto=tbgrupoproduto.codgrupoproduto")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbsubgrupoproduto tbsubgrupoproduto ON tbprodutos.codsubgrupo=tbsubgrupoproduto.codsubgrupoproduto")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbunidades tbunidades ON tbprodutos.undvenda=tbunidades.codunidade")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbmarcamodelo tbmarcamodelo ON tbprodutos.codmarcamodelo=tbmarcamodelo.codmarcamodelo")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbfabricante tbfabricante ON tbprodutos.codfabricante=tbfabricante.codfabricante")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbdepartamento tbdepartamento ON tbprodutos.coddepartamento=tbdepartamento.coddepartamento")
            StrSqL.Append(" left join cat.tbprodutosvariacoes as p on tbprodutos.codproduto = p.idproduto")
            StrSqL.Append(" left join cat.tbvariacoesitens as itemlinha on p.idvariacaoitemlinha = itemlinha.idvariacaoitem")
            StrSqL.Append(" left join cat.tbvariacoesitens as itemcoluna on p.idvariacaoitemcoluna = itemcoluna.idvariacaoitem")
            StrSqL.Append(" left join cat.tbvariacoes as linha on itemlinha.idvariacao = linha.idvariacao")
            StrSqL.Append(" left join cat.tbvariacoes as coluna on itemcoluna.idvariacao = coluna.idvariacao")
            StrSqL.Append(" WHERE " & Campo & " ")
            StrSqL.Append(Parametro & " ")
            ' Valor is appended verbatim, so text values need their quotes from the caller. For
            ' example, Parametro 'LIKE' with Valor "'%PARAF%'" gives "LIKE '%PARAF%'".
            StrSqL.Append(Valor)

            If pMinOuMax = "MÍNIMO" Then
                StrSqL.Append(" and tbprodutos.qtdestoqueatual <= tbprodutos.qtdestoqueminimo ")
            ElseIf pMinOuMax = "MÁXIMO" Then
                StrSqL.Append(" and tbprodutos.qtdestoqueatual >= tbprodutos.qtdestoquemaximo ")
            End If

            ' pTipoProduto.ToString yields only digits, so the appended condition is a plain
            ' integer comparison.
            If pTipoProduto <> 4 Then
                StrSqL.Append(" and tbprodutos.tipoproduto = " & pTipoProduto.ToString & " ")
            End If

            ' A value of 0 or below leaves each variation filter off. The two filters are ANDed,
            ' so their order does not change the result.
            If pVariacaoColuna > 0 Then
                StrSqL.Append(" and p.idvariacaoitemcoluna = " & pVariacaoColuna.ToString & " ")
            End If
            If pVariacaoLinha > 0 Then
                StrSqL.Append(" and p.idvariacaoitemlinha = " & pVariacaoLinha.ToString & " ")
            End If

            StrSqL.Append(" ORDER BY")
            StrSqL.Append("      tbdepartamento.descricao, tbgrupoproduto.descricao, tbsubgrupoproduto.descricao, tbprodutos.descricao")
        Else
            StrSqL.Append("      tbprodutos.descricao as descricaoitemvariacao,")
            StrSqL.Append("      tbprodutos.precocusto,")
            StrSqL.Append("      tbprodutos.precopromocional,")
            StrSqL.Append("      tbprodutos.qtdestoqueatual,")
            StrSqL.Append("      tbprodutos.qtdestoquemaximo,")
            StrSqL.Append("      tbprodutos.qtdestoqueminimo,")
            StrSqL.Append("      tbprodutos.qtdestoquepa,")
            StrSqL.Append("      tbunidades.sigla as unidade,")
            StrSqL.Append("      tbprodutos.localizacaoestoque,")
            StrSqL.Append("      tbfabricante.nomefabricante,")
            StrSqL.Append("      tbmarcamodelo.descricao as marcamodelo,")
            StrSqL.Append("      tbdepartamento.descricao as departamento,")
            StrSqL.Append("      tbgrupoproduto.descricao as grupo,")
            StrSqL.Append("      tbsubgrupoproduto.descricao as subgrupo,")
            StrSqL.Append("      tbprodutos.codproduto,")
            StrSqL.Append("      tbprodutos.statusproduto,")
            StrSqL.Append("      0 as idos, ")
            ' For tipoproduto 3 the stock value is the sum of valorcustoitem × estoqueatualitem
            ' over the product's variation rows; for any other type it is stock × cost. A
            ' tipoproduto 3 product with no variation rows gets a SUM over no rows, which SQL
            ' returns as NULL.
            StrSqL.Append("      if(tipoproduto<>3,(tbprodutos.qtdestoqueatual * tbprodutos.precocusto), (select sum(valorcustoitem*estoqueatualitem) from tbprodutosvariacoes where idproduto = tbprodutos.codproduto)) as estoquefinancusto,")
            StrSqL.Append("      if(tipoproduto<>3,(tbprodutos.qtdestoqueatual * tbprodutos.precodevenda), (select sum(valorunitarioitem*estoqueatualitem) from tbprodutosvariacoes where idproduto = tbprodutos.codproduto)) as estoquefinanvenda ")
            StrSqL.Append(" FROM")
            StrSqL.Append("      cat.tbprodutos tbprodutos")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbgrupoproduto tbgrupoproduto ON tbprodutos.codgrupoproduto=tbgrupoproduto.codgrupoproduto")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbsubgrupoproduto tbsubgrupoproduto ON tbprodutos.codsubgrupo=tbsubgrupoproduto.codsubgrupoproduto")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbunidades tbunidades ON tbprodutos.undvenda=tbunidades.codunidade")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbmarcamodelo tbmarcamodelo ON tbprodutos.codmarcamodelo=tbmarcamodelo.codmarcamodelo")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbfabricante tbfabricante ON tbprodutos.codfabricante=tbfabricante.codfabricante")
            StrSqL.Append("      LEFT OUTER JOIN cat.tbdepartamento tbdepartamento ON tbprodutos.coddepartamento=tbdepartamento.coddepartamento")
            StrSqL.Append(" WHERE " & Campo & " ")
            StrSqL.Append(Parametro & " ")
            StrSqL.Append(Valor)

            ' MÍNIMO keeps products whose current stock is at or below their minimum. MÁXIMO keeps
            ' those at or above their maximum.
            If pMinOuMax = "MÍNIMO" Then
                StrSqL.Append(" and tbprodutos.qtdestoqueatual <= tbprodutos.qtdestoqueminimo ")
            ElseIf pMinOuMax = "MÁXIMO" Then
                StrSqL.Append(" and tbprodutos.qtdestoqueatual >= tbprodutos.qtdestoquemaximo ")
            End If
            If pTipoProduto <> 4 Then
                StrSqL.Append(" and tbprodutos.tipoproduto = " & pTipoProduto.ToString & " ")
            End If
            StrSqL.Append(" ORDER BY")
            ' The per-product shape is ordered by description only, with no department or group
            ' grouping.
            StrSqL.Append("      tbprodutos.descricao")
        End If

        Dim StrConsulta As String = StrSqL.ToString
        Dim Ds As DataSet

        Dim Dados As New clsDados
        ' No parameter value is passed, because every value has already been written into the SQL
        ' text.
        Ds = Dados.RetornarDataSet(StrConsulta)

        Return Ds
    End Function
    ''' <summary>
    ''' Per-variation stock listing limited to tipoproduto 3 products, with stock value taken from
    ''' each variation's own stock and prices. As in PesquisarRPTEstoque, Campo, Parametro and Valor
    ''' form the first condition as raw text. The type restriction and the optional filters follow
    ''' it joined with AND.
    ''' </summary>
    Public Function PesquisarRPTEstoqueGrade(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pMinOuMax As String, Optional pVariacaoLinha As Int32 = 0, Optional pVariacaoColuna As Int32 = 0) As DataSet
        Dim StrSqL As New StringBuilder

        StrSqL.Append(" SELECT DISTINCT ")
        StrSqL.Append("      tbprodutos.descricao as produto,")
        StrSqL.Append("      tbprodutos.precodevenda,")
        ' The product description is returned twice, as produto and as nome. descricaoitemvariacao
        ' carries only the variation text, for example 'Color Blue Size M'.
        StrSqL.Append("      tbprodutos.descricao as nome,")
        StrSqL.Append("      if(linha.descricao is not null and coluna.descricao is not null, concat(linha.descricao, ' ',itemlinha.descricao, ' ', coluna.descricao, ' ', itemcoluna.descricao) , tbprodutos.descricao) as descricaoitemvariacao,")
        StrSqL.Append("      tbprodutos.precocusto,")
        StrSqL.Append("      tbprodutos.precopromocional,")
        StrSqL.Append("      tbprodutos.qtdestoqueatual,")
        StrSqL.Append("      tbprodutos.qtdestoquemaximo,")
        StrSqL.Append("      tbprodutos.qtdestoqueminimo,")
        StrSqL.Append("      tbprodutos.qtdestoquepa,")
        StrSqL.Append("      tbunidades.sigla as unidade,")
        StrSqL.Append("      tbprodutos.localizacaoestoque,")
        StrSqL.Append("      tbfabricante.nomefabricante,")
        StrSqL.Append("      tbmarcamodelo.descricao as marcamodelo,")
        StrSqL.Append("      tbdepartamento.descricao as departamento,")
        StrSqL.Append("      tbgrupoproduto.descricao as grupo,")
        StrSqL.Append("      tbsubgrupoproduto.descricao as subgrupo,")
        StrSqL.Append("      tbprodutos.codproduto,")
        StrSqL.Append("      tbprodutos.statusproduto,")
        StrSqL.Append("      p.idprodutovariacao, ")
        StrSqL.Append("      p.referencia, ")
        StrSqL.Append("      p.valorcustoitem, ")
        StrSqL.Append("      p.valorunitarioitem, ")
        StrSqL.Append("      p.estoqueatualitem, ")
        StrSqL.Append("      0 as idos, ")
        ' For example, a variation with 4 units costing 7.50 and selling at 12.00 gives 30.00 at
        ' cost and 48.00 at sale price. A product with no variation rows gets NULL for both,
        ' because p is null.
        StrSqL.Append("      (p.estoqueatualitem * p.valorcustoitem) as estoquefinancusto,")
        StrSqL.Append("      (p.estoqueatualitem * p.valorunitarioitem) as estoquefinanvenda ")
        StrSqL.Append(" FROM")
        StrSqL.Append("      cat.tbprodutos tbprodutos")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbgrupoproduto tbgrupoproduto ON tbprodutos.codgrupoproduto=tbgrupoproduto.codgrupoproduto")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbsubgrupoproduto tbsubgrupoproduto ON tbprodutos.codsubgrupo=tbsubgrupoproduto.codsubgrupoproduto")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbunidades tbunidades ON tbprodutos.undvenda=tbunidades.codunidade")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbmarcamodelo tbmarcamodelo ON tbprodutos.codmarcamodelo=tbmarcamodelo.codmarcamodelo")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbfabricante tbfabricante ON tbprodutos.codfabricante=tbfabricante.codfabricante")
        StrSqL.Append("      LEFT OUTER JOIN cat.tbdepartamento tbdepartamento ON tbprodutos.coddepartamento=tbdepartamento.coddepartamento")
        StrSqL.Append("      left join cat.tbprodutosvariacoes as p on tbprodutos.codproduto = p.idproduto")
        StrSqL.Append("      left join cat.tbvariacoesitens as itemlinha on p.idvariacaoitemlinha = itemlinha.idvariacaoitem")
        StrSqL.Append("      left join cat.tbvariacoesitens as itemcoluna on p.idvariacaoitemcoluna = itemcoluna.idvariacaoitem")
        StrSqL.Append("      left join cat.tbvariacoes as linha on itemlinha.idvariacao = linha.idvariacao")
        StrSqL.Append("      left join cat.tbvariacoes as coluna on itemcoluna.idvariacao = coluna.idvariacao")
        StrSqL.Append(" WHERE " & Campo & " ")
        StrSqL.Append(Parametro & " ")
        StrSqL.Append(Valor)


        ' This is appended right after Valor, so the first condition must already be complete. AND
        ' binds tighter than OR, so an OR inside Valor leaves the type filter applying only to its
        ' last part.
        StrSqL.Append(" and tbprodutos.tipoproduto = 3 ")

        ' These filters compare product-level stock, so every variation of a product passes or
        ' fails together, whatever its own estoqueatualitem.
        If pMinOuMax = "MÍNIMO" Then
            StrSqL.Append(" and tbprodutos.qtdestoqueatual <= tbprodutos.qtdestoqueminimo ")
        ElseIf pMinOuMax = "MÁXIMO" Then
            StrSqL.Append(" and tbprodutos.qtdestoqueatual >= tbprodutos.qtdestoquemaximo ")
        End If

        If pVariacaoColuna > 0 Then
            StrSqL.Append(" and p.idvariacaoitemcoluna = " & pVariacaoColuna.ToString & " ")
        End If
        If pVariacaoLinha > 0 Then
            StrSqL.Append(" and p.idvariacaoitemlinha = " & pVariacaoLinha.ToString & " ")
        End If

        StrSqL.Append(" ORDER BY")
        StrSqL.Append("      tbprodutos.descricao")


        Dim StrConsulta As String = StrSqL.ToString
        Dim Ds As DataSet

        Dim Dados As New clsDados
        Ds = Dados.RetornarDataSet(StrConsulta)

        Return Ds
    End Function
    Public Function PesquisarRPTEstoqueOS(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal pMinOuMax As String, Optional ByVal pUsadoEmOS As Boolean = False) As DataSet
        Dim StrSqL As New StringBuilder

        StrSqL.Append(" SELECT")
        StrSqL.Append("      tbprodutos.descricao as produto,")
        StrSqL.Append("      tbprodutos.precodevenda,")
        StrSqL.Append("      tbprodutos.precocusto,")
        StrSqL.Append("      tbprodutos.precopromocional,")
        StrSqL.Append("      tbprodutos.qtdestoqueatual,")
        StrSqL.Append("      tbprodutos.qtdestoquemaximo,")
        StrSqL.Append("      tbprodutos.qtdestoqueminimo,")
        StrSqL.Append("      tbprodutos.qtdestoquepa,")
        StrSqL.Append("      tbunidades.sigla as unidade,")
        StrSqL.Append("      tbprodutos.localizacaoestoque,")
        StrSqL.Append("      tbfabricante.nomefabricante,")
        StrSqL.Append("      tbmarcamodelo.descricao as marcamodelo,")
        StrSqL.Append("      tbdepartamento.descricao as departamento,")
        StrSqL.Append("      tbgrupoproduto.descricao as grupo,")
        StrSqL.Append("      tbsubgrupoproduto.descricao as subgrupo,")
        StrSqL.Append("      tbprodutos.codproduto,")
        StrSqL.Append("      tbprodutos.statusproduto, ")
        ' idos and qtd come from the order and its line, so a product repeats once for every line
        ' that uses it.
        StrSqL.Append("      tbosintervencoes.idos, tborcamentosservprod.qtd ")
        StrSqL.Append(" FROM")
        StrSqL.Append("      cat.tbos tbos ")
        StrSqL.Append("      JOIN cat.tbosintervencoes tbosintervencoes on tbos.idos = tbosintervencoes.idos ")
        StrSqL.Append("      JOIN cat.tborcamentosservprod tborcamentosservprod on tbosintervencoes.idosintervencoes=tborcamentosservprod.idosintervencoes ")
        StrSqL.Append("      JOIN cat.tbprodutos tbprodutos on tborcamentosservprod.codproduto = tbprodutos.codproduto ")
        StrSqL.Append("      LEFT JOIN cat.tbgrupoproduto tbgrupoproduto ON tbprodutos.codgrupoproduto=tbgrupoproduto.codgrupoproduto")
        StrSqL.Append("      LEFT JOIN cat.tbsubgrupoproduto tbsubgrupoproduto ON tbprodutos.codsubgrupo=tbsubgrupoproduto.codsubgrupoproduto")
        StrSqL.Append("      LEFT JOIN cat.tbunidades tbunidades ON tbprodutos.undvenda=tbunidades.codunidade")
        StrSqL.Append("      LEFT JOIN cat.tbmarcamodelo tbmarcamodelo ON tbprodutos.codmarcamodelo=tbmarcamodelo.codmarcamodelo")
        StrSqL.Append("      LEFT JOIN cat.tbfabricante tbfabricante ON tbprodutos.codfabricante=tbfabricante.codfabricante")
        StrSqL.Append("      LEFT JOIN cat.tbdepartamento tbdepartamento ON tbprodutos.coddepartamento=tbdepartamento.coddepartamento")
        StrSqL.Append(" WHERE " & Campo & " ")
        StrSqL.Append(Parametro & " ")
        StrSqL.Append("@p0")
        ' Only orders with aprovado = 1 are listed, whatever the other filters are.
        StrSqL.Append(" and tbos.aprovado = 1 ")
        If pMinOuMax = "MÍNIMO" Then
            StrSqL.Append(" and tbprodutos.qtdestoqueatual <= tbprodutos.qtdestoqueminimo ")
        ElseIf pMinOuMax = "MÁXIMO" Then
            StrSqL.Append(" and tbprodutos.qtdestoqueatual >= tbprodutos.qtdestoquemaximo ")
        ElseIf pMinOuMax = "ZERADO" Then
            StrSqL.Append(" and tbprodutos.qtdestoqueatual <= 0 ")
        End If
        ' By default it counts only lines with sucata = 0 on orders not yet concluded
        ' (dataconclusao null). Passing True also lists lines from concluded orders and sucata
        ' lines.
        If pUsadoEmOS = False Then
            StrSqL.Append(" and tborcamentosservprod.sucata = 0 and tbos.dataconclusao is null ")
        End If
        StrSqL.Append(" ORDER BY")
        StrSqL.Append("      tbprodutos.codproduto, tbosintervencoes.idos")
        Dim StrConsulta As String = StrSqL.ToString
        Dim Ds As DataSet

        Dim Dados As New clsDados
        Ds = Dados.RetornarDataSet(StrConsulta, clsDados.ValorDoLiteral(Valor))

        Return Ds
    End Function
    ''' <summary>
    ''' Service-order report carrying both intervention and product figures over a date range. When
    ''' pAnalitico is False it filters approved orders by intervention date and sorts by product.
    ''' When True it filters by the order's entry date (pCampoData 0) or delivery date (any other
    ''' value), keeps unapproved orders and sorts by order and intervention.
    ''' </summary>
    Public Function PesquisarRPTUsadoOS(ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pAnalitico As Boolean, Optional ByVal pCampoData As Int32 = 0) As DataSet
        Dim StrSqL As New StringBuilder

        StrSqL.Append(" SELECT")
        StrSqL.Append("      tbprodutos.descricao as produto,")
        StrSqL.Append("      tbclientes.nomerazao,")
        StrSqL.Append("      tbprodutos.precopromocional,")
        StrSqL.Append("      tbprodutos.qtdestoqueatual,")
        StrSqL.Append("      tbprodutos.qtdestoquemaximo,")
        StrSqL.Append("      tbprodutos.qtdestoqueminimo,")
        StrSqL.Append("      tbprodutos.qtdestoquepa,")
        StrSqL.Append("      tborcamentosservprod.unitario as precodevenda,")
        StrSqL.Append("      tborcamentosservprod.unitario * tborcamentosservprod.qtd as total,")
        StrSqL.Append("      tborcamentosservprod.qtd, ")
        ' A null line cost reads as 0 both here and inside valorliquido. A line with no recorded
        ' cost therefore shows its full price minus charges as margin.
        StrSqL.Append("      if(tborcamentosservprod.precocusto is null, 0, tborcamentosservprod.precocusto) as precocusto,")
        StrSqL.Append("      tborcamentosservprod.encargosproduto as encargos,")
        StrSqL.Append("      tborcamentosservprod.desconto,")
        ' For example, unitario 50, null cost, encargosproduto 5 and qtd 2 give (50 − 0 − 5) × 2 =
        ' 90.
        StrSqL.Append("      ((tborcamentosservprod.unitario - (if(tborcamentosservprod.precocusto is null, 0, tborcamentosservprod.precocusto)) - tborcamentosservprod.encargosproduto) * tborcamentosservprod.qtd) as valorliquido,")
        StrSqL.Append("      tbosintervencoes.data,")
        StrSqL.Append("      tbusuario.nome,")
        StrSqL.Append("      tbunidades.sigla as unidade,")
        StrSqL.Append("      tbprodutos.localizacaoestoque,")
        StrSqL.Append("      tbfabricante.nomefabricante,")
        StrSqL.Append("      tbmarcamodelo.descricao as marcamodelo,")
        StrSqL.Append("      tbdepartamento.descricao as departamento,")
        StrSqL.Append("      tbgrupoproduto.descricao as grupo,")
        StrSqL.Append("      tbsubgrupoproduto.descricao as subgrupo,")
        StrSqL.Append("      tbprodutos.codproduto,")
        StrSqL.Append("      tbprodutos.statusproduto, ")
        StrSqL.Append("      tbos.idos, ")
        StrSqL.Append("      tbosintervencoes.idosintervencoes, ")
        StrSqL.Append("      tbosintervencoes.descsolucao, ")
        StrSqL.Append("      tbosintervencoes.valor as valorservico, ")
        StrSqL.Append("      tborcamentosserv.valorservicos, ")
        ' These tborcamentosserv figures are order totals joined by idos. They repeat unchanged on
        ' every line of the order.
        StrSqL.Append("      tborcamentosserv.valorservicos - tborcamentosserv.encargosservicos - tborcamentosserv.custoservicos as valortotalliquidoservicos, ")
        StrSqL.Append("      tborcamentosserv.valorprodutos, ")
        StrSqL.Append("      tborcamentosserv.custoprodutos, ")
        StrSqL.Append("      tborcamentosserv.custoservicos, ")
        StrSqL.Append("      tborcamentosserv.valorprodutos - tborcamentosserv.encargosprodutos - tborcamentosserv.custoprodutos as valortotalliquidoprodutos, ")
        StrSqL.Append("      tborcamentosserv.encargosprodutos, ")
        StrSqL.Append("      tborcamentosserv.valorprodutos, ")
        StrSqL.Append("      tborcamentosserv.encargosservicos, ")
        StrSqL.Append("      tbosintervencoes.qtd as qtdservico, ")
        StrSqL.Append("      tbosintervencoes.unitario as unitarioservico, ")
        StrSqL.Append("      tbosintervencoes.encargos as encargosservico, ")
        StrSqL.Append("      tbosintervencoes.custo as custoservico, ")
        ' With qtd 2 and unitario 100, totalservico is 200. With encargos 20 and custo 50,
        ' valorliquidoservico is 200 − 20 − 50 = 130.
        StrSqL.Append("      (tbosintervencoes.qtd * tbosintervencoes.unitario) as totalservico, ")
        StrSqL.Append("      ((tbosintervencoes.qtd * tbosintervencoes.unitario) - tbosintervencoes.encargos - tbosintervencoes.custo )  as valorliquidoservico ")
        StrSqL.Append(" FROM")
        StrSqL.Append("      cat.tbos tbos ")
        ' Left joins from tbos keep orders with no interventions or products, and such rows carry
        ' null product and intervention columns.
        StrSqL.Append("      LEFT JOIN cat.tbosintervencoes tbosintervencoes on tbos.idos = tbosintervencoes.idos ")
        StrSqL.Append("      LEFT JOIN cat.tborcamentosservprod tborcamentosservprod on tbosintervencoes.idosintervencoes=tborcamentosservprod.idosintervencoes ")
        StrSqL.Append("      LEFT JOIN cat.tbprodutos tbprodutos on tborcamentosservprod.codproduto = tbprodutos.codproduto ")
        StrSqL.Append("      LEFT JOIN cat.tbgrupoproduto tbgrupoproduto ON tbprodutos.codgrupoproduto=tbgrupoproduto.codgrupoproduto")
        StrSqL.Append("      LEFT JOIN cat.tbsubgrupoproduto tbsubgrupoproduto ON tbprodutos.codsubgrupo=tbsubgrupoproduto.codsubgrupoproduto")
        StrSqL.Append("      LEFT JOIN cat.tbunidades tbunidades ON tbprodutos.undvenda=tbunidades.codunidade")
        StrSqL.Append("      LEFT JOIN cat.tbmarcamodelo tbmarcamodelo ON tbprodutos.codmarcamodelo=tbmarcamodelo.codmarcamodelo")
        StrSqL.Append("      LEFT JOIN cat.tbfabricante tbfabricante ON tbprodutos.codfabricante=tbfabricante.codfabricante")
        StrSqL.Append("      LEFT JOIN cat.tbdepartamento tbdepartamento ON tbprodutos.coddepartamento=tbdepartamento.coddepartamento")
        ' The client and technician joins are left joins too, so a missing client or technician
        ' leaves nomerazao or nome null rather than removing the row.
        StrSqL.Append("      LEFT JOIN cat.tbclientes tbclientes ON tbos.codcliente=tbclientes.codcliente ")
        StrSqL.Append("      LEFT JOIN cat.tbusuario tbusuario ON tbosintervencoes.codtecnico=tbusuario.codusuario ")
        ' tborcamentosserv is joined on idos alone, so its order totals attach to every
        ' intervention and product row of that order.
        StrSqL.Append("      LEFT JOIN cat.tborcamentosserv tborcamentosserv ON tbos.idos=tborcamentosserv.idos ")
        If Not pAnalitico Then
            ' The FormatoDataSql result is placed directly after the operator with no quotes added
            ' here, so it has to form a complete SQL date expression. Testing
            ' tbosintervencoes.data also drops orders without interventions, whose data is null,
            ' despite the left join.
            StrSqL.Append(" WHERE tbosintervencoes.data >=" & modMileRo.FormatoDataSql(pDataInicial) & " and ")
            StrSqL.Append("    tbosintervencoes.data <=" & modMileRo.FormatoDataSql(pDataFinal) & " ")
            ' The approval condition exists only in this non-analytic branch.
            StrSqL.Append(" and tbos.aprovado = 1 ")
        Else
            ' 0 selects dataentrada and any other value selects dataentrega. Both bounds are
            ' inclusive.
            If pCampoData = 0 Then
                StrSqL.Append(" WHERE tbos.dataentrada >=" & modMileRo.FormatoDataSql(pDataInicial) & " and ")
                StrSqL.Append("    tbos.dataentrada <=" & modMileRo.FormatoDataSql(pDataFinal) & " ")
            Else
                StrSqL.Append(" WHERE tbos.dataentrega >=" & modMileRo.FormatoDataSql(pDataInicial) & " and ")
                StrSqL.Append("    tbos.dataentrega <=" & modMileRo.FormatoDataSql(pDataFinal) & " ")
            End If
        End If
        StrSqL.Append(" ORDER BY")
        ' The analytic report groups rows by order and intervention; the other report groups them
        ' by product and then order.
        If pAnalitico Then
            StrSqL.Append("      tbos.idos, tbosintervencoes.idosintervencoes ")
        Else
            StrSqL.Append("      tbprodutos.codproduto, tbosintervencoes.idos")
        End If
        Dim StrConsulta As String = StrSqL.ToString
        Dim Ds As DataSet

        Dim Dados As New clsDados
        Ds = Dados.RetornarDataSet(StrConsulta)

        Return Ds
    End Function
End Class
