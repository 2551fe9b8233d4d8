Imports System.Globalization
Imports System.Threading

''' <summary>Service orders: the order, its quote, its closing and the order search, driven as a user would.</summary>
Public Class OsTests
    Implements IDisposable

    ''' <summary>Answers the message boxes shown while it lives (the button starting with pResposta, else the first) and keeps their texts.</summary>
    Private Class Caixas
        Implements IDisposable
        Public ReadOnly Textos As New List(Of String)
        Private ReadOnly Resposta As String
        ''' <summary>
        ''' Runs on the UI thread, so it only ticks while a message loop runs: inside a modal
        ''' message box's own loop, or during the Application.DoEvents calls the helpers make after
        ''' each step.
        ''' </summary>
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 50}

        ''' <summary>
        ''' Answering starts as soon as the object exists, so any box shown later in the test is
        ''' answered until Dispose stops the timer.
        ''' </summary>
        Public Sub New(Optional ByVal pResposta As String = "")
            Resposta = pResposta
            Relogio.Start()
        End Sub

        ''' <summary>
        ''' The open forms are copied to a list first, because clicking a button closes its box and
        ''' changes Application.OpenForms while it is being walked.
        ''' </summary>
        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToList
                ' A box is recognised by its form's type name and only while visible, so a box
                ' that is closing but still listed is not read twice.
                If Caixa.GetType.Name = "MessageBoxForm" AndAlso Caixa.Visible Then
                    ' The text is read through reflection on a non-public field, and before the
                    ' click, since the click closes the box and hands control back to the code
                    ' that showed it.
                    Textos.Add(CStr(Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Caixa)))
                    Dim Botoes = Caixa.Controls.OfType(Of Button).ToList
                    ' Mnemonic ampersands are dropped before the prefix test, so a pResposta of
                    ' "N" matches a button shown as "&Não". With an empty pResposta nothing
                    ' matches here and the first button is used.
                    Dim Botao As Button = Botoes.FirstOrDefault(Function(b) Resposta <> "" AndAlso b.Text.Replace("&", "").StartsWith(Resposta))
                    If Botao Is Nothing Then Botao = Botoes.First
                    ' The click closes the box with that button's result, and the program's code
                    ' that showed it continues from there.
                    Botao.PerformClick()
                End If
            Next
        End Sub

        ''' <summary>
        ''' After this no box is answered, so a box shown later would wait for a user.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>Runs pAcao once on the window named pNome when it shows (a dialog opened by the step under test).</summary>
    Private Class QuandoAbrir
        Implements IDisposable
        Private ReadOnly Nome As String
        Private ReadOnly Acao As Action(Of Form)
        ''' <summary>
        ''' Polls every 100 ms. The dialog is usually shown modally by the step under test, so the
        ''' polling runs inside that dialog's message loop while the step is still blocked.
        ''' </summary>
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 100}

        ''' <summary>
        ''' Because the timer starts here, the object must be created before the step that opens the
        ''' dialog; the tests do this by wrapping the step in a Using block.
        ''' </summary>
        Public Sub New(ByVal pNome As String, ByVal pAcao As Action(Of Form))
            Nome = pNome
            Acao = pAcao
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            ' Matches the form's Name and needs it visible, so a hidden instance left over from an
            ' earlier step is ignored.
            Dim Janela As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = Nome AndAlso f.Visible)
            If Janela Is Nothing Then Exit Sub
            ' The timer is stopped before pAcao runs, because pAcao clicks buttons and pumps
            ' messages; a tick arriving meanwhile would otherwise run pAcao a second time on the
            ' same window.
            Relogio.Stop()
            ' Closing the dialog from within pAcao ends its modal loop, which lets the blocked
            ' step under test return.
            Acao(Janela)
        End Sub

        ''' <summary>
        ''' Ends the polling at the end of the Using block; if the window never showed, pAcao never
        ''' ran.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The time down to milliseconds, e.g. 14:05:09.123 gives "T140509123". Every name the test
    ''' inserts carries it, so lookups by name find this test's rows among rows kept from earlier
    ''' tests and runs.
    ''' </summary>
    Private ReadOnly Prefixo As String = "T" & DateTime.Now.ToString("HHmmssfff")
    ''' <summary>Every message box of the test is answered and kept, so none can hold the run.</summary>
    Private ReadOnly Msg As New Caixas

    ''' <summary>
    ''' Runs before each test, which gets a fresh instance, and puts the program's global settings
    ''' into a known state that earlier tests may have changed.
    ''' </summary>
    Public Sub New()
        Conectar()
        ' All typed and asserted texts follow this culture: decimal comma as in "150,00",
        ' thousands dot as in "1.000,00", and dates as dd/MM/yyyy, also for ToShortDateString.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        varCodUsuario = 1
        vUsuario = "TESTE"
        vOperador = "Teste"
        ' The main window, which the quote opens in, ends the program unless the login was done.
        LoginSis = True
        vParametrosAtivos = True
        vcaixaobrigatorio = False
        ' SMS off and 20 orders a page, as the program starts: other tests turn SMS on and the paging test saves 2 a page.
        vSMS = False
        Global.MileRo.My.MySettings.Default.qtdregpgos = 20
        ' A fresh order form: other tests leave its default instance, never shown, holding the number of a bare order.
        Global.MileRo.My.MyProject.Forms.frmOrdemServico = Nothing
        ' Inserted only when missing, so repeated runs keep a single 'Em bancada' status; the
        ' manual status test picks it by that text.
        Executar("insert into cat.tbstatus (descricao) select 'Em bancada' from dual where not exists (select 1 from cat.tbstatus where descricao = 'Em bancada')")
    End Sub

    ''' <summary>
    ''' Closes the windows the tests open, by their names, while boxes are still answered, and only
    ''' then stops the answering, so a box raised while closing cannot hold the run.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Fecha("frmFechaOS", "frmStatusManual", "frmOrcamentoServ", "frmOrdemServico", "frmConsultaServicos", "MDIMenuPrinMileRo")
        Msg.Dispose()
    End Sub

#Region "Ajudas"

    ''' <summary>The form's default instance, the one the program's forms talk to.</summary>
    Private Shared Function Padrao(ByVal pNome As String) As Form
        ' Reaches the VB My.Forms object through reflection on the non-public static Forms
        ' property of My.MyProject, found in the assembly that holds clsDados.
        Dim Formularios As Object = GetType(clsDados).Assembly.GetType("MileRo.My.MyProject").GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        ' The property named pNome returns the default instance, which My.Forms creates anew when
        ' it is Nothing or disposed; this is why assigning Nothing in the constructor and closing
        ' a shown form both lead to a fresh form here.
        Return CType(Formularios.GetType.GetProperty(pNome).GetValue(Formularios), Form)
    End Function

    Private Shared Function Abre(ByVal pForm As Form) As Form
        ' Shown non-modally, so the call returns at once; DoEvents then lets Load and the first
        ' layout run before the test reads any control.
        pForm.Show()
        Application.DoEvents()
        Return pForm
    End Function

    Private Shared Function Campo(ByVal pForm As Form, ByVal pNome As String) As Object
        ' Searches all nested children and returns the first control with that name; a missing
        ' name makes the (0) index throw, which fails the test at once.
        Return pForm.Controls.Find(pNome, True)(0)
    End Function

    ''' <summary>Clicks as the user does: the button's tab shown, the button focused, then clicked.</summary>
    Private Shared Sub Clica(ByVal pForm As Form, ByVal pNome As String)
        ' Campo returns Object, so this is a late-bound conversion; a control of another type
        ' throws InvalidCastException here.
        Dim Botao As Button = Campo(pForm, pNome)
        Dim Pai As Control = Botao.Parent
        ' Walks up every enclosing container and selects each tab page met, so a button inside
        ' tabs nested in other tabs is brought to view; a control on a hidden tab cannot take
        ' focus.
        Do While Pai IsNot Nothing
            If TypeOf Pai Is TabPage Then CType(Pai.Parent, TabControl).SelectedTab = CType(Pai, TabPage)
            Pai = Pai.Parent
        Loop
        Application.DoEvents()
        ' Focusing before the click lets the previously focused box run its Leave and validation
        ' handlers first, as a mouse click would, with DoEvents letting each of these events
        ' finish.
        Botao.Focus()
        Application.DoEvents()
        Botao.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Types pTexto in a box and leaves it, as the user does.</summary>
    Private Shared Sub Digita(ByVal pForm As Form, ByVal pNome As String, ByVal pTexto As String)
        Dim Caixa As Control = Campo(pForm, pNome)
        Dim Pai As Control = Caixa.Parent
        Do While Pai IsNot Nothing
            ' Same walk as in Clica: each enclosing tab is selected so the box can take focus.
            If TypeOf Pai Is TabPage Then CType(Pai.Parent, TabControl).SelectedTab = CType(Pai, TabPage)
            Pai = Pai.Parent
        Loop
        Application.DoEvents()
        Caixa.Focus()
        Application.DoEvents()
        ' The text is set while the box holds focus, as typing would leave it.
        Caixa.Text = pTexto
        ' Moves to the next tab stop, forward, into nested controls and wrapping at the end; this
        ' raises the box's Leave and Validated events, where the forms react to what was typed.
        pForm.SelectNextControl(Caixa, True, True, True, True)
        Application.DoEvents()
    End Sub

    Private Shared Sub Escolhe(ByVal pForm As Form, ByVal pNome As String, ByVal pItem As String)
        Dim Combo As ComboBox = Campo(pForm, pNome)
        ' IndexOf finds the item by equality, so pItem must equal an item exactly; a missing item
        ' gives -1, which clears the selection instead of failing. Setting the index raises
        ' SelectedIndexChanged, which the forms act on.
        Combo.SelectedIndex = Combo.Items.IndexOf(pItem)
        Application.DoEvents()
    End Sub

    Private Function Id(ByVal pSql As String) As Integer
        ' Converts the query's value to Integer; a count gives 0 on no rows, while a null value
        ' would make CInt throw.
        Return CInt(Valor(pSql))
    End Function

    Private Function NovoCliente(ByVal pNome As String) As Integer
        Executar("insert into cat.tbclientes (nomerazao, telefonecelular, emailgeral) values ('" & pNome & "', '(11) 98765-4321', 'cliente@exemplo.com')")
        ' The new customer's code is read back as the highest code in the table.
        Return Id("select max(codcliente) from cat.tbclientes")
    End Function

    Private Function NovoTipo(ByVal pDescricao As String) As Integer
        ' Every type gets an hourly value of 80.
        Executar("insert into cat.tbtipoequipamento (descricao, valor_hora) values ('" & pDescricao & "', 80)")
        Return Id("select max(codtipoequipamento) from cat.tbtipoequipamento")
    End Function

    ''' <summary>An order of pCliente for a pTipo equipment, saved by the order's data class.</summary>
    Private Function NovaOS(ByVal pCliente As Integer, ByVal pTipo As Integer) As Integer
        Dim vOs As New clnOs
        vOs.codcliente = pCliente
        vOs.codtipoequipamento = pTipo
        ' The serial number carries the prefix, so it differs between tests.
        vOs.nrserie = "SERIE-" & Prefixo
        vOs.descdefeito = "NÃO LIGA"
        vOs.dataentrada = Date.Today
        ' Promised three days ahead, so a new order is not late unless a test moves this date
        ' back.
        vOs.prometidopara = Date.Today.AddDays(3)
        vOs.laboratorio = True
        ' Gravar's return value is used as the new order's number.
        Return vOs.Gravar()
    End Function

    ''' <summary>A service of pValor (and, with pPendente, depending on parts) in the order's quote.</summary>
    Private Sub NovaIntervencao(ByVal pOs As Integer, ByVal pValor As Decimal, Optional ByVal pPendente As Boolean = False)
        Dim vInt As New clnOsintervencoes
        vInt.idos = pOs
        ' With a quantity of 1 the service's value equals its unit price, so pValor is both.
        vInt.codtecnico = 1
        vInt.data = Date.Today
        vInt.descsolucao = "SERVIÇO " & Prefixo
        vInt.qtd = 1
        vInt.unitario = pValor
        vInt.valor = pValor
        ' A pending service stands for one that waits for parts; the approval test uses it to
        ' reach the parts-pending status.
        vInt.pendente = pPendente
        vInt.Gravar()
    End Sub

    ''' <summary>The order's quote: services of pServicos, with pCondicao, concluded when pConcluso.</summary>
    Private Sub NovoOrcamento(ByVal pOs As Integer, ByVal pServicos As Decimal, ByVal pCondicao As Integer, ByVal pConcluso As Boolean)
        Dim vOrc As New clnOrcamentosserv
        vOrc.idos = pOs
        vOrc.codcondicaopg = pCondicao
        vOrc.valorservicos = pServicos
        ' With no parts, discounts or additions, the total equals the services value.
        vOrc.valortotal = pServicos
        vOrc.concluso = pConcluso
        vOrc.datainclusao = Date.Today
        vOrc.Gravar()
    End Sub

    Private Function AbreOS(ByVal pOs As Integer) As Form
        Dim os As Form = Abre(Padrao("frmOrdemServico"))
        Dim Codigo As TextBox = Campo(os, "txtCodigo")
        ' The code box is enabled first so it can take focus; the order is then shown once Digita
        ' leaves the box, as every assertion after AbreOS relies on.
        Codigo.Enabled = True
        Digita(os, "txtCodigo", pOs.ToString)
        Return os
    End Function

    Private Shared Sub Fecha(ByVal ParamArray pNomes() As String)
        ' Copied to a list because Close removes the form from Application.OpenForms during the
        ' loop; names not open are simply skipped.
        For Each Janela As Form In Application.OpenForms.Cast(Of Form).ToList
            If pNomes.Contains(Janela.Name) Then Janela.Close()
        Next
        ' Lets the closing handlers and any boxes they show run before the next step.
        Application.DoEvents()
    End Sub

