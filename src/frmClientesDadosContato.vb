''' <summary>
''' The phones and e-mail of the client in lblCodCliente, shown and corrected from the service
''' orders list (frmConsultaServicos).
''' </summary>
Public Class frmClientesDadosContato

    Private Sub frmClientesDadosContato_Load(sender As Object, e As EventArgs) Handles Me.Load
        ConfigForm(Me)
        Dim objClientes As New clnclientes
        ' The opener must set lblCodCliente before the form loads. Val makes an empty label 0.
        objClientes.codcliente = Val(lblCodCliente.Text)
        objClientes.buscar()
        msktelefonefixo.Text = objClientes.telefonegeral
        mskcelular1.Text = objClientes.telefonecelular
        txtEmailGeral.Text = objClientes.emailgeral
    End Sub

    ''' <summary>
    ''' Only the contact fields are validated, and each one only when it is filled, so clearing a
    ''' field is allowed.
    ''' </summary>
    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If mskcelular1.Text.Trim <> "" And Not isValidTelefoneCelular(mskcelular1.Text) Then
            MsgBox("O número de celular informado não é válido!", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If txtEmailGeral.Text.Trim <> "" And Not validEmail(txtEmailGeral.Text) Then
            MsgBox("E-mail não é válido", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The client is read again and only the phones, e-mail and change date are overwritten, so
        ' the rest of the record is saved as it was stored. An unknown code returns without saving
        ' or closing.
        Dim objClientes As New clnclientes
        objClientes.codcliente = Val(lblCodCliente.Text)
        objClientes.buscar()
        If objClientes.NumRegistros = 0 Then Exit Sub
        objClientes.telefonegeral = msktelefonefixo.Text
        objClientes.telefonecelular = mskcelular1.Text
        objClientes.emailgeral = txtEmailGeral.Text.Trim
        objClientes.dataultimaalteracao = Date.Today
        Try
            objClientes.editar()
            ' The log note carries the service order number taken from lblidOS.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "Dados de contato OS " & lblidOS.Text, objClientes.codcliente, Nothing, Nothing, "tbclientes")
        Catch ex As Exception
            ' On error the form stays open with the typed values.
            MsgBox("Ocorreu o erro: " & ex.Message, vbOKOnly)
            Exit Sub
        End Try
        Me.Close()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
