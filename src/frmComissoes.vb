''' <summary>
''' The commissions of a professional (or of all) in a period, by the document's or the posting's
''' date, with the vouchers of the period: commissions to pay, vouchers given, compensated and open,
''' and what is left for the professional; prints the list or the settlement receipt (frmImp).
''' </summary>
Public Class frmComissoes

    Private Sub frmComissoes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        EncheComboDesc(cboprofissional, "tbusuario", "Nome", "codusuario", "Nome")
        ' The period starts on the first day of the current month and ends today.
        dpDataInicial.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        dpDataFinal.Value = Date.Today
    End Sub

    Private Sub cboprofissional_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboprofissional.SelectedIndexChanged, cboprofissional.LostFocus
        ' This also runs on LostFocus, so a typed name that matches no professional empties the
        ' code. Val of an empty code is 0, which the vouchers query reads as every professional.
        If Not BuscaCodigoLabel(lblcodprofissional, "tbusuario", "Nome", cboprofissional.Text, "codusuario") Then lblcodprofissional.Text = ""
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        ' Only unpaid commissions are added to this total; paid ones are listed but left out of
        ' the balance.
        Dim vComissoes As Decimal
        dgvComissoes.Rows.Clear()
        ' The professional's code is passed twice, and the radio button passes 0 for document date
        ' or 1 for posting date.
        For Each Linha As DataRow In New clnComissoes().PesquisarRDLC(dpDataInicial.Value.ToShortDateString, dpDataFinal.Value.ToShortDateString, lblcodprofissional.Text, lblcodprofissional.Text,
                                                                      chkTodos.Checked, If(rbDataDocumento.Checked, 0, 1)).Tables(0).Rows
            dgvComissoes.Rows.Add(Linha("nome").ToString, FormatDateTime(Linha("datadoc"), DateFormat.ShortDate), FormatDateTime(Linha("datalancamento"), DateFormat.ShortDate),
                                  Linha("historico"), FormatNumber(Linha("valorbase"), 2), FormatNumber(Linha("percentual"), 2), FormatNumber(Linha("valor"), 2), If(Linha("pago"), "Sim", "Não"))
            ' Linha("pago") is used as a Boolean here and in the grid's Sim/Não column.
            If Not Linha("pago") Then vComissoes += Linha("valor")
        Next
        ' The vouchers of the professional: given in the period, compensated in it, and still open.
        Dim Vales As DataRow = New clsDados().RetornarDataSet("Select coalesce(sum(case when data between @p1 and @p2 then valor end), 0) as periodo, " &
            "coalesce(sum(case when status = 1 and datacompensacao between @p1 and @p2 then valor end), 0) as compensados, coalesce(sum(case when status = 0 then valor end), 0) as abertos " &
            "From cat.tbvales Where idprofissional = @p0 Or @p0 = 0", Val(lblcodprofissional.Text), dpDataInicial.Value.Date, dpDataFinal.Value.Date).Tables(0).Rows(0)
        lblsaldocomissoes.Text = FormatNumber(vComissoes, 2)
        lbltotalvales.Text = FormatNumber(Vales("periodo"), 2)
        lblvalorcompensad.Text = FormatNumber(Vales("compensados"), 2)
        lblsaldovales.Text = FormatNumber(Vales("abertos"), 2)
        ' What is left is the unpaid commissions minus the vouchers still open. For example,
        ' 500.00 unpaid and 120.00 open leave 380.00. Vouchers given or compensated in the period
        ' are shown but not subtracted.
        lblsaldoprofissional.Text = FormatNumber(vComissoes - Vales("abertos"), 2)
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If Not PodeImprimir(Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        ' The search runs first so that the screen matches what is printed. rbRecibo selects the
        ' settlement receipt title, and the professional's code goes into both lblCod1 and
        ' lblCod2.
        cmdPesquisar_Click(sender, e)
        frmImp.Text = If(rbRecibo.Checked, "Acerto de Comissões", "Comissões dos Profissionais")
        frmImp.lblCod1.Text = lblcodprofissional.Text
        frmImp.lblCod2.Text = lblcodprofissional.Text
        frmImp.dpDataInicial.Value = dpDataInicial.Value
        frmImp.dpDataFinal.Value = dpDataFinal.Value
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

End Class
