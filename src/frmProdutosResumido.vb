''' <summary>
''' Quick registration of a product not found during a quote or sale: description, unit, group and prices.
''' Once saved, the product goes back to the owner form (lblCodigoProduto, lblDescricaoProduto, lblCodUnd, mskQtdProduto,
''' mskUnitarioProduto), which adds it.
''' </summary>
Public Class frmProdutosResumido

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the unit and group combos; the subgroup combo stays empty until a group is chosen.
    ''' </summary>
    Private Sub frmProdutosResumido_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        EncheComboDesc(cboUndVenda, "tbunidades", "descricao", "codunidade", "descricao")
        EncheCombo(cboCodGrupoProduto, "tbgrupoproduto", "descricao", 0, 1)
    End Sub

    Private Sub cboUndVenda_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUndVenda.SelectedIndexChanged
        ' Clearing the label first means a failed lookup leaves it empty, and cmdIncluir_Click
        ' then rejects the missing unit.
        lblUndVenda.Text = ""
        BuscaCodigoLabel(lblUndVenda, "tbunidades", "descricao", cboUndVenda.Text, "codunidade")
    End Sub

    Private Sub cboCodGrupoProduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodGrupoProduto.SelectedIndexChanged
        lblCodGrupoProduto.Text = ""
        ' A new group invalidates the previous subgroup, so its code and list are reset before the
        ' group's own subgroups are loaded.
        lblCodSubGrupo.Text = ""
        cboCodSubGrupo.Items.Clear()
        ' Subgroups are loaded only when the group's code was found, since the filter needs it as
        ' an integer.
        If BuscaCodigoLabel(lblCodGrupoProduto, "tbgrupoproduto", "descricao", cboCodGrupoProduto.Text, "codgrupoproduto") Then
            EncheComboCondicao(cboCodSubGrupo, "tbsubgrupoproduto", "descricao", 0, 2, "codgrupoproduto", "=", CInt(lblCodGrupoProduto.Text))
        End If
    End Sub

    Private Sub cboCodSubGrupo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodSubGrupo.SelectedIndexChanged
        lblCodSubGrupo.Text = ""
        If cboCodSubGrupo.Text = "" Or IsNumeric(lblCodGrupoProduto.Text) = False Then Exit Sub
        Dim vSubgrupo As New clnsubgrupoproduto
        ' The search uses both the description and the group code, so a subgroup is matched only
        ' within the chosen group.
        vSubgrupo.buscarPorCampo2("descricao", cboCodSubGrupo.Text, CInt(lblCodGrupoProduto.Text))
        If vSubgrupo.numregistros > 0 Then lblCodSubGrupo.Text = vSubgrupo.codsubgrupoproduto.ToString
    End Sub

    Private Sub Preco_KeyUp(sender As Object, e As KeyEventArgs) Handles mskPrecoCusto.KeyUp, mskPrecoDeVenda.KeyUp
        ' Tab is skipped so that leaving the field does not reformat it.
        If e.KeyCode = Keys.Tab Then Exit Sub
        Dim vCampo As MaskedTextBox = CType(sender, MaskedTextBox)
        vCampo.Text = FormataNum(vCampo, 12, e, 2)
        ' After reformatting, the caret goes back to the end so typing continues after the last
        ' digit.
        vCampo.SelectionStart = Len(vCampo.Text)
    End Sub

    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        ' Permission is checked against the full product form's name, so quick registration needs
        ' that form's insert right.
        If PodeIncluir("frmProdutos") = False Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim vMsg As New System.Text.StringBuilder
        ' Messages are collected so that all missing fields show in one box.
        If txtDescricao.Text.Trim = "" Then vMsg.Append("Informe a descrição do produto").Append(Chr(13))
        If IsNumeric(lblUndVenda.Text) = False Then vMsg.Append("Informe a unidade de venda").Append(Chr(13))
        If IsNumeric(lblCodGrupoProduto.Text) = False Then vMsg.Append("Informe o grupo do produto").Append(Chr(13))
        If vMsg.ToString <> "" Then
            MsgBox(vMsg.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vProduto As New clnprodutos
        vProduto.descricao = txtDescricao.Text.Trim
        vProduto.descricaoamp = txtDescricao.Text.Trim
        ' The reduced description is cut to at most 29 characters.
        vProduto.descricaored = Mid(reduznome(txtDescricao.Text.Trim, 29), 1, 29)
        vProduto.undvenda = CInt(lblUndVenda.Text)
        ' Purchase and sale use the same unit, in line with the conversion factor of 1 set below.
        vProduto.undcompra = CInt(lblUndVenda.Text)
        vProduto.codgrupoproduto = CInt(lblCodGrupoProduto.Text)
        If IsNumeric(lblCodSubGrupo.Text) Then vProduto.codsubgrupo = CInt(lblCodSubGrupo.Text)
        vProduto.codigodebarras = txtCodigoDeBarras.Text.Trim
        vProduto.precocusto = If(IsNumeric(mskPrecoCusto.Text), CDec(mskPrecoCusto.Text), 0)
        vProduto.precodevenda = If(IsNumeric(mskPrecoDeVenda.Text), CDec(mskPrecoDeVenda.Text), 0)
        vProduto.dataprecovenda = Today
        vProduto.statusproduto = "1"
        vProduto.tipoestoque = "1"
        vProduto.fatorconversao = 1
        vProduto.usaremos = True
        vProduto.datainclusao = Today
        vProduto.usuarioinclusao = varCodUsuario
        Try
            vProduto.gravar()
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' The code is read after gravar, so the value sent back is the one the product holds once
        ' saved.
        Devolve("lblCodigoProduto", vProduto.codproduto.ToString)
        Devolve("lblDescricaoProduto", vProduto.descricao)
        Devolve("lblCodUnd", vProduto.undvenda.ToString)
        Devolve("mskQtdProduto", "1")
        Devolve("mskUnitarioProduto", FormatNumber(vProduto.precodevenda, 2))
        Me.Close()
    End Sub

    ''' <summary>Writes the saved product into the field pNome of the form that opened this one.</summary>
    Private Sub Devolve(pNome As String, pValor As String)
        ' Without an owner nothing is returned. Find also searches nested containers, every
        ' control with that name gets the value, and none does if the name is absent.
        If Owner Is Nothing Then Exit Sub
        For Each vCampo As Control In Owner.Controls.Find(pNome, True)
            vCampo.Text = pValor
        Next
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
