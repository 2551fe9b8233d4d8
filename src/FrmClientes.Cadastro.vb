Imports System.Text

Partial Public Class FrmClientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only for the duration of cmdAdd_Click's call to txtCodCliente_LostFocus. It
    ''' forces the new-record branch even when the placeholder code exists in the table.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    Private Sub FrmClientes_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The Tag holds the table name. It is lowercased for every gravaLog call and passed to
        ' FrmConsulta by cmdPesquisar_Click.
        Me.Tag = "TBCLIENTES"
        ConfigForm(Me)
        ' These lookup combos show descriptions only. The matching codes live in hidden labels
        ' (lblCodRamoAtuacao and similar) that the load and save paths read and write.
        EncheCombo(cboCodRamoAtuacao, "tbramoatuacao", "descricao", 0, 1)
        EncheCombo(cboCodcondicoespgto, "tbcondicoespgto", "descricao", 0, 1)
        EncheCombo(cboidtipodocumento, "tbtipodocumento", "descricao", 0, 1)
        EncheComboCondicao(cboCodTransportadoraPref, "tbfornecedores", "nomerazao", 0, 6, "transportadora", "=", True)
        MontaUf(cboUFC)
        MontaUf(cboUfF)
        MontaUf(cboUfE)
        ' Changing the index fires cboNaturezaJuridica_SelectedIndexChanged, which shows either
        ' the CPF box or the CNPJ box.
        cboNaturezaJuridica.SelectedIndex = My.Settings.NaturezaJuridicaPadrao
        ' Records that the form was opened. vdadosoriginais and vdadosatuais are passed as they
        ' stand at this point.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
    End Sub

    Private Sub FrmClientes_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The code box is disabled while a record or a new one is open, so focus returns to it
        ' only after cmdCancelar_Click has enabled it again.
        If txtCodCliente.Enabled Then txtCodCliente.Focus()
    End Sub

    Private Sub FrmClientes_ChangeUICues(sender As Object, e As UICuesEventArgs) Handles Me.ChangeUICues
    End Sub

    Private Sub FrmClientes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    End Sub

    Private Sub FrmClientes_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is swallowed and turned into Tab, so pressing Enter moves through the fields like
        ' Tab does.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' Typing into any field while no code has been entered starts a new record through
            ' cmdAdd_Click. The key is not marked handled, so it still reaches the focused
            ' control.
            If Me.ActiveControl.Name <> "txtCodCliente" Then
                If txtCodCliente.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If
        ' Character 39 is the apostrophe. It is swallowed and the caret jumps to the end, which
        ' keeps apostrophes out of typed text, just as the save strips them from some address
        ' fields.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub FrmClientes_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
    End Sub

    Private Sub FrmClientes_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            ' mouseOffset and isMouseDown are shared with MouseMove and MouseUp. Storing the
            ' negated click point lets MouseMove place the form's corner so that the grabbed point
            ' stays under the cursor.
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub FrmClientes_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then
            Dim mousePos As Point = Control.MousePosition
            ' For a click at (10, 20) with the cursor at screen (300, 400), the form moves to
            ' (290, 380).
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub FrmClientes_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            isMouseDown = False
        End If
    End Sub

    Private Sub FrmClientes_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' On a flat form the title is drawn vertically along the left edge. The origin moves to 5
        ' pixels in and 15 above the bottom, and the -90° rotation makes the text read from bottom
        ' to top.
        If vFlatForm Then
            Dim vFont As New Font("Arial", 10, FontStyle.Bold)
            e.Graphics.TranslateTransform(5, ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(Me.Text.ToUpper, vFont, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            vFont.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Loads the client whose code was typed; an unknown code puts the form in new-record mode
    ''' with "&lt;AUT&gt;".
    ''' </summary>
    Private Sub txtCodCliente_LostFocus(sender As Object, e As EventArgs) Handles txtCodCliente.LostFocus
        txtCodCliente.BackColor = vCorPadraoCampo
        ' In VB, comparing a string with Nothing matches the empty string. A blank code exits
        ' here, and so does "<AUT>", which is not numeric, so a new record is not reloaded.
        If txtCodCliente.Text.Trim = Nothing Or Not IsNumeric(txtCodCliente.Text) Then Exit Sub
        ' The code cannot be changed while a record is open. Only cmdCancelar_Click enables the
        ' box again.
        txtCodCliente.Enabled = False
        Dim objClientes As New clnclientes
        objClientes.codcliente = CInt(txtCodCliente.Text)
        objClientes.buscar()
        ' An empty nomerazao after buscar means no client has that code. The new-record branch is
        ' also taken while vNovoRegistro is True, whatever buscar found.
        If objClientes.nomerazao <> "" And Not vNovoRegistro Then
            ' The stored value begins with the digit of the option and the combo is 0-based, so
            ' "2..." selects index 1. When the index actually changes, this also toggles CPF and
            ' CNPJ.
            cboNaturezaJuridica.SelectedIndex = Val(Mid(objClientes.naturezajuridica, 1, 1)) - 1
            txtNomeRazao.Text = objClientes.nomerazao.Trim
            txtNomeFantasia.Text = objClientes.nomefantasia
            mskCPF.Text = objClientes.cpf
            mskCNPJ.Text = objClientes.cnpj
            txtInscricaoEstadual.Text = objClientes.inscricaoestadual
            txtInscricaoMunicipal.Text = objClientes.inscricaomunicipal
            msktelefonefixo.Text = objClientes.telefonegeral
            mskcelular1.Text = objClientes.telefonecelular
            txtTelefoneFax.Text = objClientes.telefonefax
            cboSexo.Text = objClientes.sexo
            ' Dates with a year of 1900 or earlier count as unset, and their boxes are left blank.
            ' The same test is used for the other dates below.
            If Year(objClientes.datanascimento) > 1900 Then mskdatanascimento.Text = objClientes.datanascimento
            mskdiamesnascimento.Text = objClientes.diamesnascimento
            txtnomemae.Text = objClientes.nomemae
            txtnomepai.Text = objClientes.nomepai
            txtchaveacessoos.Text = objClientes.chaveacessoos

            mskCEPC.Text = objClientes.cepc
            txtLogradouroC.Text = objClientes.logradouroc
            txtBairroC.Text = objClientes.bairroc
            txtNumeroC.Text = objClientes.numeroc
            txtComplementoC.Text = objClientes.complementoc
            cboUFC.Text = objClientes.ufc
            cboCidadeC.Text = objClientes.cidadec
            lblcodibge.Text = objClientes.codmunibge

            mskCepE.Text = objClientes.cepe
            txtLogradouroE.Text = objClientes.logradouroe
            txtBairroE.Text = objClientes.bairroe
            txtNumeroE.Text = objClientes.numeroe
            txtComplementoE.Text = objClientes.complementoe
            cboUfE.Text = objClientes.ufe
            cboCidadeE.Text = objClientes.cidadee

            mskCEPF.Text = objClientes.cepf
            txtLogradouroF.Text = objClientes.logradourof
            txtBairroF.Text = objClientes.bairrof
            txtNumeroF.Text = objClientes.numerof
            txtComplementoF.Text = objClientes.complementof
            cboUfF.Text = objClientes.uff
            cboCidadeF.Text = objClientes.cidadef

            txtEnderecoWeb.Text = objClientes.enderecoweb
            txtEmailGeral.Text = objClientes.emailgeral
            txtObservacao.Text = objClientes.observacoes
            msksuframa.Text = objClientes.suframa
            cbotipoatendimento.Text = objClientes.tipoatendimento
            chkenviartwitter.Checked = objClientes.enviartwitter
            chkutilizachamados.Checked = objClientes.utilizachamados

            ' status holds a 1-based digit, so "3" selects index 2. A value of 0 or blank leaves
            ' the combo as it was.
            If Val(objClientes.status) > 0 Then cboStatus.SelectedIndex = Val(objClientes.status) - 1
            txtMotivoBloqueio.Text = objClientes.motivobloqueio
            If Year(objClientes.databloqueio) > 1900 Then mskDataBloqueio.Text = objClientes.databloqueio
            If Year(objClientes.dataatucadastral) > 1900 Then mskDataAtuCadastral.Text = objClientes.dataatucadastral
            If Year(objClientes.dataanalisecr) > 1900 Then mskDataAnaliseCr.Text = objClientes.dataanalisecr
            If objClientes.codusuarioanalisecr > 0 Then txtCodUsuarioAnaliseCr.Text = objClientes.codusuarioanalisecr
            mskLimiteCredito.Text = FormatNumber(objClientes.limitecredito, 2)
            mskLimiteCreditoUsado.Text = FormatNumber(objClientes.limitecreditousado, 2)
            DataInclusao = objClientes.datainclusao
            If Year(DataInclusao) > 1900 Then lbldatainclusao.Text = FormatDateTime(DataInclusao, DateFormat.ShortDate)

            ' BuscaDescricao puts the description in the combo. The hidden label receives the code
            ' only when the lookup succeeds; otherwise it keeps its value, and cmdAlterar_Click
            ' later reads these labels with Val.
            If BuscaDescricao(cboCodRamoAtuacao, "tbramoatuacao", "codramoatuacao", objClientes.codramoatuacao, "descricao") Then lblCodRamoAtuacao.Text = objClientes.codramoatuacao
            If BuscaDescricao(cboCodTransportadoraPref, "tbfornecedores", "codfornecedor", objClientes.codtransportadorapref, "nomerazao") Then lblCodTransportadoraPref.Text = objClientes.codtransportadorapref
            If BuscaDescricao(cboCodcondicoespgto, "tbcondicoespgto", "codcondicoespgto", objClientes.codcondicoespgto, "descricao") Then lblCodcondicoespgto.Text = objClientes.codcondicoespgto
            If BuscaDescricao(cboidtipodocumento, "tbtipodocumento", "idtipodocumento", objClientes.idtipodocumento, "descricao") Then lblidtipodocumento.Text = objClientes.idtipodocumento

            ' The same "code - name" heading is copied to the labels on the other tabs.
            Dim vNome As String = txtCodCliente.Text & " - " & txtNomeRazao.Text
            lblNomeCliente.Text = vNome
            lblNomeCliente2.Text = vNome
            lblNomeCliente3.Text = vNome
            lblNomeCliente4.Text = vNome
            lblNomeCliente5.Text = vNome

            ' The grids query by the code now in txtCodCliente, so they must run after the code is
            ' set.
            AtualizaGridContatos()
            AtualizaGridReferencias()
            atualizaGridOS()
            atualizaGridChamado()
            atualizaGridFinanceiro()
            atualizaGridMensagens()

            ' ParaAlterar switches the button group to editing. vdadosoriginais captures GroupBox1
            ' as loaded, so cmdAlterar_Click can log it beside the edited values.
            ParaAlterar(GroupBox2)
            vdadosoriginais = dadosatuais(GroupBox1)
        Else
            ' New record: the fields are cleared, "<AUT>" shows that the code is assigned later,
            ' and the defaults match a fresh form, with today as the update date.
            LimparForm(GroupBox1)
            txtCodCliente.Text = "<AUT>"
            ParaGravar(GroupBox2)
            cboNaturezaJuridica.SelectedIndex = My.Settings.NaturezaJuridicaPadrao
            cboStatus.SelectedIndex = 0
            mskDataAtuCadastral.Text = Date.Today
        End If
    End Sub

    Private Sub txtCodCliente_GotFocus(sender As Object, e As EventArgs) Handles txtCodCliente.GotFocus
        txtCodCliente.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCodCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodCliente.KeyPress
    End Sub

    Private Sub txtCodCliente_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodCliente.KeyUp
        ' Escape closes the form from the code box, and navigation or editing keys are left alone.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.ShiftKey, Keys.Back, Keys.Space
                Exit Sub
        End Select
        ' Any other key outside the main and keypad digit ranges has Chr(KeyValue) removed from
        ' the text, case-insensitively. Typing "a" gives KeyValue 65, so "A" is removed and
        ' CompareMethod.Text removes "a" as well; the caret then goes to the end.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            txtCodCliente.Text = Replace(txtCodCliente.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtCodCliente.SelectionStart = Len(txtCodCliente.Text)
        End If
    End Sub

    Private Sub txtCodCliente_Layout(sender As Object, e As LayoutEventArgs) Handles txtCodCliente.Layout
    End Sub

    Private Sub txtCodCliente_TextChanged(sender As Object, e As EventArgs) Handles txtCodCliente.TextChanged
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' "99999" is only a numeric placeholder that passes the IsNumeric check in
        ' txtCodCliente_LostFocus. vNovoRegistro forces the new-record branch, which replaces it
        ' with "<AUT>".
        vNovoRegistro = True
        txtCodCliente.Text = "99999"
        txtCodCliente_LostFocus(sender, e)
        ' Reset straight away, so that later code lookups take the normal path.
        vNovoRegistro = False
        txtNomeRazao.Focus()
    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        ' Permission is checked per form through its Name before anything is validated.
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodCliente.Text) Then
            MsgBox("Informe o Código do Cliente", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        ' Every missing item is collected and shown in one message, one per line, instead of
        ' stopping at the first.
        Dim sMsgFalta As New StringBuilder
        If txtNomeRazao.Text.Trim = "" Then
            sMsgFalta.Append("Informe o nome do cliente")
            sMsgFalta.Append(vbCr)
        End If
        ' The date must pass both ValData, which is given today's date, and IsDate.
        If Not ValData(mskDataAtuCadastral.Text, Date.Today) Or Not IsDate(mskDataAtuCadastral.Text) Then
            sMsgFalta.Append("Informe uma data de atualização do cadastro válida")
            sMsgFalta.Append(vbCr)
        End If
        ' Only the visible document is validated: CPF when the CPF box is enabled, CNPJ otherwise,
        ' following the natureza combo.
        If mskCPF.Enabled Then
            If Not ValidaCPF(mskCPF.Text) Then
                sMsgFalta.Append("Informe um CPF válido")
                sMsgFalta.Append(vbCr)
            End If
        Else
            If Not ValidaCNPJ(mskCNPJ.Text) Then
                sMsgFalta.Append("Informe um CNPJ válido")
                sMsgFalta.Append(vbCr)
            End If
        End If
        ' At least one of the fixed phone and the mobile phone must hold text.
        If (Trim(msktelefonefixo.Text) & Trim(mskcelular1.Text)) = "" Then
            sMsgFalta.Append("Informe um telefone para contato")
            sMsgFalta.Append(vbCr)
        End If
        ' The status option must begin with a digit. If it does not, the status tab is also
        ' brought to the front.
        If Not IsNumeric(Mid(cboStatus.Text, 1, 1)) Then
            sMsgFalta.Append("Informe o status do cadastro de cliente")
            sMsgFalta.Append(vbCr)
            TabControl1.SelectedTab = TabPage12
        End If
        ' The builder is empty when every check passed; comparing with vbNullString matches the
        ' empty string.
        If sMsgFalta.ToString <> vbNullString Then
            MsgBox(sMsgFalta.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' Every field is copied into a fresh object, so the save writes the whole record as shown
        ' on screen.
        Dim objClientes As New clnclientes
        objClientes.codcliente = CInt(txtCodCliente.Text)
        objClientes.nomerazao = txtNomeRazao.Text
        objClientes.nomefantasia = txtNomeFantasia.Text
        ' The whole combo text is stored here; the load path reads back only its first character.
        objClientes.naturezajuridica = cboNaturezaJuridica.Text
        objClientes.cpf = mskCPF.Text
        objClientes.cnpj = mskCNPJ.Text
        objClientes.inscricaoestadual = txtInscricaoEstadual.Text
        objClientes.inscricaomunicipal = txtInscricaoMunicipal.Text
        objClientes.telefonegeral = msktelefonefixo.Text
        objClientes.telefonecelular = mskcelular1.Text
        objClientes.telefonefax = txtTelefoneFax.Text
        ' Only the first letter of sexo, tipoatendimento and status is kept, which is how the load
        ' path expects to find them.
        objClientes.sexo = Mid(cboSexo.Text, 1, 1)
        If IsDate(mskdatanascimento.Text) Then objClientes.datanascimento = mskdatanascimento.Text
        objClientes.diamesnascimento = mskdiamesnascimento.Text
        objClientes.nomemae = txtnomemae.Text
        objClientes.nomepai = txtnomepai.Text
        objClientes.chaveacessoos = txtchaveacessoos.Text

        objClientes.cepc = mskCEPC.Text
        ' Apostrophes are removed from these three fields only.
        objClientes.logradouroc = txtLogradouroC.Text.Replace("'", "")
        objClientes.bairroc = txtBairroC.Text.Replace("'", "")
        objClientes.numeroc = txtNumeroC.Text
        objClientes.complementoc = txtComplementoC.Text.Replace("'", "")
        objClientes.ufc = cboUFC.Text
        objClientes.cidadec = cboCidadeC.Text
        ' The IBGE code is taken only when the label holds a number, so a city without a code
        ' keeps the object's default.
        If IsNumeric(lblcodibge.Text) Then objClientes.codmunibge = lblcodibge.Text

        objClientes.cepe = mskCepE.Text
        objClientes.logradouroe = txtLogradouroE.Text
        objClientes.bairroe = txtBairroE.Text
        objClientes.numeroe = txtNumeroE.Text
        objClientes.complementoe = txtComplementoE.Text
        objClientes.ufe = cboUfE.Text
        objClientes.cidadee = cboCidadeE.Text

        objClientes.cepf = mskCEPF.Text
        objClientes.logradourof = txtLogradouroF.Text
        objClientes.bairrof = txtBairroF.Text
        objClientes.numerof = txtNumeroF.Text
        objClientes.complementof = txtComplementoF.Text
        objClientes.uff = cboUfF.Text
        objClientes.cidadef = cboCidadeF.Text

        ' Val of an empty label gives 0, so a combo that was never resolved to a code saves 0.
        objClientes.codramoatuacao = Val(lblCodRamoAtuacao.Text)
        objClientes.codtransportadorapref = Val(lblCodTransportadoraPref.Text)
        objClientes.codcondicoespgto = Val(lblCodcondicoespgto.Text)
        If IsNumeric(lblidtipodocumento.Text) Then objClientes.idtipodocumento = lblidtipodocumento.Text
        objClientes.enderecoweb = txtEnderecoWeb.Text
        objClientes.emailgeral = txtEmailGeral.Text
        objClientes.observacoes = txtObservacao.Text
        objClientes.suframa = msksuframa.Text
        objClientes.tipoatendimento = Mid(cbotipoatendimento.Text, 1, 1)
        objClientes.enviartwitter = chkenviartwitter.Checked
        objClientes.utilizachamados = chkutilizachamados.Checked

        objClientes.status = Mid(cboStatus.Text, 1, 1)
        objClientes.motivobloqueio = txtMotivoBloqueio.Text
        ' Dates are set only when valid, which leaves the object's defaults for blank boxes; the
        ' load path shows those defaults as blank when their year is 1900 or earlier.
        If IsDate(mskDataBloqueio.Text) Then objClientes.databloqueio = FormatDateTime(mskDataBloqueio.Text, DateFormat.ShortDate)
        If IsDate(mskDataAtuCadastral.Text) Then objClientes.dataatucadastral = FormatDateTime(mskDataAtuCadastral.Text, DateFormat.ShortDate)
        If IsDate(mskDataAnaliseCr.Text) Then objClientes.dataanalisecr = FormatDateTime(mskDataAnaliseCr.Text, DateFormat.ShortDate)
        objClientes.codusuarioanalisecr = Val(txtCodUsuarioAnaliseCr.Text)
        ' CDbl parses with the current culture, matching the way FormataNum and FormatNumber
        ' display these amounts.
        If mskLimiteCredito.Text <> "" Then objClientes.limitecredito = CDbl(mskLimiteCredito.Text)
        If mskLimiteCreditoUsado.Text <> "" Then objClientes.limitecreditousado = CDbl(mskLimiteCreditoUsado.Text)

        ' The current user is stored on every save. The inclusion date keeps the value read when
        ' the record was loaded.
        objClientes.usuarioinclusao = varCodUsuario
        objClientes.datainclusao = DataInclusao
        objClientes.dataultimaalteracao = Date.Today

        Try
            ' The snapshot and the log entry are taken only after editar succeeds, so a failed
            ' save writes no log.
            objClientes.editar()
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", txtCodCliente.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, vbOKOnly)
            Exit Sub
        End Try

        MsgBox("Cadastro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
        ' After a successful save the form returns to its empty state. On error it stays as it is
        ' so the user can correct it.
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodCliente.Text) Then
            MsgBox("Informe o Código do Cliente", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim objClientes As New clnclientes
        objClientes.codcliente = CInt(txtCodCliente.Text)
        ' The client is removed only when the user answers Yes. The log keeps the snapshots from
        ' the last load.
        If MsgBox("Deseja excluir: " & Chr(13) & txtCodCliente.Text & " " & txtNomeRazao.Text.Trim & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") = MsgBoxResult.Yes Then
            Try
                objClientes.excluir()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", txtCodCliente.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
                MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
        End If
        ' Every path, whether deleted, failed or cancelled, ends with the form reset.
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' LimparForm and Liberar restore the empty form and the default button state for
        ' GroupBox2.
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        ' With no code in the box both grids are reloaded empty.
        AtualizaGridContatos()
        AtualizaGridReferencias()
        ' Re-enables the code box, which txtCodCliente_LostFocus disabled when a record was
        ' opened.
        txtCodCliente.Enabled = True
        txtCodCliente.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        ' The form is cleared first, so whatever FrmConsulta returns is loaded into an empty form.
        cmdCancelar_Click(sender, e)
        ' The default instance of FrmConsulta is reused. Owner and Tag tell it which form and
        ' table the search belongs to.
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa Clientes"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        If Not PodeImprimir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Printing needs a loaded client. A blank code or "<AUT>" does nothing.
        If Not IsNumeric(txtCodCliente.Text) Then Exit Sub
        btnImprimir_Click(sender, e)
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Try
            Dim PreviewDlg As New PrintPreviewDialog
            ' The preview draws pages by raising PrintDocument1.PrintPage; the dialog is disposed
            ' once it closes.
            PreviewDlg.Document = PrintDocument1
            PreviewDlg.Text = Me.Text & " - " & txtNomeRazao.Text
            PreviewDlg.WindowState = FormWindowState.Maximized
            PreviewDlg.ShowDialog()
            PreviewDlg.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' One page: the client's main data, then the products listed on the products tab.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim vFont As New Font("Arial", 9)
        ' Each line moves down by the font's height on this page's Graphics, so spacing follows
        ' the printer's resolution.
        Dim vAltura As Single = vFont.GetHeight(e.Graphics)
        Dim x As Single = e.MarginBounds.Left
        Dim y As Single = e.MarginBounds.Top
        Using vFontTitulo As New Font("Arial", 12, FontStyle.Bold)
            e.Graphics.DrawString(Me.Text.ToUpper, vFontTitulo, Brushes.Black, x, y)
        End Using
        y += vAltura * 2
        ' Each entry is a caption taken from the form's own label followed by its value; the
        ' address lines carry values only.
        For Each vLinha As String In {Label69.Text & " " & txtCodCliente.Text,
                                      Label67.Text & " " & txtNomeRazao.Text,
                                      Label66.Text & " " & mskCPF.Text & " " & mskCNPJ.Text,
                                      Label64.Text & " " & msktelefonefixo.Text & "   " & Label42.Text & " " & mskcelular1.Text,
                                      Label43.Text & " " & txtEmailGeral.Text,
                                      txtLogradouroC.Text & ", " & txtNumeroC.Text & " " & txtComplementoC.Text & " - " & txtBairroC.Text,
                                      mskCEPC.Text & " " & cboCidadeC.Text & " " & cboUFC.Text}
            e.Graphics.DrawString(vLinha, vFont, Brushes.Black, x, y)
            y += vAltura
        Next
        y += vAltura
        For Each vRow As DataGridViewRow In dgv1C.Rows
            ' Rows are printed until the bottom margin is passed. HasMorePages is always False, so
            ' rows that do not fit are not printed.
            If y > e.MarginBounds.Bottom Then Exit For
            ' Cells 0, 2, 3 and 5 of each row are joined with two spaces; an empty cell adds
            ' nothing.
            e.Graphics.DrawString(vRow.Cells(0).Value & "  " & vRow.Cells(2).Value & "  " & vRow.Cells(3).Value & "  " & vRow.Cells(5).Value, vFont, Brushes.Black, x, y)
            y += vAltura
        Next
        vFont.Dispose()
        e.HasMorePages = False
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the trade reference in the group: a new one when no reference was picked in the
    ''' grid, otherwise the picked one.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A numeric code means a saved client is loaded, so a new record ("<AUT>") cannot take
        ' references yet.
        If Not IsNumeric(txtCodCliente.Text) Then
            MsgBox("É necessário informar um cliente válido", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If txtNomeReferencia.Text.Trim = "" Or cboTipoReferencia.SelectedIndex < 0 Then
            MsgBox("Informe pelo menos o tipo e o nome da referência", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim clienteRef As New clnclientereferencias
        ' A code in lblCodClienteReferencia means a reference picked in the grid is being edited.
        ' Otherwise the code is generated here only when vGerarCodigo is set.
        If lblCodClienteReferencia.Text.Trim <> "" Then
            clienteRef.codclientereferencia = lblCodClienteReferencia.Text
        ElseIf vGerarCodigo Then
            clienteRef.codclientereferencia = New clnclientereferencias().buscarcod()
        End If
        clienteRef.codcliente = txtCodCliente.Text
        ' The reference type is stored 1-based: the first option saves 1.
        clienteRef.tiporeferencia = cboTipoReferencia.SelectedIndex + 1
        clienteRef.nomereferencia = txtNomeReferencia.Text.Trim
        clienteRef.nomecontato = txtNomeContato.Text.Trim
        clienteRef.departamento = txtDepartamento.Text.Trim
        clienteRef.cargo = txtCargo.Text.Trim
        clienteRef.telefone = txtTelefone.Text.Trim
        clienteRef.email = txtEmail.Text.Trim
        clienteRef.tiporeferenciadada = Mid(cboTipoReferenciaDada.Text, 1, 1)
        ' Date and amount are set only when they parse, so blank boxes leave the object's
        ' defaults.
        If IsDate(mskDataContato.Text) Then clienteRef.datacontato = mskDataContato.Text
        If IsNumeric(mskValor.Text) Then clienteRef.valor = CDbl(mskValor.Text)
        If IsDate(mskDataAdmissao.Text) Then clienteRef.dataadmissao = mskDataAdmissao.Text
        Try
            If lblCodClienteReferencia.Text.Trim = "" Then
                clienteRef.gravar()
            Else
                clienteRef.editar()
            End If
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message)
            Exit Sub
        End Try
        ' Clearing the group and reloading the grid also blanks lblCodClienteReferencia, so the
        ' next save creates a new reference.
        LimparForm(GroupBox3)
        AtualizaGridReferencias()
    End Sub

    ''' <summary>
    ''' Reloads the reference grid for the client in txtCodCliente, in the grid's column order.
    ''' </summary>
    Private Sub AtualizaGridReferencias()
        Dim clienteRef As New clnclientereferencias
        ' Val of a blank or non-numeric code gives 0, so after a reset the grid is filled with the
        ' references of client 0.
        Dim vDataset As DataSet = clienteRef.pesquisar("codcliente", "=", Val(txtCodCliente.Text), "System.Integer")
        dgvReferencias.Rows.Clear()
        lblCodClienteReferencia.Text = ""
        For Each vRow As DataRow In vDataset.Tables(0).Rows
            ' The values are added in the grid's column order. Changing the grid's columns
            ' requires the same change here.
            dgvReferencias.Rows.Add(vRow("codclientereferencia").ToString, vRow("nomereferencia").ToString, vRow("tiporeferencia").ToString,
                                    vRow("nomecontato").ToString, vRow("departamento").ToString, vRow("telefone").ToString,
                                    vRow("cargo").ToString, vRow("email").ToString, vRow("tiporeferenciadada").ToString,
                                    vRow("datacontato").ToString, vRow("valor").ToString, vRow("dataadmissao").ToString)
        Next
        dgvReferencias.Refresh()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Derives day and month from the birth date: 15/03/1990 gives "15/03". An invalid date
        ' leaves the box unchanged.
        If IsDate(mskdatanascimento.Text) Then mskdiamesnascimento.Text = Format(CDate(mskdatanascimento.Text), "dd/MM")
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Reloads the products grid on demand.
        atualizaGridProdutos()
    End Sub

    Private Sub Dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellContentClick
    End Sub

    Private Sub dgvContatos_CancelRowEdit(sender As Object, e As QuestionEventArgs) Handles dgvContatos.CancelRowEdit
    End Sub

    Private Sub Label49_Click(sender As Object, e As EventArgs) Handles Label49.Click
    End Sub

    Private Sub Label72_Click(sender As Object, e As EventArgs) Handles Label72.Click
    End Sub

    Private Sub lblNomeUsuario_Click(sender As Object, e As EventArgs) Handles lblNomeUsuario.Click
    End Sub

    Private Sub lblcodibge_Click(sender As Object, e As EventArgs) Handles lblcodibge.Click
    End Sub

    Private Sub lblcodibge_TextChanged(sender As Object, e As EventArgs) Handles lblcodibge.TextChanged
    End Sub

    ''' <summary>
    ''' The login typed here names the user who analysed the credit.
    ''' </summary>
    Private Sub UsernameTextBox_LostFocus(sender As Object, e As EventArgs) Handles UsernameTextBox.LostFocus
        ' The login typed here is turned into the code of the user who analysed the credit.
        If UsernameTextBox.Text.Trim = "" Then Exit Sub
        Dim vUs As New clnUsuario
        vUs.Buscar("usuario", UsernameTextBox.Text.Trim)
        If vUs.NumRegistros = 0 Then
            MsgBox("Usuário não cadastrado!", MsgBoxStyle.Information, Me.Text)
            txtCodUsuarioAnaliseCr.Text = ""
        Else
            ' Setting the code fires txtCodUsuarioAnaliseCr_TextChanged, which shows that user's
            ' name.
            txtCodUsuarioAnaliseCr.Text = vUs.codusuario
        End If
    End Sub

    Private Sub txtCodUsuarioAnaliseCr_TextChanged(sender As Object, e As EventArgs) Handles txtCodUsuarioAnaliseCr.TextChanged
        ' Runs both when a login is looked up and when txtCodCliente_LostFocus loads the stored
        ' code. Any non-numeric text clears the name.
        If IsNumeric(txtCodUsuarioAnaliseCr.Text) Then
            BuscaDescricao(lblNomeUsuario, "tbusuario", "codusuario", txtCodUsuarioAnaliseCr.Text, "nome")
        Else
            lblNomeUsuario.Text = ""
        End If
    End Sub

    Private Sub cboCodcondicoespgto_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboCodcondicoespgto.SelectedValueChanged
        ' Writes the code of the chosen description into lblCodcondicoespgto, which
        ' cmdAlterar_Click saves with Val.
        If Trim(cboCodcondicoespgto.Text) = "" Then Exit Sub
        BuscaCodigoLabel(lblCodcondicoespgto, "tbcondicoespgto", "descricao", cboCodcondicoespgto.Text, "codcondicoespgto")
    End Sub

    ''' <summary>
    ''' A person (2) is checked by CPF, a company (1) by CNPJ; cmdIncluir picks the branch by which
    ''' box is enabled.
    ''' </summary>
    Private Sub cboNaturezaJuridica_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNaturezaJuridica.SelectedIndexChanged
        ' Only an option beginning with "2" counts as a person and shows CPF; every other option
        ' shows CNPJ. cmdAlterar_Click validates whichever box is enabled.
        Dim vPessoaFisica As Boolean = (Mid(cboNaturezaJuridica.Text, 1, 1) = "2")
        mskCPF.Enabled = vPessoaFisica
        mskCPF.Visible = vPessoaFisica
        mskCNPJ.Enabled = Not vPessoaFisica
        mskCNPJ.Visible = Not vPessoaFisica
    End Sub

    Private Sub cboNaturezaJuridica_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboNaturezaJuridica.SelectedValueChanged
    End Sub

    Private Sub cboNaturezaJuridica_TextChanged(sender As Object, e As EventArgs) Handles cboNaturezaJuridica.TextChanged
    End Sub

    Private Sub cboNaturezaJuridica_KeyUp(sender As Object, e As KeyEventArgs) Handles cboNaturezaJuridica.KeyUp
    End Sub

    Private Sub cboNaturezaJuridica_GotFocus(sender As Object, e As EventArgs) Handles cboNaturezaJuridica.GotFocus
        cboNaturezaJuridica.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboNaturezaJuridica_LostFocus(sender As Object, e As EventArgs) Handles cboNaturezaJuridica.LostFocus
        cboNaturezaJuridica.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboUfE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUfE.SelectedIndexChanged
        ' A two-letter state shows its name in the label. The city combo is then refilled with
        ' that state's municipalities, the trimmed, uppercased state quoted into the condition.
        If Len(Trim(cboUfE.Text)) = 2 Then MontaUfLbl(cboUfE.Text, lblEstadoE)
        EncheComboCondicao(cboCidadeE, "tbmunicipio", "descricao", 1, 2, "siglauf", "=", "'" & cboUfE.Text.Trim.ToUpper() & "'")
    End Sub

    Private Sub cboUfF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUfF.SelectedIndexChanged
        ' Same as for the E address, applied to the F address's state, label and city combo.
        If Len(Trim(cboUfF.Text)) = 2 Then MontaUfLbl(cboUfF.Text, lblEstadoF)
        EncheComboCondicao(cboCidadeF, "tbmunicipio", "descricao", 1, 2, "siglauf", "=", "'" & cboUfF.Text.Trim.ToUpper() & "'")
    End Sub

    Private Sub cboUfE_GotFocus(sender As Object, e As EventArgs) Handles cboUfE.GotFocus
        cboUfE.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboUfE_LostFocus(sender As Object, e As EventArgs) Handles cboUfE.LostFocus
        cboUfE.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboCidadeC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCidadeC.SelectedIndexChanged
        If Trim(cboCidadeC.Text) = "" Then Exit Sub
        ' The IBGE code of the chosen city goes to lblcodibge. It is saved only when numeric.
        BuscaCodigoLabel(lblcodibge, "tbmunicipio", "descricao", cboCidadeC.Text, "codmunibge")
    End Sub

    Private Sub cboCidadeC_GotFocus(sender As Object, e As EventArgs) Handles cboCidadeC.GotFocus
        cboCidadeC.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboCidadeC_LostFocus(sender As Object, e As EventArgs) Handles cboCidadeC.LostFocus
        ' Leaving the city of the C address brings TabPage10 to the front of TabControl2.
        TabControl2.SelectedTab = TabPage10
        cboCidadeC.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboCidadeE_GotFocus(sender As Object, e As EventArgs) Handles cboCidadeE.GotFocus
        cboCidadeE.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboCidadeE_LostFocus(sender As Object, e As EventArgs) Handles cboCidadeE.LostFocus
        cboCidadeE.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' The CEP is looked up only when it changed while the box had focus; a CEP in the CEP table
    ''' fills the street, district, state and city of that address.
    ''' </summary>
    Private Sub BuscaEnderecoCep(pCep As MaskedTextBox, pLogradouro As TextBox, pBairro As TextBox, pUf As ComboBox, pCidade As ComboBox)
        Dim vCep As New clncep
        ' Points, commas and dashes are stripped before comparing, so "74.000-000" becomes
        ' "74000000".
        vCep.cep = pCep.Text.Replace(".", "").Replace(",", "").Replace("-", "").Trim
        ' vCepAtual is set when the box gains focus. An unchanged CEP skips the lookup, so a
        ' street the user edited by hand is not overwritten.
        If vCep.cep = "" Or vCep.cep = vCepAtual Then Exit Sub
        vCep.buscar()
        ' An empty descricao means the CEP is not in the table, and the address is left as typed.
        If vCep.descricao <> "" Then
            ' The street type and name are joined and trimmed, so a blank type leaves no leading
            ' space.
            pLogradouro.Text = (vCep.tipologra.Trim & " " & vCep.descricao.Trim).Trim
            pBairro.Text = vCep.bairrosetor.Trim
            pUf.Text = vCep.uf.Trim
            pCidade.Text = vCep.municipio.Trim
        End If
    End Sub

    Private Sub mskCEPC_GotFocus(sender As Object, e As EventArgs) Handles mskCEPC.GotFocus
        ' The three CEP boxes share vCepAtual, which is safe because only one of them has focus at
        ' a time.
        vCepAtual = mskCEPC.Text.Replace(".", "").Replace(",", "").Replace("-", "").Trim
        mskCEPC.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskCEPC_LostFocus(sender As Object, e As EventArgs) Handles mskCEPC.LostFocus
        mskCEPC.BackColor = vCorPadraoCampo
        ' The lookup runs after focus leaves, comparing against the value captured in
        ' mskCEPC_GotFocus.
        BuscaEnderecoCep(mskCEPC, txtLogradouroC, txtBairroC, cboUFC, cboCidadeC)
    End Sub

    Private Sub mskCEPC_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskCEPC.MaskInputRejected
    End Sub

    Private Sub mskCEPF_GotFocus(sender As Object, e As EventArgs) Handles mskCEPF.GotFocus
        vCepAtual = mskCEPF.Text.Replace(".", "").Replace(",", "").Replace("-", "").Trim
        mskCEPF.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskCEPF_LostFocus(sender As Object, e As EventArgs) Handles mskCEPF.LostFocus
        mskCEPF.BackColor = vCorPadraoCampo
        ' Fills the F address fields from the CEP when it changed while the box had focus.
        BuscaEnderecoCep(mskCEPF, txtLogradouroF, txtBairroF, cboUfF, cboCidadeF)
    End Sub

    Private Sub mskCEPF_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskCEPF.MaskInputRejected
    End Sub

    Private Sub mskCepE_GotFocus(sender As Object, e As EventArgs) Handles mskCepE.GotFocus
        vCepAtual = mskCepE.Text.Replace(".", "").Replace(",", "").Replace("-", "").Trim
        mskCepE.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskCepE_LostFocus(sender As Object, e As EventArgs) Handles mskCepE.LostFocus
        mskCepE.BackColor = vCorPadraoCampo
        ' Fills the E address fields from the CEP when it changed while the box had focus.
        BuscaEnderecoCep(mskCepE, txtLogradouroE, txtBairroE, cboUfE, cboCidadeE)
    End Sub

    Private Sub mskCepE_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskCepE.MaskInputRejected
    End Sub

    Private Sub mskDataAtuCadastral_GotFocus(sender As Object, e As EventArgs) Handles mskDataAtuCadastral.GotFocus
        ' Selecting everything lets a new date replace the current one when the user types.
        mskDataAtuCadastral.SelectAll()
        mskDataAtuCadastral.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskDataAtuCadastral_LostFocus(sender As Object, e As EventArgs) Handles mskDataAtuCadastral.LostFocus
        mskDataAtuCadastral.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskLimiteCredito_KeyUp(sender As Object, e As KeyEventArgs) Handles mskLimiteCredito.KeyUp
        ' Tab is ignored, so moving through the field does not reformat it.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' The amount is reformatted by FormataNum after each key, and the caret goes to the end so
        ' typing continues from the right.
        mskLimiteCredito.Text = FormataNum(mskLimiteCredito, 12, e, 2)
        mskLimiteCredito.SelectionStart = Len(mskLimiteCredito.Text)
    End Sub

    Private Sub mskLimiteCredito_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskLimiteCredito.MaskInputRejected
    End Sub

    Private Sub mskLimiteCreditoUsado_KeyUp(sender As Object, e As KeyEventArgs) Handles mskLimiteCreditoUsado.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' The same reformatting for the used credit, which cmdAlterar_Click reads with CDbl.
        mskLimiteCreditoUsado.Text = FormataNum(mskLimiteCreditoUsado, 12, e, 2)
        mskLimiteCreditoUsado.SelectionStart = Len(mskLimiteCreditoUsado.Text)
    End Sub

    Private Sub mskValor_KeyUp(sender As Object, e As KeyEventArgs) Handles mskValor.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' The same reformatting for the reference amount, which Button1_Click saves only when it
        ' is numeric.
        mskValor.Text = FormataNum(mskValor, 12, e, 2)
        mskValor.SelectionStart = Len(mskValor.Text)
    End Sub

    Private Sub mskcelular1_GotFocus(sender As Object, e As EventArgs) Handles mskcelular1.GotFocus
        ' Like the other fields, each box takes vCorDestaqueCampo while focused and returns to
        ' vCorPadraoCampo on leaving.
        mskcelular1.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskcelular1_LostFocus(sender As Object, e As EventArgs) Handles mskcelular1.LostFocus
        mskcelular1.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskcelular1_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskcelular1.MaskInputRejected
    End Sub

    Private Sub mskcelular1_TextChanged(sender As Object, e As EventArgs) Handles mskcelular1.TextChanged
    End Sub

    Private Sub msktelefonefixo_GotFocus(sender As Object, e As EventArgs) Handles msktelefonefixo.GotFocus
        msktelefonefixo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub msktelefonefixo_LostFocus(sender As Object, e As EventArgs) Handles msktelefonefixo.LostFocus
        msktelefonefixo.BackColor = vCorPadraoCampo
    End Sub

    Private Sub msktelefonefixo_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles msktelefonefixo.MaskInputRejected
    End Sub

    Private Sub mskdatafinal_GotFocus(sender As Object, e As EventArgs) Handles mskdatafinal.GotFocus
        ' The date range boxes select their text on focus so that a new date replaces the old one.
        mskdatafinal.SelectAll()
        mskdatafinal.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdatafinal_LostFocus(sender As Object, e As EventArgs) Handles mskdatafinal.LostFocus
        mskdatafinal.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdatafinal_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskdatafinal.MaskInputRejected
    End Sub

    Private Sub mskdatainicial_GotFocus(sender As Object, e As EventArgs) Handles mskdatainicial.GotFocus
        mskdatainicial.SelectAll()
        mskdatainicial.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdatainicial_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskdatainicial.MaskInputRejected
    End Sub

    Private Sub mskdatanascimento_GotFocus(sender As Object, e As EventArgs) Handles mskdatanascimento.GotFocus
        ' Selecting everything lets a new birth date be typed over the old one.
        mskdatanascimento.SelectAll()
        mskdatanascimento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdatanascimento_LostFocus(sender As Object, e As EventArgs) Handles mskdatanascimento.LostFocus
        mskdatanascimento.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdatanascimento_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskdatanascimento.MaskInputRejected
    End Sub

    Private Sub mskdiamesnascimento_GotFocus(sender As Object, e As EventArgs) Handles mskdiamesnascimento.GotFocus
        ' Selecting everything lets the day and month be typed over, or replaced with Button8.
        mskdiamesnascimento.SelectAll()
        mskdiamesnascimento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdiamesnascimento_LostFocus(sender As Object, e As EventArgs) Handles mskdiamesnascimento.LostFocus
        mskdiamesnascimento.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdiamesnascimento_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskdiamesnascimento.MaskInputRejected
    End Sub

    Private Sub txtBairroE_GotFocus(sender As Object, e As EventArgs) Handles txtBairroE.GotFocus
        ' The same focus highlight applies to the remaining E and F address fields.
        txtBairroE.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtBairroE_LostFocus(sender As Object, e As EventArgs) Handles txtBairroE.LostFocus
        txtBairroE.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtComplementoE_GotFocus(sender As Object, e As EventArgs) Handles txtComplementoE.GotFocus
        txtComplementoE.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtComplementoE_LostFocus(sender As Object, e As EventArgs) Handles txtComplementoE.LostFocus
        txtComplementoE.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtLogradouroE_GotFocus(sender As Object, e As EventArgs) Handles txtLogradouroE.GotFocus
        txtLogradouroE.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtLogradouroE_LostFocus(sender As Object, e As EventArgs) Handles txtLogradouroE.LostFocus
        txtLogradouroE.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtLogradouroF_GotFocus(sender As Object, e As EventArgs) Handles txtLogradouroF.GotFocus
        txtLogradouroF.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtLogradouroF_LostFocus(sender As Object, e As EventArgs) Handles txtLogradouroF.LostFocus
        txtLogradouroF.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtNumeroE_GotFocus(sender As Object, e As EventArgs) Handles txtNumeroE.GotFocus
        txtNumeroE.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtNumeroE_LostFocus(sender As Object, e As EventArgs) Handles txtNumeroE.LostFocus
        txtNumeroE.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtNomeRazao_GotFocus(sender As Object, e As EventArgs) Handles txtNomeRazao.GotFocus
        ' The name is highlighted while focused. It is the only field cmdAlterar_Click requires
        ' besides the document, phone, status and update date.
        txtNomeRazao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtNomeRazao_LostFocus(sender As Object, e As EventArgs) Handles txtNomeRazao.LostFocus
        txtNomeRazao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtNomeRazao_TextChanged(sender As Object, e As EventArgs) Handles txtNomeRazao.TextChanged
    End Sub

    Private Sub txtnomemae_GotFocus(sender As Object, e As EventArgs) Handles txtnomemae.GotFocus
        ' The same focus highlight for the parents' names.
        txtnomemae.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnomemae_LostFocus(sender As Object, e As EventArgs) Handles txtnomemae.LostFocus
        txtnomemae.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnomemae_TextChanged(sender As Object, e As EventArgs) Handles txtnomemae.TextChanged
    End Sub

    Private Sub txtnomepai_GotFocus(sender As Object, e As EventArgs) Handles txtnomepai.GotFocus
        txtnomepai.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnomepai_LostFocus(sender As Object, e As EventArgs) Handles txtnomepai.LostFocus
        txtnomepai.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnomepai_TextChanged(sender As Object, e As EventArgs) Handles txtnomepai.TextChanged
    End Sub

    Private Sub txtEmailTbCont_TextChanged(sender As Object, e As EventArgs) Handles txtEmailTbCont.TextChanged
    End Sub
End Class
