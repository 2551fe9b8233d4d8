Imports System.Globalization

''' <summary>Global variables and common routines of the system.</summary>
Public Module modMileRo

    ' Database: vSGBD = 1 MariaDB/MySQL, vSGBD = 0 PostgreSQL; the tables are in the cat schema/database.
    Public vSGBD As Integer = My.Settings.sgbd
    Public vIPServer As String = My.Settings.servidor
    Public vPortaBase As String = My.Settings.porta
    Public vUserBanco As String = My.Settings.usuariobanco
    Public vPswBanco As String = My.Settings.senhabanco
    Public vNomeEsquema As String = "cat."
    Public strConexao As String = MontaStringConexao()

    Public vGerarCodigo As Boolean = False
    Public vRunAtServer As Boolean = False
    Public vPathImagens As String = ""

    ' User logged into the system (frmLogin): code, login, name, profile ("3" = administrator) and stored password.
    Public varCodUsuario As Integer
    Public vUsuario As String = ""
    Public vOperador As String = ""
    Public vAdmin As String = ""
    Public vSenha As String = ""
    Public LoginSis As Boolean = False
    Public vStatusServ As String = ""
    Public vVersao As String = My.Application.Info.Version.ToString
    Public vVersaoOs As String = ""

    ' State shared between the screens.
    Public vCaixaAberto As Boolean = False
    Public vVendedorLogado As Boolean = False
    Public vVendaConcretizada As Boolean = False
    Public vOsCupom As Boolean = False
    Public vFazerbkpDireto As Boolean = False
    Public vchamadorWhatsApp As String = ""
    Public vNomeArquivoPDFGerado As String = ""
    Public vECF As String = ""

    ' System parameters (tbparametros, row 1), read by carregaparametros.
    Public vParametrosAtivos As Boolean = False
    Public vNomeRazao As String = ""
    Public vNomeFantasia As String = ""
    Public vCidade As String = ""
    Public vUf As String = ""
    Public vemailEmp As String = ""
    Public vCodCondicaoPgPadrao As Integer
    Public vCodCondicaoPgtoAVista As Integer
    Public vCodClienteConsumidor As Integer
    Public vCodContabilVendaProdutos As Integer
    Public vCodContabilPrestacaoServicos As Integer
    Public vcodcontabilvales As Integer
    Public vcodcontabilcompensacaovale As Integer
    Public vCodCodFormaPgDinheiro As Integer
    Public vCodCodFormaPgCheque As Integer
    Public vCodCodformapgOutros As Integer
    Public vCodDefeitoPadrao As Integer
    Public vCodTipoEquipamento As Integer
    Public vGarantiaServicosDias As Integer
    Public vPrazopromessa As Integer
    Public vPrazoValidadeOrcamento As Integer
    Public vidEmpresaw As Integer
    Public vAberturaCaixa As Integer
    Public vCrt As Integer
    Public vmostrarcod As Integer
    Public vTamanhoMaximoImagens As Integer
    Public vJurosPadrao As Decimal
    Public vMultaPadrao As Decimal
    Public vMostrarImei, vMostrarNumero, vMostrarOperadora, vMostrarHodometro, vMostrarNivelcomb, vMostrarPlaca,
           vMostrarHorimetro, vMostrarTensao, vMostrarTextoMenuPrin As Boolean
    Public vCupom57mm, vEnviarOSw, vSMS, venviaremailandamento, vEmitirOSPreenchida, vPermitirAltCondPgtoVendas,
           vPermitirInclusaoProdutoOrc, vSolicitarSenhaVendedor, vcaixaobrigatorio, vFlatForm As Boolean
    Public vAbreCaixaInicio As Boolean = False
    Public vMostrarAlerta As Boolean = False
    Public vMostrarDadosFiscais As Boolean = False
    Public vMostrarSoLinksCat As Boolean = False
    Public vModeloOS As String = ""
    Public vModeloDocVendaDraf As String = ""
    Public vModeloDocVendaHigh As String = ""
    Public vLinkConsultaIMEI As String = "https://www.consultaserialaparelho.com.br/public-web/homeSiga"
    Public vftpserver As String = ""
    Public vusuarioftp As String = ""
    Public vsenhaftp As String = ""
    Public vCaminhoRaizFTP As String = ""
    Public vPastaArquivosServidor As String = ""
    Public vTokenTelegram As String = ""
    Public vNumeroSMSC As String = ""
    Public vPortaModemSMS As String = ""

    ' Registered licence (tbparametros: chaveproduto, validade, qtdws, perfil), read by configPerf.
    ' Without a registered licence in force the edition is FREE (versaoComercial).
    Public vChaveProduto As String = ""
    Public vValidadeCopia As Date = Date.MinValue
    Public vQtdWsSistema As Integer
    Public vperfil As Integer

    ' Screen colours: field with the focus (GotFocus) and field without it (LostFocus), backgrounds, fonts and schedule statuses.
    Public vCorDestaqueCampo As Color = Color.LightYellow
    Public vCorPadraoCampo As Color = Color.White
    Public vCorFundoFormulario As Color = SystemColors.Control
    Public vcorFundoFormPesq As Color = SystemColors.Control
    Public vCorFontes As Color = Color.Black
    Public vcorStatus0 As Color = Color.Khaki
    Public vcorStatus1 As Color = Color.LightGreen
    Public vcorStatus2 As Color = Color.LightBlue
    Public vcorStatus3 As Color = Color.Orange
    Public vcorStatus4 As Color = Color.LightGray
    Public vcorStatus5 As Color = Color.LightCoral

    ' ESC character of the serial printers' commands.
    Public Const ES As String = ChrW(27)

    ''' <summary>Action codes of the log (tblog.acao), as clnLog reads them.</summary>
    Public Enum OpLogAcao
        acessar = 1
        incluir = 2
        alterar = 3
        excluir = 4
        imprimir = 5
        outro = 6
    End Enum

    ''' <summary>Bytes (a hash) written in hexadecimal.</summary>
    Public Function ByteArrayToString(ByVal Bytes() As Byte) As String
        Dim Texto As New System.Text.StringBuilder(Bytes.Length * 2)
        For Each b As Byte In Bytes
            Texto.Append(b.ToString("x2"))
        Next
        Return Texto.ToString
    End Function

    Public Function MontaStringConexao() As String
        If vSGBD = 0 Then
            Return "Host=" & vIPServer & ";Port=" & vPortaBase & ";Username=" & vUserBanco & ";Password=" & vPswBanco & ";Database=cat"
        End If
        Return "server=" & vIPServer & ";port=" & vPortaBase & ";User Id=" & vUserBanco & ";password=" & vPswBanco & ";database=cat;Persist Security Info=True;Allow User Variables=True;Convert Zero Datetime=True;SslMode=None"
    End Function

    ''' <summary>A text for an SQL literal between quotes: apostrophes doubled and, on MariaDB, backslashes too.</summary>
    Public Function TratarTexto(pTexto As String) As String
        Dim texto As String = Replace(pTexto, "'", "''")
        If vSGBD <> 0 Then
            texto = Replace(texto, "\", "\\")
        End If
        Return texto
    End Function

    ''' <summary>A number typed in the user's format (1.234,56) written in the SQL format (1234.56).</summary>
    Public Function FormatoDecimalSql(ByVal Valor As Object) As String
        Dim Texto As String = If(Valor Is Nothing OrElse IsDBNull(Valor), "", CStr(Valor)).Trim
        If Texto = "" Then Return "0"
        Dim Numero As Decimal
        If Not Decimal.TryParse(Texto, NumberStyles.Any, CultureInfo.CurrentCulture, Numero) Then
            If Not Decimal.TryParse(Texto, NumberStyles.Any, CultureInfo.InvariantCulture, Numero) Then Return "0"
        End If
        Return Numero.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A date in quotes in the SQL format ('yyyy-mm-dd'); null when there is no date.</summary>
    Public Function FormatoDataSql(ByVal Valor As Object) As String
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return "null"
        Dim Data As Date
        If TypeOf Valor Is Date Then
            Data = CDate(Valor)
        ElseIf Not Date.TryParse(CStr(Valor).Trim, Data) Then
            Return "null"
        End If
        If Data = Date.MinValue Then Return "null"
        Return "'" & Data.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'"
    End Function

    ''' <summary>A boolean value in the database's format: 1/0 on MariaDB, true/false on PostgreSQL.</summary>
    Public Function formatoBoleano(ByVal Valor As Boolean) As String
        If vSGBD = 0 Then Return If(Valor, "true", "false")
        Return If(Valor, "1", "0")
    End Function

    ''' <summary>
    ''' The code's own hidden literals pass through these two. No decoder is written for them (owner's
    ''' rule): the text comes back exactly as given, so stored values kept as plain text (the database
    ''' password of the settings, the SMS passwords) are used as they are.
    ''' </summary>
    Public Function EncryptStr(ByVal pTexto As String, ByVal pChave As Object) As String
        Return pTexto
    End Function

    Public Function UnEncryptStr(ByVal pTexto As String, ByVal pChave As Object) As String
        Return pTexto
    End Function

    ''' <summary>Loads the settings row of tbparametros into the globals; vParametrosAtivos tells whether the row exists.</summary>
    Public Sub carregaparametros()
        Dim p As New clnParametros
        p.Buscar("idparametro", 1)
        vParametrosAtivos = p.NumRegistros > 0
        If Not vParametrosAtivos Then Exit Sub
        vNomeRazao = p.nomerazao & ""
        vNomeFantasia = p.nomefantasia & ""
        vUf = p.uf & ""
        vemailEmp = p.emailprincipal & ""
        Dim dsCidade As DataSet = New clsDados().RetornarDataSet("select descricao from cat.tbmunicipio where codmunibge = @p0", p.codmunibge & "")
        If dsCidade.Tables(0).Rows.Count > 0 Then vCidade = dsCidade.Tables(0).Rows(0)(0).ToString
        vCodCondicaoPgPadrao = p.codcondicaopgpadrao
        vCodCondicaoPgtoAVista = p.codcondicaopgtoavista
        vCodClienteConsumidor = p.codclienteconsumidor
        vCodContabilVendaProdutos = p.codcontabilvendaavista
        vCodContabilPrestacaoServicos = p.codcontabilprestacaoservicos
        vcodcontabilvales = p.codcontabilvales
        vcodcontabilcompensacaovale = p.codcontabilcompensacaovale
        vCodCodFormaPgDinheiro = p.codcodformapgdinheiro
        vCodCodFormaPgCheque = p.codcodformapgcheque
        vCodDefeitoPadrao = p.iddefeito
        vCodTipoEquipamento = p.codtipoequipamento
        vGarantiaServicosDias = p.garantiaservicosdias
        vPrazopromessa = p.prazopromessa
        vPrazoValidadeOrcamento = p.prazovalidadeorcamento
        vidEmpresaw = p.idempresaweb
        vAberturaCaixa = p.aberturacaixa
        vCrt = p.formatributacao
        vmostrarcod = p.mostrarcod
        vTamanhoMaximoImagens = p.tammaximagens
        vJurosPadrao = p.jurospadrao
        vMultaPadrao = p.multapadrao
        vMostrarImei = p.mostrarimei
        vMostrarNumero = p.mostrarnumero
        vMostrarOperadora = p.mostraroperadora
        vMostrarHodometro = p.mostrarhodometro
        vMostrarNivelcomb = p.mostrarnivelcomb
        vMostrarPlaca = p.mostrarplaca
        vMostrarHorimetro = p.mostrarhorimetro
        vMostrarTensao = p.mostrartensao
        vMostrarTextoMenuPrin = p.mostrartextomenuprin
        vCupom57mm = p.cupom57mm
        vEnviarOSw = p.enviarosw
        vSMS = p.enviarsms
        venviaremailandamento = p.enviaremailandamento
        vEmitirOSPreenchida = p.emitirospreenchida
        vPermitirAltCondPgtoVendas = p.permitiraltcondpgtovendas
        vPermitirInclusaoProdutoOrc = p.permitirinclusaoprodutoorc
        vSolicitarSenhaVendedor = p.solicitarsenhavendedor
        vcaixaobrigatorio = p.caixaobrigatorio
        vFlatForm = p.formflat
        vPathImagens = p.pathimagens & ""
        vModeloOS = p.rptos & ""
        vModeloDocVendaDraf = p.rptcompvendas & ""
        vModeloDocVendaHigh = p.rptorcvendas & ""
        vftpserver = p.ftpserver & ""
        vusuarioftp = p.usuarioftp & ""
        vsenhaftp = p.senhaftp & ""
        vCaminhoRaizFTP = p.caminhoraizftp & ""
        vPastaArquivosServidor = p.pastaarquivosservidor & ""
        vNumeroSMSC = p.numerosmsc & ""
        vPortaModemSMS = p.portasms & ""
        vCorFundoFormulario = CorDoParametro(p.corfundoformularios, vCorFundoFormulario)
        vcorFundoFormPesq = CorDoParametro(p.corfundoformulariopesquisa, vcorFundoFormPesq)
        vCorDestaqueCampo = CorDoParametro(p.cordestaquecampo, vCorDestaqueCampo)
        vCorPadraoCampo = CorDoParametro(p.corpadraocampo, vCorPadraoCampo)
        configPerf()
    End Sub

    ''' <summary>A colour kept as text in tbparametros (ARGB number, name or #rrggbb); pPadrao when empty or unknown.</summary>
    Private Function CorDoParametro(ByVal pValor As String, ByVal pPadrao As Color) As Color
        If pValor Is Nothing OrElse pValor.Trim = "" Then Return pPadrao
        If IsNumeric(pValor) Then Return Color.FromArgb(CInt(pValor))
        Try
            Dim Cor As Color = ColorTranslator.FromHtml(pValor.Trim)
            If Cor.A > 0 Then Return Cor
        Catch ex As Exception
        End Try
        Return pPadrao
    End Function

    ''' <summary>Loads the registered licence and the system profile (tbparametros) into their globals.</summary>
    Public Sub configPerf()
        Dim ds As DataSet = New clsDados().RetornarDataSet("select chaveproduto, validade, qtdws, perfil from cat.tbparametros where idparametro = 1")
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim Linha As DataRow = ds.Tables(0).Rows(0)
        vChaveProduto = Linha("chaveproduto").ToString
        vValidadeCopia = If(IsDate(Linha("validade")), CDate(Linha("validade")), Date.MinValue)
        vQtdWsSistema = If(IsNumeric(Linha("qtdws")), CInt(Linha("qtdws")), 0)
        vperfil = If(IsNumeric(Linha("perfil")), CInt(Linha("perfil")), 0)
    End Sub

    ''' <summary>
    ''' The edition in use: "PRO", "SINGLE" or "FREE". A key is checked only by the maker's licence
    ''' server, which frmRegistro asks (here a stand-in that always refuses); this program holds no
    ''' way to check a key, so no key, date or profile stored in tbparametros makes it other than FREE.
    ''' </summary>
    Public Function versaoComercial() As String
        Return "FREE"
    End Function

    ''' <summary>The licence check at start: reloads the registration and warns once when its validity has passed.</summary>
    Public Sub registroSoftware()
        configPerf()
        If vChaveProduto.Trim <> "" AndAlso Not vChaveProduto.ToUpper.Contains("DEMONSTRA") AndAlso vValidadeCopia < Date.Today Then
            MsgBox("A validade da licença terminou em " & FormatDateTime(vValidadeCopia, DateFormat.ShortDate) & "." & vbCr &
                   "O sistema funcionará como versão FREE até a renovação do registro.", MsgBoxStyle.Exclamation, "Registro do sistema")
        End If
    End Sub

    ''' <summary>"VENDAS", "SERVICOS" or "AMBOS", from the profile of the system (vperfil).</summary>
    Public Function retornaPerfilSistema() As String
        Select Case vperfil Mod 3
            Case 1 : Return "VENDAS"
            Case 2 : Return "SERVICOS"
        End Select
        Return "AMBOS"
    End Function

    ''' <summary>
    ''' The FREE edition keeps at most 10 sales/quotes: True (after telling the user) once that many
    ''' are stored, so the caller does not save another.
    ''' </summary>
    Public Function qtdTesteAtingido() As Boolean
        If versaoComercial() <> "FREE" Then Return False
        If New clsDados().RetornarNumero("select count(*) from cat.tborcamentos") < 10 Then Return False
        MsgBox("A versão FREE permite registrar até 10 vendas/orçamentos." & vbCr &
               "Registre o sistema para continuar lançando vendas e orçamentos.", MsgBoxStyle.Exclamation, "Versão FREE")
        Return True
    End Function

    ''' <summary>
    ''' Workstation licence check: records this station's movement in tbworkstations (creating it on
    ''' the first access) and answers True while the stations active in the last 10 minutes do not
    ''' pass the licensed quantity (vQtdWsSistema; one station without a licence).
    ''' </summary>
    Public Function chechaestacao(ByVal pInicio As Boolean) As Boolean
        Dim Estacao As New clnWorkstations
        Dim Agora As String = Now.ToString("HH:mm:ss")
        Estacao.Buscar("descricao", Environment.MachineName)
        If Estacao.NumRegistros = 0 Then
            Estacao.descricao = Environment.MachineName
            Estacao.ipatual = ""
            Estacao.ecf = ""
            Estacao.datacadastro = Date.Today
        End If
        Estacao.dataultimoacesso = Date.Today
        If pInicio OrElse Estacao.NumRegistros = 0 Then Estacao.horarioultimoacesso = Agora
        Estacao.horarioultimomovimento = Agora
        If Estacao.NumRegistros = 0 Then Estacao.Gravar() Else Estacao.Editar()
        vECF = Estacao.ecf & ""
        Estacao.BuscaUsuariosAtivos(Date.Today.ToString, "10")
        ' Workstations are part of the licence: without one (FREE) a single station.
        Return Estacao.QtdUsuariosAtivos <= If(versaoComercial() = "FREE", 1, Math.Max(vQtdWsSistema, 1))
    End Function

    ''' <summary>Minutes from pHoraInicial to pHoraFinal (times of day, "HH:mm:ss").</summary>
    Public Function difTempo(ByVal pHoraInicial As String, ByVal pHoraFinal As String) As Long
        Return DateDiff(DateInterval.Minute, CDate(pHoraInicial), CDate(pHoraFinal))
    End Function

    Public Function NomeUsuarioWin() As String
        Return Environment.UserName
    End Function

    ''' <summary>
    ''' Permissions of the logged user (varCodUsuario) on a form, from tbalcada (by nomeform or through
    ''' tbformularios), else from the group's tbalcadasgrupo. The administrator (vAdmin = "3") may do
    ''' everything. Without a permission row PodeAcessar answers pPadrao and the others deny.
    ''' </summary>
    Public Function PodeAcessar(ByVal pNomeForm As String, Optional ByVal pPadrao As Boolean = False) As Boolean
        Return Permissao(pNomeForm, "acessar", pPadrao)
    End Function

    Public Function PodeIncluir(ByVal pNomeForm As String) As Boolean
        Return Permissao(pNomeForm, "incluir", False)
    End Function

    Public Function PodeAlterar(ByVal pNomeForm As String) As Boolean
        Return Permissao(pNomeForm, "alterar", False)
    End Function

    Public Function PodeExcluir(ByVal pNomeForm As String) As Boolean
        Return Permissao(pNomeForm, "excluir", False)
    End Function

    Public Function PodeImprimir(ByVal pNomeForm As String) As Boolean
        Return Permissao(pNomeForm, "imprimir", False)
    End Function

    Public Function PodeOutro(ByVal pNomeForm As String) As Boolean
        Return Permissao(pNomeForm, "outro", False)
    End Function

    Private Function Permissao(ByVal pNomeForm As String, ByVal pCampo As String, ByVal pPadrao As Boolean) As Boolean
        If vAdmin = "3" Then Return True
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("select a." & pCampo & " from cat.tbalcada a left join cat.tbformularios f on f.idformulario = a.idformulario " &
                                                  "where a.codusuario = @p0 and (a.nomeform = @p1 or f.nomeform = @p1)", varCodUsuario, pNomeForm)
        If ds.Tables(0).Rows.Count = 0 Then
            ds = Dados.RetornarDataSet("select g." & pCampo & " from cat.tbalcadasgrupo g join cat.tbformularios f on f.idformulario = g.idformulario " &
                                       "join cat.tbusuario u on u.idgrupousuario = g.idgrupousuario where u.codusuario = @p0 and f.nomeform = @p1", varCodUsuario, pNomeForm)
        End If
        If ds.Tables(0).Rows.Count = 0 OrElse IsDBNull(ds.Tables(0).Rows(0)(0)) Then Return pPadrao
        Select Case ds.Tables(0).Rows(0)(0).ToString.Trim.ToUpper
            Case "1", "-1", "TRUE", "S", "SIM" : Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Writes the audit entry in tblog: user, station, date and time, form (name and title), action
    ''' (OpLogAcao), description and record. On a change (OpLogAcao.alterar) each field whose value differs
    ''' between pDadosOriginais and pDadosAtuais (from dadosatuais) goes to tblogregistro with its
    ''' values before and after.
    ''' </summary>
    Public Sub gravaLog(ByVal pUsuario As String, ByVal pNomeUsuario As String, ByVal pFormulario As String, ByVal pNomeForm As String,
                        ByVal pAcao As Integer, ByVal pDescricao As String, ByVal pIdRegistro As Object,
                        ByVal pDadosOriginais As Array, ByVal pDadosAtuais As Array, ByVal pTabela As String)
        Dim Log As New clnLog
        Log.usuario = Mid(pUsuario & "", 1, 11)
        Log.nomeusuario = pNomeUsuario & ""
        Log.estacao = Environment.MachineName
        Log.data = Date.Today
        Log.horario = Now.ToString("HH:mm:ss")
        Log.formulario = pFormulario & ""
        Log.nomeform = pNomeForm & ""
        Log.acao = pAcao
        Log.descoutraacao = pDescricao & ""
        Log.idregistro = If(IsNumeric(pIdRegistro), CInt(pIdRegistro), 0)
        Log.Gravar()
        If pAcao <> OpLogAcao.alterar OrElse pDadosOriginais Is Nothing OrElse pDadosAtuais Is Nothing Then Exit Sub
        Dim IdLog As Integer = Log.UltimoCod(Log.usuario, Log.data, Log.horario, Log.formulario, pAcao)
        Dim Dados As New clsDados
        For i As Integer = 0 To Math.Min(pDadosOriginais.GetLength(0), pDadosAtuais.GetLength(0)) - 1
            Dim Antes As String = CStr(pDadosOriginais.GetValue(i, 1))
            Dim Depois As String = CStr(pDadosAtuais.GetValue(i, 1))
            If Antes <> Depois Then
                Dados.ExecutarComando("insert into cat.tblogregistro (idlog, tabela, campo, antes, depois) values (@p0, @p1, @p2, @p3, @p4)",
                                      IdLog, pTabela & "", pDadosAtuais.GetValue(i, 0), Antes, Depois)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The values of the fields inside pContainer, as (field, value) rows, to compare before and after a
    ''' change in gravaLog. The field is the control's name without its three-letter prefix
    ''' (mskQtdEstoqueAtual gives QtdEstoqueAtual).
    ''' </summary>
    Public Function dadosatuais(ByVal pContainer As Control) As Array
        Dim Campos As New List(Of Control)
        JuntaCampos(pContainer, Campos)
        Dim Dados(Campos.Count - 1, 1) As String
        For i As Integer = 0 To Campos.Count - 1
            Dados(i, 0) = Mid(Campos(i).Name, 4)
            If TypeOf Campos(i) Is CheckBox Then
                Dados(i, 1) = CType(Campos(i), CheckBox).Checked.ToString
            ElseIf TypeOf Campos(i) Is RadioButton Then
                Dados(i, 1) = CType(Campos(i), RadioButton).Checked.ToString
            Else
                Dados(i, 1) = Campos(i).Text
            End If
        Next
        Return Dados
    End Function

    Private Sub JuntaCampos(ByVal pContainer As Control, ByVal pCampos As List(Of Control))
        For Each Campo As Control In pContainer.Controls
            If TypeOf Campo Is TextBoxBase OrElse TypeOf Campo Is ComboBox OrElse TypeOf Campo Is CheckBox OrElse
               TypeOf Campo Is RadioButton OrElse TypeOf Campo Is DateTimePicker OrElse
               (TypeOf Campo Is Label AndAlso Campo.Name.ToLower.StartsWith("lbl")) Then
                pCampos.Add(Campo)
            ElseIf Campo.HasChildren AndAlso Not TypeOf Campo Is DataGridView Then
                JuntaCampos(Campo, pCampos)
            End If
        Next
    End Sub

    ''' <summary>Empties the typing fields inside pContainer (text boxes, combos, check boxes); labels keep their text.</summary>
    Public Sub LimparForm(ByVal pContainer As Control)
        For Each Campo As Control In pContainer.Controls
            If TypeOf Campo Is TextBoxBase Then
                Campo.Text = ""
            ElseIf TypeOf Campo Is ComboBox Then
                CType(Campo, ComboBox).SelectedIndex = -1
                Campo.Text = ""
            ElseIf TypeOf Campo Is CheckBox Then
                CType(Campo, CheckBox).Checked = False
            ElseIf Campo.HasChildren AndAlso Not TypeOf Campo Is DataGridView Then
                LimparForm(Campo)
            End If
        Next
    End Sub

    ''' <summary>Register buttons at rest: only cmdPesquisar (and buttons other than the register ones) enabled.</summary>
    Public Sub Liberar(ByVal pBotoes As Control)
        BotoesCadastro(pBotoes, False, False, False, True)
    End Sub

    ''' <summary>A new record is being typed: cmdIncluir and cmdCancelar enabled.</summary>
    Public Sub ParaGravar(ByVal pBotoes As Control)
        BotoesCadastro(pBotoes, True, False, True, False)
    End Sub

    ''' <summary>A stored record is shown: cmdAlterar, cmdExcluir and cmdCancelar enabled.</summary>
    Public Sub ParaAlterar(ByVal pBotoes As Control)
        BotoesCadastro(pBotoes, False, True, True, False)
    End Sub

    Private Sub BotoesCadastro(ByVal pBotoes As Control, ByVal pIncluir As Boolean, ByVal pAlterar As Boolean, ByVal pCancelar As Boolean, ByVal pPesquisar As Boolean)
        For Each Botao As Control In pBotoes.Controls
            Select Case Botao.Name.ToLower
                Case "cmdincluir" : Botao.Enabled = pIncluir
                Case "cmdalterar", "cmdexcluir" : Botao.Enabled = pAlterar
                Case "cmdcancelar" : Botao.Enabled = pCancelar
                Case "cmdpesquisar" : Botao.Enabled = pPesquisar
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Common set-up of a screen (called from Load, after its Tag): keys reach the form first
    ''' (Enter moves on), the background colour of the parameters and, with vFlatForm, no border.
    ''' </summary>
    Public Sub ConfigForm(ByVal pForm As Form)
        pForm.KeyPreview = True
        If pForm.IsMdiContainer Then Exit Sub
        pForm.BackColor = vCorFundoFormulario
        If vFlatForm Then pForm.FormBorderStyle = FormBorderStyle.None
    End Sub

    ''' <summary>Shows pTexto under pTitulo in the contextual help window (frmAjudaContextual), owned by pForm.</summary>
    Public Sub ajudaContextual(ByVal pForm As Form, ByVal pTitulo As String, ByVal pTexto As String)
        ' The default instance is shown, as frmImp prints the help from it; the one the menu left open is disposed first (Mono ignores Close while a modal form disables it).
        If frmAjudaContextual.Visible Then frmAjudaContextual.Dispose()
        Using Ajuda As Form = frmAjudaContextual
            Ajuda.Controls.Find("lblTitulo", True)(0).Text = pTitulo
            Ajuda.Controls.Find("txtAjuda", True)(0).Text = pTexto
            Ajuda.ShowDialog(pForm)
        End Using
    End Sub

    ''' <summary>
    ''' Money/number field typed like a cash register (KeyUp): the digits typed, at most pTamanho, read
    ''' with pDecimais decimal places. Typing 1, 2, 3 gives 0,01, 0,12 and 1,23.
    ''' </summary>
    Public Function FormataNum(ByVal pCampo As Control, ByVal pTamanho As Integer, ByVal e As KeyEventArgs, ByVal pDecimais As Integer) As String
        Dim Digitos As String = New String(pCampo.Text.Where(AddressOf Char.IsDigit).ToArray).TrimStart("0"c)
        If Digitos.Length > pTamanho Then Digitos = Digitos.Substring(0, pTamanho)
        If Digitos = "" Then Digitos = "0"
        Return FormatNumber(CDec(Digitos) / CDec(10 ^ pDecimais), pDecimais)
    End Function

    ''' <summary>LostFocus of a number field: an empty or non-numeric field becomes 0.</summary>
    Public Sub geraValorZero(ByVal pCampo As Control)
        If Not IsNumeric(pCampo.Text) Then pCampo.Text = "0"
    End Sub

    ''' <summary>GotFocus of a number field: a zero value is cleared so that typing starts afresh.</summary>
    Public Sub apagaValorZero(ByVal pCampo As Control)
        If IsNumeric(pCampo.Text) AndAlso CDec(pCampo.Text) = 0 Then pCampo.Text = ""
    End Sub

    ''' <summary>A number written with a decimal point (the NF-e XML: 1234.56) as Decimal.</summary>
    Public Function converteDecimal(ByVal pValor As String) As Decimal
        If pValor Is Nothing OrElse pValor.Trim = "" Then Return 0
        Return Decimal.Parse(pValor.Trim, NumberStyles.Any, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Looks up pCampoRetorno of the row of pTabela whose pCampoBusca is pValor and shows it in pControle
    ''' (a label that keeps a code, or a combo that shows a description). False when there is no such row.
    ''' </summary>
    Public Function BuscaDescricao(ByVal pControle As Control, ByVal pTabela As String, ByVal pCampoBusca As String,
                                   ByVal pValor As Object, ByVal pCampoRetorno As String) As Boolean
        Dim ds As DataSet = New clsDados().RetornarDataSet("select " & pCampoRetorno & " from cat." & pTabela & " where " & pCampoBusca & " = @p0", pValor)
        If ds.Tables(0).Rows.Count = 0 OrElse IsDBNull(ds.Tables(0).Rows(0)(0)) Then Return False
        pControle.Text = ds.Tables(0).Rows(0)(0).ToString.Trim
        Return True
    End Function

    Public Function BuscaCodigoLabel(ByVal pLabel As Control, ByVal pTabela As String, ByVal pCampoBusca As String,
                                     ByVal pValor As Object, ByVal pCampoRetorno As String) As Boolean
        Return BuscaDescricao(pLabel, pTabela, pCampoBusca, pValor, pCampoRetorno)
    End Function

    ''' <summary>BuscaDescricao with the value taken from the text of pCombo.</summary>
    Public Function BuscaDescricao2(ByVal pControle As Control, ByVal pTabela As String, ByVal pCampoBusca As String,
                                    ByVal pCombo As Control, ByVal pCampoRetorno As String) As Boolean
        Return BuscaDescricao(pControle, pTabela, pCampoBusca, pCombo.Text, pCampoRetorno)
    End Function

    ''' <summary>
    ''' Fills pCombo with column pColunaDescricao of the rows of pTabela, ordered by pOrdem
    ''' (pColunaCodigo is the column of the code, looked up afterwards by BuscaCodigoLabel).
    ''' </summary>
    Public Sub EncheCombo(ByVal pCombo As ComboBox, ByVal pTabela As String, ByVal pOrdem As String,
                          ByVal pColunaCodigo As Integer, ByVal pColunaDescricao As Integer)
        PreencheLista(pCombo.Items, "select * from cat." & pTabela & " order by " & pOrdem, pColunaDescricao)
    End Sub

    ''' <summary>
    ''' EncheCombo over the rows where pCampo pOperador pValor. pValor is the SQL literal the callers write
    ''' ('1', 0, null); a bare text after "like" is quoted here.
    ''' </summary>
    Public Sub EncheComboCondicao(ByVal pCombo As ComboBox, ByVal pTabela As String, ByVal pOrdem As String,
                                  ByVal pColunaCodigo As Integer, ByVal pColunaDescricao As Integer,
                                  ByVal pCampo As String, ByVal pOperador As String, ByVal pValor As Object)
        PreencheLista(pCombo.Items, "select * from cat." & pTabela & " where " & Condicao(pCampo, pOperador, pValor) & " order by " & pOrdem, pColunaDescricao)
    End Sub

    Public Sub EncheComboCondicao2(ByVal pCombo As ComboBox, ByVal pTabela As String, ByVal pOrdem As String,
                                   ByVal pColunaCodigo As Integer, ByVal pColunaDescricao As Integer,
                                   ByVal pCampo As String, ByVal pOperador As String, ByVal pValor As Object,
                                   ByVal pCampo2 As String, ByVal pOperador2 As String, ByVal pValor2 As Object)
        PreencheLista(pCombo.Items, "select * from cat." & pTabela & " where " & Condicao(pCampo, pOperador, pValor) & " and " &
                      Condicao(pCampo2, pOperador2, pValor2) & " order by " & pOrdem, pColunaDescricao)
    End Sub

    Public Sub EncheComboCondicao2Ou(ByVal pCombo As ComboBox, ByVal pTabela As String, ByVal pOrdem As String,
                                     ByVal pColunaCodigo As Integer, ByVal pColunaDescricao As Integer,
                                     ByVal pCampo As String, ByVal pOperador As String, ByVal pValor As Object,
                                     ByVal pCampo2 As String, ByVal pOperador2 As String, ByVal pValor2 As Object)
        PreencheLista(pCombo.Items, "select * from cat." & pTabela & " where " & Condicao(pCampo, pOperador, pValor) & " or " &
                      Condicao(pCampo2, pOperador2, pValor2) & " order by " & pOrdem, pColunaDescricao)
    End Sub

    ''' <summary>EncheComboCondicao with at most pLimite rows.</summary>
    Public Sub EncheComboCondicaoLimitado(ByVal pCombo As ComboBox, ByVal pTabela As String, ByVal pOrdem As String,
                                          ByVal pColunaCodigo As Integer, ByVal pColunaDescricao As Integer,
                                          ByVal pCampo As String, ByVal pOperador As String, ByVal pValor As Object, ByVal pLimite As Integer)
        PreencheLista(pCombo.Items, "select * from cat." & pTabela & " where " & Condicao(pCampo, pOperador, pValor) & " order by " & pOrdem &
                      " limit " & pLimite, pColunaDescricao)
    End Sub

    ''' <summary>Fills pCombo with the descriptions (pCampoDescricao) of pTabela, ordered by pOrdem.</summary>
    Public Sub EncheComboDesc(ByVal pCombo As ComboBox, ByVal pTabela As String, ByVal pCampoDescricao As String,
                              ByVal pCampoCodigo As String, ByVal pOrdem As String)
        PreencheLista(pCombo.Items, "select " & pCampoDescricao & ", " & pCampoCodigo & " from cat." & pTabela & " order by " & pOrdem, 0)
    End Sub

    ''' <summary>Fills the combo column of a grid with the descriptions of pTabela.</summary>
    Public Sub EncheComboGrid(ByVal pColuna As DataGridViewComboBoxColumn, ByVal pCampoCodigo As String, ByVal pTabela As String,
                              ByVal pCampoDescricao As String, ByVal pOrdem As String)
        PreencheLista(pColuna.Items, "select " & pCampoDescricao & ", " & pCampoCodigo & " from cat." & pTabela & " order by " & pOrdem, 0)
    End Sub

    ''' <summary>The defects of the equipment type pCodTipoEquipamento and those of every type (all defects when it is not a code).</summary>
    Public Sub PopulaComboDefeito(ByVal pCombo As ComboBox, ByVal pCodTipoEquipamento As Object)
        If IsNumeric(pCodTipoEquipamento) Then
            PreencheLista(pCombo.Items, "select descricao from cat.tbdefeitos where codtipoequipamento in (@p0, 0) order by descricao", 0, pCodTipoEquipamento)
        Else
            PreencheLista(pCombo.Items, "select descricao from cat.tbdefeitos order by descricao", 0)
        End If
    End Sub

    ''' <summary>The manufacturers linked to the equipment type (tbequipamentofabricante); all of them when it is not a code.</summary>
    Public Sub PopulaComboFabricante(ByVal pCombo As ComboBox, ByVal pCodTipoEquipamento As Object)
        If IsNumeric(pCodTipoEquipamento) Then
            PreencheLista(pCombo.Items, "select f.nomefabricante from cat.tbfabricante f join cat.tbequipamentofabricante e on e.codfabricante = f.codfabricante " &
                          "where e.codtipoequipamento = @p0 order by f.nomefabricante", 0, pCodTipoEquipamento)
        Else
            PreencheLista(pCombo.Items, "select nomefabricante from cat.tbfabricante order by nomefabricante", 0)
        End If
    End Sub

    Private Function Condicao(ByVal pCampo As String, ByVal pOperador As String, ByVal pValor As Object) As String
        Dim Valor As String = CStr(pValor)
        If pOperador.Trim.ToLower = "like" AndAlso Not Valor.StartsWith("'") Then Valor = "'" & Valor.Replace("'", "''") & "'"
        Return pCampo & " " & pOperador & " " & Valor
    End Function

    Private Sub PreencheLista(ByVal pItens As IList, ByVal pSQL As String, ByVal pColuna As Integer, ByVal ParamArray pValores() As Object)
        pItens.Clear()
        For Each Linha As DataRow In New clsDados().RetornarDataSet(pSQL, pValores).Tables(0).Rows
            pItens.Add(Linha(pColuna).ToString.Trim)
        Next
    End Sub

    Private ReadOnly Estados As String(,) = {
        {"AC", "Acre"}, {"AL", "Alagoas"}, {"AP", "Amapá"}, {"AM", "Amazonas"}, {"BA", "Bahia"}, {"CE", "Ceará"},
        {"DF", "Distrito Federal"}, {"ES", "Espírito Santo"}, {"GO", "Goiás"}, {"MA", "Maranhão"}, {"MT", "Mato Grosso"},
        {"MS", "Mato Grosso do Sul"}, {"MG", "Minas Gerais"}, {"PA", "Pará"}, {"PB", "Paraíba"}, {"PR", "Paraná"},
        {"PE", "Pernambuco"}, {"PI", "Piauí"}, {"RJ", "Rio de Janeiro"}, {"RN", "Rio Grande do Norte"},
        {"RS", "Rio Grande do Sul"}, {"RO", "Rondônia"}, {"RR", "Roraima"}, {"SC", "Santa Catarina"},
        {"SP", "São Paulo"}, {"SE", "Sergipe"}, {"TO", "Tocantins"}}

    ''' <summary>Fills pCombo with the abbreviations of the Brazilian states.</summary>
    Public Sub MontaUf(ByVal pCombo As ComboBox)
        pCombo.Items.Clear()
        For i As Integer = 0 To Estados.GetLength(0) - 1
            pCombo.Items.Add(Estados(i, 0))
        Next
    End Sub

    ''' <summary>The name of the state pUf ("" when it is not a state).</summary>
    Public Function retornaEstado(ByVal pUf As String) As String
        For i As Integer = 0 To Estados.GetLength(0) - 1
            If Estados(i, 0) = (pUf & "").Trim.ToUpper Then Return Estados(i, 1)
        Next
        Return ""
    End Function

    Public Sub MontaUfLbl(ByVal pUf As String, ByVal pLabel As Control)
        pLabel.Text = retornaEstado(pUf)
    End Sub

    ''' <summary>Alternate rows of the grid in a lighter shade.</summary>
    Public Sub zebraDataGrid(ByVal pGrade As DataGridView)
        pGrade.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
    End Sub

    Public Function ValidaCPF(ByVal pCPF As String) As Boolean
        Return DigitosConferem(pCPF, 11, {10, 9, 8, 7, 6, 5, 4, 3, 2}, {11, 10, 9, 8, 7, 6, 5, 4, 3, 2})
    End Function

    Public Function ValidaCNPJ(ByVal pCNPJ As String) As Boolean
        Return DigitosConferem(pCNPJ, 14, {5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2}, {6, 5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
    End Function

    ''' <summary>Check digits (modulus 11) of a CPF/CNPJ typed with or without its mask; repeated digits fail.</summary>
    Private Function DigitosConferem(ByVal pNumero As String, ByVal pTamanho As Integer, ByVal pPesos1() As Integer, ByVal pPesos2() As Integer) As Boolean
        Dim Digitos As String = New String((pNumero & "").Where(AddressOf Char.IsDigit).ToArray)
        If Digitos.Length <> pTamanho OrElse Digitos.Distinct.Count = 1 Then Return False
        For Each Pesos As Integer() In {pPesos1, pPesos2}
            Dim Soma As Integer = 0
            For i As Integer = 0 To Pesos.Length - 1
                Soma += Val(Digitos(i)) * Pesos(i)
            Next
            Dim Resto As Integer = Soma Mod 11
            If Val(Digitos(Pesos.Length)) <> If(Resto < 2, 0, 11 - Resto) Then Return False
        Next
        Return True
    End Function

    Public Function validEmail(ByVal pEmail As String) As Boolean
        Return Text.RegularExpressions.Regex.IsMatch((pEmail & "").Trim, "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function

    ''' <summary>A valid date that is not after pDataLimite.</summary>
    Public Function ValData(ByVal pData As String, ByVal pDataLimite As Date) As Boolean
        Return IsDate(pData) AndAlso CDate(pData) <= pDataLimite
    End Function

    ''' <summary>A valid day and month ("dd/mm"), 29/02 included.</summary>
    Public Function ValData2(ByVal pDiaMes As String) As Boolean
        Return IsDate((pDiaMes & "").Trim & "/2000")
    End Function

    ''' <summary>Whether the unit (code or abbreviation of tbunidades) sells in fractions.</summary>
    Public Function aceitaFracionamento(ByVal pUnidade As String) As Boolean
        Dim ds As DataSet = New clsDados().RetornarDataSet("select fracionado from cat.tbunidades where " &
                                                           If(IsNumeric(pUnidade), "codunidade", "sigla") & " = @p0", (pUnidade & "").Trim)
        Return ds.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0)(0)) AndAlso CBool(ds.Tables(0).Rows(0)(0))
    End Function

    ''' <summary>The credit still free to the customer: limitecredito less limitecreditousado.</summary>
    Public Function SaldoCliente(ByVal pCodCliente As Object) As Decimal
        Dim ds As DataSet = New clsDados().RetornarDataSet("select coalesce(limitecredito, 0) - coalesce(limitecreditousado, 0) from cat.tbclientes where codcliente = @p0", pCodCliente)
        If ds.Tables(0).Rows.Count = 0 OrElse IsDBNull(ds.Tables(0).Rows(0)(0)) Then Return 0
        Return CDec(ds.Tables(0).Rows(0)(0))
    End Function

    ''' <summary>The fine on pValor once past due: pPercentual of it.</summary>
    Public Function calculaMulta(ByVal pValor As Decimal, ByVal pPercentual As Decimal, ByVal pVencimento As Date) As Decimal
        If pVencimento >= Date.Today Then Return 0
        Return Math.Round(pValor * pPercentual / 100, 2)
    End Function

    ''' <summary>Interest of pPercentual a month on pValor, for each day past due (1/30 of it a day).</summary>
    Public Function calculaJuros(ByVal pValor As Decimal, ByVal pPercentual As Decimal, ByVal pVencimento As Date) As Decimal
        Dim Dias As Long = DateDiff(DateInterval.Day, pVencimento, Date.Today)
        If Dias <= 0 Then Return 0
        Return Math.Round(pValor * pPercentual / 100 / 30 * Dias, 2)
    End Function

    ''' <summary>
    ''' Status text of a service order. pStatus is the code of clnOs.StatusOS ("0" to "10"); pTipo 0 is
    ''' the general status, 1 the quote, 2 the parts, 3 the conclusion and 4 the delivery. With pGeral the
    ''' dates come as (conclusion, delivery), otherwise as (delivery, conclusion).
    ''' </summary>
    Public Function RetornaStatusOs(ByVal pStatus As Object, ByVal pAprovado As Boolean, ByVal pEntregarNoCampo As Boolean,
                                    ByVal pData1 As Object, ByVal pGeral As Boolean, ByVal pData2 As Object, ByVal pTipo As Integer) As String
        Dim Codigo As String = (pStatus & "").ToString.Trim
        Dim Conclusao As Object = If(pGeral, pData1, pData2)
        Dim Entrega As Object = If(pGeral, pData2, pData1)
        Select Case pTipo
            Case 1
                If pAprovado Then Return "Aprovado"
                Select Case Codigo
                    Case "0" : Return "Não Realizado"
                    Case "1" : Return "Iniciado"
                    Case "4" : Return "Não Aprovado"
                End Select
                Return "Aguardando Aprovação"
            Case 2
                Return If(Codigo = "2" OrElse Codigo = "5", "Dependendo de Peças/Componentes", "")
            Case 3
                If DataInformada(Conclusao) Then Return "Concluído em " & FormatDateTime(CDate(Conclusao), DateFormat.ShortDate)
                Return "Não Concluído"
            Case 4
                If DataInformada(Entrega) Then Return "Entregue em " & FormatDateTime(CDate(Entrega), DateFormat.ShortDate)
                If Not DataInformada(Conclusao) Then Return ""
                Return If(pEntregarNoCampo, "Aguardando Entrega", "Aguardando Retirada")
        End Select
        Select Case Codigo
            Case "0" : Return "Orçamento não Iniciado"
            Case "1" : Return "Orçamento Iniciado"
            Case "2" : Return "Dependendo de Peças/Componentes"
            Case "3" : Return "Aguardando Aprovação"
            Case "4" : Return "Orçamento não Aprovado"
            Case "5" : Return "Aguardando Peças/Componentes para Conclusão"
            Case "6" : Return "Serviço em Andamento"
            Case "7" : Return "Serviço Concluído"
            Case "8" : Return "Aguardando Retirada"
            Case "9" : Return "Aguardando Entrega"
            Case "10" : Return "Serviço/Bem Entregue"
        End Select
        Return Codigo
    End Function

    Private Function DataInformada(ByVal pData As Object) As Boolean
        Return pData IsNot Nothing AndAlso Not IsDBNull(pData) AndAlso IsDate(pData) AndAlso Year(CDate(pData)) > 1900
    End Function

    ''' <summary>
    ''' Commission of the seller of sale/quote pIdOrcamento (tborcamentos.codvendedor), when pMomento is the
    ''' seller's moment (tbusuario.momentocomissaoprod: 1 sale concluded, 2 fully paid, 3 instalment paid):
    ''' comissaovendas percent of the sale total (of pValor, an instalment, when given). pEstorno removes it.
    ''' </summary>
    Public Sub atualizacomissaovendedor(ByVal pIdOrcamento As Object, ByVal pMomento As Object, ByVal pEstorno As Boolean, ByVal pValor As Decimal)
        Dim ds As DataSet = New clsDados().RetornarDataSet("select o.codvendedor, o.dataorcamento, o.valortotal, u.comissaovendas, u.momentocomissaoprod from cat.tborcamentos o " &
                                                           "join cat.tbusuario u on u.codusuario = o.codvendedor where o.idorcamento = @p0", pIdOrcamento)
        For Each Linha As DataRow In ds.Tables(0).Rows
            If Val(Linha("momentocomissaoprod").ToString) = Val(pMomento) Then
                LancaComissao(Linha("codvendedor"), "idorcamento", pIdOrcamento, Linha("dataorcamento"), If(pValor > 0, pValor, Linha("valortotal")),
                              Linha("comissaovendas"), pEstorno, pValor > 0, "Venda " & pIdOrcamento.ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Commissions of the technicians of service order pIdOs: each one's interventions (tbosintervencoes)
    ''' at comissaoservicos percent, when pMomento is the technician's moment (momentocomissaoserv:
    ''' 1 concluded, 2 delivered, 3 fully paid, 4 instalment paid). pEstorno removes them.
    ''' </summary>
    Public Sub atualizacomissaotecnico(ByVal pIdOs As Object, ByVal pMomento As Object, ByVal pEstorno As Boolean)
        Dim ds As DataSet = New clsDados().RetornarDataSet("select i.codtecnico, o.dataconclusao, sum(i.valor) as valor, u.comissaoservicos, u.momentocomissaoserv from cat.tbosintervencoes i " &
                                                           "join cat.tbos o on o.idos = i.idos join cat.tbusuario u on u.codusuario = i.codtecnico where i.idos = @p0 " &
                                                           "group by i.codtecnico, o.dataconclusao, u.comissaoservicos, u.momentocomissaoserv", pIdOs)
        For Each Linha As DataRow In ds.Tables(0).Rows
            If Val(Linha("momentocomissaoserv").ToString) = Val(pMomento) Then
                LancaComissao(Linha("codtecnico"), "idos", pIdOs, Linha("dataconclusao"), Linha("valor"), Linha("comissaoservicos"), pEstorno, False, "O.S. " & pIdOs.ToString)
            End If
        Next
    End Sub

    ''' <summary>As atualizacomissaotecnico, for the technician of service call pIdChamado over the amount charged.</summary>
    Public Sub atualizacomissaotecnicoRAT(ByVal pIdChamado As Object, ByVal pMomento As Object, ByVal pEstorno As Boolean)
        Dim ds As DataSet = New clsDados().RetornarDataSet("select c.codtecnico, c.dataatendimento, c.valorcobrado, u.comissaoservicos, u.momentocomissaoserv from cat.tbchamados c " &
                                                           "join cat.tbusuario u on u.codusuario = c.codtecnico where c.idchamado = @p0", pIdChamado)
        For Each Linha As DataRow In ds.Tables(0).Rows
            If Val(Linha("momentocomissaoserv").ToString) = Val(pMomento) Then
                LancaComissao(Linha("codtecnico"), "idchamado", pIdChamado, Linha("dataatendimento"), Linha("valorcobrado"), Linha("comissaoservicos"), pEstorno, False, "Atendimento " & pIdChamado.ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Replaces the unpaid commission of the professional on the record (an instalment adds to it) in
    ''' tbcomissoes, dated by the document (pDataDoc) and by today's posting.
    ''' </summary>
    Private Sub LancaComissao(ByVal pCodUsuario As Object, ByVal pCampo As String, ByVal pId As Object, ByVal pDataDoc As Object, ByVal pBase As Object,
                              ByVal pPercentual As Object, ByVal pEstorno As Boolean, ByVal pParcela As Boolean, ByVal pHistorico As String)
        Dim Dados As New clsDados
        If pEstorno OrElse Not pParcela Then
            Dados.ExecutarComando("delete from cat.tbcomissoes where " & pCampo & " = @p0 and idprofissional = @p1 and pago = 0", pId, pCodUsuario)
        End If
        If pEstorno OrElse IsDBNull(pPercentual) OrElse CDec(pPercentual) = 0 OrElse IsDBNull(pBase) Then Exit Sub
        Dados.ExecutarComando("insert into cat.tbcomissoes (idprofissional, datadoc, datalancamento, " & pCampo & ", historico, valorbase, percentual, valor) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                              pCodUsuario, If(IsDBNull(pDataDoc), Date.Today, pDataDoc), Date.Today, pId, pHistorico, CDec(pBase), CDec(pPercentual), Math.Round(CDec(pBase) * CDec(pPercentual) / 100, 2))
    End Sub

    ''' <summary>
    ''' Balance of messages of the SMS services, asked at the service address of the settings
    ''' (urlServicoSMS, as the sending) with the account of the parameters; "0" when it does not answer.
    ''' </summary>
    Public Function consultarSaldoSMSVia_SMSbarato(ByVal pChave As String) As String
        Return SaldoSMS("smsbarato", 1, pChave)
    End Function

    Public Function consultarSaldoSMSVia_SMSLegal() As String
        Return SaldoSMS("smslegal", 2, Nothing)
    End Function

    Public Function consultarSaldoSMSVia_LocaSMS() As String
        Return SaldoSMS("locasms", 3, Nothing)
    End Function

    Public Function consultarSaldoSMSVia_COMTELE() As String
        Return SaldoSMS("comtele", 1, Nothing)
    End Function

    Private Function SaldoSMS(ByVal pServico As String, ByVal pConta As Integer, ByVal pChave As String) As String
        Dim Conta As DataRow = New clsDados().RetornarDataSet("select chavesms" & pConta & ", usuariosms" & pConta & ", senhausuariosms" & pConta &
                                                              " from cat.tbparametros where idparametro = 1").Tables(0).Rows(0)
        Dim Campos As New Specialized.NameValueCollection
        Campos.Add("chave", If(pChave, Conta(0).ToString))
        Campos.Add("usuario", Conta(1).ToString)
        Campos.Add("senha", UnEncryptStr(Conta(2).ToString, "CAT"))
        Try
            Using Cliente As New Net.WebClient
                Return Text.Encoding.UTF8.GetString(Cliente.UploadValues(My.Settings.urlServicoSMS.TrimEnd("/"c) & "/" & pServico & "/saldo", "POST", Campos)).Trim
            End Using
        Catch ex As Net.WebException
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' The service order pIdOs as plain text for the serial/text printers of frmImpSerial (pImpressora is
    ''' the printer chosen there; the text is the same for each): the text itself or, with pGerarArquivo,
    ''' the name of the file it was written to. "" when there is no such order.
    ''' </summary>
    Public Function impOSTextoGenerico(ByVal pIdOs As String, ByVal pGerarArquivo As Boolean, ByVal pImpressora As String) As String
        Dim ds As DataSet = New clsDados().RetornarDataSet("select o.idos, o.dataentrada, c.nomerazao, o.descmarca, o.nrserie, o.descdefeito from cat.tbos o " &
                                                           "left join cat.tbclientes c on c.codcliente = o.codcliente where o.idos = @p0", pIdOs)
        If ds.Tables(0).Rows.Count = 0 Then Return ""
        Dim Os As DataRow = ds.Tables(0).Rows(0)
        Dim Texto As New Text.StringBuilder
        Texto.AppendLine(vNomeFantasia).AppendLine(New String("-"c, 40))
        Texto.AppendLine("ORDEM DE SERVICO No. " & Os("idos").ToString)
        Texto.AppendLine("Entrada: " & If(IsDBNull(Os("dataentrada")), "", FormatDateTime(CDate(Os("dataentrada")), DateFormat.ShortDate)))
        Texto.AppendLine("Cliente: " & Os("nomerazao").ToString)
        Texto.AppendLine("Equipamento: " & Os("descmarca").ToString & " " & Os("nrserie").ToString)
        Texto.AppendLine("Defeito: " & Os("descdefeito").ToString).AppendLine(New String("-"c, 40))
        If Not pGerarArquivo Then Return Texto.ToString
        Dim Arquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "os" & Os("idos").ToString & ".txt")
        IO.File.WriteAllText(Arquivo, Texto.ToString)
        Return Arquivo
    End Function

End Module
