''' <summary>
''' Holds one flat record of values as plain read/write properties, each backed by a private field,
''' with no logic beyond storing what a caller sets and returning it. No property computes or checks
''' another, so totals such as valortotal, total or ttotaltotaltotal hold only what was assigned,
''' and the caller must fill them consistently. The class has every property of clnImpOsTecnico
''' below, with the same names and types. It adds the numbered campo/rotulo string pairs and the
''' custo and ttotal decimal groups. Members never assigned keep the .NET defaults: Nothing for
''' strings, zero for numbers, False for booleans and Date.MinValue for dates.
''' </summary>
Public Class clnImpOs
    ''' <summary>
    ''' Every field is Private and reached only through the property with the matching name; a
    ''' string field that is never assigned reads back as Nothing.
    ''' </summary>
    Private mnome As String
    Private mdepartamento As String
    ''' <summary>
    ''' Integer ids start at 0 when never assigned, so a reader cannot tell an id that was never set
    ''' from one set to 0.
    ''' </summary>
    Private midos As Integer
    Private mnomerazao As String
    Private mequipamento As String
    Private mnrserie As String
    Private mdescmarca As String
    Private mdescfabricante As String
    ''' <summary>
    ''' Boolean fields default to False; maprovado, mpendente and msucata are independent, and
    ''' nothing here keeps them consistent with each other or with the date fields.
    ''' </summary>
    Private maprovado As Boolean
    ''' <summary>
    ''' Date is a value type, so a date that was never assigned holds Date.MinValue, not Nothing;
    ''' code that prints or compares these dates has to treat that value as empty itself.
    ''' </summary>
    Private mdataaprovacao As Date
    Private mdataentrada As Date
    Private mdataconclusao As Date
    Private midosintervencoes As Integer
    Private midorcamentoserv As Integer
    Private mdata As Date
    ''' <summary>
    ''' Start, end and elapsed time are stored as String, not Date or TimeSpan, so any text is
    ''' accepted; nothing parses them or checks that the start comes before the end.
    ''' </summary>
    Private mhorarioinicio As String
    Private mhorariofim As String
    Private mtempogasto As String
    ''' <summary>
    ''' Decimal amounts start at 0, and this class never derives one of them from another.
    ''' </summary>
    Private mvalor As Decimal
    Private mpendente As Boolean
    Private mdescsolucao As String
    Private mitem As Integer
    Private mdescricao As String
    Private msigla As String
    ''' <summary>
    ''' mqtd and munitario are stored separately and never multiplied here; with qtd 3 and unitario
    ''' 2.50 assigned, valor, total and valortotal still read whatever was last set, or 0 if never
    ''' set.
    ''' </summary>
    Private mqtd As Decimal
    Private munitario As Decimal
    Private mvalorservicos As Decimal
    Private mvalorprodutos As Decimal
    Private mtotal As Decimal
    Private mvalortotal As Decimal
    Private mdescontos As Decimal
    Private macrescimos As Decimal
    Private msucata As Boolean

    ''' <summary>
    ''' A Property with no access modifier is Public in a VB class, so any caller can read and write
    ''' every property here.
    ''' </summary>
    Property nome() As String
        Get
            Return mnome
        End Get
        Set(value As String)
            ' The setter stores the value as given; Nothing and empty strings are accepted
            ' unchanged.
            mnome = value
        End Set
    End Property
    Property departamento() As String
        Get
            Return mdepartamento
        End Get
        Set(value As String)
            mdepartamento = value
        End Set
    End Property
    ''' <summary>
    ''' idos is a plain Integer with no range check; negative values and 0 are stored as given.
    ''' </summary>
    Property idos() As Integer
        Get
            Return midos
        End Get
        Set(value As Integer)
            midos = value
        End Set
    End Property
    Property nomerazao() As String
        Get
            Return mnomerazao
        End Get
        Set(value As String)
            mnomerazao = value
        End Set
    End Property
    Property equipamento() As String
        Get
            Return mequipamento
        End Get
        Set(value As String)
            mequipamento = value
        End Set
    End Property
    Property nrserie() As String
        Get
            Return mnrserie
        End Get
        Set(value As String)
            mnrserie = value
        End Set
    End Property
    Property descmarca() As String
        Get
            Return mdescmarca
        End Get
        Set(value As String)
            mdescmarca = value
        End Set
    End Property
    Property descfabricante() As String
        Get
            Return mdescfabricante
        End Get
        Set(value As String)
            mdescfabricante = value
        End Set
    End Property
    ''' <summary>
    ''' aprovado does not depend on dataaprovacao; setting one leaves the other as it was.
    ''' </summary>
    Property aprovado() As Boolean
        Get
            Return maprovado
        End Get
        Set(value As Boolean)
            maprovado = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning dataaprovacao does not change aprovado, so a caller that uses both must set both.
    ''' </summary>
    Property dataaprovacao() As Date
        Get
            Return mdataaprovacao
        End Get
        Set(value As Date)
            mdataaprovacao = value
        End Set
    End Property
    Property dataentrada() As Date
        Get
            Return mdataentrada
        End Get
        Set(value As Date)
            mdataentrada = value
        End Set
    End Property
    Property dataconclusao() As Date
        Get
            Return mdataconclusao
        End Get
        Set(value As Date)
            mdataconclusao = value
        End Set
    End Property
    Property idosintervencoes() As Integer
        Get
            Return midosintervencoes
        End Get
        Set(value As Integer)
            midosintervencoes = value
        End Set
    End Property

    Property idorcamentoserv() As Integer
        Get
            Return midorcamentoserv
        End Get
        Set(value As Integer)
            midorcamentoserv = value
        End Set
    End Property
    ''' <summary>
    ''' data is separate from dataentrada, dataaprovacao, dataconclusao and dataentrega; no order
    ''' among these dates is enforced, so a dataconclusao earlier than dataentrada is kept as set.
    ''' </summary>
    Property data() As Date
        Get
            Return mdata
        End Get
        Set(value As Date)
            mdata = value
        End Set
    End Property
    Property horarioinicio() As String
        Get
            Return mhorarioinicio
        End Get
        Set(value As String)
            mhorarioinicio = value
        End Set
    End Property
    Property horariofim() As String
        Get
            Return mhorariofim
        End Get
        Set(value As String)
            mhorariofim = value
        End Set
    End Property
    ''' <summary>
    ''' tempogasto is not computed from horarioinicio and horariofim; setting those two to 08:00 and
    ''' 10:30 leaves tempogasto as Nothing until it is assigned.
    ''' </summary>
    Property tempogasto() As String
        Get
            Return mtempogasto
        End Get
        Set(value As String)
            mtempogasto = value
        End Set
    End Property
    Property valor() As Decimal
        Get
            Return mvalor
        End Get
        Set(value As Decimal)
            mvalor = value
        End Set
    End Property
    Property pendente() As Boolean
        Get
            Return mpendente
        End Get
        Set(value As Boolean)
            mpendente = value
        End Set
    End Property
    Property descsolucao() As String
        Get
            Return mdescsolucao
        End Get
        Set(value As String)
            mdescsolucao = value
        End Set
    End Property
    ''' <summary>
    ''' item is a plain Integer; no uniqueness or sequence between instances is kept here.
    ''' </summary>
    Property item() As Integer
        Get
            Return mitem
        End Get
        Set(value As Integer)
            mitem = value
        End Set
    End Property
    Property descricao() As String
        Get
            Return mdescricao
        End Get
        Set(value As String)
            mdescricao = value
        End Set
    End Property
    Property sigla() As String
        Get
            Return msigla
        End Get
        Set(value As String)
            msigla = value
        End Set
    End Property
    Property qtd() As Decimal
        Get
            Return mqtd
        End Get
        Set(value As Decimal)
            mqtd = value
        End Set
    End Property
    Property unitario() As Decimal
        Get
            Return munitario
        End Get
        Set(value As Decimal)
            munitario = value
        End Set
    End Property
    ''' <summary>
    ''' valorservicos and valorprodutos are not summed into valortotal or total; after assigning 100
    ''' and 50, valortotal still reads 0 unless 150 is assigned to it.
    ''' </summary>
    Property valorservicos() As Decimal
        Get
            Return mvalorservicos
        End Get
        Set(value As Decimal)
            mvalorservicos = value
        End Set
    End Property
    Property valorprodutos() As Decimal
        Get
            Return mvalorprodutos
        End Get
        Set(value As Decimal)
            mvalorprodutos = value
        End Set
    End Property
    Property total() As Decimal
        Get
            Return mtotal
        End Get
        Set(value As Decimal)
            mtotal = value
        End Set
    End Property
    Property valortotal() As Decimal
        Get
            Return mvalortotal
        End Get
        Set(value As Decimal)
            mvalortotal = value
        End Set
    End Property
    ''' <summary>
    ''' descontos and acrescimos are stored with their sign; a negative value is neither rejected
    ''' nor flipped.
    ''' </summary>
    Property descontos() As Decimal
        Get
            Return mdescontos
        End Get
        Set(value As Decimal)
            mdescontos = value
        End Set
    End Property
    Property acrescimos() As Decimal
        Get
            Return macrescimos
        End Get
        Set(value As Decimal)
            macrescimos = value
        End Set
    End Property
    Property sucata() As Boolean
        Get
            Return msucata
        End Get
        Set(value As Boolean)
            msucata = value
        End Set
    End Property
    ''' <summary>
    ''' The getter reads mdataentrega, which is declared just below; VB resolves class fields
    ''' regardless of where they are declared.
    ''' </summary>
    Property dataentrega() As Date
        Get
            Return mdataentrega
        End Get
        Set(value As Date)
            mdataentrega = value
        End Set
    End Property
    Private mdataentrega As Date
    ''' <summary>
    ''' The six campo fields and the six rotulo fields are separate strings; nothing links a campo
    ''' to the rotulo with the same number, so callers pair them by number themselves.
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
    ''' Each numbered property reads and writes only the field with the same suffix, for example
    ''' campo03 uses mcampo03; edits to one property leave its neighbours unchanged.
    ''' </summary>
    Property campo01() As String
        Get
            Return mcampo01
        End Get
        Set(value As String)
            mcampo01 = value
        End Set
    End Property
    Property campo02() As String
        Get
            Return mcampo02
        End Get
        Set(value As String)
            mcampo02 = value
        End Set
    End Property
    Property campo03() As String
        Get
            Return mcampo03
        End Get
        Set(value As String)
            mcampo03 = value
        End Set
    End Property
    Property campo04() As String
        Get
            Return mcampo04
        End Get
        Set(value As String)
            mcampo04 = value
        End Set
    End Property
    Property campo05() As String
        Get
            Return mcampo05
        End Get
        Set(value As String)
            mcampo05 = value
        End Set
    End Property
    Property campo06() As String
        Get
            Return mcampo06
        End Get
        Set(value As String)
            mcampo06 = value
        End Set
    End Property
    ''' <summary>
    ''' The rotulo properties follow the same one-to-one rule, so rotulo06 maps to mrotulo06 and
    ''' nothing else.
    ''' </summary>
    Property rotulo01() As String
        Get
            Return mrotulo01
        End Get
        Set(value As String)
            mrotulo01 = value
        End Set
    End Property
    Property rotulo02() As String
        Get
            Return mrotulo02
        End Get
        Set(value As String)
            mrotulo02 = value
        End Set
    End Property
    Property rotulo03() As String
        Get
            Return mrotulo03
        End Get
        Set(value As String)
            mrotulo03 = value
        End Set
    End Property
    Property rotulo04() As String
        Get
            Return mrotulo04
        End Get
        Set(value As String)
            mrotulo04 = value
        End Set
    End Property
    Property rotulo05() As String
        Get
            Return mrotulo05
        End Get
        Set(value As String)
            mrotulo05 = value
        End Set
    End Property
    Property rotulo06() As String
        Get
            Return mrotulo06
        End Get
        Set(value As String)
            mrotulo06 = value
        End Set
    End Property
    ''' <summary>
    ''' These decimals start at 0, and none is derived from the amounts declared earlier; for
    ''' example valorliquido is not computed from valortotal, custoprodutos or comissoes.
    ''' </summary>
    Private mcustoprodutos As Decimal
    Private mcustoservicos As Decimal
    ''' <summary>
    ''' mcustoservico and mcustoservicos are distinct fields behind distinct properties, so writing
    ''' one leaves the other unchanged.
    ''' </summary>
    Private mcustoservico As Decimal
    Private mvalorliquido As Decimal
    Private mtotalencargos As Decimal
    Private mcomissoes As Decimal
    ''' <summary>
    ''' The ttotal fields are separate from valorservicos, valorprodutos, acrescimos and descontos;
    ''' no summing across records happens here, so a caller that totals several records must add
    ''' them up and assign the results.
    ''' </summary>
    Private mttotalservicos As Decimal
    Private mttotalprodutos As Decimal
    Private mttotaltotal As Decimal
    Private mttotalacrescimos As Decimal
    Private mttotaldescontos As Decimal
    ''' <summary>
    ''' mttotaltotaltotal is only what was assigned; with ttotaltotal 150, ttotalacrescimos 10 and
    ''' ttotaldescontos 20 set, it still reads 0 until the caller assigns 140 or any other value.
    ''' </summary>
    Private mttotaltotaltotal As Decimal

    Property custoprodutos() As Decimal
        Get
            Return mcustoprodutos
        End Get
        Set(value As Decimal)
            mcustoprodutos = value
        End Set
    End Property
    Property custoservicos() As Decimal
        Get
            Return mcustoservicos
        End Get
        Set(value As Decimal)
            mcustoservicos = value
        End Set
    End Property
    ''' <summary>
    ''' custoservico and custoservicos look alike but are separate properties; code that copies
    ''' values must pick the intended one.
    ''' </summary>
    Property custoservico() As Decimal
        Get
            Return mcustoservico
        End Get
        Set(value As Decimal)
            mcustoservico = value
        End Set
    End Property
    ''' <summary>
    ''' valorliquido is a stored value only; changing valortotal or the cost properties afterwards
    ''' does not update it.
    ''' </summary>
    Property valorliquido() As Decimal
        Get
            Return mvalorliquido
        End Get
        Set(value As Decimal)
            mvalorliquido = value
        End Set
    End Property
    Property totalencargos() As Decimal
        Get
            Return mtotalencargos
        End Get
        Set(value As Decimal)
            mtotalencargos = value
        End Set
    End Property
    Property comissoes() As Decimal
        Get
            Return mcomissoes
        End Get
        Set(value As Decimal)
            mcomissoes = value
        End Set
    End Property
    Property ttotalservicos() As Decimal
        Get
            Return mttotalservicos
        End Get
        Set(value As Decimal)
            mttotalservicos = value
        End Set
    End Property
    Property ttotalprodutos() As Decimal
        Get
            Return mttotalprodutos
        End Get
        Set(value As Decimal)
            mttotalprodutos = value
        End Set
    End Property
    Property ttotaltotal() As Decimal
        Get
            Return mttotaltotal
        End Get
        Set(value As Decimal)
            mttotaltotal = value
        End Set
    End Property
    Property ttotalacrescimos() As Decimal
        Get
            Return mttotalacrescimos
        End Get
        Set(value As Decimal)
            mttotalacrescimos = value
        End Set
    End Property
    Property ttotaldescontos() As Decimal
        Get
            Return mttotaldescontos
        End Get
        Set(value As Decimal)
            mttotaldescontos = value
        End Set
    End Property
    ''' <summary>
    ''' Like the other ttotal properties, this one has no dependency on its siblings; assigning it
    ''' has no side effects.
    ''' </summary>
    Property ttotaltotaltotal() As Decimal
        Get
            Return mttotaltotaltotal
        End Get
        Set(value As Decimal)
            mttotaltotaltotal = value
        End Set
    End Property

