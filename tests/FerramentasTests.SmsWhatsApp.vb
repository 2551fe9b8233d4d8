Imports System.IO

''' <summary>
''' Tools and messaging whose forms call other parts' forms (frmSMS: the receivables search; frmWhatsapp,
''' frmNavegadorWhatsApp, frmCapturaImagem: the service order and the user; frmEditorDeFormulas: the
''' formulas; frmBanners: the main menu; frmAjudaContextual: the reports).
''' </summary>
Partial Public Class FerramentasTests

    ''' <summary>
    ''' The new client's key is read back as the largest codcliente after the insert.
    ''' </summary>
    Private Shared Function NovoCliente(ByVal pNome As String, ByVal pCelular As String) As Integer
        Executar("insert into cat.tbclientes (nomerazao, naturezajuridica, status, telefonecelular) values ('" & pNome & "', '2', '1', '" & pCelular & "')")
        Return CInt(Valor("select max(codcliente) from cat.tbclientes"))
    End Function

    ''' <summary>frmSMS as the service order opens it for its client, with the message typed.</summary>
    Private Shared Function TelaSMS(ByVal pCliente As Integer, ByVal pNumero As String, ByVal pMensagem As String) As frmSMS
        ' Only the owner's Name is set. Together with the main-menu test, whose log entry has no
        ' client, this shows the send is tied to lblCodCliente only for this owner.
        Dim tela As New frmSMS With {.Owner = New Form With {.Name = "frmOrdemServico"}}
        ' The fields are filled before the form is shown, so the load sees the client and the
        ' typed message.
        tela.lblCodCliente.Text = pCliente.ToString
        tela.txtNumero.Text = pNumero
        tela.txtMensagem.Text = pMensagem
        Return Abre(tela)
    End Function

    <Fact>
    Public Sub SMS_pelo_servico_escolhido_vai_ao_cliente_e_aos_contatos_que_o_pedem()
        Dim m As String = Marca()
        Dim cliente As Integer = NovoCliente("SMS " & m, "(11) 98765-4321")
        ' Only ANA asks for progress messages (sms_andamento 1). RUI's 0 keeps him out of the
        ' sends asserted below.
        Executar("insert into cat.tbclientecontatos (codcliente, nomecontato, telefone, sms_andamento) values (" & cliente & ", 'ANA', '(11) 91111-2222', 1), (" & cliente & ", 'RUI', '(11) 93333-4444', 0)")
        Using Servico As New ServicoSMS(Configuracoes.urlServicoSMS)
            ComParametros({"metodoenviosms", "chavesms1"}, {1, "CHAVE" & m},
                Sub()
                    Dim tela As frmSMS = TelaSMS(cliente, "11987654321", "Sua OS " & m & " está pronta")
                    ' Method 1 is shown in Label31 as the SMSBarato route, and the requests below
                    ' arrive under "smsbarato".
                    Assert.Equal("Enviar via SMSBarato", tela.Label31.Text)
                    Clica(tela.btnOk)
                    Assert.Equal("SUCESSO", tela.txtRetorno.Text)
                    ' On success the form closes itself, so it is disposed after the click.
                    Assert.True(tela.IsDisposed)
                End Sub)
            ' There are two requests, the typed number first and ANA's next, both with only
            ' digits. "está" arrives as "esta", so accents are removed before sending.
            Assert.Equal({"smsbarato 11987654321 CHAVE" & m & " Sua OS " & m & " esta pronta", "smsbarato 11911112222 CHAVE" & m & " Sua OS " & m & " esta pronta"},
                         Servico.Recebidos.Select(Function(r) r.Key & " " & r.Value("numero") & " " & r.Value("chave") & " " & r.Value("mensagem")))
        End Using
        ' One log row per message sent, both against the client.
        Assert.Equal(2L, Valor("select count(*) from cat.tblog where idregistro = " & cliente & " and descoutraacao like 'Envio SMS via API SMS%'"))
    End Sub

    <Fact>
    Public Sub SMS_pelo_modem_GPRS_da_porta_escolhida()
        Dim m As String = Marca()
        Dim cliente As Integer = NovoCliente("MODEM " & m, "(21) 98888-7777")
        Dim Modem As New ModemGPRS
        ' The saved port has no modem: the user is asked once for another, and picks the modem's.
        vPortaModemSMS = "COM" & m
        ' COM19 is the port that the picker below chooses and where the modem's traffic is later
        ' read.
        DispositivoSerial.Conectar("COM19", Modem)
        ComParametros({"metodoenviosms", "copiasms"}, {0, 0},
            Sub()
                ' msg answers the boxes Yes and keeps their texts. The frmPortaModem action picks
                ' COM19 and connects, as the user would.
                Using msg As New Respostas("Yes"), Porta As New QuandoAbrir("frmPortaModem", Sub(f)
                                                                                                   CType(f, frmPortaModem).txtPorta.SelectedItem = "COM19"
                                                                                                   CType(f, frmPortaModem).btnConectar.PerformClick()
                                                                                               End Sub)
                    Dim tela As frmSMS = TelaSMS(cliente, "21988887777", "Orçamento " & m & " aprovado")
                    Clica(tela.btnOk)
                    Assert.StartsWith("Processo concluído", msg.Textos.Last)
                    ' The port prompt shows once even though the message then goes out, so the
                    ' chosen port is kept for the rest of the send.
                    Assert.Single(msg.Textos.Where(Function(t) t.StartsWith("Porta para modem/celular")))
                    tela.Close()
                End Using
            End Sub)
        ' AT+CMGF=1 switches a GSM modem to SMS text mode, which the send needs before writing the
        ' message.
        Assert.Contains("AT+CMGF=1", Modem.Recebido.ToString)
        ' A single message with accents removed ("Orçamento" to "Orcamento"), so with copiasms 0
        ' no copy goes to the company.
        Assert.Equal({New KeyValuePair(Of String, String)("21988887777", "Orcamento " & m & " aprovado")}, Modem.Enviadas)
        ' The log holds the same stripped text and the number, with the client's key.
        Assert.Equal(1L, Valor("select count(*) from cat.tblog where idregistro = " & cliente & " and descoutraacao = 'Envio SMS - Orcamento " & m & " aprovado Para: 21988887777'"))
        ' The modem refuses the client's message: the copy to the company that follows doesn't hide it.
        Dim Normal As Func(Of String, String) = Modem.Responder
        ' In text mode a message body ends with Chr(26) (Ctrl-Z). Only bodies without " Para: "
        ' fail, so the client's message is refused while the company's copy, whose body contains "
        ' Para: ", goes through the normal answer.
        Modem.Responder = Function(t) If(t.EndsWith(Chr(26)) AndAlso Not t.Contains(" Para: "), vbCrLf & "+CMS ERROR: 500" & vbCrLf, Normal(t))
        ComParametros({"metodoenviosms", "copiasms", "celularempresasms"}, {0, 1, "(21) 97777-6666"},
            Sub()
                Using msg As New Respostas
                    Dim tela As frmSMS = TelaSMS(cliente, "21988887777", "Recusado " & m)
                    Clica(tela.btnOk)
                    ' The last box still reports the failure although the copy after it succeeded.
                    Assert.StartsWith("Mensagem não enviada", msg.Textos.Last)
                    tela.Close()
                End Using
            End Sub)
        ' The copy went to the company's cell, digits only.
        Assert.Equal("21977776666", Modem.Enviadas.Last.Key)
    End Sub

    <Fact>
    Public Sub SMS_nao_vai_a_numero_invalido_nem_repete_no_dia_e_avisa_sem_saldo()
        Dim m As String = Marca()
        ' The client has no cell of its own, so only the typed number is used.
        Dim cliente As Integer = NovoCliente("SMS REGRAS " & m, "")
        Using Servico As New ServicoSMS(Configuracoes.urlServicoSMS)
            ComParametros({"metodoenviosms"}, {3},
                Sub()
                    ' "1198765" has only seven digits and is refused before anything is sent.
                    Dim tela As frmSMS = TelaSMS(cliente, "1198765", "Aviso " & m)
                    Using msg As New Respostas
                        Clica(tela.btnOk)
                        Assert.Equal({"O número de celular informado não é válido!"}, msg.Textos)
                    End Using
                    tela.Close()
                    ' The same number and text are sent twice. The single request asserted after
                    ' shows the second is not repeated on the same day.
                    For vez As Integer = 1 To 2
                        TelaSMS(cliente, "11977776666", "Aviso " & m).btnOk.PerformClick()
                    Next
                    Assert.Single(Servico.Recebidos)
                    ' Method 3 reaches the service under "locasms".
                    Assert.Equal("locasms", Servico.Recebidos(0).Key)
                    ' From here the service answers "ERRO1-3", which the form turns into the
                    ' message asserted below.
                    Servico.Resposta = "ERRO1-3"
                    tela = TelaSMS(cliente, "11977776666", "Outro aviso " & m)
                    Using msg As New Respostas
                        Clica(tela.btnOk)
                        Assert.Equal({"ERRO1-3 - Não há saldo para envio de SMSs"}, msg.Textos)
                    End Using
                    ' After a failed send the form stays open, unlike after the successful sends
                    ' above.
                    Assert.False(tela.IsDisposed)
                    tela.Close()
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SMS_digitado_no_menu_principal_vai_sem_cliente()
        Dim m As String = Marca()
        Using Servico As New ServicoSMS(Configuracoes.urlServicoSMS)
            ComParametros({"metodoenviosms"}, {2},
                Sub()
                    ' The owner is named after the main menu and no client label is set, so the
                    ' send is logged with record 0.
                    Dim tela As frmSMS = Abre(New frmSMS With {.Owner = New Form With {.Name = "MDIMenuPrinMileRo"}})
                    tela.txtNumero.Text = "11955554444"
                    tela.txtMensagem.Text = "Aviso do menu " & m
                    Clica(tela.btnOk)
                    Assert.Equal("SUCESSO", tela.txtRetorno.Text)
                End Sub)
            ' Method 2 goes under "smslegal", and the log text below names it "API SMS 2".
            Assert.Equal("smslegal", Servico.Recebidos.Single.Key)
        End Using
        Assert.Equal(1L, Valor("select count(*) from cat.tblog where idregistro = 0 and descoutraacao = 'Envio SMS via API SMS 2 - Aviso do menu " & m & " Para: 11955554444'"))
    End Sub

    ''' <summary>frmWhatsapp as the service order opens it for an order of its client.</summary>
    Private Shared Function TelaWhatsApp(ByVal pCliente As Integer, ByVal pOs As Integer, ByVal pMensagem As String) As frmWhatsapp
        ' The fields are set before Abre, so the load can look up the client's name and cell,
        ' which the test then reads.
        Dim tela As New frmWhatsapp
        tela.txtcodcliente.Text = pCliente.ToString
        tela.Label3.Text = "Ordem de Serviço:"
        tela.txtMsg.Text = pMensagem
        tela.lblcodigo.Text = pOs.ToString
        tela.bltipoacao.Text = "Status da Ordem de Serviço"
        Return Abre(tela)
    End Function

    ''' <summary>The parameters of WhatsApp Web (the XPaths of the page's message box, file input and send button).</summary>
    Private Shared ReadOnly CamposWhatsApp As String() = {"varwhatsapp1", "varwhatsapp2", "varwhatsapp3"}
    ''' <summary>
    ''' Values in the same order as CamposWhatsApp: message box, file input, send button.
    ''' </summary>
    Private Shared ReadOnly CaminhosWhatsApp As Object() = {"//div[@title='Mensagem']", "//input[@type='file']", "//span[@data-icon='send']"}

    Private Shared Function Navegador(ByVal pTela As frmWhatsapp) As Selenium.ChromeDriver
        ' The form's non-public browser field, read by reflection so the test can see the pages
        ' opened and the keys sent.
        Return CType(GetType(frmWhatsapp).GetField("bot", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(pTela), Selenium.ChromeDriver)
    End Function

    <Fact>
    Public Sub WhatsApp_manda_a_mensagem_da_ordem_de_servico_e_a_registra_no_historico()
        Dim m As String = Marca()
        Dim cliente As Integer = NovoCliente("WHATS " & m, "(31) 97777-6666")
        Executar("insert into cat.tbos (codcliente) values (" & cliente & ")")
        Dim idos As Integer = CInt(Valor("select max(idos) from cat.tbos"))
        ' The order's id goes into the default frmOrdemServico instance, so the history and log
        ' written on send refer to that order.
        MileRo.My.MyProject.Forms.frmOrdemServico.txtCodigo.Text = idos.ToString
        Configuracoes.TempoEntreMsgManual = "10"
        ComParametros(CamposWhatsApp, CaminhosWhatsApp,
            Sub()
                Using msg As New Respostas
                    Dim tela As frmWhatsapp = TelaWhatsApp(cliente, idos, "OS " & idos & " pronta")
                    Assert.Equal("WHATS " & m, tela.lblNomeRazao.Text)
                    Assert.Equal("(31) 97777-6666", tela.mskcelular.Text)
                    Clica(tela.btnIniciar)
                    Clica(tela.btnEnviar)
                    Dim Chrome As Selenium.ChromeDriver = Navegador(tela)
                    ' The cell "(31) 97777-6666" becomes "+5531 977776666" in the send address,
                    ' and the message is URL-encoded ("OS 12 pronta" to "OS%2012%20pronta").
                    Assert.Equal({"https://web.whatsapp.com/", "https://web.whatsapp.com/send?phone='+5531 977776666'&text=OS%20" & idos & "%20pronta"}, Chrome.Pages)
                    ' A single key is sent through the browser after the page opens.
                    Assert.Equal({ChrW(&HE007).ToString}, Chrome.Typed)
                    Clica(tela.btnFinalizar)
                    ' Finalizar closes the form, and no box was shown along the way.
                    Assert.True(tela.IsDisposed)
                    Assert.Empty(msg.Textos)
                End Using
            End Sub)
        ' The message is kept in the order's history with a "Mensagem WhatsApp: " prefix.
        Assert.Equal("Mensagem WhatsApp: OS " & idos & " pronta", Valor("select texto from cat.tbhistorico where idos = " & idos & " and idcliente = " & cliente & " and assunto = 5"))
        Assert.Equal(1L, Valor("select count(*) from cat.tblog where idregistro = " & idos & " and formulario = 'frmOrdemServico' and descoutraacao = 'Envio WhatsApp: Status da Ordem de Serviço'"))
    End Sub

    <Fact>
    Public Sub WhatsApp_de_cliente_sem_celular_valido_nao_envia_e_a_ajuda_explica_o_uso()
        Dim m As String = Marca()
        ' A landline number, so the form rejects it when it opens.
        Dim cliente As Integer = NovoCliente("SEM CELULAR " & m, "(31) 3333-4444")
        ' Declared outside so the form opened inside the lambda can be checked and closed after
        ' it.
        Dim tela As frmWhatsapp = Nothing
        ComParametros(CamposWhatsApp, CaminhosWhatsApp,
            Sub()
                Using msg As New Respostas
                    tela = TelaWhatsApp(cliente, 0, "Oi")
                    Assert.Equal({"O telefone celular do cliente não é válido!"}, msg.Textos)
                End Using
            End Sub)
        ' After the rejection the send button stays disabled.
        Assert.False(tela.btnEnviar.Enabled)
        ' Contextual help: the window of help shows the tips under their title and copies them.
        Dim Titulo As String = "", Texto As String = "", Impresso As String = ""
        ' The action reads the help window's title and text, copies them, prints them, and then
        ' closes the window.
        Using ajuda As New QuandoAbrir("frmAjudaContextual", Sub(a)
                                                                 Dim Janela As frmAjudaContextual = CType(a, frmAjudaContextual)
                                                                 Titulo = Janela.lblTitulo.Text
                                                                 Texto = Janela.txtAjuda.Text
                                                                 Janela.btnCopy.PerformClick()
                                                                 ' The inner handler lives only around the print
                                                                 ' click. It captures the report's two parameters and
                                                                 ' closes the print preview so the click returns.
                                                                 Using impressao As New QuandoAbrir("frmImp", Sub(i)
                                                                                                                  Impresso = CType(i, frmImp).ReportViewer1.LocalReport.Parameters("pTitulo") & "|" & CType(i, frmImp).ReportViewer1.LocalReport.Parameters("pAjuda")
                                                                                                                  i.Close()
                                                                                                              End Sub)
                                                                     Janela.btnPrint.PerformClick()
                                                                 End Using
                                                                 Janela.btnFechar.PerformClick()
                                                             End Sub)
            Clica(tela.btnDica)
        End Using
        Assert.Equal("Informação sobre o envio de WhatsApp", Titulo)
        Assert.StartsWith("O Cat permite o uso do WhatsApp Web", Texto)
        ' The copy is the title, a blank line, then the text.
        Assert.StartsWith(Titulo & Environment.NewLine & Environment.NewLine & "O Cat permite", Clipboard.GetText)
        ' The printed report receives exactly the title and text that the help window shows.
        Assert.Equal(Titulo & "|" & Texto, Impresso)
        tela.Close()
    End Sub

    <Fact>
    Public Sub Navegador_do_WhatsApp_abre_a_conversa_com_a_situacao_da_ordem()
        ' The order's number and status are read from the default frmOrdemServico instance to
        ' build the message.
        MileRo.My.MyProject.Forms.frmOrdemServico.txtCodigo.Text = "321"
        MileRo.My.MyProject.Forms.frmOrdemServico.lblStatus.Text = "Serviço Concluído"
        Using Internet As New ServicoSMS(Configuracoes.urlTesteInternet)
            Dim tela As frmNavegadorWhatsApp = Abre(New frmNavegadorWhatsApp)
            ' The browser control is created inside BrowserPanel when the form opens, and exactly
            ' one is expected.
            Dim Pagina As CefSharp.WinForms.ChromiumWebBrowser = tela.BrowserPanel.Controls.OfType(Of CefSharp.WinForms.ChromiumWebBrowser).Single
            ' The message is URL-encoded UTF-8: "Olá!" becomes "Ol%C3%A1%21" and the line break
            ' becomes "%0A".
            Assert.Equal("https://web.whatsapp.com/send?phone='+5500900000000'&text=Ol%C3%A1%21%20Sua%20Ordem%20de%20Servi%C3%A7o%20n%C2%BA%20321%0AEst%C3%A1%20com%20o%20seguinte%20status%3A%20Servi%C3%A7o%20Conclu%C3%ADdo", Pagina.Address)
            Assert.Single(Pagina.Scripts)
            Clica(tela.btnSair)
        End Using
    End Sub

    <Fact>
    Public Sub Editor_de_formulas_monta_e_calcula_a_formula_e_a_devolve_ao_cadastro()
        Dim tela As New frmEditorDeFormulas
        ' Use "00" lists 14 properties, while use "01" in the later test lists none.
        tela.lbluso.Text = "00"
        tela.lblidformula.Text = "1"
        Abre(tela)
        Assert.Equal(14, tela.lstPropriedades.Items.Count)
        ' The buttons build "(2+3.5)*4", which gives 5.5 times 4, that is 22.
        For Each Botao As Button In {tela.btnAbreP, tela.btn2, tela.btnsoma, tela.btn3, tela.btndecimal, tela.btn5, tela.btnFechaP, tela.btnmultiplicacao, tela.btn4}
            Clica(Botao)
        Next
        Clica(tela.btnAplicar)
        Assert.Equal("(2+3.5)*4", tela.txtExpressao.Text)
        Assert.Equal("22", tela.lblResultado.Text)
        ' A property goes into the formula by its name and into the test expression by a value from the database.
        tela.lstPropriedades.SelectedIndex = 13
        ' The protected OnMouseDoubleClick is invoked by reflection to raise the list's
        ' MouseDoubleClick, as a double click at (5, 5) would.
        GetType(ListBox).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tela.lstPropriedades, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
        Assert.Equal("(2+3.5)*4<Produto: Preço de Venda>", tela.txtExpressao.Text)
        ' Backspace removes one character, the closing ">", not the whole property token.
        Clica(tela.btnbs)
        Assert.Equal("(2+3.5)*4<Produto: Preço de Venda", tela.txtExpressao.Text)
        Clica(tela.btnLimpar)
        ' A digit of the numeric keypad goes into the test expression as that digit.
        tela.txtExpressao.Text = "9"
        ' The protected OnKeyUp is invoked to raise KeyUp with NumPad9, so the text stays "9" and
        ' the formula becomes "9/2".
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tela.txtExpressao, {New KeyEventArgs(Keys.NumPad9)})
        For Each Botao As Button In {tela.btndivisao, tela.btn2}
            Clica(Botao)
        Next
        Using msg As New Respostas
            Clica(tela.btnAplicar)
            Assert.Empty(msg.Textos)
        End Using
        ' 9/2 is 4.5, shown as "4,5" in the pt-BR culture.
        Assert.Equal("4,5", tela.lblResultado.Text)
        ' Ok copies the expression into frmFormulas and closes the editor.
        Clica(tela.btnOk)
        Assert.Equal("9/2", MileRo.My.MyProject.Forms.frmFormulas.txtformula.Text)
        Assert.True(tela.IsDisposed)
    End Sub

    <Fact>
    Public Sub Editor_de_formulas_avisa_formula_vazia_e_erro_de_calculo()
        Dim tela As New frmEditorDeFormulas
        tela.lbluso.Text = "00"
        Abre(tela)
        Using msg As New Respostas
            ' The first Aplicar runs with no expression, and the second divides 7 by 0. Each shows
            ' its own box, in that order.
            Clica(tela.btnAplicar)
            For Each Botao As Button In {tela.btn7, tela.btndivisao, tela.btn0}
                Clica(Botao)
            Next
            Clica(tela.btnAplicar)
            Assert.Equal("Não existe fórmula para interpretar!", msg.Textos(0))
            Assert.StartsWith("Erro na interpretação: ", msg.Textos(1))
        End Using
        ' After the calculation error no result is shown.
        Assert.Equal("", tela.lblResultado.Text)
        tela.Close()
    End Sub

    <Fact>
    Public Sub Editor_de_formulas_de_outro_uso_abre_sem_campos_e_calcula_a_formula_gravada()
        Dim tela As New frmEditorDeFormulas
        tela.lbluso.Text = "01"
        tela.lblidformula.Text = "1"
        ' An expression filled in before opening is kept and calculated as it stands: 9*2 gives
        ' 18.
        tela.txtExpressao.Text = "9*2"
        Abre(tela)
        Assert.Empty(tela.lstPropriedades.Items)
        Clica(tela.btnAplicar)
        Assert.Equal("18", tela.lblResultado.Text)
        tela.Close()
    End Sub

    <Fact>
    Public Sub Foto_da_webcam_vai_para_o_cadastro_do_usuario()
        ' The image limit is a shared value set for this test and put back to 0 at its end.
        vTamanhoMaximoImagens = 300
        Dim Usuario As Form = MileRo.My.MyProject.Forms.frmUsuario
        Dim tela As New frmCapturaImagem With {.Owner = Usuario}
        Abre(tela)
        Assert.Equal("Câmera de teste", tela.ComboBox1.Text)
        Clica(tela.btnIniciar)
        Clica(tela.btnCapturar)
        ' The label shows height X width: the 640 here is the width asserted below.
        Assert.Equal("480 X 640", tela.lbltamanho.Text)
        ' Saving writes a .jpg, puts its path and image on frmUsuario, and closes the capture
        ' form.
        Clica(tela.btnSalvar)
        Assert.True(tela.IsDisposed)
        Dim Arquivo As String = MileRo.My.MyProject.Forms.frmUsuario.txtFoto01.Text
        Assert.True(File.Exists(Arquivo), Arquivo)
        Assert.EndsWith(".jpg", Arquivo)
        Assert.Equal(640, MileRo.My.MyProject.Forms.frmUsuario.picFoto01.Image.Width)
        vTamanhoMaximoImagens = 0
    End Sub

    <Fact>
    Public Sub Foto_maior_que_o_limite_dos_parametros_e_reduzida()
        ' With a limit of 1, the saved image is reduced below the captured 640 by 480.
        vTamanhoMaximoImagens = 1
        Dim tela As New frmCapturaImagem With {.Owner = MileRo.My.MyProject.Forms.frmUsuario}
        Abre(tela)
        Clica(tela.btnIniciar)
        Clica(tela.btnCapturar)
        Clica(tela.btnSalvar)
        Dim Foto As Drawing.Image = MileRo.My.MyProject.Forms.frmUsuario.picFoto01.Image
        Assert.True(Foto.Width < 640 AndAlso Foto.Height < 480)
        Assert.True(File.Exists(MileRo.My.MyProject.Forms.frmUsuario.txtFoto01.Text))
        vTamanhoMaximoImagens = 0
    End Sub

    <Fact>
    Public Sub Banner_mostra_uma_promocao_ativa_e_registra_o_clique()
        Dim m As String = Marca()
        vNomeRazao = "EMPRESA " & m
        vemailEmp = "empresa@exemplo.com.br"
        vMostrarSoLinksCat = False
        ' Promotions left open by earlier runs are ended today, so the ones inserted below are the
        ' only open ones.
        Executar("update promodb.tbpromocoes set datafinal = curdate() where datafinal is null")
        Executar("insert into promodb.tbregistrocat (nome, ramo) values ('EMPRESA " & m & "', 'OFICINA " & m & "')")
        ' Both promotions share this run's branch of business, and the second is ended just after,
        ' so only "Oferta" can be shown.
        Executar("insert into promodb.tbpromocoes (id_sistema, descricao, ramo, link_banner, link_compra) values (1, 'Oferta " & m & "', 'OFICINA " & m & "', 'http://localhost:8095/banner" & m & ".html', 'loja.exemplo/" & m & "'), (1, 'Encerrada', 'OFICINA " & m & "', 'http://localhost:8095/velha.html', '')")
        Executar("update promodb.tbpromocoes set datafinal = curdate() where link_banner = 'http://localhost:8095/velha.html'")
        Dim idpromocao As Integer = CInt(Valor("select idpromocao from promodb.tbpromocoes where descricao = 'Oferta " & m & "'"))
        Using Internet As New ServicoSMS(Configuracoes.urlTesteInternet)
            ' The connection text is saved so the test can check the form puts it back after its
            ' own queries.
            Dim Original As String = strConexao
            Dim tela As frmBanners = Abre(New frmBanners)
            Clica(tela.btnIr)
            tela.Close()
            Assert.Equal(Original, strConexao)
        End Using
        ' The click is recorded against the shown promotion with the company's name, branch of
        ' business and e-mail.
        Assert.Equal("EMPRESA " & m & " OFICINA " & m & " empresa@exemplo.com.br", Valor("select concat(cliente, ' ', ramo, ' ', email) from promodb.tbpromocoesclick where idpromocao = " & idpromocao))
    End Sub

End Class
