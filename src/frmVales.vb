' Registers, edits, deletes and prints advance vouchers ("vales") paid to a professional. The code
' box is the entry point: leaving it loads the record and switches the form to edit mode, or
' clears it for a new entry. Insert, alter and delete first require the cash register for the
' vale's date to be open. Each then writes the vale through clnVales and mirrors it as a cash
' movement (lancapgtonocaixa) and a receivable (gravaConta), whose ids are written back onto the
' vale. Hidden labels (lblidcc, lblidcaixamovimento, lblIdespecie, lblidbanco, lblidprofissional)
' carry the looked-up ids between lookups and saves. Printing hands the QR image and the amount in
' words to frmImp, or draws a page with rptVale.
Imports System.Text
Imports System.Drawing.Color
Imports MessagingToolkit.QRCode.Codec
Public Class frmVales
    ''' <summary>
    ''' imprimeVale builds its own local PrintDocument under the same name and hooks rptVale to that
    ''' one, so preview pages come from the local object.
    ''' </summary>
    Private WithEvents pdoc As New Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Filled by imprimeVale and read by rptVale, which reads row 0 and the row count, so it must
    ''' be loaded before any page is drawn.
    ''' </summary>
    Private dsPrint As DataSet ' Série de tabelas para impressão
    Private qtdRegistros As Integer ' Número de registros para impressão
    ''' <summary>
    ''' Reset to 1 by imprimeVale, passed to Rodape for each page and incremented after each page is
    ''' drawn.
    ''' </summary>
    Private paginaAtual As Integer = 1 ' Página atual do relatório para impressão
    Private RelatorioTitulo As String
    ''' <summary>
    ''' Snapshot of GroupBox1 taken when a record is loaded; gravaLog receives it together with
    ''' vdadosatuais for alterations and deletions.
    ''' </summary>
    Private vdadosoriginais As Array
    Private vdadosatuais As Array
    Private DataInclusao As Date
    ''' <summary>
    ''' Set only for the duration of cmdAdd_Click so that txtCodigo_LostFocus takes its not-found
    ''' branch even when id 99999 exists.
    ''' </summary>
    Private vNovoRegistro As Boolean = False
    Private Sub frmVales_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is swallowed and turned into Tab, so Enter moves between fields instead of
        ' triggering a default button.
        If e.KeyChar = Convert.ToChar(13) Then 'Enter
            e.Handled = True
            SendKeys.Send("{TAB}") 'Send the Tab Key
        Else
            ' Any other key typed outside the code box while the code is empty starts a new record
            ' first. Handled stays False, so the key still reaches the focused control.
            If Me.ActiveControl.Name <> "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If
        ' An apostrophe is never typed into a field; it is consumed and replaced by an End
        ' keypress.
        If e.KeyChar = Convert.ToChar(39) Then ''apóstrofe
            e.Handled = True
            SendKeys.Send("{END}") 'Send the End Key
        End If
    End Sub

    Private Sub frmVales_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The table name in Tag is read by ConfigForm, by every gravaLog call and by FrmConsulta
        ' in cmdPesquisar_Click.
        Me.Tag = "TBVALES"
        ConfigForm(Me)
        EncheComboDesc(cboidprofissional, "tbusuario", "Nome", "codusuario", "Nome")

        'Espécie de Pagamentos
        Dim lclcontas As New clnFormapgtoitens
        Dim dscontas As New DataSet
        ' The species list holds only the payment methods of the cash condition
        ' vCodCondicaoPgtoAVista. cboespecie_SelectedIndexChanged resolves the id by matching this
        ' description in tbformaefetivapg, so the two descriptions must agree.
        dscontas = lclcontas.Pesquisar("codcondicoespgto", "=", vCodCondicaoPgtoAVista, "System.String")

        cboespecie.Items.Clear()
        For i As Integer = 0 To dscontas.Tables(0).Rows.Count - 1
            ' Descriptions are trimmed, which the text comparisons against "CHEQUE" in the save
            ' handlers rely on.
            cboespecie.Items.Add(dscontas.Tables(0).Rows(i)("descricao").ToString().Trim())
        Next

        EncheComboCondicao(cboNumBanco, "tbbancos", "numbanco", 0, 1, "codbanco", "<>", 0)

        ' Logs the opening of the form, with no record id (0).
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)

        ' When the opener has already placed a numeric code in the box, that record is loaded
        ' immediately.
        If IsNumeric(txtCodigo.Text) Then
            txtCodigo_LostFocus(sender, e)
        End If
    End Sub

    Private Sub cboespecie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboespecie.SelectedIndexChanged
        ' Clearing the combo leaves lblIdespecie as it was.
        If Trim(cboespecie.Text) = "" Then Exit Sub
        If BuscaCodigoLabel(lblIdespecie, "tbformaefetivapg", "descricao", cboespecie.Text, "idformaefetivapg") = False Then
            MsgBox("Forma de pagamento não cadastrada", MsgBoxStyle.Information, Me.Text)
            cboespecie.Text = ""
            lblIdespecie.Text = ""
        Else
            ' The cheque number is editable only for the cheque payment form id. The save
            ' handlers, however, check the literal description "CHEQUE".
            If CInt(lblIdespecie.Text) = vCodCodFormaPgCheque Then
                txtnumcheque.Enabled = True
            Else
                txtnumcheque.Enabled = False
            End If
        End If
    End Sub

    Private Sub txtCodigo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()

            ' Navigation and Backspace keys leave the text untouched.
            Case Keys.ShiftKey, Keys.Back, Keys.Left, Keys.Right, Keys.Up, Keys.Down
                Exit Sub
                ' do nothing
        End Select
        ' Keys outside the digit rows (48-57) and the keypad digits (96-105) have their character
        ' removed from the whole text, ignoring case. For example, KeyValue 65 removes every "A"
        ' and "a".
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then  '0-9 apanas
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            ' Replace rewrites the whole text, which would otherwise reset the caret to the start.
            txtCodigo.SelectionStart = Len(txtCodigo.Text) 'posiciona o cursor no fim da string
        End If
    End Sub

    ''' <summary>
    ''' Shared loader, also called after insert, after settlement and by cmdAdd_Click. With a
    ''' numeric code whose record exists, it fills the fields, the linked cash-movement details and
    ''' the professional, switches to edit mode, snapshots the data and rebuilds the QR code.
    ''' Otherwise it prepares an empty insert.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        Dim l As Integer, c As Integer
        txtCodigo.BackColor = vCorPadraoCampo

        ' Empty or non-numeric codes (including "<AUT>") return here, before the box is disabled,
        ' so the user can keep typing.
        If txtCodigo.Text.Trim = Nothing Or IsNumeric(txtCodigo.Text) = False Then Exit Sub
        ' While a record is shown the code cannot be edited; cmdCancelar_Click and
        ' cmdExcluir_Click enable it again.
        txtCodigo.Enabled = False

        Dim lcl As clnVales = New clnVales
        lcl.idvale = txtCodigo.Text
        lcl.Buscar("idvale", txtCodigo.Text)

        If lcl.NumRegistros > 0 And Not vNovoRegistro Then
            ' Dates with a year of 1900 or earlier are treated as not set, and the mask keeps its
            ' current text.
            If Year(lcl.data) > 1900 Then
                mskdata.Text = lcl.data
            End If


            ' Status is stored as the combo index, and the save handlers write SelectedIndex back,
            ' so the item order of cboStatus defines the stored codes.
            cboStatus.SelectedIndex = lcl.status

            If Year(lcl.datacompensacao) > 1900 Then
                mskdatacompensacao.Text = lcl.datacompensacao
            End If


            mskvalor.Text = FormatNumber(lcl.valor, 2)

            lblidcc.Text = lcl.idcc
            lblidcaixamovimento.Text = lcl.idcaixamovimento

            ' Species, cheque number and bank are not fields of the vale; they are read back from
            ' the linked cash movement, and only when a movement id is present.
            If CInt(lblidcaixamovimento.Text) > 0 Then
                Dim lclCaixaMovimento As New clnCaixamovimento


                lclCaixaMovimento.Buscar("idcaixamovimento", lcl.idcaixamovimento)

                If lclCaixaMovimento.NumRegistros = 1 Then

                    lblIdespecie.Text = lclCaixaMovimento.idformaefetivapg
                    BuscaDescricao(cboespecie, "tbformaefetivapg", "idformaefetivapg", lblIdespecie.Text, "descricao")

                    ' The movement's species is absent from the combo, for example when it was
                    ' removed from the cash payment condition. It is added from tbformaefetivapg
                    ' so that saving again keeps the same species.
                    If cboespecie.Text = "" And lblIdespecie.Text <> "0" And lblIdespecie.Text <> "" Then  'foi apagado neste cadastro, retorna-se para atualizar no caixa
                        Dim lclFormaefetivapg As New clnFormaefetivapg

                        lclFormaefetivapg.idformaefetivapg = CInt(lblIdespecie.Text)
                        lclFormaefetivapg.buscar()

                        If lclFormaefetivapg.NumRegistros = 1 Then
                            cboespecie.Items.Add(lclFormaefetivapg.descricao)
                            cboespecie.Text = lclFormaefetivapg.descricao
                        End If
                        lclFormaefetivapg = Nothing

                    End If

                    txtnumcheque.Text = lclCaixaMovimento.numcheque.Trim

                    ' The bank is copied only when the movement holds a numeric bank code; the
                    ' combo then shows that bank's number.
                    If IsNumeric(lclCaixaMovimento.codbanco) Then
                        lblidbanco.Text = lclCaixaMovimento.codbanco

                        BuscaDescricao(cboNumBanco, "tbbancos", "codbanco", lblidbanco.Text, "numbanco")
                    End If
                End If

            End If

            ' When no user with this id is found, the label gets "XXX". Being non-numeric, it is
            ' skipped by the save handlers and does not trigger the photo load.
            If BuscaDescricao(cboidprofissional, "tbusuario", "codusuario", lcl.idprofissional, "Nome") = True Then
                lblidprofissional.Text = lcl.idprofissional
            Else
                lblidprofissional.Text = "XXX"
            End If

            ' ParaAlterar receives the button group here, and ParaGravar receives it in the
            ' not-found branch.
            ParaAlterar(Me.GroupBox2)
            ' Taken after all fields are filled, so the log compares against the values as loaded.
            vdadosoriginais = dadosatuais(Me.GroupBox1)

            ' Must follow the field filling, because the QR text is built from the controls.
            ' btnprint later reuses picImagem.
            GerarQRCode()
            btnprint.Enabled = True
            btnDescontar.Enabled = True
        Else

            LimparForm(Me.GroupBox1)
            ' "<AUT>" marks an automatically numbered new record; cmdIncluir_Click checks for this
            ' exact text before generating an id.
            txtCodigo.Text = "<AUT>"
            ParaGravar(Me.GroupBox2)
            btnprint.Enabled = False
            btnDescontar.Enabled = False

            ' A new vale always starts at status index 0.
            cboStatus.SelectedIndex = 0 'Em aberto
            cboidprofissional.Focus()
        End If
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' The date is set before checacaixa because the check reads mskdata, so a new vale
        ' requires today's cash register to be open.
        mskdata.Value = Date.Today

        If checacaixa() = False Then
            Exit Sub
        End If

        ' txtCodigo_LostFocus looks this id up. The flag sends it to the not-found branch, which
        ' clears the form, writes "<AUT>" and switches the buttons to insert mode.
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' The flag is cleared right after the call so that later lookups of real codes load
        ' normally.
        vNovoRegistro = False
    End Sub

    ''' <summary>
    ''' Order matters: edition, permission and open register are checked first, then required
    ''' fields. The vale is written and logged, and its id is derived. Cash movement and receivable
    ''' are created and their ids stored on the vale. Finally the form is reloaded and the vale
    ''' printed.
    ''' </summary>
    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click

        If versaoComercial() <> "PRO" Then
            MsgBox("Desculpe, opção disponível apenas para versão PRO." + vbCr + "suporte@vendas.example", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Adquira a Versão Completa do Sistema!")
            Exit Sub
        End If

        If PodeIncluir(Me.Name) = False Then
            MsgBox("Você não tem alçada para incluir", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim vStr As StringBuilder = New StringBuilder
        Dim valor As Double

        If checacaixa() = False Then
            Exit Sub
        End If

        vStr.Append("")

        If txtCodigo.Text.Trim = Nothing Then 'Chave primária é obrigatória
            MsgBox("Necessario informar o Codigo", MsgBoxStyle.Critical, "Erro")
            ' An empty code is replaced by the placeholder also used by cmdAdd_Click.
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled Then
                txtCodigo.Focus()
            End If
            Exit Sub
        End If
        If cboidprofissional.Text.Trim = "" Then
            vStr.Append(" Profissional é obrigatório(a)")
            vStr.Append(vbCr)
        End If

        If mskvalor.Text.Trim = "" Then
            vStr.Append(" Valor é obrigatório(a)")
            vStr.Append(vbCr)
        End If

        ' This runs after the empty check, so an empty value still errors, while other non-numeric
        ' text silently becomes zero.
        If IsNumeric(mskvalor.Text) = False Then
            mskvalor.Text = "0,00" ''Valor Padrão
        End If

        If cboespecie.Text.Trim = "" Then
            vStr.Append("A espécie é obrigatória" + vbCr)
        Else
            ' Cheque number and bank are required only when the description is exactly "CHEQUE".
            If cboespecie.Text = "CHEQUE" Then
                If txtnumcheque.Text = "" Then
                    vStr.Append("Informe o número do Cheque")
                    vStr.Append(vbCr)
                End If
                If IsNumeric(lblidbanco.Text) = False Then
                    vStr.Append("Informe o número do banco")
                    vStr.Append(vbCr)
                End If
            End If
        End If

        ' All missing-field messages are collected and shown in one box, and nothing is saved.
        If vStr.ToString <> "" Then
            MsgBox(vStr.ToString, MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim lcl As clnVales = New clnVales


        ' Invalid dates are not assigned, so clnVales keeps its own default for them.
        If IsDate(mskdata.Text) Then lcl.data = mskdata.Text
        lcl.status = cboStatus.SelectedIndex

        If IsDate(mskdatacompensacao.Text) Then lcl.datacompensacao = mskdatacompensacao.Text

        If mskvalor.Text.Trim <> "" Then
            lcl.valor = CDec(mskvalor.Text)
        End If
        ' Blank or non-numeric ids become "0" so the CInt conversions below cannot fail. A "0" in
        ' lblidcc also makes gravaConta create a new receivable.
        If IsNumeric(lblidcc.Text) = False Then
            lblidcc.Text = "0"
        End If

        If IsNumeric(lblidcaixamovimento.Text) = False Then
            lblidcaixamovimento.Text = "0"
        End If
        lcl.idcaixamovimento = CInt(lblidcaixamovimento.Text)
        lcl.idcc = CInt(lblidcc.Text)
        ' The professional id is set only when the label holds a number, so "XXX" or an empty
        ' label leaves the class default.
        If IsNumeric(lblidprofissional.Text) Then
            lcl.idprofissional = CInt(lblidprofissional.Text.Trim)
        End If
        ' A new id is fetched only for the "<AUT>" marker when automatic numbering (vGerarCodigo)
        ' is on.
        If txtCodigo.Text = "<AUT>" And vGerarCodigo = True Then
            Dim lclcod As clnVales = New clnVales
            lcl.idvale = lclcod.BuscarCod
        End If
        Try
            lcl.Gravar()
            ' The id of the row just written is taken as the next code minus one. For example, if
            ' BuscarCod returns 43 after the insert, the log records 42; a result of 0 is raised
            ' to 1.
            Dim vcodlog As Integer = lcl.BuscarCod - 1
            If vcodlog = 0 Then vcodlog = 1
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", vcodlog, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)

        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar gravar o registro", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' The same derivation writes the new id into the code box, which the cash movement and the
        ' receivable use as their document number.
        txtCodigo.Text = lcl.BuscarCod - 1

        Dim i As Integer = 0, c As Integer = 0
        valor = mskvalor.Text

        ' i is 0, so "0" is passed as the movement id and the lookup is meant to miss, taking the
        ' insert branch, which returns the new movement id. The final False means "not a
        ' deletion".
        i = lancapgtonocaixa(i.ToString(), vcodcontabilvales, txtCodigo.Text, cboidprofissional.Text, valor, False) ''true é exclusão
        ' The text is converted to Decimal by the parameter. Because lblidcc was forced to "0"
        ' above, gravaConta creates a new receivable.
        c = gravaConta(mskvalor.Text, False)

        ' Both ids are written back even when a step failed and returned 0.
        lcl.AtualizaIdCaixa(txtCodigo.Text, i)
        lcl.AtualizaIdcc(txtCodigo.Text, c)

        MsgBox("Registro cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")

        ' Reloads the saved record, which switches the form to edit mode and regenerates the QR
        ' image that printing uses.
        txtCodigo_LostFocus(sender, e) 'atualiza o form

        'imprimir o vale
        btnprint_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Same validation as insert, but without the edition check or the "0,00" default. The vale is
    ''' updated in place, then its cash movement and receivable are synchronized with the new
    ''' values.
    ''' </summary>
    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If PodeAlterar(Me.Name) = False Then
            MsgBox("Você não tem alçada para alterar", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vStr As StringBuilder = New StringBuilder
        If checacaixa() = False Then
            Exit Sub
        End If
        vStr.Append("")

        If txtCodigo.Text.Trim = Nothing Then 'Chave primária é obrigatória
            MsgBox("Informe o Código a pesquisar", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        Dim lcl As clnVales = New clnVales

        If cboidprofissional.Text.Trim = "" Then
            vStr.Append(" Profissional é obrigatório(a)")
            vStr.Append(vbCr)
        End If

        If mskvalor.Text.Trim = "" Then
            vStr.Append(" Valor é obrigatório(a)")
            vStr.Append(vbCr)
        End If

        If cboespecie.Text.Trim = "" Then
            vStr.Append("A espécie é obrigatória" + vbCr)
        Else
            If cboespecie.Text = "CHEQUE" Then
                If txtnumcheque.Text = "" Then
                    vStr.Append("Informe o número do Cheque")
                    vStr.Append(vbCr)
                End If
                If IsNumeric(lblidbanco.Text) = False Then
                    vStr.Append("Informe o número do banco")
                    vStr.Append(vbCr)
                End If
            End If
        End If

        If vStr.ToString <> "" Then
            MsgBox(vStr.ToString, MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' The code box holds the numeric id loaded by txtCodigo_LostFocus.
        lcl.idvale = txtCodigo.Text
        If IsDate(mskdata.Text) Then lcl.data = mskdata.Text
        lcl.status = cboStatus.SelectedIndex

        If IsDate(mskdatacompensacao.Text) Then lcl.datacompensacao = mskdatacompensacao.Text

        If mskvalor.Text.Trim <> "" Then
            lcl.valor = CDec(mskvalor.Text)
        End If

        ' Ids are copied only when numeric; otherwise the class defaults are sent to Editar.
        If IsNumeric(lblidcc.Text) Then
            lcl.idcc = CInt(lblidcc.Text)
        End If

        If IsNumeric(lblidcaixamovimento.Text) Then lcl.idcaixamovimento = CInt(lblidcaixamovimento.Text)

        If IsNumeric(lblidprofissional.Text) Then
            lcl.idprofissional = CInt(lblidprofissional.Text.Trim)
        End If

        Try
            lcl.Editar()
            ' The after-edit snapshot is taken only when Editar succeeded, so a failed edit logs
            ' nothing.
            vdadosatuais = dadosatuais(Me.GroupBox1)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", txtCodigo.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)

        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar alterar o registro", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Dim i As Integer

        ' The existing movement id is passed, so the edit branch updates that movement in place.
        ' A vale without one gets a new movement, and its id is stored as the insert stores it; the
        ' same holds for the receivable.
        i = lancapgtonocaixa(lblidcaixamovimento.Text, vcodcontabilvales, txtCodigo.Text, cboidprofissional.Text, CDbl(mskvalor.Text), False) ''true é exclusão
        ' With a single-line If, both statements after the colon run only when i > 0.
        ' lancapgtonocaixa returns 0 after editing an existing movement, so the stored id stays as
        ' it was.
        If i > 0 Then lcl.AtualizaIdCaixa(txtCodigo.Text, i) : lblidcaixamovimento.Text = i
        ' gravaConta edits the existing receivable when lblidcc is above 0, otherwise it creates
        ' one.
        Dim c As Integer = gravaConta(mskvalor.Text, False)
        If Val(lblidcc.Text) = 0 And c > 0 Then lcl.AtualizaIdcc(txtCodigo.Text, c) : lblidcc.Text = c

        MsgBox("Vale alterado com Sucesso", MsgBoxStyle.Information, "Aviso")

    End Sub

    ''' <summary>
    ''' After confirmation, the vale is deleted and logged first. Then the cash movement and the
    ''' receivable are removed using the ids still shown in the labels, and only then is the form
    ''' cleared.
    ''' </summary>
    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        Dim iResp As Integer
        If PodeExcluir(Me.Name) = False Then
            MsgBox("Você não tem alçada para excluir", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim lcl As clnVales = New clnVales
        If txtCodigo.Text.Trim = Nothing Then 'Chave primária é obrigatória
            MsgBox("Informe o Código", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        If checacaixa() = False Then
            Exit Sub
        End If
        lcl.idvale = txtCodigo.Text

        iResp = MsgBox("Confirma ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção")

        ' 6 is the value MsgBox returns for Yes.
        If iResp = 6 Then
            Try
                lcl.Excluir()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", txtCodigo.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If


        Dim valor As Double
        valor = mskvalor.Text
        Dim i As Integer
        ' With excluir True, the movement with this id is deleted and 0 is returned.
        i = lancapgtonocaixa(lblidcaixamovimento.Text, vcodcontabilvales, txtCodigo.Text, cboidprofissional.Text, valor, True)
        ' In reversal mode gravaConta deletes the receivable whose id is in lblidcc, and only when
        ' lblidcaixamovimento is numeric.
        gravaConta(mskvalor.Text, True)

        MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
        ' Clearing must come after the two calls above, since they read the id labels and the
        ' value field.
        LimparForm(Me.GroupBox1)
        Liberar(Me.GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub
    
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(Me.GroupBox1)
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        ' The form is cleared before the search dialog opens; FrmConsulta gets this form as owner
        ' and the table name in Tag.
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnlog_Click(sender As Object, e As EventArgs) Handles btnlog.Click
        ' The log viewer opens only for a numeric code and receives the form name, which gravaLog
        ' also records.
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    Private Sub cboidprofissional_GotFocus(sender As Object, e As EventArgs) Handles cboidprofissional.GotFocus
        cboidprofissional.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdata_LostFocus(sender As Object, e As EventArgs) Handles mskdata.LostFocus
        mskdata.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cbostatus_GotFocus(sender As Object, e As EventArgs) Handles cboStatus.GotFocus
        cboStatus.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbostatus_LostFocus(sender As Object, e As EventArgs) Handles cboStatus.LostFocus
        cboStatus.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdatacompensacao_LostFocus(sender As Object, e As EventArgs)
        mskdatacompensacao.BackColor = vCorPadraoCampo

    End Sub

    Private Sub mskvalor_GotFocus(sender As Object, e As EventArgs) Handles mskvalor.GotFocus
        ' apagaValorZero runs before SelectAll so that a zero value can be replaced by typing.
        apagaValorZero(mskvalor)
        mskvalor.SelectAll()
        mskvalor.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub mskvalor_LostFocus(sender As Object, e As EventArgs) Handles mskvalor.LostFocus
        ' geraValorZero runs before FormatNumber, which then shows the value with two decimals,
        ' for example 5 becomes 5 with two decimal places.
        geraValorZero(mskvalor)
        mskvalor.Text = FormatNumber(mskvalor.Text, 2)
        mskvalor.BackColor = vCorPadraoCampo
    End Sub
    Private Sub mskvalor_KeyUp(sender As Object, e As KeyEventArgs) Handles mskvalor.KeyUp
        ' Tab is skipped so that leaving the field does not reformat the value mid-navigation.
        If e.KeyCode = Keys.Tab Then
            Exit Sub
        End If
        ' FormataNum reformats the text on every keystroke, with 12 and 2 as arguments; the caret
        ' is then moved to the end.
        mskvalor.Text = FormataNum(mskvalor, 12, e, 2).ToString
        mskvalor.SelectionStart = Len(mskvalor.Text)
    End Sub

    Private Sub cboidprofissional_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidprofissional.SelectedIndexChanged
        Try

            If Trim(cboidprofissional.Text) = "" Then Exit Sub
        Catch ex As Exception

        End Try
        ' Resolves the selected name into lblidprofissional. A name that is not registered clears
        ' the combo text.
        If BuscaCodigoLabel(lblidprofissional, "tbusuario", "Nome", cboidprofissional.Text, "codusuario") = False Then
            MsgBox("Item nao cadastrado", MsgBoxStyle.Exclamation, Me.Text)
            cboidprofissional.Text = ""
        Else
        End If

    End Sub

    Private Sub cboidprofissional_LostFocus(sender As Object, e As EventArgs) Handles cboidprofissional.LostFocus
        cboidprofissional.BackColor = vCorPadraoCampo
        ' Clearing the name also clears the id, so the save handlers leave idprofissional unset.
        If cboidprofissional.Text.Trim = "" Then
            lblidprofissional.Text = ""
        Else
            If BuscaDescricao(lblidprofissional, "tbusuario", "Nome", cboidprofissional.Text, "codusuario") = False Then
                MsgBox("Item nao cadastrado", MsgBoxStyle.Exclamation, Me.Text)
                cboidprofissional.Text = ""
                lblidprofissional.Text = ""
                cboidprofissional.Focus()
            Else
            End If
        End If
    End Sub

    Private Sub lblidprofissional_TextChanged(sender As Object, e As EventArgs) Handles lblidprofissional.TextChanged
        ' Any numeric id written to the label, whether by lookup or by loading a record, reloads
        ' the photo; "XXX" and empty text do not.
        If IsNumeric(lblidprofissional.Text) Then
            carregaFotoUsuario()
        End If
    End Sub

    ''' <summary>
    ''' Builds a text of number, professional, date and value from the current controls, shows it in
    ''' txtUrl and encodes it as a QR bitmap in picImagem. Encoding errors are shown and leave the
    ''' previous image.
    ''' </summary>
    Private Sub GerarQRCode()
        Dim vStr As StringBuilder = New StringBuilder

        vStr.Append("Vale Nº " + txtCodigo.Text)
        vStr.Append(" Profissional: " + cboidprofissional.Text)

        vStr.Append(" Data: " + mskdata.Text)
        vStr.Append(" Valor: " + FormatNumber(mskvalor.Text, 2))

        txtUrl.Text = vStr.ToString()

        If Not String.IsNullOrWhiteSpace(txtUrl.Text) Then
            Try
                Dim vqrcode As String = txtUrl.Text
                Dim encoder As QRCodeEncoder = New QRCodeEncoder
                ' QRCodeEncoder is used with its default settings.
                Dim img As Bitmap = encoder.Encode(vqrcode)
                picImagem.Image = img
            Catch erro As Exception
                MessageBox.Show("Erro : " & erro.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Informe uma texto para gerar o QRCode", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub SalvarQRCode()
        If IsNothing(picImagem.Image) = False Then
            Try
                ' The dialog starts in c:\QrCode\ and offers PNG, JPEG and BMP filters; the image
                ' is written to the chosen file.
                Dim sf As New SaveFileDialog() With {.InitialDirectory = "c:\QrCode\", .Filter = "PNG | *.png| JPEG| *.jpg | BMP| *.bmp"}
                If sf.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    picImagem.Image.Save(sf.FileName)
                End If
            Catch erro As Exception
                MessageBox.Show("Erro : " & erro.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Não existem imagem QRCode", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    Private Sub CarregarQRCode()
        Try
            Dim op As New OpenFileDialog() With {.InitialDirectory = "c:\QrCode\"}
            If op.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' ImageLocation makes the PictureBox load the image from the chosen file path.
                picImagem.ImageLocation = op.FileName
            End If
        Catch erro As Exception
            MessageBox.Show("Erro : " & erro.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub carregaFotoUsuario()
        'carrega uma foto
        picFoto01.Visible = False
        Dim lclusuario As New clnUsuario
        lclusuario.codusuario = lblidprofissional.Text
        lclusuario.Buscar("codusuario", lblidprofissional.Text)
        If lclusuario.NumRegistros > 0 Then
            ' The blob from column foto2 is read only when the user has a non-empty arquivoimagem,
            ' and the picture is shown only when that read succeeds.
            If lclusuario.arquivoimagem <> "" Then

                Dim clndados As New clsDados
                If clndados.retornaBlobDeArquivoMy("tbusuario", "codusuario", lblidprofissional.Text, "foto2", "", picFoto01) = False Then
                    MsgBox("A foto não pôde ser carregada", MsgBoxStyle.Critical, Me.Text)
                Else
                    picFoto01.Visible = True
                End If
            End If
        End If
    End Sub

    Private Sub btnprint_Click(sender As Object, e As EventArgs) Handles btnprint.Click
        If PodeImprimir(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' Printing needs a saved, numeric code. The code text is converted to Integer when passed
        ' on.
        If IsNumeric(txtCodigo.Text) = False Then Exit Sub

        imprimeValeRDLC(txtCodigo.Text)

    End Sub

    Private Sub imprimeValeRDLC(pIdVale As Integer)
        frmImp.Text = "VALE"
        ' The id is placed in both lblCod1 and lblCodInicial of the print form.
        frmImp.lblCod1.Text = pIdVale


        ' The amount is formatted with two decimals, spelled out by Extenso with "reais" and
        ' "real" as the plural and singular unit names, and upper-cased.
        frmImp.lblCod2.Text = Extenso(FormatNumber(mskvalor.Text, 2), "reais", "real").ToUpper

        ' The QR image generated on load is passed along, so it reflects the values as last
        ' loaded.
        frmImp.PictureBox2.Image = picImagem.Image
        frmImp.lblCodInicial.Text = pIdVale
        frmImp.Owner = Me

        frmImp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads the vale row into dsPrint and shows a maximized print preview whose pages are drawn by
    ''' rptVale. When no row matches, it warns and closes this form.
    ''' </summary>
    Private Sub imprimeVale(pIdVale As Integer)

        ' Reset so that each preview starts numbering at page 1.
        paginaAtual = 1
        ' Configuração para a impressão, por padrão é necessário utilazar uma tabela.
        Dim vclnVales As clnVales = New clnVales
        dsPrint = vclnVales.PesquisarVale("idvale", "=", pIdVale.ToString, "System.Integer")

        If dsPrint.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há vale para impressão", MsgBoxStyle.Exclamation, Me.Text)
            dsPrint.Dispose()
            dsPrint = Nothing
            vclnVales = Nothing
            Me.Close()
        Else
            Try
                'Faz a Visualização do Relatório
                Dim pdoc As New Drawing.Printing.PrintDocument
                AddHandler pdoc.PrintPage, AddressOf rptVale

                Dim objPreview As New PrintPreviewDialog()
                objPreview.Document = pdoc

                ' Zoom 1 shows the preview at 100%.
                objPreview.PrintPreviewControl.Zoom = 1
                objPreview.Text = "Vale"
                objPreview.ShowIcon = False
                objPreview.WindowState = FormWindowState.Maximized
                objPreview.ShowInTaskbar = True
                objPreview.ShowDialog()
                objPreview.Dispose()
            Catch exc As Exception
                MsgBox(exc.Message + vbNewLine + exc.StackTrace, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Draws one vale from row 0 of dsPrint. Vertical positions are the header bottom plus a line
    ''' index times the height of the 12-point Verdana font, and horizontal positions are offsets
    ''' from the margin bounds.
    ''' </summary>
    Private Sub rptVale(sender As Object, Relatorio As Drawing.Printing.PrintPageEventArgs)
        ' Posições de Impressão (referentes ao tamanho da área imprimível do papel
        Dim PosicaoEsquerda As Single = Relatorio.MarginBounds.Left
        Dim PosicaoSuperior As Single = Relatorio.MarginBounds.Top
        ' The right edge is pushed 30 units past the margin; the number and the city/date line are
        ' aligned against it.
        Dim PosicaoDireita As Single = Relatorio.MarginBounds.Right + 30
        Dim PosicaoInferior As Single = Relatorio.MarginBounds.Bottom
        ' Alinhamento do Texto.
        Dim formato As New StringFormat
        formato.FormatFlags = StringFormatFlags.DirectionRightToLeft
        Dim fonteLinhaImp As Font ' Fonte de Impressão 
        Dim fonteTitulo As Font ' Fonte usada no título
        Dim fonteVale As Font 'Fonte usada nos valores
        Dim fonteLinhaImp1 As Font 'Fonte usada nos textos
        Dim caneta As New Pen(Color.Black, 1) ' Caneta de Pincel

        ' Configuração de Linha para Impressão, é o tamanho da linha.
        Dim QtdeLinhas As Integer = 1 ' Quantidade total de linhas da tabela 
        Dim PosicaoTitulo As Object ' Posição do título da página ( Cabeçalho )
        Dim PosicaoY As Integer = 0

        ' Linha para impressão.
        Dim LinhaImp1 As Integer = 0

        Dim i As Integer ' Contator

        ' Controle do Campo a Chave Primária
        i = 0

        ' Seleciona a Fonte
        Dim fonteImp As String
        Dim fonteImp1 As String

        fonteImp = "Verdana"
        fonteImp1 = "Arial"

        fonteLinhaImp = New Font(fonteImp, 8)
        fonteVale = New Font(fonteImp, 12)

        fonteLinhaImp1 = New Font(fonteImp1, 10)
        fonteTitulo = New Font(fonteImp, 14, FontStyle.Bold)

        ' Impressão das Colunas a primeira é o ID ( Chave Primária )
        Dim vProfissional As String = Mid(CStr(dsPrint.Tables(0).Rows(i)("nome")), 1, 40)
        Dim vIdVale As String = CStr(dsPrint.Tables(0).Rows(i)("idvale"))
        Dim vData As String = CStr(dsPrint.Tables(0).Rows(i)("data"))

        Dim vValor As Double = CDbl(dsPrint.Tables(0).Rows(i)("valor"))
        Dim vStatusVale As String = CStr(dsPrint.Tables(0).Rows(i)("Status"))


        ' Cabecalho returns the vertical position below the header, which serves as the base for
        ' every line below.
        PosicaoTitulo = Cabecalho(Relatorio, "", 0, 30)

        ' Imprime o Vale e seu Valor..
        PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString("VALE", fonteTitulo, Brushes.Black, PosicaoEsquerda, PosicaoY, New StringFormat)
        Relatorio.Graphics.DrawString("R$ " & FormatNumber(vValor, 2), fonteTitulo, Brushes.Black, PosicaoEsquerda + 100, PosicaoY, New StringFormat)

        ' Imprime o Número do Vale
        Relatorio.Graphics.DrawString("Nº " & vIdVale, fonteTitulo, Brushes.Black, PosicaoDireita - 125, PosicaoY, New StringFormat)
        LinhaImp1 = LinhaImp1 + 2

        ' Imprime o Valor por Extenso
        PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString("( " & Extenso(vValor, "reais", "real") & " )", fonteVale, Brushes.Black, PosicaoEsquerda, PosicaoY, New StringFormat)
        LinhaImp1 = LinhaImp1 + 1

        PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))

        'Linhas Impressas no Cabeçalho
        LinhaImp1 = LinhaImp1 + 2


        ' Configuração para o Rodapé  e usada para a paginação


        Dim QuantLinhaImprimir As Integer = CInt(((Relatorio.MarginBounds.Height) / fonteVale.GetHeight(Relatorio.Graphics)) - 10 )

        i = 0
        ' The body loop below writes three lines per dataset row and stops at the page limit or
        ' after the last row.
        qtdRegistros = dsPrint.Tables(0).Rows.Count

        Dim SF As New StringFormat
        SF.Alignment = StringAlignment.Far

        ' Faz a impressão dos dados até o momento em que o limite de registros seja atingido
        Do Until LinhaImp1 >= QuantLinhaImprimir OrElse i > (qtdRegistros - 1)

            ' Configuração para Impressão, imprime os registros a cada linha

            PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))

            ' The value is read per row, but the name printed is always row 0's.
            vValor = CDbl(dsPrint.Tables(0).Rows(i)("valor"))

            Relatorio.Graphics.DrawString("Eu, ", fonteLinhaImp1, Brushes.Black, PosicaoEsquerda, PosicaoY, New StringFormat)
            Relatorio.Graphics.DrawString(vProfissional, fonteVale, Brushes.Black, PosicaoEsquerda + 40, PosicaoY, New StringFormat) ' Somar a posição y (linha) com a posição do ponteiro

            LinhaImp1 = LinhaImp1 + 1

            ' Imprime o vale e seu texto
            PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))
            Relatorio.Graphics.DrawString("RECEBI de " & Trim(vNomeRazao) + ", a título de adiantamento, a importância discriminada nesse vale ", fonteLinhaImp1, Brushes.Black, PosicaoEsquerda, PosicaoY, New StringFormat)
            LinhaImp1 = LinhaImp1 + 1

            PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))
            Relatorio.Graphics.DrawString("e utorizo o desconto dessa quantia nos valores que eu tiver a receber junto ao mesmo.", fonteLinhaImp1, Brushes.Black, PosicaoEsquerda, PosicaoY, New StringFormat)

            LinhaImp1 = LinhaImp1 + 1
            i = i + 1
        Loop

        LinhaImp1 = LinhaImp1 + 1
        PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))
        ' Places the city/date line against the right edge, estimating its width as 8 units per
        ' character. For example, a 30-character line starts 240 units left of that edge.
        Dim data As String = (vCidade & "/" & vUf & ", " & vData & ".").ToString
        Dim tamstring As Integer = data.Length * 8
        Relatorio.Graphics.DrawString(data, fonteLinhaImp1, Brushes.Black, PosicaoDireita - tamstring, PosicaoY, New StringFormat)

        LinhaImp1 = LinhaImp1 + 2
        PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString("Status: " & vStatusVale, fonteLinhaImp, Brushes.Black, PosicaoEsquerda, PosicaoY, New StringFormat)

        Dim vX As Rectangle
        ' The QR image is drawn at the printable left edge, 15 units below the status line, at the
        ' on-screen size of picImagem.
        vX = New Rectangle(CInt(PosicaoEsquerda), PosicaoY + 15, picImagem.Width, picImagem.Height)
        Relatorio.Graphics.DrawImage(picImagem.Image, vX)

        Relatorio.Graphics.DrawString("______________________________________________", fonteLinhaImp1, Brushes.Black, PosicaoEsquerda + 200, PosicaoY, New StringFormat)
        LinhaImp1 = LinhaImp1 + 1
        PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString(vProfissional, fonteLinhaImp, Brushes.Black, PosicaoEsquerda + 200, PosicaoY, New StringFormat)

        LinhaImp1 = LinhaImp1 + 2
        PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString("______________________________________________", fonteLinhaImp1, Brushes.Black, PosicaoEsquerda + 200, PosicaoY, New StringFormat)

        LinhaImp1 = LinhaImp1 + 1
        PosicaoY = PosicaoTitulo + (LinhaImp1 * fonteVale.GetHeight(Relatorio.Graphics))
        Relatorio.Graphics.DrawString("Responsável estabelecimento", fonteLinhaImp, Brushes.Black, PosicaoEsquerda + 200, PosicaoY, New StringFormat)

        ' Rodape gets the current page number, which then advances for a possible next page.
        Rodape(Relatorio, paginaAtual)
        paginaAtual += 1
        formato.Dispose()
        caneta.Dispose()
        fonteLinhaImp.Dispose()
        fonteVale.Dispose()
        fonteLinhaImp1.Dispose()
        fonteTitulo.Dispose()
        SF.Dispose()
        ' Another page is requested only when the line count passed the page limit and rows
        ' remain.
        If LinhaImp1 > QuantLinhaImprimir And i <= (qtdRegistros - 1) Then
            Relatorio.HasMorePages = True
        Else
            Relatorio.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' Asks clnCaixaAbertura whether a cash register is open for the date in mskdata, so the check
    ''' follows the vale's date rather than the current day.
    ''' </summary>
    Private Function checacaixa() As Boolean
        '1º verifica se o caixa está aberto, 
        Dim lclCaixaAbertura As New clnCaixaAbertura

        Dim caixaAberto As Boolean = lclCaixaAbertura.CaixaAberto(mskdata.Text)

        If caixaAberto = False Then
            MsgBox("O caixa de " & mskdata.Text & " não está aberto", MsgBoxStyle.Information, Me.Text)

            Return False
        Else ' se estiver aberto siga
            Return True
        End If
    End Function

    ''' <summary>
    ''' Runs in three modes. With excluir it deletes the movement by id and returns 0. When the id
    ''' is found it updates that movement in place and returns 0. Otherwise it creates a movement
    ''' and returns its new id. Any write error is shown and returns 0.
    ''' </summary>
    Private Function lancapgtonocaixa(pidCaixaMovimento As String, pIdContabil As Integer, pIdVale As String, pProfissional As String, pValorPago As Double, excluir As Boolean) As Integer

        ''Lançar no caixa mesmo á vista (VL_CONDICOESPGTO WHERE AVISTA = -1) or no cartão (FMP QUE NAO FOREM CHEQUE, NINGUEM)
        ''pIdContabil é codigo da conta contábil do lançamento

        Dim l As Integer = 0


        Dim lcaixa As New clnCaixamovimento


        If excluir Then
            lcaixa.idcaixamovimento = CInt(pidCaixaMovimento)
            lcaixa.Excluir()
            Return 0
        End If

        lcaixa.Buscar("idcaixamovimento", pidCaixaMovimento)

        If lcaixa.NumRegistros = 1 Then

            ' In the edit branch the movement's own date and idcc are kept as stored; only the
            ' accounting code, value, document and payment details are replaced.
            lcaixa.idcaixamovimento = CInt(pidCaixaMovimento)
            lcaixa.codcontabil = pIdContabil
            lcaixa.datamovimento = lcaixa.datamovimento
            lcaixa.valor = pValorPago

            ' Document type 5 is the same type gravaConta gives the receivable.
            lcaixa.tipodoc = "5"
            lcaixa.numerodoc = pIdVale
            lcaixa.idorcamento = 0
            lcaixa.idcc = lcaixa.idcc
            lcaixa.idos = 0
            lcaixa.historico = "VALE Nº " & pIdVale.ToString.Trim & " " & pProfissional.Trim

            ' The operation is "D" in both the update and the insert branch.
            lcaixa.operacao = "D"

            ' The species code is the first two characters of the description, for example
            ' "CHEQUE" gives "CH".
            lcaixa.especie = Mid(cboespecie.Text, 1, 2)
            ' lblIdespecie must hold a number here; it is set when a species is chosen or when a
            ' record is loaded.
            lcaixa.idformaefetivapg = CInt(lblIdespecie.Text)

            lcaixa.numcheque = txtnumcheque.Text

            If IsNumeric(lblidbanco.Text) Then
                lcaixa.codbanco = CInt(lblidbanco.Text)
            End If

            Try
                lcaixa.Editar()
            Catch ex As Exception
                MsgBox("Erro ao gravar movimento do caixa" + vbCr + ex.Message + vbCr + "Registre esse movimento manualmente.", MsgBoxStyle.Critical, "Atualiza movimento do caixa")
                lcaixa = Nothing
                Return 0
            End Try

        Else

            lcaixa.codcontabil = pIdContabil
            ' A new movement is dated with the vale's date, not today.
            lcaixa.datamovimento = CDate(mskdata.Text)
            lcaixa.valor = pValorPago

            lcaixa.tipodoc = "5"
            lcaixa.numerodoc = pIdVale
            lcaixa.idorcamento = 0
            lcaixa.idos = 0
            lcaixa.historico = "VALE Nº " & pIdVale.ToString.Trim & " " & pProfissional.Trim

            lcaixa.operacao = "D"

            lcaixa.especie = Mid(cboespecie.Text, 1, 2)
            lcaixa.idformaefetivapg = CInt(lblIdespecie.Text)

            lcaixa.numcheque = txtnumcheque.Text

            If IsNumeric(lblidbanco.Text) Then
                lcaixa.codbanco = CInt(lblidbanco.Text)
            End If

            Try
                lcaixa.Gravar()
                ' The new movement id is derived as in the vale insert: next code minus one, with
                ' 0 raised to 1.
                Dim vl As Integer = lcaixa.BuscarCod - 1
                If vl = 0 Then
                    vl = 1
                End If
                l = vl

            Catch ex As Exception

                MsgBox("Erro ao gravar movimento do caixa" + vbCr + ex.Message + vbCr + "Registre esse movimento manualmente.", MsgBoxStyle.Critical, "Atualiza movimento do caixa")
                lcaixa = Nothing
                Return 0
            End Try
        End If


        lcaixa = Nothing

        Return l

    End Function

    ''' <summary>
    ''' Returns the id of the client record "&lt;user name&gt; (USO INTERNO)" that stands for the
    ''' professional in receivables, creating it from the user's phone, address and the company city
    ''' and state when exactly one match is not found. Returns 0 when creation fails.
    ''' </summary>
    Private Function buscaIdCliente(pIdProfissional As Integer, pInterno As Boolean) As Integer

        ''pinterno é true para uso interno referente ao profissional
        Dim l As Integer = 0

        Dim lcl As clnUsuario = New clnUsuario
        lcl.Buscar("codusuario", pIdProfissional)

        Dim lclc As New clnclientes


        ' Single quotes in the name are doubled because the name is embedded between quotes in the
        ' search value.
        lclc.procurar("nomerazao", "=", "'" & Replace(lcl.nome, "'", "''") & " (USO INTERNO)'")

        ' Exactly one match is reused; no match or several matches lead to a new client.
        If lclc.NumRegistros = 1 Then
            l = lclc.codcliente
        Else
            lclc.nomerazao = lcl.nome & " (USO INTERNO)"

            lclc.telefonecelular = lcl.telefone
            lclc.ufc = vUf
            lclc.cidadec = vCidade

            lclc.logradouroc = lcl.endereco

            lclc.cpf = ""
            lclc.cnpj = ""
            lclc.naturezajuridica = "2"  '' ou pessoa fisica em aberto
            Try
                lclc.gravar()
                ' The new client id is derived as next code minus one.
                l = lclc.buscarcod - 1
            Catch ex As Exception
                Return l

            End Try

        End If

        Return l

    End Function

    ''' <summary>
    ''' Creates, edits or deletes the receivable that mirrors the vale and returns next receivable
    ''' code minus one, or 0 on any failure. It requires a known species and, for reversal, a
    ''' numeric cash movement id. It also needs a client id from buscaIdCliente.
    ''' </summary>
    Private Function gravaConta(pValor As Decimal, pEstorno As Boolean) As Integer
        Dim vidcodigo As Integer
        If IsNumeric(lblIdespecie.Text) = False Then Return 0

        vidcodigo = 0
        Dim lclfp As New clnFormaefetivapg

        lclfp.idformaefetivapg = CInt(lblIdespecie.Text)
        lclfp.buscar()

        If lclfp.NumRegistros = 0 Then
            MsgBox("Forma de pagamento não cadastrado", MsgBoxStyle.Information, Me.Text)
            lclfp = Nothing
            Return 0
        End If

        '' Pode não ter id do movimentocaxa(ambiente de teste) e aí o usuário selecionou manualmente e quer lancar nos gastos
        If pEstorno And IsNumeric(lblidcaixamovimento.Text) = False Then
            MsgBox("Selecione um movimento para excluir/estornar", MsgBoxStyle.Information, Me.Text)
            lclfp = Nothing
            Return 0

        End If

        ''PRECISA SER CADASTRADO NO CLIENTE( para fins de controle de contas a receber)
        Dim vIdCliente As Integer = buscaIdCliente(lblidprofissional.Text, True)

        If vIdCliente = 0 Then
            MsgBox("Não foi possível registrar o vale no contas a receber. Entre " & _
                   "no cadastro de profissionais e informe o CPF do mesmo", MsgBoxStyle.Exclamation, Me.Text)
            Return 0
        End If

        Dim vDias As Integer = 30

        Dim lcl As New clnContacorrente
        lcl.idpessoa = vIdCliente

        lcl.datalancamento = Date.Today

        ' The first 8 characters of the time of day give hh:mm:ss, for example 14:05:09.1234567
        ' gives "14:05:09".
        lcl.horalancamento = Mid(Date.Now.TimeOfDay.ToString, 1, 8)
        lcl.valor = pValor

        lcl.tipo = "R"  ' receber

        lcl.tipodoc = 5 'DOC vale
        ' The vale number is zero-padded to 4 digits, for example 7 gives "0007"; longer numbers
        ' are unchanged.
        lcl.numerodoc = txtCodigo.Text.PadLeft(4, "0")
        lcl.datadoc = mskdata.Text
        ' The history text is limited to 100 characters.
        lcl.historico = Mid("REF. VALE/ADIANTAMENTO Nº" & txtCodigo.Text.PadLeft(4, "0") & " " & cboidprofissional.Text.Trim, 1, 100)
        ' Due 30 days from today, not from the vale's date.
        lcl.vencimento = Date.Today.AddDays(vDias)

        lcl.descontoperc = 0

        lcl.multaperc = vMultaPadrao
        lcl.jurosperc = vJurosPadrao
        lcl.atualizacao = 0
        lcl.juros = 0
        lcl.multa = 0
        lcl.valorpago = 0

        ' The reference is the current month and year, for example March gives "03/" followed by
        ' the year.
        lcl.referencia = Month(Date.Today).ToString.PadLeft(2, "0") & "/" & Year(Date.Today).ToString
        lcl.nossonumero = ""

        lcl.banco = cboNumBanco.Text


        lcl.parcela = 0 ''Parcela única. Poderia ser parcelado...mas não acredito.

        lcl.desconto = 0

        If IsNumeric(lblidbanco.Text) Then lcl.codbanco = CInt(lblidbanco.Text)
        lcl.formacobranca = 0
        lcl.especie = Mid(cboespecie.Text, 1, 2)

        lcl.numcheque = txtnumcheque.Text

        lcl.codcontabil = vcodcontabilvales
        lcl.somar = 1
        Try
            ' Editing is chosen only outside reversal when the vale already has a receivable id;
            ' otherwise a new receivable is written, or the existing one is deleted on reversal.
            If pEstorno = False And Val(lblidcc.Text) > 0 Then
                ' An altered vale updates the receivable it already has.
                lcl.idcc = CInt(lblidcc.Text)
                lcl.Editar()
            ElseIf pEstorno = False Then
                lcl.Gravar()

            Else
                ''deletes the vale's account receivable
                lcl.idcc = CInt(lblidcc.Text)
                lcl.Excluir()
            End If

            ' The same next-code-minus-one value is returned in all three cases. cmdAlterar stores
            ' it only when the vale had no receivable, and cmdExcluir ignores it.
            vidcodigo = lcl.BuscarCod - 1
        Catch ex As Exception
            MsgBox("Ocorreu erro tentando atualizar contas a receber: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Return 0
        End Try

        Return vidcodigo
    End Function

    Private Sub btnDescontar_Click(sender As Object, e As EventArgs) Handles btnDescontar.Click
        'INFORMA DADOS DA COMPENSAO DO VALE AS PARCELAS DE CONTAS A RECEBER
        If vcodcontabilcompensacaovale = 0 Then
            MsgBox("Não existe um código contábil associado ao Desconto/Compensação de vales" & vbCr & _
                   "Cadastre um código contábil e depois o associe na tela de parâmetros do sistema", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' The settlement form is pre-filled with today's date and this vale's full value.
        frmValesAcerto.mskdatapgamento.Text = Date.Today
        frmValesAcerto.mskvalorpago.Text = FormatNumber(mskvalor.Text, 2)

        frmValesAcerto.Owner = Me
        frmValesAcerto.ShowDialog()
        ' Reloads the vale after the settlement dialog closes, so changes made there (such as
        ' status) appear on this form.
        txtCodigo_LostFocus(sender, e)


    End Sub

    Private Sub cboNumBanco_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNumBanco.SelectedIndexChanged
        ' Clearing the bank combo also clears the bank id, so the cheque validation reports the
        ' bank as missing.
        If Trim(cboNumBanco.Text) = "" Then
            lblidbanco.Text = ""
            Exit Sub
        End If
        ' An unregistered bank number clears both the combo text and the id.
        If BuscaCodigoLabel(lblidbanco, "tbbancos", "numbanco", cboNumBanco.Text, "codbanco") = False Then
            MsgBox("Banco não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboNumBanco.Text = ""
            lblidbanco.Text = ""
        Else

        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
    End Sub
End Class
