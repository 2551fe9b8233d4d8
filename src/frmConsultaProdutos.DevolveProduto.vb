''' <summary>The chosen product goes back to the sales forms that opened the search.</summary>
Partial Public Class frmConsultaProdutos

    Private Sub DevolveProduto()
        Select Case If(Owner Is Nothing, "", Owner.Name.ToUpper)
            Case "FRMPDV"
                frmPDV.txtPesquisaProduto.Text = lblCodigo.Text
            Case "FRMSAIDAESTOQUE"
                frmSaidaEstoque.txtPesquisaProduto.Text = lblCodigo.Text
            Case Else
                ' Opened from the menu: the product starts a new quote.
                If PodeAcessar("FRMSAIDAESTOQUE", True) Then
                    frmSaidaEstoque.Tag = lblCodigo.Text
                    frmSaidaEstoque.MdiParent = Owner
                    frmSaidaEstoque.Show()
                End If
        End Select
    End Sub

End Class
