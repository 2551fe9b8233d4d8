''' <summary>
''' Holds one row of cat.tbusuario in private fields exposed through plain properties, and moves it
''' to and from the database through clsDados using SQL text built by concatenation. Buscar loads
''' the first matching row into the properties and stores the row count in NumRegistros, which
''' callers read to learn whether anything was found. Gravar inserts and Editar updates from the
''' same properties, so they must be filled before either is called. vSGBD, declared outside this
''' class, picks how the photo is kept: with 1 a file name travels in the arquivoimagem column, with
''' 0 Editar stores the image through clnImagens and writes the returned image id to foto. Excluir
''' and Editar key on codusuario, MudaSenha on the user name, and the two Pesquisar functions on a
''' column the caller names.
''' </summary>
Public Class clnUsuario
    ''' <summary>
    ''' Key of the row; Editar, Excluir and both image helpers use it to find their rows, so it must
    ''' hold a loaded or known value before they run.
    ''' </summary>
    Private mcodusuario As Integer
    Private musuario As String
    Private mnome As String
    Private mdepartamento As String
    Private mendereco As String
    Private mtelefone As String
    Private mmomentocomissaoprod As String
    Private mmomentocomissaoserv As String
    Private mcodfornecedor As Integer
    Private mcomissaovendas As Decimal
    Private mcomissaoservicos As Decimal
    Private mcomissaooutros As Decimal
    Private memail As String
    Private mperfilsistema As String
    Private mperfilempresa As String
    Private mdataativacao As Date
    Private mdatabloqueio As Date
    Private mmotivobloqueio As String
    Private msenhausuario As String
    Private mdataexpiracaosenha As Date
    ''' <summary>
    ''' Read from the foto column only when vSGBD is 0, and written back unquoted by Editar, so it
    ''' is expected to hold a numeric image id such as the one BuscaIdFoto returns.
    ''' </summary>
    Private mfoto As String
    ''' <summary>
    ''' Row count of the last Buscar query, not a running total; 0 means no property was changed by
    ''' that call.
    ''' </summary>
    Private mNumRegistros As Double
    ''' <summary>
    ''' Path of the image Editar hands to salvaimagemfoto when vSGBD is 0; Editar calls Trim on it,
    ''' so it must not be Nothing in that mode.
    ''' </summary>
    Private mtmpfoto01 As String
    ''' <summary>
    ''' Starts as an empty string so the Trim and comparisons in Gravar work even when the property
    ''' was never set.
    ''' </summary>
    Private marquivoimagem As String = ""
    Private mcomissaoprodos As Boolean
    Private mpodedesconto As Boolean
    Private midgrupousuario As Integer

    Public Sub New()
    End Sub

    Public Property codusuario() As Integer
        Get
            Return Me.mcodusuario
        End Get
        Set(ByVal Valor As Integer)
            Me.mcodusuario = Valor
        End Set
    End Property

    Public Property usuario() As String
        Get
            Return Me.musuario
        End Get
        Set(ByVal Valor As String)
            Me.musuario = Valor
        End Set
    End Property

    Public Property idgrupousuario() As Integer
        Get
            Return Me.midgrupousuario
        End Get
        Set(ByVal Valor As Integer)
            Me.midgrupousuario = Valor
        End Set
    End Property

    Public Property arquivoimagem() As String
        Get
            Return Me.marquivoimagem
        End Get
        Set(ByVal Valor As String)
            Me.marquivoimagem = Valor
        End Set
    End Property

    Public Property comissaoprodos() As Boolean
        Get
            Return Me.mcomissaoprodos
        End Get
        Set(ByVal Valor As Boolean)
            Me.mcomissaoprodos = Valor
        End Set
    End Property

    Public Property podedesconto() As Boolean
        Get
            Return Me.mpodedesconto
        End Get
        Set(ByVal Valor As Boolean)
            Me.mpodedesconto = Valor
        End Set
    End Property

    Public Property nome() As String
        Get
            Return Me.mnome
        End Get
        Set(ByVal Valor As String)
            Me.mnome = Valor
        End Set
    End Property

    Public Property departamento() As String
        Get
            Return Me.mdepartamento
        End Get
        Set(ByVal Valor As String)
            Me.mdepartamento = Valor
        End Set
    End Property

    Public Property endereco() As String
        Get
            Return Me.mendereco
        End Get
        Set(ByVal Valor As String)
            Me.mendereco = Valor
        End Set
    End Property

    Public Property telefone() As String
        Get
            Return Me.mtelefone
        End Get
        Set(ByVal Valor As String)
            Me.mtelefone = Valor
        End Set
    End Property

    Public Property momentocomissaoprod() As String
        Get
            Return Me.mmomentocomissaoprod
        End Get
        Set(ByVal Valor As String)
            Me.mmomentocomissaoprod = Valor
        End Set
    End Property

    Public Property momentocomissaoserv() As String
        Get
            Return Me.mmomentocomissaoserv
        End Get
        Set(ByVal Valor As String)
            Me.mmomentocomissaoserv = Valor
        End Set
    End Property

    Public Property codfornecedor() As Integer
        Get
            Return Me.mcodfornecedor
        End Get
        Set(ByVal Valor As Integer)
            Me.mcodfornecedor = Valor
        End Set
    End Property

    Public Property comissaovendas() As Decimal
        Get
            Return Me.mcomissaovendas
        End Get
        Set(ByVal Valor As Decimal)
            Me.mcomissaovendas = Valor
        End Set
    End Property

    Public Property comissaoservicos() As Decimal
        Get
            Return Me.mcomissaoservicos
        End Get
        Set(ByVal Valor As Decimal)
            Me.mcomissaoservicos = Valor
        End Set
    End Property

    Public Property comissaooutros() As Decimal
        Get
            Return Me.mcomissaooutros
        End Get
        Set(ByVal Valor As Decimal)
            Me.mcomissaooutros = Valor
        End Set
    End Property

    Public Property email() As String
        Get
            Return Me.memail
        End Get
        Set(ByVal Valor As String)
            Me.memail = Valor
        End Set
    End Property

    Public Property perfilsistema() As String
        Get
            Return Me.mperfilsistema
        End Get
        Set(ByVal Valor As String)
            Me.mperfilsistema = Valor
        End Set
    End Property

    Public Property perfilempresa() As String
        Get
            Return Me.mperfilempresa
        End Get
        Set(ByVal Valor As String)
            Me.mperfilempresa = Valor
        End Set
    End Property

    Public Property dataativacao() As Date
        Get
            Return Me.mdataativacao
        End Get
        Set(ByVal Valor As Date)
            Me.mdataativacao = Valor
        End Set
    End Property

    Public Property databloqueio() As Date
        Get
            Return Me.mdatabloqueio
        End Get
        Set(ByVal Valor As Date)
            Me.mdatabloqueio = Valor
        End Set
    End Property

    Public Property motivobloqueio() As String
        Get
            Return Me.mmotivobloqueio
        End Get
        Set(ByVal Valor As String)
            Me.mmotivobloqueio = Valor
        End Set
    End Property

    Public Property senhausuario() As String
        Get
            Return Me.msenhausuario
        End Get
        Set(ByVal Valor As String)
            Me.msenhausuario = Valor
        End Set
    End Property

    Public Property dataexpiracaosenha() As Date
        Get
            Return Me.mdataexpiracaosenha
        End Get
        Set(ByVal Valor As Date)
            Me.mdataexpiracaosenha = Valor
        End Set
    End Property

    Public Property foto() As String
        Get
            Return Me.mfoto
        End Get
        Set(ByVal Valor As String)
            Me.mfoto = Valor
        End Set
    End Property

    ''' <summary>
    ''' Written only by Buscar; setting it from outside has no effect on any query.
    ''' </summary>
    Public Property NumRegistros() As Double
        Get
            Return Me.mNumRegistros
        End Get
        Set(ByVal Valor As Double)
            Me.mNumRegistros = Valor
        End Set
    End Property

    Public Property tmpfoto01() As String
        Get
            Return Me.mtmpfoto01
        End Get
        Set(ByVal Valor As String)
            Me.mtmpfoto01 = Valor
        End Set
    End Property

    ''' <summary>
    ''' Returns the highest codusuario in the table, not the next free one: with rows 3, 8 and 57 it
    ''' returns 57. When RetornarIdNumerico gives 0 the result becomes 1, so the function never
    ''' returns 0.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim pSQL As String = "Select codusuario From cat.tbusuario order by codusuario desc limit 1"
        Dim Objeto As New clsDados
        Dim Xcod As Integer = Objeto.RetornarIdNumerico(pSQL)
        If Xcod = 0 Then
            Xcod = 1
        End If
        Return Xcod
    End Function

    ''' <summary>
    ''' Builds a WHERE clause on the column named by Campo and copies the first returned row into
    ''' the properties. Campo goes into the SQL text as given, so it must be a real column name of
    ''' cat.tbusuario.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim pSQL As String
        ' A value that compares equal to Nothing is replaced by the string "9999999", which then
        ' takes the quoted branch below, giving Where Campo='9999999' instead of a comparison with
        ' an empty value.
        If ValorAProcurar = Nothing Then
            ValorAProcurar = "9999999"
        End If
        Dim TipoValor As Type = ValorAProcurar.GetType
        ' Strings and chars are quoted with embedded quotes doubled: Buscar("usuario", "O'Neil")
        ' yields Where usuario='O''Neil'. Any other type is appended as its text form, so
        ' Buscar("codusuario", 5) yields Where codusuario=5.
        If TipoValor.ToString = "System.String" Or TipoValor.ToString = "System.Char" Then
            pSQL = "Select * From cat.tbusuario Where " & Campo & "=" & "'" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            pSQL = "Select * From cat.tbusuario Where " & Campo & "=" & ValorAProcurar & ""
        End If

        Dim ds As DataSet
        Dim Objeto As New clsDados
        ds = Objeto.RetornarDataSet(pSQL)

        ' Only the first row is copied even when several match; a caller filtering on a non-unique
        ' column gets just that row in the properties and the full count here.
        Me.NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            ' Each column is copied only when it is not DBNull, so a NULL column leaves the
            ' property with whatever the instance already held, whether a default or a value from
            ' an earlier Buscar.
            If Not IsDBNull(ds.Tables(0).Rows(0)("codusuario")) = True Then
                Me.codusuario = ds.Tables(0).Rows(0)("codusuario")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("usuario")) = True Then
                Me.usuario = ds.Tables(0).Rows(0)("usuario")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("nome")) = True Then
                Me.nome = ds.Tables(0).Rows(0)("nome")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("departamento")) = True Then
                Me.departamento = ds.Tables(0).Rows(0)("departamento")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("endereco")) = True Then
                Me.endereco = ds.Tables(0).Rows(0)("endereco")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("telefone")) = True Then
                Me.telefone = ds.Tables(0).Rows(0)("telefone")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("momentocomissaoprod")) = True Then
                Me.momentocomissaoprod = ds.Tables(0).Rows(0)("momentocomissaoprod")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("momentocomissaoserv")) = True Then
                Me.momentocomissaoserv = ds.Tables(0).Rows(0)("momentocomissaoserv")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("codfornecedor")) = True Then
                Me.codfornecedor = ds.Tables(0).Rows(0)("codfornecedor")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("comissaovendas")) = True Then
                Me.comissaovendas = ds.Tables(0).Rows(0)("comissaovendas")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("comissaoservicos")) = True Then
                Me.comissaoservicos = ds.Tables(0).Rows(0)("comissaoservicos")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("comissaooutros")) = True Then
                Me.comissaooutros = ds.Tables(0).Rows(0)("comissaooutros")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("email")) = True Then
                Me.email = ds.Tables(0).Rows(0)("email")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("perfilsistema")) = True Then
                Me.perfilsistema = ds.Tables(0).Rows(0)("perfilsistema")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("perfilempresa")) = True Then
                Me.perfilempresa = ds.Tables(0).Rows(0)("perfilempresa")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("dataativacao")) = True Then
                Me.dataativacao = ds.Tables(0).Rows(0)("dataativacao")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("databloqueio")) = True Then
                Me.databloqueio = ds.Tables(0).Rows(0)("databloqueio")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("motivobloqueio")) = True Then
                Me.motivobloqueio = ds.Tables(0).Rows(0)("motivobloqueio")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("senhausuario")) = True Then
                Me.senhausuario = ds.Tables(0).Rows(0)("senhausuario")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("dataexpiracaosenha")) = True Then
                Me.dataexpiracaosenha = ds.Tables(0).Rows(0)("dataexpiracaosenha")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("comissaoprodos")) = True Then
                Me.comissaoprodos = ds.Tables(0).Rows(0)("comissaoprodos")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("podedesconto")) = True Then
                Me.podedesconto = ds.Tables(0).Rows(0)("podedesconto")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("idgrupousuario")) = True Then
                Me.idgrupousuario = ds.Tables(0).Rows(0)("idgrupousuario")
            End If
            ' The photo column read depends on vSGBD: with 0 the foto column, otherwise
            ' arquivoimagem. arquivoimagem is reset to an empty string first so a NULL value does
            ' not leave a previous file name behind.
            If vSGBD = 0 Then
                If Not IsDBNull(ds.Tables(0).Rows(0)("foto")) = True Then
                    Me.foto = ds.Tables(0).Rows(0)("foto")
                End If
            Else
                Me.arquivoimagem = ""
                If Not IsDBNull(ds.Tables(0).Rows(0)("arquivoimagem")) = True Then
                    Me.arquivoimagem = ds.Tables(0).Rows(0)("arquivoimagem")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new row from the current properties; codusuario is not part of the column list.
    ''' The column list and the VALUES list are built separately and must stay in the same order,
    ''' including the optional arquivoimagem entry in both.
    ''' </summary>
    Public Sub Gravar()
        Dim pSQL As New System.Text.StringBuilder

        pSQL.Append("insert into cat.tbusuario ")
        pSQL.Append(" (")
        pSQL.Append("usuario")
        pSQL.Append(", ")
        pSQL.Append("nome")
        pSQL.Append(", ")
        pSQL.Append("departamento")
        pSQL.Append(", ")
        pSQL.Append("endereco")
        pSQL.Append(", ")
        pSQL.Append("telefone")
        pSQL.Append(", ")
        pSQL.Append("momentocomissaoprod")
        pSQL.Append(", ")
        pSQL.Append("momentocomissaoserv")
        pSQL.Append(", ")
        pSQL.Append("codfornecedor")
        pSQL.Append(", ")
        pSQL.Append("comissaovendas")
        pSQL.Append(", ")
        pSQL.Append("comissaoservicos")
        pSQL.Append(", ")
        pSQL.Append("comissaooutros")
        pSQL.Append(", ")
        pSQL.Append("email")
        pSQL.Append(", ")
        pSQL.Append("perfilsistema")
        pSQL.Append(", ")
        pSQL.Append("perfilempresa")
        pSQL.Append(", ")
        pSQL.Append("dataativacao")
        pSQL.Append(", ")
        pSQL.Append("databloqueio")
        pSQL.Append(", ")
        pSQL.Append("motivobloqueio")
        pSQL.Append(", ")
        pSQL.Append("senhausuario")
        pSQL.Append(", ")
        pSQL.Append("dataexpiracaosenha")
        ' arquivoimagem is listed only with vSGBD 1 and a non-blank file name; the matching value
        ' is added under the same conditions after dataexpiracaosenha below.
        If vSGBD = 1 Then
            If Not (marquivoimagem.Trim = "") Then
                pSQL.Append(", arquivoimagem")
            End If
        End If
        pSQL.Append(", ")
        pSQL.Append("comissaoprodos")
        pSQL.Append(", ")
        pSQL.Append("podedesconto")
        pSQL.Append(", ")
        pSQL.Append("idgrupousuario")
        pSQL.Append(") ")
        pSQL.Append(" VALUES (")
        ' Single quotes are stripped from text values rather than doubled, so a name like D'Avila
        ' is stored as DAvila; only arquivoimagem and the user name in MudaSenha keep their quotes
        ' by doubling them.
        pSQL.Append("'" & Replace(Me.musuario, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.mnome, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.mdepartamento, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.mendereco, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.mtelefone, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.mmomentocomissaoprod, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.mmomentocomissaoserv, "'", "") & "'")
        pSQL.Append(", ")
        ' Integer columns are appended as bare numbers with no quoting.
        pSQL.Append("" & Me.mcodfornecedor & "")
        pSQL.Append(", ")
        ' Each commission value is turned into text and passed through FormatoDecimalSql before
        ' being appended without quotes, so the decimal text the SQL receives comes from that
        ' helper.
        Dim VlrDecimal = Me.mcomissaovendas.ToString
        VlrDecimal = FormatoDecimalSql(VlrDecimal)
        pSQL.Append("" & VlrDecimal & "")
        pSQL.Append(", ")
        Dim VlrDecimal01 = Me.mcomissaoservicos.ToString
        VlrDecimal01 = FormatoDecimalSql(VlrDecimal01)
        pSQL.Append("" & VlrDecimal01 & "")
        pSQL.Append(", ")
        Dim VlrDecimal02 = Me.mcomissaooutros.ToString
        VlrDecimal02 = FormatoDecimalSql(VlrDecimal02)
        pSQL.Append("" & VlrDecimal02 & "")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.memail, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.mperfilsistema, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.mperfilempresa, "'", "") & "'")
        pSQL.Append(", ")
        ' Dates get no quotes here; the text FormatoDataSql returns is placed in the statement
        ' as-is, so any quoting or NULL handling comes from that helper.
        pSQL.Append("" & FormatoDataSql(Me.mdataativacao) & "")
        pSQL.Append(", ")
        pSQL.Append("" & FormatoDataSql(Me.mdatabloqueio) & "")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.mmotivobloqueio, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("'" & Replace(Me.msenhausuario, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("" & FormatoDataSql(Me.mdataexpiracaosenha) & "")
        ' Appended in the same position as the optional arquivoimagem column name above, and under
        ' the same vSGBD and non-empty conditions.
        If vSGBD = 1 Then
            If Not (marquivoimagem = "") Then
                pSQL.Append(", '" & Replace(marquivoimagem, "'", "''") & "' ")
            End If
        End If
        pSQL.Append(", ")
        ' Booleans are converted by formatoBoleano and wrapped in single quotes.
        pSQL.Append("'" & formatoBoleano(Me.mcomissaoprodos) & "'")
        pSQL.Append(", ")
        pSQL.Append("'" & formatoBoleano(Me.mpodedesconto) & "'")
        pSQL.Append(", ")
        pSQL.Append("" & Me.midgrupousuario & "")
        pSQL.Append(");")
        Dim Objeto As New clsDados
        Objeto.ExecutarComando(pSQL.ToString)
    End Sub

    ''' <summary>
    ''' Overwrites every listed column of the row whose codusuario matches mcodusuario, so any
    ''' property left unset is written over the stored value, not skipped.
    ''' </summary>
    Public Sub Editar()
        Dim pSQL As New System.Text.StringBuilder
        pSQL.Append("Update cat.tbusuario ")
        pSQL.Append("set ")
        pSQL.Append("usuario=")
        pSQL.Append("'" & Replace(Me.musuario, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("nome=")
        pSQL.Append("'" & Replace(Me.mnome, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("departamento=")
        pSQL.Append("'" & Replace(Me.mdepartamento, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("endereco=")
        pSQL.Append("'" & Replace(Me.mendereco, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("telefone=")
        pSQL.Append("'" & Replace(Me.mtelefone, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("momentocomissaoprod=")
        pSQL.Append("'" & Replace(Me.mmomentocomissaoprod, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("momentocomissaoserv=")
        pSQL.Append("'" & Replace(Me.mmomentocomissaoserv, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("codfornecedor=")
        pSQL.Append("" & Me.mcodfornecedor & "")
        pSQL.Append(", ")
        pSQL.Append("comissaovendas=")
        Dim VlrDecimal = Me.mcomissaovendas.ToString
        VlrDecimal = FormatoDecimalSql(VlrDecimal)
        pSQL.Append("" & VlrDecimal & "")
        pSQL.Append(", ")
        pSQL.Append("comissaoservicos=")
        Dim VlrDecimal01 = Me.mcomissaoservicos.ToString
        VlrDecimal01 = FormatoDecimalSql(VlrDecimal01)
        pSQL.Append("" & VlrDecimal01 & "")
        pSQL.Append(", ")
        pSQL.Append("comissaooutros=")
        Dim VlrDecimal02 = Me.mcomissaooutros.ToString
        VlrDecimal02 = FormatoDecimalSql(VlrDecimal02)
        pSQL.Append("" & VlrDecimal02 & "")
        pSQL.Append(", ")
        pSQL.Append("email=")
        pSQL.Append("'" & Replace(Me.memail, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("perfilsistema=")
        pSQL.Append("'" & Replace(Me.mperfilsistema, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("perfilempresa=")
        pSQL.Append("'" & Replace(Me.mperfilempresa, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("dataativacao=")
        pSQL.Append("" & FormatoDataSql(Me.mdataativacao) & "")
        pSQL.Append(", ")
        pSQL.Append("databloqueio=")
        pSQL.Append("" & FormatoDataSql(Me.mdatabloqueio) & "")
        pSQL.Append(", ")
        pSQL.Append("motivobloqueio=")
        pSQL.Append("'" & Replace(Me.mmotivobloqueio, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("senhausuario=")
        pSQL.Append("'" & Replace(Me.msenhausuario, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append("dataexpiracaosenha=")
        pSQL.Append("" & FormatoDataSql(Me.mdataexpiracaosenha) & "")
        ' Unlike Gravar, arquivoimagem is always written when vSGBD is 1, even when empty, so an
        ' empty property clears the stored file name.
        If vSGBD = 1 Then
            pSQL.Append(", arquivoimagem='")
            pSQL.Append(Replace(marquivoimagem, "'", "''"))
            pSQL.Append("'")
        End If
        pSQL.Append(", ")
        pSQL.Append("comissaoprodos=")
        pSQL.Append("'" & formatoBoleano(Me.mcomissaoprodos) & "'")
        pSQL.Append(", ")
        pSQL.Append("podedesconto=")
        pSQL.Append("'" & formatoBoleano(Me.mpodedesconto) & "'")
        pSQL.Append(", ")
        pSQL.Append("idgrupousuario=")
        pSQL.Append("" & Me.midgrupousuario & "")
        ' The row is chosen only by mcodusuario; if it is 0 or not loaded, no stored user with
        ' that key matches.
        pSQL.Append(" where codusuario=")
        pSQL.Append("" & Me.mcodusuario & ";")
        Dim Objeto As New clsDados
        Objeto.ExecutarComando(pSQL.ToString)

        ' With vSGBD 0, the image is stored in a second step after the main update. A blank
        ' tmpfoto01 ends the method here, leaving foto as it is in the database.
        If vSGBD = 0 Then
            If Not (mtmpfoto01.Trim = "") Then
                ' salvaimagemfoto saves or reuses the image record at order 1 for this user; only
                ' when it reports success is mfoto replaced by that record's id from BuscaIdFoto.
                ' On failure mfoto keeps its previous value and is still written below.
                If salvaimagemfoto(1, mtmpfoto01) = True Then
                    mfoto = BuscaIdFoto(1)
                End If
            Else
                Exit Sub
            End If
            pSQL.Append("update " & vNomeEsquema & "tbusuario ")
            pSQL.Append("set ")
            pSQL.Append("foto=")
            ' mfoto is appended without quotes, so it must be numeric text or the statement will
            ' not parse.
            pSQL.Append(mfoto)
            pSQL.Append(" where codusuario=")
            pSQL.Append("" & Me.mcodusuario & ";")
            Objeto.ExecutarComando(pSQL.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Sets the password of every row whose usuario equals pUsuario to the current senhausuario
    ''' property, so that property must be assigned before the call. It also sets padraosenha to 1.
    ''' </summary>
    Public Sub MudaSenha(ByVal pUsuario As String)
        Dim pSQL As New System.Text.StringBuilder
        pSQL.Append("Update cat.tbusuario ")
        pSQL.Append("set ")
        pSQL.Append("senhausuario = ")
        ' Quotes are stripped from the password value but doubled in the user name two lines
        ' below, so a password containing a quote is stored without it.
        pSQL.Append("'" & Replace(Me.msenhausuario, "'", "") & "'")
        pSQL.Append(", ")
        pSQL.Append(" padraosenha = 1")
        pSQL.Append(" where usuario = '")
        pSQL.Append(Replace(pUsuario, "'", "''") & "';")
        Dim Objeto As New clsDados
        Objeto.ExecutarComando(pSQL.ToString)
    End Sub

    ''' <summary>
    ''' Removes the rows in tbcomissoes and tbvales whose idprofissional equals this user's code
    ''' before deleting the tbusuario row itself. Each statement runs as a separate command through
    ''' the same clsDados instance.
    ''' </summary>
    Public Sub Excluir()
        Dim pSQL As New System.Text.StringBuilder
        Dim objDados As New clsDados
        pSQL.Append("Delete From cat.tbcomissoes ")
        pSQL.Append(" where idprofissional =")
        pSQL.Append("" & Me.mcodusuario & ";")
        objDados.ExecutarComando(pSQL.ToString)

        pSQL.Append("Delete From cat.tbvales ")
        pSQL.Append(" where idprofissional =")
        pSQL.Append("" & Me.mcodusuario & ";")
        objDados.ExecutarComando(pSQL.ToString)

        pSQL.Append("Delete From cat.tbusuario ")
        pSQL.Append(" where codusuario=")
        pSQL.Append("" & Me.mcodusuario & ";")
        objDados.ExecutarComando(pSQL.ToString)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim pSQL As New System.Text.StringBuilder
        pSQL.Append("Select * From cat.tbusuario ")
        pSQL.Append("where " & Campo & " ")
        pSQL.Append(Parametro & " ")
        pSQL.Append("@p0")
        Dim str As String
        str = pSQL.ToString
        Dim ds As DataSet
        Dim Objeto As New clsDados
        ds = Objeto.RetornarDataSet(str, clsDados.ValorDoLiteral(Valor))
        Return ds
    End Function

    ''' <summary>
    ''' Same query shape as Pesquisar, but it returns only the six columns codusuario, usuario,
    ''' nome, departamento, endereco and telefone.
    ''' </summary>
    Public Function PesquisarGrid(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim pSQL As New System.Text.StringBuilder
        pSQL.Append("Select codusuario, usuario, nome, departamento, endereco, telefone From cat.tbusuario ")
        pSQL.Append("where " & Campo & " ")
        pSQL.Append(Parametro & " ")
        pSQL.Append("@p0")
        Dim str As String
        str = pSQL.ToString
        Dim ds As DataSet
        Dim Objeto As New clsDados
        ds = Objeto.RetornarDataSet(str, clsDados.ValorDoLiteral(Valor))
        Return ds
    End Function

    ''' <summary>
    ''' Looks up the clnImagens record for entity tbusuario, this user's code and order pOrdem. It
    ''' returns True without writing when that record already holds the same non-blank file after
    ''' trimming, so "a.jpg" against " a.jpg " counts as unchanged.
    ''' </summary>
    Public Function salvaimagemfoto(ByVal pOrdem As Integer, ByVal pArquivoImagem As String) As Boolean
        Dim x As New clnImagens
        x.Buscar("tbusuario", mcodusuario, pOrdem, False)
        If x.NumRegistros > 0 Then
            If x.arquivoimagem.Trim = pArquivoImagem.Trim And Not (x.arquivoimagem.Trim = "") Then
                salvaimagemfoto = True
                Exit Function
            End If
        End If
        ' Fields are set on the same instance Buscar filled, so Editar updates the record that was
        ' found, and Gravar creates one only when NumRegistros was 0.
        x.entidade = "tbusuario"
        x.identidade = mcodusuario
        x.ordem = pOrdem
        x.imagempadrao = pArquivoImagem
        Try
            If x.NumRegistros = 0 Then
                x.Gravar()
            Else
                x.Editar()
            End If
        Catch ex As Exception
            MsgBox("Ocorreu erro ao tentar gravar foto " & pOrdem.ToString & Chr(13) & " " & ex.Message)
            salvaimagemfoto = False
            Exit Function
        End Try
        salvaimagemfoto = True
    End Function

    ''' <summary>
    ''' Returns the imagemid of the clnImagens record for this user at order pOrdem, as loaded by
    ''' its Buscar. It is called after salvaimagemfoto so a newly written record can be found.
    ''' </summary>
    Public Function BuscaIdFoto(ByVal pOrdem As Integer) As Integer
        Dim x As New clnImagens
        x.Buscar("tbusuario", mcodusuario, pOrdem, False)
        BuscaIdFoto = x.imagemid
    End Function
End Class
