''' <summary>
''' Lets the user pick a table and prints it by opening frmImp as a modal dialog, passing the title
''' through frmImp's caption and the report file through its lblNomeRpt label.
''' </summary>
Public Class frmImpTabelas
    Private Sub cmdFiltrar_Click(sender As Object, e As EventArgs) Handles cmdFiltrar.Click
        ' With nothing chosen, frmImp is never touched or shown.
        If cboTabela.Text = "" Then
            MsgBox("Escolha a tabela a imprimir", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' frmImp prints the table whose title follows "TABELA DE"; three entries go by other titles.
        Select Case cboTabela.Text
            Case "Encargos/Custos"
                frmImp.Text = "TABELA DE ENCARGOS SOBRE PRODUTOS/VENDAS"
            Case "Marcas/Modelos de Produtos"
                frmImp.Text = "TABELA DE MARCAS"
            Case "Codificação de Padrões de Serviços"
                frmImp.Text = "CADASTRO DE SERVIÇOS (SERVIÇOS PADRÃO)"
            Case Else
                ' For example, "Cores" becomes "TABELA DE CORES".
                frmImp.Text = "TABELA DE " & cboTabela.Text.ToUpper
        End Select
        ' Every table uses this same report file, so only the caption tells them apart.
        frmImp.lblNomeRpt.Text = "m_tabelas.rdlc"
        ' The owner is set before ShowDialog so the dialog opens tied to this form.
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

    Private Sub frmImpTabelas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub
End Class
