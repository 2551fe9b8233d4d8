''' <summary>
''' Os botões do cadastro de produtos que abrem telas de outras partes: a pesquisa (FrmConsulta), o log
''' (frmConsultaLog), o cadastro de encargos (frmEncargos), os itens unitários (frmProdutosGradePesquisa, que lê as
''' telas de venda e de O.S.) e o histórico do estoque (frmLotes).
''' </summary>
Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa Produtos"
        FrmConsulta.Tag = "TBPRODUTOS"
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        If IsNumeric(txtCodProduto.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    ''' <summary>Abre o cadastro de encargos para um encargo novo e recarrega a lista ao voltar.</summary>
    Private Sub btnAddEncargo_Click(sender As Object, e As EventArgs) Handles btnAddEncargo.Click
        frmEncargos.Owner = Me
        frmEncargos.ShowDialog()
        EncheCombo(cboidencargo, "tbencargos", "descricao", 0, 1)
    End Sub

    ''' <summary>Abre a pesquisa dos itens unitários do produto; o item escolhido fica marcado na lista.</summary>
    Private Sub btnDetalhes_Click(sender As Object, e As EventArgs) Handles btnDetalhes.Click
        If IsNumeric(txtCodProduto.Text) = False Then Exit Sub
        frmProdutosGradePesquisa.Owner = Me
        frmProdutosGradePesquisa.lbltipo.Text = "0"
        frmProdutosGradePesquisa.lblcodproduto.Text = txtCodProduto.Text
        frmProdutosGradePesquisa.ShowDialog()
        atualizaGridGrade()
    End Sub

    Private Sub btnEditarGrade_Click(sender As Object, e As EventArgs) Handles btnEditarGrade.Click
        btnDetalhes_Click(sender, e)
    End Sub

    ''' <summary>O histórico do estoque do produto, o mesmo que o cadastro de lotes mostra.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If IsNumeric(txtCodProduto.Text) = False Then Exit Sub
        Using vLotes As New frmLotes
            vLotes.lblcodproduto.Text = txtCodProduto.Text
            vLotes.cbocodproduto.Text = txtDescricao.Text
            vLotes.Button1_Click(sender, e)
        End Using
    End Sub

End Class
