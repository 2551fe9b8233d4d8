''' <summary>
''' Asks for the password of the seller chosen on the calling form (its owner; its name comes in Tag) before a
''' sale goes on; vVendedorLogado answers whether it was right.
''' </summary>
Public Class frmSolicitaSenha
    Private vVendedor As New clnUsuario

    ''' <summary>Runs each time the dialog is shown (the default instance is kept between showings).</summary>
    Private Sub frmSolicitaSenha_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        vVendedorLogado = False
        vVendedor = New clnUsuario
        txtSenha.Text = ""
        If Me.Tag = "frmSaidaEstoque" Then
            vVendedor.Buscar("codusuario", CType(Me.Owner, frmSaidaEstoque).lblIdVendedor.Text)
        End If
        lblVendedor.Text = vVendedor.nome
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Dim CRY As New ClsCrypto
        If vVendedor.NumRegistros = 1 AndAlso txtSenha.Text <> "" AndAlso
           txtSenha.Text.ToLower = CRY.clsCrypto(vVendedor.senhausuario, False, vVendedor.usuario, True).ToLower Then
            vVendedorLogado = True
            Me.Close()
        Else
            MsgBox("Senha incorreta!", MsgBoxStyle.Critical, Me.Text)
            txtSenha.Text = ""
            txtSenha.Focus()
        End If
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
