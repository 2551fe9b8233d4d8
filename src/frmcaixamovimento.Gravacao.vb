' Drives the write buttons and field handlers of the cash-movement form. Insert, edit and delete
' each check the permission first and then checacaixa. Insert and edit also gather messages from
' critica, and any non-empty text stops the save. On success the control values are copied into a
' clnCaixamovimento, then Gravar, Editar or Excluir runs and gravaLog records the action.
' Afterwards GroupBox1 is cleared, the movement grid and summary are reloaded, GroupBox2 is
' released and focus returns to txtCodigo. Edit and delete also rewrite the adiantamento of the OS
' whose id sits in lblidosadiantamento. The form variables vNovoRegistro, vdadosoriginais and
' vdadosatuais are shared across these handlers.
Imports MileRo.modMileRo
Imports Npgsql
Partial Public Class frmcaixamovimento
    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not modMileRo.PodeIncluir(Me.Name) Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", vbExclamation, Me.Text)
            Exit Sub
        End If
        Dim tCritica As New System.Text.StringBuilder
        tCritica.Append("")
        ' An empty code stops the insert and leaves "99999" in the code box. The insert itself
        ' never copies txtCodigo into the record, so this box only gates the button.
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o Código", MsgBoxStyle.Critical, "Erro")
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled = True Then
                txtCodigo.Focus()
            End If
            Exit Sub
        End If
        ' A missing history is appended rather than shown at once, so it reaches the user in the
        ' same message box as critica's findings.
        If txthistorico.Text = "" Then
            tCritica.Append("Informe o histório do movimento")
            tCritica.Append(vbCr)
        End If


        ' checacaixa runs before validation. When it returns False the insert ends here without
        ' any message from this method.
        If Not (checacaixa()) Then Exit Sub

        tCritica.Append(critica())

        ' All collected messages block the save together. For example, a value of "0" plus an
        ' empty history shows two vbCr-separated lines in one box.
        If tCritica.ToString <> "" Then
            MsgBox(tCritica.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim oJ As New clnCaixamovimento
        oJ.datamovimento = CDate(dtpdatamovimento.Text.Trim)
        ' Only the first character of the combo text is stored. A tipo text starting with "E" is
        ' saved as "E", and the same applies to operacao below.
        oJ.tipodoc = Mid(cbotipodoc.Text.Trim, 1, 1)
        oJ.numerodoc = txtnumerodoc.Text.Trim
        oJ.historico = txthistorico.Text.Trim
        oJ.valor = CDec(mskvalor.Text.Trim)
        oJ.operacao = Mid(cbooperacao.Text.Trim, 1, 1)
        ' critica already rejected a non-numeric lblcodcontabil, so this CInt receives digits.
        oJ.codcontabil = CInt(lblcodcontabil.Text.Trim)
        oJ.estornado = chkestornado.Checked
        oJ.motivoestorno = txtmotivoestorno.Text.Trim
        ' An insert always stores idcc as 0; only the edit path reads txtIdcc.
        oJ.idcc = 0
        ' A blank box leaves idos unassigned. critica may already have rewritten an unknown id to
        ' "0", and in that case 0 is stored.
        If mskidos.Text.Trim <> "" Then
            oJ.idos = CInt(mskidos.Text.Trim)
        End If
        If mskidorcamento.Text.Trim <> "" Then
            oJ.idorcamento = CInt(mskidorcamento.Text.Trim)
        End If
        Dim tEspecie As String
        ' The first two characters of the especie text pick the branch. "CH" also copies the bank,
        ' due date, cheque number and payee, "DI" keeps its code, and any other text is stored as
        ' "OU".
        tEspecie = Mid(cboespecie.Text.Trim, 1, 2)
        If tEspecie = "CH" Then
            oJ.codbanco = CInt(cboNumBanco.Text.Trim)
            ' The cheque due date is optional. Text that is not a date leaves venctoch unset and
            ' does not block the save.
            If IsDate(mskvenctoch.Text.Trim) Then
                oJ.venctoch = CDate(mskvenctoch.Text.Trim)
            End If
            oJ.numcheque = txtnumcheque.Text.Trim
            oJ.favorecido = txtfavorecido.Text.Trim
        ElseIf tEspecie = "DI" Then
            tEspecie = Mid(cboespecie.Text.Trim, 1, 2)
        Else
            tEspecie = "OU"
        End If
        oJ.especie = tEspecie
        ' lblIdformaefetivapg is filled by cboespecie_LostFocus through BuscaDescricao. critica
        ' required it to be numeric before this point.
        oJ.idformaefetivapg = CInt(lblIdformaefetivapg.Text)
        Try
            oJ.Gravar()
            Dim tCod As Integer
            ' The logged id is one less than what BuscarCod returns. If BuscarCod yields 42, the
            ' log entry records 41.
            tCod = oJ.BuscarCod - 1
            modMileRo.gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", tCod, vdadosoriginais, vdadosatuais, "tbcaixamovimento")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " + ex.Message)
            LimparForm(GroupBox1)
            Exit Sub
        End Try
        MsgBox("Movimento do caixa cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")
        ' Resetting vNovoRegistro lets dtpdatamovimento_LostFocus reload the grids again on later
        ' date changes.
        vNovoRegistro = False
        LimparForm(GroupBox1)
        AtualizaGridMovimento()
        carregaGridResumo()
        Liberar(GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub
    ''' <summary>
    ''' Returns True only when exactly one row matches the id and that row has a positive idos,
    ''' idchamado or idorcamento. Zero or several matches give False.
    ''' </summary>
    Private Function checaMovimentoAutomatico(pidcaixamovimento As Integer) As Boolean
        Dim ret As Boolean = False
        Dim c As New clnCaixamovimento
        c.Buscar("idcaixamovimento", pidcaixamovimento)

        If c.NumRegistros = 1 Then
            If c.idos > 0 Or c.idchamado > 0 Or c.idorcamento > 0 Then
                ret = True
            End If
        End If

        c = Nothing
        Return ret

    End Function
    ''' <summary>
    ''' Returns every validation message joined by vbCr, and an empty string means the form passed.
    ''' As side effects it can rewrite mskidos and mskidorcamento to "0".
    ''' </summary>
    Private Function critica() As String
        Dim ret As String = ""
        Dim strCritica As New System.Text.StringBuilder
        strCritica.Append("")

        ' Non-numeric text, zero and negative values all produce the same message. For example,
        ' "abc", "0" and "-5" are each rejected once.
        If Not IsNumeric(mskvalor.Text) Then
            strCritica.Append("Informe um valor válido" & vbCr)
        Else
            If CDec(mskvalor.Text) <= 0 Then
                strCritica.Append("Informe um valor válido" & vbCr)
            End If
        End If
        If Not IsDate(dtpdatamovimento.Text) Then
            strCritica.Append("Informe uma data de movimento válida" & vbCr)
        End If

        ' The especie needs both non-empty combo text and a numeric forma id. The bank and cheque
        ' number are demanded only when that id equals vCodCodFormaPgCheque.
        If cboespecie.Text.Trim = "" Or Not IsNumeric(lblIdformaefetivapg.Text) Then
            strCritica.Append("A espécie é obrigatória" & vbCr)
        Else
            If CInt(lblIdformaefetivapg.Text) = modMileRo.vCodCodFormaPgCheque Then
                If Not IsNumeric(cboNumBanco.Text.Trim) Then
                    strCritica.Append("Informe o número do banco" & vbCr)
                End If

                If txtnumcheque.Text.Trim = "" Then
                    strCritica.Append("O número do cheque é obrigatório neste caso" & vbCr)
                End If
            End If
        End If
        If cbotipodoc.Text.Trim = "" Then
            strCritica.Append("O tipo de documento é obrigatório" & vbCr)
        End If
        If cbooperacao.Text.Trim = "" Then
            strCritica.Append("O tipo de operação é obrigatório" & vbCr)
        End If
        If Not IsNumeric(lblcodcontabil.Text) Then
            strCritica.Append("O código contábil é obrigatório" & vbCr)
        End If
        ' A motivo is required only when the movement is flagged as reversed.
        If chkestornado.Checked Then
            If txtmotivoestorno.Text.Trim = "" Then
                strCritica.Append("O motivo do estono é obrigatório neste caso" & vbCr)
            End If
        End If


        ' An OS id that is not found is silently replaced with "0" instead of being reported. This
        ' differs from mskidos_LostFocus, which blanks the box and warns.
        If IsNumeric(mskidos.Text) Then
            Dim oV As New clnOs
            oV.Buscar("idos", mskidos.Text)
            If oV.NumRegistros = 0 Then
                mskidos.Text = "0"
            Else

            End If
        End If

        ' "0" skips the lookup. An unknown id becomes "0" with no message, while a found sale goes
        ' on to the date and type checks below.
        If IsNumeric(mskidorcamento.Text) And Not mskidorcamento.Text = "0" Then
            Dim oV As New clnOrcamentos
            oV.Buscar("idorcamento", mskidorcamento.Text)
            If oV.NumRegistros = 0 Then
                mskidorcamento.Text = "0"
            Else
                If IsNumeric(mskidorcamento.Text) Then
                    oV.Buscar("idorcamento", mskidorcamento.Text)
                    If oV.NumRegistros = 0 Then
                        strCritica.Append("Não existe uma venda de produtos com o nº de venda informado")
                        strCritica.Append(vbCr)
                    Else
                        ' The sale's dataorcamento must equal the movement date exactly, otherwise
                        ' a message naming the movement date is added.
                        If oV.dataorcamento <> CDate(dtpdatamovimento.Text) Then
                            strCritica.Append("A venda em questão foi realizada em outra data " & dtpdatamovimento.Text)
                            strCritica.Append(vbCr)
                        End If
                        ' Only a tipooperacao of 2 is accepted. Any other value is reported as an
                        ' orçamento not yet converted to a sale.
                        If oV.tipooperacao <> 2 Then
                            strCritica.Append("O nº informado no campo nº Venda é relativo a um orçamento que não foi convertido em venda ainda. Trata-se apenas de um orçamento.")
                            strCritica.Append(vbCr)

                        End If
                    End If

                Else
                    mskidorcamento.Text = ""
                End If
            End If
        End If

        ret = strCritica.ToString
        Return ret
    End Function

    Private Sub cmdAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlterar.Click
        If Not modMileRo.PodeAlterar(Me.Name) Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", vbExclamation, Me.Text)
            Exit Sub
        End If

        Dim tCritica As New System.Text.StringBuilder
        tCritica.Append("")
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Codigo a pesquisar", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim oJ As New clnCaixamovimento

        ' Unlike the insert path, a False from checacaixa here also runs the cancel routine, which
        ' clears the form and the movement grid.
        If Not (checacaixa()) Then
            cmdCancelar_Click(sender, e)
            Exit Sub
        End If

        tCritica.Append(critica())

        If tCritica.ToString <> "" Then
            MsgBox(tCritica.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        '''apenas atualiza a parte de valores e detalhes, nao existe alteracao do campo idcaixamovimento
        oJ.idcaixamovimento = CInt(txtCodigo.Text)
        oJ.datamovimento = CDate(dtpdatamovimento.Text.Trim)
        oJ.tipodoc = Mid(cbotipodoc.Text.Trim, 1, 1)
        oJ.numerodoc = txtnumerodoc.Text.Trim
        oJ.historico = txthistorico.Text.Trim
        oJ.valor = CDec(mskvalor.Text.Trim)
        oJ.operacao = Mid(cbooperacao.Text.Trim, 1, 1)
        oJ.codcontabil = CInt(lblcodcontabil.Text.Trim)
        oJ.estornado = chkestornado.Checked
        oJ.motivoestorno = txtmotivoestorno.Text.Trim
        If mskidos.Text.Trim <> "" Then
            oJ.idos = CInt(mskidos.Text.Trim)
        End If
        If mskidorcamento.Text.Trim <> "" Then
            oJ.idorcamento = CInt(mskidorcamento.Text.Trim)
        End If
        Dim tEspecie As String
        tEspecie = Mid(cboespecie.Text.Trim, 1, 2)
        If tEspecie = "CH" Then
            tEspecie = Mid(cboespecie.Text.Trim, 1, 2)
        ElseIf tEspecie = "DI" Then
            tEspecie = Mid(cboespecie.Text.Trim, 1, 2)
        Else
            tEspecie = "OU"
        End If
        ' Bank, due date, cheque number and payee are copied whenever they parse, whatever the
        ' especie, which differs from the insert path.
        If IsNumeric(cboNumBanco.Text) Then
            oJ.codbanco = CInt(cboNumBanco.Text.Trim)
        End If

        If IsDate(mskvenctoch.Text.Trim) Then
            oJ.venctoch = CDate(mskvenctoch.Text.Trim)
        End If
        oJ.numcheque = txtnumcheque.Text.Trim
        oJ.favorecido = txtfavorecido.Text.Trim
        oJ.idformaefetivapg = CInt(lblIdformaefetivapg.Text)

        ' A non-numeric adiantamento label leaves idosadiantamento unset. A non-numeric txtIdcc
        ' saves idcc as 0.
        If IsNumeric(lblidosadiantamento.Text) Then
            oJ.idosadiantamento = CInt(lblidosadiantamento.Text)
        End If
        If IsNumeric(txtIdcc.Text) Then
            oJ.idcc = CInt(txtIdcc.Text)
        Else
            oJ.idcc = 0
        End If
        Try
            oJ.Editar()
            ' vdadosatuais is captured from GroupBox1 only after Editar succeeds, then logged
            ' against vdadosoriginais as the before/after pair.
            vdadosatuais = modMileRo.dadosatuais(GroupBox1)
            modMileRo.gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbcaixamovimento")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " + ex.Message)
            LimparForm(GroupBox1)
            Exit Sub
        End Try

        ' With a positive OS id, that OS's adiantamento is overwritten with the edited value. A
        ' failure here only shows a message, and the movement edit stays saved.
        If IsNumeric(lblidosadiantamento.Text) Then
            If CInt(lblidosadiantamento.Text) > 0 Then
                Try
                    Dim oOs As New clnOs
                    oOs.idos = CInt(lblidosadiantamento.Text)
                    oOs.adiantamento = CDec(mskvalor.Text)
                    oOs.EditarAdiantamento()
                    modMileRo.gravaLog(vUsuario, vOperador, "frmOrdemServico", "Ordem de Serviço", OpLogAcao.outro, "Alteração/edição do adiantamento da OS do caixa diário", CInt(lblidosadiantamento.Text), vdadosoriginais, vdadosatuais, "tbprodutos")
                Catch ex As Exception
                    MsgBox("Ocorreu um erro ao tentar atualizar o valor do adiantamento na OS: " + lblidosadiantamento.Text + vbCr + "Erro: " + ex.Message)
                End Try
            End If
        End If


        MsgBox("Movimento do caixa alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
        vNovoRegistro = False
        LimparForm(GroupBox1)
        AtualizaGridMovimento()
        carregaGridResumo()
        Liberar(GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub
    ''' <summary>
    ''' Delete runs no critica. It needs a code, a passing checacaixa and an explicit Yes.
    ''' </summary>
    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not modMileRo.PodeExcluir(Me.Name) Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", vbExclamation, Me.Text)
            Exit Sub
        End If
        Dim oJ As New clnCaixamovimento
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Codigo", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        If Not (checacaixa()) Then
            cmdCancelar_Click(sender, e)
            Exit Sub
        End If


        oJ.idcaixamovimento = CInt(txtCodigo.Text)
        Dim ret As Integer
        ' The MsgBox result is compared with vbYes, so any other answer cancels the delete.
        ret = MsgBox("Deseja excluir o movimeno: " & vbCr & oJ.idcaixamovimento & " ?", vbQuestion + vbYesNo, "Atenção")
        If ret = vbYes Then
            oJ.Excluir()
            modMileRo.gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbcaixamovimento")
            MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
        End If

        ' The linked OS's adiantamento is zeroed only after a confirmed delete. The log text
        ' carries the amount still shown in mskvalor.
        If ret = vbYes AndAlso IsNumeric(lblidosadiantamento.Text) Then
            If CInt(lblidosadiantamento.Text) > 0 Then
                Try
                    Dim oOs As New clnOs
                    oOs.idos = CInt(lblidosadiantamento.Text)
                    oOs.adiantamento = 0
                    oOs.EditarAdiantamento()
                    modMileRo.gravaLog(vUsuario, vOperador, "frmOrdemServico", "Ordem de Serviço", OpLogAcao.outro, "Remoção do adiantamento da OS do caixa diário no valor de R$ " & mskvalor.Text, CInt(lblidosadiantamento.Text), vdadosoriginais, vdadosatuais, "tbprodutos")
                Catch ex As Exception
                    MsgBox("Ocorreu um erro ao tentar atualizar o valor do adiantamento na OS: " + lblidosadiantamento.Text + vbCr + "Erro: " + ex.Message)
                End Try
            End If
        End If
        ' Clearing and reloading happen whether or not the delete was confirmed.
        LimparForm(GroupBox1)
        AtualizaGridMovimento()
        Liberar(GroupBox2)
        carregaGridResumo()
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Resets the form to its idle state; the write handlers also call this when checacaixa
        ' fails.
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        txtCodigo.Enabled = True
        txtCodigo.Text = ""
        dtpdatamovimento.Enabled = True
        ' The picker is switched to a blank custom format and then back to Short.
        ' dtpdatamovimento_ValueChanged also forces Short when the user picks a date.
        dtpdatamovimento.Format = DateTimePickerFormat.Custom
        dtpdatamovimento.CustomFormat = " "
        dtpdatamovimento.Format = DateTimePickerFormat.Short
        vNovoRegistro = False
        ' The movement grid rows are removed directly, so it stays empty until
        ' AtualizaGridMovimento runs again.
        dtvMovimentoCaixa.Rows.Clear()
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub
    ''' <summary>
    ''' Cancels first, which empties txtCodigo, then shows FrmConsulta as a child of
    ''' MDIMenuPrinMileRo carrying this form's Tag.
    ''' </summary>
    Private Sub cmdPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        FrmConsulta.MdiParent = MDIMenuPrinMileRo
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.Show()
        ' The load and grid refresh run only if txtCodigo holds a number once Show returns.
        If IsNumeric(txtCodigo.Text) Then
            txtCodigo_LostFocus(sender, e)
            AtualizaGridMovimento()
            carregaGridResumo()
        End If

    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub dtpdatamovimento_GotFocus(sender As Object, e As EventArgs) Handles dtpdatamovimento.GotFocus

    End Sub

    Private Sub dtpdatamovimento_LocationChanged(sender As Object, e As EventArgs) Handles dtpdatamovimento.LocationChanged

    End Sub

    ''' <summary>
    ''' Leaving the date reloads the grid and summary only when no new record is being entered.
    ''' </summary>
    Private Sub dtpdatamovimento_LostFocus(sender As Object, e As EventArgs) Handles dtpdatamovimento.LostFocus
        If Not vNovoRegistro Then
            AtualizaGridMovimento()
            carregaGridResumo()
        End If

    End Sub

    ''' <summary>
    ''' Each field follows the same pattern: GotFocus paints vCorDestaqueCampo and LostFocus
    ''' restores vCorPadraoCampo.
    ''' </summary>
    Private Sub cbotipodoc_GotFocus(sender As Object, e As EventArgs) Handles cbotipodoc.GotFocus
        cbotipodoc.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbotipodoc_LostFocus(sender As Object, e As EventArgs) Handles cbotipodoc.LostFocus
        cbotipodoc.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnumerodoc_GotFocus(sender As Object, e As EventArgs) Handles txtnumerodoc.GotFocus
        txtnumerodoc.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumerodoc_LostFocus(sender As Object, e As EventArgs) Handles txtnumerodoc.LostFocus
        txtnumerodoc.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txthistorico_GotFocus(sender As Object, e As EventArgs) Handles txthistorico.GotFocus
        txthistorico.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txthistorico_LostFocus(sender As Object, e As EventArgs) Handles txthistorico.LostFocus
        txthistorico.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskvalor_GotFocus(sender As Object, e As EventArgs) Handles mskvalor.GotFocus
        ' apagaValorZero runs before SelectAll, so the selection covers whatever text it leaves
        ' behind.
        modMileRo.apagaValorZero(mskvalor)
        mskvalor.SelectAll()
        mskvalor.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbooperacao_GotFocus(sender As Object, e As EventArgs) Handles cbooperacao.GotFocus
        cbooperacao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbooperacao_LostFocus(sender As Object, e As EventArgs) Handles cbooperacao.LostFocus
        cbooperacao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtmotivoestorno_GotFocus(sender As Object, e As EventArgs) Handles txtmotivoestorno.GotFocus
        txtmotivoestorno.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtmotivoestorno_LostFocus(sender As Object, e As EventArgs) Handles txtmotivoestorno.LostFocus
        txtmotivoestorno.BackColor = vCorPadraoCampo
    End Sub


    Private Sub mskidos_GotFocus(sender As Object, e As EventArgs) Handles mskidos.GotFocus
        mskidos.SelectAll()
        mskidos.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>
    ''' Lookup happens only for non-blank numeric text. An unknown OS id warns and blanks the box,
    ''' while critica would instead set "0".
    ''' </summary>
    Private Sub mskidos_LostFocus(sender As Object, e As EventArgs) Handles mskidos.LostFocus
        mskidos.BackColor = vCorPadraoCampo
        If Not IsNumeric(mskidos.Text) Or mskidos.Text.Trim = "" Then Exit Sub

        Dim c As New clnOs
        c.Buscar("idos", mskidos.Text)

        If c.NumRegistros = 0 Then
            MsgBox("Ordem de serviço não cadastrada", MsgBoxStyle.Information, Me.Text)
            mskidos.Text = ""
        Else

        End If

    End Sub

    Private Sub mskidorcamento_GotFocus(sender As Object, e As EventArgs) Handles mskidorcamento.GotFocus
        mskidorcamento.SelectAll()
        mskidorcamento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskidorcamento_LostFocus(sender As Object, e As EventArgs) Handles mskidorcamento.LostFocus
        mskidorcamento.BackColor = vCorPadraoCampo
        ' "0" is treated like a blank and skips the lookup, matching critica's rule.
        If Not IsNumeric(mskidorcamento.Text) Or mskidorcamento.Text.Trim = "" Or
            mskidorcamento.Text.Trim = "0" Then Exit Sub

        Dim c As New clnOrcamentos
        c.Buscar("idorcamento", mskidorcamento.Text)

        If c.NumRegistros = 0 Then
            MsgBox("Venda/Orçamento não cadastrado", MsgBoxStyle.Information, Me.Text)
            mskidorcamento.Text = ""
        Else

        End If
    End Sub

    Private Sub cboespecie_GotFocus(sender As Object, e As EventArgs) Handles cboespecie.GotFocus
        cboespecie.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboespecie_LostFocus(sender As Object, e As EventArgs) Handles cboespecie.LostFocus
        cboespecie.BackColor = vCorPadraoCampo
        ' Resolves the typed especie against tbformaefetivapg by descricao and writes the
        ' idformaefetivapg into the label that critica and the save both read.
        BuscaDescricao(lblIdformaefetivapg, "tbformaefetivapg", "descricao", cboespecie.Text, "idformaefetivapg")
    End Sub

    ''' <summary>
    ''' This handler and the next carry no Handles clause, so nothing in this file wires them to the
    ''' bank combo's events.
    ''' </summary>
    Private Sub cboNumBanco_GotFocus(sender As Object, e As EventArgs)
        cboNumBanco.SelectAll()
        cboNumBanco.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboNumBanco_LostFocus(sender As Object, e As EventArgs)
        cboNumBanco.BackColor = vCorPadraoCampo
        If Not IsNumeric(cboNumBanco.Text) Or cboNumBanco.Text.Trim = "" Then Exit Sub

        Dim c As New clnbancos
        c.numbanco = cboNumBanco.Text
        c.buscarnum()

        ' A bank number counts as unknown when buscarnum leaves the description blank. The box is
        ' then cleared after a warning.
        If c.descricao.Trim = "" Then
            MsgBox("Número de banco não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboNumBanco.Text = ""
        Else

        End If
    End Sub

    Private Sub mskvenctoch_GotFocus(sender As Object, e As EventArgs) Handles mskvenctoch.GotFocus
        mskvenctoch.SelectAll()
        mskvenctoch.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskvenctoch_LostFocus(sender As Object, e As EventArgs) Handles mskvenctoch.LostFocus
        mskvenctoch.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnumcheque_GotFocus(sender As Object, e As EventArgs) Handles txtnumcheque.GotFocus
        txtnumcheque.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumcheque_LostFocus(sender As Object, e As EventArgs) Handles txtnumcheque.LostFocus
        txtnumcheque.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtfavorecido_GotFocus(sender As Object, e As EventArgs) Handles txtfavorecido.GotFocus
        txtfavorecido.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtfavorecido_LostFocus(sender As Object, e As EventArgs) Handles txtfavorecido.LostFocus
        txtfavorecido.BackColor = vCorPadraoCampo
    End Sub


    ''' <summary>
    ''' Restores the Short format so a newly picked date shows after cancel's blank-format reset.
    ''' </summary>
    Private Sub dtpdatamovimento_ValueChanged(sender As Object, e As EventArgs) Handles dtpdatamovimento.ValueChanged
        dtpdatamovimento.Format = DateTimePickerFormat.Short
    End Sub
End Class
