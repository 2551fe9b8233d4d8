Imports System.Text

''' <summary>
''' Quick entry of a client from the schedule (frmAgenda), the point of sale (frmPDV) and the service
''' order (frmOrdemServico): the caller puts its name in Tag and gets the new client back in its own fields.
''' </summary>
Public Class frmClienteResumido

    Private Sub frmClienteResumido_Load(sender As Object, e As EventArgs) Handles Me.Load
        ConfigForm(Me)
    End Sub

    ''' <summary>
    ''' Checks the insert permission of the clients form, not of this one, then validates, saves a
    ''' client with fixed defaults and hands its code to the form named in Tag before closing.
    ''' </summary>
    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir("FrmClientes") Then
            MsgBox("Você não tem acesso ao cadastro de clientes para inclusão", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Each failed check adds its message and a line break, so every problem shows in one box,
        ' and an empty builder means all checks passed.
        Dim sMsgFalta As New StringBuilder
        If txtNomeRazao.Text.Trim = "" Then
            sMsgFalta.Append("Informe o nome do cliente")
            sMsgFalta.Append(vbCr)
        End If
        If mskCPF.Text.Trim <> "" And Not ValidaCPF(mskCPF.Text) Then
            sMsgFalta.Append("Informe um CPF válido")
            sMsgFalta.Append(vbCr)
        End If
        ' Joining both phones makes the check pass when either one is filled. The mobile is
        ' validated only when it has text, so a fixed phone alone is accepted.
        If (msktelefonefixo.Text.Trim & mskcelular1.Text.Trim) = "" Then
            sMsgFalta.Append("Informe um telefone para contato")
            sMsgFalta.Append(vbCr)
        ElseIf mskcelular1.Text.Trim <> "" And Not isValidTelefoneCelular(mskcelular1.Text) Then
            sMsgFalta.Append("O número de celular informado não é válido!")
            sMsgFalta.Append(vbCr)
        End If
        If sMsgFalta.ToString <> "" Then
            MsgBox(sMsgFalta.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim objClientes As New clnclientes
        ' The code comes from buscarcod only when vGerarCodigo is set; otherwise codcliente is not
        ' set here.
        If vGerarCodigo Then objClientes.codcliente = objClientes.buscarcod
        ' The short form does not ask for these fields, so it fills them itself: naturezajuridica
        ' "2", status "1", and sexo from SexoPeloNome applied to the typed name.
        objClientes.naturezajuridica = "2"
        objClientes.nomerazao = txtNomeRazao.Text.Trim
        objClientes.cpf = mskCPF.Text
        objClientes.sexo = SexoPeloNome(txtNomeRazao.Text)
        objClientes.telefonegeral = msktelefonefixo.Text
        objClientes.telefonecelular = mskcelular1.Text
        objClientes.emailgeral = txtEmailGeral.Text.Trim
        objClientes.status = "1"
        If IsNumeric(vCodCondicaoPgPadrao) Then objClientes.codcondicoespgto = vCodCondicaoPgPadrao
        objClientes.dataatucadastral = Date.Today
        objClientes.usuarioinclusao = varCodUsuario
        objClientes.datainclusao = Date.Today
        Dim Codigo As Integer
        Try
            objClientes.gravar()
            ' The saved client's code is taken as one less than what buscarcod returns after
            ' gravar. For example, if buscarcod now gives 151, both the log and the caller get
            ' 150.
            Codigo = objClientes.buscarcod - 1
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", Codigo, Nothing, Nothing, "tbclientes")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, vbOKOnly)
            Exit Sub
        End Try

        ' Tag is compared in upper case. A Tag that matches no case still saves the client but
        ' fills no caller field.
        Select Case UCase(Tag)
            Case "FRMAGENDA"
                ' The schedule also gets the name and the mobile; the point of sale and the
                ' service order get only the code.
                frmAgenda.lblcodcliente.Text = Codigo
                frmAgenda.cbocodcliente.Text = objClientes.nomerazao
                frmAgenda.mskcelular1.Text = objClientes.telefonecelular
            Case "FRMPDV"
                frmPDV.lblCodCliente.Text = Codigo
            Case "FRMORDEMSERVICO"
                frmOrdemServico.lblCodCliente.Text = Codigo
        End Select
        LimparForm(GroupBox1)
        Me.Close()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        LimparForm(GroupBox1)
        Me.Close()
    End Sub
End Class
