Partial Public Class frmStatusManual

    ''' <summary>
    ''' Runs on selection change and on leaving the box; blank text or a failed lookup in tbstatus
    ''' clears the id, so typed text with no match leaves no stale id.
    ''' </summary>
    Private Sub cbostatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbostatus.SelectedIndexChanged, cbostatus.LostFocus
        If cbostatus.Text.Trim = "" OrElse Not BuscaCodigoLabel(lblidstatus, "tbstatus", "descricao", cbostatus.Text, "idstatus") Then lblidstatus.Text = ""
    End Sub

    ''' <summary>Saves the chosen manual status on the service order of lblOS.</summary>
    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        ' Both labels must be numeric; an id cleared by the handler above stops the save here.
        If Not IsNumeric(lblOS.Text) Or Not IsNumeric(lblidstatus.Text) Then
            MsgBox("Informe o status manual da OS", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim vOs As New clnOs
        vOs.idos = lblOS.Text
        vOs.idstatus = lblidstatus.Text
        Try
            vOs.EditarStatusManual()
        Catch ex As Exception
            MsgBox("Erro atualizando status manual da OS: " & vbCr & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Reached only when EditarStatusManual succeeds; an error exits in the Catch, unlogged,
        ' with the form still open.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Alteração de status manual para " & cbostatus.Text, lblOS.Text, Nothing, Nothing, "tbos")
        Me.Close()
    End Sub

End Class
