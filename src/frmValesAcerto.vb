''' <summary>
''' Settles a vale: on load it fills the bank and species lists and warns if a cash movement for the
''' vale already exists, and on confirm it writes the payment to the current account, posts or
''' updates the cash movement, then marks the vale compensated. The vale code, current-account id,
''' value and professional are read from the open frmVales, so that form must be loaded and filled
''' before this one is used. Species and bank are picked by description or number, and the matching
''' ids are resolved into the hidden labels lblIdespecie and lblidbanco, which the save steps read.
''' </summary>
Public Class frmValesAcerto

    Private Sub frmValesAcerto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call ConfigForm(Me)

        Call EncheCombo(cboNumBanco, "tbbancos", "numbanco", 0, 1)

        ' The selected index itself is what cmdAlterar later stores as formapagamento, so this
        ' sets the default value saved.
        cboformapagamento.SelectedIndex = 0

        'ligando a classe dos itens da forma de pagamento
        Dim objformapgtoitens As New clnFormapgtoitens
        Dim dsformapgtoitens As New DataSet

        ' Only the items of the condition vCodCondicaoPgtoAVista are offered, and only their
        ' descriptions are loaded; the id is resolved later in cboespecie_SelectedIndexChanged.
        dsformapgtoitens = objformapgtoitens.Pesquisar("codcondicoespgto", "=", vCodCondicaoPgtoAVista, "System.String")

        With cboespecie
            .Items.Clear()
            For y As Integer = 0 To dsformapgtoitens.Tables(0).Rows.Count - 1
                .Items.Add(dsformapgtoitens.Tables(0).Rows(y).Item("descricao").ToString.Trim)
            Next y
        End With

        'verifica se já foi baixado no caixa
        Dim objfluxocaixa As New clnCaixamovimento()
        Dim ssail As Integer = 0
        ' Looks for a cash movement with tipodoc "5", operation "C" and numerodoc equal to the
        ' vale code; exactly one match counts as already posted, and its species is shown, with
        ' both fields cleared if the description cannot be found.
        objfluxocaixa.BuscarTipoDoc("numerodoc", frmVales.txtCodigo.Text, "5", "C")
        If objfluxocaixa.NumRegistros = 1 Then
            MsgBox("Atenção! Esse vale já foi baixado no caixa do dia " & FormatDateTime(objfluxocaixa.datamovimento, DateFormat.ShortDate), vbExclamation, Text)
            lblIdespecie.Text = objfluxocaixa.idformaefetivapg
            If Not BuscaDescricao(cboespecie, "tbformaefetivapg", "idformaefetivapg", lblIdespecie.Text, "descricao") Then
                cboespecie.Text = ""
                lblIdespecie.Text = ""
            End If
        End If
        objfluxocaixa = Nothing
    End Sub

    Private Sub mskvalorpago_LostFocus(sender As Object, e As EventArgs) Handles mskvalorpago.LostFocus

        Call geraValorZero(mskvalorpago)

        ' Reformats to two decimals on leaving the field, so a typed 12,5 shows as 12,50 with the
        ' current culture's separators.
        mskvalorpago.Text = FormatNumber(mskvalorpago.Text, 2)
        mskvalorpago.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskvalorpago_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskvalorpago.KeyUp

        ' Tab is skipped so that moving focus out does not reformat the text.
        If e.KeyCode = Keys.Tab Then
            Exit Sub
        End If

        mskvalorpago.Text = FormataNum(mskvalorpago, 12, e, 2).ToString
        ' Keeps the caret at the end, so each key typed after the reformatting is still appended.
        mskvalorpago.SelectionStart = Len(mskvalorpago.Text)

    End Sub

    Private Sub mskvalorpago_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskvalorpago.MaskInputRejected

    End Sub

    '*************************************************************
    Private Sub cboespecie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboespecie.SelectedIndexChanged

        ' Empty text returns before the lookup, so a cleared combo raises no message.
        If Trim(cboespecie.Text) = "" Then Exit Sub
        'buscando o id e a descricao das formas de pagamento
        If Not BuscaCodigoLabel(lblIdespecie, "tbformaefetivapg", "descricao", cboespecie.Text, "idformaefetivapg") Then
            MsgBox("Forma de pagamento não cadastrada", vbInformation, Text)
            cboespecie.Text = ""
            lblIdespecie.Text = ""
        Else
            ' The cheque number is only enabled when the resolved id equals vCodCodFormaPgCheque.
            If CInt(lblIdespecie.Text) = vCodCodFormaPgCheque Then
                txtnumcheque.Enabled = True
            Else
                txtnumcheque.Enabled = False
            End If
        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Call Me.Close()
    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click

        'MSG DE ERROS
        Dim vMsgErro As New System.Text.StringBuilder
        vMsgErro.Append("")

        'Validação

        If cboespecie.Text.Trim = "" Then
            vMsgErro.Append("A espécie é obrigatória" & vbCr)
        Else
            ' The cheque rules here compare the species text with "CHEQUE" exactly, not the
            ' resolved id; cheque number and bank are required only in that case.
            If cboespecie.Text = "CHEQUE" Then
                If txtnumcheque.Text = "" Then
                    vMsgErro.Append("Informe o número do Cheque")
                    vMsgErro.Append(vbCr)
                End If

                If lblidbanco.Text = "" Then
                    vMsgErro.Append("Informe o número do banco")
                    vMsgErro.Append(vbCr)
                End If

            End If

        End If

        ' Errors are gathered first so that all of them are shown at once, and nothing is written
        ' while any remain.
        If vMsgErro.ToString <> "" Then
            MsgBox(vMsgErro.ToString, vbExclamation, Me.Text)
            Exit Sub
        End If

        ' No write happens unless the daily cash register is open.
        If vCaixaAberto = False Then
            MsgBox("O caixa diário não está aberto." & vbCr _
                   & "Não será possível realizar a movimentação financeira" & vbCr _
                   & "Solicite a abertura do caixa", vbExclamation, Me.Text)
            Exit Sub
        End If

        'Atualizando
        Dim objContaCorrente As New clnContacorrente
        objContaCorrente.Buscar("idcc", frmVales.lblidcc.Text, "R")
        ' The payment is only recorded when exactly one current-account record matches; otherwise
        ' the form just closes without writing anything.
        If objContaCorrente.NumRegistros = 1 Then
            'cria novo obj para gravar a successa no vales
            Dim objCCGravar As New clnContacorrente

            objCCGravar.idcc = CInt(frmVales.lblidcc.Text)
            ' The value paid comes from frmVales.mskvalor, not from mskvalorpago on this form.
            objCCGravar.valorpago = frmVales.mskvalor.Text

            If mskdatapgamento.Text.Trim <> "" Then
                objCCGravar.datapgamento = CDate(mskdatapgamento.Text)
            End If

            objCCGravar.banco = cboNumBanco.Text
            ' Zero tipobaixa with zero update, interest and fine records the full value with no
            ' charges.
            objCCGravar.tipobaixa = 0
            objCCGravar.formapagamento = cboformapagamento.SelectedIndex
            ' Only the first two characters are stored, e.g. "CHEQUE" becomes "CH".
            objCCGravar.especie = Mid(cboespecie.Text, 1, 2)
            objCCGravar.numcheque = txtnumcheque.Text
            objCCGravar.atualizacao = Decimal.Zero
            objCCGravar.juros = Decimal.Zero
            objCCGravar.multa = Decimal.Zero

            If IsNumeric(lblIdespecie.Text) Then
                objCCGravar.idformaefetivapg = CInt(lblIdespecie.Text)
            End If

            Try
                objCCGravar.GravaPagamento()


            Catch exc As Exception
                MsgBox("Ocorreu um erro na baixa da comissão: " & vbCr & exc.Message)
                ' Leaving here skips the cash movement and the compensation when the payment write
                ' fails.
                Exit Sub
            End Try

            Dim vIdContabil As Integer = vcodcontabilcompensacaovale

            Dim vValorPago As Double = frmVales.mskvalor.Text

            ' lancapgtonocaixa reports its own errors and does not rethrow them, so the vale below
            ' is compensated even if the cash movement failed.
            Call lancapgtonocaixa(frmVales.lblidcc.Text, vIdContabil, frmVales.txtCodigo.Text, frmVales.cboidprofissional.Text, vValorPago)


            Dim objValesCA As New clnVales

            objValesCA.idvale = CInt(frmVales.txtCodigo.Text)
            objValesCA.datacompensacao = Date.Today
            ' Marks the vale compensated with today's date and status 1.
            objValesCA.status = 1
            objValesCA.CompensaVale()

        End If

        Me.Close()

    End Sub

    Private Sub lancapgtonocaixa(ByVal pIdContaCorrente As String, _
                                 ByVal pIdContabil As Integer, _
                                 ByVal pidVale As String, _
                                 ByVal pProfissional As String, _
                                 ByVal pValorPago As Double)

        Dim objfluxocaixa As New clnCaixamovimento()
        Dim vIdMovCaixaPai As Integer = 0

        ' Repeats the lookup done on load; if one movement exists, its id is kept so that it is
        ' edited instead of a second one being inserted.
        objfluxocaixa.BuscarTipoDoc("numerodoc", pidVale, "5", "C")
        If objfluxocaixa.NumRegistros = 1 Then
            vIdMovCaixaPai = objfluxocaixa.idcaixamovimento
        End If

        ' The same object is reused, so these assignments overwrite the values loaded by
        ' BuscarTipoDoc before Editar saves them.
        objfluxocaixa.codcontabil = pIdContabil
        objfluxocaixa.datamovimento = Today
        objfluxocaixa.valor = CDec(pValorPago)
        objfluxocaixa.tipodoc = "5"
        objfluxocaixa.numerodoc = pidVale
        objfluxocaixa.idorcamento = 0
        objfluxocaixa.idcc = CInt(pIdContaCorrente)
        ' For vale "15" this gives "COMPENSAÇÃO VALE/ADIANTAMENTO Nº 15 PROF. " followed by the
        ' trimmed professional text.
        objfluxocaixa.historico = "COMPENSAÇÃO VALE/ADIANTAMENTO Nº " & pidVale.ToString.Trim & " PROF. " & pProfissional.Trim
        objfluxocaixa.operacao = "C"
        objfluxocaixa.especie = Mid(cboespecie.Text, 1, 2)
        objfluxocaixa.numcheque = txtnumcheque.Text
        ' The optional ids are set only when the labels hold numbers, so blank labels leave the
        ' object's defaults.
        If IsNumeric(lblIdespecie.Text) Then
            objfluxocaixa.idformaefetivapg = CInt(lblIdespecie.Text)
        End If

        If IsNumeric(lblidbanco.Text) Then
            objfluxocaixa.codbanco = CInt(lblidbanco.Text)
        End If

        Try
            If vIdMovCaixaPai = 0 Then
                objfluxocaixa.Gravar()
            Else
                objfluxocaixa.idcaixamovimento = vIdMovCaixaPai
                objfluxocaixa.Editar()
            End If

        Catch exc As Exception
            ' The error is shown and swallowed, so the caller keeps going.
            MsgBox("Erro ao gravar movimento do caixa" & vbCr & exc.Message & vbCr & "Registre esse movimento manualmente.", MsgBoxStyle.Critical, "Atualiza movimento do caixa")
            objfluxocaixa = Nothing
            Exit Sub

        End Try

        objfluxocaixa = Nothing

    End Sub


    Private Sub cboNumBanco_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNumBanco.SelectedIndexChanged
        If Trim(cboNumBanco.Text) = "" Then
            lblidbanco.Text = ""
        Else
            ' Resolves the bank number into codbanco in lblidbanco, which the cheque validation in
            ' cmdAlterar checks for being filled.
            If Not BuscaCodigoLabel(lblidbanco, "tbbancos", "numbanco", cboNumBanco.Text, "codbanco") Then
                MsgBox("Banco não cadastrado", vbInformation, Text)
                cboNumBanco.Text = ""
                lblidbanco.Text = ""
            Else
            End If
        End If
    End Sub

End Class
