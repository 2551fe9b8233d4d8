' Lets the user add, edit, delete and search payable entries, always with tipo "P", by copying the
' form's controls into a clnContacorrente object and calling its Gravar, Editar or Excluir. Each
' button handler first gathers every validation message in a StringBuilder and shows them
' together, so nothing is written while any message exists. The handlers share form state:
' txtCodigo holds the entry id, and label controls hold the supplier, ledger account, bank and
' other ids picked elsewhere on the form. After each write, gravaLog receives before-and-after
' snapshots kept in the shared fields vdadosoriginais and vdadosatuais. The focus handlers switch
' field background colours and reformat the amount field.
Imports MileRo.ClassesBLL

Partial Public Class frmContasAPagar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts a new entry. If the code field is blank, it shows an error, puts "99999" in the
    ''' code, refocuses the field and saves nothing. Otherwise it validates, fills the object and
    ''' saves, then shows the new code and logs the insert.
    ''' </summary>
    Private Sub cmdIncluir_Click(sender As System.Object, e As System.EventArgs) Handles cmdIncluir.Click

        Dim ErroValid As New System.Text.StringBuilder
        ErroValid.Append("")
        ' In Visual Basic, comparing a string with Nothing treats Nothing as the empty string, so
        ' this is true for a blank or all-space code.
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o Código", vbCritical, "Erro")
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled = True Then
                txtCodigo.Focus()
            End If
            Exit Sub
        End If
        ' Each failed check appends its message plus Chr(13), so all missing fields appear as
        ' separate lines in one message box.
        If mskvalor.Text.Trim = "" Then ErroValid.Append("Valor é obrigatorio") : ErroValid.Append(Chr(13))
        If mskvencimento.Text.Trim = "" Then ErroValid.Append("Vencimento é obrigatorio") : ErroValid.Append(Chr(13))
        If cboCodContabil.Text.Trim = "" Then ErroValid.Append("Código contábil é obrigatorio") : ErroValid.Append(Chr(13))
        If mskreferencia.Text.Trim = "" Then ErroValid.Append("Referência é obrigatória") : ErroValid.Append(Chr(13))
        If cboformacobranca.Text.Trim = "" Then ErroValid.Append("Forma de cobrança é obrigatória") : ErroValid.Append(Chr(13))
        ' Collection types at indexes 1, 2, 3 and 8 need a bank. The bank combo is enabled and
        ' lblidbanco must hold a number.
        If cboformacobranca.SelectedIndex = 1 Or cboformacobranca.SelectedIndex = 2 _
        Or cboformacobranca.SelectedIndex = 3 Or cboformacobranca.SelectedIndex = 8 Then
            cboidbanco.Enabled = True
            If IsNumeric(lblidbanco.Text) = False Then
                ErroValid.Append("Informe o Banco relaciondo a forma de cobrança") : ErroValid.Append(Chr(13))
            End If
        End If

        If IsNumeric(lblcodfornecedor.Text) = False Then ErroValid.Append("Fornecedor é obrigatório") : ErroValid.Append(Chr(13))
        If txthistorico.Text = "" Then ErroValid.Append("Histórico é obrigatório") : ErroValid.Append(Chr(13))
        ' ajustaCamposValor runs before the error check, so it runs even when validation then
        ' stops the insert.
        ajustaCamposValor()
        If ErroValid.ToString <> "" Then MsgBox(ErroValid.ToString, MsgBoxStyle.Information, Me.Text) : Exit Sub

        Dim Classe As New clnContacorrente
        ' When no document type is chosen, index 0 is stored.
        If cbotipodoc.SelectedIndex < 0 Then
            cbotipodoc.SelectedIndex = 0
        End If
        '<FORM> 

        Classe.datalancamento = Date.Today
        ' TimeOfDay.ToString gives a form like "14:05:09.1234567", and taking characters 1 to 8
        ' keeps "14:05:09".
        Classe.horalancamento = Microsoft.VisualBasic.Mid(Date.Now.TimeOfDay.ToString, 1, 8)
        If mskvalor.Text.Trim <> "" Then Classe.valor = mskvalor.Text
        Classe.tipo = "P"
        Classe.tipodoc = cbotipodoc.SelectedIndex
        Classe.numerodoc = txtnumerodoc.Text
        If mskdatadoc.Text.Trim <> "" Then Classe.datadoc = mskdatadoc.Text
        Classe.historico = txthistorico.Text
        If mskvencimento.Text.Trim <> "" Then Classe.vencimento = mskvencimento.Text
        If mskdescontoperc.Text.Trim <> "" Then Classe.descontoperc = mskdescontoperc.Text
        ' The "0" prefix gives text that starts with the decimal separator a leading digit, so
        ' ",50" becomes "0,50". A leading zero leaves other numeric values unchanged.
        If mskmultaperc.Text.Trim <> "" Then Classe.multaperc = "0" & mskmultaperc.Text

        ' New entries always have the sum box checked, so somar is True for every insert.
        chksomar.Checked = True
        Classe.somar = chksomar.Checked
        If mskvalorpago.Text.Trim <> "" Then
            ' The payment fields are copied only when the paid amount is above zero. A zero amount
            ' leaves them as the object holds them.
            If CDec(mskvalorpago.Text) > 0 Then
                Classe.valorpago = mskvalorpago.Text
                If mskdatapgamento.Text.Trim <> "" Then Classe.datapgamento = mskdatapgamento.Text
                If mskjuros.Text.Trim <> "" Then Classe.juros = "0" & mskjuros.Text
                If mskmulta.Text.Trim <> "" Then Classe.multa = "0" & mskmulta.Text

            End If
        Else
            ' With no paid amount, payment, interest and fine are zeroed. The bank and cheque
            ' values set here are replaced further down by cboNumBanco and txtnumcheque, which are
            ' assigned in every case.
            Classe.valorpago = 0
            Classe.juros = 0
            Classe.multa = 0

            Classe.banco = ""
            Classe.numcheque = ""
        End If

        If mskreferencia.Text.Trim <> "" Then Classe.referencia = mskreferencia.Text


        Classe.nossonumero = txtnossonumero.Text
        Classe.banco = cboNumBanco.Text
        Classe.formacobranca = cboformacobranca.SelectedIndex
        If mskparcela.Text.Trim <> "" Then Classe.parcela = mskparcela.Text
        If mskdesconto.Text.Trim <> "" Then Classe.desconto = "0" & mskdesconto.Text

        Classe.tipobaixa = cbotipobaixa.SelectedIndex
        Classe.formapagamento = cboformapagamento.SelectedIndex
        If mskjurosperc.Text.Trim <> "" Then Classe.jurosperc = "0" & mskjurosperc.Text

        Classe.especie = cboespecie.Text

        If IsNumeric(lblIdformaefetivapg.Text) Then Classe.idformaefetivapg = lblIdformaefetivapg.Text
        Classe.numcheque = txtnumcheque.Text
        If lblcodfornecedor.Text.Trim <> "" Then Classe.idpessoa = lblcodfornecedor.Text.Trim
        If lblCodContabil.Text.Trim <> "" Then Classe.codcontabil = lblCodContabil.Text.Trim
        If lblidbanco.Text.Trim <> "" Then Classe.codbanco = lblidbanco.Text.Trim

        ' In automatic-code mode the id comes from BuscarCod on a separate instance before the
        ' save.
        If (txtCodigo.Text = "<AUT>" And vGerarCodigo = True) Then
            Dim classeAux As New clnContacorrente
            Classe.idcc = classeAux.BuscarCod
        End If
        '</FORM>

        Try
            Classe.Gravar()
            ' The code shown to the user is BuscarCod minus one. For example, if BuscarCod returns
            ' 151 after the save, the form shows 150 as the new entry's code.
            Dim txtCodGravado As Integer = Classe.BuscarCod - 1
            ' The snapshot is taken after the save so the log pairs it with vdadosoriginais.
            vdadosatuais = dadosatuais(GroupBox1)
            txtCodigo.Text = txtCodGravado

            '<LOG>
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", txtCodigo.Text, _
                    vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
            '</LOG>
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message)
            ' If the save fails, GroupBox1 is cleared and the handler ends without the success
            ' message or the reload.
            LimparForm(GroupBox1)
            Exit Sub
        End Try

        MsgBox("Registro cadastrado com sucesso", 64, "Sucesso")
        ' Runs the code field's lost-focus handler again with the new code now in txtCodigo.
        Call txtCodigo_LostFocus(sender, e)

    End Sub

    ''' <summary>
    ''' Updates an existing entry. For a partial settlement (tipobaixa index 1) it also inserts a
    ''' second entry for the unpaid remainder once the edit has succeeded.
    ''' </summary>
    Private Sub cmdAlterar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAlterar.Click

        Dim ErroValid As New System.Text.StringBuilder
        ErroValid.Append("")
        If txtCodigo.Text.Trim = Nothing Then MsgBox("Informe o Código a pesquisar", vbCritical, "Erro") : Exit Sub

        Dim saldo As Double = 0
        If cbotipobaixa.SelectedIndex = 1 Then

            ' btnSoma_Click runs before lblMontante is read, so the balance uses the label's value
            ' after that handler.
            Call btnSoma_Click(sender, e)
            If mskvalorpago.Text.Trim = "" Then mskvalorpago.Text = "0,00"
            ' The label text converts implicitly to Double. For example, an amount of 500,00 with
            ' 200,00 paid leaves a balance of 300, which is accepted. Paying 500,00 leaves 0,
            ' which is rejected because a partial settlement must leave a positive remainder.
            saldo = lblMontante.Text - CDbl(mskvalorpago.Text)
            If saldo <= 0 Then ErroValid.Append("Para recebimento parcial, o valor recebido deve ser menor que o valor a receber") : ErroValid.Append(Chr(13))
        End If

        Dim Classe As New clnContacorrente

        If mskvalor.Text.Trim = "" Then ErroValid.Append("Valor é obrigatorio") : ErroValid.Append(Chr(13))
        If mskvencimento.Text.Trim = "" Then ErroValid.Append("Vencimento é obrigatorio") : ErroValid.Append(Chr(13))
        If cboCodContabil.Text.Trim = "" Then ErroValid.Append("Código contábil é obrigatorio") : ErroValid.Append(Chr(13))
        If mskreferencia.Text.Trim = "" Then ErroValid.Append("Referência é obrigatória") : ErroValid.Append(Chr(13))
        If cboformacobranca.Text.Trim = "" Then ErroValid.Append("Forma de cobrança é obrigatória") : ErroValid.Append(Chr(13))

        ' A blank paid amount becomes the literal "0,00", so the CDbl call and the "0,00"
        ' comparisons below always see a number.
        If mskvalorpago.Text.Trim = "" Then mskvalorpago.Text = "0,00"
        ' A payment date together with a non-zero amount means a payment is being recorded. Only
        ' then are the open-cash check and the payment method and type checks applied.
        If mskdatapgamento.Text.Trim <> "" And mskvalorpago.Text.Trim <> "0,00" Then

            'Caso de realização de recebimento deve-se validar o caixa
            If vcaixaobrigatorio = True Then
                ' When an open cash register is mandatory, a payment by method index 0 is refused
                ' if cxAberto reports the register closed for the payment date.
                If cxAberto(mskdatapgamento.Text) = False And cboformapagamento.SelectedIndex = 0 Then

                    ErroValid.Append("Atenção, o caixa de " & mskdatapgamento.Text & "não está aberto.")
                    ErroValid.Append(Chr(13))
                End If
            End If

            If cboformapagamento.Text.Trim = "" Then ErroValid.Append("Forma de recebimento é obrigatório") : ErroValid.Append(Chr(13))
            If cboespecie.Text.Trim = "" Then ErroValid.Append("Forme de recebimento/Espécie é obrigatória") : ErroValid.Append(Chr(13))
        End If

        If CDbl(mskvalorpago.Text) > 0 Then

            ' Method index 2 needs both a cheque number and a bank number. Index 3 needs only the
            ' bank number.
            If cboformapagamento.SelectedIndex = 2 Then
                If txtnumcheque.Text = "" Then ErroValid.Append("Informe o número do Cheque") : ErroValid.Append(Chr(13))
                If cboNumBanco.Text = "" Then ErroValid.Append("Informe o número do banco") : ErroValid.Append(Chr(13))
            ElseIf cboformapagamento.SelectedIndex = 3 Then
                If cboNumBanco.Text = "" Then ErroValid.Append("Informe o número do banco") : ErroValid.Append(Chr(13))
            End If
        End If
        If IsNumeric(lblcodfornecedor.Text) = False Then ErroValid.Append("Fornecedor é obrigatório") : ErroValid.Append(Chr(13))
        If txthistorico.Text = "" Then ErroValid.Append("Histórico é obrigatório") : ErroValid.Append(Chr(13))
        If ErroValid.ToString <> "" Then MsgBox(ErroValid.ToString, MsgBoxStyle.Information, Me.Text) : Exit Sub
        '<FORM>

        Classe.idcc = txtCodigo.Text
        ' The service-order and quote ids are passed only when their labels hold numbers, so the
        ' object keeps its own values when the labels are blank.
        If IsNumeric(lblidos.Text) Then Classe.idos = lblidos.Text
        If IsNumeric(lblidorcamento.Text) Then Classe.idorcamento = lblidorcamento.Text
        Classe.tipo = "P"
        If mskvalor.Text.Trim <> "" Then Classe.valor = "0" & mskvalor.Text
        Classe.tipodoc = cbotipodoc.SelectedIndex
        Classe.numerodoc = txtnumerodoc.Text
        If mskdatadoc.Text.Trim <> "" Then Classe.datadoc = mskdatadoc.Text
        Classe.historico = txthistorico.Text
        If mskvencimento.Text.Trim <> "" Then Classe.vencimento = mskvencimento.Text
        If mskdescontoperc.Text.Trim <> "" Then Classe.descontoperc = "0" & mskdescontoperc.Text
        If mskmultaperc.Text.Trim <> "" Then Classe.multaperc = "0" & mskmultaperc.Text
        If mskreferencia.Text.Trim <> "" Then Classe.referencia = mskreferencia.Text
        Classe.nossonumero = txtnossonumero.Text
        Classe.formacobranca = cboformacobranca.SelectedIndex
        If mskparcela.Text.Trim <> "" Then Classe.parcela = mskparcela.Text
        If mskdesconto.Text.Trim <> "" Then Classe.desconto = "0" & mskdesconto.Text
        Classe.somar = chksomar.Checked
        If mskjurosperc.Text.Trim <> "" Then Classe.jurosperc = "0" & mskjurosperc.Text
        If lblcodfornecedor.Text.Trim <> "" Then Classe.idpessoa = lblcodfornecedor.Text.Trim
        If IsNumeric(lblCodContabil.Text.Trim) Then Classe.codcontabil = lblCodContabil.Text.Trim
        If IsNumeric(lblidbanco.Text.Trim) Then Classe.codbanco = lblidbanco.Text.Trim

        ' Bank, settlement type, method, type and cheque are copied only when a paid amount other
        ' than "0,00" was entered.
        If mskvalorpago.Text.Trim <> "" And mskvalorpago.Text.Trim <> "0,00" Then
            If CDbl(mskvalorpago.Text) > 0 Then
                Classe.valorpago = mskvalorpago.Text
                If mskdatapgamento.Text.Trim <> "" Then Classe.datapgamento = mskdatapgamento.Text
                If mskjuros.Text.Trim <> "" Then Classe.juros = "0" & mskjuros.Text
                If mskmulta.Text.Trim <> "" Then Classe.multa = "0" & mskmulta.Text

                Classe.banco = cboNumBanco.Text
                Classe.tipobaixa = cbotipobaixa.SelectedIndex
                Classe.formapagamento = cboformapagamento.SelectedIndex
                ' Only the first two characters of the chosen type are stored.
                Classe.especie = Mid(cboespecie.Text, 1, 2)
                Classe.numcheque = txtnumcheque.Text
                If IsNumeric(lblIdformaefetivapg.Text) Then Classe.idformaefetivapg = lblIdformaefetivapg.Text
                ' A payment by method index 0 is posted through lancapgtonocaixa here, before
                ' Editar is called.
                If cboformapagamento.SelectedIndex = 0 And CDbl(mskvalorpago.Text) > 0 Then
                    Call lancapgtonocaixa()
                End If
            End If
            ' For a partial settlement, the edited entry's value becomes the amount paid, and the
            ' remainder goes into the new entry created after the edit.
            If cbotipobaixa.SelectedIndex = 1 Then
                Classe.valor = CDec(mskvalorpago.Text)
                ' The single-line If…Else If sets the instalment field to "1" when it is not
                ' numeric or is zero.
                If IsNumeric(mskparcela.Text) = False Then mskparcela.Text = "1" Else If CInt(mskparcela.Text) = 0 Then mskparcela.Text = "1"
            End If

        Else
            Classe.valorpago = 0
            Classe.juros = 0
            Classe.multa = 0

            Classe.banco = ""
            Classe.numcheque = ""
        End If

        '</FORM>

        Try
            Classe.Editar()
            ' Two log entries are written, one for each group box, each with its own
            ' before-and-after snapshot pair.
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, _
                OpLogAcao.alterar, "", txtCodigo.Text, _
                vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)

            vdadosatuais2 = dadosatuais(GroupBox3)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, _
                     OpLogAcao.alterar, "", txtCodigo.Text, _
                     vdadosoriginais2, vdadosatuais2, Me.Tag.ToString.ToLower)

            ' The same object is reused to insert the remainder. For example, instalment 1 with
            ' 500 owed and 200 paid produces instalment 2 with value 300 and no payment. The
            ' history is extended and cut to 100 characters.
            If cbotipobaixa.SelectedIndex = 1 And Classe.valorpago > 0 Then
                Classe.valor = CDec(saldo)
                Classe.parcela = Classe.parcela + 1
                Classe.historico = Mid(Classe.historico.Trim & ". SALDO A PAGAR DE DÉBITO ANTERIOR", 1, 100)
                Classe.valorpago = 0
                Classe.datapgamento = "01/01/1900"
                Classe.especie = ""
                ' -1 is the numeric value of True in Visual Basic.
                Classe.somar = -1
                Classe.Gravar()
                ' The new entry's code is taken as BuscarCod minus one, the same way the insert
                ' does it.
                Dim idcc As Integer = Classe.BuscarCod - 1
                MsgBox("Foi criado um novo lançamento relativo ao saldo a pagar!" & Chr(13) & "Código: " & idcc.ToString, vbExclamation, Me.Text)
            End If
            '</LOG>
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message)
            ' On failure, both groups are cleared, and no later step such as the remainder entry
            ' or the success message runs.
            LimparForm(GroupBox1)
            LimparForm(GroupBox3)
            Exit Sub

        End Try

        MsgBox("Cadastro Alterado com Sucesso", 64, "Aviso")

        ' After a successful edit the form resets, and the code field is enabled again for the
        ' next lookup.
        LimparForm(GroupBox1)
        LimparForm(GroupBox3)
        Liberar(GroupBox2)

        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the entry whose code is in txtCodigo after a Yes/No confirmation. The log reuses
    ''' whatever snapshots are held at that moment, and the form is cleared whether the delete
    ''' succeeded, failed or was cancelled.
    ''' </summary>
    Private Sub cmdExcluir_Click(sender As System.Object, e As System.EventArgs) Handles cmdExcluir.Click
        Dim Classe As New clnContacorrente

        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Codigo da Conta", vbCritical, "Erro")
            Exit Sub
        End If

        '<FORM>
        Classe.idcc = txtCodigo.Text
        ' The message box's result is compared with vbYes, so any other answer cancels.
        Dim Res As Integer = MsgBox("Deseja excluir a conta " & Chr(13) & Classe.idcc & " ?", vbQuestion + vbYesNo, "Atencao")
        If Res = vbYes Then
            Try
                Classe.Excluir()
                MsgBox("Registro Excluido com Sucesso", 64, "Aviso")

                '<LOG>
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, _
                        OpLogAcao.excluir, "", txtCodigo.Text, _
                        vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
                '</LOG>
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
        Else
            MsgBox("Operação Cancelada", 64, "Aviso")
        End If
        '</FORM>

        LimparForm(GroupBox1)
        Liberar(GroupBox2)

        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state. It clears both groups, hides the payment group, disables
    ''' the payment button, restores the Alterar caption, sets the height to 424 pixels and puts
    ''' focus on the code field.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        LimparForm(GroupBox3)
        Liberar(GroupBox2)
        cmdPgto.Enabled = False
        GroupBox3.Visible = False
        cmdAlterar.Text = "&Alterar"
        Me.Height = 424

        cmdCancelar.Enabled = True
        txtCodigo.Enabled = True
        txtCodigo.Focus()

    End Sub

    ''' <summary>
    ''' Clears the form, then opens FrmConsulta modally with this form as owner. The form's Tag is
    ''' set to "TBCONTASAPAGAR" for the search and passed to it, and the original Tag is restored
    ''' once the dialog closes.
    ''' </summary>
    Private Sub cmdPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        Dim TagOriginal As String = Me.Tag
        Me.Tag = "TBCONTASAPAGAR"
        With FrmConsulta
            .Owner = Me
            .Text = "Pesquisa"
            .Tag = Me.Tag
            .ShowDialog()
        End With
        Me.Tag = TagOriginal
    End Sub

    ''' <summary>
    ''' Both groups are cleared before the form closes.
    ''' </summary>
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        LimparForm(GroupBox1)
        LimparForm(GroupBox3)
        Me.Close()
    End Sub

    ''' <summary>
    ''' On entry, apagaValorZero is applied to the amount field, its text is selected so typing
    ''' replaces it, and the field is highlighted.
    ''' </summary>
    Private Sub mskvalor_GotFocus(sender As Object, e As System.EventArgs) Handles mskvalor.GotFocus
        apagaValorZero(mskvalor)
        mskvalor.SelectAll()
        mskvalor.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskvalor_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles mskvalor.KeyUp
        ' Tab is ignored so that moving through fields does not reformat the amount.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' The amount is reformatted on each key release, and the caret is then moved to the end so
        ' typing continues after the last digit.
        mskvalor.Text = FormataNum(mskvalor, 12, e, 2).ToString
        mskvalor.SelectionStart = Len(mskvalor.Text)
    End Sub

    Private Sub mskvalor_LostFocus(sender As Object, e As System.EventArgs) Handles mskvalor.LostFocus
        ' On exit, geraValorZero is applied, the text is formatted with two decimals in the
        ' current culture, and calculaTotal(False) recomputes the totals from the new value.
        geraValorZero(mskvalor)
        mskvalor.Text = FormatNumber(mskvalor.Text, 2)
        mskvalor.BackColor = vCorPadraoCampo
        Call calculaTotal(False)
    End Sub

    ''' <summary>
    ''' The remaining focus handlers only switch the background between the highlight colour and the
    ''' default colour.
    ''' </summary>
    Private Sub cbotipodoc_GotFocus(sender As Object, e As System.EventArgs) Handles cbotipodoc.GotFocus
        cbotipodoc.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbotipodoc_LostFocus(sender As Object, e As System.EventArgs) Handles cbotipodoc.LostFocus
        cbotipodoc.BackColor = vCorPadraoCampo
    End Sub


    Private Sub txtnumerodoc_GotFocus(sender As Object, e As System.EventArgs) Handles txtnumerodoc.GotFocus
        txtnumerodoc.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumerodoc_LostFocus(sender As Object, e As System.EventArgs) Handles txtnumerodoc.LostFocus
        txtnumerodoc.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdatadoc_GotFocus(sender As Object, e As System.EventArgs) Handles mskdatadoc.GotFocus
        mskdatadoc.BackColor = vCorDestaqueCampo
    End Sub
End Class
