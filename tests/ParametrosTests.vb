Imports System.Globalization
Imports System.Threading

''' <summary>Parameters and licence: system parameters, licence registration, buying a paid edition, informing a payment.</summary>
Public Class ParametrosTests
    Implements IDisposable

    ''' <summary>
    ''' While a test drives a form: answers its message boxes (the button starting with Resposta, else the
    ''' first), keeping their texts, and runs an action once on each dialog of the names given when it opens.
    ''' </summary>
    Private Class Janelas
        Implements IDisposable

        ''' <summary>
        ''' Texts of every message box answered since this helper was created, in the order they
        ''' appeared. Tests compare whole sequences against it and may clear it between steps.
        ''' </summary>
        Public ReadOnly Textos As New List(Of String)
        ''' <summary>
        ''' Prefix of the caption of the button to click. The ampersand mnemonic marker is removed
        ''' before comparing, so a caption like "&amp;Yes" still matches.
        ''' </summary>
        Public Resposta As String = "Yes"
        Private ReadOnly Acoes As New Dictionary(Of String, Action(Of Form))
        ''' <summary>
        ''' Dialog instances whose action has already been queued. This keeps the 50 ms timer from
        ''' starting the same action again while the dialog is still open.
        ''' </summary>
        Private ReadOnly Tratadas As New HashSet(Of Form)
        ''' <summary>
        ''' A Windows Forms timer raises Tick on the UI thread's message loop. It therefore also
        ''' fires while a modal dialog or message box is running its own loop, which is how this
        ''' helper reaches dialogs that block the test.
        ''' </summary>
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 50}

        Public Sub New()
            Relogio.Start()
        End Sub

        Public Sub Quando(ByVal pNome As String, ByVal pAcao As Action(Of Form))
            Acoes(pNome) = pAcao
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            ' The open-forms collection is copied first, because clicking a button closes a form
            ' and would change the collection during the loop.
            For Each Janela As Form In Application.OpenForms.Cast(Of Form).ToList
                If Not Janela.Visible Then Continue For
                If Janela.GetType.Name = "MessageBoxForm" Then
                    ' Reads a non-public field of the message box form by reflection. This depends
                    ' on that internal type keeping a field of exactly this name.
                    Textos.Add(CStr(Janela.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Janela)))
                    Dim Botoes = Janela.Controls.OfType(Of Button).ToList
                    Dim Botao As Button = Botoes.FirstOrDefault(Function(b) b.Text.Replace("&", "").StartsWith(Resposta))
                    ' With no matching caption the first button is clicked. First throws if the
                    ' form has no buttons at all.
                    If Botao Is Nothing Then Botao = Botoes.First
                    Botao.PerformClick()
                ElseIf Acoes.ContainsKey(Janela.Name) AndAlso Tratadas.Add(Janela) Then
                    Dim Acao As Action(Of Form) = Acoes(Janela.Name)
                    Dim Alvo As Form = Janela
                    ' The action is posted with BeginInvoke so it runs after this tick handler
                    ' returns, not nested inside it. The action and form are copied to locals that
                    ' the posted lambda captures.
                    Janela.BeginInvoke(Sub() Acao(Alvo))
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stopping the timer ends the automatic answers, so message boxes after the Using
            ' block are no longer clicked or recorded.
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Six uppercase hex characters from a fresh GUID. Each instance gets its own, so the names,
    ''' descriptions and paths a test inserts do not collide with rows left by earlier runs, and
    ''' lookups by description find only this test's row.
    ''' </summary>
    Private ReadOnly Sufixo As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
    Private ReadOnly Abertas As New List(Of Form)
    ''' <summary>
    ''' The receipt printer setting as it was before the test. Dispose writes it back and saves it,
    ''' undoing whatever the test left in it.
    ''' </summary>
    Private ReadOnly ImpressoraCupom As String = MileRo.My.MySettings.Default.impcupom

    Public Sub New()
        Conectar()
        ' The Brazilian culture makes comma decimals such as "2,50" parse as 2.5, which the
        ' parameter assertions rely on.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        vUsuario = "TESTE"
        vOperador = "Teste"
        ' The insert only happens when row 1 is missing, so the statement can run every time
        ' without creating duplicates.
        Executar("insert into cat.tbparametros (idparametro) select 1 from dual where not exists (select 1 from cat.tbparametros where idparametro = 1)")
        ' A company name is filled in only when it is empty, so saving through the form is not
        ' refused for a missing name.
        Executar("update cat.tbparametros set nomerazao = 'EMPRESA TESTE' where idparametro = 1 and coalesce(nomerazao, '') = ''")
        configPerf()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Abertas
            f.Dispose()
        Next
        MileRo.My.MySettings.Default.impcupom = ImpressoraCupom
        MileRo.My.MySettings.Default.Save()
        ' Row 1 is recreated here because one test deletes it. The following tests then start with
        ' a parameter row again.
        Executar("insert into cat.tbparametros (idparametro) select 1 from dual where not exists (select 1 from cat.tbparametros where idparametro = 1)")
        configPerf()
    End Sub

    ''' <summary>
    ''' Creates, records and shows a form without blocking. DoEvents lets its load handlers fill the
    ''' controls before the test reads them; Dispose later frees every form recorded here.
    ''' </summary>
    Private Function Abre(Of T As {Form, New})() As T
        Dim f As New T
        Abertas.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Coluna(ByVal pColuna As String) As Object
        ' The column name is concatenated into the SQL. Tests assert Nothing from this when row 1
        ' does not exist.
        Return Valor("select " & pColuna & " from cat.tbparametros where idparametro = 1")
    End Function

    <Fact>
    Public Sub Parametros_gravados_pela_tela_voltam_na_tela_e_valem_no_sistema()
        Executar("insert into cat.tbcondicoespgto (descricao) values ('30 DIAS " & Sufixo & "')")
        ' The highest code is taken as the one just inserted, which holds only while nothing else
        ' inserts into this table at the same time.
        Dim CodCondicao As Integer = Valor("select max(codcondicoespgto) from cat.tbcondicoespgto")
        Executar("insert into cat.tbcodcontabil (descricao) values ('VENDAS " & Sufixo & "')")
        Dim CodContabil As Integer = Valor("select max(codcontabil) from cat.tbcodcontabil")
        Executar("insert into cat.tbmunicipio (coduf, codmunibge, descricao, siglauf) values ('26', 'T" & Sufixo & "', 'CIDADE " & Sufixo & "', 'PE')")

        ' Concatenating with "" turns a null key into an empty string. An empty key is then
        ' expected to appear in the form as the demonstration text.
        Dim ChaveAntes As String = Coluna("chaveproduto") & ""
        Dim f = Abre(Of frmParametros)()
        Assert.Equal(If(ChaveAntes = "", "VERSÃO DEMONSTRAÇÃO", ChaveAntes), f.txtchaveproduto.Text)
        f.txtNomeRazao.Text = "EMPRESA " & Sufixo & " LTDA"
        f.txtNomeFantasia.Text = "FANTASIA " & Sufixo
        f.mskCNPJ.Text = "11222333000181"
        f.txtLogradouro.Text = "RUA DAS FLORES"
        f.cboUF.Text = "PE"
        f.cboCidade.Text = "CIDADE " & Sufixo
        f.mskjurospadrao.Text = "2,50"
        f.mskmultapadrao.Text = "1,25"
        f.mskgarantiaservicosdias.Text = "90"
        f.cbocodcondicaopgpadrao.Text = "30 DIAS " & Sufixo
        f.cbocodcontabilvendaavista.Text = "VENDAS " & Sufixo
        f.txtsmtpserver.Text = "localhost"
        f.txtPortaSmtp.Text = "2525"
        f.txtemail.Text = "empresa@exemplo.com"
        f.txtusuarioemail.Text = "usuario.smtp"
        f.txtsenhaemail.Text = "segredo"
        ' With the FTP backup off, the order options of the other tabs can still be changed.
        f.chkbackupftp.Checked = True
        f.chkbackupftp.Checked = False
        Assert.True(f.chkconcluirospendentepeca.Enabled And f.chkusarmsgrodapeosnorat.Enabled)
        f.chkbackupftp.Checked = True
        f.txtftpserver.Text = "ftp.exemplo.lan"
        f.txtrotulo01.Text = "VOLTAGEM"
        f.txtmsgrptos.Text = "OBRIGADO " & Sufixo
        f.cboImpCupom.Text = "\\SERVIDOR\CUPOM" & Sufixo
        f.TabControl1.SelectedTab = f.TabPage6
        ' On the colour tab, index 1 with the OK button is expected to produce the PeachPuff
        ' background checked below.
        f.ComboBox1.SelectedIndex = 1
        f.btnOkCor.PerformClick()
        ' Saves the parameters. The assertions that follow read the stored row and the
        ' program-wide variables loaded from it.
        f.Button4.PerformClick()

        Assert.Equal("EMPRESA " & Sufixo & " LTDA", Coluna("nomerazao"))
        Assert.Equal("11222333000181", Coluna("cnpj"))
        Assert.Equal("T" & Sufixo, Coluna("codmunibge"))
        Assert.Equal(2.5D, CDec(Coluna("jurospadrao")))
        Assert.Equal(90, CInt(Coluna("garantiaservicosdias")))
        Assert.Equal(CodCondicao, CInt(Coluna("codcondicaopgpadrao")))
        Assert.Equal(CodContabil, CInt(Coluna("codcontabilvendaavista")))
        Assert.Equal("2525", Coluna("portasmtp"))
        ' The password is not stored as typed, yet the form reopened below shows it as typed
        ' again.
        Assert.NotEqual("segredo", Coluna("senhaemail"))
        Assert.True(CBool(Coluna("backupftp")))
        Assert.Equal("VOLTAGEM", Coluna("rotulo01"))
        ' Every backslash of the printer path is stored as "@"; the reopened form turns them back
        ' into backslashes.
        Assert.Equal("@@SERVIDOR@CUPOM" & Sufixo, Coluna("impcupom"))
        Assert.Equal(ChaveAntes, Coluna("chaveproduto") & "")
        ' Loaded at once for the whole program.
        Assert.True(vParametrosAtivos)
        Assert.Equal("EMPRESA " & Sufixo & " LTDA", vNomeRazao)
        Assert.Equal("CIDADE " & Sufixo, vCidade)
        Assert.Equal(1.25D, vMultaPadrao)
        Assert.Equal(CodCondicao, vCodCondicaoPgPadrao)
        Assert.Equal("ftp.exemplo.lan", vftpserver)
        ' Colours are compared as ARGB values because Color equality also compares whether a
        ' colour is named.
        Assert.Equal(Drawing.Color.PeachPuff.ToArgb, vCorFundoFormulario.ToArgb)

        ' A second instance loads everything from the database, proving the values round-trip.
        Dim g = Abre(Of frmParametros)()
        Assert.Equal("FANTASIA " & Sufixo, g.txtNomeFantasia.Text)
        Assert.Equal("CIDADE " & Sufixo, g.cboCidade.Text)
        Assert.Equal("2,50", g.mskjurospadrao.Text)
        Assert.Equal("30 DIAS " & Sufixo, g.cbocodcondicaopgpadrao.Text)
        Assert.Equal("usuario.smtp", g.txtusuarioemail.Text)
        Assert.Equal("segredo", g.txtsenhaemail.Text)
        Assert.True(g.txtftpserver.Enabled)
        Assert.Equal("OBRIGADO " & Sufixo, g.txtmsgrptos.Text)
        Assert.Equal("\\SERVIDOR\CUPOM" & Sufixo, g.cboImpCupom.Text)
    End Sub

    <Fact>
    Public Sub Registro_de_nova_chave_e_recusado_pelo_servidor_de_licencas_e_a_versao_segue_FREE()
        Dim ChaveAntes As String = Coluna("chaveproduto") & ""
        Dim f = Abre(Of frmParametros)()
        f.TabControl1.SelectedTab = f.TabPage3
        Dim Mostrado As New List(Of String)
        Using j As New Janelas
            ' The registration dialog is recorded with what it was pre-filled with. It is then
            ' given a key, the registration is tried, and the dialog is closed.
            j.Quando("frmRegistro", Sub(r)
                                        Dim Registro As frmRegistro = CType(r, frmRegistro)
                                        Mostrado.AddRange({Registro.lbllicenca.Text, Registro.txtnomerazao.Text, Registro.cbosysperf.Text})
                                        Registro.txtchave.Text = "ABCD-1234-EFGH-5678"
                                        Registro.btnRegistrar.PerformClick()
                                        Registro.Close()
                                    End Sub)
            ' Opens the registration dialog. The Janelas helper runs the action above on it and
            ' answers the message it raises.
            f.Button3.PerformClick()
            Assert.Equal({"Chave não aceita pelo servidor de licenças. O sistema continua na versão FREE."}, j.Textos)
        End Using
        Assert.Equal({f.txtchaveproduto.Text, f.txtNomeRazao.Text, f.cbosysperf.Text}, Mostrado)
        Assert.Equal(ChaveAntes, Coluna("chaveproduto") & "")
        ' Recomputed after the refused registration, so the commercial edition reflects the stored
        ' key that was kept.
        configPerf()
        Assert.Equal("FREE", versaoComercial())
    End Sub

    <Fact>
    Public Sub Compra_de_versao_paga_abre_a_loja_no_endereco_da_configuracao()
        Dim f = Abre(Of frmLinkVenda)()
        Dim Loja As String = MileRo.My.MySettings.Default.urlLoja
        ' The store address from the settings must point to the local machine, so no real store is
        ' contacted.
        Assert.StartsWith("http://localhost", Loja)
        ' Each anonymous item pairs a purchase button with the product page expected under the
        ' store address.
        For Each Versao In {New With {.Botao = f.btnSingle, .Endereco = Loja & "produto/cat-single"}, New With {.Botao = f.Button1, .Endereco = Loja & "produto/cat-pro"}}
            Using j As New Janelas
                Versao.Botao.PerformClick()
                Assert.Equal(Versao.Endereco, f.vlinkCompra)
                ' No browser here: the address is shown to the user.
                Assert.All(j.Textos, Sub(t) Assert.Contains(Versao.Endereco, t))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Pagamento_informado_vai_por_email_pelo_servidor_SMTP_dos_parametros()
        ' A local SMTP server on its own port. Its received messages are inspected after the form
        ' sends.
        Using Smtp As New ServidorSmtp
            Dim Cripto As New ClsCrypto
            ' The user and password are stored encrypted the way the form expects to read them.
            ' The port comes from the local server.
            Executar("update cat.tbparametros set smtpserver = 'localhost', portasmtp = '" & Smtp.Porta & "', email = 'empresa@exemplo.com', usarssl = 0, " &
                     "nomefantasia = 'LOJA " & Sufixo & "', usuarioemail = '" & Cripto.clsCrypto("empresa", True, "CAT", True) & "', " &
                     "senhaemail = '" & Cripto.clsCrypto("segredo", True, "CAT", True) & "' where idparametro = 1")
            Dim f = Abre(Of frmInformaPgto)()
            ' Index 1 is expected to add the deposit-at-Caixa text checked in the mail body.
            f.cboBanco.SelectedIndex = 1
            f.txtdetalhamento.Text = "LICENÇA " & Sufixo
            f.msktotal.Text = "1.234,50"
            Using j As New Janelas
                f.txtemail.Text = "cliente.sem.arroba"
                ' The send is confirmed first and the address validated afterwards, so both texts
                ' appear and nothing reaches the server.
                f.cmdOK.PerformClick()
                Assert.Equal({"Confirma o envio da mensagem?", "O e-mail informado é inválido"}, j.Textos)
                Assert.Empty(Smtp.Recebidas)
                j.Textos.Clear()
                f.txtemail.Text = "cliente@exemplo.com"
                f.cmdOK.PerformClick()
                Assert.Equal({"Confirma o envio da mensagem?", "E-mail enviado com sucesso!"}, j.Textos)
            End Using
            ' Assert.Single fails unless exactly one mail arrived, and then returns it.
            Dim Mensagem As ServidorSmtp.Mensagem = Assert.Single(Smtp.Recebidas)
            Assert.Equal("empresa@exemplo.com", Mensagem.De)
            ' Two fixed recipients plus the customer address typed in the form.
            Assert.Equal({"contato@desenvolvedor.example", "financeiro@desenvolvedor.example", "cliente@exemplo.com"}, Mensagem.Para)
            Dim Corpo As String = Texto(Mensagem.Dados)
            Assert.Contains("Depósito na Caixa Econômica Federal", Corpo)
            Assert.Contains("LICENÇA " & Sufixo, Corpo)
            Assert.Contains("1.234,50", Corpo)
            Assert.Contains("cliente@exemplo.com", Corpo)
        End Using
    End Sub

    <Fact>
    Public Sub Sem_parametros_a_primeira_gravacao_pede_a_razao_social_e_entao_os_cria_e_ativa()
        Executar("delete from cat.tbparametros where idparametro = 1")
        ' Reloads the program-wide parameters from the now empty table, which switches them off.
        carregaparametros()
        Assert.False(vParametrosAtivos)
        Dim f = Abre(Of frmParametros)()
        f.txtNomeRazao.Text = ""
        Using j As New Janelas
            f.Button4.PerformClick()
            Assert.Equal({"Informe o Nome/Razão social da empresa"}, j.Textos)
        End Using
        ' The refused save created no row, so the column lookup returns Nothing.
        Assert.Null(Coluna("idparametro"))
        Assert.False(vParametrosAtivos)
        f.txtNomeRazao.Text = "PRIMEIRA " & Sufixo
        ' The same form instance, now with a name, inserts row 1 and activates the parameters.
        f.Button4.PerformClick()
        Assert.Equal("PRIMEIRA " & Sufixo, Coluna("nomerazao"))
        Assert.True(vParametrosAtivos)
    End Sub

    <Fact>
    Public Sub Credenciais_de_SMS_ficam_com_o_provedor_escolhido()
        ' Credentials for provider 2 are seeded so the test can show that saving provider 1 leaves
        ' them untouched.
        Executar("update cat.tbparametros set chavesms2 = 'CHAVE2', usuariosms2 = 'usuario2' where idparametro = 1")
        Dim f = Abre(Of frmParametros)()
        f.chkenviarsms.Checked = True
        ' Index 1 stores the typed credentials in the columns with suffix 1.
        f.cbometodoenviosms.SelectedIndex = 1
        f.txtchaveapisms.Text = "CHAVE" & Sufixo
        f.txtusuariosms.Text = "usuario" & Sufixo
        f.txtsenhausuariosms.Text = "senha" & Sufixo
        f.Button4.PerformClick()
        Assert.Equal(1, CInt(Coluna("metodoenviosms")))
        Assert.Equal("CHAVE" & Sufixo, Coluna("chavesms1"))
        Assert.Equal("usuario" & Sufixo, Coluna("usuariosms1"))
        Assert.Equal("usuario2", Coluna("usuariosms2"))
        Dim g = Abre(Of frmParametros)()
        Assert.True(g.cbometodoenviosms.Enabled)
        Assert.Equal(1, g.cbometodoenviosms.SelectedIndex)
        Assert.Equal("senha" & Sufixo, g.txtsenhausuariosms.Text)
        ' Switching to provider 2 loads its seeded user. Its password is empty because none was
        ' seeded.
        g.cbometodoenviosms.SelectedIndex = 2
        Assert.Equal("usuario2", g.txtusuariosms.Text)
        Assert.Equal("", g.txtsenhausuariosms.Text)
    End Sub

    <Fact>
    Public Sub Logo_e_imagem_de_fundo_gravados_e_a_imagem_de_fundo_removida()
        vTamanhoMaximoImagens = 0
        Dim Arquivos As New List(Of String)
        ' Two 4x4 PNGs with different first pixels are written to the temporary folder, named with
        ' the suffix.
        For Each Cor As Drawing.Color In {Drawing.Color.Red, Drawing.Color.Blue}
            Dim Arquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "img" & Sufixo & Cor.Name & ".png")
            Using Imagem As New Drawing.Bitmap(4, 4)
                Imagem.SetPixel(0, 0, Cor)
                Imagem.Save(Arquivo, Drawing.Imaging.ImageFormat.Png)
            End Using
            Arquivos.Add(Arquivo)
        Next
        Dim f = Abre(Of frmParametros)()
        ' The first file becomes the logo, whose image record keeps the path. The second becomes
        ' background image 1, stored with order 1 and its path in arquivofoto1.
        f.txtFoto01.Text = Arquivos(0)
        f.txtFoto1.Text = Arquivos(1)
        f.Button4.PerformClick()
        Dim IdLogo As Integer = CInt(Coluna("logo"))
        Dim IdFundo As Integer = CInt(Coluna("foto01"))
        Assert.Equal(Arquivos(0), Valor("select arquivoimagem from cat.tbimagens where imagemid = " & IdLogo))
        Assert.Equal(1, CInt(Valor("select ordem from cat.tbimagens where entidade = 'tbparametros' and imagemid = " & IdFundo)))
        Assert.Equal(Arquivos(1), Coluna("arquivofoto1"))

        Dim g = Abre(Of frmParametros)()
        Assert.Equal(Arquivos(0), g.txtFoto01.Text)
        Assert.NotNull(g.picFoto01.Image)
        Assert.NotNull(g.picfoto1.Image)
        g.TabControl1.SelectedTab = g.TabPage6
        g.TabControl3.SelectedTab = g.TabPage8
        Using j As New Janelas
            ' Removal asks for confirmation, which Janelas answers Yes. It must clear background 1
            ' and delete its image record while the logo stays.
            g.cmdRemoveF1.PerformClick()
            Assert.Equal({"Deseja remover a imagem 1 ?"}, j.Textos)
        End Using
        Assert.Equal(0, CInt(Coluna("foto01")))
        Assert.Null(Valor("select imagemid from cat.tbimagens where imagemid = " & IdFundo))
        Assert.Null(g.picfoto1.Image)
        Assert.Equal(IdLogo, CInt(Coluna("logo")))
    End Sub

    <Fact>
    Public Sub Condicoes_da_garantia_incluidas_alteradas_e_removidas()
        Dim f = Abre(Of frmParametros)()
        f.TabControl1.SelectedTab = f.TabPage5
        f.TabControl4.SelectedTab = f.TabPage15
        f.btnAddtbcondicionantes.PerformClick()
        f.txtdescricaoCond.Text = "MAU USO " & Sufixo
        f.btnSavetbcondicionantes.PerformClick()
        Dim Id As Integer = Valor("select idcondicionante from cat.tbcondicionantes where idparametro = 1 and descricao = 'MAU USO " & Sufixo & "'")
        ' Clearing the current cell first makes the next assignment a real change. The form then
        ' reloads the text box even when that row was already current.
        Dim Escolhe = Sub()
                          f.dgvtbcondicionantes.CurrentCell = Nothing
                          ' First throws if the grid has no row with the saved id.
                          f.dgvtbcondicionantes.CurrentCell = f.dgvtbcondicionantes.Rows.Cast(Of DataGridViewRow).First(Function(l) CInt(l.Cells("idcondicionante").Value) = Id).Cells("nome_razao")
                      End Sub
        Escolhe()
        Assert.Equal("MAU USO " & Sufixo, f.txtdescricaoCond.Text)
        f.txtdescricaoCond.Text = "QUEDA " & Sufixo
        f.btnSavetbcondicionantes.PerformClick()
        Assert.Equal("QUEDA " & Sufixo, Valor("select descricao from cat.tbcondicionantes where idcondicionante = " & Id))
        Escolhe()
        Using j As New Janelas
            ' Any confirmation shown by the removal is answered Yes.
            f.btnRemovetbcondicionantes.PerformClick()
        End Using
        Assert.Null(Valor("select idcondicionante from cat.tbcondicionantes where idcondicionante = " & Id))
        Assert.DoesNotContain(f.dgvtbcondicionantes.Rows.Cast(Of DataGridViewRow), Function(l) CInt(l.Cells("idcondicionante").Value) = Id)
    End Sub

    <Fact>
    Public Sub Proximo_numero_de_OS_informado_vale_para_a_OS_seguinte()
        Dim f = Abre(Of frmParametros)()
        f.TabControl1.SelectedTab = f.TabPage4
        ' Sets the counter 100 above the shown number, so the next order cannot reuse an existing
        ' one.
        Dim Proximo As Integer = CInt(f.mskUltimaOS.Text) + 100
        f.mskUltimaOS.Text = Proximo.ToString
        f.btnAtualizarOS.PerformClick()
        Executar("insert into cat.tbos (codcliente) values (0)")
        ' The bare order inserted here must take exactly the number set through the form. It is
        ' deleted afterwards.
        Assert.Equal(Proximo, CInt(Valor("select max(idos) from cat.tbos")))
        Executar("delete from cat.tbos where idos = " & Proximo)
    End Sub

    <Fact>
    Public Sub No_perfil_de_vendas_os_campos_de_servicos_ficam_desligados()
        ' With profile 1, service-related fields are disabled while sales fields remain enabled.
        vperfil = 1
        Dim f = Abre(Of frmParametros)()
        Assert.False(f.cborptos.Enabled)
        Assert.False(f.mskgarantiaservicosdias.Enabled)
        Assert.False(f.TabPage15.Enabled)
        Assert.True(f.cborptorcvendas.Enabled)
        Assert.True(f.mskjurospadrao.Enabled)
    End Sub

    ''' <summary>The text of a mail as it was sent (its body decoded from base64 when so sent).</summary>
    Private Shared Function Texto(ByVal pDados As String) As String
        ' Splits at the first blank line into headers and body. The limit of 2 keeps blank lines
        ' inside the body intact.
        Dim Partes As String() = pDados.Split({vbCrLf & vbCrLf}, 2, StringSplitOptions.None)
        ' A mail without a body, or whose headers do not mention base64, is returned unchanged.
        If Partes.Length < 2 OrElse Not Partes(0).ToLower.Contains("base64") Then Return pDados
        ' Line breaks are removed from the base64 body before decoding it as UTF-8.
        Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(Partes(1).Replace(vbCrLf, "").Trim))
    End Function

End Class
