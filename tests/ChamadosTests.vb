Imports System.Globalization
Imports System.Threading

''' <summary>Calls, the handling of calls, maintenance contracts, the call's items and the address map.</summary>
Public Class ChamadosTests
    Implements IDisposable

    ''' <summary>
    ''' Six upper-case hex characters appended to every name the constructor inserts, so that
    ''' searches by name in a test find only the rows made for it; xUnit builds a new instance for
    ''' each test, so each test gets its own suffix and its own rows.
    ''' </summary>
    Private ReadOnly Sufixo As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
    ''' <summary>
    ''' Forms opened by Abre or added by hand, so that Dispose closes them even when an assertion
    ''' fails part-way.
    ''' </summary>
    Private ReadOnly Abertas As New List(Of Form)
    ''' <summary>
    ''' Keys read back with max(...) right after each insert, which only holds because no other
    ''' writer inserts into these tables meanwhile (test parallelization is disabled for the
    ''' assembly).
    ''' </summary>
    Private ReadOnly CodCliente, CodTipo, IdDefeito, CodTecnico, CodCondicao As Integer

    Public Sub New()
        Conectar()
        ' pt-BR so that values typed as "35,50" read as 35.5 and "01/03/2026" as the 1st of March,
        ' as the assertions further down expect.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        ' The street, number, city, state and CEP given here are the ones the map test expects
        ' joined into its URL.
        Executar("insert into cat.tbclientes (nomerazao, logradouroc, numeroc, cidadec, ufc, cepc) values ('CLIENTE " & Sufixo & "', 'RUA DAS FLORES', '100', 'RECIFE', 'PE', '50000000')")
        CodCliente = Valor("select max(codcliente) from cat.tbclientes")
        ' Phone and e-mail of this contact are what the call test expects copied into the call
        ' when JOANA is chosen.
        Executar("insert into cat.tbclientecontatos (codcliente, nomecontato, telefone, email) values (" & CodCliente & ", 'JOANA', '(81) 99999-0000', 'joana@exemplo.com')")
        Executar("insert into cat.tbtipoequipamento (descricao) values ('IMPRESSORA " & Sufixo & "')")
        CodTipo = Valor("select max(codtipoequipamento) from cat.tbtipoequipamento")
        ' The defect belongs to the equipment type above; the call and attendance tests pick it by
        ' description and expect IdDefeito stored.
        Executar("insert into cat.tbdefeitos (descricao, codtipoequipamento) values ('NAO IMPRIME " & Sufixo & "', " & CodTipo & ")")
        IdDefeito = Valor("select max(iddefeito) from cat.tbdefeitos")
        ' The technician is chosen in the call form by user name (TEC plus suffix) and expected
        ' back as CodTecnico.
        Executar("insert into cat.tbusuario (usuario, nome) values ('TEC" & Sufixo & "', 'TÉCNICO')")
        CodTecnico = Valor("select max(codusuario) from cat.tbusuario")
        Executar("insert into cat.tbcondicoespgto (descricao) values ('30 DIAS " & Sufixo & "')")
        CodCondicao = Valor("select max(codcondicoespgto) from cat.tbcondicoespgto")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Includes default-instance forms of My.Forms added by hand, not only those made by Abre.
        For Each f As Form In Abertas
            f.Dispose()
        Next
    End Sub

    ''' <summary>The control pNome of the form, as the user reaches it.</summary>
    Private Shared Function C(f As Form, pNome As String) As Object
        ' Controls.Find with True searches nested containers such as group boxes; (0) throws when
        ' no control has that name, so a renamed control fails the test here. The result is
        ' Object, so .Text and .PerformClick are late-bound.
        Return f.Controls.Find(pNome, True)(0)
    End Function

    ''' <summary>
    ''' Each form is listed in Abertas before Show, so it is disposed even if loading throws;
    ''' DoEvents lets pending messages run before the test touches its controls.
    ''' </summary>
    Private Function Abre(Of T As {Form, New})() As T
        Dim f As New T
        Abertas.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Types pValor in the field and leaves it, as the user does.</summary>
    Private Shared Sub Digita(f As Form, pCampo As String, pValor As String, pProximo As String)
        ' Focus moves into the field, the text is set, then focus moves on, so that whatever the
        ' form does on leaving the field runs; the tests rely on this to load a record by typing
        ' its code.
        C(f, pCampo).Focus()
        C(f, pCampo).Text = pValor
        C(f, pProximo).Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A call with location SALA 1 and travel value 20 and two items, S1 and S2, in that id order;
    ''' the attendance test expects the first two values untouched and the items shown in that
    ''' order.
    ''' </summary>
    Private Function NovoChamado() As Integer
        Executar("insert into cat.tbchamados (codcliente, data, horario, localparaatendimento, valordeslocamento) values (" & CodCliente & ", curdate(), '08:00', 'SALA 1', 20)")
        Dim id As Integer = Valor("select max(idchamado) from cat.tbchamados")
        For Each serie As String In {"S1", "S2"}
            Executar("insert into cat.tbchamadositens (idchamado, codtipoequipamento, nrserie, descdefeitoreclamado) values (" & id & ", " & CodTipo & ", '" & serie & "', 'PAPEL ENROSCA')")
        Next
        Return id
    End Function

    <Fact>
    Public Sub Chamado_aberto_com_cliente_contato_local_tecnico_e_itens_e_depois_alterado_e_achado()
        ' Inserts a 14:30 time with no validity dates only when none exists, so reruns on the same
        ' database add no duplicate; cboHorario must then offer "14:30".
        Executar("insert into cat.tbhorarios (horario) select '14:30' from dual where not exists (select 1 from cat.tbhorarios where horario = '14:30' and vigenciainicial is null and vigenciafinal is null)")
        Dim f = Abre(Of frmChamados)()
        C(f, "cmdAdd").PerformClick()
        ' Before saving, the code shows the <AUT> placeholder and the items group stays disabled.
        Assert.Equal("<AUT>", C(f, "txtCodigo").Text)
        Assert.False(C(f, "GroupBox3").Enabled)
        ' Setting the client code alone is expected to fill the name label, with no focus change.
        C(f, "txtcodcliente").Text = CodCliente.ToString
        Assert.Equal("CLIENTE " & Sufixo, C(f, "lblNomeRazao").Text)
        C(f, "cbonomecontato").Text = "JOANA"
        C(f, "txtlocalparaatendimento").Text = "SALA DOS SERVIDORES"
        C(f, "txtcidade").Text = "RECIFE"
        C(f, "cbocodtecnico").Text = "TEC" & Sufixo
        CType(C(f, "dtpdataprevista"), DateTimePicker).Value = Date.Today.AddDays(2)
        CType(C(f, "cboHorario"), ComboBox).SelectedItem = "14:30"
        ' Under pt-BR "35,50" is 35.5, checked against the stored decimal below.
        C(f, "mskvalordeslocamento").Text = "35,50"
        C(f, "btnConfirmarOperacao").PerformClick()
        ' After confirming, txtCodigo holds the id the new call got.
        Dim id As Integer = CInt(C(f, "txtCodigo").Text)
        Dim sql As String = " from cat.tbchamados where idchamado = " & id
        Assert.Equal(CodCliente, CInt(Valor("select codcliente" & sql)))
        Assert.Equal("(81) 99999-0000", Valor("select telefonecontato" & sql))
        Assert.Equal("joana@exemplo.com", Valor("select emailcontato" & sql))
        Assert.Equal(CodTecnico, CInt(Valor("select codtecnico" & sql)))
        Assert.Equal(Date.Today.AddDays(2), CDate(Valor("select dataprevista" & sql)))
        Assert.Equal("14:30", Valor("select horarioprevisto" & sql))
        Assert.Equal(35.5D, CDec(Valor("select valordeslocamento" & sql)))

        ' Items are added only once the call exists, and each is written at once: one grid row and
        ' one table row.
        C(f, "cboTipoEquipamento").Text = "IMPRESSORA " & Sufixo
        C(f, "cboDefeitoPadrao").Text = "NAO IMPRIME " & Sufixo
        C(f, "txtdescdefeito").Text = "MANCHA A FOLHA"
        C(f, "txtnrserie").Text = "SERIE-1"
        C(f, "btnAdicionaProduto").PerformClick()
        Assert.Equal(1, CType(C(f, "dtvItens"), DataGridView).Rows.Count)
        Dim item As String = " from cat.tbchamadositens where idchamado = " & id
        Assert.Equal(CodTipo, CInt(Valor("select codtipoequipamento" & item)))
        Assert.Equal(IdDefeito, CInt(Valor("select iddefeitoreclamado" & item)))
        Assert.Equal("SERIE-1", Valor("select nrserie" & item))

        ' A second confirm on the same record must update it, not insert another call.
        C(f, "txtlocalparaatendimento").Text = "RECEPÇÃO"
        C(f, "btnConfirmarOperacao").PerformClick()
        Assert.Equal("RECEPÇÃO", Valor("select localparaatendimento" & sql))

        ' Cancel clears the form; typing the id then has to reload the call with its items.
        C(f, "cmdCancelar").PerformClick()
        Assert.Equal("", C(f, "lblNomeRazao").Text)
        Digita(f, "txtCodigo", id.ToString, "txtcodcliente")
        Assert.Equal("CLIENTE " & Sufixo, C(f, "lblNomeRazao").Text)
        Assert.Equal("RECEPÇÃO", C(f, "txtlocalparaatendimento").Text)
        Assert.Equal("TEC" & Sufixo, C(f, "cbocodtecnico").Text)
        Assert.Equal("SERIE-1", CType(C(f, "dtvItens"), DataGridView).Rows(0).Cells("nrserie").Value)
    End Sub

    <Fact>
    Public Sub Atendimento_registra_o_defeito_achado_o_valor_de_cada_item_e_o_cancelamento()
        Dim id As Integer = NovoChamado()
        Dim f = Abre(Of frmChamadosAtendimento)()
        Digita(f, "txtCodigo", id.ToString, "txtnrserie")
        Dim grade = CType(C(f, "dtvItens"), DataGridView)
        Assert.Equal("CLIENTE " & Sufixo, C(f, "lblNomeRazao").Text)
        Assert.Equal(2, grade.Rows.Count)
        ' 80,00 + 40,50 = 120,50, the total expected in mskvalorcobrado and, as 120.5, in
        ' valorcobrado.
        Dim valores() As String = {"80,00", "40,50"}
        For i As Integer = 0 To 1
            ' Making a cell current selects the row, and the item's fields are expected to follow
            ' it: S1 for row 0, S2 for row 1.
            grade.CurrentCell = grade.Rows(i).Cells("descricao")
            Assert.Equal("S" & (i + 1), C(f, "txtnrserie").Text)
            C(f, "cbodefeitoconstatado").Text = "NAO IMPRIME " & Sufixo
            C(f, "txtdescdefeitoconstatado").Text = "TROCADO O ROLO"
            C(f, "mskvalor").Text = valores(i)
            ' Only the first item is marked as brought to the lab, hence sum(equipamentotrazido) =
            ' 1 below.
            CType(C(f, "chktrazidolaboratorio"), CheckBox).Checked = (i = 0)
            C(f, "btnAlteraProduto").PerformClick()
        Next
        Dim itens As String = " from cat.tbchamadositens where idchamado = " & id & " order by idchamadositens"
        ' Valor returns only the first row, so with the order by these check item S1.
        Assert.Equal(IdDefeito, CInt(Valor("select iddefeitoconstatado" & itens)))
        Assert.Equal("TROCADO O ROLO", Valor("select descdefeitoconstatado" & itens))
        Assert.Equal(1, CInt(Valor("select sum(equipamentotrazido)" & itens)))
        Assert.Equal("120,50", C(f, "mskvalorcobrado").Text)

        ' The cancellation reason is expected to be enabled only while cancelado is checked.
        Assert.False(C(f, "txtmotivocancelamento").Enabled)
        CType(C(f, "chkcancelado"), CheckBox).Checked = True
        Assert.True(C(f, "txtmotivocancelamento").Enabled)
        C(f, "txtmotivocancelamento").Text = "CLIENTE DESISTIU"
        C(f, "btnConfirmarOperacao").PerformClick()
        Dim sql As String = " from cat.tbchamados where idchamado = " & id
        ' The travel value must stay the 20 of NovoChamado and the location SALA 1, while the
        ' charged total and today's attendance date are written.
        Assert.Equal(120.5D, CDec(Valor("select valorcobrado" & sql)))
        Assert.Equal(20D, CDec(Valor("select valordeslocamento" & sql)))
        Assert.Equal(Date.Today, CDate(Valor("select dataatendimento" & sql)))
        Assert.True(CBool(Valor("select cancelado" & sql)))
        Assert.Equal("CLIENTE DESISTIU", Valor("select motivocancelamento" & sql))
        Assert.Equal("SALA 1", Valor("select localparaatendimento" & sql))
    End Sub

    <Fact>
    Public Sub Atendimento_de_chamado_sem_itens_nao_altera_o_item_do_chamado_visto_antes()
        Dim anterior As Integer = NovoChamado()
        Executar("update cat.tbchamadositens set descdefeitoconstatado = 'ROLO' where idchamado = " & anterior)
        ' A call with no item rows.
        Executar("insert into cat.tbchamados (codcliente, data) values (" & CodCliente & ", curdate())")
        Dim semItens As Integer = Valor("select max(idchamado) from cat.tbchamados")
        Dim f = Abre(Of frmChamadosAtendimento)()
        ' The codes are set straight into the field here, not through Digita.
        C(f, "txtCodigo").Text = anterior.ToString
        C(f, "cmdCancelar").PerformClick()
        C(f, "txtCodigo").Text = semItens.ToString
        C(f, "btnAlteraProduto").PerformClick()
        ' Both items of the call seen before must still read ROLO, so the alter button on the
        ' item-less call wrote nothing onto them.
        Assert.Equal(2, CInt(Valor("select count(*) from cat.tbchamadositens where descdefeitoconstatado = 'ROLO' and idchamado = " & anterior)))
    End Sub

    <Fact>
    Public Sub Contrato_gravado_com_cliente_datas_pagamento_e_equipamento_e_depois_alterado_e_achado()
        Dim f = Abre(Of frmClientecontratos)()
        C(f, "cmdAdd").PerformClick()
        Assert.Equal("<AUT>", C(f, "txtCodigo").Text)
        C(f, "cbocodcliente").Text = "CLIENTE " & Sufixo
        C(f, "txtnumerocontrato").Text = "CT-" & Sufixo
        ' Fixed dates, read back as dates; only datafinal is asserted.
        CType(C(f, "dtpdatainicio"), DateTimePicker).Value = New Date(2026, 1, 1)
        CType(C(f, "dtpdatafinal"), DateTimePicker).Value = New Date(2026, 12, 31)
        C(f, "cboCodcondicoespgto").Text = "30 DIAS " & Sufixo
        C(f, "cmdIncluir").PerformClick()
        Dim id As Integer = CInt(C(f, "txtCodigo").Text)
        Dim sql As String = " from cat.tbclientecontratos where idclientecontrato = " & id
        Assert.Equal(CodCliente, CInt(Valor("select codcliente" & sql)))
        Assert.Equal(New Date(2026, 12, 31), CDate(Valor("select datafinal" & sql)))
        Assert.Equal(CodCondicao, CInt(Valor("select codcondicoespgto" & sql)))

        ' After saving, the items group is expected to be enabled.
        Assert.True(C(f, "GroupBox3").Enabled)
        C(f, "btnAddtbclientecontratoitens").PerformClick()
        C(f, "cbocodtipoequipamento").Text = "IMPRESSORA " & Sufixo
        C(f, "txtnrserie").Text = "SERIE-9"
        C(f, "txtnrpatrimonio").Text = "PAT-9"
        C(f, "txtlocalizacao").Text = "2º ANDAR"
        ' Read under pt-BR as 1 March 2026, the date asserted below.
        C(f, "mskproximapreventiva").Text = "01/03/2026"
        C(f, "btnSavetbclientecontratoitens").PerformClick()
        Dim itens = CType(C(f, "dgvtbclientecontratoitens"), DataGridView)
        Assert.Equal(1, itens.Rows.Count)
        Dim item As String = " from cat.tbclientecontratoitens where idclientecontrato = " & id
        Assert.Equal(CodTipo, CInt(Valor("select codtipoequipamento" & item)))
        Assert.Equal("2º ANDAR", Valor("select localizacao" & item))
        Assert.Equal(New Date(2026, 3, 1), CDate(Valor("select proximapreventiva" & item)))
        ' estanocontrato is not set in the form, yet saving an item is expected to store it as
        ' true.
        Assert.True(CBool(Valor("select estanocontrato" & item)))

        C(f, "txtnumerocontrato").Text = "CT-" & Sufixo & "-2"
        C(f, "cmdAlterar").PerformClick()
        Assert.Equal("CT-" & Sufixo & "-2", Valor("select numerocontrato" & sql))

        C(f, "cmdCancelar").PerformClick()
        Assert.Equal(0, itens.Rows.Count)
        Digita(f, "txtCodigo", id.ToString, "txtnumerocontrato")
        Assert.Equal("CLIENTE " & Sufixo, C(f, "cbocodcliente").Text)
        Assert.Equal("30 DIAS " & Sufixo, C(f, "cboCodcondicoespgto").Text)
        ' The grid column is named numserie, while the table column is nrserie.
        Assert.Equal("SERIE-9", itens.Rows(0).Cells("numserie").Value)
        Assert.Equal("PAT-9", C(f, "txtnrpatrimonio").Text)
    End Sub

    <Fact>
    Public Sub Alterar_o_chamado_guarda_o_que_o_atendimento_registrou()
        Dim id As Integer = NovoChamado()
        ' Attendance fields are set straight in the table; saving the call from frmChamados must
        ' keep them and the two items.
        Executar("update cat.tbchamados set dataatendimento = curdate(), valorcobrado = 99, cancelado = 1, motivocancelamento = 'SEM PEÇA' where idchamado = " & id)
        Dim f = Abre(Of frmChamados)()
        Digita(f, "txtCodigo", id.ToString, "txtcodcliente")
        ' The attendance date is shown as dd/MM/yyyy.
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), C(f, "mskAtendimento").Text)
        C(f, "txtinstrucoes").Text = "LIGAR ANTES"
        C(f, "btnConfirmarOperacao").PerformClick()
        Dim sql As String = " from cat.tbchamados where idchamado = " & id
        Assert.Equal("LIGAR ANTES", Valor("select instrucoes" & sql))
        Assert.Equal(99D, CDec(Valor("select valorcobrado" & sql)))
        Assert.Equal("SEM PEÇA", Valor("select motivocancelamento" & sql))
        Assert.Equal(2, CInt(Valor("select count(*) from cat.tbchamadositens where idchamado = " & id)))
    End Sub

    <Fact>
    Public Sub Item_do_contrato_escolhido_na_grade_e_alterado_sem_repetir()
        ' Gravar returns the new id; the item is then inserted by SQL, as the only item of this
        ' contract.
        Dim contrato As New clnClientecontratos
        contrato.codcliente = CodCliente
        Dim id As Integer = contrato.Gravar()
        Executar("insert into cat.tbclientecontratoitens (idclientecontrato, codtipoequipamento, nrserie, avarias) values (" & id & ", " & CodTipo & ", 'A1', 'RISCO NA TAMPA')")
        Dim f = Abre(Of frmClientecontratos)()
        ' With one item, loading the contract is expected to show its damages, so saving updates
        ' that row: the count stays 1.
        Digita(f, "txtCodigo", id.ToString, "txtnumerocontrato")
        Assert.Equal("RISCO NA TAMPA", C(f, "txtavarias").Text)
        C(f, "txtavarias").Text = "TAMPA TROCADA"
        C(f, "btnSavetbclientecontratoitens").PerformClick()
        Assert.Equal(1, CInt(Valor("select count(*) from cat.tbclientecontratoitens where idclientecontrato = " & id)))
        Assert.Equal("TAMPA TROCADA", Valor("select avarias from cat.tbclientecontratoitens where idclientecontrato = " & id))
        contrato.idclientecontrato = id
        ' Deleting the contract is expected to delete its items too.
        contrato.Excluir()
        Assert.Equal(0, CInt(Valor("select count(*) from cat.tbclientecontratoitens where idclientecontrato = " & id)))
    End Sub

    <Fact>
    Public Sub Campos_do_item_do_contrato_seguem_o_perfil_dos_parametros()
        ' These globals outlive the test instance, so Finally puts vMostrarPlaca back to False;
        ' vMostrarImei is left False.
        vMostrarPlaca = True
        vMostrarImei = False
        Try
            Dim f = Abre(Of frmClientecontratos)()
            Assert.True(C(f, "mskplaca").Visible)
            Assert.False(C(f, "txtimei").Visible)
        Finally
            vMostrarPlaca = False
        End Try
    End Sub

    <Fact>
    Public Sub Mapa_do_chamado_montado_com_o_endereco_do_cliente()
        ' The default instance of frmChamados, made on first access and never shown, is the map's
        ' owner; the map is expected to take the client from its txtcodcliente.
        Dim chamados = Global.MileRo.My.MyProject.Forms.frmChamados
        Abertas.Add(chamados)
        C(chamados, "txtcodcliente").Text = CodCliente.ToString
        Dim mapa As New frmGoogleMaps
        Abertas.Add(mapa)
        mapa.Owner = chamados
        mapa.Show()
        Application.DoEvents()
        Assert.Equal("CLIENTE " & Sufixo, C(mapa, "lblCliente").Text)
        ' Parts joined with ", " and spaces as "+": "RUA DAS FLORES, 100, RECIFE, PE, 50000000"
        ' gives this query.
        Assert.Equal("https://maps.google.com/maps?q=RUA+DAS+FLORES,+100,+RECIFE,+PE,+50000000", mapa.urlEndereco())
        Assert.True(C(mapa, "btnRota").Enabled)
        C(mapa, "txtRua").Text = ""
        C(mapa, "txtCep").Text = ""
        ' With street and CEP blanked the exact expected text is "RECIFE,+PE,+", so any change in
        ' how empty parts are joined breaks this assertion.
        Assert.Equal("https://maps.google.com/maps?q=RECIFE,+PE,+", mapa.urlEndereco())
    End Sub

    <Fact>
    Public Sub Itens_do_chamado_trazidos_ao_laboratorio_vao_para_a_ordem_de_servico()
        Dim id As Integer = NovoChamado()
        ' Only S2 is marked as brought, with a tension of 220.
        Executar("update cat.tbchamadositens set equipamentotrazido = 1, tensao = '220' where idchamado = " & id & " and nrserie = 'S2'")
        Dim consulta As New frmConsultaItensChamado
        Abertas.Add(consulta)
        ' The call id reaches the query form through Tag, which has to be set before Show.
        consulta.Tag = id
        consulta.Show()
        Application.DoEvents()
        Dim grade = CType(C(consulta, "dtvItens"), DataGridView)
        ' Only items brought to the lab are expected in the grid: one row, S2.
        Assert.Equal(1, grade.Rows.Count)
        grade.CurrentCell = grade.Rows(0).Cells("descricao")
        C(consulta, "cmdOk").PerformClick()
        ' Ok is expected to fill the default instance of frmOrdemServico with the item's serial,
        ' tension and equipment type.
        Dim os = Global.MileRo.My.MyProject.Forms.frmOrdemServico
        Abertas.Add(os)
        Assert.Equal("S2", C(os, "txtnrserie").Text)
        Assert.Equal("220", C(os, "txttensaochegada").Text)
        Assert.Equal("IMPRESSORA " & Sufixo, C(os, "cboTipoEquipamento").Text)
    End Sub

End Class
