''' <summary>O produto escolhido volta para as telas de venda (de outras partes) que abriram a consulta.</summary>
Partial Public Class frmConsultaProdutos

    Private Sub DevolveProduto()
        Select Case If(Owner Is Nothing, "", Owner.Name.ToUpper)
            Case "FRMPDV"
                frmPDV.txtPesquisaProduto.Text = lblCodigo.Text
            Case "FRMSAIDAESTOQUE"
                frmSaidaEstoque.txtPesquisaProduto.Text = lblCodigo.Text
            Case Else
                ' Aberta pelo menu: o produto começa um orçamento novo.
                If PodeAcessar("FRMSAIDAESTOQUE", True) Then
                    frmSaidaEstoque.Tag = lblCodigo.Text
                    frmSaidaEstoque.MdiParent = Owner
                    frmSaidaEstoque.Show()
                End If
        End Select
    End Sub

End Class
