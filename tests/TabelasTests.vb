Imports System.Globalization
Imports System.Threading

''' <summary>
''' Small tables: FrmTabelas, frmTabelasFilhas and the registers that inherit FrmTabelas, used
''' as the user uses them (the messages answered by Mensagens, the search by QuandoAbrir), against MariaDB.
''' </summary>
Public Class TabelasTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so this runs before each one. It
    ''' connects, and it sets pt-BR so that typed values such as "2,50" and "5,00" and the formatted
    ''' totals read as the forms expect. It also sets vAdmin, which the group permission test clears
    ''' for its own user check.
    ''' </summary>
    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
    End Sub

    ''' <summary>Opens the register as the menu does: the default instance, with the table in Tag.</summary>
    Private Shared Function Abre(Of T As FrmTabelas)(ByVal pTela As T, Optional ByVal pTabela As String = Nothing) As T
        ' The table goes into Tag only when one is passed. Registers opened with no table keep the
        ' Tag they already carry; the CST test reads that Tag before the form is even shown.
        If pTabela IsNot Nothing Then pTela.Tag = pTabela
        pTela.Show()
        ' Pumps pending window messages so the form has finished showing before the test types
        ' into it or clicks its buttons.
        Application.DoEvents()
        Return pTela
    End Function

    ''' <summary>Finds through the search (FrmConsulta) the row whose column pColuna holds pValor and hands it back to the register.</summary>
    Private Shared Sub Pesquisa(ByVal pCadastro As FrmTabelas, ByVal pColuna As String, ByVal pValor As String)
        ' The handler has to be registered before cmdPesquisar is clicked, because FrmConsulta
        ' opens during that click; the Using block ties it to this one search.
        Using Consulta As New QuandoAbrir("FrmConsulta",
                Sub(f)
                    ' Find with True searches nested containers too, and taking the first result
                    ' requires a control with that name to exist on the search form.
                    Dim Grade As DataGridView = f.Controls.Find("Dgv1C", True)(0)
                    For Each Linha As DataGridViewRow In Grade.Rows
                        ' Every matching row moves the current cell, so with duplicates the last
                        ' match wins. With no match the grid keeps the row it already had, and
                        ' cmdOk hands that row back.
                        If CStr(Linha.Cells(pColuna).Value) = pValor Then Grade.CurrentCell = Linha.Cells(0)
                    Next
                    CType(f.Controls.Find("cmdOk", True)(0), Button).PerformClick()
                End Sub)
            pCadastro.cmdPesquisar.PerformClick()
        End Using
        ' Lets the messages raised by the returned row be processed before the caller reads the
        ' register's fields.
        Application.DoEvents()
    End Sub

    ''' <summary>Chooses in the combo of a parent table the item whose text is pTexto.</summary>
    Private Shared Sub Escolhe(ByVal pCadastro As FrmTabelas, ByVal pCombo As String, ByVal pTexto As String)
        ' The ControlCollection indexer looks only among GroupBox1's direct children, so the combo
        ' must sit there and not inside a nested panel.
        Dim Combo As ComboBox = pCadastro.GroupBox1.Controls(pCombo)
        ' FindStringExact gives -1 when no item's text matches exactly, and SelectedIndex -1
        ' leaves nothing selected, so a misspelt pTexto clears the combo instead of failing here.
        Combo.SelectedIndex = Combo.FindStringExact(pTexto)
    End Sub

    ''' <summary>
    ''' In the register's search, types pBusca in the argument and filters, on the field the search opens with, and
    ''' hands the first row back to the register; gives that field and what its column listed.
    ''' </summary>
    Private Shared Function Filtra(ByVal pCadastro As FrmTabelas, ByVal pBusca As String) As List(Of String)
        ' The first entry is the field the search opened on and the rest are that column's values
        ' after filtering. {"descricao", "ELETRO FILTRO"} therefore means the search opened on
        ' descricao and the filter left exactly one row.
        Dim Visto As New List(Of String)
        Using Consulta As New QuandoAbrir("FrmConsulta",
                Sub(f)
                    ' Read before anything is changed, so it records the default field the search
                    ' opens with.
                    Dim Campo As String = f.Controls.Find("cmbCampo", True)(0).Text
                    Visto.Add(Campo)
                    f.Controls.Find("TxtBusca", True)(0).Text = pBusca
                    CType(f.Controls.Find("cmdFiltrar", True)(0), Button).PerformClick()
                    Dim Grade As DataGridView = f.Controls.Find("Dgv1C", True)(0)
                    For Each Linha As DataGridViewRow In Grade.Rows
                        Visto.Add(CStr(Linha.Cells(Campo).Value))
                    Next
                    ' The filter must leave at least one row, since Rows(0) is taken and handed
                    ' back to the register.
                    Grade.CurrentCell = Grade.Rows(0).Cells(0)
                    CType(f.Controls.Find("cmdOk", True)(0), Button).PerformClick()
                End Sub)
            pCadastro.cmdPesquisar.PerformClick()
        End Using
        Application.DoEvents()
        Return Visto
    End Function

    <Fact>
    Public Sub FrmTabelas_inclui_altera_acha_e_exclui_causas_e_bancos()
        ' The LIKE patterns remove both the original name and its " 2" rename from earlier runs,
        ' so each run inserts the only row with that description.
        Executar("delete from cat.tbcausas where descricao like 'CAUSA TESTE%'")
        Executar("delete from cat.tbbancos where descricao like 'BANCO TESTE%'")
        ' The same round trip runs on two tables whose key columns differ, idcausa and codbanco,
        ' through the one generic register that reads its table from Tag.
        For Each Tabela As String In {"TBCAUSAS", "TBBANCOS"}
            Dim Chave As String = If(Tabela = "TBCAUSAS", "idcausa", "codbanco")
            Dim Nome As String = If(Tabela = "TBCAUSAS", "CAUSA TESTE", "BANCO TESTE")
            Dim Tela As FrmTabelas = Abre(Global.MileRo.My.MyProject.Forms.FrmTabelas, Tabela)
            Tela.cmdAdd.PerformClick()
            Tela.txtDescricao.Text = Nome
            ' Only the bank table has a number field; its "999" is checked in the database right
            ' after the include.
            If Tabela = "TBBANCOS" Then Tela.GroupBox1.Controls("txtnumbanco").Text = "999"
            Tela.cmdIncluir.PerformClick()
            ' The tests expect Valor to give Nothing when no row matches, which both this NotNull
            ' and the Null after the delete rely on. The description is unique because of the
            ' cleanup above.
            Dim Codigo As Object = Valor("select " & Chave & " from cat." & Tabela & " where descricao = '" & Nome & "'")
            Assert.NotNull(Codigo)
            ' The saved record comes back to the form with the code it got.
            Assert.Equal(CStr(Codigo), Tela.txtCodigo.Text)
            If Tabela = "TBBANCOS" Then Assert.Equal("999", Valor("select numbanco from cat.tbbancos where codbanco = " & Codigo))

            Tela.txtDescricao.Text = Nome & " 2"
            Tela.cmdAlterar.PerformClick()
            Assert.Equal(Nome & " 2", Valor("select descricao from cat." & Tabela & " where " & Chave & " = " & Codigo))
            ' After an alteration the register holds no current record, so the code field is empty
            ' and the search below has to bring the record back.
            Assert.Equal("", Tela.txtCodigo.Text)

            ' Searching by the renamed description means a match also proves the alteration
            ' reached the table the search reads.
            Pesquisa(Tela, "descricao", Nome & " 2")
            Assert.Equal(CStr(Codigo), Tela.txtCodigo.Text)
            Assert.Equal(Nome & " 2", Tela.txtDescricao.Text)

            ' The delete must raise exactly one prompt, "Confirma ?", and the answer supplied
            ' through Mensagens has to let it proceed, since the row is checked as gone right
            ' after.
            Using Msg As New Mensagens("Y")
                Tela.cmdExcluir.PerformClick()
                Assert.Equal({"Confirma ?"}, Msg.Textos)
            End Using
            Assert.Null(Valor("select " & Chave & " from cat." & Tabela & " where " & Chave & " = " & Codigo))
            ' Closing disposes the default instance, so the next pass through My.Forms.FrmTabelas
            ' gets a new form that takes the next table from Tag.
            Tela.Close()
        Next
    End Sub

    <Fact>
    Public Sub Pesquisa_de_departamentos_e_de_formas_de_cada_condicao_filtra_pelo_campo_em_que_abre()
        ' Reruns start clean: the FILTRO departments, then the items linking forms to conditions
        ' before the forms and the condition themselves.
        Executar("delete from cat.tbdepartamento where descricao like '% FILTRO'")
        Executar("insert into cat.tbdepartamento (descricao) values ('INFORMATICA FILTRO'), ('ELETRO FILTRO')")
        Executar("delete from cat.tbformapgtoitens where idformaefetivapg in (select idformaefetivapg from cat.tbformaefetivapg where descricao like '% FILTRO')")
        Executar("delete from cat.tbformaefetivapg where descricao like '% FILTRO'")
        Executar("insert into cat.tbformaefetivapg (descricao) values ('PIX FILTRO'), ('BOLETO FILTRO')")
        Executar("delete from cat.tbcondicoespgto where descricao = 'CONDICAO FILTRO'")
        Executar("insert into cat.tbcondicoespgto (descricao) values ('CONDICAO FILTRO')")
        ' The cross join links the single FILTRO condition to each FILTRO form, giving two items,
        ' one for PIX FILTRO and one for BOLETO FILTRO.
        Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) select c.codcondicoespgto, f.idformaefetivapg from cat.tbcondicoespgto c, cat.tbformaefetivapg f where c.descricao = 'CONDICAO FILTRO' and f.descricao like '% FILTRO'")

        Dim Departamentos As FrmTabelas = Abre(Global.MileRo.My.MyProject.Forms.FrmTabelas, "TBDEPARTAMENTO")
        ' The search must open on descricao and the exact text must leave one row; that row's code
        ' then arrives in txtCodigo.
        Assert.Equal({"descricao", "ELETRO FILTRO"}, Filtra(Departamentos, "ELETRO FILTRO"))
        Assert.Equal(CStr(Valor("select coddepartamento from cat.tbdepartamento where descricao = 'ELETRO FILTRO'")), Departamentos.txtCodigo.Text)
        Departamentos.Close()

        ' The forma column is the description of tbformaefetivapg in PesquisarGrid's grid.
        Dim Formas As FrmTabelas = Abre(Global.MileRo.My.MyProject.Forms.frmFormapgtoitens)
        ' Here the search opens on forma, and the code handed back is the item's own id, not the
        ' payment form's, as the join below checks.
        Assert.Equal({"forma", "BOLETO FILTRO"}, Filtra(Formas, "BOLETO FILTRO"))
        Assert.Equal(CStr(Valor("select i.idformapgtoitens from cat.tbformapgtoitens i join cat.tbformaefetivapg f on f.idformaefetivapg = i.idformaefetivapg where f.descricao = 'BOLETO FILTRO'")), Formas.txtCodigo.Text)
        Formas.Close()
    End Sub

    <Fact>
    Public Sub Pesquisa_por_igual_acha_o_nome_com_barra_e_campo_que_nao_e_coluna_lista_todos()
        ' The % patterns also catch the backslash names inserted below.
        Executar("delete from cat.tbalmoxarifados where nome like 'DEPOSITO%FILTRO'")
        Executar("delete from cat.tbbancos where descricao like 'BANCO%FILTRO'")
        ' MariaDB reads the doubled backslash in the SQL literal as one, so the stored name is
        ' DEPOSITO\A FILTRO, the same text the VB string later types into the search.
        Executar("insert into cat.tbalmoxarifados (nome) values ('DEPOSITO\\A FILTRO')")
        Executar("insert into cat.tbbancos (descricao) values ('BANCO\\A FILTRO')")
        Dim Visto As New List(Of String)
        ' A typed register and the generic one opened on TBBANCOS go through the same steps; their
        ' search columns differ, nome versus descricao.
        For Each Tela As FrmTabelas In {Abre(Global.MileRo.My.MyProject.Forms.frmAlmoxarifados), Abre(Global.MileRo.My.MyProject.Forms.FrmTabelas, "TBBANCOS")}
            Dim Coluna As String = If(TypeOf Tela Is frmAlmoxarifados, "nome", "descricao")
            Using Consulta As New QuandoAbrir("FrmConsulta",
                    Sub(f)
                        Dim Campo As ComboBox = f.Controls.Find("cmbCampo", True)(0)
                        Dim Param As ComboBox = f.Controls.Find("cmbParam", True)(0)
                        Dim Grade As DataGridView = f.Controls.Find("Dgv1C", True)(0)
                        ' An exception inside the handler is recorded as its message in Visto, so
                        ' a failure shows up in the final comparison instead of escaping from the
                        ' search window.
                        Try
                            Campo.SelectedIndex = Campo.FindStringExact(Coluna)
                            ' With "=" chosen, the test expects exactly the one row whose name
                            ' holds the backslash.
                            Param.SelectedIndex = Param.FindStringExact("=")
                            f.Controls.Find("TxtBusca", True)(0).Text = If(Coluna = "nome", "DEPOSITO\A FILTRO", "BANCO\A FILTRO")
                            CType(f.Controls.Find("cmdFiltrar", True)(0), Button).PerformClick()
                            For Each Linha As DataGridViewRow In Grade.Rows
                                Visto.Add(CStr(Linha.Cells(Coluna).Value))
                            Next
                            ' This field name is not a grid column; the test expects the filter
                            ' then to list every row of the table, compared with count(*) below.
                            Campo.Text = Coluna & "x"
                            CType(f.Controls.Find("cmdFiltrar", True)(0), Button).PerformClick()
                            Visto.Add(CStr(Grade.Rows.Count))
                        Catch ex As Exception
                            Visto.Add(ex.Message)
                        End Try
                        ' The search is closed, not confirmed, so no row is handed back to the
                        ' register.
                        f.Close()
                    End Sub)
                Tela.cmdPesquisar.PerformClick()
            End Using
            Tela.Close()
        Next
        ' For each register: first the exact match, then the row count for the field that is not a
        ' column.
        Assert.Equal({"DEPOSITO\A FILTRO", CStr(Valor("select count(*) from cat.tbalmoxarifados")),
                      "BANCO\A FILTRO", CStr(Valor("select count(*) from cat.tbbancos"))}, Visto)
    End Sub

    <Fact>
    Public Sub Modelo_so_se_grava_com_o_fabricante_e_volta_com_ele()
        ' The model is removed before its manufacturer, and the manufacturer is recreated so that
        ' its code is known.
        Executar("delete from cat.tbmarcamodelo where descricao = 'MODELO TESTE'")
        Executar("delete from cat.tbfabricante where nomefabricante = 'FABRICANTE TESTE'")
        Executar("insert into cat.tbfabricante (nomefabricante) values ('FABRICANTE TESTE')")
        Dim Fabricante As Object = Valor("select codfabricante from cat.tbfabricante where nomefabricante = 'FABRICANTE TESTE'")
        Dim Tela As frmTabelasFilhas = Abre(Global.MileRo.My.MyProject.Forms.frmTabelasFilhas, "TBMARCAMODELO")
        Tela.cmdAdd.PerformClick()
        Tela.txtDescricao.Text = "MODELO TESTE"
        ' With no manufacturer chosen, the include must show only the required-field message, with
        ' its trailing newline, and save nothing.
        Using Msg As New Mensagens
            Tela.cmdIncluir.PerformClick()
            Assert.Equal({"Fabricante é obrigatório" & Environment.NewLine}, Msg.Textos)
        End Using
        Assert.Null(Valor("select codmarcamodelo from cat.tbmarcamodelo where descricao = 'MODELO TESTE'"))

        Escolhe(Tela, "cbocodfabricante", "FABRICANTE TESTE")
        Tela.cmdIncluir.PerformClick()
        ' The model is saved with the chosen manufacturer's code, compared as the raw value Valor
        ' returns.
        Assert.Equal(Fabricante, Valor("select codfabricante from cat.tbmarcamodelo where descricao = 'MODELO TESTE'"))

        ' Cancel leaves the new record, so the search below is what fills the form, including the
        ' manufacturer combo shown by name.
        Tela.cmdCancelar.PerformClick()
        Pesquisa(Tela, "Descricao", "MODELO TESTE")
        Assert.Equal("FABRICANTE TESTE", Tela.GroupBox1.Controls("cbocodfabricante").Text)
        Tela.Close()
    End Sub

    <Fact>
    Public Sub Condicao_de_pagamento_pede_o_intervalo_de_mais_de_uma_parcela_e_grava_os_numeros()
        ' The account is recreated so the combo has a known item to choose.
        Executar("delete from cat.tbcondicoespgto where descricao = 'CONDICAO TESTE'")
        Executar("delete from cat.tbcodcontabil where descricao = 'CONTA TESTE'")
        Executar("insert into cat.tbcodcontabil (descricao) values ('CONTA TESTE')")
        Dim Tela As frmcondicoespgto = Abre(New frmcondicoespgto)
        Dim Campos As Control.ControlCollection = Tela.GroupBox1.Controls
        Tela.cmdAdd.PerformClick()
        Tela.txtDescricao.Text = "CONDICAO TESTE"
        ' Three instalments with no interval must be refused with the interval message alone.
        Campos("txtqtdparcelas").Text = "3"
        Using Msg As New Mensagens
            Tela.cmdIncluir.PerformClick()
            Assert.Equal({"Informe o intervalo em dias entre as parcelas" & Environment.NewLine}, Msg.Textos)
        End Using
        Campos("txtintervaloparcelas").Text = "30"
        CType(Campos("chkentrada"), CheckBox).Checked = True
        ' Read with the pt-BR decimal comma, so it is saved as 2.5.
        Campos("txtacrescimopecas").Text = "2,50"
        Escolhe(Tela, "cbocodcontabil", "CONTA TESTE")
        Tela.cmdIncluir.PerformClick()
        ' Rows(0) requires the include to have saved the condition; the whole row is read so every
        ' field set above can be checked.
        Dim Gravada As DataRow = New clsDados().RetornarDataSet("select * from cat.tbcondicoespgto where descricao = 'CONDICAO TESTE'").Tables(0).Rows(0)
        Assert.Equal(3, CInt(Gravada("qtdparcelas")))
        Assert.Equal(30, CInt(Gravada("intervaloparcelas")))
        Assert.True(CBool(Gravada("entrada")))
        Assert.Equal(2.5D, CDec(Gravada("acrescimopecas")))
        Assert.Equal(Valor("select codcontabil from cat.tbcodcontabil where descricao = 'CONTA TESTE'"), Gravada("codcontabil"))
        Tela.Close()
    End Sub

    <Fact>
    Public Sub CFOP_e_UF_fora_do_formato_sao_recusados()
        Executar("delete from cat.tbcfop where descricao = 'CFOP TESTE'")
        Executar("delete from cat.tbestados where descricao = 'ESTADO TESTE'")
        Dim Cfop As frmCfop = Abre(New frmCfop)
        Cfop.cmdAdd.PerformClick()
        Cfop.txtDescricao.Text = "CFOP TESTE"
        ' Three digits, refused with the four-digit message.
        Cfop.txtcfop.Text = "510"
        Dim Estado As frmEstados = Abre(New frmEstados)
        Estado.cmdAdd.PerformClick()
        Estado.txtDescricao.Text = "ESTADO TESTE"
        ' A digit in the UF, refused with the two-letter message.
        Estado.txtuf.Text = "S1"
        ' Both forms are filled before either is saved, so the two refusals fall in one Mensagens
        ' scope, in click order.
        Using Msg As New Mensagens
            Cfop.cmdIncluir.PerformClick()
            Estado.cmdIncluir.PerformClick()
            Assert.Equal({"CFOP deve ter quatro algarismos" & Environment.NewLine, "UF deve ter duas letras" & Environment.NewLine}, Msg.Textos)
        End Using
        ' Accepted with the dot and stored exactly as typed.
        Cfop.txtcfop.Text = "5.102"
        Cfop.cmdIncluir.PerformClick()
        Estado.txtuf.Text = "SP"
        Estado.cmdIncluir.PerformClick()
        Assert.Equal("5.102", Valor("select cfop from cat.tbcfop where descricao = 'CFOP TESTE'"))
        Assert.Equal("SP", Valor("select uf from cat.tbestados where descricao = 'ESTADO TESTE'"))
        Cfop.Close()
        Estado.Close()
    End Sub

    <Fact>
    Public Sub CST_de_ICMS_IPI_e_PIS_grava_as_marcas_como_o_produto_as_procura()
        ' These registers set their table in Tag when built, so Tag can drive the cleanup before
        ' Abre shows the form.
        For Each Tela As FrmTabelas In {New frmTribicms, New frmTribipi, New frmTribpis}
            Executar("delete from cat." & LCase(Tela.Tag) & " where descricao = 'CST TESTE'")
            Abre(Tela)
            Tela.cmdAdd.PerformClick()
            Tela.txtDescricao.Text = "CST TESTE"
            ' Only ativo is checked; simplesnacional is left alone and is expected to be saved as
            ' false.
            CType(Tela.GroupBox1.Controls("chkativo"), CheckBox).Checked = True
            Tela.cmdIncluir.PerformClick()
            ' frmProdutos lists the tax situations with ativo = formatoBoleano(True).
            Assert.NotNull(Valor("select descricao from cat." & LCase(Tela.Tag) & " where descricao = 'CST TESTE' and ativo = " & formatoBoleano(True) &
                                 " and simplesnacional = " & formatoBoleano(False)))
            Tela.Close()
        Next
    End Sub

    <Fact>
    Public Sub Municipio_novo_fica_com_o_codigo_do_IBGE_digitado()
        ' The code the user types is the key here, so the cleanup goes by that IBGE code.
        Executar("delete from cat.tbmunicipio where codmunibge = '9999998'")
        Dim Tela As frmMunicipio = Abre(Global.MileRo.My.MyProject.Forms.frmMunicipio)
        Tela.cmdAdd.PerformClick()
        ' Typed after Add and expected to stay, so the register must keep the typed code rather
        ' than put its own there.
        Tela.txtCodigo.Text = "9999998"
        Assert.Equal("9999998", Tela.txtCodigo.Text)
        Tela.txtDescricao.Text = "MUNICIPIO TESTE"
        Tela.txtcoduf.Text = "99"
        Tela.cmdIncluir.PerformClick()
        Assert.Equal("MUNICIPIO TESTE", Valor("select descricao from cat.tbmunicipio where codmunibge = '9999998' and coduf = '99'"))
        ' After the include the record stays on the form, so alteration is enabled for it.
        Assert.True(Tela.cmdAlterar.Enabled)

        ' The search hands back the IBGE code and the UF's.
        Tela.cmdCancelar.PerformClick()
        Pesquisa(Tela, "codmunibge", "9999998")
        Assert.Equal("9999998", Tela.txtCodigo.Text)
        Assert.Equal("MUNICIPIO TESTE", Tela.txtDescricao.Text)
        Assert.Equal("99", Tela.txtcoduf.Text)

        ' A name with an apostrophe is saved as typed.
        Tela.txtDescricao.Text = "PAU D'ARCO"
        Tela.cmdAlterar.PerformClick()
        Assert.Equal("PAU D'ARCO", Valor("select descricao from cat.tbmunicipio where codmunibge = '9999998'"))
        Tela.Close()
    End Sub

    <Fact>
    Public Sub Horario_sem_fim_de_vigencia_continua_vigente()
        ' The time itself is stored in horario, typed into the description field, and serves as
        ' the cleanup key.
        Executar("delete from cat.tbhorarios where horario = '23:59'")
        Dim Tela As frmHorarios = Abre(New frmHorarios)
        Tela.cmdAdd.PerformClick()
        Tela.txtDescricao.Text = "23:59"
        ' Only the start of validity is typed; no end date is given.
        Tela.GroupBox1.Controls("txtvigenciainicial").Text = "01/01/2020"
        Tela.cmdIncluir.PerformClick()
        Assert.Equal(New Date(2020, 1, 1), Valor("select vigenciainicial from cat.tbhorarios where horario = '23:59'"))
        ' Today's date goes in as text formatted by the pt-BR culture, and the open-ended row must
        ' be among those in force.
        Dim Vigentes As DataTable = New clnHorarios().PesquisarVigente(Date.Today.ToString).Tables(0)
        Assert.Contains("23:59", Vigentes.Rows.Cast(Of DataRow).Select(Function(h) CStr(h("horario"))))
        Tela.Close()
    End Sub

    <Fact>
    Public Sub Grupo_de_usuarios_da_ao_usuario_as_permissoes_marcadas()
        ' The group's permission rows are removed before the group itself.
        Executar("delete from cat.tbalcadasgrupo where idgrupousuario in (select idgrupousuario from cat.tbgrupousuarios where descricao = 'GRUPO TESTE')")
        Executar("delete from cat.tbgrupousuarios where descricao = 'GRUPO TESTE'")
        ' Inserted only when missing, so reruns do not add a second frmCores row.
        If Valor("select idformulario from cat.tbformularios where nomeform = 'frmCores'") Is Nothing Then
            Executar("insert into cat.tbformularios (descricaoform, nomeform) values ('Cores', 'frmCores')")
        End If
        Dim Tela As frmGrupousuarios = Abre(New frmGrupousuarios)
        Tela.cmdAdd.PerformClick()
        Tela.txtDescricao.Text = "GRUPO TESTE"
        Tela.cmdIncluir.PerformClick()
        Dim Grupo As Integer = CInt(Tela.txtCodigo.Text)
        ' The new group has a row, with nothing allowed, for each form.
        Assert.Equal(CInt(Valor("select count(*) from cat.tbformularios")), Tela.dgvAlcadas.Rows.Count)
        ' Rows are matched by the form description read from tbformularios, and only incluir is
        ' ticked, only for frmCores.
        For Each Linha As DataGridViewRow In Tela.dgvAlcadas.Rows
            If CStr(Linha.Cells("descricaoform").Value) = CStr(Valor("select descricaoform from cat.tbformularios where nomeform = 'frmCores'")) Then Linha.Cells("incluir").Value = True
        Next
        ' Alterar saves the grid's marks for the group.
        Tela.cmdAlterar.PerformClick()
        Tela.Close()

        ' Leftovers for user 9902 are removed so that the only permissions come from the group.
        Executar("delete from cat.tbalcada where codusuario = 9902")
        Executar("delete from cat.tbusuario where codusuario = 9902")
        Executar("insert into cat.tbusuario (codusuario, usuario, idgrupousuario) values (9902, 'TESTEGRUPO', " & Grupo & ")")
        ' With vAdmin empty and varCodUsuario set, the checks below are made for this user; the
        ' constructor sets vAdmin again for the next test.
        vAdmin = ""
        varCodUsuario = 9902
        ' Include was ticked and delete was not, so only the first is granted.
        Assert.True(PodeIncluir("frmCores"))
        Assert.False(PodeExcluir("frmCores"))
    End Sub

    <Fact>
    Public Sub Check_list_da_OS_traz_os_itens_do_equipamento_e_grava_as_marcas()
        Executar("delete from cat.tbtipoequipamento where descricao = 'EQUIPAMENTO CHK'")
        Executar("insert into cat.tbtipoequipamento (descricao) values ('EQUIPAMENTO CHK')")
        Dim Tipo As Object = Valor("select codtipoequipamento from cat.tbtipoequipamento where descricao = 'EQUIPAMENTO CHK'")
        ' Two check-list items plus one found item make the three rows the grid must show.
        Executar("insert into cat.tbitenschk (codtipoequipamento, descricao) values (" & Tipo & ", 'LIGA'), (" & Tipo & ", 'TELA')")
        Executar("insert into cat.tbitensencontrados (codtipoequipamento, descricao) values (" & Tipo & ", 'CARREGADOR')")
        Executar("insert into cat.tbos (codcliente, codtipoequipamento) values (0, " & Tipo & ")")
        ' max(idos) picks the OS inserted just above.
        Dim Os As Object = Valor("select max(idos) from cat.tbos")
        Dim Tela As frmOrdemServicochk = Abre(New frmOrdemServicochk)
        ' Typing the OS code loads the items; no button is clicked.
        Tela.txtCodigo.Text = CStr(Os)
        Assert.Equal(3, Tela.dgvItens.Rows.Count)
        For Each Linha As DataGridViewRow In Tela.dgvItens.Rows
            If CStr(Linha.Cells("descricao").Value) = "CARREGADOR" Then Linha.Cells("marcado").Value = True
        Next
        Tela.cmdAlterar.PerformClick()
        ' All three items are stored, and only one is marked: the found item, saved with tipo 'E'.
        Assert.Equal(1, CInt(Valor("select count(*) from cat.tboschk where idos = " & Os & " and marcado = 1 and tipo = 'E'")))
        Assert.Equal(3, CInt(Valor("select count(*) from cat.tboschk where idos = " & Os)))

        ' Retyping the code reloads from tboschk, and only CARREGADOR comes back marked.
        Tela.txtCodigo.Text = CStr(Os)
        Assert.Equal({"CARREGADOR"}, Tela.dgvItens.Rows.Cast(Of DataGridViewRow).Where(Function(l) CBool(l.Cells("marcado").Value)).Select(Function(l) CStr(l.Cells("descricao").Value)))
        Tela.Close()
    End Sub

End Class
