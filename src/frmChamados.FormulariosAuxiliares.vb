''' <summary>
''' The buttons of frmChamados that open forms of other parts: the searches (FrmConsulta,
''' frmConsultaPessoas), the customer register (FrmClientes), the RAT (frmImp) and the map
''' (frmGoogleMaps, which reads frmOrdemServico and FrmClientes).
''' </summary>
Partial Public Class frmChamados

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click, Button2.Click
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
    End Sub

    ''' <summary>An equipment of the customer's contracts; FrmConsulta writes it into the item fields.</summary>
    Private Sub btnaddItem_Click(sender As Object, e As EventArgs) Handles btnaddItem.Click
        If Not IsNumeric(txtcodcliente.Text) Then Exit Sub
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = "TBCLIENTECONTRATOITENSOS"
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        frmConsultaPessoas.Owner = Me
        frmConsultaPessoas.Text = "Pesquisa Clientes"
        frmConsultaPessoas.lblTabela.Text = "TbClientes"
        frmConsultaPessoas.Tag = ""
        frmConsultaPessoas.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(txtcodcliente.Text) Then Exit Sub
        FrmClientes.Owner = Me
        FrmClientes.Tag = txtcodcliente.Text
        FrmClientes.ShowDialog()
        txtcodcliente_TextChanged(sender, e)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Not PodeIncluir(FrmClientes.Name) Then Exit Sub
        FrmClientes.Owner = Me
        FrmClientes.Tag = ""
        FrmClientes.ShowDialog()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        frmGoogleMaps.Owner = Me
        frmGoogleMaps.ShowDialog()
    End Sub

    ''' <summary>The RAT of the call shown; it needs at least one item.</summary>
    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        If Not PodeImprimir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If dtvItens.Rows.Count = 0 Then
            MsgBox("Adicione pelo menos um item ao chamado para gerar o RAT", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        frmImp.Text = "RAT - Relatório de Atendimento Técnico"
        frmImp.lblCod1.Text = txtCodigo.Text
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

End Class
