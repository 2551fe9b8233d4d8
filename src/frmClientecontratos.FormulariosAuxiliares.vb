''' <summary>
''' The buttons of frmClientecontratos that open forms of other parts: the search (FrmConsulta),
''' the log (frmConsultaLog) and the printing of the items under contract (frmImp).
''' </summary>
Partial Public Class frmClientecontratos

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If Not PodeImprimir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        frmImp.Text = "Itens sob contrato"
        frmImp.lblCod1.Text = txtCodigo.Text
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

End Class
