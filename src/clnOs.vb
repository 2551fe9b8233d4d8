Option Explicit On

Imports Npgsql
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class clnOs
    ''' <summary>
    ''' Holds the fields of one service order as plain properties. No setter validates, rounds or
    ''' cross-checks anything, so negative amounts, Nothing strings and unset dates are kept exactly
    ''' as given.
    ''' </summary>
    Private midos As Integer
    ''' <summary>
    ''' midchamado and midrat are Integer ids held next to idos with no link between them. Each
    ''' stays 0 until a caller assigns it, and nothing here checks that the record it points to
    ''' exists.
    ''' </summary>
    Private midchamado As Integer
    Private midrat As Integer
    ''' <summary>
    ''' codcliente keeps only the numeric client code. The client name, document and address fields
    ''' further down are not looked up from it and must be filled separately.
    ''' </summary>
    Private mcodcliente As Integer
    ''' <summary>
    ''' The contact name and phone are both Strings, so the phone keeps whatever punctuation or
    ''' spacing it was given and no digit count is enforced.
    ''' </summary>
    Private mnomecontato As String
    Private mtelefonecontato As String
    ''' <summary>
    ''' selecao is a Boolean that starts as False on a new instance, and no member of this class
    ''' reads it or acts on it.
    ''' </summary>
    Private mselecao As Boolean
    ''' <summary>
    ''' The equipment type and manufacturer are held as codes, while descfabricante holds text.
    ''' Assigning a new code leaves the old description in place, so both must be updated together
    ''' to stay consistent.
    ''' </summary>
    Private mcodtipoequipamento As Integer
    Private mcodfabricante As Integer
    Private mdescfabricante As String
    ''' <summary>
    ''' codmarcamodelo and descmarca follow the same split of code and text, and neither is derived
    ''' from the other here.
    ''' </summary>
    Private mcodmarcamodelo As Integer
    Private mdescmarca As String
    ''' <summary>
    ''' Serial and asset numbers are Strings, so values with letters or leading zeros are kept as
    ''' typed. One that was never assigned is Nothing rather than an empty string.
    ''' </summary>
    Private mnrserie As String
    Private mnrpatrimonio As String
    ''' <summary>
    ''' qtdacessorios counts the accessories while descacessorios describes them. Nothing checks
    ''' that the count matches the description, and a negative count is accepted.
    ''' </summary>
    Private mqtdacessorios As Integer
    Private mdescacessorios As String
    ''' <summary>
    ''' The defect id and its text are independent, and a third defect text, descdefeitoconst, is
    ''' held apart from both.
    ''' </summary>
    Private middefeito As Integer
    Private mdescdefeito As String
    ''' <summary>
    ''' Entry and delivery times are held as free text, apart from the DateTime dates. No format is
    ''' enforced, and nothing here combines them with dataentrada or dataentrega.
    ''' </summary>
    Private mhorarioentrada As String
    Private mhorarioentrega As String
    ''' <summary>
    ''' DateTime fields are not nullable. A date that was never assigned reads back as
    ''' DateTime.MinValue, and nothing in this class tells that apart from a date deliberately set
    ''' to MinValue.
    ''' </summary>
    Private mdataentrada As DateTime
    ''' <summary>
    ''' garantiaos is a plain flag and is not tied to idosgarantia, which holds an Integer id, so
    ''' setting the flag neither sets nor clears that id.
    ''' </summary>
    Private mgarantiaos As Boolean
    ''' <summary>
    ''' tensaochegada is text, so a voltage is kept with any unit or wording it was given instead of
    ''' being parsed into a number.
    ''' </summary>
    Private mtensaochegada As String
    ''' <summary>
    ''' hodometro is an Integer and holds whole units only, while horimetro is a Decimal and keeps
    ''' fractions.
    ''' </summary>
    Private mhodometro As Integer
    ''' <summary>
    ''' niveltanque is a String, not a number, so no range such as a fraction or a percentage is
    ''' checked.
    ''' </summary>
    Private mniveltanque As String
    ''' <summary>
    ''' laboratorio starts as False and is not tied to pegonocampo or entregarnocampo, so more than
    ''' one of these flags can be True at once.
    ''' </summary>
    Private mlaboratorio As Boolean
    Private mpegonocampo As Boolean
    Private mentregarnocampo As Boolean
    ''' <summary>
    ''' aprovado, dataaprovacao and motivonaoaprovacao are kept independently. Setting aprovado to
    ''' False leaves the approval date in place, and setting it to True leaves any refusal reason
    ''' code in place.
    ''' </summary>
    Private maprovado As Boolean
    Private mdataaprovacao As DateTime
    Private mmotivonaoaprovacao As Integer
    ''' <summary>
    ''' datasaida is not compared with dataentrada, so an exit date earlier than the entry date is
    ''' stored without complaint.
    ''' </summary>
    Private mdatasaida As DateTime
    ''' <summary>
    ''' Hourly rate and the service and parts totals are stored values. Nothing here multiplies
    ''' hours by valorhora or sums items, so totalservicos and totalpecas stay whatever the caller
    ''' last set.
    ''' </summary>
    Private mvalorhora As Decimal
    Private mtotalservicos As Decimal
    Private mtotalpecas As Decimal
    ''' <summary>
    ''' servicoexecutado and laudo are free text, and neither is checked for content or length in
    ''' this class.
    ''' </summary>
    Private mservicoexecutado As String
    Private mlaudo As String
    ''' <summary>
    ''' garantiaemdias, prazogarantiaautorizada and garantia are three separate integers, and
    ''' datavencimentogarantia is a separate date. None is derived from another here, so a due date
    ''' is not recalculated when a day count changes.
    ''' </summary>
    Private mgarantiaemdias As Integer
    ''' <summary>
    ''' desconto is a separate field from descontoreal, descontorealserv and descontorealprod.
    ''' Setting any one of them leaves the others unchanged.
    ''' </summary>
    Private mdesconto As Decimal
    ''' <summary>
    ''' observacoes and observacaointervencao are separate notes. Writing one never appends to or
    ''' replaces the other.
    ''' </summary>
    Private mobservacoes As String
    Private mobservacaointervencao As String
    ''' <summary>
    ''' distanciadeslocamento is a Decimal, so fractional distances are kept, and it is not
    ''' multiplied by any rate in this class.
    ''' </summary>
    Private mdistanciadeslocamento As Decimal
    Private mlocalidade As String
    ''' <summary>
    ''' The products and services invoice numbers are Integers, while numeronfcompra is a String.
    ''' Leading zeros survive only in the purchase invoice number.
    ''' </summary>
    Private mnumeronfprodutos As Integer
    ''' <summary>
    ''' An invoice number that was never assigned reads as 0, which cannot be told apart from an
    ''' invoice actually numbered 0.
    ''' </summary>
    Private mnumeronfservicos As Integer
    ''' <summary>
    ''' The products and services invoice dates are separate from each other and from the invoice
    ''' numbers, so a number can be set while its date stays at DateTime.MinValue.
    ''' </summary>
    Private mdatanfprodutos As DateTime
    Private mdatanfservicos As DateTime
    ''' <summary>
    ''' servicoautorizado and prazogarantiaautorizada are stored apart, so a warranty term can be
    ''' present while the flag is False.
    ''' </summary>
    Private mservicoautorizado As Boolean
    Private mprazogarantiaautorizada As Integer
    Private mnumeronfcompra As String
    ''' <summary>
    ''' datanfcompra belongs with the purchase invoice number but is set on its own and is not
    ''' checked against it.
    ''' </summary>
    Private mdatanfcompra As DateTime
    ''' <summary>
    ''' The reseller name and tax id are Strings with no format or check-digit test.
    ''' </summary>
    Private mnomerevenda As String
    Private mcnpjrevenda As String
    ''' <summary>
    ''' The buyer can carry a name, a CPF and a CNPJ at the same time. Nothing here requires only
    ''' one of the two document fields to be filled.
    ''' </summary>
    Private mnomecomprador As String
    Private mcpfcomprador As String
    Private mcnpjcomprador As String
    ''' <summary>
    ''' imei is a String, so its digits are kept exactly as given and their count is not checked.
    ''' </summary>
    Private mimei As String
    ''' <summary>
    ''' anomodelo is text rather than an Integer, so any wording can be stored, and nothing compares
    ''' it with ano.
    ''' </summary>
    Private manomodelo As String
    ''' <summary>
    ''' campo01 to campo06 and rotulo01 to rotulo06 are twelve independent strings. No code in this
    ''' class keeps a campo value paired with a rotulo of the same number.
    ''' </summary>
    Private mcampo01 As String
    Private mcampo02 As String
    Private mcampo03 As String
    Private mcampo04 As String
    Private mcampo05 As String
    Private mcampo06 As String
    Private mrotulo01 As String
    Private mrotulo02 As String
    Private mrotulo03 As String
    Private mrotulo04 As String
    Private mrotulo05 As String
    Private mrotulo06 As String
    ''' <summary>
    ''' operadora and pindesbloqueio are ordinary Strings. The unlock code is held as plain text in
    ''' memory and is returned by its getter to any caller holding the instance.
    ''' </summary>
    Private moperadora As String
    Private mpindesbloqueio As String
    ''' <summary>
    ''' numero is independent of numeroc, the number in the c set of address fields.
    ''' </summary>
    Private mnumero As String
    ''' <summary>
    ''' placa and cor are text, while idcor holds a separate Integer colour id. Assigning one leaves
    ''' the other as it was.
    ''' </summary>
    Private mplaca As String
    Private mcor As String
    ''' <summary>
    ''' avarias holds text apart from descricaoavaria, and the two are never merged.
    ''' </summary>
    Private mavarias As String
    ''' <summary>
    ''' telefonecomprador is text like telefonecontato and is kept apart from it.
    ''' </summary>
    Private mtelefonecomprador As String
    ''' <summary>
    ''' The user who created the record is held as an Integer id, whereas usuario further down is a
    ''' String. Nothing converts one to the other.
    ''' </summary>
    Private musuarioinclusao As Integer
    ''' <summary>
    ''' datainclusao and dataultimaalteracao are never stamped automatically. They change only when
    ''' a caller assigns them and read as DateTime.MinValue until then.
    ''' </summary>
    Private mdatainclusao As DateTime
    Private musuarioultimaalteracao As Integer
    Private mdataultimaalteracao As DateTime
    ''' <summary>
    ''' idosgarantia is an Integer id that reads as 0 when it was never assigned.
    ''' </summary>
    Private midosgarantia As Integer
    ''' <summary>
    ''' prometidopara is not checked against dataentrada or dataconclusao, so a promised date before
    ''' entry is accepted.
    ''' </summary>
    Private mprometidopara As DateTime
    ''' <summary>
    ''' emailcontato is accepted without any check of the address format.
    ''' </summary>
    Private memailcontato As String
    ''' <summary>
    ''' dataconclusao and dataentrega are separate dates. Setting one leaves the other at its
    ''' previous value.
    ''' </summary>
    Private mdataconclusao As DateTime
    ''' <summary>
    ''' entreguenocampo is a separate flag from entregarnocampo and pegonocampo. Setting one does
    ''' not set the others.
    ''' </summary>
    Private mentreguenocampo As Boolean
    ''' <summary>
    ''' Delivery is recorded as entreguepor, an Integer, and entreguepara, a String, so the person
    ''' handing over is held as an id and the recipient as text.
    ''' </summary>
    Private mentreguepor As Integer
    Private mentreguepara As String
    ''' <summary>
    ''' pagonaentrega is only a flag and does not change valorrecebido or adiantamento.
    ''' </summary>
    Private mpagonaentrega As Boolean
    ''' <summary>
    ''' idformaefetivapg is an Integer id kept apart from the text held in condicaopgto.
    ''' </summary>
    Private midformaefetivapg As Integer
    ''' <summary>
    ''' idclientecontratoitem stays 0 unless assigned, and nothing relates it to codcliente.
    ''' </summary>
    Private midclientecontratoitem As Integer
    ''' <summary>
    ''' The amount received and the advance are stored as given. Nothing here subtracts them from
    ''' valortotal or checks that they do not exceed it.
    ''' </summary>
    Private mvalorrecebido As Decimal
    Private madiantamento As Decimal
    Private mhorimetro As Decimal
    ''' <summary>
    ''' entregaautorizadap is an Integer, not a Boolean, so any whole number can be stored rather
    ''' than just two states.
    ''' </summary>
    Private mentregaautorizadap As Integer
    ''' <summary>
    ''' The numeric idstatus and the text statusdaos and statusmanual values are set independently.
    ''' Nothing here maps an id to its text or the reverse.
    ''' </summary>
    Private midstatus As Integer
    ''' <summary>
    ''' The record count is held as a Double, not an integer type, so whole counts are stored in
    ''' floating point.
    ''' </summary>
    Private mNumRegistros As Double
    ''' <summary>
    ''' dataentrega is held apart from horarioentrega, and the date and the time text are never
    ''' joined here.
    ''' </summary>
    Private mdataentrega As DateTime
    Private mdatavencimentogarantia As DateTime
    ''' <summary>
    ''' endereco is a single free-text address, unlike the split fields of the c set below it.
    ''' </summary>
    Private mendereco As String
    ''' <summary>
    ''' mStatusdaOS and mStatusManual back statusdaos and statusmanual, and neither setter touches
    ''' the other field.
    ''' </summary>
    Private mStatusdaOS As String
    Private mStatusManual As String
    Private mstatusdaosStr As String
    ''' <summary>
    ''' The legal name, trade name and legal-nature text are three separate Strings. nomefantasia is
    ''' not filled from nomerazao when it is empty.
    ''' </summary>
    Private mnomerazao As String
    Private mnomefantasia As String
    Private mnaturezajuridica As String
    Private mcepc As String
    Private mlogradouroc As String
    Private mbairroc As String
    Private mnumeroc As String
    Private mcomplementoc As String
    ''' <summary>
    ''' Fields ending in c (ufc, cidadec, cepc, logradouroc and the rest) are held separately from
    ''' uf, cidade and endereco. Filling one set does not fill the other.
    ''' </summary>
    Private mufc As String
    Private muf As String
    Private mcidadec As String
    Private mcidade As String
    Private mcaixapostalc As String
    ''' <summary>
    ''' cnpj and cpf are distinct from cnpjcomprador and cpfcomprador, so filling the buyer fields
    ''' does not fill these.
    ''' </summary>
    Private mcnpj As String
    ''' <summary>
    ''' empresa is a String with no link to nomerazao or nomefantasia.
    ''' </summary>
    Private mempresa As String
    ''' <summary>
    ''' valorextenso is text and is not produced from valortotal or any other amount here, so it can
    ''' disagree with the figures.
    ''' </summary>
    Private mvalorextenso As String
    Private mcpf As String
    ''' <summary>
    ''' descequipamento is not looked up from codtipoequipamento, and both must be set by the
    ''' caller.
    ''' </summary>
    Private mdescequipamento As String
    ''' <summary>
    ''' garantiasimnao is a text field independent of the Boolean garantiaos. Changing one does not
    ''' change the other.
    ''' </summary>
    Private mgarantiasimnao As String
    ''' <summary>
    ''' valorservicos and valorprodutos are distinct from totalservicos and totalpecas. The class
    ''' keeps both pairs and never copies one into the other.
    ''' </summary>
    Private mvalorservicos As Decimal
    Private mvalorprodutos As Decimal
    ''' <summary>
    ''' vencimento is not computed from the invoice dates or from condicaopgto.
    ''' </summary>
    Private mvencimento As DateTime
    ''' <summary>
    ''' condicaopgto is free text, so payment terms are not parsed into instalments or due dates.
    ''' </summary>
    Private mcondicaopgto As String
    ''' <summary>
    ''' valortotal is stored, not computed. Nothing keeps it equal to valorservicos plus
    ''' valorprodutos, plus the acrescimo fields, minus the desconto fields. For example, setting
    ''' valorservicos to 100 and valorprodutos to 50 leaves valortotal at 0 until it is assigned.
    ''' </summary>
    Private mvalortotal As Decimal
    ''' <summary>
    ''' The acrescimo values come as a general amount plus separate service and product amounts.
    ''' acrescimoreal is not the sum of acrescimorealserv and acrescimorealprod unless the caller
    ''' makes it so.
    ''' </summary>
    Private macrescimorealserv As Decimal
    Private macrescimoreal As Decimal
    Private macrescimorealprod As Decimal
    Private mdescontoreal As Decimal
    Private mdescontorealserv As Decimal
    Private mdescontorealprod As Decimal
    ''' <summary>
    ''' descdefeitoconst and descsolucao are free text held separately from descdefeito.
    ''' </summary>
    Private mdescdefeitoconst As String
    Private mdescsolucao As String
    ''' <summary>
    ''' valor is one more standalone Decimal, separate from valortotal and the other amounts.
    ''' </summary>
    Private mvalor As Decimal
    ''' <summary>
    ''' usuario is text, while usuarioinclusao and usuarioultimaalteracao are Integer ids.
    ''' </summary>
    Private musuario As String
    ''' <summary>
    ''' ano, mes and the entrada and saida year and month fields are plain integers, not derived
    ''' from dataentrada or datasaida. For example, setting dataentrada to a March date leaves
    ''' mes_entrada at 0 until it is assigned.
    ''' </summary>
    Private mano As Integer
    Private mmes As Integer
    Private mano_entrada As Integer
    Private mmes_entrada As Integer
    Private mano_saida As Integer
    Private mmes_saida As Integer
    ''' <summary>
    ''' produto is text and is not looked up from idprodutosgrade.
    ''' </summary>
    Private mproduto As String
    ''' <summary>
    ''' Quantity and unit price are kept apart. No product line total is computed from them, and
    ''' valor is not qty times unit price unless the caller sets it that way.
    ''' </summary>
    Private mqtdproduto As Decimal
    Private munitarioprod As Decimal
    ''' <summary>
    ''' idosintervencoes is its own Integer id and is not linked to idos here.
    ''' </summary>
    Private midosintervencoes As Integer
    'intervências
    Private mitem As Integer
    ''' <summary>
    ''' chaveacessoos is stored as given, with no length or character check.
    ''' </summary>
    Private mchaveacessoos As String
    ''' <summary>
    ''' tipoatendimento is free text rather than a code, so any wording is accepted.
    ''' </summary>
    Private mtipoatendimento As String
    Private mdescricaoampliada As String
    ''' <summary>
    ''' numserie is separate from nrserie. Setting one leaves the other as it was.
    ''' </summary>
    Private mnumserie As String
    ''' <summary>
    ''' numlacre and lote are text and are kept exactly as typed.
    ''' </summary>
    Private mnumlacre As String
    Private mlote As String
    ''' <summary>
    ''' datavalidade is a non-nullable date like the others and is not compared with any other date.
    ''' </summary>
    Private mdatavalidade As DateTime
    Private mgarantia As Integer
    Private mdescricaoavaria As String
    ''' <summary>
    ''' tamanho is an Integer, so only whole sizes fit. idprodutosgrade and idcor below are separate
    ''' ids.
    ''' </summary>
    Private mtamanho As Integer
    Private midprodutosgrade As Integer
    Private midcor As Integer
    ''' <summary>
    ''' informacaoadicional is free text kept apart from observacoes and descricaoampliada.
    ''' </summary>
    Private minformacaoadicional As String

    ''' <summary>
    ''' Each property below is a plain wrapper: Get returns its backing field and Set stores the
    ''' value unchanged, so reading right after writing gives back exactly what was written.
    ''' </summary>
    Public Property dataentrega() As DateTime
        Get
            Return mdataentrega
        End Get
        Set(ByVal Value As DateTime)
            mdataentrega = Value
        End Set
    End Property
    Public Property datavencimentogarantia() As DateTime
        Get
            Return mdatavencimentogarantia
        End Get
        Set(ByVal Value As DateTime)
            mdatavencimentogarantia = Value
        End Set
    End Property
    ''' <summary>
    ''' idos starts at 0. The numbers returned by BuscarCod and BuscarProximoCodigoEfetivo go back
    ''' to the caller and are not stored here, so a caller that wants one in idos must assign it.
    ''' </summary>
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
    Public Property idrat() As Integer
        Get
            Return midrat
        End Get
        Set(ByVal Value As Integer)
            midrat = Value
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
    Public Property nomecontato() As String
        Get
            Return mnomecontato
        End Get
        Set(ByVal Value As String)
            mnomecontato = Value
        End Set
    End Property
    Public Property telefonecontato() As String
        Get
            Return mtelefonecontato
        End Get
        Set(ByVal Value As String)
            mtelefonecontato = Value
        End Set
    End Property
    Public Property endereco() As String
        Get
            Return mendereco
        End Get
        Set(ByVal Value As String)
            mendereco = Value
        End Set
    End Property
    Public Property selecao() As Boolean
        Get
            Return mselecao
        End Get
        Set(ByVal Value As Boolean)
            mselecao = Value
        End Set
    End Property
    Public Property codtipoequipamento() As Integer
        Get
            Return mcodtipoequipamento
        End Get
        Set(ByVal Value As Integer)
            mcodtipoequipamento = Value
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
    Public Property descfabricante() As String
        Get
            Return mdescfabricante
        End Get
        Set(ByVal Value As String)
            mdescfabricante = Value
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
    Public Property descmarca() As String
        Get
            Return mdescmarca
        End Get
        Set(ByVal Value As String)
            mdescmarca = Value
        End Set
    End Property
    Public Property nrserie() As String
        Get
            Return mnrserie
        End Get
        Set(ByVal Value As String)
            mnrserie = Value
        End Set
    End Property
    Public Property nrpatrimonio() As String
        Get
            Return mnrpatrimonio
        End Get
        Set(ByVal Value As String)
            mnrpatrimonio = Value
        End Set
    End Property
    Public Property qtdacessorios() As Integer
        Get
            Return mqtdacessorios
        End Get
        Set(ByVal Value As Integer)
            mqtdacessorios = Value
        End Set
    End Property
    Public Property descacessorios() As String
        Get
            Return mdescacessorios
        End Get
        Set(ByVal Value As String)
            mdescacessorios = Value
        End Set
    End Property
    Public Property iddefeito() As Integer
        Get
            Return middefeito
        End Get
        Set(ByVal Value As Integer)
            middefeito = Value
        End Set
    End Property
    Public Property descdefeito() As String
        Get
            Return mdescdefeito
        End Get
        Set(ByVal Value As String)
            mdescdefeito = Value
        End Set
    End Property
    Public Property horarioentrada() As String
        Get
            Return mhorarioentrada
        End Get
        Set(ByVal Value As String)
            mhorarioentrada = Value
        End Set
    End Property
    Public Property horarioentrega() As String
        Get
            Return mhorarioentrega
        End Get
        Set(ByVal Value As String)
            mhorarioentrega = Value
        End Set
    End Property
    Public Property dataentrada() As DateTime
        Get
            Return mdataentrada
        End Get
        Set(ByVal Value As DateTime)
            mdataentrada = Value
        End Set
    End Property
    Public Property garantiaos() As Boolean
        Get
            Return mgarantiaos
        End Get
        Set(ByVal Value As Boolean)
            mgarantiaos = Value
        End Set
    End Property
    Public Property tensaochegada() As String
        Get
            Return mtensaochegada
        End Get
        Set(ByVal Value As String)
            mtensaochegada = Value
        End Set
    End Property
    Public Property hodometro() As Integer
        Get
            Return mhodometro
        End Get
        Set(ByVal Value As Integer)
            mhodometro = Value
        End Set
    End Property
    Public Property niveltanque() As String
        Get
            Return mniveltanque
        End Get
        Set(ByVal Value As String)
            mniveltanque = Value
        End Set
    End Property
    Public Property laboratorio() As Boolean
        Get
            Return mlaboratorio
        End Get
        Set(ByVal Value As Boolean)
            mlaboratorio = Value
        End Set
    End Property
    Public Property pegonocampo() As Boolean
        Get
            Return mpegonocampo
        End Get
        Set(ByVal Value As Boolean)
            mpegonocampo = Value
        End Set
    End Property
    Public Property entregarnocampo() As Boolean
        Get
            Return mentregarnocampo
        End Get
        Set(ByVal Value As Boolean)
            mentregarnocampo = Value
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
    Public Property dataaprovacao() As DateTime
        Get
            Return mdataaprovacao
        End Get
        Set(ByVal Value As DateTime)
            mdataaprovacao = Value
        End Set
    End Property
    Public Property motivonaoaprovacao() As Integer
        Get
            Return mmotivonaoaprovacao
        End Get
        Set(ByVal Value As Integer)
            mmotivonaoaprovacao = Value
        End Set
    End Property
    Public Property datasaida() As DateTime
        Get
            Return mdatasaida
        End Get
        Set(ByVal Value As DateTime)
            mdatasaida = Value
        End Set
    End Property
    Public Property valorhora() As Decimal
        Get
            Return mvalorhora
        End Get
        Set(ByVal Value As Decimal)
            mvalorhora = Value
        End Set
    End Property
    Public Property totalservicos() As Decimal
        Get
            Return mtotalservicos
        End Get
        Set(ByVal Value As Decimal)
            mtotalservicos = Value
        End Set
    End Property
    Public Property totalpecas() As Decimal
        Get
            Return mtotalpecas
        End Get
        Set(ByVal Value As Decimal)
            mtotalpecas = Value
        End Set
    End Property
    Public Property servicoexecutado() As String
        Get
            Return mservicoexecutado
        End Get
        Set(ByVal Value As String)
            mservicoexecutado = Value
        End Set
    End Property
    Public Property laudo() As String
        Get
            Return mlaudo
        End Get
        Set(ByVal Value As String)
            mlaudo = Value
        End Set
    End Property
    Public Property garantiaemdias() As Integer
        Get
            Return mgarantiaemdias
        End Get
        Set(ByVal Value As Integer)
            mgarantiaemdias = Value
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
    Public Property observacoes() As String
        Get
            Return mobservacoes
        End Get
        Set(ByVal Value As String)
            mobservacoes = Value
        End Set
    End Property
    Public Property observacaointervencao() As String
        Get
            Return mobservacaointervencao
        End Get
        Set(ByVal Value As String)
            mobservacaointervencao = Value
        End Set
    End Property
    Public Property distanciadeslocamento() As Decimal
        Get
            Return mdistanciadeslocamento
        End Get
        Set(ByVal Value As Decimal)
            mdistanciadeslocamento = Value
        End Set
    End Property
    Public Property localidade() As String
        Get
            Return mlocalidade
        End Get
        Set(ByVal Value As String)
            mlocalidade = Value
        End Set
    End Property
    Public Property numeronfprodutos() As Integer
        Get
            Return mnumeronfprodutos
        End Get
        Set(ByVal Value As Integer)
            mnumeronfprodutos = Value
        End Set
    End Property
    Public Property numeronfservicos() As Integer
        Get
            Return mnumeronfservicos
        End Get
        Set(ByVal Value As Integer)
            mnumeronfservicos = Value
        End Set
    End Property
    Public Property datanfprodutos() As DateTime
        Get
            Return mdatanfprodutos
        End Get
        Set(ByVal Value As DateTime)
            mdatanfprodutos = Value
        End Set
    End Property
    Public Property datanfservicos() As DateTime
        Get
            Return mdatanfservicos
        End Get
        Set(ByVal Value As DateTime)
            mdatanfservicos = Value
        End Set
    End Property
    Public Property servicoautorizado() As Boolean
        Get
            Return mservicoautorizado
        End Get
        Set(ByVal Value As Boolean)
            mservicoautorizado = Value
        End Set
    End Property
    Public Property prazogarantiaautorizada() As Integer
        Get
            Return mprazogarantiaautorizada
        End Get
        Set(ByVal Value As Integer)
            mprazogarantiaautorizada = Value
        End Set
    End Property
    Public Property numeronfcompra() As String
        Get
            Return mnumeronfcompra
        End Get
        Set(ByVal Value As String)
            mnumeronfcompra = Value
        End Set
    End Property
    Public Property datanfcompra() As DateTime
        Get
            Return mdatanfcompra
        End Get
        Set(ByVal Value As DateTime)
            mdatanfcompra = Value
        End Set
    End Property
    Public Property nomerevenda() As String
        Get
            Return mnomerevenda
        End Get
        Set(ByVal Value As String)
            mnomerevenda = Value
        End Set
    End Property
    Public Property cnpjrevenda() As String
        Get
            Return mcnpjrevenda
        End Get
        Set(ByVal Value As String)
            mcnpjrevenda = Value
        End Set
    End Property
    Public Property nomecomprador() As String
        Get
            Return mnomecomprador
        End Get
        Set(ByVal Value As String)
            mnomecomprador = Value
        End Set
    End Property
    Public Property cpfcomprador() As String
        Get
            Return mcpfcomprador
        End Get
        Set(ByVal Value As String)
            mcpfcomprador = Value
        End Set
    End Property
    Public Property cnpjcomprador() As String
        Get
            Return mcnpjcomprador
        End Get
        Set(ByVal Value As String)
            mcnpjcomprador = Value
        End Set
    End Property
    Public Property imei() As String
        Get
            Return mimei
        End Get
        Set(ByVal Value As String)
            mimei = Value
        End Set
    End Property
    Public Property anomodelo() As String
        Get
            Return manomodelo
        End Get
        Set(ByVal Value As String)
            manomodelo = Value
        End Set
    End Property
    Public Property campo01() As String
        Get
            Return mcampo01
        End Get
        Set(ByVal Value As String)
            mcampo01 = Value
        End Set
    End Property
    Public Property campo02() As String
        Get
            Return mcampo02
        End Get
        Set(ByVal Value As String)
            mcampo02 = Value
        End Set
    End Property
    Public Property campo03() As String
        Get
            Return mcampo03
        End Get
        Set(ByVal Value As String)
            mcampo03 = Value
        End Set
    End Property
    Public Property campo04() As String
        Get
            Return mcampo04
        End Get
        Set(ByVal Value As String)
            mcampo04 = Value
        End Set
    End Property
    Public Property campo05() As String
        Get
            Return mcampo05
        End Get
        Set(ByVal Value As String)
            mcampo05 = Value
        End Set
    End Property
    Public Property campo06() As String
        Get
            Return mcampo06
        End Get
        Set(ByVal Value As String)
            mcampo06 = Value
        End Set
    End Property
    Public Property rotulo01() As String
        Get
            Return mrotulo01
        End Get
        Set(ByVal Value As String)
            mrotulo01 = Value
        End Set
    End Property
    Public Property rotulo02() As String
        Get
            Return mrotulo02
        End Get
        Set(ByVal Value As String)
            mrotulo02 = Value
        End Set
    End Property
    Public Property rotulo03() As String
        Get
            Return mrotulo03
        End Get
        Set(ByVal Value As String)
            mrotulo03 = Value
        End Set
    End Property
    Public Property rotulo04() As String
        Get
            Return mrotulo04
        End Get
        Set(ByVal Value As String)
            mrotulo04 = Value
        End Set
    End Property
    Public Property rotulo05() As String
        Get
            Return mrotulo05
        End Get
        Set(ByVal Value As String)
            mrotulo05 = Value
        End Set
    End Property
    Public Property rotulo06() As String
        Get
            Return mrotulo06
        End Get
        Set(ByVal Value As String)
            mrotulo06 = Value
        End Set
    End Property
    Public Property operadora() As String
        Get
            Return moperadora
        End Get
        Set(ByVal Value As String)
            moperadora = Value
        End Set
    End Property
    Public Property pindesbloqueio() As String
        Get
            Return mpindesbloqueio
        End Get
        Set(ByVal Value As String)
            mpindesbloqueio = Value
        End Set
    End Property
    Public Property numero() As String
        Get
            Return mnumero
        End Get
        Set(ByVal Value As String)
            mnumero = Value
        End Set
    End Property
    Public Property placa() As String
        Get
            Return mplaca
        End Get
        Set(ByVal Value As String)
            mplaca = Value
        End Set
    End Property
    Public Property cor() As String
        Get
            Return mcor
        End Get
        Set(ByVal Value As String)
            mcor = Value
        End Set
    End Property
    Public Property avarias() As String
        Get
            Return mavarias
        End Get
        Set(ByVal Value As String)
            mavarias = Value
        End Set
    End Property
    Public Property telefonecomprador() As String
        Get
            Return mtelefonecomprador
        End Get
        Set(ByVal Value As String)
            mtelefonecomprador = Value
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
    Public Property datainclusao() As DateTime
        Get
            Return mdatainclusao
        End Get
        Set(ByVal Value As DateTime)
            mdatainclusao = Value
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
    Public Property dataultimaalteracao() As DateTime
        Get
            Return mdataultimaalteracao
        End Get
        Set(ByVal Value As DateTime)
            mdataultimaalteracao = Value
        End Set
    End Property
    Public Property idosgarantia() As Integer
        Get
            Return midosgarantia
        End Get
        Set(ByVal Value As Integer)
            midosgarantia = Value
        End Set
    End Property
    Public Property prometidopara() As DateTime
        Get
            Return mprometidopara
        End Get
        Set(ByVal Value As DateTime)
            mprometidopara = Value
        End Set
    End Property
    Public Property emailcontato() As String
        Get
            Return memailcontato
        End Get
        Set(ByVal Value As String)
            memailcontato = Value
        End Set
    End Property
    Public Property dataconclusao() As DateTime
        Get
            Return mdataconclusao
        End Get
        Set(ByVal Value As DateTime)
            mdataconclusao = Value
        End Set
    End Property
    Public Property entreguenocampo() As Boolean
        Get
            Return mentreguenocampo
        End Get
        Set(ByVal Value As Boolean)
            mentreguenocampo = Value
        End Set
    End Property
    Public Property entreguepor() As Integer
        Get
            Return mentreguepor
        End Get
        Set(ByVal Value As Integer)
            mentreguepor = Value
        End Set
    End Property
    Public Property entreguepara() As String
        Get
            Return mentreguepara
        End Get
        Set(ByVal Value As String)
            mentreguepara = Value
        End Set
    End Property
    Public Property pagonaentrega() As Boolean
        Get
            Return mpagonaentrega
        End Get
        Set(ByVal Value As Boolean)
            mpagonaentrega = Value
        End Set
    End Property
    Public Property idformaefetivapg() As Integer
        Get
            Return midformaefetivapg
        End Get
        Set(ByVal Value As Integer)
            midformaefetivapg = Value
        End Set
    End Property
    Public Property idclientecontratoitem() As Integer
        Get
            Return midclientecontratoitem
        End Get
        Set(ByVal Value As Integer)
            midclientecontratoitem = Value
        End Set
    End Property
    Public Property valorrecebido() As Decimal
        Get
            Return mvalorrecebido
        End Get
        Set(ByVal Value As Decimal)
            mvalorrecebido = Value
        End Set
    End Property
    Public Property adiantamento() As Decimal
        Get
            Return madiantamento
        End Get
        Set(ByVal Value As Decimal)
            madiantamento = Value
        End Set
    End Property
    Public Property horimetro() As Decimal
        Get
            Return mhorimetro
        End Get
        Set(ByVal Value As Decimal)
            mhorimetro = Value
        End Set
    End Property
    Public Property entregaautorizadap() As Integer
        Get
            Return mentregaautorizadap
        End Get
        Set(ByVal Value As Integer)
            mentregaautorizadap = Value
        End Set
    End Property
    Public Property idstatus() As Integer
        Get
            Return midstatus
        End Get
        Set(ByVal Value As Integer)
            midstatus = Value
        End Set
    End Property
    ''' <summary>
    ''' statusdaos reads and writes mStatusdaOS. The similarly named mstatusdaosStr is a separate
    ''' field that this property does not touch.
    ''' </summary>
    Public Property statusdaos() As String
        Get
            Return mStatusdaOS
        End Get
        Set(ByVal Value As String)
            mStatusdaOS = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter's parameter omits ByVal, which in Visual Basic still passes by value, so it
    ''' behaves like the other setters.
    ''' </summary>
    Public Property statusmanual() As String
        Get
            Return mStatusManual
        End Get
        Set(value As String)
            mStatusManual = value
        End Set
    End Property
    Public Property chaveacessoos() As String
        Get
            Return mchaveacessoos
        End Get
        Set(ByVal Value As String)
            mchaveacessoos = Value
        End Set
    End Property
    ''' <summary>
    ''' Because NumRegistros is a Double, comparing it with an Integer count widens the Integer.
    ''' Whole counts up to 2^53 are held exactly.
    ''' </summary>
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property
    Public Property item() As Integer
        Get
            Return mitem
        End Get
        Set(ByVal Value As Integer)
            mitem = Value
        End Set
    End Property
    Public Property garantiasimnao() As String
        Get
            Return mgarantiasimnao
        End Get
        Set(ByVal Value As String)
            mgarantiasimnao = Value
        End Set
    End Property
    Public Property descequipamento() As String
        Get
            Return mdescequipamento
        End Get
        Set(ByVal Value As String)
            mdescequipamento = Value
        End Set
    End Property
    Public Property naturezajuridica() As String
        Get
            Return mnaturezajuridica
        End Get
        Set(ByVal Value As String)
            mnaturezajuridica = Value
        End Set
    End Property
    Public Property nomerazao() As String
        Get
            Return mnomerazao
        End Get
        Set(ByVal Value As String)
            mnomerazao = Value
        End Set
    End Property
    Public Property nomefantasia() As String
        Get
            Return mnomefantasia
        End Get
        Set(ByVal Value As String)
            mnomefantasia = Value
        End Set
    End Property
    Public Property cepc() As String
        Get
            Return mcepc
        End Get
        Set(ByVal Value As String)
            mcepc = Value
        End Set
    End Property
    Public Property logradouroc() As String
        Get
            Return mlogradouroc
        End Get
        Set(ByVal Value As String)
            mlogradouroc = Value
        End Set
    End Property
    Public Property bairroc() As String
        Get
            Return mbairroc
        End Get
        Set(ByVal Value As String)
            mbairroc = Value
        End Set
    End Property
    Public Property tipoatendimento() As String
        Get
            Return mtipoatendimento
        End Get
        Set(ByVal Value As String)
            mtipoatendimento = Value
        End Set
    End Property
    Public Property numeroc() As String
        Get
            Return mnumeroc
        End Get
        Set(ByVal Value As String)
            mnumeroc = Value
        End Set
    End Property
    Public Property complementoc() As String
        Get
            Return mcomplementoc
        End Get
        Set(ByVal Value As String)
            mcomplementoc = Value
        End Set
    End Property
    Public Property ufc() As String
        Get
            Return mufc
        End Get
        Set(ByVal Value As String)
            mufc = Value
        End Set
    End Property
    Public Property uf() As String
        Get
            Return muf
        End Get
        Set(ByVal Value As String)
            muf = Value
        End Set
    End Property
    Public Property cidadec() As String
        Get
            Return mcidadec
        End Get
        Set(ByVal Value As String)
            mcidadec = Value
        End Set
    End Property
    Public Property empresa() As String
        Get
            Return mempresa
        End Get
        Set(ByVal Value As String)
            mempresa = Value
        End Set
    End Property
    Public Property cidade() As String
        Get
            Return mcidade
        End Get
        Set(ByVal Value As String)
            mcidade = Value
        End Set
    End Property
    Public Property valorextenso() As String
        Get
            Return mvalorextenso
        End Get
        Set(ByVal Value As String)
            mvalorextenso = Value
        End Set
    End Property
    Public Property cpf() As String
        Get
            Return mcpf
        End Get
        Set(ByVal Value As String)
            mcpf = Value
        End Set
    End Property
    Public Property cnpj() As String
        Get
            Return mcnpj
        End Get
        Set(ByVal Value As String)
            mcnpj = Value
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
    Public Property vencimento() As DateTime
        Get
            Return mvencimento
        End Get
        Set(ByVal Value As DateTime)
            mvencimento = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns only the stored figure and does not recompute it when read.
    ''' </summary>
    Public Property valortotal() As Decimal
        Get
            Return mvalortotal
        End Get
        Set(ByVal Value As Decimal)
            mvalortotal = Value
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
    Public Property acrescimorealprod() As Decimal
        Get
            Return macrescimorealprod
        End Get
        Set(ByVal Value As Decimal)
            macrescimorealprod = Value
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
    Public Property descontorealprod() As Decimal
        Get
            Return mdescontorealprod
        End Get
        Set(ByVal Value As Decimal)
            mdescontorealprod = Value
        End Set
    End Property
    Public Property valor() As Decimal
        Get
            Return mvalor
        End Get
        Set(ByVal Value As Decimal)
            mvalor = Value
        End Set
    End Property
    Public Property condicaopgto() As String
        Get
            Return mcondicaopgto
        End Get
        Set(ByVal Value As String)
            mcondicaopgto = Value
        End Set
    End Property
    Public Property descdefeitoconst() As String
        Get
            Return mdescdefeitoconst
        End Get
        Set(ByVal Value As String)
            mdescdefeitoconst = Value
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
    Public Property usuario() As String
        Get
            Return musuario
        End Get
        Set(ByVal Value As String)
            musuario = Value
        End Set
    End Property
    ''' <summary>
    ''' Like statusmanual, this setter omits ByVal and still receives the value by value.
    ''' </summary>
    Public Property idosintervencoes() As Integer
        Get
            Return midosintervencoes
        End Get
        Set(value As Integer)
            midosintervencoes = value
        End Set
    End Property
    ''' <summary>
    ''' qtdproduto is a Decimal, so fractional quantities such as 1.5 are kept without rounding.
    ''' </summary>
    Public Property qtdproduto() As Decimal
        Get
            Return mqtdproduto
        End Get
        Set(ByVal value As Decimal)
            mqtdproduto = value
        End Set
    End Property
    Public Property unitarioprod() As Decimal
        Get
            Return munitarioprod
        End Get
        Set(ByVal value As Decimal)
            munitarioprod = value
        End Set
    End Property
    Public Property produto() As String
        Get
            Return mproduto
        End Get
        Set(ByVal Value As String)
            mproduto = Value
        End Set
    End Property
    ''' <summary>
    ''' ano and mes accept any Integer, for example 13 as a month, because no range is checked.
    ''' </summary>
    Public Property ano() As Integer
        Get
            Return mano
        End Get
        Set(ByVal value As Integer)
            mano = value
        End Set
    End Property
    Public Property mes() As Integer
        Get
            Return mmes
        End Get
        Set(ByVal value As Integer)
            mmes = value
        End Set
    End Property

    ''' <summary>
    ''' The entry and exit year and month properties accept any Integer in the same way, including 0
    ''' or negative values.
    ''' </summary>
    Public Property ano_entrada() As Integer
        Get
            Return mano_entrada
        End Get
        Set(ByVal value As Integer)
            mano_entrada = value
        End Set
    End Property
    Public Property mes_entrada() As Integer
        Get
            Return mmes_entrada
        End Get
        Set(ByVal value As Integer)
            mmes_entrada = value
        End Set
    End Property
    Public Property ano_saida() As Integer
        Get
            Return mano_saida
        End Get
        Set(ByVal value As Integer)
            mano_saida = value
        End Set
    End Property
    Public Property mes_saida() As Integer
        Get
            Return mmes_saida
        End Get
        Set(ByVal value As Integer)
            mmes_saida = value
        End Set
    End Property
    Public Property descricaoampliada() As String
        Get
            Return mdescricaoampliada
        End Get
        Set(ByVal Value As String)
            mdescricaoampliada = Value
        End Set
    End Property
    Public Property numserie() As String
        Get
            Return mnumserie
        End Get
        Set(ByVal Value As String)
            mnumserie = Value
        End Set
    End Property
    Public Property numlacre() As String
        Get
            Return mnumlacre
        End Get
        Set(ByVal Value As String)
            mnumlacre = Value
        End Set
    End Property
    Public Property lote() As String
        Get
            Return mlote
        End Get
        Set(ByVal Value As String)
            mlote = Value
        End Set
    End Property
    Public Property datavalidade() As DateTime
        Get
            Return mdatavalidade
        End Get
        Set(ByVal Value As DateTime)
            mdatavalidade = Value
        End Set
    End Property
    Public Property garantia() As Integer
        Get
            Return mgarantia
        End Get
        Set(ByVal Value As Integer)
            mgarantia = Value
        End Set
    End Property
    Public Property descricaoavaria() As String
        Get
            Return mdescricaoavaria
        End Get
        Set(ByVal Value As String)
            mdescricaoavaria = Value
        End Set
    End Property
    Public Property tamanho() As Integer
        Get
            Return mtamanho
        End Get
        Set(ByVal Value As Integer)
            mtamanho = Value
        End Set
    End Property
    Public Property idprodutosgrade() As Integer
        Get
            Return midprodutosgrade
        End Get
        Set(ByVal Value As Integer)
            midprodutosgrade = Value
        End Set
    End Property
    Public Property idcor() As Integer
        Get
            Return midcor
        End Get
        Set(ByVal Value As Integer)
            midcor = Value
        End Set
    End Property
    Public Property informacaoadicional() As String
        Get
            Return minformacaoadicional
        End Get
        Set(ByVal Value As String)
            minformacaoadicional = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the id MySQL would assign to the next row inserted into cat.tbos, read from the
    ''' server's table catalog rather than from the rows themselves. The number is only a reading
    ''' taken at that moment and is not reserved for the caller.
    ''' </summary>
    Public Function BuscarCod() As Integer

        ' mSQL holds the finished query text. No parameters are bound, because the schema and
        ' table names are literals.
        Dim mSQL As String
        ' res is an Integer and starts at 0 before the query result is assigned.
        Dim res As Integer
        ' A new clsDados is created on each call. This method only hands it the query and reads
        ' back the number that RetornarIdNumerico returns.
        Dim bd As New clsDados
        ' The schema and table names are fixed as 'cat' and 'tbos' inside the string, so this only
        ' works against a MySQL server that has that schema. information_schema.tables is MySQL
        ' catalog syntax and is not portable to the other database library imported here.
        mSQL = "SELECT AUTO_INCREMENT FROM information_schema.tables WHERE table_name = 'tbos' AND table_schema = 'cat' ;"

        ' Whatever RetornarIdNumerico returns is used as it is, apart from the 0 case below, and
        ' this method adds no further checks.
        res = bd.RetornarIdNumerico(mSQL)
        ' A result of 0 is turned into 1, so callers never receive 0 from this method.
        If res = 0 Then
            ' Because 0 is replaced by 1, the caller cannot tell from the returned value alone
            ' whether the query produced 0 or 1.
            res = 1
        End If
        ' RetornarIdNumerico gives one past the value read, so this is one past the counter. It and
        ' BuscarProximoCodigoEfetivo can differ by more than one: with ids 1 to 10 inserted and id 10
        ' then deleted, this can give 12 while the other method gives 10.
        Return res
    End Function
    ''' <summary>
    ''' Returns one past the largest idos currently stored in cat.tbos (RetornarIdNumerico gives the
    ''' new id). For example, with rows 1 to 57 present, it returns 58.
    ''' </summary>
    Public Function BuscarProximoCodigoEfetivo() As Integer

        ' mSQL holds the query text, built from literals only.
        Dim mSQL As String
        Dim res As Integer
        ' As in BuscarCod, a new clsDados is created for each call.
        Dim bd As New clsDados

        ' Descending order with limit 1 keeps only the single highest idos. The table is qualified
        ' with the schema, so the query does not depend on the connection's default database.
        mSQL = "Select idos From cat.tbos order by idos desc limit 1"

        ' The number comes back already converted by RetornarIdNumerico, and this method does not
        ' read the rows itself.
        res = bd.RetornarIdNumerico(mSQL)
        ' An empty table gives 1.
        If res = 0 Then
            ' As in BuscarCod, a returned 1 may come either from the replaced 0 or from
            ' RetornarIdNumerico, and the caller sees no difference.
            res = 1
        End If
        ' Nothing locks cat.tbos between this read and any later insert, so two callers can
        ' receive the same number.
        Return res
    End Function


End Class