End Class


''' <summary>
''' clnImpOsTecnico has the same property names and types as the first group of clnImpOs, without
''' the campo/rotulo pairs or the custo and ttotal groups. The two classes are unrelated types, so
''' one cannot be assigned to the other, and values must be copied property by property.
''' </summary>
Public Class clnImpOsTecnico
    ''' <summary>
    ''' The field list repeats the one in clnImpOs, though mtotal comes after macrescimos here; the
    ''' order of declarations has no effect on property access.
    ''' </summary>
    Private mnome As String
    Private mdepartamento As String
    Private midos As Integer
    Private mnomerazao As String
    Private mequipamento As String
    Private mnrserie As String
    Private mdescmarca As String
    Private mdescfabricante As String
    Private maprovado As Boolean
    Private mdataaprovacao As Date
    Private mdataentrada As Date
    Private mdataconclusao As Date
    Private midosintervencoes As Integer
    Private midorcamentoserv As Integer
    ''' <summary>
    ''' As in clnImpOs, the date fields default to Date.MinValue, and no order among them is
    ''' checked.
    ''' </summary>
    Private mdata As Date
    Private mhorarioinicio As String
    Private mhorariofim As String
    ''' <summary>
    ''' Start, end and elapsed time are free text here too; tempogasto is not derived from the other
    ''' two.
    ''' </summary>
    Private mtempogasto As String
    Private mvalor As Decimal
    Private mpendente As Boolean
    Private mdescsolucao As String
    Private mitem As Integer
    Private mdescricao As String
    Private msigla As String
    ''' <summary>
    ''' mqtd and munitario are not multiplied into valor, valortotal or total; each is only what was
    ''' assigned.
    ''' </summary>
    Private mqtd As Decimal
    Private munitario As Decimal
    Private mvalorservicos As Decimal
    Private mvalorprodutos As Decimal
    Private mvalortotal As Decimal
    Private mdescontos As Decimal
    Private macrescimos As Decimal
    ''' <summary>
    ''' mtotal and mvalortotal are separate fields; a caller that fills one does not fill the other.
    ''' </summary>
    Private mtotal As Decimal

    ''' <summary>
    ''' As in clnImpOs, each setter stores its value unchanged and each getter returns it, with no
    ''' checks or side effects.
    ''' </summary>
    Property nome() As String
        Get
            Return mnome
        End Get
        Set(value As String)
            mnome = value
        End Set
    End Property
    Property departamento() As String
        Get
            Return mdepartamento
        End Get
        Set(value As String)
            mdepartamento = value
        End Set
    End Property
    Property idos() As Integer
        Get
            Return midos
        End Get
        Set(value As Integer)
            midos = value
        End Set
    End Property
    Property nomerazao() As String
        Get
            Return mnomerazao
        End Get
        Set(value As String)
            mnomerazao = value
        End Set
    End Property
    Property equipamento() As String
        Get
            Return mequipamento
        End Get
        Set(value As String)
            mequipamento = value
        End Set
    End Property
    Property nrserie() As String
        Get
            Return mnrserie
        End Get
        Set(value As String)
            mnrserie = value
        End Set
    End Property
    Property descmarca() As String
        Get
            Return mdescmarca
        End Get
        Set(value As String)
            mdescmarca = value
        End Set
    End Property
    Property descfabricante() As String
        Get
            Return mdescfabricante
        End Get
        Set(value As String)
            mdescfabricante = value
        End Set
    End Property
    ''' <summary>
    ''' aprovado and pendente are independent booleans; both can be True or both False, as far as
    ''' this class is concerned.
    ''' </summary>
    Property aprovado() As Boolean
        Get
            Return maprovado
        End Get
        Set(value As Boolean)
            maprovado = value
        End Set
    End Property
    Property dataaprovacao() As Date
        Get
            Return mdataaprovacao
        End Get
        Set(value As Date)
            mdataaprovacao = value
        End Set
    End Property
    Property dataentrada() As Date
        Get
            Return mdataentrada
        End Get
        Set(value As Date)
            mdataentrada = value
        End Set
    End Property
    Property dataconclusao() As Date
        Get
            Return mdataconclusao
        End Get
        Set(value As Date)
            mdataconclusao = value
        End Set
    End Property
    Property idosintervencoes() As Integer
        Get
            Return midosintervencoes
        End Get
        Set(value As Integer)
            midosintervencoes = value
        End Set
    End Property

    Property idorcamentoserv() As Integer
        Get
            Return midorcamentoserv
        End Get
        Set(value As Integer)
            midorcamentoserv = value
        End Set
    End Property
    Property data() As Date
        Get
            Return mdata
        End Get
        Set(value As Date)
            mdata = value
        End Set
    End Property
    Property horarioinicio() As String
        Get
            Return mhorarioinicio
        End Get
        Set(value As String)
            mhorarioinicio = value
        End Set
    End Property
    Property horariofim() As String
        Get
            Return mhorariofim
        End Get
        Set(value As String)
            mhorariofim = value
        End Set
    End Property
    Property tempogasto() As String
        Get
            Return mtempogasto
        End Get
        Set(value As String)
            mtempogasto = value
        End Set
    End Property
    ''' <summary>
    ''' valor is a plain Decimal; it is not computed from qtd and unitario.
    ''' </summary>
    Property valor() As Decimal
        Get
            Return mvalor
        End Get
        Set(value As Decimal)
            mvalor = value
        End Set
    End Property
    Property pendente() As Boolean
        Get
            Return mpendente
        End Get
        Set(value As Boolean)
            mpendente = value
        End Set
    End Property
    Property descsolucao() As String
        Get
            Return mdescsolucao
        End Get
        Set(value As String)
            mdescsolucao = value
        End Set
    End Property
    Property item() As Integer
        Get
            Return mitem
        End Get
        Set(value As Integer)
            mitem = value
        End Set
    End Property
    Property descricao() As String
        Get
            Return mdescricao
        End Get
        Set(value As String)
            mdescricao = value
        End Set
    End Property
    Property sigla() As String
        Get
            Return msigla
        End Get
        Set(value As String)
            msigla = value
        End Set
    End Property
    Property qtd() As Decimal
        Get
            Return mqtd
        End Get
        Set(value As Decimal)
            mqtd = value
        End Set
    End Property
    Property unitario() As Decimal
        Get
            Return munitario
        End Get
        Set(value As Decimal)
            munitario = value
        End Set
    End Property
    Property valorservicos() As Decimal
        Get
            Return mvalorservicos
        End Get
        Set(value As Decimal)
            mvalorservicos = value
        End Set
    End Property
    Property valorprodutos() As Decimal
        Get
            Return mvalorprodutos
        End Get
        Set(value As Decimal)
            mvalorprodutos = value
        End Set
    End Property
    ''' <summary>
    ''' valortotal is stored only; assigning valorservicos or valorprodutos does not update it.
    ''' </summary>
    Property valortotal() As Decimal
        Get
            Return mvalortotal
        End Get
        Set(value As Decimal)
            mvalortotal = value
        End Set
    End Property
    Property descontos() As Decimal
        Get
            Return mdescontos
        End Get
        Set(value As Decimal)
            mdescontos = value
        End Set
    End Property
    Property acrescimos() As Decimal
        Get
            Return macrescimos
        End Get
        Set(value As Decimal)
            macrescimos = value
        End Set
    End Property
    ''' <summary>
    ''' Setting total does not change valortotal, nor the other way round.
    ''' </summary>
    Property total() As Decimal
        Get
            Return mtotal
        End Get
        Set(value As Decimal)
            mtotal = value
        End Set
    End Property
    ''' <summary>
    ''' msucata and mdataentrega are declared next to their properties rather than with the other
    ''' fields; they behave like the rest, reading False and Date.MinValue until assigned.
    ''' </summary>
    Private msucata As Boolean
    Property sucata() As Boolean
        Get
            Return msucata
        End Get
        Set(value As Boolean)
            msucata = value
        End Set
    End Property
    Private mdataentrega As Date

    ''' <summary>
    ''' dataentrega has no link to dataconclusao; either can be set without the other.
    ''' </summary>
    Property dataentrega() As Date
        Get
            Return mdataentrega
        End Get
        Set(value As Date)
            mdataentrega = value
        End Set
    End Property


End Class
