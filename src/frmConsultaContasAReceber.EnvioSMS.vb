Partial Public Class frmConsultaContasAReceber
    Inherits System.Windows.Forms.Form

    Private ReadOnly ApelidosConta As String(,) = {
        {"idcc", "Código"}, {"vencimento", "Vencimento"}, {"numerodoc", "Nº Documento"}, {"historico", "Histórico"}, {"tipodoc", "Tipo Doc."},
        {"datadoc", "Data Doc."}, {"datalancamento", "Data Lançamento"}, {"parcela", "Parcela"}, {"valor", "Valor"}, {"nomerazao", "Cliente"},
        {"descricao", "Conta Contábil"}, {"referencia", "Referência"}, {"multa", "Multa"}, {"juros", "Juros"}, {"atualizacao", "Atualização"},
        {"desconto", "Desconto"}, {"valorpago", "Valor Pago"}, {"datapgamento", "Data Pagamento"}}

    ''' <summary>
    ''' The name a column of the receivables shows in the field list (pSentido 0: column to name) and
    ''' back (1: name to column); a column without a name of its own shows as itself.
    ''' </summary>
    Private Function apelidoCampoConta(ByVal pSentido As Integer, ByVal pCampo As String) As String
        For i As Integer = 0 To ApelidosConta.GetLength(0) - 1
            If String.Equals(ApelidosConta(i, pSentido), pCampo, StringComparison.OrdinalIgnoreCase) Then Return ApelidosConta(i, 1 - pSentido)
        Next
        Return pCampo
    End Function

    ''' <summary>
    ''' A reminder (or a thank-you, when paid) by SMS for each ticked row: through the GPRS modem on
    ''' the port vPortaModemSMS (sending method 0 of the parameters) or through the SMS service of
    ''' the method (1 to 3). A message already sent today is not sent again.
    ''' </summary>
    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
        Dim Parametro As New clnParametros
        Parametro.Buscar("idparametro", 1)
        vmetodoenviosms = Parametro.metodoenviosms
        pChave = Choose(vmetodoenviosms + 1, "", Parametro.chavesms1, Parametro.chavesms2, Parametro.chavesms3) & ""
        If vmetodoenviosms = 0 AndAlso Not abrePorta(vPortaModemSMS) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        For Each Linha As DataGridViewRow In Dgv1.Rows
            If Linha.Cells("selecao").Value = True Then
                vCelularCliente = Replace(Replace(Replace(Replace(Linha.Cells("celularcliente").Value.ToString, "(", ""), ")", ""), "-", ""), " ", "")
                If vmetodoenviosms = 0 Then
                    enviaSMSModem(Linha)
                Else
                    enviarSMSCobViaAPI(Linha.Cells("idcliente").Value.ToString, Linha.Cells("cliente").Value.ToString, vCelularCliente, CDec(Linha.Cells("valor").Value),
                                       CDec(Linha.Cells("multa").Value), CDec(Linha.Cells("juros").Value), CDec(Linha.Cells("valoracobrar").Value), CDec(Linha.Cells("valorpago").Value),
                                       Linha.Cells("vencimento").Value.ToString, CInt(Linha.Cells("idcc").Value), Linha.Cells("historico").Value.ToString, Parametro.telefone & "")
                End If
            End If
        Next
        If PortaSerialCR.IsOpen Then PortaSerialCR.Close()
        Me.Cursor = Cursors.Default
        MsgBox("Procedimento concluído!", MsgBoxStyle.Exclamation, Me.Text)
    End Sub

    ''' <summary>The message of the row to the client's mobile through the modem, logged as the services' ones are.</summary>
    Private Sub enviaSMSModem(ByVal pLinha As DataGridViewRow)
        If vCelularCliente = "" Then Exit Sub
        Dim msg, logStr As String
        If CDec(pLinha.Cells("valorpago").Value) > 0 Then
            msg = "Identificamos o pagamento no valor de " & FormatNumber(pLinha.Cells("valorpago").Value, 2) & " reais. " & vNomeRazao & " agradece."
            logStr = "Envio SMS - Agradecimento Pagamento "
        Else
            msg = geraMensagem(2, 1, pLinha.Cells("cliente").Value.ToString, pLinha.Cells("valoracobrar").Value, pLinha.Cells("multa").Value, pLinha.Cells("juros").Value,
                               pLinha.Cells("valoracobrar").Value, pLinha.Cells("idcc").Value, pLinha.Cells("vencimento").Value.ToString, pLinha.Cells("historico").Value.ToString, "")
            logStr = "Envio SMS - Lembrete de Cobrança vencto "
        End If
        msg = TirarAcento(Mid(msg, 1, 160))
        logStr = logStr & Replace(msg, Chr(13), " ").Replace(Chr(10), " ") & ". Para: " & vCelularCliente
        If jaEnviouHoje(logStr, pLinha.Cells("idcliente").Value.ToString) Then Exit Sub
        enviarMensagem(vCelularCliente, msg)
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, logStr, CInt(pLinha.Cells("idcliente").Value), vdadosoriginais, vdadosatuais, "")
    End Sub

End Class
