Partial Public Class frmcaixaabertura
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The row the user deletes (Del key) is checked before it goes, while it can still be read; the
    ''' remove button checks its row itself. Mono's grid raises no UserDeletingRow.
    ''' </summary>
    Private Sub dgvtbcaixadetalhes_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles dgvtbcaixadetalhes.UserDeletingRow
        ' Setting e.Cancel keeps the row in the grid. A row with an empty or zero final balance is
        ' deleted as usual.
        If e.Row.Cells("saldofinal").Value > 0 Then
            MsgBox("Existe um saldo final informado para esse item. Remoção não permitida!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Me.Text)
            e.Cancel = True

        End If
    End Sub

    Private Sub cbosupervisorabertura_LostFocus(sender As Object, e As EventArgs) Handles cbosupervisorabertura.LostFocus

    End Sub

    ''' <summary>
    ''' Only a day with a saved cash opens the log. carregaCaixa leaves "&lt;AUT&gt;" in txtCodigo
    ''' for a day not yet opened, and that text is not numeric.
    ''' </summary>
    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reopening runs in this order: the permission check, the lookup of the day's cash, then the
    ''' operator and supervisor checks. Only after all of these does it clear the cash's closing
    ''' through FecharCaixa, write the log and close this form.
    ''' </summary>
    Private Sub cmdreabrir_Click(sender As Object, e As EventArgs) Handles cmdreabrir.Click
        'reabre um caixa fechado
        If PodeAlterar(Me.Name) = False Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim vResultado As New Text.StringBuilder

        Dim obrCaixaAbertura As clnCaixaAbertura = New clnCaixaAbertura
        obrCaixaAbertura.Buscar("dataabertura", FormatoDataSql(dtpdataabertura.Text))
        If obrCaixaAbertura.NumRegistros = 0 Then
            MsgBox("O caixa de " & dtpdataabertura.Text & " não foi aberto", MsgBoxStyle.Information, Me.Text)
            dtpdataabertura.Focus()
            Exit Sub
        End If

        vResultado.Append("")
        'Validações
        'Data
        If dtpdataabertura.Text.Trim = Nothing Then
            MsgBox("Informe a data do movimento", MsgBoxStyle.Critical, "Erro")
            dtpdataabertura.Text = Date.Today
            If dtpdataabertura.Enabled = True Then
                dtpdataabertura.Focus()
            End If

            Exit Sub
        End If
        'Operador
        If IsNumeric(lbloperadorabertura.Text) = False Then
            vResultado.Append("Informe o operador do caixa")
        Else
            If txtsenhaoperador.Text.Trim = "" Then
                vResultado.Append("Informe a senha do operador do caixa")
            End If
        End If
        'Supervisor do caixa
        If IsNumeric(lblsupervisorabertura.Text) = False Then
            vResultado.Append("Informe o supervisor do caixa")
        Else
            If txtsenhasupervisor.Text.Trim = "" Then
                vResultado.Append("Informe a senha do supervisor")
            End If
        End If

        If vResultado.ToString <> "" Then
            MsgBox(vResultado.ToString, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        'fechar o caixa estando tudo ok
        Dim vCaixa As clnCaixaAbertura = New clnCaixaAbertura
        ' Only the found cash's idcaixa is carried over. The closing's date, time, operator,
        ' supervisor and final balances are set to 01/01/1900, an empty time and zeros, and
        ' FecharCaixa writes these as the closing's values.
        vCaixa.idcaixa = obrCaixaAbertura.idcaixa

        vCaixa.dataabertura = "01/01/1900"
        vCaixa.horarioabertura = ""
        vCaixa.operadorabertura = 0
        vCaixa.supervisorabertura = 0

        vCaixa.saldofinaldinheiro = 0
        vCaixa.saldofinalcheque = 0
        vCaixa.saldofinaloutros = 0
        vCaixa.saldofinaltotal = 0


        Try
            vCaixa.FecharCaixa()

            MsgBox("Caixa reaberto com sucesso", MsgBoxStyle.Information, "Sucesso")
            txtsenhaoperador.Text = ""
            txtsenhasupervisor.Text = ""

            ' The current data is read only after FecharCaixa has succeeded. It is logged together
            ' with the vdadosoriginais taken when the day was loaded.
            vdadosatuais = DadosAtuais(GroupBox1)

            'grava o log
            Call gravaLog(cbosupervisorabertura.Text, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "REABRIU O CAIXA DO DIA " & dtpdataabertura.Text.Trim, obrCaixaAbertura.idcaixa, vdadosoriginais, vdadosatuais, "tbcaixa")


            Me.Close()

        Catch ex As Exception
            ' On failure the fields are cleared and the form stays open, so nothing is logged.
            MsgBox("Ocorreu o erro: " & ex.Message)
            LimparForm(GroupBox1)
            Exit Sub
        End Try

        LimparForm(GroupBox1)
        cmdreabrir.Enabled = False


    End Sub

End Class
