''' <summary>
''' Purchase quotes and orders to a supplier (tbpedidos) with the products asked for
''' (tbpedidosprodutos); printed through frmImp as "COTAÇÃO/PEDIDO".
''' </summary>
Public Class frmPedidos
    ''' <summary>
    ''' The first snapshot of the form fields is taken when an existing record loads, and the second
    ''' after each edit. Both arrays go to every gravaLog call, so inserts and deletes log whatever
    ''' the last load or edit left in them.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    ''' <summary>
    ''' This is True only while cmdAdd_Click runs txtCodigo_LostFocus. It forces the new-record
    ''' branch even when a record with the placeholder code exists.
    ''' </summary>
    Dim vNovoRegistro As Boolean = False

    Private Sub frmPedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Tag = "TBPEDIDOS"
        ConfigForm(Me)
        ' The change-log button is shown only when vAdmin is "3".
        btnLog.Visible = (vAdmin = "3")
        EncheComboDesc(cbocodfornecedor, "tbfornecedores", "nomerazao", "codfornecedor", "nomerazao")
        EncheComboCondicao(cbocodtransportadora, "tbfornecedores", "nomerazao", 0, 6, "transportadora", "=", True)
        EncheComboDesc(cbocodproduto, "tbprodutos", "descricao", "codproduto", "descricao")
        Liberar(GroupBox2)
        ' GroupBox3 stays disabled until a numeric code is loaded, the same rule
        ' txtCodigo_LostFocus applies at its end.
        GroupBox3.Enabled = False
        ' The access entry is logged with code 0. Both snapshot arrays are still Nothing at this
        ' point.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, "tbpedidos")
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>Loads the quote with this code, or readies a new one ("&lt;AUT&gt;") when there is none or cmdAdd asks for one.</summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' Empty or non-numeric text leaves the form untouched. Because "<AUT>" is non-numeric,
        ' leaving the box again after preparing a new record does nothing.
        If txtCodigo.Text.Trim = "" Or Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The code box stays locked while a record or new entry is open. Only cmdCancelar_Click
        ' enables it again.
        txtCodigo.Enabled = False
        Dim vPedido As New clnPedidos
        vPedido.Buscar("idpedido", CInt(txtCodigo.Text))
        ' A record is loaded only when the search finds rows and no new record was requested. For
        ' example, cmdAdd's "99999" goes to the new-record branch even if record 99999 exists.
        If vPedido.NumRegistros > 0 And Not vNovoRegistro Then
            cbotipo.SelectedIndex = vPedido.tipo
            ' A stored date equal to Date.MinValue counts as no date and leaves the mask
            ' unchanged.
            If vPedido.datapedido > Date.MinValue Then mskdatapedido.Text = vPedido.datapedido.ToString("dd/MM/yyyy")
            ' The code label is filled only when the lookup returns True. Otherwise it stays
            ' blank, and critica then refuses to save for lack of a supplier.
            If BuscaDescricao(cbocodfornecedor, "tbfornecedores", "codfornecedor", vPedido.codfornecedor, "nomerazao") Then lblcodfornecedor.Text = vPedido.codfornecedor
            If BuscaDescricao(cbocodtransportadora, "tbfornecedores", "codfornecedor", vPedido.codtransportadora, "nomerazao") Then lblcodtransportadora.Text = vPedido.codtransportadora
            txtcontatofornecedor.Text = vPedido.contatofornecedor
            txttelefonefornecedor.Text = vPedido.telefonefornecedor
            txtemail.Text = vPedido.email
            txtcontatotransportadora.Text = vPedido.contatotransportadora
            txttelefonetransportadora.Text = vPedido.telefonetransportadora
            txtformapgto.Text = vPedido.formapgto
            ' The stored value is used directly as the combo index. dados saves "no selection" as
            ' 0, so a reloaded record shows the first option.
            cbotipopgtofrete.SelectedIndex = vPedido.tipopgtofrete
            txtnumcontrolefornecedor.Text = vPedido.numcontrolefornecedor
            ParaAlterar(GroupBox2)
            ' This is the baseline snapshot that the next edit's log entry compares against.
            vdadosoriginais = dadosatuais(GroupBox1)
        Else
            LimparForm(GroupBox1)
            ' "<AUT>" is not numeric, so the grid stays empty, GroupBox3 stays disabled, and
            ' printing, deleting and adding products all refuse until cmdIncluir saves the record.
            txtCodigo.Text = "<AUT>"
            cbotipo.SelectedIndex = 0
            mskdatapedido.Text = Date.Today.ToString("dd/MM/yyyy")
            ParaGravar(GroupBox2)
        End If
        GroupBox3.Enabled = IsNumeric(txtCodigo.Text)
        atualizagrid()
    End Sub

    ''' <summary>
    ''' This clears the form, then feeds a numeric placeholder so the numeric guard in
    ''' txtCodigo_LostFocus passes and its new-record branch runs. The flag is reset immediately
    ''' afterwards.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        cmdCancelar_Click(sender, e)
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        vNovoRegistro = False
    End Sub

    ''' <summary>
    ''' This returns an empty string when the record can be saved, otherwise one message per problem
    ''' separated by Chr(13). For example, a missing supplier and an invalid date give two lines.
    ''' </summary>
    Private Function critica() As String
        Dim vMsg As New System.Text.StringBuilder
        If Not IsNumeric(lblcodfornecedor.Text) Then vMsg.Append("Fornecedor é obrigatório").Append(Chr(13))
        If cbotipo.SelectedIndex < 0 Then vMsg.Append("Informe se é cotação ou pedido").Append(Chr(13))
        If Not IsDate(mskdatapedido.Text) Then vMsg.Append("Informe a data").Append(Chr(13))
        Return vMsg.ToString
    End Function

    ''' <summary>
    ''' dados must only run after critica passes, because CDate and CInt throw on the unchecked
    ''' text. idpedido is not set here; cmdAlterar_Click assigns it.
    ''' </summary>
    Private Function dados() As clnPedidos
        Dim vPedido As New clnPedidos
        vPedido.tipo = cbotipo.SelectedIndex
        vPedido.datapedido = CDate(mskdatapedido.Text)
        vPedido.codfornecedor = CInt(lblcodfornecedor.Text)
        ' Without a numeric carrier code, codtransportadora keeps the default value of a new
        ' clnPedidos.
        If IsNumeric(lblcodtransportadora.Text) Then vPedido.codtransportadora = CInt(lblcodtransportadora.Text)
        vPedido.contatofornecedor = txtcontatofornecedor.Text
        vPedido.telefonefornecedor = txttelefonefornecedor.Text
        vPedido.email = txtemail.Text
        vPedido.contatotransportadora = txtcontatotransportadora.Text
        vPedido.telefonetransportadora = txttelefonetransportadora.Text
        vPedido.formapgto = txtformapgto.Text
        ' With no selection, SelectedIndex is -1 and is saved as 0. Any positive index is kept as
        ' is.
        vPedido.tipopgtofrete = If(cbotipopgtofrete.SelectedIndex > 0, cbotipopgtofrete.SelectedIndex, 0)
        vPedido.numcontrolefornecedor = txtnumcontrolefornecedor.Text
        Return vPedido
    End Function

    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vMsg As String = critica()
        If vMsg <> "" Then
            MsgBox(vMsg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vCodigo As Integer
        Try
            ' Gravar's return value is taken as the new record's code. It is logged and then
            ' written back into txtCodigo.
            vCodigo = dados().Gravar()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", vCodigo, vdadosoriginais, vdadosatuais, "tbpedidos")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        MsgBox("Registro cadastrado com sucesso" & Chr(13) & "Inclua os produtos", MsgBoxStyle.Information, "Sucesso")
        txtCodigo.Text = vCodigo
        ' Reloading by the new code goes through the existing-record branch, because vNovoRegistro
        ' is False by now. That enables GroupBox3, so products can be added.
        txtCodigo_LostFocus(sender, e)
    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vMsg As String = critica()
        If vMsg <> "" Then
            MsgBox(vMsg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vPedido As clnPedidos = dados()
        vPedido.idpedido = CInt(txtCodigo.Text)
        vPedido.Editar()
        ' Only the current snapshot is refreshed here. vdadosoriginais still holds the snapshot
        ' from the last load, so repeated edits are each logged against that load.
        vdadosatuais = dadosatuais(GroupBox1)
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbpedidos")
        MsgBox("Registro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' Any answer other than Yes cancels the deletion.
        If MsgBox("Confirma a exclusão?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        Dim vPedido As New clnPedidos
        vPedido.idpedido = CInt(txtCodigo.Text)
        Try
            vPedido.Excluir()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbpedidos")
            MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
        End Try
        ' The form is reset whether the deletion succeeded or raised an error.
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        ' The code labels are blanked explicitly so critica and dados cannot pick up the previous
        ' record's supplier or carrier.
        lblcodfornecedor.Text = ""
        lblcodtransportadora.Text = ""
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        GroupBox3.Enabled = False
        atualizagrid()
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>FrmConsulta writes the chosen code into txtCodigo, which is then looked up.</summary>
    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        ' The form is cleared before the search. If txtCodigo holds a number once the dialog
        ' closes, that record is loaded as if the user had left the box.
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
        If IsNumeric(txtCodigo.Text) Then txtCodigo_LostFocus(sender, e)
    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        frmImp.Text = "COTAÇÃO/PEDIDO"
        ' frmImp receives the record code through lblCod1 and the document title through its Text.
        frmImp.lblCod1.Text = txtCodigo.Text
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The grid is rebuilt from the database on every call. The total is the sum of qtd times
    ''' unitario: 2.5 units at 4 plus 1 unit at 3.5 gives 13.5. A non-numeric code gives an empty
    ''' grid and a zero total.
    ''' </summary>
    Private Sub atualizagrid()
        Dgv1.Rows.Clear()
        Dim vTotal As Decimal = 0
        If IsNumeric(txtCodigo.Text) Then
            For Each r As DataRow In New clnPedidosprodutos().PesquisarGrid(CInt(txtCodigo.Text)).Tables(0).Rows
                ' The cell order must match the Dgv1 columns. Dgv1_CurrentCellChanged reads
                ' idpedidoproduto and descricao by column name.
                Dgv1.Rows.Add(r("idpedidoproduto"), r("descricao").ToString, r("codprodfornecedor"), FormatNumber(r("qtd"), 3),
                              FormatNumber(r("unitario"), 2), FormatNumber(r("qtd") * r("unitario"), 2))
                vTotal += r("qtd") * r("unitario")
            Next
        End If
        lbltotalpedido.Text = FormatNumber(vTotal, 2)
        ' Clearing the entry fields here means every add or remove also empties
        ' lblidpedidoproduto, so a deleted row's id cannot be removed twice.
        limpaitem()
    End Sub

    Private Sub limpaitem()
        cbocodproduto.Text = ""
        lblcodproduto.Text = ""
        txtcodprodfornecedor.Text = ""
        mskqtd.Text = ""
        mskunitario.Text = ""
        lblidpedidoproduto.Text = ""
    End Sub

    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        Dim vMsg As New System.Text.StringBuilder
        If Not IsNumeric(txtCodigo.Text) Then vMsg.Append("Grave o pedido antes de incluir os produtos").Append(Chr(13))
        If Not IsNumeric(lblcodproduto.Text) Then vMsg.Append("Informe o produto").Append(Chr(13))
        ' OrElse skips CDec when the text is not numeric, and a quantity of zero or less is
        ' rejected.
        If Not IsNumeric(mskqtd.Text) OrElse CDec(mskqtd.Text) <= 0 Then vMsg.Append("Informe a quantidade").Append(Chr(13))
        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vItem As New clnPedidosprodutos
        vItem.idpedido = CInt(txtCodigo.Text)
        vItem.codproduto = CInt(lblcodproduto.Text)
        vItem.codprodfornecedor = txtcodprodfornecedor.Text
        vItem.qtd = CDec(mskqtd.Text)
        ' The leading "0" turns an empty price into 0 and leaves a number's value unchanged: ""
        ' becomes "0", and "7" becomes "07", which is 7.
        vItem.unitario = CDec("0" & mskunitario.Text)
        ' Each click inserts a new item row, even for a product already listed. The refresh that
        ' follows redraws the grid and clears the entry fields.
        vItem.Gravar()
        atualizagrid()
        cbocodproduto.Focus()
    End Sub

    Private Sub btnremove_Click(sender As Object, e As EventArgs) Handles btnremove.Click
        ' lblidpedidoproduto is filled only by selecting a grid row, so a removal needs a row
        ' chosen after the last refresh.
        If Not IsNumeric(lblidpedidoproduto.Text) Then
            MsgBox("Selecione na lista o produto que deseja remover", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If MsgBox("Deseja remover: " & cbocodproduto.Text & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") = MsgBoxResult.Yes Then
            Dim vItem As New clnPedidosprodutos
            vItem.idpedidoproduto = CInt(lblidpedidoproduto.Text)
            vItem.Excluir()
            atualizagrid()
        End If
    End Sub

    Private Sub Dgv1_CurrentCellChanged(sender As Object, e As EventArgs) Handles Dgv1.CurrentCellChanged
        ' CurrentRow is Nothing while the grid is cleared or empty, so the labels are left alone
        ' then.
        If Dgv1.CurrentRow Is Nothing Then Exit Sub
        lblidpedidoproduto.Text = Dgv1.CurrentRow.Cells("idpedidoproduto").Value
        cbocodproduto.Text = Dgv1.CurrentRow.Cells("descricao").Value
    End Sub

    Private Sub cbocodfornecedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodfornecedor.SelectedIndexChanged
        If cbocodfornecedor.Text.Trim = "" Then Exit Sub
        ' On success, the label passed in receives the code that critica and dados read. On
        ' failure, the combo text is emptied and the label keeps its old value.
        If Not BuscaCodigoLabel(lblcodfornecedor, "tbfornecedores", "nomerazao", cbocodfornecedor.Text, "codfornecedor") Then
            MsgBox("Fornecedor não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodfornecedor.Text = ""
        End If
    End Sub

    Private Sub cbocodtransportadora_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodtransportadora.SelectedIndexChanged
        If cbocodtransportadora.Text.Trim = "" Then Exit Sub
        If Not BuscaCodigoLabel(lblcodtransportadora, "tbfornecedores", "nomerazao", cbocodtransportadora.Text, "codfornecedor") Then
            MsgBox("Transportadora não cadastrada", MsgBoxStyle.Information, Me.Text)
            cbocodtransportadora.Text = ""
        End If
    End Sub

    Private Sub cbocodproduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodproduto.SelectedIndexChanged
        If cbocodproduto.Text.Trim = "" Then Exit Sub
        If Not BuscaCodigoLabel(lblcodproduto, "tbprodutos", "descricao", cbocodproduto.Text, "codproduto") Then
            MsgBox("Produto não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodproduto.Text = ""
        End If
    End Sub

    Private Sub Numero_KeyUp(sender As Object, e As KeyEventArgs) Handles mskqtd.KeyUp, mskunitario.KeyUp
        ' Tab is ignored so moving focus does not reformat the field. Quantities get 3 decimals
        ' and prices 2, and the caret is moved to the end so typing continues after the
        ' reformatted text.
        If e.KeyCode = Keys.Tab Then Exit Sub
        Dim vCampo As MaskedTextBox = CType(sender, MaskedTextBox)
        vCampo.Text = FormataNum(vCampo, 12, e, If(vCampo Is mskqtd, 3, 2))
        vCampo.SelectionStart = Len(vCampo.Text)
    End Sub

    ''' <summary>
    ''' One shared handler highlights every listed field on focus, and Campo_LostFocus restores the
    ''' default colour.
    ''' </summary>
    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles cbocodfornecedor.GotFocus, cbocodtransportadora.GotFocus, cbocodproduto.GotFocus,
            mskdatapedido.GotFocus, mskqtd.GotFocus, mskunitario.GotFocus, txtcontatofornecedor.GotFocus, txttelefonefornecedor.GotFocus, txtemail.GotFocus,
            txtcontatotransportadora.GotFocus, txttelefonetransportadora.GotFocus, txtformapgto.GotFocus, txtnumcontrolefornecedor.GotFocus, txtcodprodfornecedor.GotFocus
        CType(sender, Control).BackColor = vCorDestaqueCampo
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles cbocodfornecedor.LostFocus, cbocodtransportadora.LostFocus, cbocodproduto.LostFocus,
            mskdatapedido.LostFocus, mskqtd.LostFocus, mskunitario.LostFocus, txtcontatofornecedor.LostFocus, txttelefonefornecedor.LostFocus, txtemail.LostFocus,
            txtcontatotransportadora.LostFocus, txttelefonetransportadora.LostFocus, txtformapgto.LostFocus, txtnumcontrolefornecedor.LostFocus, txtcodprodfornecedor.LostFocus
        CType(sender, Control).BackColor = vCorPadraoCampo
    End Sub
End Class
