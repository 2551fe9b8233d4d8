' Holds a large, flat set of named values (text, whole numbers, Decimal rates, Boolean flags and
' one DateTime) in private fields, and exposes them through read/write properties. Every
' property's Get returns its backing field, the field whose name is the property name with an m
' prefix, and its Set stores the incoming Value unchanged. There is no validation, trimming,
' conversion or rule linking one member to another, so a later read returns exactly what the last
' write stored. The constructor does nothing, so a new instance reports the language defaults
' until callers fill it in. There is no shared or static state; each instance is independent and
' no call order is required.
Partial Public Class clnParametros
    ''' <summary>
    ''' Starts at 0 and nothing in this class assigns it. A read of 0 therefore cannot tell apart an
    ''' instance no caller has written to and one where a caller stored 0.
    ''' </summary>
    Private midparametro As Integer
    ''' <summary>
    ''' In VB.NET a single trailing As String types every name in the comma list. All nineteen
    ''' fields in this statement and its continuation line are therefore Strings, and each starts as
    ''' Nothing until its property setter runs.
    ''' </summary>
    Private mnomerazao, mnomefantasia, mlogradouro, mnumero, mbairro, mcomplemento, mcnpj, mcpf, mcep,
            muf, mcodmunibge, mtelefone, mfax, minscestadual, minscmunicipal, memailprincipal, msiteweb, mcodnatjuridica, mcnaeprincipal As String
    ''' <summary>
    ''' Held as an Integer (default 0), not as an image or a path. The class performs no lookup with
    ''' it.
    ''' </summary>
    Private mlogo As Integer
    ''' <summary>
    ''' The single As Boolean applies to all eight names, so each starts False. A freshly
    ''' constructed instance has all of these switched off until a caller assigns them.
    ''' </summary>
    Private mcreditoipi, mmostrartensao, mpermitirinclusaoprodutoserv, mpermitirinclusaoprodutoorc, mmostrarimei, mmostrarnumero, mmostraroperadora, mmostrarhodometro As Boolean
    ''' <summary>
    ''' Seven more Booleans typed by one As clause, all False by default, like the previous
    ''' statement.
    ''' </summary>
    Private mmostrarnivelcomb, mmostraravarias, mmostrarplaca, mmostrarhorimetro, mbloqorcamentoestoquezero, mbloqvendaestoquezero, mpermitirvendaaprazoconsumidor As Boolean
    ''' <summary>
    ''' Four Booleans, default False. Nothing here makes one depend on another; for example,
    ''' cupomclassico and cupomclassicoOs are set and read independently.
    ''' </summary>
    Private mcupomclassico, mmostrarlogocupom, mcupomclassicoOs, mmostrarqrcodecupom As Boolean
    ''' <summary>
    ''' A Decimal, so assigned values are kept exactly in base ten with their scale. Assigning 2.50D
    ''' reads back as 2.50D, and its ToString shows the trailing zero.
    ''' </summary>
    Private maliqirrf As Decimal
    ''' <summary>
    ''' Two Booleans declared together, both False until set.
    ''' </summary>
    Private mmostraranomodelo, msolicitarsenhavendedor As Boolean
    ''' <summary>
    ''' Three Decimals, default 0D, with no range limits. Negative numbers or very large values are
    ''' stored as given.
    ''' </summary>
    Private maliqpis, maliqcofins, maliqcontribsocial As Decimal
    ''' <summary>
    ''' A String that starts as Nothing. Calling a String method such as Length on it before any
    ''' assignment raises NullReferenceException.
    ''' </summary>
    Private menquadfederal As String
    ''' <summary>
    ''' An Integer, default 0. No enumeration restricts it, so any Int32 value is accepted.
    ''' </summary>
    Private mformatributacao As Integer
    Private menquadestadual As String
    ''' <summary>
    ''' An Integer, while the next field, msysperf, is a String. Moving a value between the two
    ''' needs an explicit conversion by the caller.
    ''' </summary>
    Private mservperf As Integer
    Private msysperf As String
    ''' <summary>
    ''' Five Booleans under one As clause, each defaulting to False.
    ''' </summary>
    Private mprestaservicos, msubstitutotributariomunicipal, mdms, mecf, musalistadeservicos As Boolean
    ''' <summary>
    ''' A Decimal default of 0D, so an unset instance reports a zero rate rather than Nothing.
    ''' </summary>
    Private maliquotaissqnpadrao As Decimal
    ''' <summary>
    ''' Two independent flags. Setting one True leaves the other False unless it is set separately.
    ''' </summary>
    Private mreterinssentrada, mreterinsssaida As Boolean
    ''' <summary>
    ''' Kept as text, so comparisons between two version strings are textual, not numeric. Under
    ''' binary string comparison "10" sorts before "9", because '1' precedes '9'.
    ''' </summary>
    Private mversaosistema As String
    ''' <summary>
    ''' Same rule as the previous field: this is a plain String with no parsing, and it starts as
    ''' Nothing.
    ''' </summary>
    Private mversaobanco As String
    ''' <summary>
    ''' A flag only. It changes nothing in the cnpj or cpf setters, which store any text whatever
    ''' its value.
    ''' </summary>
    Private mvalidarcpfcnpj As Boolean
    ''' <summary>
    ''' A Decimal, so fractional factors such as 1.25 are held exactly. The default is 0D.
    ''' </summary>
    Private mfatorsegurancaestoque As Decimal
    ''' <summary>
    ''' An Integer with no lower bound. Zero and negative counts are stored just like positive ones.
    ''' </summary>
    Private mqtdmaximaparcelas As Integer
    ''' <summary>
    ''' A path kept as given. No separator is added or checked, so plain concatenation of "rel" and
    ''' "a.rpt" yields "rela.rpt".
    ''' </summary>
    Private mpathrelatorios As String
    ''' <summary>
    ''' The same rule as the previous path field: the stored text is returned unchanged, with no
    ''' normalization or existence check.
    ''' </summary>
    Private mpathimagens As String
    ''' <summary>
    ''' This and the following rpt* fields are independent Strings. Setting one never fills in
    ''' another.
    ''' </summary>
    Private mrptos As String
    Private mrptorcservicos As String
    Private mrptorcvendas As String
    Private mrptcompvendas As String
    Private mrptnfservicos As String
    Private mrptnfm1 As String
    ''' <summary>
    ''' The msg* Strings that follow hold free text of any length. Line breaks and other characters
    ''' pass through the setters untouched.
    ''' </summary>
    Private mmsgrptos As String
    Private mmsginfoadicionais As String
    Private mmsgtermoresp As String
    Private mmsgrptorcservicos As String
    Private mmsgrptorcvendas As String
    Private mmsgrptcompvendas As String
    Private mmsgrptcompentrega As String
    Private mmsggarantia As String
    ''' <summary>
    ''' The e-mail and sms text fields that follow are separate Strings. An instance can carry an
    ''' e-mail text without a matching sms text, or the reverse.
    ''' </summary>
    Private memailorcamento As String
    Private memailcobranca As String
    Private msmsorcamento As String
    Private msmscobranca As String
    ''' <summary>
    ''' The field name and its property name msgcumpomfiscal both carry this exact spelling. Callers
    ''' must use it as written.
    ''' </summary>
    Private mmsgcumpomfiscal As String
    Private memailandamento As String
    ''' <summary>
    ''' The social-profile Strings that follow are stored as given, whether a handle or a full
    ''' address. The class does not check which.
    ''' </summary>
    Private mperfilfacebook As String
    Private mperfiltwitter As String
    Private mperfillinkedin As String
    Private mperfilinstagram As String
    Private mcanalyoutube As String
    ''' <summary>
    ''' A whole number of units, default 0. Negative values are accepted by the setter.
    ''' </summary>
    Private mprazovalidadeorcamento As Integer
    Private mprazopromessa As Integer
    ''' <summary>
    ''' The cod* Integers from here on hold numeric codes only. The class never checks that a code
    ''' exists anywhere, and 0 is what an unset one reports.
    ''' </summary>
    Private mcodcondicaopgpadrao As Integer
    Private mcodcondicaopgtoavista As Integer
    Private mcodclienteconsumidor As Integer
    Private mcodcontabilvendaavista As Integer
    Private mcodcontabilcomissaoos As Integer
    Private mcodcontabilcomissaovenda As Integer
    Private mcodcontabilvales As Integer
    Private mcodcontabilcompensacaovale As Integer
    ''' <summary>
    ''' The name repeats "cod" twice, and the property keeps the same doubled form. Callers must use
    ''' it exactly as written.
    ''' </summary>
    Private mcodcodformapgdinheiro As Integer
    Private mcodcodformapgcheque As Integer
    ''' <summary>
    ''' Two Decimals set independently, default 0D. Assigning jurospadrao leaves multapadrao
    ''' unchanged.
    ''' </summary>
    Private mjurospadrao As Decimal
    Private mmultapadrao As Decimal
    ''' <summary>
    ''' Defaults to False, like every Boolean field here that the constructor leaves alone.
    ''' </summary>
    Private mfecharvendaaposorcamento As Boolean
    Private mmostrartextomenuprin As Boolean
    ''' <summary>
    ''' This user field and the next password field are separate Strings. Setting one never clears
    ''' or changes the other.
    ''' </summary>
    Private musuariotwitter As String
    Private msenhatwitter As String
    ''' <summary>
    ''' An Integer count, default 0. No upper or lower limit applies.
    ''' </summary>
    Private mgarantiaservicosdias As Integer
    Private mpagamentocomissaomensal As Boolean
    ''' <summary>
    ''' This field and the next, mcelularempresasms, are separate Strings. A value written to one is
    ''' not copied to the other.
    ''' </summary>
    Private mcelularempresa As String
    Private mcelularempresasms As String
    ''' <summary>
    ''' An Integer, independent of mpagamentocomissaomensal. Turning that flag on or off does not
    ''' alter this number.
    ''' </summary>
    Private mdiaspgtocomissao As Integer
    Private mcopiasms As Boolean
    Private mcodtecnicopadrao As Integer
    ''' <summary>
    ''' A whole number with no enumeration. Any Int32 value is accepted and returned.
    ''' </summary>
    Private mperfil As Integer
    Private msmtpserver As String
    ''' <summary>
    ''' A DateTime is a value type, so it cannot be Nothing. Until assigned it holds
    ''' DateTime.MinValue.
    ''' </summary>
    Private mvalidade As DateTime
    ''' <summary>
    ''' The port is kept as text, not as an Integer. Any conversion to a number is left to whoever
    ''' reads it, and the setter accepts text that is not numeric.
    ''' </summary>
    Private mportasmtp As String
    Private memail As String
    Private musuarioemail As String
    ''' <summary>
    ''' Three Strings under one As clause, each starting as Nothing.
    ''' </summary>
    Private msenhaemail, mnomeusuarioemail, mchaveproduto As String
    ''' <summary>
    ''' Only one temporary-photo String is declared, and it has its own property.
    ''' </summary>
    Private mtmpfoto01 As String
    ''' <summary>
    ''' This full-address field and the next, menderecocurto, are set separately. Neither is derived
    ''' from mlogradouro, mnumero or the other address parts.
    ''' </summary>
    Private mendereco As String
    Private menderecocurto As String
    Private mcodcontabilprestacaoservicos As Integer
    Private mcodcontabilaquisicaoprodutos As Integer
    Private mcodcontabilfretes As Integer
    ''' <summary>
    ''' The four colour fields from here are stored as text. The class does not convert them to any
    ''' colour type, so any spelling is accepted.
    ''' </summary>
    Private mcorfundoformularios As String
    Private mcorfundoformulariopesquisa As String
    Private mcordestaquecampo As String
    Private mcorpadraocampo As String
    ''' <summary>
    ''' An Integer, default 0.
    ''' </summary>
    Private mqtdws As Integer
    ''' <summary>
    ''' An Integer rather than a Boolean, so values beyond 0 and 1 are stored and returned
    ''' unchanged.
    ''' </summary>
    Private maberturacaixa As Integer
    Private mgerarimpressaopdf As Boolean
    Private mmostrarhorario As Boolean
    Private mcodtipoequipamento As Integer
    Private mnaomostrarvalorprodutos As Boolean
    Private mcaixaobrigatorio As Boolean
    ''' <summary>
    ''' An Integer, default 0, with no link to any other field.
    ''' </summary>
    Private middefeito As Integer
    Private midempresaweb As Integer
    ''' <summary>
    ''' A String separate from minscmunicipal. Each one has its own property and neither copies the
    ''' other.
    ''' </summary>
    Private minscmunicipalst As String
    ''' <summary>
    ''' A version held as text. It follows the same textual-comparison rule as mversaosistema.
    ''' </summary>
    Private mversaonfe As String
    ''' <summary>
    ''' These Decimals from here on default to 0D and keep the exact scale they are given.
    ''' </summary>
    Private maliqicms As Decimal
    Private maliqipi As Decimal
    Private mmargemdelucropadrao As Decimal
    Private mlimitecreditocliente As Decimal
    Private mmargemesquerdacupom As Decimal
    Private mtaxademarcacaopadrao As Decimal
    ''' <summary>
    ''' A Decimal rather than an Integer, so fractional intervals such as 1.5 are representable.
    ''' </summary>
    Private mintervalosms As Decimal
    ''' <summary>
    ''' An Integer, default 0, with no enumeration behind it.
    ''' </summary>
    Private mambientenfe As Integer
    ''' <summary>
    ''' Unlike the mostrar* Booleans, this one is an Integer, so values other than 0 and 1 survive a
    ''' round trip.
    ''' </summary>
    Private mmostrarcod As Integer
    Private mtammaximagens As Integer
    ''' <summary>
    ''' Kept as text, so leading zeros persist: "001" reads back as "001", where an Integer would
    ''' hold 1.
    ''' </summary>
    Private mserienfe As String
    ''' <summary>
    ''' An Integer selector, default 0, with no restriction on its values.
    ''' </summary>
    Private mmetodoenviosms As Integer
    ''' <summary>
    ''' The three chave, usuario and senha groups are numbered 1 to 3 as separate fields rather than
    ''' an array. Picking a set by number cannot be done with an index.
    ''' </summary>
    Private mchavesms1 As String
    Private mchavesms2 As String
    Private mchavesms3 As String
    Private musuariosms1 As String
    Private musuariosms2 As String
    Private musuariosms3 As String
    Private msenhausuariosms1 As String
    Private msenhausuariosms2 As String
    Private msenhausuariosms3 As String
    ''' <summary>
    ''' Six separate label Strings numbered 01 to 06, each Nothing until assigned.
    ''' </summary>
    Private mrotulo01 As String
    Private mrotulo02 As String
    Private mrotulo03 As String
    Private mrotulo04 As String
    Private mrotulo05 As String
    Private mrotulo06 As String
    Private mmsgcabecalho As String
    ''' <summary>
    ''' Kept as text for the same leading-zero reason as mserienfe. It is set independently of that
    ''' field.
    ''' </summary>
    Private mserienfescan As String
    Private manexarxml As Boolean
    Private mpreencherhorario As Boolean
    Private mformflat As Boolean
    ''' <summary>
    ''' A String of any length, returned unchanged.
    ''' </summary>
    Private minfcplpadrao As String
    Private menviarsms As Boolean
    Private menviaremailandamento As Boolean
    ''' <summary>
    ''' This flag and the next one are independent, so sales and the other setting can be allowed or
    ''' blocked separately.
    ''' </summary>
    Private mpermitiraltcondpgtovendas As Boolean
    Private mpermitiraltcondpgtoos As Boolean
    Private memitirospreenchida As Boolean
    Private minibiradorcservicos As Boolean
    Private minibiradorcprodutos As Boolean
    ''' <summary>
    ''' Contract text held as one String. No length limit is enforced here.
    ''' </summary>
    Private mcontrato As String
    Private mimprimircontrato As Boolean
    Private mbackupftp As Boolean
    Private mmanterarquivolocal As Boolean
    Private mconcluirospendentepeca As Boolean
    Private musarmsgrodapeosnorat As Boolean
    Private mcupom57mm As Boolean
    Private menviarosw As Boolean
    Private musarssl As Boolean
    Private mportasms As String
    Private mimpcupom As String
    Private mchaveacesso As String
    Private mlinkconsultaweb As String
    Private mftpserver As String
    Private musuarioftp As String
    Private msenhaftp As String
    Private mcaminhoraizftp As String
    Private mpastaarquivosservidor As String
    Private mvarwhatsapp1 As String
    Private mvarwhatsapp2 As String
    Private mvarwhatsapp3 As String
    Private mnumerosmsc As String

    Private mNumRegistros As Double

    Private marquivofoto1, marquivofoto2, marquivofoto3, marquivofoto4, marquivofoto5, marquivofoto6, marquivofoto7 As String
    Private mfoto01, mfoto02, mfoto03, mfoto04, mfoto05, mfoto06, mfoto07 As Integer

    ''' <summary>
    ''' The body is empty, so every field keeps its type's default until a property setter runs.
    ''' That means 0, 0D, False, Nothing for Strings and DateTime.MinValue for mvalidade.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Like every property in this class, this is a direct pass-through to its backing field, with
    ''' no side effects on read or write.
    ''' </summary>
    Public Property idparametro() As Integer
        Get
            Return midparametro
        End Get
        Set(ByVal Value As Integer)
            midparametro = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer pass-through. Whatever number a caller stores, including negatives, is returned
    ''' unchanged.
    ''' </summary>
    Public Property aberturacaixa() As Integer
        Get
            Return maberturacaixa
        End Get
        Set(ByVal Value As Integer)
            maberturacaixa = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given, with no punctuation stripped. For example, "12.34" and "1234" stay
    ''' different values and compare unequal.
    ''' </summary>
    Public Property cnpj() As String
        Get
            Return mcnpj
        End Get
        Set(ByVal Value As String)
            mcnpj = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given, like cnpj. The class never checks that cnpj and cpf are mutually
    ''' exclusive, so both can be set at once.
    ''' </summary>
    Public Property cpf() As String
        Get
            Return mcpf
        End Get
        Set(ByVal Value As String)
            mcpf = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of logradouro, numero, bairro and the other parts. Updating those does not
    ''' rebuild this value.
    ''' </summary>
    Public Property endereco() As String
        Get
            Return mendereco
        End Get
        Set(ByVal Value As String)
            mendereco = Value
        End Set
    End Property

    ''' <summary>
    ''' A separate String from endereco. Shortening one does not change the other.
    ''' </summary>
    Public Property enderecocurto() As String
        Get
            Return menderecocurto
        End Get
        Set(ByVal Value As String)
            menderecocurto = Value
        End Set
    End Property

    ''' <summary>
    ''' This property and nomefantasia are set independently. Neither falls back to the other when
    ''' unset.
    ''' </summary>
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

    Public Property logradouro() As String
        Get
            Return mlogradouro
        End Get
        Set(ByVal Value As String)
            mlogradouro = Value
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

    ''' <summary>
    ''' A String, not an Integer, so values with letters or leading zeros are kept verbatim.
    ''' </summary>
    Public Property numero() As String
        Get
            Return mnumero
        End Get
        Set(ByVal Value As String)
            mnumero = Value
        End Set
    End Property

    Public Property bairro() As String
        Get
            Return mbairro
        End Get
        Set(ByVal Value As String)
            mbairro = Value
        End Set
    End Property

    Public Property complemento() As String
        Get
            Return mcomplemento
        End Get
        Set(ByVal Value As String)
            mcomplemento = Value
        End Set
    End Property

    ''' <summary>
    ''' Text, so leading zeros are preserved. Any formatting or validation is left to callers.
    ''' </summary>
    Public Property cep() As String
        Get
            Return mcep
        End Get
        Set(ByVal Value As String)
            mcep = Value
        End Set
    End Property

    ''' <summary>
    ''' A String, so a code with leading zeros round-trips unchanged instead of losing them as a
    ''' number would.
    ''' </summary>
    Public Property codmunibge() As String
        Get
            Return mcodmunibge
        End Get
        Set(ByVal Value As String)
            mcodmunibge = Value
        End Set
    End Property

    Public Property telefone() As String
        Get
            Return mtelefone
        End Get
        Set(ByVal Value As String)
            mtelefone = Value
        End Set
    End Property

    Public Property fax() As String
        Get
            Return mfax
        End Get
        Set(ByVal Value As String)
            mfax = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as text with no format check. Any string, or Nothing, is accepted.
    ''' </summary>
    Public Property inscestadual() As String
        Get
            Return minscestadual
        End Get
        Set(ByVal Value As String)
            minscestadual = Value
        End Set
    End Property

    Public Property inscmunicipal() As String
        Get
            Return minscmunicipal
        End Get
        Set(ByVal Value As String)
            minscmunicipal = Value
        End Set
    End Property

    ''' <summary>
    ''' Separate from the email, emailorcamento and emailcobranca properties. Writing one fills in
    ''' none of the others.
    ''' </summary>
    Public Property emailprincipal() As String
        Get
            Return memailprincipal
        End Get
        Set(ByVal Value As String)
            memailprincipal = Value
        End Set
    End Property

    Public Property siteweb() As String
        Get
            Return msiteweb
        End Get
        Set(ByVal Value As String)
            msiteweb = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored verbatim as text. No list of allowed codes is checked.
    ''' </summary>
    Public Property codnatjuridica() As String
        Get
            Return mcodnatjuridica
        End Get
        Set(ByVal Value As String)
            mcodnatjuridica = Value
        End Set
    End Property

    Public Property cnaeprincipal() As String
        Get
            Return mcnaeprincipal
        End Get
        Set(ByVal Value As String)
            mcnaeprincipal = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer setter, so assigning a Long outside Int32 range fails with OverflowException at
    ''' the caller's conversion, before this setter runs.
    ''' </summary>
    Public Property logo() As Integer
        Get
            Return mlogo
        End Get
        Set(ByVal Value As Integer)
            mlogo = Value
        End Set
    End Property

    ''' <summary>
    ''' A Boolean pass-through. When loaded from a number, VB's CBool maps any nonzero value, for
    ''' example 2, to True.
    ''' </summary>
    Public Property creditoipi() As Boolean
        Get
            Return mcreditoipi
        End Get
        Set(ByVal Value As Boolean)
            mcreditoipi = Value
        End Set
    End Property

    ''' <summary>
    ''' A display flag that is stored only. Reading or writing it has no effect on the other
    ''' mostrar* properties.
    ''' </summary>
    Public Property mostrartensao() As Boolean
        Get
            Return mmostrartensao
        End Get
        Set(ByVal Value As Boolean)
            mmostrartensao = Value
        End Set
    End Property

    ''' <summary>
    ''' This property and permitirinclusaoprodutoorc are independent flags, so either can be True
    ''' while the other is False.
    ''' </summary>
    Public Property permitirinclusaoprodutoserv() As Boolean
        Get
            Return mpermitirinclusaoprodutoserv
        End Get
        Set(ByVal Value As Boolean)
            mpermitirinclusaoprodutoserv = Value
        End Set
    End Property

    Public Property permitirinclusaoprodutoorc() As Boolean
        Get
            Return mpermitirinclusaoprodutoorc
        End Get
        Set(ByVal Value As Boolean)
            mpermitirinclusaoprodutoorc = Value
        End Set
    End Property

    Public Property mostrarimei() As Boolean
        Get
            Return mmostrarimei
        End Get
        Set(ByVal Value As Boolean)
            mmostrarimei = Value
        End Set
    End Property

    Public Property mostrarnumero() As Boolean
        Get
            Return mmostrarnumero
        End Get
        Set(ByVal Value As Boolean)
            mmostrarnumero = Value
        End Set
    End Property

    Public Property mostraroperadora() As Boolean
        Get
            Return mmostraroperadora
        End Get
        Set(ByVal Value As Boolean)
            mmostraroperadora = Value
        End Set
    End Property

    Public Property mostrarhodometro() As Boolean
        Get
            Return mmostrarhodometro
        End Get
        Set(ByVal Value As Boolean)
            mmostrarhodometro = Value
        End Set
    End Property

    Public Property mostrarnivelcomb() As Boolean
        Get
            Return mmostrarnivelcomb
        End Get
        Set(ByVal Value As Boolean)
            mmostrarnivelcomb = Value
        End Set
    End Property

    Public Property mostraravarias() As Boolean
        Get
            Return mmostraravarias
        End Get
        Set(ByVal Value As Boolean)
            mmostraravarias = Value
        End Set
    End Property

    Public Property mostrarplaca() As Boolean
        Get
            Return mmostrarplaca
        End Get
        Set(ByVal Value As Boolean)
            mmostrarplaca = Value
        End Set
    End Property

    Public Property mostrarhorimetro() As Boolean
        Get
            Return mmostrarhorimetro
        End Get
        Set(ByVal Value As Boolean)
            mmostrarhorimetro = Value
        End Set
    End Property

    ''' <summary>
    ''' This property and bloqvendaestoquezero are separate. Blocking one case does not imply the
    ''' other.
    ''' </summary>
    Public Property bloqorcamentoestoquezero() As Boolean
        Get
            Return mbloqorcamentoestoquezero
        End Get
        Set(ByVal Value As Boolean)
            mbloqorcamentoestoquezero = Value
        End Set
    End Property

    Public Property bloqvendaestoquezero() As Boolean
        Get
            Return mbloqvendaestoquezero
        End Get
        Set(ByVal Value As Boolean)
            mbloqvendaestoquezero = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False on a fresh instance, because the constructor assigns nothing.
    ''' </summary>
    Public Property permitirvendaaprazoconsumidor() As Boolean
        Get
            Return mpermitirvendaaprazoconsumidor
        End Get
        Set(ByVal Value As Boolean)
            mpermitirvendaaprazoconsumidor = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of cupomclassicoOs. The two can hold opposite values.
    ''' </summary>
    Public Property cupomclassico() As Boolean
        Get
            Return mcupomclassico
        End Get
        Set(ByVal Value As Boolean)
            mcupomclassico = Value
        End Set
    End Property

    Public Property cupomclassicoOs() As Boolean
        Get
            Return mcupomclassicoOs
        End Get
        Set(ByVal Value As Boolean)
            mcupomclassicoOs = Value
        End Set
    End Property

    Public Property mostrarlogocupom() As Boolean
        Get
            Return mmostrarlogocupom
        End Get
        Set(ByVal Value As Boolean)
            mmostrarlogocupom = Value
        End Set
    End Property

    Public Property mostrarqrcodecupom() As Boolean
        Get
            Return mmostrarqrcodecupom
        End Get
        Set(ByVal Value As Boolean)
            mmostrarqrcodecupom = Value
        End Set
    End Property

    Public Property mostraranomodelo() As Boolean
        Get
            Return mmostraranomodelo
        End Get
        Set(ByVal Value As Boolean)
            mmostraranomodelo = Value
        End Set
    End Property

    Public Property solicitarsenhavendedor() As Boolean
        Get
            Return msolicitarsenhavendedor
        End Get
        Set(ByVal Value As Boolean)
            msolicitarsenhavendedor = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain flag with no coupling to aberturacaixa, which is an Integer set separately.
    ''' </summary>
    Public Property caixaobrigatorio() As Boolean
        Get
            Return mcaixaobrigatorio
        End Get
        Set(ByVal Value As Boolean)
            mcaixaobrigatorio = Value
        End Set
    End Property

    Public Property gerarimpressaopdf() As Boolean
        Get
            Return mgerarimpressaopdf
        End Get
        Set(ByVal Value As Boolean)
            mgerarimpressaopdf = Value
        End Set
    End Property

    Public Property mostrarhorario() As Boolean
        Get
            Return mmostrarhorario
        End Get
        Set(ByVal Value As Boolean)
            mmostrarhorario = Value
        End Set
    End Property

    ''' <summary>
    ''' Named in the negative, so True and False read the opposite way from the mostrar* flags. A
    ''' default instance reports False here.
    ''' </summary>
    Public Property naomostrarvalorprodutos() As Boolean
        Get
            Return mnaomostrarvalorprodutos
        End Get
        Set(ByVal Value As Boolean)
            mnaomostrarvalorprodutos = Value
        End Set
    End Property

    ''' <summary>
    ''' A Decimal pass-through. Assigning 1.5D reads back as 1.5D exactly, with no rounding.
    ''' </summary>
    Public Property aliqirrf() As Decimal
        Get
            Return maliqirrf
        End Get
        Set(ByVal Value As Decimal)
            maliqirrf = Value
        End Set
    End Property

    Public Property aliqpis() As Decimal
        Get
            Return maliqpis
        End Get
        Set(ByVal Value As Decimal)
            maliqpis = Value
        End Set
    End Property

    Public Property aliqcofins() As Decimal
        Get
            Return maliqcofins
        End Get
        Set(ByVal Value As Decimal)
            maliqcofins = Value
        End Set
    End Property

    Public Property aliqcontribsocial() As Decimal
        Get
            Return maliqcontribsocial
        End Get
        Set(ByVal Value As Decimal)
            maliqcontribsocial = Value
        End Set
    End Property

    Public Property enquadfederal() As String
        Get
            Return menquadfederal
        End Get
        Set(ByVal Value As String)
            menquadfederal = Value
        End Set
    End Property

    ''' <summary>
    ''' Any Int32 value is stored. Nothing here maps it to a fixed set of choices.
    ''' </summary>
    Public Property formatributacao() As Integer
        Get
            Return mformatributacao
        End Get
        Set(ByVal Value As Integer)
            mformatributacao = Value
        End Set
    End Property

    Public Property enquadestadual() As String
        Get
            Return menquadestadual
        End Get
        Set(ByVal Value As String)
            menquadestadual = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer, while sysperf below is a String. Callers must convert when comparing them.
    ''' </summary>
    Public Property servperf() As Integer
        Get
            Return mservperf
        End Get
        Set(ByVal Value As Integer)
            mservperf = Value
        End Set
    End Property

    Public Property sysperf() As String
        Get
            Return msysperf
        End Get
        Set(ByVal Value As String)
            msysperf = Value
        End Set
    End Property

    Public Property prestaservicos() As Boolean
        Get
            Return mprestaservicos
        End Get
        Set(ByVal Value As Boolean)
            mprestaservicos = Value
        End Set
    End Property

    Public Property substitutotributariomunicipal() As Boolean
        Get
            Return msubstitutotributariomunicipal
        End Get
        Set(ByVal Value As Boolean)
            msubstitutotributariomunicipal = Value
        End Set
    End Property

    ''' <summary>
    ''' A flag stored and returned unchanged. It has no other behavior here.
    ''' </summary>
    Public Property dms() As Boolean
        Get
            Return mdms
        End Get
        Set(ByVal Value As Boolean)
            mdms = Value
        End Set
    End Property

    Public Property ecf() As Boolean
        Get
            Return mecf
        End Get
        Set(ByVal Value As Boolean)
            mecf = Value
        End Set
    End Property

    Public Property usalistadeservicos() As Boolean
        Get
            Return musalistadeservicos
        End Get
        Set(ByVal Value As Boolean)
            musalistadeservicos = Value
        End Set
    End Property

    ''' <summary>
    ''' A Decimal default of 0D, so an unset instance reports a zero rate.
    ''' </summary>
    Public Property aliquotaissqnpadrao() As Decimal
        Get
            Return maliquotaissqnpadrao
        End Get
        Set(ByVal Value As Decimal)
            maliquotaissqnpadrao = Value
        End Set
    End Property

    ''' <summary>
    ''' This property and reterinsssaida are independent flags.
    ''' </summary>
    Public Property reterinssentrada() As Boolean
        Get
            Return mreterinssentrada
        End Get
        Set(ByVal Value As Boolean)
            mreterinssentrada = Value
        End Set
    End Property

    Public Property reterinsssaida() As Boolean
        Get
            Return mreterinsssaida
        End Get
        Set(ByVal Value As Boolean)
            mreterinsssaida = Value
        End Set
    End Property

    ''' <summary>
    ''' A textual version. Comparing "2.10" with "2.9" as Strings puts "2.10" first, since '1'
    ''' precedes '9'.
    ''' </summary>
    Public Property versaosistema() As String
        Get
            Return mversaosistema
        End Get
        Set(ByVal Value As String)
            mversaosistema = Value
        End Set
    End Property

    Public Property versaobanco() As String
        Get
            Return mversaobanco
        End Get
        Set(ByVal Value As String)
            mversaobanco = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this True does not make the cnpj or cpf setters validate anything. They still store
    ''' whatever text they receive.
    ''' </summary>
    Public Property validarcpfcnpj() As Boolean
        Get
            Return mvalidarcpfcnpj
        End Get
        Set(ByVal Value As Boolean)
            mvalidarcpfcnpj = Value
        End Set
    End Property

    ''' <summary>
    ''' A Decimal with no bounds. Zero or negative factors are accepted.
    ''' </summary>
    Public Property fatorsegurancaestoque() As Decimal
        Get
            Return mfatorsegurancaestoque
        End Get
        Set(ByVal Value As Decimal)
            mfatorsegurancaestoque = Value
        End Set
    End Property

    ''' <summary>
    ''' No minimum is enforced, so 0 or a negative count is stored as given.
    ''' </summary>
    Public Property qtdmaximaparcelas() As Integer
        Get
            Return mqtdmaximaparcelas
        End Get
        Set(ByVal Value As Integer)
            mqtdmaximaparcelas = Value
        End Set
    End Property

    ''' <summary>
    ''' A path returned exactly as stored, with no trailing separator added.
    ''' </summary>
    Public Property pathrelatorios() As String
        Get
            Return mpathrelatorios
        End Get
        Set(ByVal Value As String)
            mpathrelatorios = Value
        End Set
    End Property

    Public Property pathimagens() As String
        Get
            Return mpathimagens
        End Get
        Set(ByVal Value As String)
            mpathimagens = Value
        End Set
    End Property

    ''' <summary>
    ''' A report name held as text. It is not checked against pathrelatorios or the file system.
    ''' </summary>
    Public Property rptos() As String
        Get
            Return mrptos
        End Get
        Set(ByVal Value As String)
            mrptos = Value
        End Set
    End Property

    Public Property rptorcservicos() As String
        Get
            Return mrptorcservicos
        End Get
        Set(ByVal Value As String)
            mrptorcservicos = Value
        End Set
    End Property

    Public Property rptorcvendas() As String
        Get
            Return mrptorcvendas
        End Get
        Set(ByVal Value As String)
            mrptorcvendas = Value
        End Set
    End Property

    Public Property rptcompvendas() As String
        Get
            Return mrptcompvendas
        End Get
        Set(ByVal Value As String)
            mrptcompvendas = Value
        End Set
    End Property

    Public Property rptnfservicos() As String
        Get
            Return mrptnfservicos
        End Get
        Set(ByVal Value As String)
            mrptnfservicos = Value
        End Set
    End Property

    Public Property rptnfm1() As String
        Get
            Return mrptnfm1
        End Get
        Set(ByVal Value As String)
            mrptnfm1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Free text, returned as stored, including any line breaks.
    ''' </summary>
    Public Property msgrptos() As String
        Get
            Return mmsgrptos
        End Get
        Set(ByVal Value As String)
            mmsgrptos = Value
        End Set
    End Property

    Public Property msginfoadicionais() As String
        Get
            Return mmsginfoadicionais
        End Get
        Set(ByVal Value As String)
            mmsginfoadicionais = Value
        End Set
    End Property

    Public Property msgrptorcservicos() As String
        Get
            Return mmsgrptorcservicos
        End Get
        Set(ByVal Value As String)
            mmsgrptorcservicos = Value
        End Set
    End Property

    Public Property msgtermoresp() As String
        Get
            Return mmsgtermoresp
        End Get
        Set(ByVal Value As String)
            mmsgtermoresp = Value
        End Set
    End Property

    Public Property msgrptorcvendas() As String
        Get
            Return mmsgrptorcvendas
        End Get
        Set(ByVal Value As String)
            mmsgrptorcvendas = Value
        End Set
    End Property

    Public Property msgrptcompvendas() As String
        Get
            Return mmsgrptcompvendas
        End Get
        Set(ByVal Value As String)
            mmsgrptcompvendas = Value
        End Set
    End Property

    Public Property msgrptcompentrega() As String
        Get
            Return mmsgrptcompentrega
        End Get
        Set(ByVal Value As String)
            mmsgrptcompentrega = Value
        End Set
    End Property

    Public Property msggarantia() As String
        Get
            Return mmsggarantia
        End Get
        Set(ByVal Value As String)
            mmsggarantia = Value
        End Set
    End Property

    ''' <summary>
    ''' Message text for one purpose, kept separate from emailcobranca and emailandamento.
    ''' </summary>
    Public Property emailorcamento() As String
        Get
            Return memailorcamento
        End Get
        Set(ByVal Value As String)
            memailorcamento = Value
        End Set
    End Property

    Public Property emailcobranca() As String
        Get
            Return memailcobranca
        End Get
        Set(ByVal Value As String)
            memailcobranca = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from emailorcamento. Updating the e-mail text leaves this sms text unchanged.
    ''' </summary>
    Public Property smsorcamento() As String
        Get
            Return msmsorcamento
        End Get
        Set(ByVal Value As String)
            msmsorcamento = Value
        End Set
    End Property

    Public Property smscobranca() As String
        Get
            Return msmscobranca
        End Get
        Set(ByVal Value As String)
            msmscobranca = Value
        End Set
    End Property

    ''' <summary>
    ''' The property name keeps the field's spelling exactly, so callers must use msgcumpomfiscal as
    ''' written.
    ''' </summary>
    Public Property msgcumpomfiscal() As String
        Get
            Return mmsgcumpomfiscal
        End Get
        Set(ByVal Value As String)
            mmsgcumpomfiscal = Value
        End Set
    End Property

    Public Property emailandamento() As String
        Get
            Return memailandamento
        End Get
        Set(ByVal Value As String)
            memailandamento = Value
        End Set
    End Property

    ''' <summary>
    ''' Profile values are stored as given. The class does not check whether they are handles or
    ''' full addresses.
    ''' </summary>
    Public Property perfilfacebook() As String
        Get
            Return mperfilfacebook
        End Get
        Set(ByVal Value As String)
            mperfilfacebook = Value
        End Set
    End Property

    Public Property perfiltwitter() As String
        Get
            Return mperfiltwitter
        End Get
        Set(ByVal Value As String)
            mperfiltwitter = Value
        End Set
    End Property

    Public Property perfillinkedin() As String
        Get
            Return mperfillinkedin
        End Get
        Set(ByVal Value As String)
            mperfillinkedin = Value
        End Set
    End Property

    Public Property perfilinstagram() As String
        Get
            Return mperfilinstagram
        End Get
        Set(ByVal Value As String)
            mperfilinstagram = Value
        End Set
    End Property

    Public Property canalyoutube() As String
        Get
            Return mcanalyoutube
        End Get
        Set(ByVal Value As String)
            mcanalyoutube = Value
        End Set
    End Property

    ''' <summary>
    ''' A whole number with no bounds check. A negative value is accepted and returned unchanged.
    ''' </summary>
    Public Property prazovalidadeorcamento() As Integer
        Get
            Return mprazovalidadeorcamento
        End Get
        Set(ByVal Value As Integer)
            mprazovalidadeorcamento = Value
        End Set
    End Property

    Public Property prazopromessa() As Integer
        Get
            Return mprazopromessa
        End Get
        Set(ByVal Value As Integer)
            mprazopromessa = Value
        End Set
    End Property

    ''' <summary>
    ''' A numeric code with no existence check. 0 is what an unset instance reports.
    ''' </summary>
    Public Property codcondicaopgpadrao() As Integer
        Get
            Return mcodcondicaopgpadrao
        End Get
        Set(ByVal Value As Integer)
            mcodcondicaopgpadrao = Value
        End Set
    End Property

    Public Property codcondicaopgtoavista() As Integer
        Get
            Return mcodcondicaopgtoavista
        End Get
        Set(ByVal Value As Integer)
            mcodcondicaopgtoavista = Value
        End Set
    End Property

    ''' <summary>
    ''' Only an Integer code. The class holds no client object or lookup.
    ''' </summary>
    Public Property codclienteconsumidor() As Integer
        Get
            Return mcodclienteconsumidor
        End Get
        Set(ByVal Value As Integer)
            mcodclienteconsumidor = Value
        End Set
    End Property

    Public Property codcontabilvendaavista() As Integer
        Get
            Return mcodcontabilvendaavista
        End Get
        Set(ByVal Value As Integer)
            mcodcontabilvendaavista = Value
        End Set
    End Property

    Public Property codcontabilcomissaoos() As Integer
        Get
            Return mcodcontabilcomissaoos
        End Get
        Set(ByVal Value As Integer)
            mcodcontabilcomissaoos = Value
        End Set
    End Property

    Public Property codcontabilcomissaovenda() As Integer
        Get
            Return mcodcontabilcomissaovenda
        End Get
        Set(ByVal Value As Integer)
            mcodcontabilcomissaovenda = Value
        End Set
    End Property

    Public Property codcontabilvales() As Integer
        Get
            Return mcodcontabilvales
        End Get
        Set(ByVal Value As Integer)
            mcodcontabilvales = Value
        End Set
    End Property

    Public Property codcontabilcompensacaovale() As Integer
        Get
            Return mcodcontabilcompensacaovale
        End Get
        Set(ByVal Value As Integer)
            mcodcontabilcompensacaovale = Value
        End Set
    End Property

    ''' <summary>
    ''' The doubled "cod" in the name matches the backing field, and callers must use it as written.
    ''' </summary>
    Public Property codcodformapgdinheiro() As Integer
        Get
            Return mcodcodformapgdinheiro
        End Get
        Set(ByVal Value As Integer)
            mcodcodformapgdinheiro = Value
        End Set
    End Property

    Public Property codcodformapgcheque() As Integer
        Get
            Return mcodcodformapgcheque
        End Get
        Set(ByVal Value As Integer)
            mcodcodformapgcheque = Value
        End Set
    End Property

    ''' <summary>
    ''' A Decimal, independent of multapadrao. Setting one does not change the other.
    ''' </summary>
    Public Property jurospadrao() As Decimal
        Get
            Return mjurospadrao
        End Get
        Set(ByVal Value As Decimal)
            mjurospadrao = Value
        End Set
    End Property

    Public Property multapadrao() As Decimal
        Get
            Return mmultapadrao
        End Get
        Set(ByVal Value As Decimal)
            mmultapadrao = Value
        End Set
    End Property

    ''' <summary>
    ''' A Boolean that defaults to False, with no side effects when set.
    ''' </summary>
    Public Property fecharvendaaposorcamento() As Boolean
        Get
            Return mfecharvendaaposorcamento
        End Get
        Set(ByVal Value As Boolean)
            mfecharvendaaposorcamento = Value
        End Set
    End Property

    Public Property mostrartextomenuprin() As Boolean
        Get
            Return mmostrartextomenuprin
        End Get
        Set(ByVal Value As Boolean)
            mmostrartextomenuprin = Value
        End Set
    End Property

    ''' <summary>
    ''' This property and senhatwitter are separate Strings, and neither is derived from
    ''' perfiltwitter.
    ''' </summary>
    Public Property usuariotwitter() As String
        Get
            Return musuariotwitter
        End Get
        Set(ByVal Value As String)
            musuariotwitter = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns exactly the text stored by the setter. This class applies no masking or
    ''' transformation.
    ''' </summary>
    Public Property senhatwitter() As String
        Get
            Return msenhatwitter
        End Get
        Set(ByVal Value As String)
            msenhatwitter = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer count of days, default 0, accepting any Int32 value.
    ''' </summary>
    Public Property garantiaservicosdias() As Integer
        Get
            Return mgarantiaservicosdias
        End Get
        Set(ByVal Value As Integer)
            mgarantiaservicosdias = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of diaspgtocomissao. Switching this flag does not modify that count.
    ''' </summary>
    Public Property pagamentocomissaomensal() As Boolean
        Get
            Return mpagamentocomissaomensal
        End Get
        Set(ByVal Value As Boolean)
            mpagamentocomissaomensal = Value
        End Set
    End Property

    Public Property celularempresa() As String
        Get
            Return mcelularempresa
        End Get
        Set(ByVal Value As String)
            mcelularempresa = Value
        End Set
    End Property

    ''' <summary>
    ''' A separate String from celularempresa. A number written there is not copied here.
    ''' </summary>
    Public Property celularempresasms() As String
        Get
            Return mcelularempresasms
        End Get
        Set(ByVal Value As String)
            mcelularempresasms = Value
        End Set
    End Property

    Public Property diaspgtocomissao() As Integer
        Get
            Return mdiaspgtocomissao
        End Get
        Set(ByVal Value As Integer)
            mdiaspgtocomissao = Value
        End Set
    End Property

    ''' <summary>
    ''' A flag only, with no link to enviarsms or the sms credential properties.
    ''' </summary>
    Public Property copiasms() As Boolean
        Get
            Return mcopiasms
        End Get
        Set(ByVal Value As Boolean)
            mcopiasms = Value
        End Set
    End Property

    Public Property codtecnicopadrao() As Integer
        Get
            Return mcodtecnicopadrao
        End Get
        Set(ByVal Value As Integer)
            mcodtecnicopadrao = Value
        End Set
    End Property

    Public Property perfil() As Integer
        Get
            Return mperfil
        End Get
        Set(ByVal Value As Integer)
            mperfil = Value
        End Set
    End Property

    ''' <summary>
    ''' This server value and portasmtp are stored separately. Neither is parsed or combined here.
    ''' </summary>
    Public Property smtpserver() As String
        Get
            Return msmtpserver
        End Get
        Set(ByVal Value As String)
            msmtpserver = Value
        End Set
    End Property

    ''' <summary>
    ''' Unset, this returns DateTime.MinValue. Any comparison such as validade &lt; DateTime.Now is
    ''' therefore True on a fresh instance.
    ''' </summary>
    Public Property validade() As DateTime
        Get
            Return mvalidade
        End Get
        Set(ByVal Value As DateTime)
            mvalidade = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as text. A caller that needs a number must parse it, and the setter accepts
    ''' non-numeric text.
    ''' </summary>
    Public Property portasmtp() As String
        Get
            Return mportasmtp
        End Get
        Set(ByVal Value As String)
            mportasmtp = Value
        End Set
    End Property

    ''' <summary>
    ''' One of several e-mail Strings in this class. Each has its own property, and none is copied
    ''' to another.
    ''' </summary>
    Public Property email() As String
        Get
            Return memail
        End Get
        Set(ByVal Value As String)
            memail = Value
        End Set
    End Property

    Public Property usuarioemail() As String
        Get
            Return musuarioemail
        End Get
        Set(ByVal Value As String)
            musuarioemail = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored text unchanged. The class does not encode or transform it.
    ''' </summary>
    Public Property senhaemail() As String
        Get
            Return msenhaemail
        End Get
        Set(ByVal Value As String)
            msenhaemail = Value
        End Set
    End Property

    Public Property nomeusuarioemail() As String
        Get
            Return mnomeusuarioemail
        End Get
        Set(ByVal Value As String)
            mnomeusuarioemail = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored and returned verbatim, with no format check.
    ''' </summary>
    Public Property chaveproduto() As String
        Get
            Return mchaveproduto
        End Get
        Set(ByVal Value As String)
            mchaveproduto = Value
        End Set
    End Property

    ''' <summary>
    ''' A single String for a temporary photo value, held as given.
    ''' </summary>
    Public Property tmpfoto01() As String
        Get
            Return mtmpfoto01
        End Get
        Set(ByVal Value As String)
            mtmpfoto01 = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer codes like this one and the next two hold no reference to any other object. They are
    ''' plain numbers.
    ''' </summary>
    Public Property codcontabilprestacaoservicos() As Integer
        Get
            Return mcodcontabilprestacaoservicos
        End Get
        Set(ByVal Value As Integer)
            mcodcontabilprestacaoservicos = Value
        End Set
    End Property

    Public Property codcontabilaquisicaoprodutos() As Integer
        Get
            Return mcodcontabilaquisicaoprodutos
        End Get
        Set(ByVal Value As Integer)
            mcodcontabilaquisicaoprodutos = Value
        End Set
    End Property

    Public Property codcontabilfretes() As Integer
        Get
            Return mcodcontabilfretes
        End Get
        Set(ByVal Value As Integer)
            mcodcontabilfretes = Value
        End Set
    End Property


    ''' <summary>
    ''' Colour values are kept as text. The class performs no conversion to a colour type.
    ''' </summary>
    Public Property corfundoformularios() As String
        Get
            Return mcorfundoformularios
        End Get
        Set(ByVal Value As String)
            mcorfundoformularios = Value
        End Set
    End Property


    Public Property corfundoformulariopesquisa() As String
        Get
            Return mcorfundoformulariopesquisa
        End Get
        Set(ByVal Value As String)
            mcorfundoformulariopesquisa = Value
        End Set
    End Property


    ''' <summary>
    ''' This property and corpadraocampo are independent. Setting one does not set the other.
    ''' </summary>
    Public Property cordestaquecampo() As String
        Get
            Return mcordestaquecampo
        End Get
        Set(ByVal Value As String)
            mcordestaquecampo = Value
        End Set
    End Property

    Public Property corpadraocampo() As String
        Get
            Return mcorpadraocampo
        End Get
        Set(ByVal Value As String)
            mcorpadraocampo = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer pass-through with default 0.
    ''' </summary>
    Public Property qtdws() As Integer
        Get
            Return mqtdws
        End Get
        Set(ByVal Value As Integer)
            mqtdws = Value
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


    ''' <summary>
    ''' An Integer code, default 0, with no existence check.
    ''' </summary>
    Public Property iddefeito() As Integer
        Get
            Return middefeito
        End Get
        Set(ByVal Value As Integer)
            middefeito = Value
        End Set
    End Property


    ''' <summary>
    ''' An Integer, default 0, independent of idparametro.
    ''' </summary>
    Public Property idempresaweb() As Integer
        Get
            Return midempresaweb
        End Get
        Set(ByVal Value As Integer)
            midempresaweb = Value
        End Set
    End Property


    Public Property inscmunicipalst() As String
        Get
            Return minscmunicipalst
        End Get
        Set(ByVal Value As String)
            minscmunicipalst = Value
        End Set
    End Property

    ''' <summary>
    ''' A version kept as text, so comparisons are textual, not numeric.
    ''' </summary>
    Public Property versaonfe() As String
        Get
            Return mversaonfe
        End Get
        Set(ByVal Value As String)
            mversaonfe = Value
        End Set
    End Property


    ''' <summary>
    ''' A Decimal rate with default 0D and no bounds.
    ''' </summary>
    Public Property aliqicms() As Decimal
        Get
            Return maliqicms
        End Get
        Set(ByVal Value As Decimal)
            maliqicms = Value
        End Set
    End Property


    Public Property aliqipi() As Decimal
        Get
            Return maliqipi
        End Get
        Set(ByVal Value As Decimal)
            maliqipi = Value
        End Set
    End Property


    ''' <summary>
    ''' Independent of taxademarcacaopadrao. Setting this to 30 leaves that property unchanged.
    ''' </summary>
    Public Property margemdelucropadrao() As Decimal
        Get 
            Return mmargemdelucropadrao
        End Get
        Set(ByVal Value As Decimal)
            mmargemdelucropadrao = Value
        End Set
    End Property


    ''' <summary>
    ''' A Decimal, so fractional margins such as 2.5 are held exactly.
    ''' </summary>
    Public Property margemesquerdacupom() As Decimal
        Get
            Return mmargemesquerdacupom
        End Get
        Set(ByVal Value As Decimal)
            mmargemesquerdacupom = Value
        End Set
    End Property


    ''' <summary>
    ''' No bounds are enforced. A negative limit is stored as given.
    ''' </summary>
    Public Property limitecreditocliente() As Decimal
        Get
            Return mlimitecreditocliente
        End Get
        Set(ByVal Value As Decimal)
            mlimitecreditocliente = Value
        End Set
    End Property


    Public Property taxademarcacaopadrao() As Decimal
        Get
            Return mtaxademarcacaopadrao
        End Get
        Set(ByVal Value As Decimal)
            mtaxademarcacaopadrao = Value
        End Set
    End Property


    ''' <summary>
    ''' Fractional values such as 0.5 are stored exactly, because the type is Decimal.
    ''' </summary>
    Public Property intervalosms() As Decimal
        Get
            Return mintervalosms
        End Get
        Set(ByVal Value As Decimal)
            mintervalosms = Value
        End Set
    End Property


    ''' <summary>
    ''' An Integer with no enumeration. Any Int32 value is returned as stored.
    ''' </summary>
    Public Property ambientenfe() As Integer
        Get
            Return mambientenfe
        End Get
        Set(ByVal Value As Integer)
            mambientenfe = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer size with default 0. Negative values pass through unchanged.
    ''' </summary>
    Public Property tammaximagens() As Integer
        Get
            Return mtammaximagens
        End Get
        Set(ByVal Value As Integer)
            mtammaximagens = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer, not a Boolean like the other mostrar* properties, so values beyond 0 and 1 are
    ''' kept.
    ''' </summary>
    Public Property mostrarcod() As Integer
        Get
            Return mmostrarcod
        End Get
        Set(ByVal Value As Integer)
            mmostrarcod = Value
        End Set
    End Property

    ''' <summary>
    ''' Text preserves leading zeros: "001" stays "001" here.
    ''' </summary>
    Public Property serienfe() As String
        Get
            Return mserienfe
        End Get
        Set(ByVal Value As String)
            mserienfe = Value
        End Set
    End Property



    ''' <summary>
    ''' An Integer selector, default 0, with no restriction on its values.
    ''' </summary>
    Public Property metodoenviosms() As Integer
        Get
            Return mmetodoenviosms
        End Get
        Set(ByVal Value As Integer)
            mmetodoenviosms = Value
        End Set
    End Property


    ''' <summary>
    ''' The first of three parallel slots. Slots 2 and 3 are separate properties, with no indexer to
    ''' reach them by number.
    ''' </summary>
    Public Property chavesms1() As String
        Get
            Return mchavesms1
        End Get
        Set(ByVal Value As String)
            mchavesms1 = Value
        End Set
    End Property

    Public Property chavesms2() As String
        Get
            Return mchavesms2
        End Get
        Set(ByVal Value As String)
            mchavesms2 = Value
        End Set
    End Property

    Public Property chavesms3() As String
        Get
            Return mchavesms3
        End Get
        Set(ByVal Value As String)
            mchavesms3 = Value
        End Set
    End Property


    ''' <summary>
    ''' Pairs by number with chavesms1 and senhausuariosms1, but no code here keeps those three in
    ''' step.
    ''' </summary>
    Public Property usuariosms1() As String
        Get
            Return musuariosms1
        End Get
        Set(ByVal Value As String)
            musuariosms1 = Value
        End Set
    End Property

    Public Property usuariosms2() As String
        Get
            Return musuariosms2
        End Get
        Set(ByVal Value As String)
            musuariosms2 = Value
        End Set
    End Property

    Public Property usuariosms3() As String
        Get
            Return musuariosms3
        End Get
        Set(ByVal Value As String)
            musuariosms3 = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored text unchanged, like the other credential properties in this class.
    ''' </summary>
    Public Property senhausuariosms1() As String
        Get
            Return msenhausuariosms1
        End Get
        Set(ByVal Value As String)
            msenhausuariosms1 = Value
        End Set
    End Property

    Public Property senhausuariosms2() As String
        Get
            Return msenhausuariosms2
        End Get
        Set(ByVal Value As String)
            msenhausuariosms2 = Value
        End Set
    End Property

    Public Property senhausuariosms3() As String
        Get
            Return msenhausuariosms3
        End Get
        Set(ByVal Value As String)
            msenhausuariosms3 = Value
        End Set
    End Property


    ''' <summary>
    ''' The first of six independent label Strings, each Nothing until assigned.
    ''' </summary>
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

    ''' <summary>
    ''' Free text returned as stored.
    ''' </summary>
    Public Property msgcabecalho() As String
        Get
            Return mmsgcabecalho
        End Get
        Set(ByVal Value As String)
            mmsgcabecalho = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text so leading zeros survive. It is independent of serienfe.
    ''' </summary>
    Public Property serienfescan() As String
        Get
            Return mserienfescan
        End Get
        Set(ByVal Value As String)
            mserienfescan = Value
        End Set
    End Property

    ''' <summary>
    ''' A Boolean stored and returned unchanged, with no side effects.
    ''' </summary>
    Public Property anexarxml() As Boolean
        Get
            Return manexarxml
        End Get
        Set(ByVal Value As Boolean)
            manexarxml = Value
        End Set
    End Property

    Public Property preencherhorario() As Boolean
        Get
            Return mpreencherhorario
        End Get
        Set(ByVal Value As Boolean)
            mpreencherhorario = Value
        End Set
    End Property

    Public Property formflat() As Boolean
        Get
            Return mformflat
        End Get
        Set(ByVal Value As Boolean)
            mformflat = Value
        End Set
    End Property

    ''' <summary>
    ''' A String of any length, with no trimming.
    ''' </summary>
    Public Property infcplpadrao() As String
        Get
            Return minfcplpadrao
        End Get
        Set(ByVal Value As String)
            minfcplpadrao = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of enviaremailandamento and copiasms. Each flag is set separately.
    ''' </summary>
    Public Property enviarsms() As Boolean
        Get
            Return menviarsms
        End Get
        Set(ByVal Value As Boolean)
            menviarsms = Value
        End Set
    End Property

    Public Property enviaremailandamento() As Boolean
        Get
            Return menviaremailandamento
        End Get
        Set(ByVal Value As Boolean)
            menviaremailandamento = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of permitiraltcondpgtoos, so sales and the other case can be configured
    ''' differently.
    ''' </summary>
    Public Property permitiraltcondpgtovendas() As Boolean
        Get
            Return mpermitiraltcondpgtovendas
        End Get
        Set(ByVal Value As Boolean)
            mpermitiraltcondpgtovendas = Value
        End Set
    End Property
    Public Property permitiraltcondpgtoos() As Boolean
        Get
            Return mpermitiraltcondpgtoos
        End Get
        Set(ByVal Value As Boolean)
            mpermitiraltcondpgtoos = Value
        End Set
    End Property

    ''' <summary>
    ''' A flag with default False and no coupling to the other properties.
    ''' </summary>
    Public Property emitirospreenchida() As Boolean
        Get
            Return memitirospreenchida
        End Get
        Set(ByVal Value As Boolean)
            memitirospreenchida = Value
        End Set
    End Property

    ''' <summary>
    ''' This property and inibiradorcprodutos are separate flags.
    ''' </summary>
    Public Property inibiradorcservicos() As Boolean
        Get
            Return minibiradorcservicos
        End Get
        Set(ByVal Value As Boolean)
            minibiradorcservicos = Value
        End Set
    End Property

    Public Property inibiradorcprodutos() As Boolean
        Get
            Return minibiradorcprodutos
        End Get
        Set(ByVal Value As Boolean)
            minibiradorcprodutos = Value
        End Set
    End Property

    ''' <summary>
    ''' Contract text held as one String and returned exactly as stored, with no length limit.
    ''' </summary>
    Public Property contrato() As String
        Get
            Return mcontrato
        End Get
        Set(ByVal Value As String)
            mcontrato = Value
        End Set
    End Property
End Class
