Imports Telegram

''' <summary>
''' A Telegram chat form that, on every timer tick, reads the bot's latest sender and message, logs
''' them to a list box, and replies to the customer. Load copies the token into the bot before any
''' tick uses it. Greetings and thanks get fixed automatic answers. A numeric message is treated as
''' a service order number: the reply gives that order's status or, when the order awaits approval
''' and has a positive quote, the quote total with a request to approve it.
''' </summary>
Public Class frmTelegram
    Private Sub frmTelegram_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modMileRo.ConfigForm(Me)

        bot.token = vTokenTelegram

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' iniciar o receiving Mensagens conectar com o bot.---------------------
        bot.update = True

        Dim vTexto As String = ""

        Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        vTexto = Date.Today.ToShortDateString & " " & FormatDateTime(TimeOfDay, DateFormat.ShortTime)

        Dim msg As String = bot.from_username.ToString

        If msg.Trim <> "" Then

            lstMensagens.Items.Add(msg & " " & vTexto & ":")

        End If

        bot.Automatic_answer.textMessage("olá", "Olá. Informe o número da Ordem de Serviço")
        bot.Automatic_answer.textMessage("ola", "Olá. Informe o número da Ordem de Serviço")
        bot.Automatic_answer.textMessage("bom dia", "Bom dia!. Informe o número da Ordem de Serviço")
        bot.Automatic_answer.textMessage("boa tarde", "Boa tarde!. Informe o número da Ordem de Serviço")
        bot.Automatic_answer.textMessage("boa noite", "Boa Noite. Informe o número da Ordem de Serviço")

        bot.Automatic_answer.textMessage("obrigado", "Disponha")

        Dim msgX As String = bot.message_text.ToString

        ' All conditions are trimmed and upper-cased before comparing, so " Obrigado " and "OLÁ"
        ' both skip the lookup because the automatic answers already cover them; an empty message
        ' does nothing.
        If msgX.Trim <> "" And msgX.Trim.ToUpper <> "OLÁ" And msgX.Trim.ToUpper <> "OLA" And msgX.Trim.ToUpper <> "OBRIGADO" And msgX.Trim.ToUpper <> "BOM DIA" And msgX.Trim.ToUpper <> "BOA NOITE" And msgX.Trim.ToUpper <> "BOA TARDE" Then

            lstMensagens.Items.Add(" " & msgX)

            Dim msgresponse As String = ""

            ' Anything IsNumeric rejects, such as "OS 12", gets the prompt asking for digits only.
            If IsNumeric(msgX) Then

                Dim vOs As New clnOs

                vOs.Buscar("idos", msgX)

                If vOs.NumRegistros = 0 Then

                    msgresponse = "Nº de OS não encontrada!"

                Else

                    ' Only the "Aguardando Aprovação" label leads to the quote lookup; every other
                    ' label is sent back as the status text.
                    Dim vstatusdaos = RetornaStatusOs(vOs.statusdaos, vOs.aprovado, vOs.entregarnocampo, vOs.dataconclusao, True, vOs.dataentrega, 0)

                    If vstatusdaos = "Aguardando Aprovação" Then

                        Dim vOrcServ As New clnOrcamentosserv

                        vOrcServ.Buscar("idos", msgX)

                        Dim vValorOrc As Decimal = 0

                        ' The total is computed only when exactly one quote row exists for the
                        ' order; zero or several rows leave it at 0.
                        If vOrcServ.NumRegistros = 1 Then

                            ' Example: products 100 + services 50 + a total of 10 in surcharges,
                            ' minus a total of 20 in discounts, gives 140.
                            vValorOrc = (vOrcServ.valorprodutos + vOrcServ.valorservicos + vOrcServ.acrescimorealprod + vOrcServ.acrescimorealserv + vOrcServ.acrescimoreal) - (vOrcServ.descontorealserv + vOrcServ.descontorealprod + vOrcServ.descontoreal)

                        End If

                        ' A total of zero or less falls back to the plain status reply.
                        If vValorOrc > 0 Then

                            msgresponse = "O orçamento ficou em R$ " & FormatNumber(vValorOrc, 2) & " (" & Extenso(vValorOrc, "reais", "real") & "). Deseja aprovar agora? (Responda apenas: Sim ou Não)"

                        Else

                            msgresponse = "Sua OS está com status de: " & vstatusdaos

                        End If

                        vOrcServ = Nothing

                    Else

                        msgresponse = "Sua OS está com status de: " & vstatusdaos

                    End If

                End If

                vOs = Nothing

            Else

                msgresponse = "Informe o nº da sua Ordem de Serviço, somente números."

            End If


            If msgresponse <> "" Then

                ' The timestamp is taken again so the logged reply shows when it was sent.
                vTexto = Date.Today.ToShortDateString & " " & FormatDateTime(TimeOfDay, DateFormat.ShortTime)

                ' The reply goes to bot.chat_id, the chat of the message read on this tick.
                bot.send_inline_keyboard.send(bot.chat_id, msgresponse)

                lstMensagens.Items.Add("CAT " & vTexto)
                lstMensagens.Items.Add(" " & msgresponse)

            End If

        End If


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


End Class
