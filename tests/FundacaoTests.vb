Imports System.Globalization
Imports System.Threading

''' <summary>The pieces the whole program rests on: clsDados, ClsCrypto, a cln class, and the rules of the global module.</summary>
Public Class FundacaoTests
    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = ""
    End Sub

    <Fact>
    Public Sub clsDados_grava_e_le_de_volta_o_blob()
        ' The blob goes through a real temporary file because gravaBlobDeArquivoMyTbImagens takes
        ' a path; the array read back must match the written one byte for byte.
        Dim arquivo As String = IO.Path.GetTempFileName()
        Dim bytes As Byte() = {0, 1, 2, 255, 39, 92, 0, 10}
        IO.File.WriteAllBytes(arquivo, bytes)
        ' Rows for entidade 'tbteste' are deleted first, so the read below can only find the row
        ' written in this test.
        Executar("delete from cat.tbimagens where entidade = 'tbteste'")
        Dim dados As New clsDados
        Assert.True(dados.gravaBlobDeArquivoMyTbImagens("teste", 0, 0, "tbteste", 7, "88", arquivo))
        Dim lido As IO.MemoryStream = dados.retornaBlobDeArquivoImagemMyEmStream("tbteste", "identidade", 7, "logo", "88")
        Assert.Equal(bytes, lido.ToArray)
        ' The same entity with id 8 has no row, and the expected result is Nothing rather than an
        ' empty stream.
        Assert.Null(dados.retornaBlobDeArquivoImagemMyEmStream("tbteste", "identidade", 8, "logo", "88"))
    End Sub

    <Fact>
    Public Sub ClsCrypto_decifra_a_senha_com_a_chave_do_usuario_e_nada_mais()
        Dim cry As New ClsCrypto
        ' The third argument is the user name, used as the key; the fourth is True in every call
        ' of this test.
        Dim cifrada As String = cry.clsCrypto("minha senha", True, "JOAO", True)
        Assert.NotEqual("minha senha", cifrada)
        Assert.Equal("minha senha", cry.clsCrypto(cifrada, False, "JOAO", True))
        ' Decrypting with another user's name must give an empty string, not other text and not an
        ' exception.
        Assert.Equal("", cry.clsCrypto(cifrada, False, "MARIA", True))
        ' Plain text that was never encrypted also decrypts to an empty string.
        Assert.Equal("", cry.clsCrypto("minha senha", False, "JOAO", True))
    End Sub

    <Fact>
    Public Sub clnUsuario_grava_e_busca()
        Executar("delete from cat.tbusuario where usuario = 'TESTEFUND'")
        Dim us As New clnUsuario
        us.usuario = "TESTEFUND"
        ' The apostrophe is expected to be dropped on save: the name read back is "Usuário
        ' OTeste".
        us.nome = "Usuário O'Teste"
        us.perfilsistema = "1"
        us.comissaovendas = 2.5D
        us.dataativacao = New Date(2024, 3, 1)
        us.Gravar()
        Dim lido As New clnUsuario
        lido.Buscar("usuario", "TESTEFUND")
        ' Buscar by user name is expected to find exactly one row, so NumRegistros is 1.
        Assert.Equal(1.0, lido.NumRegistros)
        Assert.Equal("Usuário OTeste", lido.nome)
        Assert.Equal(2.5D, lido.comissaovendas)
        Assert.Equal(New Date(2024, 3, 1), lido.dataativacao)
    End Sub

    <Fact>
    Public Sub Formatos_do_SQL_a_partir_do_que_se_digita_em_pt_BR()
        ' With pt-BR input the dot is the thousands separator and the comma the decimal one, so
        ' "1.234,56" becomes "1234.56"; empty text becomes "0".
        Assert.Equal("1234.56", FormatoDecimalSql("1.234,56"))
        Assert.Equal("0", FormatoDecimalSql(""))
        Assert.Equal("'2024-12-31'", FormatoDataSql("31/12/2024"))
        ' A date field's empty mask, slashes and blanks only, becomes SQL null instead of a quoted
        ' date.
        Assert.Equal("null", FormatoDataSql("  /  /"))
        Dim valor As New TextBox With {.Text = "12,345"}
        ' Typing 5 into "12,345" with two decimals gives "123,45": the digits 12345 are reread
        ' with the last two as decimals.
        Assert.Equal("123,45", FormataNum(valor, 12, New KeyEventArgs(Keys.D5), 2))
        valor.Text = "1.234.567,891"
        ' With 6 as the second argument, the longer text comes back cut to "1.234,56".
        Assert.Equal("1.234,56", FormataNum(valor, 6, New KeyEventArgs(Keys.D1), 2))
    End Sub

    <Fact>
    Public Sub Permissoes_seguem_tbalcada_e_o_administrador_pode_tudo()
        ' varCodUsuario is the global user the permission functions check; the rows for 9901 are
        ' deleted and inserted again, so earlier data does not count.
        varCodUsuario = 9901
        Executar("delete from cat.tbalcada where codusuario = 9901")
        Executar("insert into cat.tbalcada (codusuario, nomeform, acessar, incluir, alterar, excluir, imprimir, outro) values (9901, 'frmGeneros', 1, 1, 1, 0, 0, 0)")
        Assert.True(PodeIncluir("frmGeneros"))
        Assert.False(PodeExcluir("frmGeneros"))
        ' frmVariacoes has no tbalcada row for this user, so there is no insert right, yet
        ' PodeAcessar with True as second argument still answers True.
        Assert.False(PodeIncluir("frmVariacoes"))
        Assert.True(PodeAcessar("frmVariacoes", True))
        ' With vAdmin "3", PodeExcluir is True even though the row has excluir = 0.
        vAdmin = "3"
        Assert.True(PodeExcluir("frmGeneros"))
    End Sub

    <Fact>
    Public Sub Sem_licenca_confirmada_pelo_servidor_a_versao_e_FREE()
        ' The product key is arbitrary text, so carregaparametros loads the company name, but
        ' versaoComercial still answers FREE.
        Executar("update cat.tbparametros set nomerazao = 'EMPRESA TESTE', chaveproduto = 'QUALQUER CHAVE', validade = '2099-12-31', perfil = 0, qtdws = 5 where idparametro = 1")
        carregaparametros()
        Assert.True(vParametrosAtivos)
        Assert.Equal("EMPRESA TESTE", vNomeRazao)
        Assert.Equal("FREE", versaoComercial())
        ' No licence, a single workstation: another one active now already uses up the limit, whatever qtdws is.
        Executar("delete from cat.tbworkstations")
        Executar("insert into cat.tbworkstations (descricao, dataultimoacesso, horarioultimomovimento) values ('OUTRA', current_date, date_format(now(), '%H:%i:%s'))")
        Assert.False(chechaestacao(True))
        ' The count of 2 shows that this station was still recorded even though it was refused.
        Assert.Equal(2, CInt(Valor("select count(*) from cat.tbworkstations")))
        Executar("delete from cat.tbworkstations where descricao = 'OUTRA'")
        ' Once the other station is gone, this one is accepted.
        Assert.True(chechaestacao(False))
        ' The parameters go back to empty values and configPerf runs again, so later tests do not
        ' start with this test's company and limits.
        Executar("update cat.tbparametros set nomerazao = '', chaveproduto = '', validade = null, perfil = 6, qtdws = 0 where idparametro = 1")
        configPerf()
    End Sub

    <Fact>
    Public Sub gravaLog_registra_a_acao_e_os_campos_alterados()
        Executar("delete from cat.tblog where formulario = 'frmTesteLog'")
        Dim grupo As New GroupBox
        Dim descricao As New TextBox With {.Name = "txtdescricao", .Text = "antes"}
        grupo.Controls.Add(descricao)
        ' dadosatuais is taken before and after the edit, and both arrays go to gravaLog so it can
        ' record which fields changed.
        Dim originais As Array = dadosatuais(grupo)
        descricao.Text = "depois"
        gravaLog("TESTE", "Operador", "frmTesteLog", "Teste", OpLogAcao.alterar, "", "12", originais, dadosatuais(grupo), "tbteste")
        ' The test expects OpLogAcao.alterar to be stored as acao 3, and the id passed as the text
        ' "12" to be stored as idregistro 12.
        Dim idlog As Object = Valor("select idlog from cat.tblog where formulario = 'frmTesteLog' and acao = 3 and idregistro = 12")
        Assert.NotNull(idlog)
        ' The field is recorded as 'descricao', the control name without its "txt" prefix, with
        ' both the old text and the new text.
        Assert.Equal("depois", Valor("select depois from cat.tblogregistro where idlog = " & idlog & " and campo = 'descricao' and antes = 'antes'"))
    End Sub
    <Fact>
    Public Sub Comissao_do_vendedor_no_momento_dele_e_estorno()
        Executar("delete from cat.tbusuario where usuario = 'VENDTESTE'")
        Executar("insert into cat.tbusuario (usuario, nome, comissaovendas, momentocomissaoprod) values ('VENDTESTE', 'Vendedor', 5, '1')")
        Dim vendedor As Object = Valor("select codusuario from cat.tbusuario where usuario = 'VENDTESTE'")
        Executar("insert into cat.tborcamentos (tipooperacao, codvendedor, valortotal) values (2, " & vendedor & ", 200)")
        Dim venda As Object = Valor("select max(idorcamento) from cat.tborcamentos")
        ' The moment passed is 2 and the seller's is '1', so no commission row is written.
        atualizacomissaovendedor(venda, 2, False, 0)
        Assert.Null(Valor("select valor from cat.tbcomissoes where idorcamento = " & venda))
        atualizacomissaovendedor(venda, "1", False, 0)
        atualizacomissaovendedor(venda, "1", False, 0)
        ' Two calls with the matching moment still sum to 10, which is 5% of 200, so repeating the
        ' call does not add a second commission.
        Assert.Equal(10D, CDec(Valor("select sum(valor) from cat.tbcomissoes where idorcamento = " & venda & " and idprofissional = " & vendedor)))
        ' With True as the third argument, the commission is removed again.
        atualizacomissaovendedor(venda, "1", True, 0)
        Assert.Null(Valor("select valor from cat.tbcomissoes where idorcamento = " & venda))
    End Sub
    <Fact>
    Public Sub Gravar_uma_configuracao_mantem_as_outras()
        Dim Configuracoes = MileRo.My.MySettings.Default
        Dim Anterior As String = Configuracoes.usuariologin
        Configuracoes.usuariologin = "FULANO"
        Configuracoes.Save()
        ' Reload reads back what Save wrote, so the asserts check stored values: the saved login,
        ' and servidor and vcorfundoform keeping their defaults.
        Configuracoes.Reload()
        Assert.Equal("FULANO", Configuracoes.usuariologin)
        Assert.Equal("localhost", Configuracoes.servidor)
        Assert.Equal(Drawing.SystemColors.Control.ToArgb, Configuracoes.vcorfundoform.ToArgb)
        ' The previous login is restored and saved, so FULANO does not stay in the settings.
        Configuracoes.usuariologin = Anterior
        Configuracoes.Save()
    End Sub
End Class