#End Region

#Region "Jobs"

    <Fact>
    Public Sub Ordem_de_servico_aberta_para_o_cliente_gravada_alterada_e_achada_pelo_numero()
        Dim vCliente As Integer = NovoCliente("CLIENTE " & Prefixo)
        NovoTipo("NOTEBOOK " & Prefixo)
        Dim os As Form = Abre(Padrao("frmOrdemServico"))
        ' Puts the form in insert mode, where the code box shows the "<AUT>" placeholder until the
        ' save gives the number.
        Clica(os, "cmdAdd")
        Assert.Equal("<AUT>", Campo(os, "txtCodigo").Text)
        ' The customer code is written straight into the label, without the customer search.
        Campo(os, "lblCodCliente").Text = vCliente.ToString
        Escolhe(os, "cboTipoEquipamento", "NOTEBOOK " & Prefixo)
        Digita(os, "txtnrserie", "SN-" & Prefixo)
        Digita(os, "txtimei", "359881234567890")
        Digita(os, "txtdescdefeito", "TELA QUEBRADA")
        Clica(os, "cmdIncluir")
        ' Single also proves exactly one box was shown so far.
        Assert.Contains("cadastrada com sucesso", Msg.Textos.Single)
        Dim vOs As Integer = CInt(Campo(os, "txtCodigo").Text)
        Assert.Equal("SN-" & Prefixo, Valor("select nrserie from cat.tbos where idos = " & vOs))
        Assert.Equal(vCliente, CInt(Valor("select codcliente from cat.tbos where idos = " & vOs)))
        Assert.Equal("TELA QUEBRADA", Valor("select descdefeito from cat.tbos where idos = " & vOs))
        ' The stored status reads "Orçamento não Realizado", while the reopened form shows
        ' "Orçamento não Iniciado", as asserted at the end of the test.
        Assert.Equal("Orçamento não Realizado", Valor("select statusdaos from cat.tbos where idos = " & vOs))

        Digita(os, "txtobservacoes", "CLIENTE AGUARDA LIGAÇÃO")
        ' Cleared so the next Single sees only the boxes of the change.
        Msg.Textos.Clear()
        Clica(os, "cmdAlterar")
        Assert.Equal("Cadastro Alterado com Sucesso", Msg.Textos.Single)
        Assert.Equal("CLIENTE AGUARDA LIGAÇÃO", Valor("select observacoes from cat.tbos where idos = " & vOs))
        ' Closing the shown form disposes it, so AbreOS gets a new default instance and every
        ' value below comes back from the database.
        os.Close()

        os = AbreOS(vOs)
        Assert.Equal("CLIENTE " & Prefixo, Campo(os, "lblNomeRazao").Text)
        Assert.Equal("359881234567890", Campo(os, "txtimei").Text)
        Assert.Equal("Orçamento não Iniciado", Campo(os, "lblStatus").Text)
    End Sub

    <Fact>
    Public Sub Desenho_do_padrao_de_desbloqueio_e_pin_gravados_na_os()
        Dim vOs As Integer = NovaOS(NovoCliente("CLIENTE " & Prefixo), NovoTipo("CELULAR " & Prefixo))
        ' The drawing is written to the images folder before it is stored: a temporary one here, not the working folder.
        vPathImagens = IO.Path.GetTempPath
        Dim os As Form = AbreOS(vOs)
        ' Set up before the click, because btnDesenhar keeps control until the drawing window is
        ' closed.
        Using Desenho As New QuandoAbrir("frmDesenhoPadraoSenha",
                Sub(f)
                    Dim Figura As PictureBox = Campo(f, "PictureBox1")
                    ' OnMouseUp is protected, so it is invoked through reflection; two releases at
                    ' (20,20) and (80,80) give two points joined by a line along the diagonal.
                    Figura.GetType.GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Figura, {New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0)})
                    Figura.GetType.GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Figura, {New MouseEventArgs(MouseButtons.Left, 1, 80, 80, 0)})
                    ' The PIN is stored with the order, as asserted after the dialog closes.
                    Campo(f, "txtpindesbloqueio").Text = "1234"
                    CType(Campo(f, "Button1"), Button).PerformClick()
                End Sub)
            Clica(os, "btnDesenhar")
        End Using
        Assert.Equal("1234", Valor("select pindesbloqueio from cat.tbos where idos = " & vOs))
        ' A single image row of the order with ordem 99 holds the drawing.
        Assert.Equal(1, CInt(Valor("select count(*) from cat.tbimagens where entidade = 'tbos' and ordem = 99 and identidade = " & vOs)))
        ' Kept at the picture box's size, with the line joining the two clicks.
        Using Imagem As New Drawing.Bitmap(New IO.MemoryStream(CType(Valor("select logo from cat.tbimagens where entidade = 'tbos' and ordem = 99 and identidade = " & vOs), Byte())))
            Assert.Equal(New Drawing.Size(232, 280), Imagem.Size)
            ' (52,52) lies on the line from (20,20) to (80,80), where x equals y, so that pixel
            ' must be blue.
            Assert.Equal(Drawing.Color.Blue.ToArgb, Imagem.GetPixel(52, 52).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub Cliente_novo_da_ordem_volta_para_ela()
        Dim os As Form = Abre(Padrao("frmOrdemServico"))
        Clica(os, "cmdAdd")
        ' The name typed in the search box is carried to the quick customer form, which is given
        ' only a cell phone below.
        Digita(os, "txtPesqCliente", "RAPIDO " & Prefixo)
        Using Rapido As New QuandoAbrir("frmClienteResumido",
                Sub(f)
                    Campo(f, "mskcelular1").Text = "21998765432"
                    ' Saving the quick customer closes that dialog, so the click on Button4
                    ' returns and the order form can be checked.
                    CType(Campo(f, "cmdIncluir"), Button).PerformClick()
                End Sub)
            Clica(os, "Button4")
        End Using
        ' The form must show the code the new customer received, found by the unique name.
        Assert.Equal(Valor("select codcliente from cat.tbclientes where nomerazao = 'RAPIDO " & Prefixo & "'").ToString, Campo(os, "lblCodCliente").Text)
        Assert.Equal("RAPIDO " & Prefixo, Campo(os, "lblNomeRazao").Text)
    End Sub

    <Fact>
    Public Sub Orcamento_aberto_da_ordem_com_servico_peca_desconto_e_concluido()
        Dim vOs As Integer = NovaOS(NovoCliente("CLIENTE " & Prefixo), NovoTipo("TV " & Prefixo))
        Executar("insert into cat.tbusuario (usuario, nome) values ('TEC" & Prefixo & "', 'Técnico')")
        Executar("insert into cat.tbprodutos (descricao, precodevenda, precocusto, qtdestoqueatual, statusproduto) values ('TELA " & Prefixo & "', 120, 70, 5, '1')")
        Dim vProduto As Integer = Id("select max(codproduto) from cat.tbprodutos")
        ' The quote opens in the main window, so the main window is shown first and the order form
        ' becomes its MDI child before AbreOS shows it.
        Dim Menu As Form = Abre(Padrao("MDIMenuPrinMileRo"))
        Dim os As Form = Padrao("frmOrdemServico")
        os.MdiParent = Menu
        os = AbreOS(vOs)
        Clica(os, "Button7")
        ' The default instance is the one the order form opened, already holding the order's
        ' number and customer.
        Dim orc As Form = Padrao("frmOrcamentoServ")
        Assert.Equal(vOs.ToString, Campo(orc, "txtCodigo").Text)
        Assert.Equal("CLIENTE " & Prefixo, Campo(orc, "lblNomeRazao").Text)

        Escolhe(orc, "cbocodtecnico", "TEC" & Prefixo)
        ' Choosing the technician by login fills his code into the label.
        Assert.Equal(Valor("select codusuario from cat.tbusuario where usuario = 'TEC" & Prefixo & "'").ToString, Campo(orc, "lblcodtecnico").Text)
        Digita(orc, "txtdescsolucao", "TROCA DA PLACA")
        Digita(orc, "mskunitario", "150,00")
        ' Quantity 1 times unit 150,00 gives a value of 150,00.
        Assert.Equal("150,00", Campo(orc, "mskValor").Text)
        Clica(orc, "btnAdicionaInt")
        ' No box means the service was accepted; the quote's services value follows the service at
        ' once.
        Assert.Empty(Msg.Textos)
        Assert.Equal(150D, CDec(Valor("select valor from cat.tbosintervencoes where idos = " & vOs)))
        Assert.Equal(150D, CDec(Valor("select valorservicos from cat.tborcamentosserv where idos = " & vOs)))

        ' The combo lists services by their id, so the part goes into the service just added.
        Escolhe(orc, "cboidintervencao", CStr(Valor("select idosintervencoes from cat.tbosintervencoes where idos = " & vOs)))
        ' Typing the product's code and leaving the box loads its description.
        Digita(orc, "txtPesquisaProduto", vProduto.ToString)
        Assert.Equal("TELA " & Prefixo, Campo(orc, "lblDescricaoProduto").Text)
        Digita(orc, "mskQtdProduto", "2,00")
        Clica(orc, "btnAdicionaProduto")
        ' Two parts at the sale price of 120 give 240.
        Assert.Equal(240D, CDec(Valor("select p.qtd * p.unitario from cat.tborcamentosservprod p join cat.tbosintervencoes i on i.idosintervencoes = p.idosintervencoes where i.idos = " & vOs)))

        Digita(orc, "mskDescontoServ", "15,00")
        CType(Campo(orc, "chkConcluso"), CheckBox).Checked = True
        Clica(orc, "cmdAlterar")
        Assert.Equal("Orçamento gravado com sucesso", Msg.Textos.Single)
        ' Services 150 less the discount 15, plus parts 240: 150 - 15 + 240 = 375.
        Assert.Equal("375,00", Campo(orc, "lblTotalGeral").Text)
        Assert.Equal(375D, CDec(Valor("select valortotal from cat.tborcamentosserv where idos = " & vOs)))
        Assert.Equal(15D, CDec(Valor("select descontorealserv from cat.tborcamentosserv where idos = " & vOs)))
        ' The 15,00 discount is 10% of the 150,00 of services, so both the amount and the
        ' percentage are kept.
        Assert.Equal(10D, CDec(Valor("select descontopercserv from cat.tborcamentosserv where idos = " & vOs)))
        ' A concluded quote moves the order to awaiting approval.
        Assert.Equal("Aguardando Aprovação", Valor("select statusdaos from cat.tbos where idos = " & vOs))
    End Sub

    ''' <summary>A cash condition with one payment method; both become the program's cash settings.</summary>
    Private Function NovaCondicaoAVista() As Integer
        ' A term of 0 days makes it a cash condition.
        Executar("insert into cat.tbcondicoespgto (descricao, prazomaximo, aplicavela) values ('A VISTA " & Prefixo & "', 0, 0)")
        Dim vCondicao As Integer = Id("select max(codcondicoespgto) from cat.tbcondicoespgto")
        Executar("insert into cat.tbformaefetivapg (descricao) values ('DINHEIRO " & Prefixo & "')")
        Dim vForma As Integer = Id("select max(idformaefetivapg) from cat.tbformaefetivapg")
        ' Links the payment method to the condition, so it is offered when closing with this
        ' condition.
        Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) values (" & vCondicao & ", " & vForma & ")")
        ' These globals persist across tests; every test that calls this helper overwrites them
        ' with its own rows.
        vCodCondicaoPgtoAVista = vCondicao
        vCodCodFormaPgDinheiro = vForma
        Return vCondicao
    End Function

    ''' <summary>An order whose quote of pValor (condition pCondicao) the customer approved today.</summary>
    Private Function NovaOSAprovada(ByVal pValor As Decimal, ByVal pCondicao As Integer) As Integer
        Dim vOs As Integer = NovaOS(NovoCliente("CLIENTE " & Prefixo), NovoTipo("IMPRESSORA " & Prefixo))
        NovaIntervencao(vOs, pValor)
        NovoOrcamento(vOs, pValor, pCondicao, True)
        Dim vAprovacao As New clnOs
        vAprovacao.idos = vOs
        vAprovacao.aprovado = True
        vAprovacao.dataaprovacao = Date.Today
        ' The order's approval goes through the data class, then the quote row is marked approved
        ' directly, so both tables agree.
        vAprovacao.AtualizaAprovacao()
        Executar("update cat.tborcamentosserv set aprovado = 1, dataaprovacao = curdate() where idos = " & vOs)
        Return vOs
    End Function

    <Fact>
    Public Sub Fechamento_da_os_concluida_recebe_no_caixa_e_registra_a_entrega()
        Dim vCondicao As Integer = NovaCondicaoAVista()
        Dim vOs As Integer = NovaOSAprovada(200D, vCondicao)
        Dim os As Form = AbreOS(vOs)
        ' An approved quote puts the order in progress.
        Assert.Equal("Serviço em Andamento", Campo(os, "lblStatus").Text)
        ' Concluding sets the stored status to service concluded, while the form shows it as
        ' waiting for pickup.
        Clica(os, "btnConclusao")
        Assert.Equal("Serviço Concluído", Valor("select statusdaos from cat.tbos where idos = " & vOs))
        Assert.Equal("Aguardando Retirada", Campo(os, "lblStatus").Text)

        Digita(os, "mskdataentrega", Date.Today.ToString("dd/MM/yyyy"))
        Digita(os, "txtentreguepara", "O PRÓPRIO CLIENTE")
        Digita(os, "mskhorariosaida", "15:30")
        ' Paid at pickup, the delivery opens the closing window for the payment.
        CType(Campo(os, "chkPagoNaRetirada"), CheckBox).Checked = True
        ' Cleared so the Single below sees only the boxes shown during the closing.
        Msg.Textos.Clear()
        Using Fechamento As New QuandoAbrir("frmFechaOS",
                Sub(f)
                    Escolhe(f, "cboFormaefetivapg", "DINHEIRO " & Prefixo)
                    ' Receiving the whole 200,00 in one method leaves nothing to pay.
                    Campo(f, "mskValorRecebido").Text = "200,00"
                    CType(Campo(f, "btnGravar"), Button).PerformClick()
                    ' Confirming saves the operation and closes the window, which lets btnEntrega
                    ' return.
                    CType(Campo(f, "btnConfirmarOperacao"), Button).PerformClick()
                End Sub)
            Clica(os, "btnEntrega")
        End Using
        Assert.Equal("Operação realizada com sucesso", Msg.Textos.Single)
        ' Credits of the order in the cash movements must sum to exactly the 200,00 received.
        Assert.Equal(200D, CDec(Valor("select sum(valor) from cat.tbcaixamovimento where operacao = 'C' and idos = " & vOs)))
        Assert.Equal(Date.Today, CDate(Valor("select dataentrega from cat.tbos where idos = " & vOs)))
        Assert.Equal("15:30", Valor("select horarioentrega from cat.tbos where idos = " & vOs))
        Assert.Equal("Entregue", Valor("select statusdaos from cat.tbos where idos = " & vOs))
        ' One payment method row is kept for the quote.
        Assert.Equal(1, CInt(Valor("select count(*) from cat.tborcamentosservfpg f join cat.tborcamentosserv o on o.idorcamentoserv = f.idorcamentoserv where o.idos = " & vOs)))
        Assert.StartsWith("Entregue em", Campo(os, "lblStEntrega").Text)
        ' The expression is 1 only when both flags are set.
        Assert.Equal(1, Id("select aprovado and concluso from cat.tborcamentosserv where idos = " & vOs))
    End Sub

    <Fact>
    Public Sub Fechamento_pago_em_duas_formas_com_desconto_nas_pecas_lanca_o_recebido()
        Dim vCondicao As Integer = NovaCondicaoAVista()
        Executar("insert into cat.tbformaefetivapg (descricao) values ('CARTAO " & Prefixo & "')")
        Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) values (" & vCondicao & ", " & Id("select max(idformaefetivapg) from cat.tbformaefetivapg") & ")")
        Dim vOs As Integer = NovaOSAprovada(200D, vCondicao)
        ' The discount is set only in the database, before the form loads, so the closing must
        ' take it from there.
        Executar("update cat.tborcamentosserv set descontopercprod = 10 where idos = " & vOs)
        Dim os As Form = AbreOS(vOs)
        Clica(os, "btnConclusao")
        Digita(os, "mskdataentrega", Date.Today.ToString("dd/MM/yyyy"))
        Digita(os, "txtentreguepara", "O PRÓPRIO CLIENTE")
        CType(Campo(os, "chkPagoNaRetirada"), CheckBox).Checked = True
        Dim vTela As New List(Of String)
        Using Fechamento As New QuandoAbrir("frmFechaOS",
                Sub(f)
                    Escolhe(f, "cboFormaefetivapg", "DINHEIRO " & Prefixo)
                    ' A first 100,00 in cash, then the remaining in card.
                    Campo(f, "mskValorRecebido").Text = "100,00"
                    CType(Campo(f, "btnGravar"), Button).PerformClick()
                    Escolhe(f, "cboFormaefetivapg", "CARTAO " & Prefixo)
                    ' Recorded before the second save: after the 100,00 in cash, 180,00 - 100,00
                    ' leaves 80,00 proposed as the value to receive.
                    vTela.Add(Campo(f, "lblTotalGeral").Text & " " & Campo(f, "mskValorRecebido").Text)
                    CType(Campo(f, "btnGravar"), Button).PerformClick()
                    ' Recorded after the second save, to show the total does not change as
                    ' payments are added.
                    vTela.Add(Campo(f, "lblTotalGeral").Text)
                    CType(Campo(f, "btnConfirmarOperacao"), Button).PerformClick()
                End Sub)
            Clica(os, "btnEntrega")
        End Using
        ' The 10% off is taken once from the 200,00, and the cash gets what each method received.
        Assert.Equal({"180,00 80,00", "180,00"}, vTela)
        ' The cash gets 100,00 plus 80,00.
        Assert.Equal(180D, CDec(Valor("select sum(valor) from cat.tbcaixamovimento where operacao = 'C' and idos = " & vOs)))
    End Sub

    <Fact>
    Public Sub Pesquisa_de_os_filtra_pagina_colore_e_muda_o_status_manual()
        Dim vCliente As Integer = NovoCliente("BUSCA " & Prefixo)
        Dim vTipo As Integer = NovoTipo("MONITOR " & Prefixo)
        Dim vNova As Integer = NovaOS(vCliente, vTipo)
        Dim vIniciada As Integer = NovaOS(vCliente, vTipo)
        NovaIntervencao(vIniciada, 50D)
        ' A concluded quote with no condition (0).
        NovoOrcamento(vIniciada, 50D, 0, True)
        Dim vAtualiza As New clnOs
        vAtualiza.idos = vIniciada
        ' Recomputes the stored status from the quote, which moves this order to awaiting
        ' approval.
        vAtualiza.AtualizaStatusDaOS()
        Dim vTerceira As Integer = NovaOS(vCliente, vTipo)
        Dim busca As Form = Padrao("frmConsultaServicos")
        busca.Tag = ""
        Abre(busca)
        Digita(busca, "txtPesquisa", "BUSCA " & Prefixo)
        Clica(busca, "cmdPesquisaSimilar")
        Dim Grade As DataGridView = Campo(busca, "dgvOs")
        ' All three orders of the unique customer are found.
        Assert.Equal(3, Grade.Rows.Count)
        Dim Linha As DataGridViewRow = Grade.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("idos").Value) = vIniciada)
        Assert.Equal("Aguardando Aprovação", Linha.Cells("status").Value)
        ' The expected color is read from the form's own non-public field through reflection, so
        ' the test follows whatever color the form uses.
        Dim CorAguardaAprovacao As Object = busca.GetType.GetField("vCorOrcAguardaAprovacao", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(busca)
        Assert.Equal(CorAguardaAprovacao, Linha.DefaultCellStyle.BackColor)

        ' At two a page three orders make two pages: two rows on the first, one on the second.
        Digita(busca, "mskRegistrosPorPagina", "2")
        Assert.Equal(2, Grade.Rows.Count)
        Assert.Equal("Pág.: 1/2", Campo(busca, "lblQtd").Text)
        Clica(busca, "btnProximo")
        Assert.Equal(1, Grade.Rows.Count)
        ' The single row of page two is the first order created, so the grid lists the newest
        ' first.
        Assert.Equal(vNova, CInt(Grade.Rows(0).Cells("idos").Value))

        Escolhe(busca, "cboStatus", "Aguardando Aprovação")
        ' The status filter leaves only the order awaiting approval.
        Assert.Equal(vIniciada, CInt(Grade.Rows.Cast(Of DataGridViewRow).Single.Cells("idos").Value))

        ' Making the single row current is what the context menu's action acts on.
        Grade.CurrentCell = Grade.Rows(0).Cells(1)
        Application.DoEvents()
        Using Status As New QuandoAbrir("frmStatusManual",
                Sub(f)
                    Escolhe(f, "cbostatus", "Em bancada")
                    CType(Campo(f, "cmdAlterar"), Button).PerformClick()
                End Sub)
            ' The menu item opens the status window modally; QuandoAbrir picks the status and
            ' saves, which closes it.
            Grade.ContextMenuStrip.Items("AlterarStatusManualToolStripMenuItem").PerformClick()
        End Using
        Assert.Equal("Em bancada", Valor("select s.descricao from cat.tbos o join cat.tbstatus s on s.idstatus = o.idstatus where o.idos = " & vIniciada))
        ' The grid shows the manual status once the window closes.
        Assert.Equal("Em bancada", Grade.Rows(0).Cells("statusmanual").Value)
    End Sub

#End Region

#Region "Regras"

    <Fact>
    Public Sub Nova_os_exige_cliente_tipo_de_equipamento_e_defeito()
        Dim Antes As Integer = Id("select count(*) from cat.tbos")
        Dim os As Form = Abre(Padrao("frmOrdemServico"))
        Clica(os, "cmdAdd")
        Clica(os, "cmdIncluir")
        ' Each missing field adds one line, each begun by a space and ended by vbCr, all in a
        ' single box.
        Assert.Equal(" O cliente é obrigatório" & vbCr & " O tipo de equipamento é obrigatório" & vbCr & " O defeito informado é obrigatório" & vbCr, Msg.Textos.Single)
        ' Nothing is saved while any of them is missing.
        Assert.Equal(Antes, Id("select count(*) from cat.tbos"))
    End Sub

    <Fact>
    Public Sub Fotos_da_os_gravadas_listadas_e_removidas()
        Dim vOs As Integer = NovaOS(NovoCliente("CLIENTE " & Prefixo), NovoTipo("CAMERA " & Prefixo))
        ' An 8 by 8 picture in the temporary folder, named after the prefix.
        Dim Arquivo As String = IO.Path.Combine(IO.Path.GetTempPath, Prefixo & ".png")
        Using Foto As New Drawing.Bitmap(8, 8)
            Foto.Save(Arquivo, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim os As Form = AbreOS(vOs)
        ' The path is set directly, in place of the file dialog.
        Campo(os, "txtFoto1").Text = Arquivo
        Escolhe(os, "cboMomento", "Entrada")
        Digita(os, "txtlegenda", "RISCO NA TAMPA")
        ' Saving lists the photo in the grid with its caption and stores one image row.
        Clica(os, "btnGravar")
        Dim Fotos As DataGridView = Campo(os, "dtvFotos")
        Assert.Equal("RISCO NA TAMPA", Fotos.Rows.Cast(Of DataGridViewRow).Single.Cells("legenda").Value)
        Assert.Equal(1, Id("select count(*) from cat.tbimagens where entidade = 'tbos' and identidade = " & vOs))
        ' The first cell holds the image's id, which the remove button reads from this label.
        Campo(os, "lblidimagem").Text = Fotos.Rows(0).Cells(0).Value.ToString
        Clica(os, "cmdRemoveF1")
        Assert.Equal(0, Fotos.Rows.Count)
        Assert.Equal(0, Id("select count(*) from cat.tbimagens where entidade = 'tbos' and identidade = " & vOs))
    End Sub

    ''' <summary>Services 100 and parts 200; a condition of 10% off parts and 5% on services, an advance of 35.</summary>
    <Fact>
    Public Sub Orcamento_soma_servicos_e_pecas_com_descontos_acrescimos_da_condicao_e_adiantamento()
        Dim vOs As Integer = NovaOS(NovoCliente("CLIENTE " & Prefixo), NovoTipo("SOM " & Prefixo))
        NovaIntervencao(vOs, 100D)
        ' A product only to reference; the quote's parts use their own quantity and unit price.
        Executar("insert into cat.tbprodutos (descricao, precodevenda) values ('PECA " & Prefixo & "', 100)")
        ' Two parts at 100 go into the order's last service, giving 200 in parts.
        Executar("insert into cat.tborcamentosservprod (idosintervencoes, item, codproduto, qtd, unitario) select max(idosintervencoes), 1, " &
                 Id("select max(codproduto) from cat.tbprodutos") & ", 2, 100 from cat.tbosintervencoes where idos = " & vOs)
        NovoOrcamento(vOs, 100D, 0, False)
        ' An advance of 35 that the value to pay must leave out.
        Executar("update cat.tbos set adiantamento = 35 where idos = " & vOs)
        ' Minimum 1000, 10% off parts and 5% added to services.
        Executar("insert into cat.tbcondicoespgto (descricao, prazomaximo, valorminimo, descontopecas, acrescimomaodeobra, aplicavela) values ('30 DIAS " & Prefixo & "', 30, 1000, 10, 5, 0)")
        Dim orc As Form = Padrao("frmOrcamentoServ")
        ' The code is set before the form shows, so its load reads this order.
        Campo(orc, "txtCodigo").Text = vOs.ToString
        Abre(orc)
        Assert.Equal("100,00", Campo(orc, "lblValorServicos").Text)
        Assert.Equal("200,00", Campo(orc, "lblValorPecas").Text)
        Escolhe(orc, "cboCodCondicaoPagamento", "30 DIAS " & Prefixo)
        ' The minimum of 1.000,00 is above the quote's total, so a box says so.
        Assert.Equal("O valor mínimo para esta condição de pagamento é de R$ 1.000,00", Msg.Textos.Single)
        ' 10% of the 200,00 of parts is 20,00, and 5% of the 100,00 of services is 5,00.
        Assert.Equal("20,00", Campo(orc, "mskDescontoPg").Text)
        Assert.Equal("5,00", Campo(orc, "mskAcrescimoServ").Text)
        ' 100 + 5 + 200 - 20 = 285, and the value to pay leaves out the advance: 285 - 35 = 250.
        Assert.Equal("285,00", Campo(orc, "lblTotalGeral").Text)
        Assert.Equal("250,00", Campo(orc, "lblValorTotalPg").Text)
        Assert.Equal(Date.Today.AddDays(30).ToShortDateString, Campo(orc, "lblPrazoMaximoPg").Text)
        Digita(orc, "mskDescontoServ", "10,00")
        ' A 10,00 discount on services lowers the total to 285 - 10 = 275.
        Assert.Equal("275,00", Campo(orc, "lblTotalGeral").Text)
        Clica(orc, "cmdAlterar")
        Assert.Equal(10D, CDec(Valor("select descontopercprod from cat.tborcamentosserv where idos = " & vOs)))
        Assert.Equal(5D, CDec(Valor("select acrescimopercserv from cat.tborcamentosserv where idos = " & vOs)))
        ' 10,00 of 100,00 of services is stored as 10%.
        Assert.Equal(10D, CDec(Valor("select descontopercserv from cat.tborcamentosserv where idos = " & vOs)))
        Assert.Equal(275D, CDec(Valor("select valortotal from cat.tborcamentosserv where idos = " & vOs)))
    End Sub

    <Fact>
    Public Sub Orcamento_de_os_aprovada_nao_aceita_mais_servicos()
        Dim vOs As Integer = NovaOSAprovada(80D, 0)
        Dim orc As Form = Padrao("frmOrcamentoServ")
        Campo(orc, "txtCodigo").Text = vOs.ToString
        Abre(orc)
        ' An approved quote takes no new service.
        Clica(orc, "btnNovaIntervencao")
        Assert.StartsWith("Não é possível alterar Orçamento de Serviços após ele ter sido aprovado.", Msg.Textos.Single)
        ' Still only the one service NovaOSAprovada added.
        Assert.Equal(1, Id("select count(*) from cat.tbosintervencoes where idos = " & vOs))
    End Sub

    ''' <summary>
    ''' The approval needs a concluded quote, the approver and, when refused, the reason; approved with
    ''' parts pending, the order waits for them; refused, it may be delivered without conclusion.
    ''' </summary>
    <Fact>
    Public Sub Aprovacao_exige_orcamento_concluido_responsavel_e_motivo_e_muda_a_situacao()
        Dim vTipo As Integer = NovoTipo("NOTE " & Prefixo)
        Dim vCliente As Integer = NovoCliente("CLIENTE " & Prefixo)
        Dim vRecusada As Integer = NovaOS(vCliente, vTipo)
        NovaIntervencao(vRecusada, 90D)
        NovoOrcamento(vRecusada, 90D, 0, False)
        Executar("insert into cat.tbmotivosnaprov (descricao) values ('PRECO " & Prefixo & "')")
        Dim os As Form = AbreOS(vRecusada)
        ' The quote is begun but not concluded.
        Assert.Equal("Iniciado", Campo(os, "lblStOrcamento").Text)
        Clica(os, "btnAtualizaAprovacao")
        Assert.StartsWith("Orçamento ainda não concluído", Msg.Textos.Single)

        ' Concluded only in the database, so the order is closed and reopened for the form to read
        ' it.
        Executar("update cat.tborcamentosserv set concluso = 1 where idos = " & vRecusada)
        os.Close()
        os = AbreOS(vRecusada)
        CType(Campo(os, "rbtNaoAprovado"), RadioButton).Checked = True
        Digita(os, "mskdataaprovacao", Date.Today.ToString("dd/MM/yyyy"))
        Msg.Textos.Clear()
        Clica(os, "btnAtualizaAprovacao")
        Assert.Equal("Informe o nome de quem aprovou o orçamento", Msg.Textos.Single)
        Digita(os, "txtresponsavelaprovacao", "ANA")
        Msg.Textos.Clear()
        Clica(os, "btnAtualizaAprovacao")
        Assert.Equal("Informe o motivo da não aprovação do orçamento", Msg.Textos.Single)
        Escolhe(os, "cbomotivonaoaprovacao", "PRECO " & Prefixo)
        Msg.Textos.Clear()
        Clica(os, "btnAtualizaAprovacao")
        ' The confirmation is answered with its first button, and the update goes on.
        Assert.Equal({"Confirma ?", "Atualização do status da OS realizada com sucesso"}, Msg.Textos)
        Assert.Equal("PRECO " & Prefixo, Valor("select motivaonaoaprovacao from cat.tborcamentosserv where idos = " & vRecusada))
        Assert.Equal("Orçamento não Aprovado", Valor("select statusdaos from cat.tbos where idos = " & vRecusada))
        Assert.Equal("Orçamento não Aprovado", Campo(os, "lblStatus").Text)
        ' A refused order may be delivered without conclusion.
        Assert.True(CType(Campo(os, "btnEntrega"), Button).Enabled)
        os.Close()

        ' A pending service and a part of it, which the approval below counts.
        NovaIntervencao(vRecusada, 60D, True)
        Executar("insert into cat.tbprodutos (descricao) values ('BATERIA " & Prefixo & "')")
        Executar("insert into cat.tborcamentosservprod (idosintervencoes, item, codproduto, qtd) select max(idosintervencoes), 1, " &
                 Id("select max(codproduto) from cat.tbprodutos") & ", 1 from cat.tbosintervencoes where idos = " & vRecusada)
        os = AbreOS(vRecusada)
        CType(Campo(os, "rbtAprovado"), RadioButton).Checked = True
        Msg.Textos.Clear()
        Clica(os, "btnAtualizaAprovacao")
        ' Last because other boxes come before this one.
        Assert.Equal("A conclusão do serviço depende de 1 peça(s)/componente(s) pendente(s)", Msg.Textos.Last)
        Assert.Equal("Conclusão Dependendo Peças", Valor("select statusdaos from cat.tbos where idos = " & vRecusada))
        Assert.Equal("BATERIA " & Prefixo, CType(Campo(os, "dtvProdutos"), DataGridView).Rows(0).Cells("descricao").Value)
        ' While parts are pending, the order cannot be concluded.
        Assert.False(CType(Campo(os, "btnConclusao"), Button).Enabled)
    End Sub

    <Fact>
    Public Sub Fechamento_a_prazo_lanca_contas_a_receber_e_cancelado_desfaz_a_entrega()
        ' Sets the cash condition and the cash payment method as the program's cash settings.
        NovaCondicaoAVista()
        Executar("insert into cat.tbcondicoespgto (descricao, prazomaximo, aplicavela) values ('30 DIAS " & Prefixo & "', 30, 0)")
        Dim vPrazo As Integer = Id("select max(codcondicoespgto) from cat.tbcondicoespgto")
        ' Cash payment is offered under the 30-day condition too.
        Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) values (" & vPrazo & ", " & vCodCodFormaPgDinheiro & ")")
        Dim vOs As Integer = NovaOSAprovada(300D, vPrazo)
        ' Concluded in the database, so the order can be delivered.
        Executar("update cat.tbos set dataconclusao = curdate() where idos = " & vOs)
        Dim vCliente As Integer = Id("select codcliente from cat.tbos where idos = " & vOs)
        ' The customer already uses 500,00 of credit.
        Executar("update cat.tbclientes set limitecreditousado = 500 where codcliente = " & vCliente)
        ' Due in 30 days, as the receivable must show.
        Executar("update cat.tborcamentosserv set vencimento = curdate() + interval 30 day where idos = " & vOs)
        Dim os As Form = AbreOS(vOs)
        Digita(os, "mskdataentrega", Date.Today.ToString("dd/MM/yyyy"))
        Digita(os, "txtentreguepara", "VIZINHO")
        CType(Campo(os, "chkPagoNaRetirada"), CheckBox).Checked = True
        Dim vTotal As String = ""
        Using Fechamento As New QuandoAbrir("frmFechaOS",
                Sub(f)
                    ' Another condition chosen is applied to the order's total.
                    Escolhe(f, "cboCodCondicaoPagamento", "A VISTA " & Prefixo)
                    vTotal = Campo(f, "lblTotalGeral").Text
                    ' Button1 leaves the closing without confirming, so the delivery is not
                    ' recorded.
                    CType(Campo(f, "Button1"), Button).PerformClick()
                End Sub)
            Clica(os, "btnEntrega")
        End Using
        ' The cash condition adds and takes off nothing, so the total stays 300,00.
        Assert.Equal("300,00", vTotal)
        ' The delivery date stays null.
        Assert.True(IsDBNull(Valor("select dataentrega from cat.tbos where idos = " & vOs)))

        os = AbreOS(vOs)
        Digita(os, "mskdataentrega", Date.Today.ToString("dd/MM/yyyy"))
        Digita(os, "txtentreguepara", "VIZINHO")
        CType(Campo(os, "chkPagoNaRetirada"), CheckBox).Checked = True
        Using Fechamento As New QuandoAbrir("frmFechaOS",
                Sub(f)
                    Escolhe(f, "cboFormaefetivapg", "DINHEIRO " & Prefixo)
                    ' The whole 300,00 under the 30-day condition.
                    Campo(f, "mskValorRecebido").Text = "300,00"
                    CType(Campo(f, "btnGravar"), Button).PerformClick()
                    CType(Campo(f, "btnConfirmarOperacao"), Button).PerformClick()
                End Sub)
            Clica(os, "btnEntrega")
        End Using
        ' The sales' receivables share the idorcamento numbers: the order's customer tells this one apart.
        Dim Conta As String = " from cat.tbcontacorrente where tipo = 'R' and idorcamento = (select idorcamentoserv from cat.tborcamentosserv where idos = " & vOs & ") and idpessoa = (select codcliente from cat.tbos where idos = " & vOs & ")"
        ' The full 300,00 is owed by the customer.
        Assert.Equal(300D, CDec(Valor("select valor" & Conta)))
        ' The receivable falls due on the quote's date, 30 days ahead.
        Assert.Equal(Date.Today.AddDays(30), CDate(Valor("select vencimento" & Conta)))
        ' A sale on terms puts nothing in the cash.
        Assert.Equal(0, Id("select count(*) from cat.tbcaixamovimento where idos = " & vOs))
        Assert.Equal("Entregue", Valor("select statusdaos from cat.tbos where idos = " & vOs))
        ' The credit in use grows by the order's total: 500,00 plus 300,00.
        Assert.Equal(800D, CDec(Valor("select limitecreditousado from cat.tbclientes where codcliente = " & vCliente)))
    End Sub

    <Fact>
    Public Sub Pesquisa_separa_os_em_atraso_e_as_nao_entregues()
        Dim vCliente As Integer = NovoCliente("ATRASO " & Prefixo)
        Dim vTipo As Integer = NovoTipo("RADIO " & Prefixo)
        Dim vAtrasada As Integer = NovaOS(vCliente, vTipo)
        ' Promised two days ago, so it is late by 2 days.
        Executar("update cat.tbos set prometidopara = curdate() - interval 2 day where idos = " & vAtrasada)
        NovaOS(vCliente, vTipo)
        Dim vEntregue As Integer = NovaOS(vCliente, vTipo)
        ' Delivered and concluded today with 90 days of warranty.
        Executar("update cat.tbos set dataentrega = curdate(), dataconclusao = curdate(), garantiaemdias = 90 where idos = " & vEntregue)
        NovoOrcamento(vEntregue, 70D, 0, True)
        Dim busca As Form = Padrao("frmConsultaServicos")
        busca.Tag = ""
        Abre(busca)
        Digita(busca, "txtPesquisa", "ATRASO " & Prefixo)
        Clica(busca, "cmdPesquisaSimilar")
        Dim Grade As DataGridView = Campo(busca, "dgvOs")
        ' All three orders of the unique customer are listed.
        Assert.Equal(3, Grade.Rows.Count)
        ' The warranty days are the delivered order's own; the rows after it have none.
        Assert.Equal({90, 0, 0}, Grade.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("garantiaemdias").Value)))
        ' The payment situation of the delivered order shows this notice text instead of a value.
        Assert.Equal("APENAS VERSÕES SINGLE/PRO", Grade.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("idos").Value) = vEntregue).Cells("situacaopagamento").Value)
        CType(Campo(busca, "chkNaoEntregues"), CheckBox).Checked = True
        Application.DoEvents()
        ' Not delivered leaves the late order and the plain one.
        Assert.Equal(2, Grade.Rows.Count)
        Escolhe(busca, "cboStatus", "Serviço em Atraso")
        ' The late status keeps only the order promised two days ago.
        Assert.Equal(vAtrasada, CInt(Grade.Rows.Cast(Of DataGridViewRow).Single.Cells("idos").Value))
        ' Two days have passed since the promised date.
        Assert.Equal(2, CInt(Grade.Rows(0).Cells("qtd_dias").Value))
    End Sub

    <Fact>
    Public Sub Versao_FREE_nao_envia_sms_nem_email_e_nao_tem_preventivas_nem_contatos()
        Dim vOs As Integer = NovaOS(NovoCliente("CLIENTE " & Prefixo), NovoTipo("FORNO " & Prefixo))
        Dim os As Form = AbreOS(vOs)
        Dim Abas As TabControl = Campo(os, "TabControl1")
        ' These tabs are removed from the form.
        Assert.DoesNotContain("TabPage4", Abas.TabPages.Cast(Of TabPage).Select(Function(t) t.Name))
        Assert.DoesNotContain("TabPage5", Abas.TabPages.Cast(Of TabPage).Select(Function(t) t.Name))
        ' Made visible so the click reaches it.
        CType(Campo(os, "btnSMS"), Button).Visible = True
        Clica(os, "btnSMS")
        Clica(os, "btnMail")
        ' Each of the two buttons shows only its notice box.
        Assert.Equal(2, Msg.Textos.Count)
        Assert.StartsWith("Adquira a versão Single ou a Pro", Msg.Textos(0))
        Assert.StartsWith("Desculpe, opção não disponível para versões FREE.", Msg.Textos(1))
    End Sub

#End Region

End Class
