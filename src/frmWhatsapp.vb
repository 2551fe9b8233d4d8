' Sends WhatsApp Web messages by driving Chrome through a Selenium ChromeDriver, either to one
' number (typed, or taken from a client record) or to every row of dgvDestinos when
' vchamadorWhatsApp is "frmAlertas". Load reads the delays and the XPath parameters.
' btnIniciar_Click must then open the browser session, because btnEnviar_Click only builds a link
' per destination and hands it to Envio, which works the page. The bot driver, the wait fields and
' the two GroupBox1 snapshots are shared by these handlers, and both snapshots end up in gravaLog.
' Closing the form while a session is running asks for confirmation and then closes the browser.
Imports System.Text

Public Class frmWhatsapp
    ''' <summary>
    ''' Snapshots of GroupBox1 taken by dadosatuais. The original is taken in btnIniciar_Click and
    ''' the current one in btnEnviar_Click, and both go to gravaLog as the before and after values.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    ''' <summary>
    ''' Delays in milliseconds. The auto delay pauses between grid rows, and the manual delay pauses
    ''' after a single send or after closing the browser. buscarTempos replaces these defaults with
    ''' the saved settings.
    ''' </summary>
    Private vTempoEntreMsgAuto As Integer = 400
    Private vTempoEntreMsgManual As Integer = 100
    ''' <summary>
    ''' The driver object exists from construction, but no browser runs until btnIniciar_Click calls
    ''' Start; btnFinalizar_Click and a confirmed FormClosing close it.
    ''' </summary>
    Dim bot As Selenium.ChromeDriver = New Selenium.ChromeDriver()
    Dim press As Selenium.Keys = New Selenium.Keys()
    ''' <summary>
    ''' Set in Load to 1000, 4000 and 8000 ms and used only inside Envio to let the WhatsApp Web
    ''' page settle between steps.
    ''' </summary>
    Dim waittime As Integer
    Dim waittimelong As Integer
    Dim waittimesmall As Integer
    Dim withpdf As Boolean = False
    ''' <summary>
    ''' Loaded from parameter record 1 and left as "" if it is missing; varwhatsapp2 is the XPath of
    ''' the attachment input used by Envio.
    ''' </summary>
    Dim varwhatsapp1 As String = ""
    Dim varwhatsapp2 As String = ""
    Dim varwhatsapp3 As String = ""

    Private Sub frmWhatsapp_Load(sender As Object, e As EventArgs) Handles Me.Load
        ConfigForm(Me)
        btnIniciar.BackColor = Color.Green
        btnIniciar.ForeColor = Color.White
        btnFinalizar.BackColor = Color.Red
        btnFinalizar.ForeColor = Color.White

        waittimesmall = 1000
        waittime = 4000
        waittimelong = 8000
        buscarTempos()

        Dim varP As New clnParametros
        varP.Buscar("idparametro", 1)
        ' When the parameter record has no value, Load exits here, before the caller-specific
        ' setup below runs.
        If Not IsDBNull(varP.varwhatsapp1) And Not IsNothing(varP.varwhatsapp1) Then
            varwhatsapp1 = varP.varwhatsapp1
            varwhatsapp2 = varP.varwhatsapp2
            varwhatsapp3 = varP.varwhatsapp3
        Else
            MsgBox("Não existem parâmetros básicos para utilização do WhatsApp" & Chr(13) & "Sugere-se que você execute a atualização do Banco de Dados pelo Menu Ferramentas", vbInformation, Text)
            Exit Sub
        End If

        ' A client code already placed in the box by the caller triggers the same lookup as
        ' leaving the field.
        If IsNumeric(txtcodcliente.Text) Then
            txtcodcliente_LostFocus(sender, e)
        End If
        txtMsg.Enabled = True
        ' Alert mode sends the text stored in each grid row, so the message box is locked and the
        ' code label shows a placeholder.
        If vchamadorWhatsApp = "frmAlertas" Then
            lblcodigo.Text = "Várias"
            txtMsg.Enabled = False
        Else
            Label4.Text = "Destino:"
        End If
    End Sub

    ''' <summary>
    ''' Any exception while reading either setting, such as a failed CInt on the manual value,
    ''' resets both delays to 400 and 100.
    ''' </summary>
    Private Sub buscarTempos()
        Try
            vTempoEntreMsgAuto = My.Settings.TempoEntreMsgAuto
            vTempoEntreMsgManual = CInt(My.Settings.TempoEntreMsgManual)
        Catch ex As Exception
            vTempoEntreMsgAuto = 400
            vTempoEntreMsgManual = 100
        End Try
    End Sub
    ''' <summary>
    ''' btnIniciar is re-enabled before Me.Close, so FormClosing sees no running session and neither
    ''' asks again nor closes the driver a second time.
    ''' </summary>
    Private Sub btnFinalizar_Click(sender As Object, e As EventArgs) Handles btnFinalizar.Click
        Cursor = Cursors.WaitCursor
        bot.Close()
        Threading.Thread.Sleep(vTempoEntreMsgManual)
        btnIniciar.Enabled = True
        Cursor = Cursors.Default
        Me.Close()
    End Sub
    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        If IsDBNull(varwhatsapp1) Or IsNothing(varwhatsapp1) Then
            Me.Close()
        End If
        ' Both the empty Text and the mask's literal-only form count as no number.
        If mskcelular.Text = "" Or mskcelular.Text = "(  )      -" Then
            MsgBox("Informe um número válido!", vbExclamation, Me.Text)
        Else
            ' The snapshot is taken before the grid loop overwrites lblcodigo, txtMsg and
            ' mskcelular with row values.
            vdadosatuais = dadosatuais(Me.GroupBox1)
            btnEnviar.Enabled = False
            Dim vLinkWhatsApp As String = ""
            Try
                If vchamadorWhatsApp = "frmAlertas" Then
                    ' Each row is copied into the form so the user sees the destination being
                    ' sent. Rows whose idos is Nothing are skipped.
                    For i As Integer = 0 To dgvDestinos.RowCount - 1
                        If Not IsNothing(dgvDestinos.Rows(i).Cells("idos").Value) Then
                            lblcodigo.Text = dgvDestinos.Rows(i).Cells("idos").Value.ToString
                            txtMsg.Text = dgvDestinos.Rows(i).Cells("mensagem").Value.ToString
                            mskcelular.Text = dgvDestinos.Rows(i).Cells("celular").Value.ToString
                            ' Only the message is percent-escaped. The phone replaces @TELEFONE
                            ' afterwards with "-", "(" and ")" stripped, so "(11) 98765-4321"
                            ' becomes "11 987654321", with the space kept.
                            vLinkWhatsApp = "https://web.whatsapp.com/send?phone='+55@TELEFONE'&text=" & Uri.EscapeDataString(dgvDestinos.Rows(i).Cells("mensagem").Value.ToString)
                            vLinkWhatsApp = vLinkWhatsApp.Replace("@TELEFONE", dgvDestinos.Rows(i).Cells("celular").Value.ToString.Replace("-", "").Replace("(", "").Replace(")", ""))
                            Envio(vLinkWhatsApp)
                            ' An exception in any row jumps to the Catch. Rows before it have
                            ' already been sent and the remaining rows are not.
                            Threading.Thread.Sleep(vTempoEntreMsgAuto)
                        End If
                    Next
                Else
                    vLinkWhatsApp = "https://web.whatsapp.com/send?phone='+55@TELEFONE'" & "&text=" & Uri.EscapeDataString(txtMsg.Text)
                    vLinkWhatsApp = vLinkWhatsApp.Replace("@TELEFONE", mskcelular.Text.Replace("-", "").Replace("(", "").Replace(")", ""))
                    Envio(vLinkWhatsApp)
                End If

            Catch ex As Exception
                ' A driver/browser version mismatch is recognised only by this text in the
                ' exception message, and it opens the driver update help.
                If InStr(ex.Message, "This version of ChromeDriver only supports Chrome version") > 0 Then
                    MsgBox("O ChromeDriver utilizado pelo Cat necessita de atualização!", vbCritical, Me.Text)
                    helpAtualizacaoDriver()
                Else
                    MsgBox("Falha no envio da mensagem!" & Chr(13) &
                         "1 - Verifique leu o QRCode do WhatsApp para iniciar uma nova sessão. " & Chr(13) &
                         "2 - Verifique se não deixou uma mensagem pendende a ser enviada na tela do WhatsApp. " & Chr(13) &
                         "3 - Verifique se o número informado é válido. " & Chr(13) &
                         "4 - Não tente completar o envio manualmente, aguarde o sistema enviar. " & Chr(13) &
                         "5 - Tente novamente! ", vbCritical, Me.Text)

                End If
                ' Leaving here on failure means no log, history record or form clearing happens
                ' for a failed send.
                btnEnviar.Enabled = True
                Exit Sub
            End Try
            Threading.Thread.Sleep(vTempoEntreMsgManual)
            btnEnviar.Enabled = True
            Dim vTabela As String = ""
            Dim vform As String = Me.Name
            Dim vTitulo As String = Me.Text
            ' Only sends opened for a service order write a contact history entry and log against
            ' TBOS under the order form's name and title.
            If (Label3.Text = "Ordem de Serviço:") Then
                vTabela = "TBOS"
                vform = "frmOrdemServico"
                vTitulo = "Ordem de Serviço"
                AtualizaContatoWhatsApp()
            End If
            ' Single sends are logged against the numeric lblcodigo, or 0 when it is not numeric.
            ' Alert batches are not logged and instead clear the form so a second click cannot
            ' resend them.
            If Not vchamadorWhatsApp = "frmAlertas" Then
                gravaLog(vUsuario, vOperador, vform, vTitulo, OpLogAcao.outro, "Envio WhatsApp: " & bltipoacao.Text, CInt(IIf(IsNumeric(lblcodigo.Text), lblcodigo.Text, 0)), vdadosoriginais, vdadosatuais, vTabela)
            Else
                LimpaWhats()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Builds the driver update steps into one string and shows it through ajudaContextual.
    ''' </summary>
    Private Sub helpAtualizacaoDriver()
        Dim titulo As String = "Informação sobre o envio de WhatsApp"
        Dim msg As New StringBuilder

        msg.Append("Orientações para atualização do ChromeDriver utilizado pelo Cat para ficar de acordo com a versão do navegador Chrome do usuário.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("É importante que sempre se utilize a versão mais atual do Chrome e, se necessário atualizar o driver na pasta do sistema em Arquivos de Programa(x86).").Append(Environment.NewLine)
        msg.Append("Esse procedimento deverá ser utilizado caso apareça a mensagem 'This version of ChromeDriver only supports Chrome version NNN', no qual é informado que existe uma incompatibilidade de versões entre o driver utilizado pelo sistema e a versão atual do navegador Chrome:").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Passo 1 – Abra o navegador Google Chrome;").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Passo 2 – Digite chrome://settings/help e tecle Enter (ou acesse as Configurações pelo menu);").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Passo 3 – Veja qual a versão do seu Google Chrome. Exemplo '109.0.5414';").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Passo 4 – Acesse https://chromedriver.chromium.org/downloads e baixe a versão mais próxima da versão do seu Chrome").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Passo 5 – Escolha a versão do sistema operacional, no caso, WINDOWS escolha win32 mesmo que a máquina seja win64").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Passo 6 – Vá até a pasta onde o arquivo foi baixado e DESCOMPACTE o arquivo").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Passo 7 – FECHE o CAT e copie o arquivo 'chromedriver.exe' que foi descompactado e cole na pasta c:\Arquivos de Programas (x86)\Cat. Ele deverá sobrescrever o atual").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("8 - Caso você receba uma mensagem de erro informando sobre a incompatibilidade de versão do Chrome (This version of ChromeDriver only supports Chrome version NNN), atualize a versão do Driver através do link https://chromedriver.chromium.org/downloads lembranndo de usar a versão Win32 não importando a versão do seu Windows.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Execute o Cat e verifique se a atualização deu certo.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Caso não dê certo, tente atualizar sua versão do Cat.").Append(Environment.NewLine)

        ajudaContextual(Me, titulo, msg.ToString)
    End Sub

    ''' <summary>
    ''' Navigates to the send link, then takes one of two paths. With an attachment it waits for the
    ''' chat, opens the attach menu, types the file path into the input found by varwhatsapp2 and
    ''' clicks send. Without one it waits longer and sends the WebDriver Enter key to submit the
    ''' prefilled text.
    ''' </summary>
    Private Sub Envio(vLinkWhatsApp As String)
        bot.Get(vLinkWhatsApp, -1, True)
        If lblanexo.Text <> "" Then
            bot.Wait(waittime)
            bot.FindElement(Selenium.By.XPath("//span[@data-icon='attach-menu-plus']"), -1, True).Click()
            bot.Wait(waittimesmall)
            If lblanexo.Text <> "" Then
                bot.FindElementByXPath(varwhatsapp2, -1, True).SendKeys(lblanexo.Text)
                bot.Wait(waittimesmall)
            End If
            bot.FindElement(Selenium.By.XPath("//span[@data-icon='send']"), -1, True).Click()
            bot.Wait(waittimesmall)
            ' Clearing the attachment path means that in a grid batch only the first row sent
            ' carries the file.
            lblanexo.Text = ""
        Else
            bot.Wait(waittimelong)
            bot.SendKeys(ChrW(&HE007))
        End If
    End Sub
    Private Sub AtualizaContatoWhatsApp()
        Dim varH As New clnHistorico
        Try
            With varH
                ' Both CInt conversions run inside the Try. A non-numeric order or client code
                ' skips the history record, as Gravar failures do.
                .idos = CInt(frmOrdemServico.txtCodigo.Text)
                .idcliente = CInt(txtcodcliente.Text)
                .data_contato = Date.Today
                ' Keeps the first five characters of the short time and drops the colon, so
                ' "14:05" is stored as "1405" when the short time format is hh:mm.
                .horario_contato = Mid(TimeOfDay.ToShortTimeString, 1, 5).Replace(":", "")
                .assunto = 5
                .texto = "Mensagem WhatsApp: " & txtMsg.Text
                .usuario_contato = varCodUsuario
            End With
            ' Failures here, including a failed save, are swallowed so that the send is still
            ' logged.
            varH.Gravar()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Starts Chrome on WhatsApp Web, reloads the root of that base address and docks the window at
    ''' x 455 with size 900 by 716. Nothing starts when the parameters were not loaded.
    ''' </summary>
    Private Sub btnIniciar_Click(sender As Object, e As EventArgs) Handles btnIniciar.Click
        If IsDBNull(varwhatsapp1) Or IsNothing(varwhatsapp1) Then
            Exit Sub
        End If
        ' The before-snapshot for gravaLog is taken at session start, not at each send.
        vdadosoriginais = dadosatuais(Me.GroupBox1)
        Cursor = Cursors.WaitCursor
        Dim vLinkInicial As String
        Try
            vLinkInicial = "https://web.whatsapp.com"
            bot.Start("chrome", vLinkInicial)
            bot.Get("/", -1, True)

            bot.Window.SetPosition(455, 0)
            bot.Window.SetSize(900, 716)

        Catch ex As Exception
            ' On a version mismatch the general tips screen is shown, because its item 8 covers
            ' the driver update.
            If InStr(ex.Message, "This version of ChromeDriver only supports") > 0 Then
                MsgBox("A versão do ChromeDriver utilizada pelo Cat é diferente da versão do seu Google Chrome" & Chr(13) & "Siga as instruções do item 8 da tela de ajuda!", vbExclamation, Me.Text)
                btnDica_Click(sender, e)
            Else
                MsgBox("Erro tentando executar o ChromeDriver:" & Chr(13) & ex.Message, vbCritical + vbOKOnly, Me.Text)
            End If
            Cursor = Cursors.Default
            Exit Sub

        End Try


        ' This runs only when Start succeeded, so the buttons switch to the started state.
        btnFinalizar.Enabled = True
        btnIniciar.Enabled = False
        btnEnviar.Enabled = True
        Cursor = Cursors.Default
        If vchamadorWhatsApp = "frmAlertas" Then
        End If

    End Sub

    Private Sub txtcodcliente_TextChanged(sender As Object, e As EventArgs) Handles txtcodcliente.TextChanged

    End Sub
    ''' <summary>
    ''' Runs from Load, from the form's GotFocus and when the field loses focus. Codes that are
    ''' non-numeric or "0" skip the lookup.
    ''' </summary>
    Private Sub txtcodcliente_LostFocus(sender As Object, e As EventArgs) Handles txtcodcliente.LostFocus
        txtcodcliente.BackColor = vCorPadraoCampo
        If Not IsNumeric(txtcodcliente.Text.Trim) Then
            Exit Sub
        End If
        If txtcodcliente.Text.Trim = "0" Then
            Exit Sub
        End If

        buscaDadosCliente()
    End Sub
    ''' <summary>
    ''' nomerazao is blanked before buscar, so a name still blank afterwards is treated as client
    ''' not found and the client fields are cleared. A status above 1 rejects the client. The phone
    ''' is filled only when the mask is empty. Sending is enabled only when the phone passes
    ''' isValidTelefoneCelular and a browser session is running, which is when btnIniciar is
    ''' disabled.
    ''' </summary>
    Private Sub buscaDadosCliente()
        Dim vDados As New clnclientes
        With vDados
            .codcliente = CInt(txtcodcliente.Text)
            .nomerazao = ""
            .buscar()
            If .nomerazao.Trim <> "" Then
                If CDbl(.status) > 1 Then
                    Dim vobs As String = ""
                    If Not IsDBNull(.motivobloqueio) Then vobs = "Motivo: " & .motivobloqueio
                    MsgBox("Atenção. Este cliente não está ativo" & Chr(13) & vobs, vbExclamation + vbOKOnly, Me.Text)
                    lblNomeRazao.Text = ""
                    txtcodcliente.Text = ""
                Else
                    lblNomeRazao.Text = .nomerazao

                    If mskcelular.Text = "" Or mskcelular.Text = "(  )      -" Then
                        mskcelular.Text = .telefonecelular
                    End If

                    If Not isValidTelefoneCelular(mskcelular.Text) Then
                        MsgBox("O telefone celular do cliente não é válido!", vbExclamation + vbOKOnly, Me.Text)
                        btnEnviar.Enabled = False
                    Else
                        txtMsg.Enabled = Not btnIniciar.Enabled
                        btnEnviar.Enabled = Not btnIniciar.Enabled
                    End If

                End If
            Else
                txtcodcliente.Text = ""
                lblNomeRazao.Text = ""
                mskcelular.Text = ""
                btnEnviar.Enabled = False
            End If
        End With

    End Sub
    ''' <summary>
    ''' A disabled btnIniciar marks a running session. No cancels the close, and Yes closes the
    ''' browser before the form goes.
    ''' </summary>
    Private Sub frmWhatsapp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If btnIniciar.Enabled = False Then
            If btnIniciar.Enabled = False Then
                Select Case MsgBox("Deseja mesmo fechar essa janela?" & Chr(13) & "Isso encerrará a sessão do WhatsApp", vbQuestion + vbYesNo)
                    Case MsgBoxResult.No
                        e.Cancel = True
                    Case MsgBoxResult.Yes
                        bot.Close()
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Re-running the lookup when the form regains focus picks up a client code the caller has
    ''' changed since it last showed the form.
    ''' </summary>
    Private Sub frmWhatsapp_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        If IsNumeric(txtcodcliente.Text) Then
            txtcodcliente_LostFocus(sender, e)
        End If
    End Sub

    Private Sub mskCelular1_GotFocus(sender As Object, e As EventArgs) Handles mskcelular.GotFocus
        mskcelular.BackColor = vCorDestaqueCampo
        mskcelular.SelectAll()
    End Sub

    Private Sub mskCelular1_LostFocus(sender As Object, e As EventArgs) Handles mskcelular.LostFocus
        mskcelular.BackColor = vCorPadraoCampo
    End Sub

    Private Sub btnDica_Click(sender As Object, e As EventArgs) Handles btnDica.Click
        Dim titulo As String = "Informação sobre o envio de WhatsApp"
        Dim msg As New StringBuilder

        msg.Append("O Cat permite o uso do WhatsApp Web para envio de mensagens através da manipulação do navegador Chrome (Selenium) por um processo de automação (robô).").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Por isso, é necessário utilizar a versão mais atual do Chrome ou a indicada pelo programa em uma eventual mensagem de erro.").Append(Environment.NewLine)
        msg.Append("Para que o envio funcione corretamente, siga as seguintes dicas:").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("1 - Depois de clicar no ícone do WhatsApp no Cat, o sistema irá abrirá essa janela.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("2 - Clique no botão Iniciar WhatsApp para que o sistema abra o navegador e solicite o QRCode para conexão com a ferramenta.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("3 - Depois que ler o QRCode do seu whats, aguarde ele carregar suas conversas e ficar no ponto de envio ANTES de clicar em Enviar.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("4 - Depois de iniciado, a tela do navegador que foi aberta não deverá ser fechada caso deseje continuar utilizando o sistema para envio de mensagens. Caso feche, será necessário conectar novamente na próxima mensagem.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("5 - Depois que enviar sua mensagem, clique nas outras telas do Cat sem fechar essa.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("6 - Sempre que necessitar enviar uma nova mensagem, clique no botão WhatsApp que essa tela será exibida novamente já configurada com os dados da nova mensagem, inclusive anexos.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("7 - Dependendo da velocidade de sua conexão e da quantidade de conversas/mensagens do seu WhatsApp, o tempo para localização do contato e envio pode variar. Ajuste os tempos no botão de configuração caso ache necessário.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("8 - Caso você receba uma mensagem de erro informando sobre a diferença de versão entre o ChromeDiver e o Chrome, atualize a versão do Driver na pasta 'C:\Arquivos de Programas (x86)\Cat' através do link https://googlechromelabs.github.io/chrome-for-testing/ lembranndo de usar a versão Win32 não importando a versão do seu Windows. Descompacte o arquivo e FECHE o Cat ANTES de copiar.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Essa ferramenta ainda está em fase de testes.").Append(Environment.NewLine)
        msg.Append(" ").Append(Environment.NewLine)
        msg.Append("Importante: Use essa opção por sua conta e risco, pois não nos responabilizamos por problemas advindos do uso do WhatsApp através dessa automação.").Append(Environment.NewLine)

        ajudaContextual(Me, titulo, msg.ToString)
    End Sub

    ''' <summary>
    ''' The configuration dialog is modal, and the delays are reloaded after it closes so the new
    ''' values apply to the next send.
    ''' </summary>
    Private Sub btnConfig_Click(sender As Object, e As EventArgs) Handles btnConfig.Click
        frmWhatsAppConfig.Owner = Me
        frmWhatsAppConfig.ShowDialog()
        buscarTempos()
    End Sub
    ''' <summary>
    ''' Resets the form after an alert batch. Clearing the grid rows is what prevents the batch from
    ''' being sent again.
    ''' </summary>
    Private Sub LimpaWhats()
        txtMsg.Text = ""
        mskcelular.Text = ""
        lblcodigo.Text = ""
        Label4.Text = "Destino:"
        txtcodcliente.Text = ""
        lblNomeRazao.Text = ""
        dgvDestinos.Rows.Clear()
    End Sub
End Class
