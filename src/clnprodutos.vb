' Holds one product record as plain in-memory state: a private field per value, each exposed
' through a read-write property whose getter returns the field and whose setter stores the
' argument as given. The setters do no validation, rounding or cross-field checks. The only
' conversion is on pesoporbalanca, which is kept as a Boolean but read and written as a Decimal 0
' or 1. Nothing here loads, saves or computes values, so callers may fill the object and read it
' back in any order. A field never assigned keeps its type's default: 0 for numbers, False for
' flags, Nothing for strings, and Date.MinValue for dates.
Partial Public Class clnprodutos
    ''' <summary>
    ''' Starts at 0 until assigned, and the class does not tell that default apart from an assigned
    ''' code of 0.
    ''' </summary>
    Private mcodproduto As Integer
    ''' <summary>
    ''' String fields such as this start as Nothing, so reading descricao before it is assigned
    ''' yields Nothing, and any string method called on it would throw.
    ''' </summary>
    Private mdescricao As String
    ''' <summary>
    ''' Kept apart from mdescricao and mdescricaored; assigning one of the three description fields
    ''' leaves the other two unchanged.
    ''' </summary>
    Private mdescricaoamp As String
    Private mdescricaored As String
    ''' <summary>
    ''' Stored exactly as given; the class never applies this rate to mbasecalcicms or mreducaoicms,
    ''' so any arithmetic combining them is done by callers.
    ''' </summary>
    Private maliquotaicms As Decimal
    Private mbasecalcicms As Decimal
    Private mcoddepartamento As Integer
    Private mcodgrupoproduto As Integer
    ''' <summary>
    ''' The line and column ids are plain integers with no pairing check; either can be set without
    ''' the other.
    ''' </summary>
    Private midvariacaolinha As Integer
    Private midvariacaocoluna As Integer
    ''' <summary>
    ''' Held as text, so leading zeros and non-digit characters pass through unchanged; no length or
    ''' check-digit test is made.
    ''' </summary>
    Private mcodigodebarras As String
    Private mcodmarcamodelo As Integer
    Private mcodmetodoformpreco As Integer
    ''' <summary>
    ''' Accepts text of any length, including Nothing; the one-digit shape noted on the codorigem
    ''' property is not checked anywhere in this class.
    ''' </summary>
    Private mcodorigem As String
    Private mcodsittributaria As String
    Private mcodsubgrupo As Integer
    Private mcodultimofornecedor As Integer
    Private mcomissaomaxima As Decimal
    ''' <summary>
    ''' Defaults to False until a caller assigns it.
    ''' </summary>
    Private mcontrolaritensunitarios As Boolean
    Private mcustoembalagemcompra As Decimal
    Private mcustoembalagemvenda As Decimal
    Private mcustomedioproduto As Decimal
    Private mfrete As Decimal
    ''' <summary>
    ''' Declared apart from mmargemdelucro and mprecodevenda; none is derived from another, so
    ''' changing markup does not move the sale price.
    ''' </summary>
    Private mmarkup As Decimal
    ''' <summary>
    ''' Date fields default to Date.MinValue, which is also what Nothing means for a Date in VB, so
    ''' an unset date and an assigned Nothing are indistinguishable.
    ''' </summary>
    Private mdatabloqueio As Date
    Private mdatadesbloqueio As Date
    Private mdatainclusao As Date
    Private mdataprecovenda As Date
    Private mdataultimaalteracao As Date
    Private mdescontomaximo As Decimal
    Private mfatorconversao As Decimal
    ''' <summary>
    ''' The five mfoto fields are integers while the five mtmpfoto fields are strings; each is
    ''' stored on its own and the class never keeps a pair in step.
    ''' </summary>
    Private mfoto01 As Integer
    Private mfoto02 As Integer
    Private mfoto03 As Integer
    Private mfoto04 As Integer
    Private mfoto05 As Integer
    Private mtmpfoto01 As String
    Private mtmpfoto02 As String
    Private mtmpfoto03 As String
    Private mtmpfoto04 As String
    Private mtmpfoto05 As String
    ''' <summary>
    ''' The rate, its base and its reduction are three independent Decimals with no range limit, so
    ''' a negative or above-100 value is stored as is.
    ''' </summary>
    Private mipi As Decimal
    Private mbasecalcipi As Decimal
    Private mreducaoipi As Decimal
    Private mlocalizacaoestoque As String
    Private mmargemdelucro As Decimal
    Private mmotivobloqueio As String
    Private mpesoliquido As Decimal
    ''' <summary>
    ''' Backing store for pesoporbalanca is Boolean even though the property is Decimal; the
    ''' conversion lives in that property.
    ''' </summary>
    Private mpesoporbalanca As Boolean
    Private mprazoreposicao As Decimal
    Private mprazoreposicaoestoque As Decimal
    Private mprecocusto As Decimal
    Private mprecodevenda As Decimal
    Private mprecopromocional As Decimal
    ''' <summary>
    ''' The stock quantities (atual, maximo, minimo, pa, reservado, livre, emprestado) are
    ''' independent Decimals; setting one never recomputes another, and negatives are accepted.
    ''' </summary>
    Private mqtdestoqueatual As Decimal
    Private mqtdestoquemaximo As Decimal
    Private mqtdestoqueminimo As Decimal
    Private mqtdestoquepa As Decimal
    Private mreducaoicms As Decimal
    Private msazonalidade As String
    Private mstatusproduto As String
    Private mtipoestoque As String
    Private mtipotributacaoicms As String
    Private mundcompra As Integer
    Private mundvenda As Integer
    Private musuarioinclusao As Integer
    Private musuarioultimaalteracao As Integer
    Private mcodfabricante As Integer
    ''' <summary>
    ''' Declared Double, unlike the Integer and Decimal values elsewhere, so counts above 2^53 can
    ''' no longer be held exactly.
    ''' </summary>
    Private mNumRegistros As Double
    ''' <summary>
    ''' Backs the usaremos property; VB identifiers are case-insensitive, so the mixed case here
    ''' does not matter.
    ''' </summary>
    Private musaremOS As Boolean
    Private mperecivel As Boolean
    Private mdesabilitar As Boolean
    Private mnaocontrolarestoque As Boolean
    Private mloteeconomico As Decimal
    Private mcustoreposicao As Decimal
    Private mprodutoequivalente As String
    Private mgiromedio As Decimal
    Private mpontopedido As Decimal
    Private mqtdestoquereservado As Decimal
    Private mqtdestoquelivre As Decimal
    Private mqtdestoqueemprestado As Decimal
    Private mcodprodfabricante As String
    ''' <summary>
    ''' Held as text, so any formatting such as dots or leading zeros stays exactly as assigned.
    ''' </summary>
    Private mncm As String
    Private midalmoxarifado As Integer
    Private minfoadicionais As String
    Private mtipoproduto As Integer
    ''' <summary>
    ''' The base, the customs expenses and the value below are kept separately; the class never adds
    ''' one into another.
    ''' </summary>
    Private mbasecalcii As Decimal
    Private mdespesasaduaneiras As Decimal
    Private mvalorifoii As Decimal
    Private minfoadicionaistrib As String

