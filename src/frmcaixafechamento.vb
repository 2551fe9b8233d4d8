''' <summary>
''' Closes the cash of a day: operator and supervisor with their passwords, and the final balances,
''' proposed as the opening ones plus the day's entries less its exits of each kind (money, cheque,
''' others); each form of payment's final balance is kept for the next opening.
''' </summary>
Public Class frmcaixafechamento

    Private Sub frmcaixafechamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Tag = "TBCAIXA"
        ConfigForm(Me)
        EncheCombo(cbooperador, "tbusuario", "nome", 0, 1)
        ' The supervisor list is filtered by the conditions passed on perfilsistema and
        ' perfilempresa.
        EncheComboCondicao2Ou(cbosupervisor, "tbusuario", "nome", 0, 1, "perfilsistema", ">=", "'1'", "perfilempresa", ">=", "'3'")
        dtpdataabertura.Value = Date.Today
        ' Setting the date to today fires ValueChanged when the value changes. carregaCaixa is
        ' also called directly so the form loads even when the value did not change.
        carregaCaixa()
    End Sub

    Private Sub dtpdataabertura_ValueChanged(sender As Object, e As EventArgs) Handles dtpdataabertura.ValueChanged
        carregaCaixa()
    End Sub

    Private Sub carregaCaixa()
        ' The form has three states: no cash for the day, a closed cash showing its stored final
        ' balances, and an open cash whose final balances are proposed from the day's movement.
        Dim Caixa As New clnCaixaAbertura
        Caixa.Buscar("dataabertura", dtpdataabertura.Value.Date)
        ' An empty code marks a day with no cash.
        txtCodigo.Text = If(Caixa.NumRegistros > 0, Caixa.idcaixa.ToString, "")
        lblsaldoinicialdinheiro.Text = FormatNumber(Caixa.saldoinicialdinheiro, 2)
        lblsaldoinicialcheque.Text = FormatNumber(Caixa.saldoinicialcheque, 2)
        lblsaldoinicialoutros.Text = FormatNumber(Caixa.saldoinicialoutros, 2)
        lblsaldoinicialtotal.Text = FormatNumber(Caixa.saldoinicialdinheiro + Caixa.saldoinicialcheque + Caixa.saldoinicialoutros, 2)
        ' Closing is only allowed for a cash that exists and has no closing date.
        cmdFechar.Enabled = Caixa.NumRegistros > 0 AndAlso Not IsDate(Caixa.datafechamento)
        If Caixa.NumRegistros = 0 Then
            lblSituacao.Text = "O caixa deste dia não foi aberto"
        ElseIf IsDate(Caixa.datafechamento) Then
            lblSituacao.Text = "Caixa fechado em " & FormatDateTime(CDate(Caixa.datafechamento), DateFormat.ShortDate)
            msksaldofinaldinheiro.Text = FormatNumber(Caixa.saldofinaldinheiro, 2)
            msksaldofinalcheque.Text = FormatNumber(Caixa.saldofinalcheque, 2)
            msksaldofinaloutros.Text = FormatNumber(Caixa.saldofinaloutros, 2)
        Else
            lblSituacao.Text = "Caixa aberto"
            ' Each kind starts from its opening balance and adds the day's net by especie: DI
            ' counts as money, CH as cheque, and any other code as others. For example, money
            ' opened at 100,00 with 300,00 in and 50,00 out proposes 350,00.
            Dim vDinheiro As Decimal = Caixa.saldoinicialdinheiro, vCheque As Decimal = Caixa.saldoinicialcheque, vOutros As Decimal = Caixa.saldoinicialoutros
            For Each Linha As DataRow In New clnCaixamovimento().ResumoDoDia(dtpdataabertura.Value.Date).Tables(0).Rows
                Select Case Linha("especie").ToString
                    Case "DI" : vDinheiro += Linha("entradas") - Linha("saidas")
                    Case "CH" : vCheque += Linha("entradas") - Linha("saidas")
                    Case Else : vOutros += Linha("entradas") - Linha("saidas")
                End Select
            Next
            msksaldofinaldinheiro.Text = FormatNumber(vDinheiro, 2)
            msksaldofinalcheque.Text = FormatNumber(vCheque, 2)
            msksaldofinaloutros.Text = FormatNumber(vOutros, 2)
            ' The logged user is proposed as operator, and the combo's TextChanged handler looks
            ' up the code.
            cbooperador.Text = vUsuario
        End If
        ' The total is summed here too, because setting text to the value it already has raises no
        ' TextChanged.
        somaSaldoFinal()
    End Sub

    Private Sub somaSaldoFinal() Handles msksaldofinaldinheiro.TextChanged, msksaldofinalcheque.TextChanged, msksaldofinaloutros.TextChanged
        Dim Total As Decimal = 0
        For Each Campo As MaskedTextBox In {msksaldofinaldinheiro, msksaldofinalcheque, msksaldofinaloutros}
            If IsNumeric(Campo.Text) Then Total += CDec(Campo.Text)
        Next
        ' Non-numeric fields count as 0.
        lblsaldofinaltotal.Text = FormatNumber(Total, 2)
    End Sub

    Private Sub cmdFechar_Click(sender As Object, e As EventArgs) Handles cmdFechar.Click
        If Not PodeAlterar(Name) Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        Dim sMsg As New System.Text.StringBuilder
        ' Each missing item adds its own line, so one message lists them all.
        If Not IsNumeric(lbloperador.Text) Or txtsenhaoperador.Text = "" Then sMsg.Append("Informe o operador do caixa e a sua senha").Append(vbCr)
        If Not IsNumeric(lblsupervisor.Text) Or txtsenhasupervisor.Text = "" Then sMsg.Append("Informe o supervisor do caixa e a sua senha").Append(vbCr)
        If sMsg.ToString <> "" Then MsgBox(sMsg.ToString, MsgBoxStyle.Information, Text) : Exit Sub

        Dim Caixa As New clnCaixaAbertura
        ' txtCodigo holds a code here, since cmdFechar is only enabled for an existing cash.
        Caixa.idcaixa = CInt(txtCodigo.Text)
        ' FecharCaixa takes the closing's date, time, operator and supervisor from the opening's fields.
        Caixa.dataabertura = Date.Today
        Caixa.horarioabertura = Now.ToString("HH:mm")
        Caixa.operadorabertura = CInt(lbloperador.Text)
        Caixa.supervisorabertura = CInt(lblsupervisor.Text)
        ' A final balance that is not numeric is closed as 0.
        Caixa.saldofinaldinheiro = CDec(If(IsNumeric(msksaldofinaldinheiro.Text), msksaldofinaldinheiro.Text, 0))
        Caixa.saldofinalcheque = CDec(If(IsNumeric(msksaldofinalcheque.Text), msksaldofinalcheque.Text, 0))
        Caixa.saldofinaloutros = CDec(If(IsNumeric(msksaldofinaloutros.Text), msksaldofinaloutros.Text, 0))
        ' The total is the label that somaSaldoFinal keeps in step with the three fields.
        Caixa.saldofinaltotal = CDec(lblsaldofinaltotal.Text)
        Try
            ' FecharCaixa, the per-form balances and the log run in this order. If one throws, the
            ' remaining steps, the flag and the reload are skipped.
            Caixa.FecharCaixa()
            gravaSaldosFinais(Caixa.idcaixa)
            gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.outro, "FECHAMENTO DO CAIXA DO DIA " & dtpdataabertura.Text, Caixa.idcaixa, Nothing, Nothing, "tbcaixa")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message)
            Exit Sub
        End Try
        ' Closing today's cash clears vCaixaAberto.
        If dtpdataabertura.Value.Date = Date.Today Then vCaixaAberto = False
        txtsenhaoperador.Text = ""
        txtsenhasupervisor.Text = ""
        MsgBox("Caixa fechado com sucesso", MsgBoxStyle.Information, "Sucesso")
        ' Reloading shows the cash as closed and turns cmdFechar off.
        carregaCaixa()
    End Sub

    ''' <summary>Each form of payment of the cash ends with its opening balance plus what it moved on the day.</summary>
    Private Sub gravaSaldosFinais(ByVal pIdCaixa As Integer)
        ' Each form of payment maps to {opening, final}. The cash's rows start with the final
        ' balance equal to the opening one.
        Dim Saldos As New Dictionary(Of Integer, Decimal())
        For Each Linha As DataRow In New clnCaixadetalhes().PesquisarResumoRPT("tbcaixadetalhes.idcaixa", "=", pIdCaixa).Tables(0).Rows
            ' A form listed twice keeps the later row's opening balance.
            Saldos(Linha("idformaefetivapg")) = New Decimal() {Linha("saldoinicial"), Linha("saldoinicial")}
        Next
        ' The day's movement adds each form's entries less its exits to the final balance. A form
        ' that moved but had no row starts at {0, 0}. For example, a cheque row opened at 150,00
        ' with 200,00 in and 20,00 out ends at 330,00.
        For Each Linha As DataRow In New clnCaixamovimento().ResumoDoDia(dtpdataabertura.Value.Date).Tables(0).Rows
            If Not Saldos.ContainsKey(Linha("idformaefetivapg")) Then Saldos(Linha("idformaefetivapg")) = New Decimal() {0, 0}
            Saldos(Linha("idformaefetivapg"))(1) += Linha("entradas") - Linha("saidas")
        Next
        Dim Detalhes As New clnCaixadetalhes
        ' The stored rows are replaced by the computed ones.
        Detalhes.ExcluirDoCaixa(pIdCaixa)
        For Each Forma As KeyValuePair(Of Integer, Decimal()) In Saldos
            Detalhes.Gravar(pIdCaixa, Forma.Key, Forma.Value(0), Forma.Value(1))
        Next
    End Sub

    Private Sub cbooperador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbooperador.SelectedIndexChanged, cbooperador.TextChanged
        ' This handler is also bound to TextChanged, so a typed name is looked up as well. An
        ' unknown name empties the label, and closing is then refused.
        If Not BuscaCodigoLabel(lbloperador, "tbusuario", "usuario", cbooperador.Text, "codusuario") Then lbloperador.Text = ""
    End Sub

    Private Sub cbosupervisor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbosupervisor.SelectedIndexChanged, cbosupervisor.TextChanged
        If Not BuscaCodigoLabel(lblsupervisor, "tbusuario", "usuario", cbosupervisor.Text, "codusuario") Then lblsupervisor.Text = ""
    End Sub

    Private Sub txtsenhaoperador_LostFocus(sender As Object, e As EventArgs) Handles txtsenhaoperador.LostFocus
        ' confereSenha's result is not stored here. The closing only checks that the password
        ' fields are filled.
        confereSenha(txtsenhaoperador, lbloperador)
    End Sub

    Private Sub txtsenhasupervisor_LostFocus(sender As Object, e As EventArgs) Handles txtsenhasupervisor.LostFocus
        confereSenha(txtsenhasupervisor, lblsupervisor)
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles cbooperador.GotFocus, cbosupervisor.GotFocus, txtsenhaoperador.GotFocus, txtsenhasupervisor.GotFocus,
            dtpdataabertura.GotFocus, msksaldofinaldinheiro.GotFocus, msksaldofinalcheque.GotFocus, msksaldofinaloutros.GotFocus
        sender.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles cbooperador.LostFocus, cbosupervisor.LostFocus, dtpdataabertura.LostFocus
        sender.BackColor = vCorPadraoCampo
    End Sub

    Private Sub Valor_KeyUp(sender As Object, e As KeyEventArgs) Handles msksaldofinaldinheiro.KeyUp, msksaldofinalcheque.KeyUp, msksaldofinaloutros.KeyUp
        ' Tab is skipped so that entering the field doesn't reformat it. After the text is
        ' rewritten, the caret returns to the end.
        If e.KeyCode = Keys.Tab Then Exit Sub
        sender.Text = FormataNum(sender, 12, e, 2)
        sender.SelectionStart = Len(sender.Text)
    End Sub

    Private Sub Valor_LostFocus(sender As Object, e As EventArgs) Handles msksaldofinaldinheiro.LostFocus, msksaldofinalcheque.LostFocus, msksaldofinaloutros.LostFocus
        geraValorZero(sender)
        ' Leaving shows the value with two decimals, which fires somaSaldoFinal.
        sender.Text = FormatNumber(sender.Text, 2)
        sender.BackColor = vCorPadraoCampo
    End Sub

    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        ' The log only opens for a day that has a cash.
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

End Class
