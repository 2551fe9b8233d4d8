' Sends charge reminders or payment thanks for receivable accounts by SMS and e-mail, and handles
' the grid form's paging, filters, selection and window behavior. enviarSMSCobViaAPI sends to the
' account phone and then to each contact flagged for SMS. jaEnviouHoje looks for a log entry with
' identical text dated today, so repeated runs on the same day skip numbers already messaged.
' btnEmail_Click walks the selected grid rows, computes each amount and calls enviaEmailCobranca,
' which reads SMTP settings from parameter record 1 and gathers the client's and flagged contacts'
' addresses. The serial methods share PortaSerialCR and vTextoModem: abrePorta opens the port,
' enviarMensagem writes AT commands, the DataReceived handler collects replies, and fecharPorta
' closes and disposes the port when the form closes.
Imports MileRo.Utilidades
Imports System.Text
Imports Microsoft.Reporting.WinForms
Imports Telegram.Bot
Imports Telegram.Bot.Args


Partial Public Class frmConsultaContasAReceber
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the same text first to the account phone, then to every flagged contact, through the
    ''' provider selected by vmetodoenviosms (1, 2 or 3). The result is empty unless the key check
    ''' fails or a method 1 or 3 status stops the run before the contacts.
    ''' </summary>
    Private Function enviarSMSCobViaAPI(pIdCliente As String, pNomeCliente As String, pCelularCliente As String, pValor As Decimal, pMulta As Decimal, pJuros As Decimal, pValorACobrar As Decimal, pValorPago As Decimal, pVencimento As String, pNumero As Integer, pHistorico As String, pTelefoneEmpresa As String) As String

        ' Never reassigned, so the final Return gives an empty string; only the early returns
        ' carry a status.
        Dim resposta As String = ""

        'tirando a mascara dos telefones
        pCelularCliente = Replace(Replace(Replace(Replace(pCelularCliente, "(", ""), ")", ""), "-", ""), " ", "")

        'definindo mensagens
        Dim msg As String = ""

        'definidindo flags
        Dim flagenvio As Boolean = True

        ' Serves both as the audit text and as the key that jaEnviouHoje matches, so changing its
        ' wording, including the embedded message and amount, changes what counts as already sent
        ' today.
        Dim logStr = ""

        ' Clears the modem reply buffer that SerialPort1_DataReceived appends to.
        vTextoModem = ""

        ' A paid amount above zero selects the thank-you text; zero or less selects the reminder.
        If pValorPago > 0 Then  'agradecimento pela quitação

            msg = "Identificamos o pagamento no valor de " & FormatNumber(pValorPago, 2).Replace(Chr(10), " ") & " reais. " & vNomeRazao & " agradece. " & pTelefoneEmpresa
            ' Mid is 1-based, so a 200-character text keeps only its first 160 characters, the
            ' length of one SMS; accents are removed afterwards.
            msg = Mid(msg, 1, 160)
            msg = TirarAcento(msg)
            logStr = "Envio SMS - Agradecimento Pagamento " & Replace(msg, Chr(13), " ").Replace(Chr(10), " ") & ". Para: " & vCelularCliente & " Valor R$ " & FormatNumber(pValorPago, 2)

        Else 'lembrete de cobrança

            ' The text comes from the stored template through geraMensagem, with pValorACobrar
            ' passed both as the value and as the amount to charge.
            msg = geraMensagem(2, 1, pNomeCliente, pValorACobrar, pMulta, pJuros, pValorACobrar, pNumero, pVencimento, pHistorico, "")   'verifica se deu para gerar a mensagem a partir do modelo de msg enviado
            msg = Mid(msg, 1, 160)
            msg = TirarAcento(msg)
            logStr = "Envio SMS - Lembrete de Cobrança vencto " & Replace(msg, Chr(13), " ").Replace(Chr(10), " ") & ". Para: " & vCelularCliente & " Valor R$ " & FormatNumber(pValorACobrar, 2) & ""
        End If

        'verificando se já foi enviada essa msg hoje
        flagenvio = Not (jaEnviouHoje(logStr, pIdCliente))
        ' Stays empty when nothing is sent, and the checks below do not treat empty as a stop.
        Dim sendStatus As String = ""

        ' Only an exception sets this; a status string returned by a provider call does not, so
        ' that attempt is still logged below.
        Dim houveerro As Boolean = False

        'envio de sms para telefone cadastrado na conta
        If pCelularCliente <> "" Then

            ' An exception is logged and processing still continues to the contacts.
            Try

                If flagenvio = True Then

                    ' Methods 2 and 3 send without pChave; any other method needs it. This early
                    ' return also skips every contact.
                    If pChave = "" And vmetodoenviosms <> 2 And vmetodoenviosms <> 3 Then

                        MsgBox("Não existe chave definida para envio de SMS. Acerte isso na tela de parâmetros conforme o serviço de SMS que você assinou!", MsgBoxStyle.Exclamation, Me.Text)
                        Return ""
                    End If


                    If vmetodoenviosms = 1 Then  'SMSBarato
                        sendStatus = enviarSMSVia_SMSbarato(pCelularCliente, msg, pChave)
                    ElseIf vmetodoenviosms = 2 Then  'SMSLegal
                        sendStatus = enviarSMSVia_SMSLegal(pCelularCliente, msg)
                    ElseIf vmetodoenviosms = 3 Then  'LocaSMS
                        sendStatus = enviarSMSVia_LocaSMS(pCelularCliente, msg, "msg")

                    End If

                End If
            Catch ex As Exception
                ' The log keeps only the phone and client id, not the exception text.
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio SMS - Erro no envio para o telefone " & vCelularCliente & ".", CInt(pIdCliente), vdadosoriginais, vdadosatuais, "")
                houveerro = True
            End Try

            'grava logs
            If houveerro = False And flagenvio = True Then
                ' This entry is what later makes jaEnviouHoje return True for the same text today.
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, logStr, CInt(pIdCliente), vdadosoriginais, vdadosatuais, "")
            End If

        End If


        ' Method 1 stops only on ERRO1-3, method 3 on any non-empty status but SUCESSO; either way the
        ' contacts get nothing and the status is returned. With method 3 an unsent account message
        ' leaves sendStatus empty, which does not stop here.
        If vmetodoenviosms = 1 Then 'SMSBarato

            If sendStatus = "ERRO1-3" Then
                Return sendStatus
            End If

        ElseIf vmetodoenviosms = 3 Then 'LocaSMS

            If sendStatus <> "" And sendStatus <> "SUCESSO" Then
                Return sendStatus
            End If

        End If


        'enviando sms para contatos (sms_cobrança = true)

        Dim telcontato As String = ""
        ' Declared outside the Try so the Catch can name the contact that was being handled when
        ' the exception was thrown.
        Dim nomecontato As String = ""

        ' A single exception ends the whole loop, so contacts after the failing row receive
        ' nothing.
        Try

            Dim oClienteContato As New clnclientecontatos
            ' Loads every contact row of the client by codcliente.
            Dim ds3 As DataSet = oClienteContato.pesquisar("codcliente", "=", pIdCliente, "System.Integer")

            For lcontato As Integer = 0 To ds3.Tables(0).Rows.Count - 1

                'tirando a mascara dos telefones
                telcontato = Replace(Replace(Replace(Replace(ds3.Tables(0).Rows(lcontato).Item("telefone").ToString(), "(", ""), ")", ""), "-", ""), " ", "")
                nomecontato = ds3.Tables(0).Rows(lcontato).Item("nomecontato").ToString()

                ' Only contacts flagged for charge SMS go on.
                If ds3.Tables(0).Rows(lcontato).Item("sms_cobranca") = True Then

                    'Primeiro verifica se o telefone é válido
                    If isValidTelefoneCelular(telcontato) = False Then
                        ' An invalid number is blanked so the next check skips the contact.
                        telcontato = ""
                    End If

                    If telcontato <> "" Then

                        '1. gera log - só gera log se foi enviado o sms
                        If pValorPago > 0 Then 'agradecimento pela quitação
                            ' Here the amount goes through CStr instead of FormatNumber, so 150.5
                            ' appears as "150.5", and the text is not passed through TirarAcento.
                            msg = "Identificamos o pagamento no valor de R$ " & CStr(pValorPago) & ". " & vNomeRazao & " agradece. " & pTelefoneEmpresa
                            msg = Mid(msg, 1, 160)
                            ' The contact's name and number are part of the log text, so the
                            ' already-sent check works per contact.
                            logStr = "Envio SMS - Agradecimento Pagamento " & Replace(msg, Chr(13), " ") & ". Para: " & nomecontato & " " & telcontato & " Valor R$ " & CStr(pValorPago) & " Para " & nomecontato & " " & telcontato & " "

                        Else

                            msg = geraMensagem(2, 1, pNomeCliente, pValor, pMulta, pJuros, pValorACobrar, pNumero, pVencimento, pHistorico, "")   'verifica se deu para gerar a mensagem a partir do modelo de msg enviado
                            msg = Mid(msg, 1, 160)
                            logStr = "Envio SMS - Lembrete de Cobrança vencto " & Replace(msg, Chr(13), " ") & ". Para: " & nomecontato & " " & telcontato & " "

                        End If

                        'verificando se já foi enviada essa msg hoje
                        flagenvio = Not (jaEnviouHoje(logStr, pIdCliente))

                        'enviando para contato
                        If pCelularCliente <> telcontato Then

                            ' A contact whose number equals the account phone is skipped because
                            ' it already got the message. The log below is written after any
                            ' provider call, whatever status comes back.
                            If flagenvio = True Then

                                ' These calls overwrite sendStatus, but the method no longer
                                ' checks it after this point.
                                If vmetodoenviosms = 1 Then 'SMSBarato
                                    sendStatus = enviarSMSVia_SMSbarato(telcontato, msg, pChave)
                                ElseIf vmetodoenviosms = 2 Then  'SMSLegal
                                    sendStatus = enviarSMSVia_SMSLegal(telcontato, msg)
                                ElseIf vmetodoenviosms = 3 Then  'LocaSMS
                                    sendStatus = enviarSMSVia_LocaSMS(telcontato, msg, "msg")
                                End If

                                'grava logs

                                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, logStr, CInt(pIdCliente), vdadosoriginais, vdadosatuais, "")


                            End If 'ck se já enviou para o contato hoje
                        End If 'se o contato já tem mensagem do cliente
                    End If 'se existe telefone informado pelo contato
                End If
            Next

            ' Runs only when the loop finishes without an exception.
            ds3.Dispose()
            oClienteContato = Nothing

        Catch ex As Exception
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio SMS - Erro no envio para o telefone " & telcontato & " do contato " & nomecontato & ".", CInt(pIdCliente), vdadosoriginais, vdadosatuais, "")
        End Try

        Return resposta
    End Function

    ''' <summary>
    ''' PortName can be changed only while the port is closed, so an open port is closed first.
    ''' Returns False after showing the error, and True once the port is open.
    ''' </summary>
    Private Function abrePorta(pPorta As String) As Boolean

        If PortaSerialCR.IsOpen = True Then
            PortaSerialCR.Close()
        End If

        Try
            PortaSerialCR.PortName = pPorta
            PortaSerialCR.Open()

        Catch ex As Exception
            MsgBox("Erro tentando abrir a porta " & pPorta & Chr(13) & ex.Message, MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Sends a text-mode SMS with standard GSM AT commands. AT checks the modem, AT&amp;F restores
    ''' factory settings, AT+CMGF=1 selects text mode and AT+CMGS gives the quoted number. Chr(26)
    ''' (Ctrl-Z) ends and submits the text. The 100 ms pauses give the modem time between commands.
    ''' Replies are not read here; they arrive in vTextoModem. The port must already be open through
    ''' abrePorta.
    ''' </summary>
    Private Sub enviarMensagem(pNumeroDestino As String, pMensagem As String)

        vTextoModem = ""

        PortaSerialCR.Write("AT" & vbCrLf)
        System.Threading.Thread.Sleep(100)
        PortaSerialCR.Write("AT&F" & vbCrLf)
        System.Threading.Thread.Sleep(100)
        PortaSerialCR.Write("AT+CMGF=1" & vbCrLf)
        System.Threading.Thread.Sleep(100)
        PortaSerialCR.Write("AT+CMGS=" & Chr(34) & pNumeroDestino & Chr(34) & vbCrLf)
        System.Threading.Thread.Sleep(100)

        PortaSerialCR.Write(pMensagem & Chr(26))

    End Sub

    ''' <summary>
    ''' SerialPort raises this event on a secondary thread. Each chunk gets its own CRLF, so a reply
    ''' split over two events gains an extra line break.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles PortaSerialCR.DataReceived

        Dim Str As String = Convert.ToString(PortaSerialCR.ReadExisting())
        vTextoModem += Str & vbCrLf

    End Sub

    ''' <summary>
    ''' Returns True when the log already holds an entry for this client with exactly this text
    ''' dated today; the date is passed as the current culture's short date string.
    ''' </summary>
    Public Function jaEnviouHoje(pTexto As String, pIdCliente As String) As Boolean

        Dim retorno As Boolean = False

        'Busca último LOG para ver se já enviou msg para o Celular
        Dim oLog As New clnLog
        oLog.BuscarLogOutro(pTexto, pIdCliente, Date.Today.ToShortDateString)
        If oLog.NumRegistros > 0 Then
            retorno = True
        End If

        Return retorno

    End Function

    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click

        ' FREE editions stop before any confirmation or sending.
        If versaoComercial() = "FREE" Then
            MsgBox("Desculpe, não opção disponível para versões FREE." &
                   Chr(13) & "lorvorix@yahoo.com",
                   MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
            Exit Sub
        End If

        ' With no connection detected the user may still go ahead after a second confirmation.
        If conectadoInternet() = False Then
            If MsgBox("O computador parece não estar conectado à internet. " & Chr(13) & "Confirma assim mesmo ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        Else
            If MsgBox("Confirma o envio de e-mail(s) ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        Dim emailCliente As String = ""
        Dim emailContato As String = ""
        Dim contatoEnviado As Boolean = False
        Dim multavalor As Decimal = 0
        Dim jurosvalor As Decimal = 0
        Dim valoracobrar As Decimal = 0
        Dim historico As String = ""

        Dim prerr As New Text.StringBuilder

        Dim msg As String = ""

        ' The bar advances only for rows that are selected and have an address, so it may end
        ' short of Maximum.
        pBar.Minimum = 1
        pBar.Step = 1
        pBar.Maximum = Dgv1.RowCount
        pBar.Visible = True

        Me.Cursor = Cursors.WaitCursor

        'enviando os emails selecionados

        For l = 0 To Dgv1.RowCount - 1

            ' Rows that are unselected or have no address are skipped without any message.
            emailCliente = Dgv1.Rows(l).Cells("emailgeral").Value.ToString

            If emailCliente <> "" And Dgv1.Rows(l).Cells("selecao").Value = True Then

                historico = CStr(Dgv1.Rows(l).Cells("historico").Value)
                multavalor = CDec(Dgv1.Rows(l).Cells("multa").Value)
                jurosvalor = CDec(Dgv1.Rows(l).Cells("juros").Value)
                ' Amount due is value plus fine plus interest minus discount, e.g. 100 + 2 + 1.50
                ' − 5 = 98.50.
                valoracobrar = (CDec(Dgv1.Rows(l).Cells("valor").Value) + CDec(Dgv1.Rows(l).Cells("multa").Value) + CDec(Dgv1.Rows(l).Cells("juros").Value)) - (CDec(Dgv1.Rows(l).Cells("desconto").Value))

                ' emailContato stays empty here, so recipients are the client address plus flagged
                ' contacts; a valorpago above zero selects the thank-you mail.
                msg = enviaEmailCobranca(emailCliente, emailContato, Dgv1.Rows(l).Cells("cliente").Value.ToString, FormatNumber(valoracobrar, 2), FormatNumber(Dgv1.Rows(l).Cells("valor").Value, 2), FormatNumber(multavalor, 2), FormatNumber(jurosvalor, 2), Dgv1.Rows(l).Cells("vencimento").Value.ToString, Dgv1.Rows(l).Cells("idcliente").Value.ToString, CDec(Dgv1.Rows(l).Cells("valorpago").Value), historico)
                ' A non-empty return is an error description, kept one per line for the error log.
                If msg <> "" Then
                    prerr.Append(msg).Append(Environment.NewLine)
                End If

                pBar.PerformStep()

            End If
        Next

        pBar.Visible = False
        pBar.Minimum = 0

        Me.Cursor = Cursors.Default

        ' Shown even when some sends failed; the failures go only to the erro_envio_email_AR log
        ' below.
        MsgBox("Procedimento concluído!", MsgBoxStyle.Exclamation, Me.Text)

        If prerr.ToString <> "" Then
            'error log - gera log de erro
            geraLog("erro_envio_email_AR", prerr.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Returns an empty string on success, or otherwise a message describing the first problem
    ''' found, from configuration through addresses to sending.
    ''' </summary>
    Private Function enviaEmailCobranca(pEmailCliente As String, pEmailContato As String, pNomeCliente As String, pValorACobrar As String, pValor As String, pMulta As String, pJuros As String, pVencimento As String, pcodCliente As String, pvalorPago As Decimal, phistorico As String) As String

        Dim resposta As String

        Dim msg As New System.Net.Mail.MailMessage()
        Dim vNumRemessa As Integer = 0
        Dim pretorno As New StringBuilder
        Dim smtpserver As String
        Dim portasmtp As String
        Dim emailenvio As String
        Dim usuarioemail As String
        Dim senhaemail As String
        Dim usarssl As Boolean = True

        'Buscando cada msg, para montar aqui

        '1) dados sobre o e-mail de cobrança
        Dim oparam As New clnParametros()
        ' All SMTP settings and the sender address come from parameter record 1.
        oparam.Buscar("idparametro", 1)
        smtpserver = oparam.smtpserver
        portasmtp = oparam.portasmtp
        emailenvio = oparam.email

        Dim oCripto As New ClsCrypto()
        ' User and password are stored encrypted and decrypted here before use.
        usuarioemail = oCripto.clsCrypto(oparam.usuarioemail, False, "CAT", True)
        senhaemail = oCripto.clsCrypto(oparam.senhaemail, False, "CAT", True)
        usarssl = oparam.usarssl

        pretorno.Append("")

        ' Configuration checks run before any address is added, so a missing server or sender
        ' returns without building the message.
        If smtpserver = "" Then
            resposta = "Não foi informado o nome do servidor SMTP ...!!!Solicite a configuração em Parâmetros do Sistema"
            Return resposta
        End If


        If emailenvio.Trim = "" Then
            resposta = "Não existe Email cadastrado para a empresa." & Chr(13) & "Solicite ao administrador do sistema que informe-o na tela de Parâmetros do Sistema"
            Return resposta
        Else
            msg.From = New System.Net.Mail.MailAddress(emailenvio.Trim)
            msg.To.Clear()
            msg.CC.Clear()
            msg.Attachments.Clear()

            'se for enviar para o cliente, envia p/ o email principal (pdv) + emails dos contatos (pdv + configurados no cadastro de contatos)
            If pEmailCliente.Trim <> "" Then
                ' An invalid client address throws FormatException and is returned as a message
                ' naming the client.
                Try
                    msg.To.Add(New System.Net.Mail.MailAddress(pEmailCliente.Trim))
                Catch ex As FormatException
                    msg.Dispose()
                    resposta = "O e-mail " & pEmailCliente & " do cliente " & pNomeCliente & " não é válido."
                    Return resposta
                End Try
                If pEmailContato <> "" Then
                    msg.CC.Add(New System.Net.Mail.MailAddress(pEmailContato))
                End If
            Else
                ' Reached only when the client address is blank; btnEmail_Click never calls with a
                ' blank one.
                msg.To.Add(New System.Net.Mail.MailAddress(pEmailContato.Trim))
            End If

            ' The sender's own address is always copied.
            msg.CC.Add(New System.Net.Mail.MailAddress(emailenvio))


            'adicionando outros emails de contatos do cliente que devem receber cobranças
            Dim emailcontato As String = ""
            Dim nomecontato As String = ""

            Try

                Dim oClienteContato As New clnclientecontatos
                Dim ds3 As DataSet = oClienteContato.pesquisar("codcliente", "=", pcodCliente, "System.Integer")

                For lcontato As Integer = 0 To ds3.Tables(0).Rows.Count - 1
                    emailcontato = ds3.Tables(0).Rows(lcontato).Item("email").ToString()
                    nomecontato = ds3.Tables(0).Rows(lcontato).Item("nomecontato").ToString()
                    ' Copies flagged contacts whose address passes validEmail, skipping one equal
                    ' to pEmailContato.
                    If ds3.Tables(0).Rows(lcontato).Item("email_cobranca") = True Then
                        If validEmail(ds3.Tables(0).Rows(lcontato).Item("email").ToString()) Then
                            'só se for diferente do contato enviado!
                            If pEmailContato <> ds3.Tables(0).Rows(lcontato).Item("email").ToString() Then
                                msg.CC.Add(New System.Net.Mail.MailAddress(ds3.Tables(0).Rows(lcontato).Item("email").ToString()))
                            End If
                        End If
                    End If
                Next

                ds3.Dispose()
                oClienteContato = Nothing

            Catch ex As Exception
                ' Any exception in the contact lookup is reported as an invalid address for the
                ' contact read last.
                resposta = "O e-mail " & emailcontato & " do contato " & nomecontato & " não é válido."
                Return resposta
            End Try


        End If

        'definindo o servidor SMTP
        Dim smtp As New System.Net.Mail.SmtpClient
        ' The stored SSL flag is the default; the host checks below override it.
        smtp.EnableSsl = usarssl

        ' InStr is 1-based and returns 0 when not found, so "> 1" matches the text only after the
        ' first character: "smtp.gmail.com" gives 6 and forces SSL on, while a host that is
        ' exactly "gmail.com" gives 1 and keeps the stored flag.
        If InStr(smtpserver, "solvera.com") > 1 Then smtp.EnableSsl = False

        If InStr(smtpserver, "gmail.com") > 1 Then smtp.EnableSsl = True

        smtp.Host = smtpserver
        ' With a blank user name, the sender address is used as the login.
        smtp.Credentials = New System.Net.NetworkCredential(If(Trim(usuarioemail) = "", emailenvio, usuarioemail), senhaemail)


        ' Both bodies are built with HTML tags such as <br> and <b>.
        msg.IsBodyHtml = True

        If pvalorPago > 0 Then
            msg.Subject = "AGRADECIMENTO - " & oparam.nomefantasia.Trim

            pretorno.Append("Prezado(a) Cliente,<br><br>")
            pretorno.Append("Gostaríamos de agradecer pelo pagamento efetuado.<br><br>")
            pretorno.Append("Cliente   :  <b>" & pNomeCliente & "</b><br>")
            pretorno.Append("Histórico :  <b>" & phistorico & "</b><br>")
            pretorno.Append("Vencimento:  <b>" & pVencimento & " </b><br>")
            pretorno.Append("Valor R$  :  <b>" & FormatNumber(pvalorPago, 2) & "</b><br><br>")
            pretorno.Append("Cordialmente,<br><br><br>")
            pretorno.Append(vNomeFantasia & "<br><br><br>")

        Else

            'MENSAGEM DE COBRANÇA

            Dim mensagem As String = ""

            'gerando texto
            mensagem = geraMensagem(2, 0, pNomeCliente, pValor, pMulta, pJuros, pValorACobrar, 0, pVencimento, phistorico, "")   'verifica se deu para gerar a mensagem a partir do modelo de msg enviado

            ' The template result is used when it is not empty; otherwise a fixed HTML reminder
            ' lists value, fine, interest and total.
            msg.Subject = "LEMBRETE DE COMPROMISSO - " & oparam.nomefantasia.Trim

            If mensagem <> "" Then
                pretorno.Append(mensagem)

            Else
                pretorno.Append("Prezado(a) Cliente,<br><br>")
                pretorno.Append("Passamos aqui para lembrar de seu compromisso conforme segue:<br><br>")
                pretorno.Append("Cliente   :  <b>" & pNomeCliente & "</b><br>")
                pretorno.Append("Histórico :  <b>" & phistorico & "</b><br>")
                pretorno.Append("Vencimento:  <b>" & pVencimento & " </b><br>")
                pretorno.Append("Valor R$  :  <b>" & pValor & "</b><br>")
                pretorno.Append("Multa R$  :  <b>" & pMulta & "</b><br>")
                pretorno.Append("Juros R$  :  <b>" & pJuros & "</b><br>")
                pretorno.Append("Total R$  :  <b>" & pValorACobrar & "</b><br><br>")
                pretorno.Append("Colocamo-nos à sua disposição para quaisquer esclarecimentos.<br><br>")
                pretorno.Append("Cordialmente,<br><br><br>")
                pretorno.Append(vNomeFantasia & "<br><br><br>")
                pretorno.Append("* Pedimos que desconsidere esse lembrete caso já tenha efetuado o pagamento.<br><br>")
            End If

        End If

        msg.Body = pretorno.ToString()

        Try
            ' The port is assigned inside the Try, so a non-numeric portasmtp ends up as the
            ' returned error text instead of an unhandled exception.
            smtp.Port = portasmtp
            smtp.Send(msg)

            ' A log entry is written only after Send returns without an exception.
            If pvalorPago > 0 Then gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio de e-mail de Agradecimento por pagamento", CInt(pcodCliente), vdadosoriginais, vdadosatuais, "") Else gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio de e-mail de Cobrança", CInt(pcodCliente), vdadosoriginais, vdadosatuais, "")

            resposta = ""
        Catch ex As Exception
            resposta = "Não foi possível enviar o e-mail. Contacte o administrador do sistema " & Chr(13) & "Erro: " & ex.Message & Chr(13) & "1) Verifique se está conectado com a internet" & Chr(13) & "2) Certifique-se que seu antivirus não esteja bloqueando o envio (desabilite-o temporariamente) 3) Desabilite as informações associadas à porta 25 das Contas SSL em seu anti-vírus"
        End Try

        msg.Dispose()
        smtp.Dispose()

        Return resposta
    End Function

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()

    End Sub

    Private Sub lblTotRegistros_Click(sender As Object, e As EventArgs) Handles lblTotRegistros.Click

    End Sub

    ''' <summary>
    ''' Recalculates the accounts first, then reruns the filter so the grid shows the updated
    ''' values.
    ''' </summary>
    Private Sub btnRecalcular_Click(sender As Object, e As EventArgs) Handles btnRecalcular.Click

        recalcula()
        cmdFiltrar_Click(sender, e)

        MsgBox("Procedimento concluído", MsgBoxStyle.Exclamation, Me.Text)


    End Sub

    Private Sub recalcula()

        Me.Cursor = Cursors.WaitCursor

        Dim oContas As New clnContacorrente
        oContas.atualizaContas()
        oContas = Nothing

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub fecharPorta()

        If PortaSerialCR.IsOpen = True Then
            PortaSerialCR.Close()
        End If

        PortaSerialCR.Dispose()

    End Sub

    ''' <summary>
    ''' Stores the negated click position inside the form; e.g. a click at (10, 5) gives an offset
    ''' of (-10, -5).
    ''' </summary>
    Private Sub md_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub mm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then
            ' With that offset, a cursor at screen position (300, 200) moves the form to (290,
            ' 195), keeping the grab point under the cursor.
            Dim mousePos As Point = Windows.Forms.Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then isMouseDown = False

    End Sub

    ''' <summary>
    ''' With a flat form, draws the upper-case title along the left edge. The origin moves to 5 px
    ''' in and 15 px above the bottom, and the -90° rotation makes the text run bottom to top.
    ''' </summary>
    Private Sub mp_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If vFlatForm = True Then
            Dim fntMargem As Font
            Dim fmgMargem As String = "Arial"
            fntMargem = New Font(fmgMargem, 10, FontStyle.Bold)
            Dim lable1 As String = Me.Text.ToUpper
            e.Graphics.TranslateTransform(5, ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)

            e.Graphics.DrawString(lable1, fntMargem, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            fntMargem.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' The filter runs every time the form is activated, including on return from other windows.
    ''' </summary>
    Private Sub frmConsultaContasAReceber_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        cmdFiltrar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Sets the selecao cell of every row to match the check box.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged

        Me.Cursor = Cursors.WaitCursor

        For l = 0 To Dgv1.Rows.Count - 1
            Dgv1.Rows(l).Cells("selecao").Value = chkAll.Checked
        Next

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cboOrdem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOrdem.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Any text other than Vencimento, Valor or Cliente (in any case) is reset to Vencimento.
    ''' </summary>
    Private Sub cboOrdem_LostFocus(sender As Object, e As EventArgs) Handles cboOrdem.LostFocus
        If cboOrdem.Text.ToUpper <> "VENCIMENTO" And cboOrdem.Text.ToUpper <> "VALOR" And cboOrdem.Text.ToUpper <> "CLIENTE" Then
            cboOrdem.Text = "Vencimento"
        End If
    End Sub

    Private Sub chkOrdem_CheckedChanged(sender As Object, e As EventArgs) Handles chkOrdem.CheckedChanged
        cmdFiltrar_Click(sender, e)
    End Sub

    Private Sub frmConsultaContasAReceber_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        fecharPorta()
    End Sub

    ''' <summary>
    ''' Past the total, pagAtual steps back one page before fetching. With tamPagina 20 and
    ''' totRegistros 50, pagAtual 60 becomes 40, that page is fetched and pagAtual returns to 60.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click

        Me.Cursor = Cursors.WaitCursor

        If pagAtual >= totRegistros Then
            pagAtual -= tamPagina
        End If


        dsGrid = obtemDadosPagina(daGrid, pagAtual, tamPagina)
        pagAtual += tamPagina

        Me.Cursor = Cursors.Default

        Dgv1.Rows.Clear()
        mostragridcontas(dsGrid)

    End Sub

    ''' <summary>
    ''' Clamps a negative pagAtual to 0, fetches with it and then subtracts one page, so repeated
    ''' clicks stay at offset 0.
    ''' </summary>
    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click

        Me.Cursor = Cursors.WaitCursor

        If pagAtual <= 0 Then
            pagAtual = 0
        End If

        dsGrid = obtemDadosPagina(daGrid, pagAtual, tamPagina)
        pagAtual -= tamPagina

        Me.Cursor = Cursors.Default

        Dgv1.Rows.Clear()
        mostragridcontas(dsGrid)
    End Sub

    Private Sub cboReferencia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReferencia.SelectedIndexChanged
        ' Index 0 filters by due date; any other index filters by payment date.
        If cboReferencia.SelectedIndex = 0 Then
            Label1.Text = "Período de Vencimento:"
        Else
            Label1.Text = "Período de Pagamento:"
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clears Tag and txtCodigo and checks chkAgrupamento before showing the account form
        ' modally, then refilters once it closes.
        frmContasAReceber.Owner = Me
        frmContasAReceber.Tag = ""
        frmContasAReceber.txtCodigo.Text = ""
        frmContasAReceber.chkAgrupamento.Checked = True
        frmContasAReceber.ShowDialog()
        cmdFiltrar_Click(sender, e)
    End Sub
End Class
