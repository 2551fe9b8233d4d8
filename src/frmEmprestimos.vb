''' <summary>
''' Loans of products to customers (Tag "1", from the menu's loans entry) and their returns (Tag
''' "2", from the returns entry): a loan is written with its products; a return records, on a
''' product of a loan, how much came back and when.
''' </summary>
Public Class frmEmprestimos
    ''' <summary>
    ''' This snapshot of GroupBox1 is taken when an existing loan is loaded. It is the "before" side
    ''' of every gravaLog call, and it is still Nothing at load time and for new loans.
    ''' </summary>
    Dim vdadosoriginais As Array
    ''' <summary>
    ''' The "after" snapshot is set only once cmdAlterar's Editar has returned. The other log calls
    ''' pass whatever value it last held.
    ''' </summary>
    Dim vdadosatuais As Array
    ''' <summary>
    ''' This flag is True only while cmdAdd calls txtCodigo_LostFocus. It forces the new-record
    ''' branch even when a loan with code 99999 exists.
    ''' </summary>
    Dim vNovoRegistro As Boolean = False

    Private Sub frmEmprestimos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        ' The change-log button is shown only when vAdmin is "3".
        btnLog.Visible = (vAdmin = "3")
        EncheComboDesc(cbocodcliente, "tbclientes", "nomerazao", "codcliente", "nomerazao")
        EncheComboDesc(cbocodproduto, "tbprodutos", "descricao", "codproduto", "descricao")
        ' Returns only write what came back; loans only write what goes out.
        Dim vDevolucao As Boolean = (Me.Tag = "2")
        ' Any Tag other than "2", including none, opens the form in loan mode with its original
        ' title.
        If vDevolucao Then Me.Text = "Devolução de itens emprestados"
        mskqtddevolvida.Enabled = vDevolucao
        mskdatadevolucao.Enabled = vDevolucao
        btnDevolver.Visible = vDevolucao
        btnadd.Visible = Not vDevolucao
        btnremove.Visible = Not vDevolucao
        Liberar(GroupBox2)
        ' The form's opening is logged as an access with record id 0.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, "tbemprestimos")
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>Loads the loan with this code, or readies a new one ("&lt;AUT&gt;") when there is none or cmdAdd asks for one.</summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' An empty or non-numeric code loads nothing and leaves the box editable. "<AUT>" is
        ' non-numeric, so leaving the box after setting up a new record changes nothing.
        If txtCodigo.Text.Trim = "" Or Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The code box stays locked for the loaded or new record until cmdCancelar enables it
        ' again.
        txtCodigo.Enabled = False
        Dim vEmprestimo As New clnEmprestimos
        vEmprestimo.Buscar("idemprestimo", CInt(txtCodigo.Text))
        ' A found loan is shown only when cmdAdd is not forcing a new record. Otherwise the Else
        ' branch prepares a blank loan dated today.
        If vEmprestimo.NumRegistros > 0 And Not vNovoRegistro Then
            If BuscaDescricao(cbocodcliente, "tbclientes", "codcliente", vEmprestimo.codcliente, "nomerazao") Then lblcodcliente.Text = vEmprestimo.codcliente
            ' An unset date (Date.MinValue) leaves mskdata as it was.
            If vEmprestimo.data > Date.MinValue Then mskdata.Text = vEmprestimo.data.ToString("dd/MM/yyyy")
            ParaAlterar(GroupBox2)
            ' The loaded values are kept as the "before" side of later alteration and deletion
            ' logs.
            vdadosoriginais = dadosatuais(GroupBox1)
        Else
            LimparForm(GroupBox1)
            txtCodigo.Text = "<AUT>"
            mskdata.Text = Date.Today.ToString("dd/MM/yyyy")
            ParaGravar(GroupBox2)
        End If
        ' The product area is enabled only for a saved loan, because "<AUT>" is not numeric.
        GroupBox3.Enabled = IsNumeric(txtCodigo.Text)
        atualizagrid()
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' The form is cleared first. The lookup of 99999 is then pushed into its new-record
        ' branch, which leaves "<AUT>" in the box.
        cmdCancelar_Click(sender, e)
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        vNovoRegistro = False
    End Sub

    Private Function critica() As String
        Dim vMsg As New System.Text.StringBuilder
        If Not IsNumeric(lblcodcliente.Text) Then vMsg.Append("Informe o cliente").Append(Chr(13))
        If Not IsDate(mskdata.Text) Then vMsg.Append("Informe a data do empréstimo").Append(Chr(13))
        Return vMsg.ToString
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
        Dim vEmprestimo As New clnEmprestimos
        ' A code is fetched beforehand only for "<AUT>" with vGerarCodigo on. Otherwise
        ' idemprestimo is left unset and the code returned by Gravar is used.
        If txtCodigo.Text = "<AUT>" And vGerarCodigo Then vEmprestimo.idemprestimo = vEmprestimo.BuscarCod
        vEmprestimo.codcliente = CInt(lblcodcliente.Text)
        vEmprestimo.data = CDate(mskdata.Text)
        Dim vCodigo As Integer
        Try
            ' The code returned by Gravar is logged and then reloaded, which switches the form to
            ' edit mode so products can be added.
            vCodigo = vEmprestimo.Gravar()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", vCodigo, vdadosoriginais, vdadosatuais, "tbemprestimos")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        MsgBox("Registro cadastrado com sucesso" & Chr(13) & "Inclua os produtos", MsgBoxStyle.Information, "Sucesso")
        txtCodigo.Text = vCodigo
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
        Dim vEmprestimo As New clnEmprestimos
        ' The loan edited is the one whose code is shown in the locked code box.
        vEmprestimo.idemprestimo = CInt(txtCodigo.Text)
        vEmprestimo.codcliente = CInt(lblcodcliente.Text)
        vEmprestimo.data = CDate(mskdata.Text)
        vEmprestimo.Editar()
        ' The after snapshot is read from GroupBox1 once Editar has returned, so the log pairs the
        ' loaded values with the saved ones.
        vdadosatuais = dadosatuais(GroupBox1)
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbemprestimos")
        MsgBox("Registro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' A blank or "<AUT>" code returns without a question.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' Any answer other than Yes cancels the deletion and leaves the form untouched, because
        ' the reset below is never reached.
        If MsgBox("Confirma a exclusão do empréstimo e de seus produtos?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        Dim vEmprestimo As New clnEmprestimos
        vEmprestimo.idemprestimo = CInt(txtCodigo.Text)
        Try
            vEmprestimo.Excluir()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbemprestimos")
            MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
        End Try
        ' The form is reset whether the deletion succeeded or failed.
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        lblcodcliente.Text = ""
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        ' Products cannot be edited until a saved loan is loaded again.
        GroupBox3.Enabled = False
        atualizagrid()
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        ' The search dialog is tagged "TBEMPRESTIMOS". If txtCodigo holds a number once the dialog
        ' closes, that loan is loaded.
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = "TBEMPRESTIMOS"
        FrmConsulta.ShowDialog()
        If IsNumeric(txtCodigo.Text) Then txtCodigo_LostFocus(sender, e)
    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        ' The log viewer opens only for a numeric code and receives this form's name through its
        ' Tag.
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        frmImp.Text = "Empréstimos"
        ' The print form receives the loan code through its lblQtd label.
        frmImp.lblQtd.Text = txtCodigo.Text
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub atualizagrid()
        ' The grid and item fields are emptied first, so a non-numeric code leaves both blank.
        Dgv1.Rows.Clear()
        limpaitem()
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        For Each r As DataRow In New clnEmprestimositens().PesquisarGrid(CInt(txtCodigo.Text)).Tables(0).Rows
            ' Quantities are shown with three decimals. A null return date is shown as an empty
            ' cell.
            Dgv1.Rows.Add(r("idemprestimoitem"), r("descricao").ToString, FormatNumber(r("qtd"), 3), FormatNumber(r("qtddevolvida"), 3),
                          If(IsDBNull(r("datadevolucao")), "", CDate(r("datadevolucao")).ToString("dd/MM/yyyy")))
        Next
        ' The item fields are cleared again, because adding rows can move the current cell and
        ' fire Dgv1_CurrentCellChanged, which fills them.
        limpaitem()
    End Sub

    Private Sub limpaitem()
        cbocodproduto.Text = ""
        lblcodproduto.Text = ""
        mskqtd.Text = ""
        mskqtddevolvida.Text = ""
        mskdatadevolucao.Text = ""
        lblidemprestimoitem.Text = ""
    End Sub

    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        Dim vMsg As New System.Text.StringBuilder
        ' All problems are collected into one message before anything is written.
        If Not IsNumeric(txtCodigo.Text) Then vMsg.Append("Grave o empréstimo antes de incluir os produtos").Append(Chr(13))
        If Not IsNumeric(lblcodproduto.Text) Then vMsg.Append("Informe o produto").Append(Chr(13))
        ' OrElse keeps CDec away from non-numeric text. Zero and negative quantities are refused.
        If Not IsNumeric(mskqtd.Text) OrElse CDec(mskqtd.Text) <= 0 Then vMsg.Append("Informe a quantidade").Append(Chr(13))
        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vItem As New clnEmprestimositens
        vItem.idemprestimo = CInt(txtCodigo.Text)
        vItem.codproduto = CInt(lblcodproduto.Text)
        vItem.qtd = CDec(mskqtd.Text)
        vItem.Gravar()
        ' Reloading the grid shows the new line and clears the item fields for the next product.
        atualizagrid()
        cbocodproduto.Focus()
    End Sub

    Private Sub btnremove_Click(sender As Object, e As EventArgs) Handles btnremove.Click
        ' lblidemprestimoitem is filled only by choosing a line in the grid, so nothing can be
        ' removed before that.
        If Not IsNumeric(lblidemprestimoitem.Text) Then
            MsgBox("Selecione na lista o produto que deseja remover", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The product name in the question is the one the chosen grid line put in cbocodproduto.
        If MsgBox("Deseja remover: " & cbocodproduto.Text & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção") = MsgBoxResult.Yes Then
            Dim vItem As New clnEmprestimositens
            vItem.idemprestimoitem = CInt(lblidemprestimoitem.Text)
            vItem.Excluir()
            atualizagrid()
        End If
    End Sub

    ''' <summary>Records the quantity returned of the chosen product; no more than was lent can come back.</summary>
    Private Sub btnDevolver_Click(sender As Object, e As EventArgs) Handles btnDevolver.Click
        Dim vMsg As New System.Text.StringBuilder
        If Not IsNumeric(lblidemprestimoitem.Text) Then vMsg.Append("Selecione na lista o produto devolvido").Append(Chr(13))
        ' OrElse guards CDec. The ElseIf runs the upper-bound check only for a positive number.
        ' The bound is the full lent quantity in mskqtd, not what is still out. For example, with
        ' 5 lent and 3 already returned, entering 4 passes.
        If Not IsNumeric(mskqtddevolvida.Text) OrElse CDec(mskqtddevolvida.Text) <= 0 Then
            vMsg.Append("Informe a quantidade devolvida").Append(Chr(13))
        ElseIf IsNumeric(mskqtd.Text) AndAlso CDec(mskqtddevolvida.Text) > CDec(mskqtd.Text) Then
            vMsg.Append("A quantidade devolvida não pode ser maior que a emprestada").Append(Chr(13))
        End If
        ' A missing return date is reported together with the quantity problems rather than on its
        ' own.
        If Not IsDate(mskdatadevolucao.Text) Then vMsg.Append("Informe a data da devolução").Append(Chr(13))
        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vItem As New clnEmprestimositens
        vItem.idemprestimoitem = CInt(lblidemprestimoitem.Text)
        vItem.qtddevolvida = CDec(mskqtddevolvida.Text)
        vItem.datadevolucao = CDate(mskdatadevolucao.Text)
        vItem.Devolver()
        ' The return is logged as an alteration of the loan, with the item id in the description.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "Devolução do item " & lblidemprestimoitem.Text, CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbemprestimos")
        ' Reloading the grid shows the updated returned quantity and date on the line.
        atualizagrid()
    End Sub

    ''' <summary>A chosen line fills the product fields; a return starts with what is still out, dated today.</summary>
    Private Sub Dgv1_CurrentCellChanged(sender As Object, e As EventArgs) Handles Dgv1.CurrentCellChanged
        ' No current row, such as after Rows.Clear, leaves the fields untouched.
        If Dgv1.CurrentRow Is Nothing Then Exit Sub
        With Dgv1.CurrentRow
            lblidemprestimoitem.Text = .Cells("idemprestimoitem").Value
            cbocodproduto.Text = .Cells("descricao").Value
            mskqtd.Text = .Cells("qtd").Value
            ' The returned quantity is pre-filled with what is still out. For example, a loan of
            ' 5.000 with 2.000 back gives 3.000.
            mskqtddevolvida.Text = FormatNumber(CDec(.Cells("qtd").Value) - CDec(.Cells("qtddevolvida").Value), 3)
            mskdatadevolucao.Text = Date.Today.ToString("dd/MM/yyyy")
        End With
    End Sub

    Private Sub cbocodcliente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodcliente.SelectedIndexChanged
        If cbocodcliente.Text.Trim = "" Then Exit Sub
        ' The chosen name is resolved to its code in lblcodcliente. An unknown name clears the
        ' combo.
        If Not BuscaCodigoLabel(lblcodcliente, "tbclientes", "nomerazao", cbocodcliente.Text, "codcliente") Then
            MsgBox("Cliente não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodcliente.Text = ""
        End If
    End Sub

    Private Sub cbocodproduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodproduto.SelectedIndexChanged
        If cbocodproduto.Text.Trim = "" Then Exit Sub
        ' Products follow the same rule as customers, resolving into lblcodproduto.
        If Not BuscaCodigoLabel(lblcodproduto, "tbprodutos", "descricao", cbocodproduto.Text, "codproduto") Then
            MsgBox("Produto não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodproduto.Text = ""
        End If
    End Sub

    Private Sub Quantidade_KeyUp(sender As Object, e As KeyEventArgs) Handles mskqtd.KeyUp, mskqtddevolvida.KeyUp
        ' Tab is ignored, so leaving the field does not reformat it again.
        If e.KeyCode = Keys.Tab Then Exit Sub
        Dim vCampo As MaskedTextBox = CType(sender, MaskedTextBox)
        ' FormataNum rebuilds the text on every key. The caret is then moved to the end so typing
        ' continues after the reformatted digits.
        vCampo.Text = FormataNum(vCampo, 9, e, 3)
        vCampo.SelectionStart = Len(vCampo.Text)
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles cbocodcliente.GotFocus, cbocodproduto.GotFocus, mskdata.GotFocus,
            mskqtd.GotFocus, mskqtddevolvida.GotFocus, mskdatadevolucao.GotFocus
        ' Handlers shared by the loan and item fields highlight whichever control has focus.
        CType(sender, Control).BackColor = vCorDestaqueCampo
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles cbocodcliente.LostFocus, cbocodproduto.LostFocus, mskdata.LostFocus,
            mskqtd.LostFocus, mskqtddevolvida.LostFocus, mskdatadevolucao.LostFocus
        ' The same fields return to the default colour when they lose focus.
        CType(sender, Control).BackColor = vCorPadraoCampo
    End Sub
End Class
