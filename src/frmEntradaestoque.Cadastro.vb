' Loads, creates, changes and deletes stock-entry headers through clnEntradaestoque, and locks or
' unlocks the product and invoice actions that hang off each header. txtCodigo_LostFocus is the
' hub. It looks up the typed code and either fills every field and enables GroupBox5, or clears
' the form into new-record state showing "<AUT>". cmdAdd_Click and cmdIncluir_Click both finish by
' setting a code and calling that handler, and the shared vNovoRegistro flag can force its
' new-record branch. Include and alter build their error text in a StringBuilder, where an empty
' result means the input is valid.
Imports BarCode
Imports MySql.Data.MySqlClient
Imports MessagingToolkit.QRCode.Codec
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Text

Partial Public Class frmEntradaestoque
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by cmdAdd_Click around its call to txtCodigo_LostFocus. While it is True, the
    ''' lookup takes the new-record branch even when a row with the typed code exists.
    ''' </summary>
    Private vNovoRegistro As Boolean = False


#Region "Metodos Personalizados"
    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        incluirproduto = False

        ' An empty or non-numeric code ends the handler here, leaving the form untouched except
        ' the field colour and the incluirproduto flag.
        If txtCodigo.Text.Trim = Nothing Or IsNumeric(txtCodigo.Text) = False Then Exit Sub

        ' Locks the key of the record being shown, so it cannot be retyped while loaded.
        ' cmdCancelar_Click and cmdExcluir_Click enable it again.
        txtCodigo.Enabled = False

        Dim vArmazenar = New clnEntradaestoque()

        If txtCodigo.Text = "<AUT>" Then
            txtCodigo.Text = "9999989"
        End If
        ' Buscar searches by the identradaestoque column, and NumRegistros then tells the branch
        ' below whether a row was found.
        vArmazenar.Buscar("identradaestoque", txtCodigo.Text)

        If vArmazenar.NumRegistros > 0 And Not vNovoRegistro Then

            cbotipodocumento.SelectedIndex = vArmazenar.tipodocumento
            txtnumdocumento.Text = vArmazenar.numdocumento
            txtnumdocumento.Text = txtnumdocumento.Text.Trim
            mskdatadocumento.Text = CDate(vArmazenar.datadocumento)
            mskdataexpedicao.Text = CDate(vArmazenar.dataexpedicao)
            mskidpedido.Text = CInt(vArmazenar.idpedido)
            txtnumcontrolefornecedor.Text = vArmazenar.numcontrolefornecedor
            txtnumcontrolefornecedor.Text = txtnumcontrolefornecedor.Text.Trim()
            ' Stored values above 9 are shown as index 9, so the combo index stays in range: a
            ' stored 12 selects item 9, while a stored 3 selects item 3.
            If vArmazenar.tipopgtofrete <= 9 Then
                cbotipopgtofrete.SelectedIndex = vArmazenar.tipopgtofrete
            Else
                cbotipopgtofrete.SelectedIndex = 9
            End If
            mskvalorfrete.Text = CDec(vArmazenar.valorfrete)
            txtplacaveiculo.Text = vArmazenar.placaveiculo
            txtplacaveiculo.Text = txtplacaveiculo.Text.Trim
            cboufplacaveiculo.Text = vArmazenar.ufplacaveiculo
            mskqtditens.Text = vArmazenar.qtditens
            ' Weight is shown with three decimals and total value with two, so a stored 12.5
            ' appears as "12.500" and "12.50" respectively.
            mskpesoliquido.Text = FormatNumber(vArmazenar.pesoliquido, 3)
            mskvalortotal.Text = FormatNumber(vArmazenar.valortotal, 2)

            lblDataAtualizacaoestoque.Text = CDate(vArmazenar.dataatualizacaoestoque)
            lblDataAtualizacaofatura.Text = CDate(vArmazenar.dataatualizacaofatura)
            txtid.Text = vArmazenar.id

            ' The buttons are enabled first and then disabled only when the stock-update date is
            ' later than 01/01/2000. A blank or older default date therefore leaves products
            ' editable. cmdExcluir_Click later reads btnAtualizaEstoque.Enabled as the sign that
            ' stock was already updated.
            statusBotoesProdutos(True)
            If IsDate(lblDataAtualizacaoestoque.Text) Then
                If CDate(lblDataAtualizacaoestoque.Text) > CDate("01/01/2000") Then
                    statusBotoesProdutos(False)
                End If
            End If
            ' Same rule for invoices, driven by the invoice-update date instead.
            statusBotoesFaturas(True)
            If IsDate(lblDataAtualizacaofatura.Text) Then
                If CDate(lblDataAtualizacaofatura.Text) > CDate("01/01/2000") Then
                    statusBotoesFaturas(False)
                End If
            End If

            ' When BuscaDescricao returns False the label gets "XXX". That text fails the
            ' IsNumeric test in cmdIncluir_Click and cmdAlterar_Click, so no supplier code is
            ' copied on save.
            If BuscaDescricao(cbocodfornecedor, "tbfornecedores", "codfornecedor", vArmazenar.codfornecedor, "nomerazao") = True Then
                lblcodfornecedor.Text = vArmazenar.codfornecedor
            Else
                lblcodfornecedor.Text = "XXX"
            End If
            If BuscaDescricao(cbocodtransportadora, "tbfornecedores", "codfornecedor", vArmazenar.codtransportadora, "nomerazao") = True Then
                lblcodtransportadora.Text = vArmazenar.codtransportadora
            Else
                lblcodtransportadora.Text = "XXX"
            End If

            ParaAlterar(GroupBox2)
            atualizagridprodutos()
            atualizagridfaturas()
            GroupBox5.Enabled = True
            ' Snapshot of the loaded values, used as the "before" data passed to gravaLog when the
            ' record is later altered or deleted.
            vdadosoriginais = dadosatuais(GroupBox1)
            Me.Top = MDIMenuPrinMileRo.Top
        Else
            ' No entry has this code, or cmdAdd asked for a new one, so the form is set up for a
            ' new record. "<AUT>" marks the code as one to be generated on save.
            LimparForm(GroupBox1)
            txtCodigo.Text = "<AUT>"
            ParaGravar(GroupBox2)
            GroupBox5.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the product buttons and the sale-price checkbox together, so they always
    ''' share one state.
    ''' </summary>
    Private Sub statusBotoesProdutos(ByVal pAcao As Boolean)
        btnadd.Enabled = pAcao
        btnEdit.Enabled = pAcao
        btnremove.Enabled = pAcao
        btnAtualizaEstoque.Enabled = pAcao
        chkAtuPrecoVenda.Enabled = pAcao
    End Sub

    ''' <summary>
    ''' Enables or disables the invoice buttons and the financial-update button as one group.
    ''' </summary>
    Private Sub statusBotoesFaturas(ByVal pAcao As Boolean)
        btnAddFatura.Enabled = pAcao
        btnEditFatura.Enabled = pAcao
        btnRemoveFatura.Enabled = pAcao
        btnAtualizaFinanceiro.Enabled = pAcao
    End Sub


#End Region



#Region "Botoes"

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' The form is cleared, then code 99999 is looked up. The flag sends the lookup to its
        ' new-record branch, so the form ends up in new-record state with "<AUT>".
        cmdCancelar_Click(sender, e)
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' Cleared straight after the call, so ordinary code entry loads existing records again.
        vNovoRegistro = False
    End Sub

    ''' <summary>
    ''' Checks the insert permission and the commercial edition first. It then collects every
    ''' missing-field message before saving anything, so the user sees all problems at once.
    ''' </summary>
    Private Sub cmdIncluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIncluir.Click
        If PodeIncluir(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vMensagem As StringBuilder
        vMensagem = New StringBuilder

        If versaoComercial() = "FREE" Then
            MsgBox("Desculpe, opção não disponível para versões FREE." & Chr(13) & "suporte@milero.example", MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
            Exit Sub
        End If

        vMensagem.Append("")

        ' An empty code is replaced by "99999" before returning, so the next focus loss sees a
        ' numeric code.
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessario informar o Codigo", MsgBoxStyle.Critical, "Erro")
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled = True Then
                txtCodigo.Focus()
            End If
            Exit Sub
        End If

        If cbocodfornecedor.Text.Trim = "" Then
            vMensagem.Append(" Fornecedor é obrigatório")
            vMensagem.Append(Chr(13))
        End If
        If cbotipodocumento.Text.Trim = "" Then
            vMensagem.Append(" Tipo Documento é obrigatório")
            vMensagem.Append(Chr(13))
        End If
        If cbotipopgtofrete.Text.Trim = "" Then
            vMensagem.Append(" Quem paga o frete é obrigatório")
            vMensagem.Append(Chr(13))
        End If
        If IsDate(mskdatadocumento.Text) Then
        Else
            vMensagem.Append(" Data do documento é obrigatório")
            vMensagem.Append(Chr(13))
        End If

        If IsDate(mskdatadocumento.Text) = False Then
            vMensagem.Append(" Informe a data do documento")
            vMensagem.Append(Chr(13))
        End If

        If IsDate(mskdataexpedicao.Text) = False Then
            vMensagem.Append(" Informe a data de saída/expedição")
            vMensagem.Append(Chr(13))
        End If

        ' Only an empty message, meaning no check failed, lets the record be built and saved.
        If vMensagem.ToString = "" Then
            Dim vAcao = New clnEntradaestoque()

            vAcao.tipodocumento = cbotipodocumento.SelectedIndex
            vAcao.numdocumento = txtnumdocumento.Text
            ' Blank masked fields are skipped, which leaves those properties at whatever value a
            ' new clnEntradaestoque starts with.
            If mskdatadocumento.Text.Trim <> "" Then
                vAcao.datadocumento = CDate(mskdatadocumento.Text)
            End If
            If mskdataexpedicao.Text.Trim <> "" Then
                vAcao.dataexpedicao = CDate(mskdataexpedicao.Text)
            End If
            If mskidpedido.Text.Trim <> "" Then
                vAcao.idpedido = CInt(mskidpedido.Text)
            End If
            vAcao.numcontrolefornecedor = txtnumcontrolefornecedor.Text
            vAcao.tipopgtofrete = cbotipopgtofrete.SelectedIndex
            If mskvalorfrete.Text.Trim <> "" Then
                vAcao.valorfrete = CDec(mskvalorfrete.Text)
            End If
            vAcao.placaveiculo = txtplacaveiculo.Text
            vAcao.ufplacaveiculo = cboufplacaveiculo.Text
            If mskqtditens.Text.Trim <> "" Then
                vAcao.qtditens = CDec(mskqtditens.Text)
            End If
            If mskpesoliquido.Text.Trim <> "" Then
                vAcao.pesoliquido = CDec(mskpesoliquido.Text)
            End If
            If mskvalortotal.Text.Trim <> "" Then
                vAcao.valortotal = CDec(mskvalortotal.Text)
            End If

            If IsNumeric(lblcodfornecedor.Text) = True Then
                vAcao.codfornecedor = CInt(lblcodfornecedor.Text.Trim)
            End If
            If IsNumeric(lblcodtransportadora.Text) = True Then
                vAcao.codtransportadora = CInt(lblcodtransportadora.Text.Trim)
            End If

            ' A new code is fetched from BuscarCod only when the field still shows "<AUT>" and
            ' vGerarCodigo is set; otherwise identradaestoque is not assigned here.
            If txtCodigo.Text = "<AUT>" And vGerarCodigo = True Then
                Dim vAcaoBuscarCodigo = New clnEntradaestoque()
                vAcao.identradaestoque = vAcaoBuscarCodigo.BuscarCod
            End If
            vAcao.id = txtid.Text


            Try
                vAcao.Gravar()
                Dim vCodBanco As Integer
                ' The row just written is taken to have code BuscarCod minus 1. For example, a
                ' result of 124 gives 123, and that number is used for the log entry.
                vCodBanco = CInt(vAcao.BuscarCod) - 1
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", vCodBanco, vdadosoriginais, vdadosatuais, "tbentradaestoque")
                Me.Top = MDIMenuPrinMileRo.Top
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message)
                ' On a failed save the header fields are cleared and nothing else runs, so the
                ' success message and the reload are skipped.
                LimparForm(GroupBox1)
                Exit Sub
            End Try
            MsgBox("Registro cadastrado com sucesso" & Chr(13) & "Inclua os produtos", MsgBoxStyle.Information, "Sucesso")
            ' Reloads the saved record through the lookup. This fills the form, locks the code and
            ' enables GroupBox5, so products can be added straight away.
            txtCodigo.Text = CInt(vAcao.BuscarCod) - 1
            txtCodigo_LostFocus(sender, e)
        Else
            MsgBox(vMensagem.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Needs the alter permission and repeats the include checks. It writes to the row whose key is
    ''' the number in txtCodigo.
    ''' </summary>
    Private Sub cmdAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlterar.Click
        If PodeAlterar(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vMensagem = New StringBuilder
        vMensagem.Append("")
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Codigo a pesquisar", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        Dim vAcao = New clnEntradaestoque()

        If cbocodfornecedor.Text.Trim = "" Then
            vMensagem.Append(" Fornecedor é obrigatório")
            vMensagem.Append(Chr(13))
        End If
        If cbotipodocumento.Text.Trim = "" Then
            vMensagem.Append(" Tipo Documento é obrigatório")
            vMensagem.Append(Chr(13))
        End If
        If cbotipopgtofrete.Text.Trim = "" Then
            vMensagem.Append(" Quem paga o frete é obrigatório")
            vMensagem.Append(Chr(13))
        End If
        If IsDate(mskdatadocumento.Text) = False Then
            vMensagem.Append(" Informe a data do documento")
            vMensagem.Append(Chr(13))
        End If
        If IsDate(mskdataexpedicao.Text) = False Then
            vMensagem.Append(" Informe a data de saída/expedição")
            vMensagem.Append(Chr(13))
        End If


        If vMensagem.ToString = "" Then
            vAcao.identradaestoque = CInt(txtCodigo.Text)
            vAcao.tipodocumento = cbotipodocumento.SelectedIndex
            vAcao.numdocumento = txtnumdocumento.Text
            If mskdatadocumento.Text.Trim <> "" Then
                vAcao.datadocumento = CDate(mskdatadocumento.Text)
            End If
            If mskdataexpedicao.Text.Trim <> "" Then
                vAcao.dataexpedicao = CDate(mskdataexpedicao.Text)
            End If
            If mskidpedido.Text.Trim <> "" Then
                vAcao.idpedido = CInt(mskidpedido.Text)
            End If
            vAcao.numcontrolefornecedor = txtnumcontrolefornecedor.Text
            vAcao.tipopgtofrete = cbotipopgtofrete.SelectedIndex
            If mskvalorfrete.Text.Trim <> "" Then
                vAcao.valorfrete = CDec(mskvalorfrete.Text)
            End If
            vAcao.placaveiculo = txtplacaveiculo.Text
            vAcao.ufplacaveiculo = cboufplacaveiculo.Text
            If mskqtditens.Text.Trim <> "" Then
                vAcao.qtditens = CDec(mskqtditens.Text)
            End If
            If mskpesoliquido.Text.Trim <> "" Then
                vAcao.pesoliquido = CDec(mskpesoliquido.Text)
            End If
            If mskvalortotal.Text.Trim <> "" Then
                vAcao.valortotal = CDec(mskvalortotal.Text)
            End If

            If IsNumeric(lblcodfornecedor.Text) = True Then
                vAcao.codfornecedor = CInt(lblcodfornecedor.Text.Trim)
            End If
            If IsNumeric(lblcodtransportadora.Text) = True Then
                vAcao.codtransportadora = CInt(lblcodtransportadora.Text.Trim)
            End If

            vAcao.id = txtid.Text

            Try
                vAcao.Editar()
                ' The "after" snapshot is taken only once Editar has returned, and it is logged
                ' next to the snapshot taken when the record was loaded.
                vdadosatuais = dadosatuais(GroupBox1)
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbentradaestoque")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message)
                LimparForm(GroupBox1)
                Exit Sub
            End Try
            MsgBox("Cadastro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
        Else
            MsgBox(vMensagem.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Deletes the header shown. When btnAtualizaEstoque is disabled, meaning stock was already
    ''' applied, it warns the user and first reverses stock with "-", passing the sale-price
    ''' checkbox.
    ''' </summary>
    Private Sub cmdExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcluir.Click
        If PodeExcluir(Me.Name) = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vExcluir = New clnEntradaestoque()

        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Codigo", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If

        vExcluir.identradaestoque = CInt(txtCodigo.Text)
        Dim vConfirmaExcluir As Integer
        Dim vMsgConfirmaExcluir As String
        vMsgConfirmaExcluir = "Deseja realmente excluir?"
        If btnAtualizaEstoque.Enabled = False Then
            vMsgConfirmaExcluir = "Confirma a exclusão? Isso reverterá as informações sobre estoque"
        End If

        vConfirmaExcluir = MsgBox(vMsgConfirmaExcluir, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção")
        If vConfirmaExcluir = MsgBoxResult.Yes Then
            ' The reversal runs before the delete and outside the Try. An exception raised here
            ' leaves the handler before Excluir is called.
            If btnAtualizaEstoque.Enabled = False Then
                Dim vreverteentrada = New clnprodutos
                vreverteentrada.atualizarEstoqueCompra(CInt(txtCodigo.Text), "-", chkAtuPrecoVenda.Checked)
            End If
            Try
                vExcluir.Excluir()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbentradaestoque")
                MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
        End If
        ' Runs whether the user confirmed or cancelled, so the form always returns to an empty,
        ' unlocked state with the code field focused.
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        limpagridprodutos()
        atualizagridprodutos()
        atualizagridfaturas()

        txtCodigo.Enabled = True
        txtCodigo.Focus()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Resets fields, grids and invoices and unlocks the code field. cmdAdd_Click and
    ''' cmdPesquisar_Click call it first so they start from a clean form.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        atualizagridprodutos()
        atualizagridfaturas()
        limpagridprodutos()
        limpafaturas()

        cmdCancelar.Enabled = True
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Clears the form before opening FrmConsulta modally, with this form as owner and its Tag
    ''' passed along.
    ''' </summary>
    Private Sub cmdPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        txtCodigo.Focus()

        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub


    Private Sub cbocodfornecedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocodfornecedor.GotFocus
        Me.cbocodfornecedor.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub cbotipodocumento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbotipodocumento.GotFocus
        Me.cbotipodocumento.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub cbotipodocumento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbotipodocumento.LostFocus
        Me.cbotipodocumento.BackColor = vCorPadraoCampo
    End Sub
    Private Sub txtnumdocumento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnumdocumento.GotFocus
        Me.txtnumdocumento.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub txtnumdocumento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnumdocumento.LostFocus
        Me.txtnumdocumento.BackColor = vCorPadraoCampo
    End Sub
    Private Sub mskdatadocumento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskdatadocumento.GotFocus
        Me.mskdatadocumento.SelectAll()
        Me.mskdatadocumento.BackColor = vCorDestaqueCampo
    End Sub
    ''' <summary>
    ''' When the expedition date is empty or holds only the mask literal "  /  /", it copies the
    ''' document date, so the usual case needs one entry.
    ''' </summary>
    Private Sub mskdatadocumento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskdatadocumento.LostFocus
        Me.mskdatadocumento.BackColor = vCorPadraoCampo
        If mskdataexpedicao.Text = "" Or mskdataexpedicao.Text = "  /  /" Then
            mskdataexpedicao.Text = mskdatadocumento.Text
        End If
    End Sub
    Private Sub mskdataexpedicao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskdataexpedicao.GotFocus
        Me.mskdataexpedicao.SelectAll()
        Me.mskdataexpedicao.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub mskdataexpedicao_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskdataexpedicao.LostFocus
        Me.mskdataexpedicao.BackColor = vCorPadraoCampo
    End Sub
    Private Sub mskidpedido_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskidpedido.GotFocus
        Me.mskidpedido.SelectAll()
        Me.mskidpedido.BackColor = vCorDestaqueCampo
    End Sub
    ''' <summary>
    ''' Escape closes the whole form; key code 63 is let through untouched.
    ''' </summary>
    Private Sub mskidpedido_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles mskidpedido.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = 63 Then Exit Sub
        ' Only top-row digits (48–57), keypad digits (96–105) and Backspace are kept. For any
        ' other key, the character with that key code, in either case, is removed and the caret
        ' moves to the end.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And ((e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back) Then
            ' Replace removes every occurrence, not just the one typed. For example, pressing A
            ' gives KeyValue 65, Chr(65) is "A", and the text comparison also strips any lowercase
            ' "a".
            Me.mskidpedido.Text = Replace(mskidpedido.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            Me.mskidpedido.SelectionStart = Len(mskidpedido.Text)
        End If
    End Sub
#End Region

End Class
