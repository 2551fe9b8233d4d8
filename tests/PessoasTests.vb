Imports System.Globalization
Imports System.Threading

''' <summary>
''' Answers the message boxes a form shows while a test drives it (the button whose text starts
''' with pResposta, else the first one) and keeps their texts.
''' </summary>
Friend Class Mensagens
    Implements IDisposable

    ''' <summary>
    ''' Texts of the boxes answered, in the order they appeared; the tests assert on this list
    ''' inside the Using block, while the timer is still running.
    ''' </summary>
    Public ReadOnly Textos As New List(Of String)
    ''' <summary>
    ''' Prefix compared with each button's text after "&amp;" is removed; when empty, no button
    ''' matches and the first button is clicked.
    ''' </summary>
    Private ReadOnly Resposta As String
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread's message loop. It fires only while that thread
    ''' pumps messages, either inside a modal box's own loop or during Application.DoEvents. That is
    ''' how it can answer a box that is blocking the test's click call. The interval is 50 ms.
    ''' </summary>
    Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 50}

    Public Sub New(Optional ByVal pResposta As String = "")
        Resposta = pResposta
        ' Started in the constructor so the timer is already running when the action inside the
        ' Using block opens its box.
        Relogio.Start()
    End Sub

    Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
        ' OpenForms is copied first with ToList because clicking a button closes the box, and that
        ' changes the collection while it is being walked.
        For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Depends on the box being a managed Form whose runtime type is named MessageBoxForm.
            ' The Visible check skips a box that has closed but is still listed.
            If Caixa.GetType.Name = "MessageBoxForm" AndAlso Caixa.Visible Then
                ' The text is read from the private msgbox_text field. If GetField finds no such
                ' field it returns Nothing, and GetValue then throws.
                Textos.Add(CStr(Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Caixa)))
                Dim Botoes As List(Of Button) = Caixa.Controls.OfType(Of Button).ToList
                ' Example: with Resposta "Y", a button labelled "&Yes" becomes "Yes", which starts
                ' with "Y", so that button is chosen. The comparison is case-sensitive.
                Dim Botao As Button = Botoes.FirstOrDefault(Function(b) Resposta <> "" AndAlso b.Text.Replace("&", "").StartsWith(Resposta))
                ' Botoes.First throws if the box has no buttons.
                If Botao Is Nothing Then Botao = Botoes.First
                ' The click closes the box, and the call that showed it returns to the code under
                ' test.
                Botao.PerformClick()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stopping the timer before disposing it means no later box is answered or recorded.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Relogio.Stop()
        Relogio.Dispose()
    End Sub
End Class

''' <summary>Runs pAcao once on the form named pNome when it is shown (a modal dialog the test opens through a button).</summary>
Friend Class QuandoAbrir
    Implements IDisposable

    Private ReadOnly Nome As String
    Private ReadOnly Acao As Action(Of Form)
    ''' <summary>
    ''' Same UI-thread timer as in Mensagens, here with a 100 ms interval. It ticks while the modal
    ''' dialog pumps messages.
    ''' </summary>
    Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 100}

    Public Sub New(ByVal pNome As String, ByVal pAcao As Action(Of Form))
        Nome = pNome
        Acao = pAcao
        Relogio.Start()
    End Sub

    ''' <summary>
    ''' Matches on the form's Name property, not its type, and only while the form is visible.
    ''' </summary>
    Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
        Dim Janela As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = Nome AndAlso f.Visible)
        If Janela Is Nothing Then Exit Sub
        ' The timer is stopped before Acao runs. Acao pumps messages through Clica's DoEvents,
        ' which could otherwise raise Tick again and run Acao a second time.
        Relogio.Stop()
        ' The test's click that opened the dialog returns only after the dialog closes. Each use
        ' here therefore ends by clicking cmdOk or calling f.Close().
        Acao(Janela)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Relogio.Stop()
        Relogio.Dispose()
    End Sub
End Class

''' <summary>Registers of people driven as a user would, against MariaDB.</summary>
Public Class PessoasTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It resets the
    ''' globals that Permissao_marcada_na_grade_vale_para_o_usuario changes.
    ''' </summary>
    Public Sub New()
        Conectar()
        ' The pt-BR culture uses a comma as the decimal separator. That is why "2,50" is read as
        ' 2.5 and why masked boxes show values such as "100,00".
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        varCodUsuario = 1
        vUsuario = "TESTE"
        vOperador = "Teste"
    End Sub

    ''' <summary>
    ''' Shows the form modelessly, then DoEvents lets its Load and Shown handlers finish before the
    ''' test touches any control.
    ''' </summary>
    Private Shared Function Abre(ByVal pForm As Form) As Form
        pForm.Show()
        Application.DoEvents()
        Return pForm
    End Function

    ''' <summary>The form's default instance (the one the program's forms write back into).</summary>
    Private Shared Function Padrao(ByVal pNome As String) As Form
        ' Reads the Friend static My.Forms property of the program's assembly, found through
        ' clsDados. The program's own code refers to forms through these default instances, so a
        ' dialog that writes a chosen code back reaches the default instance and not a form
        ' created with New.
        Dim Formularios As Object = GetType(clsDados).Assembly.GetType("MileRo.My.MyProject").GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        ' pNome is the property name, for example "FrmClientes". A My.Forms getter creates the
        ' instance if none exists.
        Return CType(Formularios.GetType.GetProperty(pNome).GetValue(Formularios), Form)
    End Function

    ''' <summary>The control named pNome on the form (late bound: the form's fields are Friend).</summary>
    Private Shared Function Campo(ByVal pForm As Form, ByVal pNome As String) As Object
        ' Find searches nested containers such as tab pages. Indexing with (0) throws when no
        ' control has that name.
        Return pForm.Controls.Find(pNome, True)(0)
    End Function

    ''' <summary>Clicks a button as the user does: its tab shown, the button focused, then clicked.</summary>
    Private Shared Sub Clica(ByVal pForm As Form, ByVal pNome As String)
        ' Implicit cast from Object to Button, which throws if the named control is not a Button.
        Dim Botao As Button = Campo(pForm, pNome)
        Dim Pai As Control = Botao.Parent
        ' Selects every enclosing TabPage up to the form, so nested tabs are all brought to front.
        ' PerformClick does nothing for a button that cannot be selected, such as one on a hidden
        ' page.
        Do While Pai IsNot Nothing
            If TypeOf Pai Is TabPage Then CType(Pai.Parent, TabControl).SelectedTab = CType(Pai, TabPage)
            Pai = Pai.Parent
        Loop
        Application.DoEvents()
        ' Focusing the button first makes the previously focused box lose focus and run its leave
        ' handlers, just as a mouse click would.
        Botao.Focus()
        Application.DoEvents()
        Botao.PerformClick()
    End Sub

    ''' <summary>Leaves a box as the user does: focus in, then out to pProximo.</summary>
    Private Shared Sub Sai(ByVal pCampo As Control, ByVal pProximo As Control)
        ' Entering and then leaving the box raises its Leave and validation handlers. The forms
        ' load records or look up data in those handlers.
        pCampo.Focus()
        Application.DoEvents()
        pProximo.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Any earlier row with this name is deleted first, so the select returns this row. The name
    ''' goes into the SQL between quotes, so it must not contain an apostrophe.
    ''' </summary>
    Private Shared Function NovoCliente(ByVal pNome As String) As Integer
        Executar("delete from cat.tbclientes where nomerazao = '" & pNome & "'")
        Executar("insert into cat.tbclientes (naturezajuridica, nomerazao, cpf, telefonecelular, status, dataatucadastral) values ('2', '" & pNome & "', '52998224725', '11987654321', '1', curdate())")
        Return CInt(Valor("select codcliente from cat.tbclientes where nomerazao = '" & pNome & "'"))
    End Function

    ''' <summary>
    ''' Also used on a form that is already open: Show then only activates it, and typing the code
    ''' and leaving the box reloads the record.
    ''' </summary>
    Private Shared Function CarregaCliente(ByVal pCliente As Form, ByVal pCodigo As Integer) As Form
        Abre(pCliente)
        Campo(pCliente, "txtCodCliente").Text = pCodigo.ToString
        Sai(Campo(pCliente, "txtCodCliente"), Campo(pCliente, "txtNomeRazao"))
        Return pCliente
    End Function

    <Fact>
    Public Sub Cliente_incluido_e_achado_pelo_codigo()
        ' Removes the row left by an earlier run, so the select by CNPJ finds only this insert.
        Executar("delete from cat.tbclientes where cnpj = '11222333000181'")
        Dim cli As Form = Abre(New FrmClientes)
        Clica(cli, "cmdAdd")
        ' After cmdAdd, the code box holds the placeholder "<AUT>" until the record is saved.
        Assert.Equal("<AUT>", Campo(cli, "txtCodCliente").Text)
        ' Index 0 is the nature that enables the CNPJ box, as
        ' Pessoa_juridica_e_conferida_pelo_CNPJ asserts.
        Campo(cli, "cboNaturezaJuridica").SelectedIndex = 0
        Campo(cli, "txtNomeRazao").Text = "ACME INCLUSAO TESTE LTDA"
        Campo(cli, "mskCNPJ").Text = "11222333000181"
        Campo(cli, "mskcelular1").Text = "11987654321"
        Using msg As New Mensagens
            Clica(cli, "cmdIncluir")
            ' Comparing against a one-element array also proves that exactly one box was shown.
            Assert.Equal({"Cliente Cadastrado com sucesso"}, msg.Textos)
        End Using
        Dim codigo As Object = Valor("select codcliente from cat.tbclientes where cnpj = '11222333000181'")
        cli.Close()

        ' A new form loads the record, so the assertions check what was stored rather than text
        ' left over in the first form.
        Dim outro As Form = CarregaCliente(New FrmClientes, CInt(codigo))
        Assert.Equal("ACME INCLUSAO TESTE LTDA", Campo(outro, "txtNomeRazao").Text)
        Assert.Equal("11987654321", Campo(outro, "mskcelular1").Text)
        ' cmdAlterar enabled shows that the form found the record and switched to editing.
        Assert.True(Campo(outro, "cmdAlterar").Enabled)
        outro.Close()
    End Sub

    <Fact>
    Public Sub Cliente_alterado_e_depois_excluido()
        ' The client is inserted by SQL, so this test depends only on the form's alter and delete
        ' paths.
        Dim codigo As Integer = NovoCliente("MARIA ALTERAR TESTE")
        Dim cli As Form = CarregaCliente(New FrmClientes, codigo)
        Campo(cli, "txtNomeFantasia").Text = "LOJA DA MARIA"
        Using msg As New Mensagens
            Clica(cli, "cmdAlterar")
            Assert.Equal({"Cadastro Alterado com Sucesso"}, msg.Textos)
        End Using
        ' The value is read back from the table to confirm that the alteration reached the
        ' database.
        Assert.Equal("LOJA DA MARIA", Valor("select nomefantasia from cat.tbclientes where codcliente = " & codigo))

        ' The record is loaded again before deleting, so the form is in its found-record state.
        CarregaCliente(cli, codigo)
        ' Answers the confirmation box with the button starting with "Y". The confirmation text is
        ' recorded too, which is why only Last is checked.
        Using msg As New Mensagens("Y")
            Clica(cli, "cmdExcluir")
            Assert.Equal("Registro Excluído com Sucesso", msg.Textos.Last)
        End Using
        ' Valor gives Nothing when the select returns no row.
        Assert.Null(Valor("select codcliente from cat.tbclientes where codcliente = " & codigo))
        cli.Close()
    End Sub

    <Fact>
    Public Sub Contato_e_referencia_gravados_e_listados_no_cliente()
        Dim codigo As Integer = NovoCliente("CLIENTE CONTATOS TESTE")
        ' Clearing the child rows makes Rows(0) and the counts below refer only to this test's
        ' entries.
        Executar("delete from cat.tbclientecontatos where codcliente = " & codigo)
        Executar("delete from cat.tbclientereferencias where codcliente = " & codigo)
        Dim cli As Form = CarregaCliente(New FrmClientes, codigo)

        Campo(cli, "txtNomeContatoTbCont").Text = "PEDRO"
        Campo(cli, "mskTelefoneTbCont").Text = "11912345678"
        ' Button4 saves the contact and Button1 saves the reference, as the selects that follow
        ' confirm.
        Clica(cli, "Button4")
        Campo(cli, "cboTipoReferencia").SelectedIndex = 0
        Campo(cli, "txtNomeReferencia").Text = "LOJA REFERENCIA"
        Campo(cli, "cboTipoReferenciaDada").SelectedIndex = 0
        Clica(cli, "Button1")

        Assert.Equal("PEDRO", Valor("select nomecontato from cat.tbclientecontatos where codcliente = " & codigo))
        ' The test expects index 0 of cboTipoReferenciaDada to be stored as 'P'.
        Assert.Equal("LOJA REFERENCIA", Valor("select nomereferencia from cat.tbclientereferencias where codcliente = " & codigo & " and tiporeferenciadada = 'P'"))
        ' Column 1 of each grid holds the name.
        Assert.Equal("PEDRO", Campo(cli, "dgvContatos").Rows(0).Cells(1).Value)
        Assert.Equal("LOJA REFERENCIA", Campo(cli, "dgvReferencias").Rows(0).Cells(1).Value)

        ' PEDRO picked in the grid, then Novo: the next contact saved is a new one, PEDRO stays.
        cli.GetType.GetMethod("dgvContatos_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cli, {Nothing, New DataGridViewCellEventArgs(1, 0)})
        ' Button6 clears the picked contact, so the next Button4 inserts a new row instead of
        ' updating the first one.
        Clica(cli, "Button6")
        Campo(cli, "txtNomeContatoTbCont").Text = "PAULA"
        Campo(cli, "mskTelefoneTbCont").Text = "11912345679"
        Clica(cli, "Button4")
        ' count(*) comes back as a 64-bit value, so the expected value is 2L. An Integer 2 would
        ' not be Equal to it.
        Assert.Equal(2L, Valor("select count(*) from cat.tbclientecontatos where codcliente = " & codigo & " and nomecontato in ('PEDRO', 'PAULA')"))
        cli.Close()
    End Sub

    <Fact>
    Public Sub Endereco_do_cliente_vem_do_CEP()
        ' Seeds a single CEP row so the lookup result is known.
        Executar("delete from cat.tbcep where cep = '01310100'")
        Executar("insert into cat.tbcep (cep, municipio, descricao, uf, tipologra, bairrosetor) values ('01310100', 'SAO PAULO', 'PAULISTA', 'SP', 'AVENIDA', 'BELA VISTA')")
        Dim cli As Form = Abre(New FrmClientes)
        Clica(cli, "cmdAdd")
        ' Focus is placed in the CEP box before typing, as a user would, so leaving it runs the
        ' lookup.
        Campo(cli, "mskCEPC").Focus()
        Application.DoEvents()
        Campo(cli, "mskCEPC").Text = "01310100"
        Sai(Campo(cli, "mskCEPC"), Campo(cli, "txtNumeroC"))
        ' The street type and the street description are joined with one space.
        Assert.Equal("AVENIDA PAULISTA", Campo(cli, "txtLogradouroC").Text)
        Assert.Equal("BELA VISTA", Campo(cli, "txtBairroC").Text)
        Assert.Equal("SP", Campo(cli, "cboUFC").Text)
        Assert.Equal("SAO PAULO", Campo(cli, "cboCidadeC").Text)
        cli.Close()
    End Sub

    <Fact>
    Public Sub Ficha_do_cliente_impressa()
        Dim codigo As Integer = NovoCliente("CLIENTE FICHA TESTE")
        Dim cli As Form = CarregaCliente(New FrmClientes, codigo)
        ' There is no printer here: the page is drawn as PrintDocument1 asks it, onto a picture.
        Dim pagina As New System.Drawing.Bitmap(850, 1100)
        ' Draws onto a bitmap of 850×1100. The margin rectangle starts at (50,50) and is 750×1000.
        Dim args As New System.Drawing.Printing.PrintPageEventArgs(System.Drawing.Graphics.FromImage(pagina), New System.Drawing.Rectangle(50, 50, 750, 1000),
                                                                    New System.Drawing.Rectangle(0, 0, 850, 1100), Nothing)
        ' The private PrintPage handler is called through reflection with a null sender.
        cli.GetType.GetMethod("PrintDocument1_PrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cli, {Nothing, args})
        ' The whole sheet fits on one page.
        Assert.False(args.HasMorePages)
        ' Range(start, count) scans x from 50 to 349 and y from 50 to 199. A new bitmap starts
        ' with every pixel at alpha 0, so any pixel with alpha above 0 means the handler drew near
        ' the top-left margin.
        Assert.True(Enumerable.Range(50, 150).Any(Function(y) Enumerable.Range(50, 300).Any(Function(x) pagina.GetPixel(x, y).A > 0)))
        cli.Close()
    End Sub

    <Fact>
    Public Sub Cliente_sem_nome_ou_com_CPF_invalido_nao_e_gravado()
        Executar("delete from cat.tbclientes where cpf = '11111111111'")
        Dim cli As Form = Abre(New FrmClientes)
        Clica(cli, "cmdAdd")
        ' Index 1 is the nature that uses the CPF box.
        Campo(cli, "cboNaturezaJuridica").SelectedIndex = 1
        Campo(cli, "mskCPF").Text = "11111111111"
        Campo(cli, "mskcelular1").Text = "11987654321"
        Using msg As New Mensagens
            Clica(cli, "cmdIncluir")
            ' Every error ends with vbCr and all errors share one box, name first and CPF second.
            Assert.Equal({"Informe o nome do cliente" & vbCr & "Informe um CPF válido" & vbCr}, msg.Textos)
        End Using
        ' Nothing was stored after the refused save.
        Assert.Null(Valor("select codcliente from cat.tbclientes where cpf = '11111111111'"))
        cli.Close()
    End Sub

    <Fact>
    Public Sub Pessoa_juridica_e_conferida_pelo_CNPJ()
        Dim cli As Form = Abre(New FrmClientes)
        Clica(cli, "cmdAdd")
        Campo(cli, "cboNaturezaJuridica").SelectedIndex = 0
        ' Choosing index 0 disables CPF and enables CNPJ before any value is typed.
        Assert.False(Campo(cli, "mskCPF").Enabled)
        Assert.True(Campo(cli, "mskCNPJ").Enabled)
        Campo(cli, "txtNomeRazao").Text = "EMPRESA CNPJ TESTE"
        Campo(cli, "mskCNPJ").Text = "11222333000100"
        Campo(cli, "mskcelular1").Text = "11987654321"
        Using msg As New Mensagens
            Clica(cli, "cmdIncluir")
            Assert.Equal({"Informe um CNPJ válido" & vbCr}, msg.Textos)
        End Using
        cli.Close()
    End Sub

    <Fact>
    Public Sub Fornecedor_gravado_com_um_contato()
        Executar("delete from cat.tbfornecedores where cnpj = '11222333000181'")
        Dim forn As Form = Abre(New frmFornecedores)
        Clica(forn, "cmdAdd")
        Campo(forn, "cboNaturezaJuridica").SelectedIndex = 0
        Campo(forn, "txtNomeRazao").Text = "FORNECEDOR TESTE LTDA"
        Campo(forn, "mskCNPJ").Text = "11222333000181"
        ' The apostrophe checks that a quoted value survives the save and the read-back.
        Campo(forn, "txtNomeFantasia").Text = "CASA D'AGUA"
        Using msg As New Mensagens
            Clica(forn, "cmdIncluir")
            Assert.Equal({"Fornecedor Cadastrado com sucesso"}, msg.Textos)
        End Using
        Dim codigo As Object = Valor("select codfornecedor from cat.tbfornecedores where cnpj = '11222333000181'")
        Assert.Equal("CASA D'AGUA", Valor("select nomefantasia from cat.tbfornecedores where codfornecedor = " & codigo))
        ' After the insert, the form shows the code it was given.
        Assert.Equal(codigo.ToString, Campo(forn, "txtCodFornecedor").Text)

        Campo(forn, "txtNomeContatoTbCont").Text = "ANA VENDAS"
        Campo(forn, "txtTelefoneTbCont").Text = "1133334444"
        Clica(forn, "Button4")
        Assert.Equal("ANA VENDAS", Valor("select nomecontato from cat.tbfornecedorcontatos where codfornecedor = " & codigo))
        ' Exactly one grid row, matching the single contact saved.
        Assert.Equal(1, Campo(forn, "dgvContatos").Rows.Count)

        ' ANA picked and changed; the next contact typed is a new one, ANA stays.
        forn.GetType.GetMethod("dgvContatos_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(forn, {Nothing, New DataGridViewCellEventArgs(1, 0)})
        Campo(forn, "txtCargoTbCont").Text = "GERENTE"
        Clica(forn, "Button4")
        Campo(forn, "txtNomeContatoTbCont").Text = "BETO LOGISTICA"
        Campo(forn, "txtTelefoneTbCont").Text = "1177778888"
        ' There is no Button6 here, yet the test expects this save to insert a second contact.
        Clica(forn, "Button4")
        Assert.Equal(2, Campo(forn, "dgvContatos").Rows.Count)
        Assert.Equal("GERENTE", Valor("select cargo from cat.tbfornecedorcontatos where nomecontato = 'ANA VENDAS' and codfornecedor = " & codigo))
        forn.Close()
    End Sub

    <Fact>
    Public Sub Usuario_gravado_com_a_senha_que_o_login_aceita()
        Executar("delete from cat.tbusuario where usuario = 'TESTEPES'")
        Dim usu As Form = Abre(New frmUsuario)
        Clica(usu, "cmdAdd")
        Campo(usu, "txtUsuario").Text = "TESTEPES"
        Campo(usu, "txtNome").Text = "Usuário de Teste"
        Campo(usu, "txtSenhaUsuario").Text = "SEGREDO"
        ' The test expects index 1 to be stored as perfilsistema "1".
        Campo(usu, "cboPerfilSistema").SelectedIndex = 1
        Campo(usu, "mskComissaoVendas").Text = "2,50"
        Using msg As New Mensagens
            Clica(usu, "cmdIncluir")
            Assert.Equal({"Usuário Cadastrado com sucesso"}, msg.Textos)
        End Using
        usu.Close()

        Dim gravado As New clnUsuario
        gravado.Buscar("usuario", "TESTEPES")
        Assert.Equal("1", gravado.perfilsistema)
        Assert.Equal(2.5D, gravado.comissaovendas)
        ' The stored password must differ from the typed one, ignoring case.
        Assert.NotEqual("segredo", gravado.senhausuario.ToLower)
        ' frmLogin accepts the typed password when it equals the stored one read back with the login as key.
        Assert.Equal("segredo", New ClsCrypto().clsCrypto(gravado.senhausuario, False, "TESTEPES", True).ToLower)
    End Sub

    <Fact>
    Public Sub Permissao_marcada_na_grade_vale_para_o_usuario()
        Executar("delete from cat.tbformularios where nomeform = 'frmTestePessoas'")
        Executar("insert into cat.tbformularios (descricaoform, nomeform) values ('Tela de teste', 'frmTestePessoas')")
        Executar("delete from cat.tbusuario where usuario = 'TESTEPERM'")
        ' A user inserted by SQL with perfilsistema '0'; its tbalcada rows are cleared below.
        Executar("insert into cat.tbusuario (usuario, nome, perfilsistema) values ('TESTEPERM', 'Permissao', '0')")
        Dim codigo As Integer = CInt(Valor("select codusuario from cat.tbusuario where usuario = 'TESTEPERM'"))
        Executar("delete from cat.tbalcada where codusuario = " & codigo)

        Dim usu As Form = Abre(New frmUsuario)
        Campo(usu, "txtCodigo").Text = codigo.ToString
        ' Leaving the code box loads the user and fills the permission grid Dgv2.
        Sai(Campo(usu, "txtCodigo"), Campo(usu, "txtNome"))
        Dim grade As DataGridView = Campo(usu, "Dgv2")
        ' First throws if no row shows the seeded form's description.
        Dim linha As DataGridViewRow = grade.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("descricaoform").Value = "Tela de teste")
        linha.Cells("acessar").Value = True
        ' Only acessar and incluir are ticked, so the exclude check below must be false.
        linha.Cells("incluir").Value = True
        ' Any box raised by the save is answered; its text is not checked.
        Using msg As New Mensagens
            Clica(usu, "btnGravar")
        End Using
        usu.Close()

        ' The checks then run for the new user with vAdmin cleared. The next test's constructor
        ' restores both values.
        vAdmin = ""
        varCodUsuario = codigo
        Assert.True(PodeIncluir("frmTestePessoas"))
        Assert.False(PodeExcluir("frmTestePessoas"))
    End Sub

    <Fact>
    Public Sub Login_de_outro_usuario_nao_e_aceito()
        Executar("delete from cat.tbusuario where usuario = 'TESTEDUPLO'")
        ' The login already exists before the form tries to add it.
        Executar("insert into cat.tbusuario (usuario, nome) values ('TESTEDUPLO', 'Primeiro')")
        Dim usu As Form = Abre(New frmUsuario)
        Clica(usu, "cmdAdd")
        Campo(usu, "txtUsuario").Text = "TESTEDUPLO"
        Using msg As New Mensagens
            Sai(Campo(usu, "txtUsuario"), Campo(usu, "txtNome"))
            ' Single also fails if more than one box appeared.
            Assert.StartsWith("Este login já pertence ao usuário", msg.Textos.Single)
        End Using
        ' After the refusal the form empties the login box.
        Assert.Equal("", Campo(usu, "txtUsuario").Text)
        usu.Close()
    End Sub

    <Fact>
    Public Sub CEP_cadastrado_e_depois_consultado()
        Executar("delete from cat.tbcep where cep = '88010000'")
        Dim cep As Form = Abre(New FrmCep)
        Campo(cep, "txtCEP").Text = "88010000"
        ' The CEP was just deleted, so leaving the box loads nothing and the fields are then typed
        ' by hand.
        Sai(Campo(cep, "txtCEP"), Campo(cep, "txtDescricao"))
        Campo(cep, "txtDescricao").Text = "FELIPE SCHMIDT"
        Campo(cep, "cboTipoLogra").Text = "RUA"
        Campo(cep, "txtBairroSetor").Text = "CENTRO"
        Campo(cep, "cboUF").Text = "SC"
        Campo(cep, "cboMunicipio").Text = "FLORIANOPOLIS"
        Using msg As New Mensagens
            Clica(cep, "cmdIncluir")
            ' The message ends with the CEP that was saved.
            Assert.Equal({"CEP Cadastrado com o código:88010000"}, msg.Textos)
        End Using
        Assert.Equal("FELIPE SCHMIDT", Valor("select descricao from cat.tbcep where cep = '88010000'"))

        Campo(cep, "txtCEP").Text = "88010000"
        ' Entering the same CEP again loads the stored row; cmdAlterar enabled shows the
        ' found-record state.
        Sai(Campo(cep, "txtCEP"), Campo(cep, "txtDescricao"))
        Assert.Equal("FELIPE SCHMIDT", Campo(cep, "txtDescricao").Text)
        Assert.Equal("FLORIANOPOLIS", Campo(cep, "cboMunicipio").Text)
        Assert.Equal("RUA", Campo(cep, "cboTipoLogra").Text)
        Assert.True(Campo(cep, "cmdAlterar").Enabled)
        cep.Close()
    End Sub

    <Fact>
    Public Sub Consulta_filtra_e_devolve_o_codigo_ao_cadastro()
        Dim codigo As Integer = NovoCliente("ZULEIDE CONSULTA TESTE")
        ' The default instance is used because the query dialog writes the chosen code back into
        ' it.
        Dim cli As Form = Abre(Padrao("FrmClientes"))
        ' Starts at -1, so if the dialog never opened, the assertion fails rather than matching by
        ' chance.
        Dim linhas As Integer = -1
        Using consulta As New QuandoAbrir("FrmConsulta",
                Sub(f)
                    Campo(f, "cmbCampo").Text = "nomerazao"
                    Campo(f, "cmbParam").Text = "Contenha"
                    Campo(f, "TxtBusca").Text = "ZULEIDE CONSULTA"
                    Clica(f, "cmdFiltrar")
                    Dim grade As DataGridView = Campo(f, "Dgv1C")
                    linhas = grade.Rows.Count
                    ' Makes row 0 the current row that cmdOk returns.
                    grade.CurrentCell = grade.Rows(0).Cells(1)
                    Clica(f, "cmdOk")
                End Sub)
            ' The dialog opens modally; this call returns after the action has pressed cmdOk.
            Clica(cli, "cmdPesquisar")
        End Using
        ' Lets messages still queued after the dialog closed run before the code box is read.
        Application.DoEvents()
        ' A single row, because NovoCliente removed any other client with this name.
        Assert.Equal(1, linhas)
        Assert.Equal(codigo.ToString, Campo(cli, "txtCodCliente").Text)
        cli.Close()
    End Sub

    <Fact>
    Public Sub Consulta_de_fornecedores_filtra_pelo_campo()
        Executar("delete from cat.tbfornecedores where nomerazao = 'XAVIER FILTRO TESTE'")
        Executar("insert into cat.tbfornecedores (naturezajuridica, nomerazao, status) values ('1', 'XAVIER FILTRO TESTE', '1')")
        ' The code is kept as Object and compared through ToString with the box's text.
        Dim codigo As Object = Valor("select codfornecedor from cat.tbfornecedores where nomerazao = 'XAVIER FILTRO TESTE'")
        Dim forn As Form = Abre(Padrao("frmFornecedores"))
        Dim linhas As Integer = -1
        Using consulta As New QuandoAbrir("FrmConsulta",
                Sub(f)
                    Campo(f, "cmbCampo").Text = "nomerazao"
                    Campo(f, "cmbParam").Text = "Contenha"
                    Campo(f, "TxtBusca").Text = "XAVIER FILTRO"
                    Clica(f, "cmdFiltrar")
                    Dim grade As DataGridView = Campo(f, "Dgv1C")
                    linhas = grade.Rows.Count
                    grade.CurrentCell = grade.Rows(0).Cells(1)
                    Clica(f, "cmdOk")
                End Sub)
            ' Same flow as the client query, opened from the supplier form's default instance.
            Clica(forn, "cmdPesquisar")
        End Using
        Application.DoEvents()
        Assert.Equal(1, linhas)
        Assert.Equal(codigo.ToString, Campo(forn, "txtCodFornecedor").Text)
        forn.Close()
    End Sub

    <Fact>
    Public Sub Pesquisa_de_pessoas_acha_pelo_nome()
        Dim codigo As Integer = NovoCliente("WALDEMAR PESSOAS TESTE")
        Dim cli As Form = Abre(Padrao("FrmClientes"))
        Dim achados As Integer = -1
        Using pesquisa As New QuandoAbrir("frmConsultaPessoas",
                Sub(f)
                    Campo(f, "txtPesquisaPessoa").Text = "WALDEMAR PESSOAS"
                    Clica(f, "btnPesquisaPessoa")
                    Dim grade As DataGridView = Campo(f, "dtvPessoas")
                    achados = grade.Rows.Count
                    ' Here column 0 is made current before cmdOk.
                    grade.CurrentCell = grade.Rows(0).Cells(0)
                    Clica(f, "cmdOk")
                End Sub)
            Clica(cli, "btnPesquisaPessoa")
        End Using
        Assert.Equal(1, achados)
        ' The search dialog wrote the code back into the default client form.
        Assert.Equal(codigo.ToString, Campo(cli, "txtCodCliente").Text)
        cli.Close()
    End Sub

    <Fact>
    Public Sub Pesquisa_de_pessoas_para_na_ultima_pagina_cheia()
        Executar("delete from cat.tbclientes where nomerazao like 'PAGINA CHEIA TESTE%'")
        For i As Integer = 1 To 4
            ' Four rows share the prefix the search uses.
            Executar("insert into cat.tbclientes (naturezajuridica, nomerazao, status) values ('2', 'PAGINA CHEIA TESTE " & i & "', '1')")
        Next
        Dim f As Form = New frmConsultaPessoas
        ' Set before the form is shown, so it is in place when the load code runs.
        Campo(f, "lblTabela").Text = "TBCLIENTES"
        Abre(f)
        ' Four rows at two per page make two pages.
        Campo(f, "mskRegistrosPorPagina").Text = "2"
        Campo(f, "txtPesquisaPessoa").Text = "PAGINA CHEIA TESTE"
        Clica(f, "btnPesquisaPessoa")
        Clica(f, "btnProximo")
        Assert.Equal("Pág.: 2/2", Campo(f, "lblQtd").Text)
        Using msg As New Mensagens
            ' Next on the last page shows the warning and leaves page and rows unchanged.
            Clica(f, "btnProximo")
            Assert.Equal({"ùltima página!"}, msg.Textos)
        End Using
        Assert.Equal("Pág.: 2/2", Campo(f, "lblQtd").Text)
        Assert.Equal(2, CType(Campo(f, "dtvPessoas"), DataGridView).RowCount)
        f.Close()
    End Sub

    <Fact>
    Public Sub Log_mostra_o_que_gravaLog_registrou_do_cliente()
        Dim codigo As Integer = NovoCliente("CLIENTE LOG TESTE")
        ' The default instance is loaded with the client inserted by NovoCliente.
        Dim cli As Form = CarregaCliente(Padrao("FrmClientes"), codigo)
        Campo(cli, "txtNomeFantasia").Text = "FANTASIA NOVA"
        Using msg As New Mensagens
            Clica(cli, "cmdAlterar")
        End Using
        ' Reloading the record before opening the log.
        CarregaCliente(cli, codigo)
        Dim acoes As New List(Of String)
        Dim campos As New List(Of String)
        Using log As New QuandoAbrir("frmConsultaLog",
                Sub(f)
                    Dim grade As DataGridView = Campo(f, "Dgv1")
                    For Each linha As DataGridViewRow In grade.Rows
                        acoes.Add(linha.Cells("acao").Value.ToString)
                    Next
                    grade.CurrentCell = grade.Rows(0).Cells(0)
                    grade.Rows(0).Cells(0).Selected = True
                    ' The private detail loader is called with row 0's first cell text, and it
                    ' fills Dgv2 with the changed fields.
                    f.GetType.GetMethod("atualizagriddetalhes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {grade.Rows(0).Cells(0).Value.ToString})
                    For Each linha As DataGridViewRow In CType(Campo(f, "Dgv2"), DataGridView).Rows
                        campos.Add(linha.Cells("campo").Value.ToString)
                    Next
                    ' Closing the log form lets the click on btnLog return.
                    f.Close()
                End Sub)
            Clica(cli, "btnLog")
        End Using
        ' NovoCliente inserts by SQL, so the alteration is the only logged action the test
        ' expects.
        Assert.Equal({"Alterou Registro"}, acoes)
        Assert.Contains("NomeFantasia", campos)
        cli.Close()
    End Sub

    <Fact>
    Public Sub Agenda_marca_e_remarca_o_servico()
        ' All time slots are replaced, so the horario combo offers only these two.
        Executar("delete from cat.tbhorarios")
        Executar("insert into cat.tbhorarios (horario) values ('08:00'), ('09:00')")
        Executar("delete from cat.tbtipoequipamento where descricao = 'IMPRESSORA TESTE'")
        Executar("insert into cat.tbtipoequipamento (descricao) values ('IMPRESSORA TESTE')")
        Executar("delete from cat.tbusuario where nome = 'TECNICO AGENDA'")
        Executar("insert into cat.tbusuario (usuario, nome) values ('TECAGENDA', 'TECNICO AGENDA')")
        Dim tecnico As Integer = CInt(Valor("select codusuario from cat.tbusuario where nome = 'TECNICO AGENDA'"))
        ' Clearing this technician's appointments lets the select below find just the new one.
        Executar("delete from cat.tbagenda where idtecnico = " & tecnico)
        Dim cliente As Integer = NovoCliente("CLIENTE AGENDA TESTE")

        Dim agenda As Form = New frmAgenda
        Campo(agenda, "txtCodigo").Text = "<AUT>"
        Abre(agenda)
        Campo(agenda, "mskdata").Value = Date.Today.AddDays(1)
        Campo(agenda, "cboHorario").SelectedItem = "09:00"
        Campo(agenda, "cboidtecnico").SelectedItem = "TECNICO AGENDA"
        Campo(agenda, "cbocodtipoequipamento").SelectedItem = "IMPRESSORA TESTE"
        Campo(agenda, "cbocodcliente").Text = "CLIENTE AGENDA TESTE"
        ' The client is given directly by name text and code label.
        Campo(agenda, "lblcodcliente").Text = cliente.ToString
        Campo(agenda, "cboStatus").SelectedIndex = 1
        Using msg As New Mensagens
            Clica(agenda, "cmdIncluir")
            Assert.Equal({"Registro cadastrado com sucesso"}, msg.Textos)
        End Using
        ' Found by technician, slot and client, which together identify the new row.
        Dim id As Object = Valor("select idagenda from cat.tbagenda where idtecnico = " & tecnico & " and horario = '09:00' and codcliente = " & cliente)
        Assert.NotNull(id)

        Dim remarcar As New frmAgenda
        Campo(remarcar, "txtCodigo").Text = id.ToString
        Abre(remarcar)
        Assert.Equal("09:00", Campo(remarcar, "cboHorario").Text)
        Campo(remarcar, "cboHorario").SelectedItem = "08:00"
        ' Status index 3 is saved together with the new slot.
        Campo(remarcar, "cboStatus").SelectedIndex = 3
        Using msg As New Mensagens
            Clica(remarcar, "cmdAlterar")
            Assert.Equal({"Agendamento Alterado com Sucesso"}, msg.Textos)
        End Using
        Assert.Equal("08:00", Valor("select horario from cat.tbagenda where idagenda = " & id))
    End Sub

    <Fact>
    Public Sub Agenda_recusa_horario_ja_ocupado_pelo_tecnico()
        Executar("delete from cat.tbhorarios")
        Executar("insert into cat.tbhorarios (horario) values ('10:00')")
        Executar("delete from cat.tbusuario where nome = 'TECNICO OCUPADO'")
        Executar("insert into cat.tbusuario (usuario, nome) values ('TECOCUPADO', 'TECNICO OCUPADO')")
        Dim tecnico As Integer = CInt(Valor("select codusuario from cat.tbusuario where nome = 'TECNICO OCUPADO'"))
        Executar("delete from cat.tbagenda where idtecnico = " & tecnico)
        ' The date is formatted as yyyy-MM-dd for the SQL, whatever the current culture.
        Executar("insert into cat.tbagenda (data, horario, idtecnico, status) values ('" & Date.Today.ToString("yyyy-MM-dd") & "', '10:00', " & tecnico & ", 1)")

        Dim agenda As Form = New frmAgenda
        Campo(agenda, "txtCodigo").Text = "<AUT>"
        Abre(agenda)
        Campo(agenda, "mskdata").Value = Date.Today
        Campo(agenda, "cboHorario").SelectedItem = "10:00"
        Campo(agenda, "cboidtecnico").SelectedItem = "TECNICO OCUPADO"
        Using msg As New Mensagens
            Clica(agenda, "cmdIncluir")
            Assert.Contains("Este horário já está comprometido para esse técnico", msg.Textos.Single)
        End Using
        ' Still one appointment, so the refused save wrote nothing.
        Assert.Equal(1, CInt(Valor("select count(*) from cat.tbagenda where idtecnico = " & tecnico)))
        agenda.Close()
    End Sub

    <Fact>
    Public Sub Cliente_rapido_da_agenda_volta_para_ela()
        Executar("delete from cat.tbclientes where nomerazao = 'RAPIDO AGENDA TESTE'")
        Dim agenda As Form = Abre(Padrao("frmAgenda"))
        Dim rapido As Form = Padrao("frmClienteResumido")
        ' Tag names the form that receives the new client. The assertions expect the default
        ' frmAgenda to get its code and name.
        rapido.Tag = "frmAgenda"
        Abre(rapido)
        Campo(rapido, "txtNomeRazao").Text = "RAPIDO AGENDA TESTE"
        Campo(rapido, "mskcelular1").Text = "21998765432"
        Clica(rapido, "cmdIncluir")
        Dim codigo As Object = Valor("select codcliente from cat.tbclientes where nomerazao = 'RAPIDO AGENDA TESTE'")
        Assert.Equal(codigo.ToString, Campo(agenda, "lblcodcliente").Text)
        Assert.Equal("RAPIDO AGENDA TESTE", Campo(agenda, "cbocodcliente").Text)
        agenda.Close()
    End Sub

    <Fact>
    Public Sub Dados_de_contato_do_cliente_corrigidos()
        Dim codigo As Integer = NovoCliente("CLIENTE CONTATO OS TESTE")
        Dim dados As New frmClientesDadosContato
        ' Set before showing, so the form loads this client's contact data.
        Campo(dados, "lblCodCliente").Text = codigo.ToString
        Abre(dados)
        Assert.Equal("11987654321", Campo(dados, "mskcelular1").Text)
        Campo(dados, "mskcelular1").Text = "11976543210"
        Campo(dados, "txtEmailGeral").Text = "contato@exemplo.com.br"
        Clica(dados, "cmdAlterar")
        Assert.Equal("11976543210", Valor("select telefonecelular from cat.tbclientes where codcliente = " & codigo))
        Assert.Equal("contato@exemplo.com.br", Valor("select emailgeral from cat.tbclientes where codcliente = " & codigo))
        ' Correcting the contact data leaves the name unchanged.
        Assert.Equal("CLIENTE CONTATO OS TESTE", Valor("select nomerazao from cat.tbclientes where codcliente = " & codigo))
    End Sub
End Class
