Imports System.Text


''' <summary>
''' Holds one row of the supplier table. Each column has a private field behind a public property.
''' buscar and BuscarPorCampo copy a row from the database into the fields. gravar, editar and
''' excluir build insert, update and delete SQL from the fields. The pesquisar functions return
''' DataSets directly to the caller and leave the fields alone.
''' </summary>
Public Class clnFornecedores

    ''' <summary>
    ''' Key of the supplier. buscar, editar and excluir use it in their where clauses. gravar
    ''' inserts it only when vGerarCodigo is set. It must be assigned before any of those calls.
    ''' </summary>
    Private mcodfornecedor As Integer
    ''' <summary>
    ''' Only the first character of this value reaches the database. gravar also turns a non-numeric
    ''' first character into "1", while editar writes the first character as it is.
    ''' </summary>
    Private mnaturezajuridica As String
    Private mcnpj As String
    Private mcpf As String
    Private minscricaoestadual As String
    Private minscricaomunicipal As String
    Private mnomerazao As String
    Private mnomefantasia As String
    ''' <summary>
    ''' When concatenated into SQL, VB converts this Boolean to the text True or False, and that
    ''' text is written unquoted.
    ''' </summary>
    Private mtransportadora As Boolean
    Private mcep As String
    Private mlogradouro As String
    Private mbairro As String
    Private mnumero As String
    Private mcomplemento As String
    Private muf As String
    Private mcidade As String
    Private mcaixapostal As String
    Private mtelefonegeral As String
    Private mtelefonefax As String
    Private mtelefonecelular As String
    Private mprazomedioentrega As Integer
    ''' <summary>
    ''' This decimal and the two below are turned into text with ToString, which follows the current
    ''' culture. editar and gravar then swap a comma for a point before building the SQL.
    ''' </summary>
    Private mcomissaomediaconsig As Decimal
    Private mmultamediaatraso As Decimal
    Private mjurosmedioatraso As Decimal
    Private mcodramoatuacao As Integer
    Private mcodtransportadorapref As Integer
    Private menderecoweb As String
    ''' <summary>
    ''' Only buscar builds this value, by joining the address parts. Neither editar nor gravar
    ''' writes it, so it exists only in memory.
    ''' </summary>
    Private menderecocompleto As String
    Private memailgeral As String
    Private mobservacoes As String
    Private mstatus As String
    Private mmotivobloqueio As String
    ''' <summary>
    ''' The date fields below keep their previous value when the matching column is null on load. An
    ''' unset Date is the VB default of 1/1/0001. They are always passed to FormatoDataSql on write,
    ''' whether or not a value was loaded.
    ''' </summary>
    Private mdatabloqueio As Date
    Private mdataatucadastral As Date
    Private musuarioinclusao As Integer
    Private mdatainclusao As Date
    Private musuarioultimaalteracao As Integer
    Private mdataultimaalteracao As Date
    Private msuframa As String
    Private mcodcondicoespgto As Integer
    Private mcodmunibge As String

    ''' <summary>
    ''' Row count from the last buscar or BuscarPorCampo call. Callers read it through numregistros
    ''' to tell whether a supplier was found; 0 means no match.
    ''' </summary>
    Private mNumRegistros As Double

    ''' <summary>
    ''' Exposes the stored count as Integer, so the Double field is converted on each get and set.
    ''' </summary>
    Public Property numregistros() As Integer
        Get
            Return mNumRegistros
        End Get
        Set(value As Integer)
            mNumRegistros = value
        End Set
    End Property
    Public Property codmunibge() As String
        Get
            Return mcodmunibge
        End Get
        Set(ByVal Value As String)
            mcodmunibge = Value
        End Set
    End Property
    Public Property suframa() As String
        Get
            Return msuframa
        End Get
        Set(ByVal Value As String)
            msuframa = Value
        End Set
    End Property
    Public Property codfornecedor() As Integer
        Get
            Return mcodfornecedor
        End Get
        Set(ByVal Value As Integer)
            mcodfornecedor = Value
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

    Public Property cnpj() As String
        Get
            Return mcnpj
        End Get
        Set(ByVal Value As String)
            mcnpj = Value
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

    Public Property inscricaoestadual() As String
        Get
            Return minscricaoestadual
        End Get
        Set(ByVal Value As String)
            minscricaoestadual = Value
        End Set
    End Property

    Public Property inscricaomunicipal() As String
        Get
            Return minscricaomunicipal
        End Get
        Set(ByVal Value As String)
            minscricaomunicipal = Value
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

    Public Property cep() As String
        Get
            Return mcep
        End Get
        Set(ByVal Value As String)
            mcep = Value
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

    Public Property bairro() As String
        Get
            Return mbairro
        End Get
        Set(ByVal Value As String)
            mbairro = Value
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

    Public Property complemento() As String
        Get
            Return mcomplemento
        End Get
        Set(ByVal Value As String)
            mcomplemento = Value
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

    Public Property cidade() As String
        Get
            Return mcidade
        End Get
        Set(ByVal Value As String)
            mcidade = Value
        End Set
    End Property

    Public Property caixapostal() As String
        Get
            Return mcaixapostal
        End Get
        Set(ByVal Value As String)
            mcaixapostal = Value
        End Set
    End Property

    Public Property telefonegeral() As String
        Get
            Return mtelefonegeral
        End Get
        Set(ByVal Value As String)
            mtelefonegeral = Value
        End Set
    End Property

    Public Property telefonefax() As String
        Get
            Return mtelefonefax
        End Get
        Set(ByVal Value As String)
            mtelefonefax = Value
        End Set
    End Property

    Public Property telefonecelular() As String
        Get
            Return mtelefonecelular
        End Get
        Set(ByVal Value As String)
            mtelefonecelular = Value
        End Set
    End Property

    Public Property prazomedioentrega() As Integer
        Get
            Return mprazomedioentrega
        End Get
        Set(ByVal Value As Integer)
            mprazomedioentrega = Value
        End Set
    End Property

    Public Property comissaomediaconsig() As Decimal
        Get
            Return mcomissaomediaconsig
        End Get
        Set(ByVal Value As Decimal)
            mcomissaomediaconsig = Value
        End Set
    End Property

    Public Property multamediaatraso() As Decimal
        Get
            Return mmultamediaatraso
        End Get
        Set(ByVal Value As Decimal)
            mmultamediaatraso = Value
        End Set
    End Property

    Public Property jurosmedioatraso() As Decimal
        Get
            Return mjurosmedioatraso
        End Get
        Set(ByVal Value As Decimal)
            mjurosmedioatraso = Value
        End Set
    End Property

    Public Property codramoatuacao() As Integer
        Get
            Return mcodramoatuacao
        End Get
        Set(ByVal Value As Integer)
            mcodramoatuacao = Value
        End Set
    End Property

    Public Property codtransportadorapref() As Integer
        Get
            Return mcodtransportadorapref
        End Get
        Set(ByVal Value As Integer)
            mcodtransportadorapref = Value
        End Set
    End Property

    Public Property enderecoweb() As String
        Get
            Return menderecoweb
        End Get
        Set(ByVal Value As String)
            menderecoweb = Value
        End Set
    End Property

    Public Property enderecocompleto() As String
        Get
            Return menderecocompleto
        End Get
        Set(ByVal Value As String)
            menderecocompleto = Value
        End Set
    End Property

    Public Property emailgeral() As String
        Get
            Return memailgeral
        End Get
        Set(ByVal Value As String)
            memailgeral = Value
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

    Public Property status() As String
        Get
            Return mstatus
        End Get
        Set(ByVal Value As String)
            mstatus = Value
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

    Public Property databloqueio() As Date
        Get
            Return mdatabloqueio
        End Get
        Set(ByVal Value As Date)
            mdatabloqueio = Value
        End Set
    End Property

    Public Property dataatucadastral() As Date
        Get
            Return mdataatucadastral
        End Get
        Set(ByVal Value As Date)
            mdataatucadastral = Value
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

    Public Property datainclusao() As Date
        Get
            Return mdatainclusao
        End Get
        Set(ByVal Value As Date)
            mdatainclusao = Value
        End Set
    End Property

    Public Property transportadora() As Boolean
        Get
            Return mtransportadora
        End Get
        Set(ByVal Value As Boolean)
            mtransportadora = Value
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

    Public Property dataultimaalteracao() As Date
        Get
            Return mdataultimaalteracao
        End Get
        Set(ByVal Value As Date)
            mdataultimaalteracao = Value
        End Set
    End Property

    Public Property codcondicoespgto() As Integer
        Get
            Return mcodcondicoespgto
        End Get
        Set(ByVal Value As Integer)
            mcodcondicoespgto = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the supplier whose key is already in mcodfornecedor into the properties. Columns that
    ''' are null leave the matching property with its previous value, except the address parts,
    ''' which are reset first. If no row matches, only numregistros changes, to 0.
    ''' </summary>
    Public Sub buscar()
        ' The key is concatenated directly as an Integer, so the statement always compares a
        ' number with no quotes.
        Dim ComandoSQL = "select * from " & vNomeEsquema & "tbfornecedores where codfornecedor=" & mcodfornecedor & ""
        Dim dtsPesquisa As DataSet
        Dim objDados As New clsDados
        dtsPesquisa = objDados.RetornarDataSet(ComandoSQL)
        ' The count is set before the row check, so a caller can test numregistros for 0 right
        ' after the call to detect a missing supplier.
        Me.numregistros = dtsPesquisa.Tables(0).Rows.Count
        If dtsPesquisa.Tables(0).Rows.Count > 0 Then
            'mostra os dados para serem alterados
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("codfornecedor")) Then Me.codfornecedor = dtsPesquisa.Tables(0).Rows(0).Item("codfornecedor")
            ' Each column is checked with IsDBNull before it is assigned. Assigning DBNull to a
            ' String or numeric property would fail the implicit conversion.
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("naturezajuridica")) Then Me.naturezajuridica = dtsPesquisa.Tables(0).Rows(0).Item("naturezajuridica")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("cnpj")) Then Me.cnpj = dtsPesquisa.Tables(0).Rows(0).Item("cnpj")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("cpf")) Then Me.cpf = dtsPesquisa.Tables(0).Rows(0).Item("cpf")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("inscricaoestadual")) Then Me.inscricaoestadual = dtsPesquisa.Tables(0).Rows(0).Item("inscricaoestadual")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("inscricaomunicipal")) Then Me.inscricaomunicipal = dtsPesquisa.Tables(0).Rows(0).Item("inscricaomunicipal")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("nomerazao")) Then Me.nomerazao = dtsPesquisa.Tables(0).Rows(0).Item("nomerazao")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("nomefantasia")) Then Me.nomefantasia = dtsPesquisa.Tables(0).Rows(0).Item("nomefantasia")

            ' The five address parts are cleared first so the Trim calls in the enderecocompleto
            ' line never run on Nothing, and no values from an earlier load remain when a column
            ' is null.
            Me.cep = ""
            Me.logradouro = ""
            Me.bairro = ""
            Me.numero = ""
            Me.complemento = ""
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("cep")) Then Me.cep = dtsPesquisa.Tables(0).Rows(0).Item("cep")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("logradouro")) Then Me.logradouro = dtsPesquisa.Tables(0).Rows(0).Item("logradouro")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("bairro")) Then Me.bairro = dtsPesquisa.Tables(0).Rows(0).Item("bairro")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("numero")) Then Me.numero = dtsPesquisa.Tables(0).Rows(0).Item("numero")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("complemento")) Then Me.complemento = dtsPesquisa.Tables(0).Rows(0).Item("complemento")
            ' Example: logradouro "Rua A", numero "10", bairro "Centro" and an empty complemento
            ' give "Rua A, 10 Centro " with a trailing space, because the separators are always
            ' added even when a part is empty.
            Me.enderecocompleto = Me.logradouro.Trim & ", " & Me.numero.Trim & " " & Me.bairro.Trim & " " & Me.complemento.Trim


            ' From here on, fields are not reset before reading. A null column keeps whatever
            ' value the object already held, for example from an earlier buscar on another
            ' supplier.
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("uf")) Then Me.uf = dtsPesquisa.Tables(0).Rows(0).Item("uf")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("cidade")) Then Me.cidade = dtsPesquisa.Tables(0).Rows(0).Item("cidade")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("caixapostal")) Then Me.caixapostal = dtsPesquisa.Tables(0).Rows(0).Item("caixapostal")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("telefonegeral")) Then Me.telefonegeral = dtsPesquisa.Tables(0).Rows(0).Item("telefonegeral")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("telefonefax")) Then Me.telefonefax = dtsPesquisa.Tables(0).Rows(0).Item("telefonefax")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("telefonecelular")) Then Me.telefonecelular = dtsPesquisa.Tables(0).Rows(0).Item("telefonecelular")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("prazomedioentrega")) Then Me.prazomedioentrega = dtsPesquisa.Tables(0).Rows(0).Item("prazomedioentrega")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("comissaomediaconsig")) Then Me.comissaomediaconsig = dtsPesquisa.Tables(0).Rows(0).Item("comissaomediaconsig")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("multamediaatraso")) Then Me.multamediaatraso = dtsPesquisa.Tables(0).Rows(0).Item("multamediaatraso")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("jurosmedioatraso")) Then Me.jurosmedioatraso = dtsPesquisa.Tables(0).Rows(0).Item("jurosmedioatraso")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("codramoatuacao")) Then Me.codramoatuacao = dtsPesquisa.Tables(0).Rows(0).Item("codramoatuacao")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("codtransportadorapref")) Then Me.codtransportadorapref = dtsPesquisa.Tables(0).Rows(0).Item("codtransportadorapref")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("enderecoweb")) Then Me.enderecoweb = dtsPesquisa.Tables(0).Rows(0).Item("enderecoweb")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("emailgeral")) Then Me.emailgeral = dtsPesquisa.Tables(0).Rows(0).Item("emailgeral")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("observacoes")) Then Me.observacoes = dtsPesquisa.Tables(0).Rows(0).Item("observacoes")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("status")) Then Me.status = dtsPesquisa.Tables(0).Rows(0).Item("status")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("motivobloqueio")) Then Me.motivobloqueio = dtsPesquisa.Tables(0).Rows(0).Item("motivobloqueio")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("codcondicoespgto")) Then Me.codcondicoespgto = dtsPesquisa.Tables(0).Rows(0).Item("codcondicoespgto")
            ' The database value is converted implicitly to Boolean. The column must hold
            ' something VB can convert, such as a boolean or a number.
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("transportadora")) Then Me.transportadora = dtsPesquisa.Tables(0).Rows(0).Item("transportadora")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("usuarioinclusao")) Then Me.usuarioinclusao = dtsPesquisa.Tables(0).Rows(0).Item("usuarioinclusao")
            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("codmunibge")) Then Me.codmunibge = dtsPesquisa.Tables(0).Rows(0).Item("codmunibge")

            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("usuarioultimaalteracao")) Then Me.usuarioultimaalteracao = dtsPesquisa.Tables(0).Rows(0).Item("usuarioultimaalteracao")
            ' Dates are tested through ToString instead of IsDBNull. DBNull.Value.ToString is an
            ' empty string, so null dates are skipped and the property keeps its previous value.
            If dtsPesquisa.Tables(0).Rows(0).Item("databloqueio").ToString <> "" Then Me.databloqueio = dtsPesquisa.Tables(0).Rows(0).Item("databloqueio")
            If dtsPesquisa.Tables(0).Rows(0).Item("dataatucadastral").ToString <> "" Then Me.dataatucadastral = dtsPesquisa.Tables(0).Rows(0).Item("dataatucadastral")
            If dtsPesquisa.Tables(0).Rows(0).Item("datainclusao").ToString <> "" Then Me.datainclusao = dtsPesquisa.Tables(0).Rows(0).Item("datainclusao")

            If Not IsDBNull(dtsPesquisa.Tables(0).Rows(0).Item("suframa")) Then Me.suframa = dtsPesquisa.Tables(0).Rows(0).Item("suframa")
            If dtsPesquisa.Tables(0).Rows(0).Item("dataultimaalteracao").ToString <> "" Then Me.dataultimaalteracao = dtsPesquisa.Tables(0).Rows(0).Item("dataultimaalteracao")

            Me.numregistros = dtsPesquisa.Tables(0).Rows.Count
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest codfornecedor currently in the table. It sorts descending and keeps one
    ''' row. When the helper yields 0, the result is forced to 1. The caller decides whether to add
    ''' one before using it as a new key.
    ''' </summary>
    Public Function buscarcod() As Integer
        Dim codigo As Integer
        ' This query names the schema as the fixed prefix cat. instead of using vNomeEsquema,
        ' unlike buscar, editar, gravar and excluir.
        Dim ComandoSQL = "Select codfornecedor From cat.tbfornecedores order by codfornecedor desc limit 1"
        Dim objdados As New clsDados
        codigo = objdados.RetornarIdNumerico(ComandoSQL)
        ' Example: an empty table or a 0 result gives 1; a table whose top key is 57 gives 57.
        If codigo = 0 Then codigo = 1
        buscarcod = codigo
    End Function

    ''' <summary>
    ''' Writes every property back to the row whose key is mcodfornecedor with a single update
    ''' statement. Text values go through TratarTexto and are wrapped in single quotes. Numbers and
    ''' booleans are appended bare, and dates use FormatoDataSql. The statement is run by
    ''' clsDados.ExecutarComando.
    ''' </summary>
    Public Sub editar()
        Dim strComando As New System.Text.StringBuilder
        Dim comissao As String
        Dim multa As String
        Dim juros As String

        ' Example: under a culture that uses a decimal comma, 12.5 becomes "12,5" here, and the
        ' Replace below turns it back into "12.5" for the SQL text.
        comissao = mcomissaomediaconsig.ToString()
        multa = mmultamediaatraso.ToString()
        juros = mjurosmedioatraso.ToString()

        'Tratamento para verificar se o numero esta decimal com virgula;
        'Caso sim será trocada pelo ponto que é o aceito pelo postgresql
        comissao = Replace(comissao, ",", ".")
        multa = Replace(multa, ",", ".")
        juros = Replace(juros, ",", ".")

        ' vNomeEsquema is placed directly in front of the table name, so it must already include
        ' any separator that the SQL needs.
        strComando.Append("update " & vNomeEsquema & "tbfornecedores ")
        strComando.Append("set ")
        ' Mid starting at 1 with length 1 keeps only the first character. An empty or Nothing
        ' value gives an empty string, which is written as ''.
        strComando.Append(" naturezajuridica='" & TratarTexto(Mid(mnaturezajuridica, 1, 1)) & "'")
        strComando.Append(", cnpj='" & TratarTexto(mcnpj) & "'")
        strComando.Append(", cpf='" & TratarTexto(mcpf) & "'")
        strComando.Append(", inscricaoestadual='" & TratarTexto(minscricaoestadual) & "'")
        strComando.Append(", inscricaomunicipal='" & TratarTexto(minscricaomunicipal) & "'")
        ' Apostrophes in the company name are replaced by backticks before TratarTexto runs.
        ' Observacoes gets the same treatment further down.
        strComando.Append(", nomerazao='" & TratarTexto(Replace(mnomerazao, "'", "`")) & "'")
        strComando.Append(", nomefantasia='" & TratarTexto(mnomefantasia) & "'")
        strComando.Append(", cep='" & TratarTexto(mcep) & "'")
        strComando.Append(", logradouro='" & TratarTexto(mlogradouro) & "'")
        strComando.Append(", bairro='" & TratarTexto(mbairro) & "'")
        strComando.Append(", numero='" & TratarTexto(mnumero) & "'")
        strComando.Append(", complemento='" & TratarTexto(mcomplemento) & "'")
        strComando.Append(", uf='" & TratarTexto(muf) & "'")
        ' Apostrophes in the city name become backticks. IIf evaluates both branches, so the
        ' Replace call runs every time, and cidade must therefore not be Nothing here.
        strComando.Append(", cidade='" & TratarTexto(IIf(Not IsDBNull(Me.cidade), Me.cidade.Replace("'", "`"), "")) & "'")
        strComando.Append(", caixapostal='" & TratarTexto(mcaixapostal) & "'")
        strComando.Append(", telefonegeral='" & TratarTexto(mtelefonegeral) & "'")
        strComando.Append(", telefonefax='" & TratarTexto(mtelefonefax) & "'")
        strComando.Append(", telefonecelular='" & TratarTexto(mtelefonecelular) & "'")
        strComando.Append(", codmunibge='" & TratarTexto(mcodmunibge) & "'")
        ' Integer and decimal fields are appended without quotes. The decimal ones use the
        ' comma-to-point strings prepared above, so the SQL holds plain numeric literals.
        strComando.Append(", prazomedioentrega=" & mprazomedioentrega)
        strComando.Append(", comissaomediaconsig=" & comissao)
        strComando.Append(", multamediaatraso=" & multa)
        strComando.Append(", jurosmedioatraso=" & juros)
        strComando.Append(", codramoatuacao=" & mcodramoatuacao)
        strComando.Append(", codtransportadorapref=" & mcodtransportadorapref)
        strComando.Append(", codcondicoespgto=" & mcodcondicoespgto)
        strComando.Append(", enderecoweb='" & TratarTexto(menderecoweb) & "'")

        strComando.Append(", emailgeral='" & TratarTexto(memailgeral) & "'")
        strComando.Append(", observacoes='" & TratarTexto(Replace(mobservacoes, "'", "`")) & "'")
        strComando.Append(", status='" & TratarTexto(mstatus) & "'")
        strComando.Append(", motivobloqueio='" & TratarTexto(mmotivobloqueio) & "'")
        ' Dates are appended without surrounding quotes here. Whatever FormatoDataSql returns is
        ' used as the complete SQL value of the column.
        strComando.Append(", databloqueio=" & FormatoDataSql(mdatabloqueio))
        strComando.Append(", dataatucadastral=" & FormatoDataSql(mdataatucadastral))
        strComando.Append(", usuarioinclusao=" & musuarioinclusao)
        strComando.Append(", datainclusao=" & FormatoDataSql(mdatainclusao))
        strComando.Append(", usuarioultimaalteracao=" & musuarioultimaalteracao)
        ' The Boolean becomes the bare word True or False in the statement.
        strComando.Append(", transportadora=" & mtransportadora)
        strComando.Append(", ")
        ' Unlike nomerazao, apostrophes in suframa are removed outright rather than replaced by
        ' backticks.
        strComando.Append("suframa='" & TratarTexto(Replace((msuframa), "'", "")) & "'")
        strComando.Append(", dataultimaalteracao=" & FormatoDataSql(mdataultimaalteracao))

        strComando.Append("")
        ' The key restricts the update to one supplier. If mcodfornecedor was never set, it stays
        ' 0 and the statement targets key 0.
        strComando.Append(" where codfornecedor = " & mcodfornecedor & ";")
        'Executa o comando
        Dim objDados As New clsDados
        objDados.ExecutarComando(strComando.ToString)
    End Sub
    ''' <summary>
    ''' Deletes the row whose key is mcodfornecedor. The key is appended as a number, so no quoting
    ''' is involved. It only needs the key to be set, not a prior buscar.
    ''' </summary>
    Public Sub excluir()
        Dim strComando As New System.Text.StringBuilder
        strComando.Append("delete from " & vNomeEsquema & "tbfornecedores ")
        strComando.Append("where codfornecedor=")
        strComando.Append(mcodfornecedor)
        'Executa o comando
        Dim objDados As New clsDados
        objDados.ExecutarComando(strComando.ToString)
    End Sub

    ''' <summary>
    ''' Inserts a new supplier row built from the current properties. The column list and the values
    ''' list are written in the same order, and each position must stay paired when a column is
    ''' added, moved or removed. The statement is run by clsDados.ExecutarComando.
    ''' </summary>
    Public Sub gravar()
        Dim strComando As New System.Text.StringBuilder
        Dim comissao As String
        Dim multa As String
        Dim juros As String
        Dim cpf As String
        Dim cnpj As String
        Dim naturezajuridica As String

        comissao = mcomissaomediaconsig.ToString()
        multa = mmultamediaatraso.ToString()
        juros = mjurosmedioatraso.ToString()
        ' cpf, cnpj and naturezajuridica are read with ToString, and nomerazao and observacoes
        ' with the String Replace method. Calling these on Nothing throws, so all five must be
        ' assigned before gravar, even if only to an empty string.
        cpf = mcpf.ToString
        cnpj = mcnpj.ToString
        naturezajuridica = mnaturezajuridica.ToString

        'Tratamento para verificar se o numero esta decimal com virgula;
        'Caso sim será trocada pelo ponto que é o aceito pelo postgresql
        comissao = Replace(comissao, ",", ".")
        multa = Replace(multa, ",", ".")
        juros = Replace(juros, ",", ".")
        ' Example: "2 - something" is cut to "2" and kept; "J" fails IsNumeric and becomes "1". An
        ' empty value also fails IsNumeric, so it becomes "1" as well.
        naturezajuridica = Mid(naturezajuridica, 1, 1)
        If IsNumeric(naturezajuridica) = False Then naturezajuridica = "1"
        strComando.Append("insert into " & vNomeEsquema & "tbfornecedores ")
        strComando.Append(" (")
        ' When vGerarCodigo is set, the key column is listed here and its value is added at the
        ' head of the values list below. Both places test the same flag, so the column count and
        ' value count stay equal.
        If vGerarCodigo Then strComando.Append("codfornecedor, ")
        strComando.Append("naturezajuridica, ")
        strComando.Append("cnpj, ")
        strComando.Append("cpf, ")
        strComando.Append("inscricaoestadual, ")
        strComando.Append("inscricaomunicipal, ")
        strComando.Append("nomerazao, ")
        strComando.Append("nomefantasia, ")
        strComando.Append("cep, ")
        strComando.Append("logradouro, ")
        strComando.Append("bairro, ")
        strComando.Append("numero, ")
        strComando.Append("complemento, ")
        strComando.Append("uf, ")
        strComando.Append("cidade, ")
        strComando.Append("caixapostal, ")
        strComando.Append("telefonegeral, ")
        strComando.Append("telefonefax, ")
        strComando.Append("telefonecelular, ")
        strComando.Append("codmunibge, ")
        strComando.Append("prazomedioentrega, ")
        strComando.Append("comissaomediaconsig, ")
        strComando.Append("multamediaatraso, ")
        strComando.Append("jurosmedioatraso, ")
        strComando.Append("codramoatuacao, ")
        strComando.Append("codtransportadorapref, ")
        strComando.Append("codcondicoespgto, ")
        strComando.Append("enderecoweb, ")
        strComando.Append("emailgeral, ")
        strComando.Append("observacoes, ")
        strComando.Append("status, ")
        strComando.Append("motivobloqueio, ")
        strComando.Append("databloqueio, ")
        strComando.Append("dataatucadastral, ")
        strComando.Append("usuarioinclusao, ")
        ' transportadora sits before datainclusao in the column list. The values list follows the
        ' same order, so mtransportadora comes before mdatainclusao there.
        strComando.Append("transportadora, ")
        strComando.Append("datainclusao, ")
        strComando.Append("usuarioultimaalteracao, ")
        strComando.Append("suframa, ")
        strComando.Append("dataultimaalteracao")
        strComando.Append(") ")
        strComando.Append(" values (")
        ' The explicit key is written with a trailing comma and no space; the next value adds its
        ' own leading space.
        If vGerarCodigo Then strComando.Append(mcodfornecedor & ",")
        ' naturezajuridica is inserted without TratarTexto, because the checks above guarantee a
        ' single numeric character.
        strComando.Append(" '" & naturezajuridica & "'")
        strComando.Append(", '" & TratarTexto(cnpj) & "'")
        strComando.Append(", '" & TratarTexto(cpf) & "'")
        strComando.Append(", '" & TratarTexto(minscricaoestadual) & "'")
        strComando.Append(", '" & TratarTexto(minscricaomunicipal) & "'")
        strComando.Append(", '" & TratarTexto(mnomerazao.Replace("'", "`")) & "'")
        strComando.Append(", '" & TratarTexto(mnomefantasia) & "'")
        strComando.Append(", '" & TratarTexto(mcep) & "'")
        strComando.Append(", '" & TratarTexto(mlogradouro) & "'")
        strComando.Append(", '" & TratarTexto(mbairro) & "'")
        strComando.Append(", '" & TratarTexto(mnumero) & "'")
        strComando.Append(", '" & TratarTexto(mcomplemento) & "'")
        strComando.Append(", '" & TratarTexto(muf) & "'")
        strComando.Append(", '" & TratarTexto(IIf(Not IsDBNull(Me.cidade), Me.cidade.Replace("'", "`"), "")) & "'")
        strComando.Append(", '" & TratarTexto(mcaixapostal) & "'")
        strComando.Append(", '" & TratarTexto(mtelefonegeral) & "'")
        strComando.Append(", '" & TratarTexto(mtelefonefax) & "'")
        strComando.Append(", '" & TratarTexto(mtelefonecelular) & "'")
        strComando.Append(", ")
        ' Apostrophes in codmunibge are removed before TratarTexto here, while editar passes
        ' codmunibge to TratarTexto unchanged.
        strComando.Append("'" & TratarTexto(Replace((mcodmunibge), "'", "")) & "'")
        strComando.Append(", " & mprazomedioentrega & "")
        strComando.Append(", " & comissao & "")
        strComando.Append(", " & multa & "")
        strComando.Append(", " & juros & "")
        strComando.Append(", " & mcodramoatuacao & "")
        strComando.Append(", " & mcodtransportadorapref & "")
        strComando.Append(", " & mcodcondicoespgto & "")
        strComando.Append(", '" & TratarTexto(menderecoweb) & "'")
        strComando.Append(", '" & TratarTexto(memailgeral) & "'")
        strComando.Append(", '" & TratarTexto(mobservacoes.Replace("'", "`")) & "'")
        strComando.Append(", '" & TratarTexto(mstatus) & "'")
        strComando.Append(", '" & TratarTexto(mmotivobloqueio) & "'")
        strComando.Append(", " & FormatoDataSql(mdatabloqueio) & "")
        strComando.Append(", " & FormatoDataSql(mdataatucadastral) & "")
        strComando.Append(", " & musuarioinclusao & "")
        strComando.Append(", " & mtransportadora & "")
        strComando.Append(", " & FormatoDataSql(mdatainclusao) & "")
        strComando.Append(", " & musuarioultimaalteracao & "")
        strComando.Append(", ")
        strComando.Append("'" & TratarTexto(Replace((msuframa), "'", "")) & "'")
        strComando.Append(", " & FormatoDataSql(mdataultimaalteracao) & "")
        strComando.Append(");")
        'Executa o comando
        Dim objDados As New clsDados
        objDados.ExecutarComando(strComando.ToString)
    End Sub

    Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim strComando As New System.Text.StringBuilder
        strComando.Append("select * from " & vNomeEsquema & "tbfornecedores ")
        ' campo and parametro are inserted directly into the SQL text. The caller must pass a
        ' valid column name and a valid comparison operator, for example campo "cnpj" and
        ' parametro "=".
        strComando.Append("where " & campo & " ")
        strComando.Append(parametro & " ")
        strComando.Append("@p0")
        Dim comando As String
        comando = strComando.ToString
        Dim dtsRetorno As DataSet
        Dim clsDados As New clsDados
        ' The statement is passed along with the converted value, and the placeholder @p0 in the
        ' text is meant to receive that value.
        dtsRetorno = clsDados.RetornarDataSet(strComando.ToString, clsDados.ValorDoLiteral(valor))
        pesquisar = dtsRetorno
    End Function

    ''' <summary>
    ''' Returns a list of suppliers for a grid: code, name, CPF and CNPJ, with display aliases as
    ''' the column names. It has an optional filter, an optional descending order by code and an
    ''' optional row limit.
    ''' </summary>
    Public Function pesquisarGrid(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal plimite As Integer, ByVal pInverterOrdem As Boolean) As DataSet
        Dim strComando As New System.Text.StringBuilder
        strComando.Append("select CodFornecedor as 'Codigo', NomeRazao as 'Nome/Razao Social', CPF, CNPJ from " & vNomeEsquema & "tbfornecedores ")
        ' An empty or blank campo skips the where clause, so the query returns every supplier.
        If campo.Trim <> "" Then
            strComando.Append("where " & campo & " ")
            strComando.Append(parametro & " ")
            ' valor is appended verbatim with no quoting. The caller must provide a complete SQL
            ' operand, for example parametro "like" with valor "'%abc%'".
            strComando.Append(valor)
        End If
        ' Without pInverterOrdem no order by is added, so the rows come in whatever order the
        ' database returns them.
        If pInverterOrdem Then strComando.Append(" order by CodFornecedor desc")
        ' A plimite of 0 or less means no limit clause is added and all matching rows come back.
        If plimite > 0 Then strComando.Append(" limit " & plimite)
        Dim comando As String
        comando = strComando.ToString
        Dim dtsRetorno As DataSet
        Dim clsDados As New clsDados
        dtsRetorno = clsDados.RetornarDataSet(strComando.ToString)
        pesquisarGrid = dtsRetorno
    End Function

    ''' <summary>
    ''' Same grid query as pesquisarGrid, but it returns one page. The starting offset is computed
    ''' from the page number, and the row limit comes from pRegistrosPorPagina.
    ''' pesquisarGridPagNumRegistros returns the matching total for the same filter.
    ''' </summary>
    Public Function pesquisarGridPag(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal pInverterOrdem As Boolean, ByVal pRegistrosPorPagina As Integer, ByVal pPagina As Integer) As DataSet
        Dim RegInicial As Integer = 0
        Dim Pag As Integer = 0

        'PAGINACAO
        If pPagina = 1 Then Pag = 0
        ' Pages are numbered from 1. Example: pPagina 3 with 20 rows per page gives Pag 2 and
        ' RegInicial 40, so the limit clause becomes "limit 40, 20" and rows 41 to 60 are
        ' returned.
        Pag = pPagina - 1

        RegInicial = (Pag * pRegistrosPorPagina)

        Dim strComando As New System.Text.StringBuilder
        strComando.Append("select CodFornecedor as 'Codigo', NomeRazao as 'Nome/Razao Social', CPF, CNPJ from " & vNomeEsquema & "tbfornecedores ")
        If campo.Trim <> "" Then
            strComando.Append("where " & campo & " ")
            strComando.Append(parametro & " ")
            strComando.Append(valor)
        End If
        If pInverterOrdem Then strComando.Append(" order by CodFornecedor desc")
        ' A page of 0 or less would give a negative offset; for example pPagina 0 with 20 per page
        ' gives -20. The offset is clamped to 0 here, so such a call returns the first page.
        If RegInicial < 0 Then RegInicial = 0
        ' The limit clause uses the two-argument form, with the offset first and the row count
        ' second. It is always appended, so pRegistrosPorPagina must be positive for any rows to
        ' be returned.
        strComando.Append(" limit  " & RegInicial & ", " & pRegistrosPorPagina & "; ")
        Dim comando As String
        comando = strComando.ToString
        Dim dtsRetorno As DataSet
        Dim clsDados As New clsDados
        dtsRetorno = clsDados.RetornarDataSet(strComando.ToString)
        pesquisarGridPag = dtsRetorno
    End Function

    ''' <summary>
    ''' Counts the suppliers that match the same campo, parametro and valor filter used by
    ''' pesquisarGridPag. The caller can divide the total by the page size to find the number of
    ''' pages. The paging and ordering arguments do not affect the count.
    ''' </summary>
    Public Function pesquisarGridPagNumRegistros(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal pInverterOrdem As Boolean, ByVal pRegistrosPorPagina As Integer, ByVal pPagina As Integer) As Integer
        Dim strComando As New System.Text.StringBuilder
        Dim qtdRegistros As Integer = 0

        strComando.Append("select count(CodFornecedor) as qtdregistros from " & vNomeEsquema & "tbfornecedores ")
        If campo.Trim <> "" Then
            strComando.Append("where " & campo & " ")
            strComando.Append(parametro & " ")
            ' valor is appended verbatim, exactly as in pesquisarGridPag. The same quoted operand
            ' must be passed to both calls for the count to match the pages.
            strComando.Append(valor)
        End If
        Dim comando As String
        comando = strComando.ToString
        Dim dtsRetorno As DataSet
        Dim clsDados As New clsDados
        dtsRetorno = clsDados.RetornarDataSet(strComando.ToString)
        ' A count query returns one row. Its first column is converted implicitly to Integer. If
        ' no row comes back, 0 is returned.
        If dtsRetorno.Tables(0).Rows.Count > 0 Then qtdRegistros = dtsRetorno.Tables(0).Rows(0)(0)
        pesquisarGridPagNumRegistros = qtdRegistros
    End Function

    ''' <summary>
    ''' Selects full supplier rows for a report. It has an optional filter and an optional row
    ''' limit, and it always sorts by pCampoAOrdenar. The filter on the company name also searches
    ''' the trade name.
    ''' </summary>
    Function pesquisarRPT(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String, ByVal plimite As Integer, ByVal pCampoAOrdenar As String, ByVal pInverterOrdem As Boolean) As DataSet
        Dim strComando As New System.Text.StringBuilder
        strComando.Append("select * from " & vNomeEsquema & "tbfornecedores ")
        If campo.Trim <> "" Then
            ' The comparison is case-insensitive because of ToUpper. Only the qualified name
            ' tbfornecedores.nomerazao triggers the two-column search; a bare "nomerazao" takes
            ' the plain else branch.
            If campo.ToUpper = "TBFORNECEDORES.NOMERAZAO" Then
                ' The parentheses group the two conditions joined by or, so the same operator and
                ' value are tested against both nomerazao and nomefantasia. Example: like '%abc%'
                ' matches either name.
                strComando.Append("where (tbfornecedores.nomerazao ")
                strComando.Append(parametro & " ")
                strComando.Append(valor)
                strComando.Append(" or tbfornecedores.nomefantasia ")
                strComando.Append(parametro & " ")
                strComando.Append(valor & ")")
            Else
                strComando.Append("where " & campo & " ")
                strComando.Append(parametro & " ")
                strComando.Append(valor)
            End If
        End If
        ' An order by is always added in both branches, so pCampoAOrdenar must name a sortable
        ' column or expression, or the statement is incomplete.
        If pInverterOrdem Then
            strComando.Append(" order by " & pCampoAOrdenar & " desc")
        Else
            strComando.Append(" order by " & pCampoAOrdenar & "")
        End If
        If plimite > 0 Then strComando.Append(" limit " & plimite)
        Dim dtsRetorno As DataSet
        Dim clsDados As New clsDados
        dtsRetorno = clsDados.RetornarDataSet(strComando.ToString)
        pesquisarRPT = dtsRetorno
    End Function

    ''' <summary>
    ''' Loads the first supplier whose column Campo equals ValorAProcurar into the properties and
    ''' sets numregistros to the number of matches. Strings and chars are quoted and passed through
    ''' TratarTexto. Other types are concatenated bare.
    ''' </summary>
    Public Sub BuscarPorCampo(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim strComando As String
        ' A Nothing value, or any value whose text is empty, returns immediately without touching
        ' numregistros or any field, so the caller sees whatever the object held before.
        If ValorAProcurar Is Nothing OrElse ValorAProcurar.ToString = "" Then Exit Sub
        Dim Tipo As Type
        Tipo = ValorAProcurar.GetType
        ' The type is checked by its full name. Example: the String "123" gives Campo='123', while
        ' the Integer 123 gives Campo=123. Dates and decimals take the unquoted branch and are
        ' concatenated through their culture-dependent ToString.
        If Tipo.ToString = "System.String" Or Tipo.ToString = "System.Char" Then
            ' Like buscarcod, this statement uses the fixed cat. prefix rather than vNomeEsquema.
            strComando = "Select * From cat.tbfornecedores Where " & Campo & "='" & TratarTexto(ValorAProcurar.ToString) & "'"
        Else
            strComando = "Select * From cat.tbfornecedores Where " & Campo & "=" & ValorAProcurar & ""
        End If
        Dim dtsFornecedores As DataSet
        Dim objdados As New clsDados
        dtsFornecedores = objdados.RetornarDataSet(strComando)
        ' Only the first row is copied. When several suppliers match, numregistros shows the full
        ' count, so the caller can detect that more than one row matched.
        Me.numregistros = dtsFornecedores.Tables(0).Rows.Count
        With dtsFornecedores.Tables(0)
            If Me.numregistros > 0 Then
                ' Unlike buscar, nothing is reset first: a null column leaves the property with
                ' its previous value. codmunibge and suframa are not read here, and
                ' enderecocompleto is not rebuilt.
                If Not IsDBNull(.Rows(0).Item("codfornecedor")) Then Me.codfornecedor = .Rows(0).Item("codfornecedor")
                If Not IsDBNull(.Rows(0).Item("naturezajuridica")) Then Me.naturezajuridica = .Rows(0).Item("naturezajuridica")
                If Not IsDBNull(.Rows(0).Item("cnpj")) Then Me.cnpj = .Rows(0).Item("cnpj")
                If Not IsDBNull(.Rows(0).Item("cpf")) Then Me.cpf = .Rows(0).Item("cpf")
                If Not IsDBNull(.Rows(0).Item("inscricaoestadual")) Then Me.inscricaoestadual = .Rows(0).Item("inscricaoestadual")
                If Not IsDBNull(.Rows(0).Item("inscricaomunicipal")) Then Me.inscricaomunicipal = .Rows(0).Item("inscricaomunicipal")
                If Not IsDBNull(.Rows(0).Item("nomerazao")) Then Me.nomerazao = .Rows(0).Item("nomerazao")
                If Not IsDBNull(.Rows(0).Item("nomefantasia")) Then Me.nomefantasia = .Rows(0).Item("nomefantasia")
                If Not IsDBNull(.Rows(0).Item("cep")) Then Me.cep = .Rows(0).Item("cep")
                If Not IsDBNull(.Rows(0).Item("logradouro")) Then Me.logradouro = .Rows(0).Item("logradouro")
                If Not IsDBNull(.Rows(0).Item("bairro")) Then Me.bairro = .Rows(0).Item("bairro")
                If Not IsDBNull(.Rows(0).Item("numero")) Then Me.numero = .Rows(0).Item("numero")
                If Not IsDBNull(.Rows(0).Item("complemento")) Then Me.complemento = .Rows(0).Item("complemento")
                If Not IsDBNull(.Rows(0).Item("uf")) Then Me.uf = .Rows(0).Item("uf")
                If Not IsDBNull(.Rows(0).Item("cidade")) Then Me.cidade = .Rows(0).Item("cidade")
                If Not IsDBNull(.Rows(0).Item("caixapostal")) Then Me.caixapostal = .Rows(0).Item("caixapostal")
                If Not IsDBNull(.Rows(0).Item("telefonegeral")) Then Me.telefonegeral = .Rows(0).Item("telefonegeral")
                If Not IsDBNull(.Rows(0).Item("telefonefax")) Then Me.telefonefax = .Rows(0).Item("telefonefax")
                If Not IsDBNull(.Rows(0).Item("telefonecelular")) Then Me.telefonecelular = .Rows(0).Item("telefonecelular")
                If Not IsDBNull(.Rows(0).Item("prazomedioentrega")) Then Me.prazomedioentrega = .Rows(0).Item("prazomedioentrega")
                If Not IsDBNull(.Rows(0).Item("comissaomediaconsig")) Then Me.comissaomediaconsig = .Rows(0).Item("comissaomediaconsig")
                If Not IsDBNull(.Rows(0).Item("multamediaatraso")) Then Me.multamediaatraso = .Rows(0).Item("multamediaatraso")
                If Not IsDBNull(.Rows(0).Item("jurosmedioatraso")) Then Me.jurosmedioatraso = .Rows(0).Item("jurosmedioatraso")
                If Not IsDBNull(.Rows(0).Item("codramoatuacao")) Then Me.codramoatuacao = .Rows(0).Item("codramoatuacao")
                If Not IsDBNull(.Rows(0).Item("codtransportadorapref")) Then Me.codtransportadorapref = .Rows(0).Item("codtransportadorapref")
                If Not IsDBNull(.Rows(0).Item("enderecoweb")) Then Me.enderecoweb = .Rows(0).Item("enderecoweb")
                If Not IsDBNull(.Rows(0).Item("emailgeral")) Then Me.emailgeral = .Rows(0).Item("emailgeral")
                If Not IsDBNull(.Rows(0).Item("observacoes")) Then Me.observacoes = .Rows(0).Item("observacoes")
                If Not IsDBNull(.Rows(0).Item("status")) Then Me.status = .Rows(0).Item("status")
                If Not IsDBNull(.Rows(0).Item("motivobloqueio")) Then Me.motivobloqueio = .Rows(0).Item("motivobloqueio")
                If Not IsDBNull(.Rows(0).Item("codcondicoespgto")) Then Me.codcondicoespgto = .Rows(0).Item("codcondicoespgto")
                If Not IsDBNull(.Rows(0).Item("transportadora")) Then Me.transportadora = .Rows(0).Item("transportadora")
                If Not IsDBNull(.Rows(0).Item("usuarioinclusao")) Then Me.usuarioinclusao = .Rows(0).Item("usuarioinclusao")
                If Not IsDBNull(.Rows(0).Item("usuarioultimaalteracao")) Then Me.usuarioultimaalteracao = .Rows(0).Item("usuarioultimaalteracao")
                ' As in buscar, a null date gives an empty ToString result and is skipped, keeping
                ' the property's earlier value.
                If .Rows(0).Item("databloqueio").ToString <> "" Then Me.databloqueio = .Rows(0).Item("databloqueio")
                If .Rows(0).Item("dataatucadastral").ToString <> "" Then Me.dataatucadastral = .Rows(0).Item("dataatucadastral")
                If .Rows(0).Item("datainclusao").ToString <> "" Then Me.datainclusao = .Rows(0).Item("datainclusao")
                If .Rows(0).Item("dataultimaalteracao").ToString <> "" Then Me.dataultimaalteracao = .Rows(0).Item("dataultimaalteracao")
            End If
        End With
    End Sub
End Class
