' Validates the customer form and inserts a new customer record when the user clicks the include
' button. The handler first checks permission and the customer code, then gathers every validation
' message into one StringBuilder so that all problems are shown together. It also runs a
' duplicate-name check against stored customers, which may ask the user to confirm. Only when no
' message was collected does it copy every control into a clnclientes object, call gravar and
' write a log entry. After saving, it stores the chosen legal nature as the default and loads the
' new code back into the form.
Imports System.Text

Partial Public Class FrmClientes
    Inherits System.Windows.Forms.Form

    Private Sub cmdIncluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIncluir.Click
        ' Permission is looked up by the form's Name, so renaming the form changes which rights
        ' apply.
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim objClientes As New clnclientes
        Dim sMsgFalta As New StringBuilder
        Dim Codigo As Integer

        ' Appending an empty string leaves the builder empty, so the test before saving reacts
        ' only to real messages.
        sMsgFalta.Append("")

        ' A blank code stops the handler at once, before any other check runs, and the field is
        ' filled with "99999".
        If txtCodCliente.Text.Trim = vbNullString Then
            MsgBox("Necessário informar o Código do Cliente", MsgBoxStyle.Critical, "Erro")
            txtCodCliente.Text = "99999"
            If txtCodCliente.Enabled Then
                txtCodCliente.Focus()
            End If
            Exit Sub
        End If

        If txtNomeRazao.Text.Trim = "" Then
            sMsgFalta.Append("Informe o nome do cliente")
            sMsgFalta.Append(vbCr)
        End If

        ' Because Or evaluates both sides, the date is rejected when either ValData against today
        ' or IsDate fails.
        If Not ValData(mskDataAtuCadastral.Text, Date.Today) Or Not IsDate(mskDataAtuCadastral.Text) Then
            sMsgFalta.Append("Informe uma data de atualização do cadastro válida")
            sMsgFalta.Append(vbCr)
        End If

        ' The legal nature must begin with "1" or "2", so an entry such as "1 - ..." passes and an
        ' empty combo fails.
        If Mid(cboNaturezaJuridica.Text, 1, 1) <> "1" And Mid(cboNaturezaJuridica.Text, 1, 1) <> "2" Then
            sMsgFalta.Append("Informe uma Natureza Jurídica válida")
            sMsgFalta.Append(vbCr)
        End If

        ' An enabled CPF field selects the individual-person branch; otherwise the record is
        ' treated as a company and its CNPJ is checked instead.
        If mskCPF.Enabled Then
            If Not ValidaCPF(mskCPF.Text) Then
                sMsgFalta.Append("Informe um CPF válido")
                sMsgFalta.Append(vbCr)
            End If
            If cboSexo.Text.Trim = "" Then
                ' A blank sex is inferred from the name; if that also gives nothing, the third
                ' item of the combo is selected.
                cboSexo.Text = SexoPeloNome(txtNomeRazao.Text)
                If cboSexo.Text.Trim = "" Then
                    cboSexo.SelectedIndex = 2
                End If
            End If

            Dim objClientesV2 As New clnclientes
            '---------------Vê se já existe outro cliente com mesmo nome/razão---------------
            objClientesV2.procurar("nomerazao", "=", "'" & txtNomeRazao.Text.Replace("'", "''") & "'")
            ' With exactly one match, the same CPF is an error, while a different CPF asks the
            ' user and answering No ends the handler without saving. More than one match only
            ' warns and then continues.
            If objClientesV2.NumRegistros = 1 Then
                If objClientesV2.cpf = mskCPF.Text Then
                    sMsgFalta.Append("Já existe um cliente cadastrado com esse mesmo nome e CPF: Código " & objClientesV2.codcliente)
                    sMsgFalta.Append(vbCr)
                Else
                    If MsgBox("Atenção: Existe outro cliente com esse mesmo nome/razão. Código " & objClientesV2.codcliente.ToString & vbCr &
                                "Deseja continuar mesmo assim? ",
                                MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Text) = MsgBoxResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If
            ElseIf objClientesV2.NumRegistros > 1 Then
                MsgBox("Atenção: Existem outros " & objClientesV2.NumRegistros.ToString & " clientes cadastrados com esse mesmo nome", MsgBoxStyle.Exclamation, Text)
            End If
            objClientesV2 = Nothing

        Else


            If Not ValidaCNPJ(mskCNPJ.Text) Then
                sMsgFalta.Append("Informe um CNPJ válido")
                sMsgFalta.Append(vbCr)
            End If

            Dim objClientesV2 As New clnclientes
            '---------------Vê se já existe outro cliente com mesmo nome/razão---------------
            objClientesV2.procurar("nomerazao", "=", "'" & txtNomeRazao.Text.Replace("'", "''") & "'")
            ' Same duplicate rule as the individual branch, but it compares the CNPJ.
            If objClientesV2.NumRegistros = 1 Then
                If objClientesV2.cnpj = mskCNPJ.Text Then
                    sMsgFalta.Append("Já existe um cliente cadastrado com esse mesmo nome e CNPJ: Código " & objClientesV2.codcliente)
                    sMsgFalta.Append(vbCr)
                Else
                    If MsgBox("Atenção: Existe outro cliente com esse mesmo nome/razão. Código " & objClientesV2.codcliente.ToString & vbCr &
                                "Deseja continuar mesmo assim? ",
                                MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Text) = MsgBoxResult.Yes Then
                    Else
                        Exit Sub
                    End If
                End If
            ElseIf objClientesV2.NumRegistros > 1 Then
                MsgBox("Atenção: Existem outros " & objClientesV2.NumRegistros.ToString & " clientes cadastrados com esse mesmo nome", MsgBoxStyle.Exclamation, Text)
            End If
            objClientesV2 = Nothing

        End If

        ' Both phone texts are trimmed and joined, so the message appears only when the landline
        ' and the first mobile are both empty.
        If (Trim(msktelefonefixo.Text) & Trim(mskcelular1.Text)) = "" Then
            sMsgFalta.Append("Informe um telefone para contato")
            sMsgFalta.Append(vbCr)
        End If

        ' The blank mask text "(  )      -" counts as no mobile number, so the mobile is validated
        ' only when digits were typed.
        If mskcelular1.Text <> "" And mskcelular1.Text <> "(  )      -" Then
            If Not isValidTelefoneCelular(mskcelular1.Text) Then
                sMsgFalta.Append("O número de celular informado não é válido!")
                sMsgFalta.Append(vbCr)
            End If
        End If

        If Not IsNumeric(Mid(cboStatus.Text, 1, 1)) Then
            sMsgFalta.Append("Informe o status do cadastro de cliente")
            sMsgFalta.Append(vbCr)
            ' Switching to TabPage12 brings the status combo into view for the user to fix.
            TabControl1.SelectedTab = TabPage12
        End If

        ' Both empty mask renderings are skipped, so the birthday is optional and validated only
        ' when filled.
        If mskdiamesnascimento.Text <> "  /" And
           mskdiamesnascimento.Text <> "__/__" Then
            If Not ValData2(mskdiamesnascimento.Text) Then
                sMsgFalta.Append(" O dia/mês de aniversário está incorreto. Corrija")
                sMsgFalta.Append(vbCr)
            End If
        End If

        ' Any collected message blocks saving, and all of them are shown in one box, separated by
        ' vbCr.
        If sMsgFalta.ToString <> vbNullString Then
            MsgBox(sMsgFalta.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' A new code is fetched only when the field shows "<AUT>" and vGerarCodigo is set;
        ' otherwise codcliente is left unassigned here.
        If txtCodCliente.Text = "<AUT>" And vGerarCodigo Then
            Dim objProxCodigo2 As New clnclientes
            objClientes.codcliente = objProxCodigo2.buscarcod
        End If

        'Retira Caracteres que podem dar erro
        txtLogradouroC.Text = txtLogradouroC.Text.Replace("'", "")
        txtBairroC.Text = txtBairroC.Text.Replace("'", "")
        txtComplementoC.Text = txtComplementoC.Text.Replace("'", "")
        txtNomeContato.Text = txtNomeContato.Text.Replace("'", "")

        objClientes.nomerazao = txtNomeRazao.Text
        objClientes.nomefantasia = txtNomeFantasia.Text
        objClientes.naturezajuridica = cboNaturezaJuridica.Text

        objClientes.cpf = mskCPF.Text
        objClientes.cnpj = mskCNPJ.Text
        objClientes.inscricaoestadual = txtInscricaoEstadual.Text
        objClientes.telefonegeral = msktelefonefixo.Text
        objClientes.inscricaomunicipal = txtInscricaoMunicipal.Text
        ' Only the first character of the sex, status and service-type combos is stored, such as
        ' "A" from "A - ...".
        objClientes.sexo = Mid(cboSexo.Text, 1, 1)
        If IsDate(mskdatanascimento.Text) Then objClientes.datanascimento = mskdatanascimento.Text
        objClientes.nomemae = txtnomemae.Text
        objClientes.nomepai = txtnomepai.Text

        objClientes.cepc = mskCEPC.Text
        objClientes.logradouroc = txtLogradouroC.Text
        objClientes.bairroc = txtBairroC.Text
        objClientes.numeroc = txtNumeroC.Text
        objClientes.complementoc = txtComplementoC.Text
        objClientes.ufc = cboUFC.Text
        objClientes.cidadec = cboCidadeC.Text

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

        objClientes.telefonefax = txtTelefoneFax.Text

        objClientes.telefonecelular = mskcelular1.Text

        ' Val turns non-numeric label text into 0, so a missing lookup code is saved as zero.
        objClientes.codramoatuacao = Val(lblCodRamoAtuacao.Text)
        objClientes.codtransportadorapref = Val(lblCodTransportadoraPref.Text)

        objClientes.enderecoweb = txtEnderecoWeb.Text
        objClientes.emailgeral = txtEmailGeral.Text
        objClientes.observacoes = txtObservacao.Text

        objClientes.status = Mid(cboStatus.Text, 1, 1)
        objClientes.motivobloqueio = txtMotivoBloqueio.Text
        If IsDate(mskDataBloqueio.Text) Then objClientes.databloqueio = FormatDateTime(mskDataBloqueio.Text, DateFormat.ShortDate)
        If IsDate(mskDataAtuCadastral.Text) Then objClientes.dataatucadastral = FormatDateTime(mskDataAtuCadastral.Text, DateFormat.ShortDate)
        If IsDate(mskDataAnaliseCr.Text) Then objClientes.dataanalisecr = FormatDateTime(mskDataAnaliseCr.Text, DateFormat.ShortDate)
        objClientes.codusuarioanalisecr = Val(txtCodUsuarioAnaliseCr.Text)
        objClientes.codcondicoespgto = Val(cboCodcondicoespgto.Text)

        ' The credit limits are converted only when their fields are non-empty.
        If mskLimiteCredito.Text <> "" Then objClientes.limitecredito =
             CDbl(mskLimiteCredito.Text)
        If mskLimiteCreditoUsado.Text <> "" Then objClientes.limitecreditousado =
             CDbl(mskLimiteCreditoUsado.Text)

        objClientes.usuarioinclusao = varCodUsuario
        ' DataInclusao is a form-level field, so other code in the class can see today's date as
        ' the inclusion date.
        DataInclusao = Date.Today
        objClientes.datainclusao = FormatDateTime(DataInclusao, DateFormat.ShortDate)

        objClientes.enviartwitter = chkenviartwitter.Checked
        objClientes.utilizachamados = chkutilizachamados.Checked

        objClientes.tipoatendimento = Mid(cbotipoatendimento.Text, 1, 1)

        objClientes.suframa = msksuframa.Text
        If IsNumeric(lblcodibge.Text) Then objClientes.codmunibge = lblcodibge.Text

        objClientes.diamesnascimento = mskdiamesnascimento.Text
        objClientes.chaveacessoos = txtchaveacessoos.Text


        ' When no payment condition code was picked, the default vCodCondicaoPgPadrao is used if
        ' it is numeric.
        If Not IsNumeric(lblCodcondicoespgto.Text) And IsNumeric(vCodCondicaoPgPadrao) Then
            lblCodcondicoespgto.Text = vCodCondicaoPgPadrao
        End If
        ' This assignment replaces the combo-based value set earlier, so the label decides the
        ' stored payment condition.
        objClientes.codcondicoespgto = Val(lblCodcondicoespgto.Text)

        If IsNumeric(lblidtipodocumento.Text) Then objClientes.idtipodocumento = lblidtipodocumento.Text

        ' The index is kept so that it can become the saved default after a successful insert.
        vUltimaNaturezaJuridica = cboNaturezaJuridica.SelectedIndex

        Try
            ' A failed save shows the error, clears GroupBox1 and returns before any log entry or
            ' success message.
            objClientes.gravar()
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, vbOKOnly)
            LimparForm(Me.GroupBox1)
            Exit Sub
        End Try

        Try
            ' The code is taken as one less than what buscarcod returns after the save; for
            ' example, a result of 51 logs code 50, and a result of 0 is raised to 1.
            Codigo = objClientes.buscarcod - 1
            If Codigo = 0 Then Codigo = 1
            ' An exception from buscarcod or gravaLog is shown, but the record is already stored,
            ' so GroupBox1 is kept and the success message still follows.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", Codigo, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, vbOKOnly)
        End Try

        MsgBox("Cliente Cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")

        'Grava a natureza Jurídica padrão que foi digitada
        Try
            ' Settings are written only when the index changed, and any failure is ignored because
            ' the record is already stored.
            If vUltimaNaturezaJuridica <> My.Settings.NaturezaJuridicaPadrao Then
                My.Settings.NaturezaJuridicaPadrao = vUltimaNaturezaJuridica
                My.Settings.Save()
            End If
        Catch ex As Exception
            'não tem erro... Não está salvo!
        End Try


        ' The integer code is shown in the field, and the field's LostFocus handler is run as if
        ' the user had left it.
        txtCodCliente.Text = Codigo
        txtCodCliente_LostFocus(sender, e)
    End Sub
End Class