#Region "Propriedades"

    ''' <summary>
    ''' Plain pass-through: after qtdestoqueatual changes, this still returns the last value
    ''' assigned here, not a figure derived from stock.
    ''' </summary>
    Public Property qtdestoquereservado() As Decimal
        Get
            Return mqtdestoquereservado
        End Get
        Set(ByVal Value As Decimal)
            mqtdestoquereservado = Value
        End Set
    End Property

    ''' <summary>
    ''' Not computed from qtdestoqueatual minus qtdestoquereservado; with atual 10 and reservado 3
    ''' this still returns 0 until a caller assigns 7.
    ''' </summary>
    Public Property qtdestoquelivre() As Decimal
        Get
            Return mqtdestoquelivre
        End Get
        Set(ByVal Value As Decimal)
            mqtdestoquelivre = Value
        End Set
    End Property

    Public Property qtdestoqueemprestado() As Decimal
        Get
            Return mqtdestoqueemprestado
        End Get
        Set(ByVal Value As Decimal)
            mqtdestoqueemprestado = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter omits ByVal, which VB treats the same as ByVal, so it behaves like every other
    ''' setter here.
    ''' </summary>
    Public Property markup() As Decimal
        Get
            Return mmarkup
        End Get
        Set(Value As Decimal)
            mmarkup = Value
        End Set
    End Property
    Public Property codproduto() As Integer
        Get
            Return mcodproduto
        End Get
        Set(ByVal Value As Integer)
            mcodproduto = Value
        End Set
    End Property

    ''' <summary>
    ''' No trimming or length limit; whatever string is passed, Nothing included, is stored and
    ''' returned as is.
    ''' </summary>
    Public Property descricao() As String

        Get
            Return mdescricao
        End Get
        Set(ByVal Value As String)
            mdescricao = Value
        End Set
    End Property
    Public Property codprodfabricante() As String
        Get
            Return mcodprodfabricante
        End Get
        Set(value As String)
            mcodprodfabricante = value
        End Set
    End Property
    Public Property descricaoamp() As String
        Get
            Return mdescricaoamp
        End Get
        Set(ByVal Value As String)
            mdescricaoamp = Value
        End Set
    End Property

    Public Property descricaored() As String
        Get
            Return mdescricaored
        End Get
        Set(ByVal Value As String)
            mdescricaored = Value
        End Set
    End Property

    Public Property aliquotaicms() As Decimal
        Get
            Return maliquotaicms
        End Get
        Set(ByVal Value As Decimal)
            maliquotaicms = Value
        End Set
    End Property

    Public Property basecalcicms() As Decimal
        Get
            Return mbasecalcicms
        End Get
        Set(ByVal Value As Decimal)
            mbasecalcicms = Value
        End Set
    End Property

    Public Property coddepartamento() As Integer
        Get
            Return mcoddepartamento
        End Get
        Set(ByVal Value As Integer)
            mcoddepartamento = Value
        End Set
    End Property

    Public Property codgrupoproduto() As Integer
        Get
            Return mcodgrupoproduto
        End Get
        Set(ByVal Value As Integer)
            mcodgrupoproduto = Value
        End Set
    End Property

    Public Property idvariacaolinha() As Integer
        Get
            Return midvariacaolinha
        End Get
        Set(ByVal Value As Integer)
            midvariacaolinha = Value
        End Set
    End Property

    Public Property idvariacaocoluna() As Integer
        Get
            Return midvariacaocoluna
        End Get
        Set(ByVal Value As Integer)
            midvariacaocoluna = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the barcode text unchanged; two products holding the same code are not detected by
    ''' this class.
    ''' </summary>
    Public Property codigodebarras() As String
        Get
            Return mcodigodebarras
        End Get
        Set(ByVal Value As String)
            mcodigodebarras = Value
        End Set
    End Property

    Public Property codmarcamodelo() As Integer
        Get
            Return mcodmarcamodelo
        End Get
        Set(ByVal Value As Integer)
            mcodmarcamodelo = Value
        End Set
    End Property

    Public Property codmetodoformpreco() As Integer
        Get
            Return mcodmetodoformpreco
        End Get
        Set(ByVal Value As Integer)
            mcodmetodoformpreco = Value
        End Set
    End Property

    ''' <summary>
    ''' campo texto de 1 digito, representando o cod. de origem
    ''' </summary>
    Public Property codorigem() As String
        Get
            ' Returns the stored text unchanged; on a fresh instance this is Nothing rather than a
            ' digit.
            Return mcodorigem
        End Get
        Set(ByVal Value As String)
            ' Any length is stored; the one-digit form is a convention for callers, not a check
            ' made here.
            mcodorigem = Value
        End Set
    End Property

    Public Property codsittributaria() As String
        Get
            Return mcodsittributaria
        End Get
        Set(ByVal Value As String)
            mcodsittributaria = Value
        End Set
    End Property

    Public Property codsubgrupo() As Integer
        Get
            Return mcodsubgrupo
        End Get
        Set(ByVal Value As Integer)
            mcodsubgrupo = Value
        End Set
    End Property

    Public Property codultimofornecedor() As Integer
        Get
            Return mcodultimofornecedor
        End Get
        Set(ByVal Value As Integer)
            mcodultimofornecedor = Value
        End Set
    End Property

    Public Property comissaomaxima() As Decimal
        Get
            Return mcomissaomaxima
        End Get
        Set(ByVal Value As Decimal)
            mcomissaomaxima = Value
        End Set
    End Property

    Public Property controlaritensunitarios() As Boolean
        Get
            Return mcontrolaritensunitarios
        End Get
        Set(ByVal Value As Boolean)
            mcontrolaritensunitarios = Value
        End Set
    End Property

    Public Property custoembalagemcompra() As Decimal
        Get
            Return mcustoembalagemcompra
        End Get
        Set(ByVal Value As Decimal)
            mcustoembalagemcompra = Value
        End Set
    End Property

    Public Property custoembalagemvenda() As Decimal
        Get
            Return mcustoembalagemvenda
        End Get
        Set(ByVal Value As Decimal)
            mcustoembalagemvenda = Value
        End Set
    End Property

    Public Property customedioproduto() As Decimal
        Get
            Return mcustomedioproduto
        End Get
        Set(ByVal Value As Decimal)
            mcustomedioproduto = Value
        End Set
    End Property

    Public Property frete() As Decimal
        Get
            Return mfrete
        End Get
        Set(ByVal Value As Decimal)
            mfrete = Value
        End Set
    End Property

    ''' <summary>
    ''' Unset, this returns Date.MinValue, so a test for "no block date" must compare against that
    ''' value or against Nothing, which is the same for a Date.
    ''' </summary>
    Public Property databloqueio() As Date
        Get
            Return mdatabloqueio
        End Get
        Set(ByVal Value As Date)
            mdatabloqueio = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of databloqueio; an unblock date earlier than the block date is stored without
    ''' complaint.
    ''' </summary>
    Public Property datadesbloqueio() As Date
        Get
            Return mdatadesbloqueio
        End Get
        Set(ByVal Value As Date)
            mdatadesbloqueio = Value
        End Set
    End Property

    ''' <summary>
    ''' Not stamped automatically; the inclusion date stays Date.MinValue unless a caller assigns
    ''' it.
    ''' </summary>
    Public Property datainclusao() As Date
        Get
            Return mdatainclusao
        End Get
        Set(ByVal Value As Date)
            mdatainclusao = Value
        End Set
    End Property

    Public Property dataprecovenda() As Date
        Get
            Return mdataprecovenda
        End Get
        Set(ByVal Value As Date)
            mdataprecovenda = Value
        End Set
    End Property

    Public Property dataultimaalteracao() As Date
        Get
            Return mdataultimaalteracao
        End Get
        Set(ByVal Value As Date)
            ' Assigning here does not touch usuarioultimaalteracao; the date and the user of the
            ' last change are set separately.
            mdataultimaalteracao = Value
        End Set
    End Property

    Public Property descontomaximo() As Decimal
        Get
            Return mdescontomaximo
        End Get
        Set(ByVal Value As Decimal)
            mdescontomaximo = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0 rather than 1, so a division by this value on an instance where it was never
    ''' set would raise DivideByZeroException.
    ''' </summary>
    Public Property fatorconversao() As Decimal
        Get
            Return mfatorconversao
        End Get
        Set(ByVal Value As Decimal)
            mfatorconversao = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores an integer only; the matching tmpfoto01 string is neither read nor updated here.
    ''' </summary>
    Public Property foto01() As Integer
        Get
            Return mfoto01
        End Get
        Set(ByVal Value As Integer)
            mfoto01 = Value
        End Set
    End Property

    Public Property foto02() As Integer
        Get
            Return mfoto02
        End Get
        Set(ByVal Value As Integer)
            mfoto02 = Value
        End Set
    End Property

    Public Property foto03() As Integer
        Get
            Return mfoto03
        End Get
        Set(ByVal Value As Integer)
            mfoto03 = Value
        End Set
    End Property

    Public Property foto04() As Integer
        Get
            Return mfoto04
        End Get
        Set(ByVal Value As Integer)
            mfoto04 = Value
        End Set
    End Property

    Public Property foto05() As Integer
        Get
            Return mfoto05
        End Get
        Set(ByVal Value As Integer)
            mfoto05 = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of foto01; clearing this text leaves the integer photo field as it was.
    ''' </summary>
    Public Property tmpfoto01() As String
        Get
            Return mtmpfoto01
        End Get
        Set(ByVal Value As String)
            mtmpfoto01 = Value
        End Set
    End Property

    Public Property tmpfoto02() As String
        Get
            Return mtmpfoto02
        End Get
        Set(ByVal Value As String)
            mtmpfoto02 = Value
        End Set
    End Property

    Public Property tmpfoto03() As String
        Get
            Return mtmpfoto03
        End Get
        Set(ByVal Value As String)
            mtmpfoto03 = Value
        End Set
    End Property

    Public Property tmpfoto04() As String
        Get
            Return mtmpfoto04
        End Get
        Set(ByVal Value As String)
            mtmpfoto04 = Value
        End Set
    End Property

    Public Property tmpfoto05() As String
        Get
            Return mtmpfoto05
        End Get
        Set(ByVal Value As String)
            mtmpfoto05 = Value
        End Set
    End Property

    Public Property ipi() As Decimal
        Get
            Return mipi
        End Get
        Set(ByVal Value As Decimal)
            mipi = Value
        End Set
    End Property

    Public Property basecalcipi() As Decimal
        Get
            Return mbasecalcipi
        End Get
        Set(ByVal Value As Decimal)
            mbasecalcipi = Value
        End Set
    End Property

    Public Property reducaoipi() As Decimal
        Get
            Return mreducaoipi
        End Get
        Set(ByVal Value As Decimal)
            mreducaoipi = Value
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

    ''' <summary>
    ''' Not derived from precocusto and precodevenda; assigning a cost or price leaves this margin
    ''' unchanged.
    ''' </summary>
    Public Property margemdelucro() As Decimal
        Get
            Return mmargemdelucro
        End Get
        Set(ByVal Value As Decimal)
            mmargemdelucro = Value
        End Set
    End Property

    Public Property motivobloqueio() As String
        Get
            Return mmotivobloqueio
        End Get
        Set(ByVal Value As String)
            mmotivobloqueio = Value
        End Set
    End Property

    Public Property pesoliquido() As Decimal
        Get
            Return mpesoliquido
        End Get
        Set(ByVal Value As Decimal)
            mpesoliquido = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes a Boolean as a Decimal so it can be handled like the numeric fields: the getter
    ''' yields 1 when the flag is set and 0 otherwise.
    ''' </summary>
    Public Property pesoporbalanca() As Decimal
        Get
            ' The If operator picks between two literals, so only 0 or 1 is ever returned.
            Return If(mpesoporbalanca, 1D, 0D)
        End Get
        Set(ByVal Value As Decimal)
            ' Any nonzero value sets the flag: assigning 2.5D or -1D stores True and a later read
            ' returns 1, not the assigned value; only an exact 0 stores False, and the assigned
            ' magnitude is discarded.
            mpesoporbalanca = (Value <> 0D)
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

    ''' <summary>
    ''' Not derived from precocusto, markup or margemdelucro; assigning any of those leaves this
    ''' value as it was.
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
    ''' No comparison with precodevenda is made; a promotional price above the sale price is stored
    ''' unchanged.
    ''' </summary>
    Public Property precopromocional() As Decimal
        Get
            Return mprecopromocional
        End Get
        Set(ByVal Value As Decimal)
            mprecopromocional = Value
        End Set
    End Property

    Public Property qtdestoqueatual() As Decimal
        Get
            Return mqtdestoqueatual
        End Get
        Set(ByVal Value As Decimal)
            mqtdestoqueatual = Value
        End Set
    End Property

    Public Property qtdestoquemaximo() As Decimal
        Get
            Return mqtdestoquemaximo
        End Get
        Set(ByVal Value As Decimal)
            mqtdestoquemaximo = Value
        End Set
    End Property

    ''' <summary>
    ''' No check keeps qtdestoqueminimo at or below qtdestoquemaximo; a minimum of 50 with a maximum
    ''' of 20 is accepted.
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

    Public Property reducaoicms() As Decimal
        Get
            Return mreducaoicms
        End Get
        Set(ByVal Value As Decimal)
            mreducaoicms = Value
        End Set
    End Property

    Public Property sazonalidade() As String
        Get
            Return msazonalidade
        End Get
        Set(ByVal Value As String)
            msazonalidade = Value
        End Set
    End Property

    ''' <summary>
    ''' Free text with no fixed set of allowed values in this class.
    ''' </summary>
    Public Property statusproduto() As String
        Get
            Return mstatusproduto
        End Get
        Set(ByVal Value As String)
            mstatusproduto = Value
        End Set
    End Property

    Public Property tipoestoque() As String
        Get
            Return mtipoestoque
        End Get
        Set(ByVal Value As String)
            mtipoestoque = Value
        End Set
    End Property

    Public Property tipotributacaoicms() As String
        Get
            Return mtipotributacaoicms
        End Get
        Set(ByVal Value As String)
            mtipotributacaoicms = Value
        End Set
    End Property

    Public Property undcompra() As Integer
        Get
            Return mundcompra
        End Get
        Set(ByVal Value As Integer)
            mundcompra = Value
        End Set
    End Property

    Public Property undvenda() As Integer
        Get
            Return mundvenda
        End Get
        Set(ByVal Value As Integer)
            mundvenda = Value
        End Set
    End Property

    Public Property usuarioinclusao() As Integer
        Get
            Return musuarioinclusao
        End Get
        Set(ByVal Value As Integer)
            musuarioinclusao = Value
        End Set
    End Property

    Public Property usuarioultimaalteracao() As Integer
        Get
            Return musuarioultimaalteracao
        End Get
        Set(ByVal Value As Integer)
            musuarioultimaalteracao = Value
        End Set
    End Property

    Public Property codfabricante() As Integer
        Get
            Return mcodfabricante
        End Get
        Set(ByVal Value As Integer)
            mcodfabricante = Value
        End Set
    End Property

    ''' <summary>
    ''' Carries a record count alongside the product data; it has no link to any other field here.
    ''' </summary>
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    Public Property usaremos() As Boolean
        Get
            Return musaremOS
        End Get
        Set(ByVal Value As Boolean)
            musaremOS = Value
        End Set
    End Property

    Public Property perecivel() As Boolean
        Get
            Return mperecivel
        End Get
        Set(ByVal Value As Boolean)
            mperecivel = Value
        End Set
    End Property

    Public Property desabilitar() As Boolean
        Get
            Return mdesabilitar
        End Get
        Set(ByVal Value As Boolean)
            mdesabilitar = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of the stock quantity fields; setting it True neither clears nor freezes them.
    ''' </summary>
    Public Property naocontrolarestoque() As Boolean
        Get
            Return mnaocontrolarestoque
        End Get
        Set(ByVal Value As Boolean)
            mnaocontrolarestoque = Value
        End Set
    End Property

    Public Property loteeconomico() As Decimal
        Get
            Return mloteeconomico
        End Get
        Set(ByVal Value As Decimal)
            mloteeconomico = Value
        End Set
    End Property

    Public Property custoreposicao() As Decimal
        Get
            Return mcustoreposicao
        End Get
        Set(ByVal Value As Decimal)
            mcustoreposicao = Value
        End Set
    End Property

    Public Property produtoequivalente() As String
        Get
            Return mprodutoequivalente
        End Get
        Set(ByVal Value As String)
            mprodutoequivalente = Value
        End Set
    End Property

    Public Property giromedio() As Decimal
        Get
            Return mgiromedio
        End Get
        Set(ByVal Value As Decimal)
            mgiromedio = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given; no comparison with qtdestoqueatual is made here.
    ''' </summary>
    Public Property pontopedido() As Decimal
        Get
            Return mpontopedido
        End Get
        Set(ByVal Value As Decimal)
            mpontopedido = Value
        End Set
    End Property

    'variaveis para nota fiscal'inicio
    Public Property ncm() As String
        Get
            ' Returns the text as assigned, or Nothing if it was never set.
            Return mncm
        End Get
        Set(ByVal Value As String)
            mncm = Value
        End Set
    End Property

    Public Property idalmoxarifado() As Integer
        Get
            Return midalmoxarifado
        End Get
        Set(ByVal Value As Integer)
            midalmoxarifado = Value
        End Set
    End Property
    ''' <summary>
    ''' An integer code only; no list of valid values is checked here.
    ''' </summary>
    Public Property tipoproduto() As Integer
        Get
            Return mtipoproduto
        End Get
        Set(ByVal Value As Integer)
            mtipoproduto = Value
        End Set
    End Property
    Public Property infoadicionais() As String
        Get
            Return minfoadicionais
        End Get
        Set(ByVal Value As String)
            minfoadicionais = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored independently of despesasaduaneiras and valorifoii; none of those is added into this
    ''' base by the class.
    ''' </summary>
    Public Property basecalcii() As Decimal
        Get
            Return mbasecalcii
        End Get
        Set(ByVal Value As Decimal)
            mbasecalcii = Value
        End Set
    End Property
    Public Property despesasaduaneiras() As Decimal
        Get
            Return mdespesasaduaneiras
        End Get
        Set(ByVal Value As Decimal)
            mdespesasaduaneiras = Value
        End Set
    End Property
    Public Property valorifoii() As Decimal
        Get
            Return mvalorifoii
        End Get
        Set(ByVal Value As Decimal)
            mvalorifoii = Value
        End Set
    End Property
    ''' <summary>
    ''' Separate from infoadicionais; the two texts are never merged or copied into each other here.
    ''' </summary>
    Public Property infoadicionaistrib() As String
        Get
            Return minfoadicionaistrib
        End Get
        Set(ByVal Value As String)
            minfoadicionaistrib = Value
        End Set
    End Property

#End Region
End Class
