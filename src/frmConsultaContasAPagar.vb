''' <summary>
''' Payables of a due-date period, by status (all, to pay, paid) and by a text in the supplier's name
''' or the history, with the totals to pay and paid; opens an account or a new one in frmContasAPagar.
''' </summary>
Public Class frmConsultaContasAPagar

    Private Sub frmConsultaContasAPagar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        Me.BackColor = vcorFundoFormPesq
        cboStatus.SelectedIndex = 0
    End Sub

    Private Sub cmdFiltrar_Click(sender As Object, e As EventArgs) Handles cmdFiltrar.Click, cboStatus.SelectedIndexChanged
        Dim vAPagar, vPago As Decimal
        Dim ds As DataSet = New clnContacorrente().PesquisarAPagar("concat(coalesce(tbfornecedores.nomerazao, ''), ' ', tbcontacorrente.historico)", "Like",
                                                                    "%" & TxtBusca.Text.Trim & "%", "System.String", mskvencimentoinicial.Text, mskvencimentofinal.Text)
        Dgv1.Rows.Clear()
        For Each Linha As DataRow In ds.Tables(0).Rows
            If (cboStatus.SelectedIndex = 1 And Linha("valorpago") > 0) Or (cboStatus.SelectedIndex = 2 And Linha("valorpago") = 0) Then Continue For
            Dim vValor As Decimal = Linha("valor") + Linha("multa") + Linha("juros") + Linha("encargos") - Linha("desconto")
            If Linha("valorpago") = 0 Then vAPagar += vValor Else vPago += Linha("valorpago")
            Dgv1.Rows.Add(Linha("idcc"), FormatDateTime(Linha("vencimento"), DateFormat.ShortDate), Linha("nomerazao").ToString, Linha("historico").ToString,
                          FormatNumber(vValor, 2), FormatNumber(Linha("valorpago"), 2), If(IsDBNull(Linha("datapgamento")), "", FormatDateTime(Linha("datapgamento"), DateFormat.ShortDate)))
        Next
        lblAPagar.Text = FormatNumber(vAPagar, 2)
        lblPago.Text = FormatNumber(vPago, 2)
        lblTotRegistros.Text = "Total de Reg.: " & Dgv1.RowCount.ToString
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click, Dgv1.CellDoubleClick
        If Dgv1.CurrentRow Is Nothing Then Exit Sub
        abreConta(Dgv1.CurrentRow.Cells("idcc").Value.ToString)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        frmContasAPagar.vNovoRegistro = True
        abreConta("999999")
    End Sub

    ''' <summary>Shows the account pIdcc in frmContasAPagar (a new one when vNovoRegistro is set there) and filters again after it closes.</summary>
    Private Sub abreConta(ByVal pIdcc As String)
        If Not PodeAcessar("frmContasAPagar", True) Then
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        frmContasAPagar.Owner = Me
        frmContasAPagar.Tag = pIdcc
        frmContasAPagar.txtCodigo.Text = pIdcc
        frmContasAPagar.ShowDialog()
        ' A dialog closed is only hidden: the next account opens in a new screen, whose Load reads it.
        frmContasAPagar.Dispose()
        cmdFiltrar_Click(Nothing, Nothing)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

End Class
