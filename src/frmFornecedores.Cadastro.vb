Imports System.Text

Partial Public Class frmFornecedores
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while cmdAdd_Click runs txtCodFornecedor_LostFocus, forcing the new-record branch
    ''' even when code 99999 exists; it is reset to False straight after, so typed codes load
    ''' normally again.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    ''' <summary>
    ''' Loads the supplier whose code was typed; an unknown code puts the form in new-record mode
    ''' with "&lt;AUT&gt;".
    ''' </summary>
    Private Sub txtCodFornecedor_LostFocus(sender As Object, e As EventArgs) Handles txtCodFornecedor.LostFocus
        txtCodFornecedor.BackColor = vCorPadraoCampo
        ' A blank or non-numeric box ends here, so leaving the box while it shows "<AUT>" does not
        ' run the lookup again.
        If txtCodFornecedor.Text.Trim = Nothing Or Not IsNumeric(txtCodFornecedor.Text) Then Exit Sub
        ' The code stays locked while a record is loaded or being created; only cmdCancelar_Click
        ' enables it again.
        txtCodFornecedor.Enabled = False
        ' The state list is filled before the loaded UF is written into cboUFC below.
        If cboUFC.Items.Count = 0 Then MontaUf(cboUFC)
        Dim objFornecedores As New clnFornecedores
        objFornecedores.codfornecedor = CInt(txtCodFornecedor.Text)
        objFornecedores.buscar()
        ' numregistros above zero means buscar found the code; cmdAdd_Click's flag still sends a
        ' found code to the new-record branch.
        If objFornecedores.numregistros > 0 And Not vNovoRegistro Then
            ' The stored text begins with the option number, so its first digit minus one is the
            ' index: "2 …" gives index 1. Changing the index runs
            ' cboNaturezaJuridica_SelectedValueChanged, which shows CPF or CNPJ. An empty value
            ' gives -1, which leaves nothing selected.
            cboNaturezaJuridica.SelectedIndex = Val(Mid(objFornecedores.naturezajuridica, 1, 1)) - 1
            txtNomeRazao.Text = objFornecedores.nomerazao.Trim
            txtNomeFantasia.Text = objFornecedores.nomefantasia
            mskCPF.Text = objFornecedores.cpf
            mskCNPJ.Text = objFornecedores.cnpj
            txtInscricaoEstadual.Text = objFornecedores.inscricaoestadual
            txtInscricaoMunicipal.Text = objFornecedores.inscricaomunicipal
            mskTelefoneGeral.Text = objFornecedores.telefonegeral
            mskTelefoneFax.Text = objFornecedores.telefonefax
            mskTelefoneCelular.Text = objFornecedores.telefonecelular
            chkTransportadora.Checked = objFornecedores.transportadora
            txtEmailGeral.Text = objFornecedores.emailgeral
            txtEnderecoWeb.Text = objFornecedores.enderecoweb
            mskCEPC.Text = objFornecedores.cep
            txtLogradouroC.Text = objFornecedores.logradouro
            txtBairroC.Text = objFornecedores.bairro
            txtNumeroC.Text = objFornecedores.numero
            txtComplementoC.Text = objFornecedores.complemento
            ' UF is set before the city, because a UF change refills cboCidadeC in
            ' cboUFC_SelectedIndexChanged.
            cboUFC.Text = objFornecedores.uf
            cboCidadeC.Text = objFornecedores.cidade
            lblcodibge.Text = objFornecedores.codmunibge
            ' The status is saved as its first character (see dadosFornecedor), so "1" maps to
            ' index 0. A zero or blank status leaves the combo unchanged.
            If Val(objFornecedores.status) > 0 Then cboStatus.SelectedIndex = Val(objFornecedores.status) - 1
            txtMotivoBloqueio.Text = objFornecedores.motivobloqueio
            ' Dates in year 1900 or earlier are treated as unset and leave the mask empty.
            If Year(objFornecedores.databloqueio) > 1900 Then mskDataBloqueio.Text = objFornecedores.databloqueio
            If Year(objFornecedores.dataatucadastral) > 1900 Then mskDataAtuCadastral.Text = objFornecedores.dataatucadastral
            txtObservacao.Text = objFornecedores.observacoes
            msksuframa.Text = objFornecedores.suframa
            mskPrazoMedioEntrega.Text = objFornecedores.prazomedioentrega
            ' Two decimals match the FormataNum(…, 2) formatting applied while typing in this
            ' field.
            mskComissaoMediaConsig.Text = FormatNumber(objFornecedores.comissaomediaconsig, 2)
            mskMultaMediaAtraso.Text = FormatNumber(objFornecedores.multamediaatraso, 2)
            mskJurosMedioAtraso.Text = FormatNumber(objFornecedores.jurosmedioatraso, 2)
            ' Kept so that cmdAlterar_Click writes back the original inclusion date instead of
            ' today's.
            DataInclusao = objFornecedores.datainclusao
            ' The code label is filled only when BuscaDescricao returns True. The labels, not the
            ' combos, are what dadosFornecedor saves, through Val.
            If BuscaDescricao(cboCodRamoAtuacao, "tbramoatuacao", "codramoatuacao", objFornecedores.codramoatuacao, "descricao") Then lblCodRamoAtuacao.Text = objFornecedores.codramoatuacao
            If BuscaDescricao(cboCodTransportadoraPref, "tbfornecedores", "codfornecedor", objFornecedores.codtransportadorapref, "nomerazao") Then lblCodTransportadoraPref.Text = objFornecedores.codtransportadorapref
            If BuscaDescricao(cboCodcondicoespgto, "tbcondicoespgto", "codcondicoespgto", objFornecedores.codcondicoespgto, "descricao") Then lblCodcondicoespgto.Text = objFornecedores.codcondicoespgto
            AtualizaGridContatos()
            ' The snapshot is taken after every field is filled, so the log in cmdAlterar_Click
            ' compares the edits with the values as loaded.
            ParaAlterar(GroupBox2)
            vdadosoriginais = dadosatuais(GroupBox1)
        Else
            ' New-record branch: "<AUT>" is the marker cmdIncluir_Click checks to generate a code.
            ' Because it is non-numeric, Alterar and Excluir reject it.
            LimparForm(GroupBox1)
            txtCodFornecedor.Text = "<AUT>"
            ParaGravar(GroupBox2)
            ' A new supplier defaults to the first status and today's cadastral update date.
            cboStatus.SelectedIndex = 0
            mskDataAtuCadastral.Text = Date.Today
        End If
    End Sub

    Private Sub txtCodFornecedor_GotFocus(sender As Object, e As EventArgs) Handles txtCodFornecedor.GotFocus
        txtCodFornecedor.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCodFornecedor_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodFornecedor.KeyUp
        ' Escape closes the form. Arrows, Shift, Backspace and Space end the handler without
        ' touching the text.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.ShiftKey, Keys.Back, Keys.Space
                Exit Sub
        End Select
        ' Any other key outside the top-row and keypad digits has its character removed, ignoring
        ' case: pressing A (KeyValue 65) turns "12a" into "12". The caret then goes back to the
        ' end.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            txtCodFornecedor.Text = Replace(txtCodFornecedor.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtCodFornecedor.SelectionStart = Len(txtCodFornecedor.Text)
        End If
    End Sub

    Private Sub txtCodFornecedor_TextChanged(sender As Object, e As EventArgs) Handles txtCodFornecedor.TextChanged
    End Sub

    ''' <summary>
    ''' The numeric placeholder 99999 gets past the numeric check in txtCodFornecedor_LostFocus, and
    ''' the flag then forces its new-record branch, which replaces the text with "&lt;AUT&gt;".
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        vNovoRegistro = True
        txtCodFornecedor.Text = "99999"
        txtCodFornecedor_LostFocus(sender, e)
        vNovoRegistro = False
        txtNomeRazao.Focus()
    End Sub

    ''' <summary>
    ''' Empty when the supplier can be saved, otherwise one line per problem.
    ''' </summary>
    Private Function critica() As String
        Dim sMsgFalta As New StringBuilder
        If txtNomeRazao.Text.Trim = "" Then
            sMsgFalta.Append("Informe o nome do fornecedor")
            sMsgFalta.Append(vbCr)
        End If
        ' Only types starting with 1 or 2 pass. Exactly one document is then checked: the CPF when
        ' its field is enabled (type 2), otherwise the CNPJ.
        If Mid(cboNaturezaJuridica.Text, 1, 1) <> "1" And Mid(cboNaturezaJuridica.Text, 1, 1) <> "2" Then
            sMsgFalta.Append("Informe uma Natureza Jurídica válida")
            sMsgFalta.Append(vbCr)
        ElseIf mskCPF.Enabled Then
            If Not ValidaCPF(mskCPF.Text) Then
                sMsgFalta.Append("Informe um CPF válido")
                sMsgFalta.Append(vbCr)
            End If
        ElseIf Not ValidaCNPJ(mskCNPJ.Text) Then
            sMsgFalta.Append("Informe um CNPJ válido")
            sMsgFalta.Append(vbCr)
        End If
        ' Every problem found adds its own message ending in vbCr, so several can show in one
        ' MsgBox.
        If Not IsNumeric(Mid(cboStatus.Text, 1, 1)) Then
            sMsgFalta.Append("Informe o status do cadastro do fornecedor")
            sMsgFalta.Append(vbCr)
        End If
        Return sMsgFalta.ToString
    End Function

    ''' <summary>
    ''' Copies the fields but not the supplier code or the audit user and date fields, which
    ''' cmdIncluir_Click and cmdAlterar_Click set themselves.
    ''' </summary>
    Private Sub dadosFornecedor(ByVal objFornecedores As clnFornecedores)
        objFornecedores.naturezajuridica = cboNaturezaJuridica.Text
        objFornecedores.nomerazao = txtNomeRazao.Text
        objFornecedores.nomefantasia = txtNomeFantasia.Text
        objFornecedores.cpf = mskCPF.Text
        objFornecedores.cnpj = mskCNPJ.Text
        objFornecedores.inscricaoestadual = txtInscricaoEstadual.Text
        objFornecedores.inscricaomunicipal = txtInscricaoMunicipal.Text
        objFornecedores.telefonegeral = mskTelefoneGeral.Text
        objFornecedores.telefonefax = mskTelefoneFax.Text
        objFornecedores.telefonecelular = mskTelefoneCelular.Text
        objFornecedores.transportadora = chkTransportadora.Checked
        objFornecedores.emailgeral = txtEmailGeral.Text
        objFornecedores.enderecoweb = txtEnderecoWeb.Text
        objFornecedores.cep = mskCEPC.Text
        ' Single quotes are removed only from the street, district and complement; every other
        ' field is copied as typed.
        objFornecedores.logradouro = txtLogradouroC.Text.Replace("'", "")
        objFornecedores.bairro = txtBairroC.Text.Replace("'", "")
        objFornecedores.numero = txtNumeroC.Text
        objFornecedores.complemento = txtComplementoC.Text.Replace("'", "")
        objFornecedores.uf = cboUFC.Text
        objFornecedores.cidade = cboCidadeC.Text
        objFornecedores.codmunibge = lblcodibge.Text
        ' Only the leading digit of the status text is stored; txtCodFornecedor_LostFocus turns it
        ' back into an index by subtracting one.
        objFornecedores.status = Mid(cboStatus.Text, 1, 1)
        objFornecedores.motivobloqueio = txtMotivoBloqueio.Text
        ' An invalid date leaves the object's value as it was, so an empty mask does not overwrite
        ' it.
        If IsDate(mskDataBloqueio.Text) Then objFornecedores.databloqueio = mskDataBloqueio.Text
        If IsDate(mskDataAtuCadastral.Text) Then objFornecedores.dataatucadastral = mskDataAtuCadastral.Text
        objFornecedores.observacoes = txtObservacao.Text
        objFornecedores.suframa = msksuframa.Text
        ' CDbl accepts a fractional entry, and CInt then rounds it to the nearest whole number,
        ' with halves going to the even one: 2.5 becomes 2 and 3.5 becomes 4.
        If IsNumeric(mskPrazoMedioEntrega.Text) Then objFornecedores.prazomedioentrega = CInt(CDbl(mskPrazoMedioEntrega.Text))
        If IsNumeric(mskComissaoMediaConsig.Text) Then objFornecedores.comissaomediaconsig = CDec(mskComissaoMediaConsig.Text)
        If IsNumeric(mskMultaMediaAtraso.Text) Then objFornecedores.multamediaatraso = CDec(mskMultaMediaAtraso.Text)
        If IsNumeric(mskJurosMedioAtraso.Text) Then objFornecedores.jurosmedioatraso = CDec(mskJurosMedioAtraso.Text)
        ' Val returns 0 for an empty label, so a supplier with no activity, preferred carrier or
        ' payment condition picked is saved with code 0.
        objFornecedores.codramoatuacao = Val(lblCodRamoAtuacao.Text)
        objFornecedores.codtransportadorapref = Val(lblCodTransportadoraPref.Text)
        objFornecedores.codcondicoespgto = Val(lblCodcondicoespgto.Text)
    End Sub

    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' A blank box gets the placeholder 99999. Leaving the box then runs the lookup in
        ' txtCodFornecedor_LostFocus.
        If txtCodFornecedor.Text.Trim = vbNullString Then
            MsgBox("Necessário informar o Código do Fornecedor", MsgBoxStyle.Critical, "Erro")
            txtCodFornecedor.Text = "99999"
            If txtCodFornecedor.Enabled Then txtCodFornecedor.Focus()
            Exit Sub
        End If
        Dim sMsgFalta As String = critica()
        If sMsgFalta <> "" Then
            MsgBox(sMsgFalta, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim objFornecedores As New clnFornecedores
        ' A code is generated only for a new record ("<AUT>") when vGerarCodigo is set. In every
        ' other case the code in the box is not copied to the object.
        If txtCodFornecedor.Text = "<AUT>" And vGerarCodigo Then
            objFornecedores.codfornecedor = New clnFornecedores().buscarcod
        End If
        dadosFornecedor(objFornecedores)
        objFornecedores.usuarioinclusao = varCodUsuario
        objFornecedores.datainclusao = Date.Today
        Dim Codigo As Integer
        Try
            objFornecedores.gravar()
            ' The new supplier's code is taken as one less than the next code buscarcod reports
            ' after the save: if it returns 58, the record is treated as 57.
            Codigo = objFornecedores.buscarcod - 1
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", Codigo, vdadosoriginais, vdadosatuais, "tbfornecedores")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, vbOKOnly)
            Exit Sub
        End Try

        MsgBox("Fornecedor Cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")
        ' Putting the new code in the box and running the lookup reloads the saved supplier in
        ' edit mode. The direct call works even while the box is disabled.
        txtCodFornecedor.Text = Codigo
        txtCodFornecedor_LostFocus(sender, e)
    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' A new record shows "<AUT>", which fails this check, so new suppliers can only be saved
        ' through cmdIncluir_Click.
        If Not IsNumeric(txtCodFornecedor.Text) Then
            MsgBox("Informe o Código do Fornecedor", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim sMsgFalta As String = critica()
        If sMsgFalta <> "" Then
            MsgBox(sMsgFalta, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim objFornecedores As New clnFornecedores
        objFornecedores.codfornecedor = CInt(txtCodFornecedor.Text)
        dadosFornecedor(objFornecedores)
        objFornecedores.usuarioinclusao = varCodUsuario
        ' The inclusion date comes from DataInclusao, captured when the record was loaded.
        objFornecedores.datainclusao = DataInclusao
        objFornecedores.usuarioultimaalteracao = varCodUsuario
        objFornecedores.dataultimaalteracao = Date.Today
        Try
            objFornecedores.editar()
            ' The edited snapshot is taken only after editar succeeds and is logged against
            ' vdadosoriginais from the load.
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", txtCodFornecedor.Text, vdadosoriginais, vdadosatuais, "tbfornecedores")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, vbOKOnly)
            Exit Sub
        End Try

        MsgBox("Cadastro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
        ' A successful change clears the form and unlocks the code box for the next supplier.
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodFornecedor.Text) Then
            MsgBox("Informe o Código do Fornecedor", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim objFornecedores As New clnFornecedores
        objFornecedores.codfornecedor = CInt(txtCodFornecedor.Text)
        ' Nothing is deleted unless the user answers Yes to a prompt showing the code and name.
        If MsgBox("Deseja excluir: " & Chr(13) & txtCodFornecedor.Text & " " & txtNomeRazao.Text.Trim & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") = MsgBoxResult.Yes Then
            Try
                objFornecedores.excluir()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", txtCodFornecedor.Text, vdadosoriginais, vdadosatuais, "tbfornecedores")
                MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
        End If
        ' The form is reset whatever happened: deleted, cancelled or failed.
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        ' Cancel is enabled again explicitly after Liberar runs on GroupBox2.
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        ' The code box was just cleared, so Val gives 0 and the grid reloads for code 0.
        AtualizaGridContatos()
        txtCodFornecedor.Enabled = True
        txtCodFornecedor.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        ' The form is reset before the search window opens. That window receives this form as
        ' Owner and the table name in Tag.
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa Fornecedores"
        FrmConsulta.Tag = "TBFORNECEDORES"
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the contact grid for the supplier in txtCodFornecedor; any other text shows none.
    ''' </summary>
    Private Sub AtualizaGridContatos()
        Dim contatos As New clnFornecedorContatos
        ' Val turns "<AUT>" or a blank box into 0.
        Dim vDataset As DataSet = contatos.pesquisar("codfornecedor", "=", Val(txtCodFornecedor.Text), "System.Integer")
        dgvContatos.Rows.Clear()
        ' No contact is picked in the reloaded grid, so the next save is a new contact.
        lblCodFornecedorContato.Text = ""
        For Each vRow As DataRow In vDataset.Tables(0).Rows
            ' Column 0 holds codfornecedorcontato; dgvContatos_CellContentClick reads it from
            ' there to load the contact.
            dgvContatos.Rows.Add(vRow("codfornecedorcontato").ToString, vRow("nomecontato").ToString, vRow("departamento").ToString,
                                 vRow("telefone").ToString, vRow("cargo").ToString, vRow("email").ToString, vRow("apelido").ToString)
        Next
        dgvContatos.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the contact in the group: a new one when none was picked in the grid, otherwise the
    ''' picked one.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The supplier must have a numeric code, so contacts cannot be added while the form shows
        ' "<AUT>"; the supplier has to be saved first.
        If Not IsNumeric(txtCodFornecedor.Text) Then
            MsgBox("É necessário informar um fornecedor válido", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If txtNomeContatoTbCont.Text.Trim = "" Or txtTelefoneTbCont.Text.Trim = "" Then
            MsgBox("Informe pelo menos o nome e um telefone do contato", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim contato As New clnFornecedorContatos
        ' A contact picked in the grid keeps its code. A new contact gets a generated code only
        ' when vGerarCodigo is set.
        If lblCodFornecedorContato.Text.Trim <> "" Then
            contato.codfornecedorcontato = lblCodFornecedorContato.Text
        ElseIf vGerarCodigo Then
            contato.codfornecedorcontato = New clnFornecedorContatos().buscarcod
        End If
        contato.codfornecedor = txtCodFornecedor.Text
        contato.nomecontato = txtNomeContatoTbCont.Text.Trim
        contato.departamento = TxtDepartamentoTbCont.Text.Trim
        contato.telefone = txtTelefoneTbCont.Text.Trim
        contato.cargo = txtCargoTbCont.Text.Trim
        contato.email = txtEmailTbCont.Text.Trim
        contato.apelido = txtApelido.Text.Trim
        Try
            ' The same label test decides between insert and update: empty means gravar, otherwise
            ' editar.
            If lblCodFornecedorContato.Text.Trim = "" Then
                contato.gravar()
            Else
                contato.editar()
            End If
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message)
            Exit Sub
        End Try
        ' The reload also empties lblCodFornecedorContato, so the next save starts a new contact.
        LimparForm(GroupBox3)
        AtualizaGridContatos()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The label is filled only by clicking a row, so it shows which contact would be deleted.
        If lblCodFornecedorContato.Text.Trim = "" Then
            MsgBox("Dê um click sobre o contato que deseja excluir antes de selecionar", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim contato As New clnFornecedorContatos
        contato.codfornecedorcontato = lblCodFornecedorContato.Text
        If MsgBox("Deseja excluir: " & Chr(13) & txtNomeContatoTbCont.Text.Trim & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") = MsgBoxResult.Yes Then
            contato.excluir()
            MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
        End If
        ' The contact fields and grid are reset whether the delete was confirmed or cancelled.
        LimparForm(GroupBox3)
        AtualizaGridContatos()
    End Sub

    Private Sub dgvContatos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvContatos.CellClick
        ' Clicking anywhere in a cell loads the contact, not only its content. A click on the
        ' content raises both events, so the load can run twice.
        dgvContatos_CellContentClick(sender, e)
    End Sub

    Private Sub dgvContatos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvContatos.CellContentClick
        ' Row index -1 is the header row, which holds no contact.
        If e.RowIndex < 0 Then Return
        Dim contato As New clnFornecedorContatos
        contato.codfornecedorcontato = dgvContatos.Rows(e.RowIndex).Cells(0).Value
        contato.buscar()
        ' Filling the label marks this contact as picked, so Button4_Click edits it and
        ' Button3_Click deletes it.
        lblCodFornecedorContato.Text = contato.codfornecedorcontato
        txtNomeContatoTbCont.Text = contato.nomecontato
        TxtDepartamentoTbCont.Text = contato.departamento
        txtTelefoneTbCont.Text = contato.telefone
        txtCargoTbCont.Text = contato.cargo
        txtEmailTbCont.Text = contato.email
        txtApelido.Text = contato.apelido
    End Sub

    Private Sub dgvContatos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvContatos.CellDoubleClick
    End Sub

    Private Sub cboNaturezaJuridica_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboNaturezaJuridica.SelectedValueChanged
        ' Only a type starting with "2" shows the CPF. Type 1, a blank or anything else shows the
        ' CNPJ, and critica follows the same choice through mskCPF.Enabled.
        Dim vPessoaFisica As Boolean = (Mid(cboNaturezaJuridica.Text, 1, 1) = "2")
        mskCPF.Enabled = vPessoaFisica
        mskCPF.Visible = vPessoaFisica
        mskCNPJ.Enabled = Not vPessoaFisica
        mskCNPJ.Visible = Not vPessoaFisica
    End Sub

    Private Sub cboNaturezaJuridica_KeyUp(sender As Object, e As KeyEventArgs) Handles cboNaturezaJuridica.KeyUp
    End Sub

    Private Sub cboNaturezaJuridica_GotFocus(sender As Object, e As EventArgs) Handles cboNaturezaJuridica.GotFocus
        cboNaturezaJuridica.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboNaturezaJuridica_LostFocus(sender As Object, e As EventArgs) Handles cboNaturezaJuridica.LostFocus
        cboNaturezaJuridica.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboCodRamoAtuacao_GotFocus(sender As Object, e As EventArgs) Handles cboCodRamoAtuacao.GotFocus
        ' The list is loaded from the table on first focus only, while it is still empty.
        If cboCodRamoAtuacao.Items.Count = 0 Then EncheCombo(cboCodRamoAtuacao, "tbramoatuacao", "descricao", 0, 1)
        cboCodRamoAtuacao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboCodRamoAtuacao_LostFocus(sender As Object, e As EventArgs) Handles cboCodRamoAtuacao.LostFocus
        cboCodRamoAtuacao.BackColor = vCorPadraoCampo
        ' Running the value handler on leaving resolves the code for text typed by hand as well as
        ' for a picked item.
        cboCodRamoAtuacao_SelectedValueChanged(sender, e)
    End Sub

    Private Sub cboCodRamoAtuacao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodRamoAtuacao.SelectedIndexChanged
    End Sub

    Private Sub cboCodRamoAtuacao_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboCodRamoAtuacao.SelectedValueChanged
        ' Blank text leaves the label as it was, so clearing the combo does not clear the saved
        ' code.
        If Trim(cboCodRamoAtuacao.Text) = "" Then Exit Sub
        BuscaCodigoLabel(lblCodRamoAtuacao, "tbramoatuacao", "descricao", cboCodRamoAtuacao.Text, "codramoatuacao")
    End Sub

    Private Sub cboCodcondicoespgto_GotFocus(sender As Object, e As EventArgs) Handles cboCodcondicoespgto.GotFocus
        ' Unlike the activity combo, this one resolves its code only when the selection changes,
        ' not on leaving.
        If cboCodcondicoespgto.Items.Count = 0 Then EncheCombo(cboCodcondicoespgto, "tbcondicoespgto", "descricao", 0, 1)
        cboCodcondicoespgto.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboCodcondicoespgto_LostFocus(sender As Object, e As EventArgs) Handles cboCodcondicoespgto.LostFocus
        cboCodcondicoespgto.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboCodcondicoespgto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodcondicoespgto.SelectedIndexChanged
    End Sub

    Private Sub cboCodcondicoespgto_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboCodcondicoespgto.SelectedValueChanged
        If Trim(cboCodcondicoespgto.Text) = "" Then Exit Sub
        BuscaCodigoLabel(lblCodcondicoespgto, "tbcondicoespgto", "descricao", cboCodcondicoespgto.Text, "codcondicoespgto")
    End Sub

    Private Sub cboUFC_GotFocus(sender As Object, e As EventArgs) Handles cboUFC.GotFocus
        If cboUFC.Items.Count = 0 Then MontaUf(cboUFC)
        cboUFC.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboUFC_LostFocus(sender As Object, e As EventArgs) Handles cboUFC.LostFocus
        cboUFC.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboUFC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUFC.SelectedIndexChanged
        ' The state name label is filled only for a two-letter UF. The city list is refilled with
        ' the municipalities whose siglauf matches the upper-cased UF: "sp" filters on 'SP'.
        If Len(Trim(cboUFC.Text)) = 2 Then MontaUfLbl(cboUFC.Text, lblEstadoC)
        EncheComboCondicao(cboCidadeC, "tbmunicipio", "descricao", 1, 2, "siglauf", "=", "'" & cboUFC.Text.Trim.ToUpper() & "'")
    End Sub

    Private Sub cboCidadeC_GotFocus(sender As Object, e As EventArgs) Handles cboCidadeC.GotFocus
        cboCidadeC.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboCidadeC_LostFocus(sender As Object, e As EventArgs) Handles cboCidadeC.LostFocus
        cboCidadeC.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboCidadeC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCidadeC.SelectedIndexChanged
        ' Picking a city fills lblcodibge, which dadosFornecedor saves as codmunibge.
        If Trim(cboCidadeC.Text) = "" Then Exit Sub
        BuscaCodigoLabel(lblcodibge, "tbmunicipio", "descricao", cboCidadeC.Text, "codmunibge")
    End Sub

    ''' <summary>
    ''' A CEP found in the CEP table fills the street, district, state and city.
    ''' </summary>
    Private Sub mskCEPC_LostFocus(sender As Object, e As EventArgs) Handles mskCEPC.LostFocus
        mskCEPC.BackColor = vCorPadraoCampo
        If mskCEPC.Text.Trim = "" Then Exit Sub
        Dim vCep As New clncep
        vCep.cep = mskCEPC.Text.Trim
        vCep.buscar()
        ' An empty descricao means the CEP was not found, and the address stays as typed.
        If vCep.descricao <> "" Then
            ' The street type and name are joined and trimmed: "Rua" and "Alfa" give "Rua Alfa",
            ' and a blank type leaves just the name.
            txtLogradouroC.Text = (vCep.tipologra.Trim & " " & vCep.descricao.Trim).Trim
            txtBairroC.Text = vCep.bairrosetor.Trim
            If cboUFC.Items.Count = 0 Then MontaUf(cboUFC)
            ' UF is set before the city for the same reason as in the supplier load: a UF change
            ' refills the city list.
            cboUFC.Text = vCep.uf.Trim
            cboCidadeC.Text = vCep.municipio.Trim
        End If
    End Sub

    Private Sub mskCEPC_GotFocus(sender As Object, e As EventArgs) Handles mskCEPC.GotFocus
        mskCEPC.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskCEPC_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskCEPC.MaskInputRejected
    End Sub

    Private Sub mskCNPJ_GotFocus(sender As Object, e As EventArgs) Handles mskCNPJ.GotFocus
        mskCNPJ.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskCNPJ_LostFocus(sender As Object, e As EventArgs) Handles mskCNPJ.LostFocus
        mskCNPJ.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskCNPJ_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskCNPJ.MaskInputRejected
    End Sub

    Private Sub mskCPF_GotFocus(sender As Object, e As EventArgs) Handles mskCPF.GotFocus
        mskCPF.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskCPF_LostFocus(sender As Object, e As EventArgs) Handles mskCPF.LostFocus
        mskCPF.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskComissaoMediaConsig_GotFocus(sender As Object, e As EventArgs) Handles mskComissaoMediaConsig.GotFocus
        ' Selecting everything on focus lets new typing replace the formatted value.
        mskComissaoMediaConsig.SelectAll()
        mskComissaoMediaConsig.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskComissaoMediaConsig_KeyUp(sender As Object, e As KeyEventArgs) Handles mskComissaoMediaConsig.KeyUp
        ' Tab is skipped so that the key-up arriving with focus from another field does not
        ' reformat this one.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' FormataNum runs on each key with two decimals, matching the FormatNumber(…, 2) used on
        ' load.
        mskComissaoMediaConsig.Text = FormataNum(mskComissaoMediaConsig, 6, e, 2)
        mskComissaoMediaConsig.SelectionStart = Len(mskComissaoMediaConsig.Text)
    End Sub

    Private Sub mskComissaoMediaConsig_LostFocus(sender As Object, e As EventArgs) Handles mskComissaoMediaConsig.LostFocus
        mskComissaoMediaConsig.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskJurosMedioAtraso_GotFocus(sender As Object, e As EventArgs) Handles mskJurosMedioAtraso.GotFocus
        mskJurosMedioAtraso.SelectAll()
        mskJurosMedioAtraso.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskJurosMedioAtraso_KeyUp(sender As Object, e As KeyEventArgs) Handles mskJurosMedioAtraso.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskJurosMedioAtraso.Text = FormataNum(mskJurosMedioAtraso, 6, e, 2)
        mskJurosMedioAtraso.SelectionStart = Len(mskJurosMedioAtraso.Text)
    End Sub

    Private Sub mskJurosMedioAtraso_LostFocus(sender As Object, e As EventArgs) Handles mskJurosMedioAtraso.LostFocus
        mskJurosMedioAtraso.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskMultaMediaAtraso_GotFocus(sender As Object, e As EventArgs) Handles mskMultaMediaAtraso.GotFocus
        mskMultaMediaAtraso.SelectAll()
        mskMultaMediaAtraso.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskMultaMediaAtraso_KeyUp(sender As Object, e As KeyEventArgs) Handles mskMultaMediaAtraso.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskMultaMediaAtraso.Text = FormataNum(mskMultaMediaAtraso, 6, e, 2)
        mskMultaMediaAtraso.SelectionStart = Len(mskMultaMediaAtraso.Text)
    End Sub

    Private Sub mskMultaMediaAtraso_LostFocus(sender As Object, e As EventArgs) Handles mskMultaMediaAtraso.LostFocus
        mskMultaMediaAtraso.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskPrazoMedioEntrega_GotFocus(sender As Object, e As EventArgs) Handles mskPrazoMedioEntrega.GotFocus
        mskPrazoMedioEntrega.SelectAll()
        mskPrazoMedioEntrega.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskPrazoMedioEntrega_KeyUp(sender As Object, e As KeyEventArgs) Handles mskPrazoMedioEntrega.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' Zero decimals here, because the delivery term is saved as a whole number (see
        ' dadosFornecedor).
        mskPrazoMedioEntrega.Text = FormataNum(mskPrazoMedioEntrega, 6, e, 0)
        mskPrazoMedioEntrega.SelectionStart = Len(mskPrazoMedioEntrega.Text)
    End Sub

    Private Sub mskPrazoMedioEntrega_LostFocus(sender As Object, e As EventArgs) Handles mskPrazoMedioEntrega.LostFocus
        mskPrazoMedioEntrega.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskDataAtuCadastral_GotFocus(sender As Object, e As EventArgs) Handles mskDataAtuCadastral.GotFocus
        ' The whole date is selected on focus so it can be retyped at once.
        mskDataAtuCadastral.SelectAll()
        mskDataAtuCadastral.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskDataAtuCadastral_LostFocus(sender As Object, e As EventArgs) Handles mskDataAtuCadastral.LostFocus
        mskDataAtuCadastral.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskDataBloqueio_GotFocus(sender As Object, e As EventArgs) Handles mskDataBloqueio.GotFocus
        mskDataBloqueio.SelectAll()
        mskDataBloqueio.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskDataBloqueio_LostFocus(sender As Object, e As EventArgs) Handles mskDataBloqueio.LostFocus
        mskDataBloqueio.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtEmailGeral_GotFocus(sender As Object, e As EventArgs) Handles txtEmailGeral.GotFocus
        txtEmailGeral.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtEmailGeral_LostFocus(sender As Object, e As EventArgs) Handles txtEmailGeral.LostFocus
        txtEmailGeral.BackColor = vCorPadraoCampo
        ' An empty e-mail is allowed. An invalid one is reported and cleared, so it is never
        ' saved.
        If txtEmailGeral.Text = "" Then Exit Sub
        If Not validEmail(txtEmailGeral.Text) Then
            MsgBox("E-mail não é válido", vbExclamation, Me.Text)
            txtEmailGeral.Text = ""
        End If
    End Sub

    Private Sub txtEmailGeral_TextChanged(sender As Object, e As EventArgs) Handles txtEmailGeral.TextChanged
    End Sub

    Private Sub txtEmailTbCont_GotFocus(sender As Object, e As EventArgs) Handles txtEmailTbCont.GotFocus
        txtEmailTbCont.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtEmailTbCont_LostFocus(sender As Object, e As EventArgs) Handles txtEmailTbCont.LostFocus
        txtEmailTbCont.BackColor = vCorPadraoCampo
        ' The contact e-mail follows the same rule: blank is allowed, invalid is cleared.
        If txtEmailTbCont.Text = "" Then Exit Sub
        If Not validEmail(txtEmailTbCont.Text) Then
            MsgBox("E-mail não é válido", vbExclamation, Me.Text)
            txtEmailTbCont.Text = ""
        End If
    End Sub

    Private Sub txtNomeRazao_GotFocus(sender As Object, e As EventArgs) Handles txtNomeRazao.GotFocus
        txtNomeRazao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtNomeRazao_LostFocus(sender As Object, e As EventArgs) Handles txtNomeRazao.LostFocus
        txtNomeRazao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtNomeRazao_TextChanged(sender As Object, e As EventArgs) Handles txtNomeRazao.TextChanged
        ' The header label follows the name as it is typed or loaded.
        lblNomeFornecedor.Text = txtNomeRazao.Text
    End Sub

    Private Sub txtApelido_GotFocus(sender As Object, e As EventArgs) Handles txtApelido.GotFocus
        txtApelido.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtApelido_LostFocus(sender As Object, e As EventArgs) Handles txtApelido.LostFocus
        txtApelido.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtBairroC_GotFocus(sender As Object, e As EventArgs) Handles txtBairroC.GotFocus
        txtBairroC.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtBairroC_LostFocus(sender As Object, e As EventArgs) Handles txtBairroC.LostFocus
        txtBairroC.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtCargoTbCont_GotFocus(sender As Object, e As EventArgs) Handles txtCargoTbCont.GotFocus
        txtCargoTbCont.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCargoTbCont_LostFocus(sender As Object, e As EventArgs) Handles txtCargoTbCont.LostFocus
        txtCargoTbCont.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtComplementoC_GotFocus(sender As Object, e As EventArgs) Handles txtComplementoC.GotFocus
        txtComplementoC.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtComplementoC_LostFocus(sender As Object, e As EventArgs) Handles txtComplementoC.LostFocus
        txtComplementoC.BackColor = vCorPadraoCampo
    End Sub

    Private Sub TxtDepartamentoTbCont_GotFocus(sender As Object, e As EventArgs) Handles TxtDepartamentoTbCont.GotFocus
        TxtDepartamentoTbCont.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub TxtDepartamentoTbCont_LostFocus(sender As Object, e As EventArgs) Handles TxtDepartamentoTbCont.LostFocus
        TxtDepartamentoTbCont.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtEnderecoWeb_GotFocus(sender As Object, e As EventArgs) Handles txtEnderecoWeb.GotFocus
        txtEnderecoWeb.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtEnderecoWeb_LostFocus(sender As Object, e As EventArgs) Handles txtEnderecoWeb.LostFocus
        txtEnderecoWeb.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtInscricaoEstadual_GotFocus(sender As Object, e As EventArgs) Handles txtInscricaoEstadual.GotFocus
        ' The state registration is selected on focus, like the numeric and date fields.
        txtInscricaoEstadual.SelectAll()
        txtInscricaoEstadual.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtInscricaoEstadual_LostFocus(sender As Object, e As EventArgs) Handles txtInscricaoEstadual.LostFocus
        txtInscricaoEstadual.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtLogradouroC_GotFocus(sender As Object, e As EventArgs) Handles txtLogradouroC.GotFocus
        txtLogradouroC.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtLogradouroC_LostFocus(sender As Object, e As EventArgs) Handles txtLogradouroC.LostFocus
        txtLogradouroC.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtMotivoBloqueio_GotFocus(sender As Object, e As EventArgs) Handles txtMotivoBloqueio.GotFocus
        txtMotivoBloqueio.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtMotivoBloqueio_LostFocus(sender As Object, e As EventArgs) Handles txtMotivoBloqueio.LostFocus
        txtMotivoBloqueio.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtNomeContatoTbCont_GotFocus(sender As Object, e As EventArgs) Handles txtNomeContatoTbCont.GotFocus
        txtNomeContatoTbCont.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtNomeContatoTbCont_LostFocus(sender As Object, e As EventArgs) Handles txtNomeContatoTbCont.LostFocus
        txtNomeContatoTbCont.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtNomeFantasia_GotFocus(sender As Object, e As EventArgs) Handles txtNomeFantasia.GotFocus
        txtNomeFantasia.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtNomeFantasia_LostFocus(sender As Object, e As EventArgs) Handles txtNomeFantasia.LostFocus
        txtNomeFantasia.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtNumeroC_GotFocus(sender As Object, e As EventArgs) Handles txtNumeroC.GotFocus
        txtNumeroC.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtNumeroC_LostFocus(sender As Object, e As EventArgs) Handles txtNumeroC.LostFocus
        txtNumeroC.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' The contact phone, together with the name, is required by Button4_Click before a contact is
    ''' saved.
    ''' </summary>
    Private Sub txtTelefoneTbCont_GotFocus(sender As Object, e As EventArgs) Handles txtTelefoneTbCont.GotFocus
        txtTelefoneTbCont.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtTelefoneTbCont_LostFocus(sender As Object, e As EventArgs) Handles txtTelefoneTbCont.LostFocus
        txtTelefoneTbCont.BackColor = vCorPadraoCampo
    End Sub
End Class
