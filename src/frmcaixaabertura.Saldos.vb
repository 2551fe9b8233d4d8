Partial Public Class frmcaixaabertura
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The picker's value drives the whole form. This handler also runs when code sets the value,
    ''' as the search and the reopen's date reset do.
    ''' </summary>
    Private Sub dtpdataabertura_ValueChanged(sender As Object, e As EventArgs) Handles dtpdataabertura.ValueChanged
        carregaCaixa()
    End Sub

    ''' <summary>
    ''' Shows the cash of the chosen day; for a day not opened yet, prepares its opening with the
    ''' balances the last cash closed with (and, when the operator can't be chosen, the user logged in).
    ''' </summary>
    Private Sub carregaCaixa()
        Dim Caixa As New clnCaixaAbertura
        ' The day, not a code, selects the cash. The found record's fields are then read from
        ' Caixa's properties.
        Caixa.Buscar("dataabertura", dtpdataabertura.Value.Date)
        ' When the operator can't be chosen, the user logged in has given the password already (also to reopen).
        txtsenhaoperador.Text = If(vAberturaCaixa = 0, "******", "")
        txtsenhasupervisor.Text = ""
        ' A saved cash is shown and can only be changed or deleted, so cmdIncluir is turned off.
        If Caixa.NumRegistros > 0 Then
            txtCodigo.Text = Caixa.idcaixa
            mskhorarioabertura.Text = Caixa.horarioabertura
            txtnumerocaixa.Text = Caixa.numerocaixa
            txtidcomputador.Text = Caixa.idcomputador
            ' The combos show the user names found by code. The labels keep the codes that the
            ' checks and saves read.
            BuscaDescricao(cbooperadorabertura, "tbusuario", "codusuario", Caixa.operadorabertura, "usuario")
            BuscaDescricao(cbosupervisorabertura, "tbusuario", "codusuario", Caixa.supervisorabertura, "usuario")
            lbloperadorabertura.Text = Caixa.operadorabertura
            lblsupervisorabertura.Text = Caixa.supervisorabertura
            ' Each of these assignments fires saldoinicial_TextChanged, which keeps
            ' lblsaldoinicialtotal up to date.
            msksaldoinicialdinheiro.Text = FormatNumber(Caixa.saldoinicialdinheiro, 2)
            msksaldoinicialcheque.Text = FormatNumber(Caixa.saldoinicialcheque, 2)
            msksaldoinicialoutros.Text = FormatNumber(Caixa.saldoinicialoutros, 2)
            habbotoes(0, 1, 1)
        Else
            ' "<AUT>" is not numeric. As a result the grid is filled from the last cash, and
            ' btnLog, cmdAlterar and cmdExcluir do nothing until the cash is saved.
            txtCodigo.Text = "<AUT>"
            mskhorarioabertura.Text = Now.ToString("HH:mm")
            txtidcomputador.Text = Environment.MachineName
            If vAberturaCaixa = 0 Then
                cbooperadorabertura.Text = vUsuario
                lbloperadorabertura.Text = varCodUsuario
            End If
            ' checasaldoanterior must run before the grid is loaded. It fills dgvsaldoanterior,
            ' and that grid's final balances become the new rows' opening ones.
            checasaldoanterior(True)
            habbotoes(1, 0, 0)
        End If
        carregaGridtbcaixadetalhes()
        ' The snapshot is taken after every field is loaded, so the log compares the loaded state
        ' with what the user changed.
        vdadosoriginais = dadosatuais(GroupBox1)
    End Sub

    ''' <summary>
    ''' The last cash before the chosen day must be closed (False, with a message, when it is not).
    ''' With pPreencher its closing balances are shown and become the opening ones.
    ''' </summary>
    Private Function checasaldoanterior(ByVal pPreencher As Boolean) As Boolean
        ' Only the newest cash dated before the chosen day is read. For example, with cashes on
        ' the 8th and 9th and the 10th chosen, the 9th's row comes back.
        Dim ds As DataSet = New clsDados().RetornarDataSet("Select * From cat.tbcaixa Where dataabertura < @p0 Order By dataabertura Desc Limit 1", dtpdataabertura.Value.Date)
        ' When there is no earlier cash, as for the very first one, there is nothing to copy or
        ' check.
        If ds.Tables(0).Rows.Count = 0 Then Return True
        Dim Anterior As DataRow = ds.Tables(0).Rows(0)
        ' When filling, the closed state of the earlier cash is not checked, and the function
        ' returns True.
        If pPreencher Then
            lblDataAnterior.Text = FormatDateTime(Anterior("dataabertura"), DateFormat.ShortDate)
            lblSaldoFinalDinheiro.Text = FormatNumber(Anterior("saldofinaldinheiro"), 2)
            lblSaldoFinalCheque.Text = FormatNumber(Anterior("saldofinalcheque"), 2)
            lblSaldoFinalOutros.Text = FormatNumber(Anterior("saldofinaloutros"), 2)
            lblsaldofinalanterior.Text = FormatNumber(Anterior("saldofinaltotal"), 2)
            msksaldoinicialdinheiro.Text = lblSaldoFinalDinheiro.Text
            msksaldoinicialcheque.Text = lblSaldoFinalCheque.Text
            msksaldoinicialoutros.Text = lblSaldoFinalOutros.Text
            dgvsaldoanterior.Rows.Clear()
            ' The columns must keep this order because carregaGridtbcaixadetalhes reads the form
            ' of payment, the description and the final balance by position (2, 3 and 5).
            For Each Linha As DataRow In New clnCaixadetalhes().PesquisarResumoRPT("tbcaixadetalhes.idcaixa", "=", Anterior("idcaixa")).Tables(0).Rows
                dgvsaldoanterior.Rows.Add(Linha("idcaixadetalhe"), Linha("idcaixa"), Linha("idformaefetivapg"), Linha("descricao").ToString.Trim, FormatNumber(Linha("saldoinicial"), 2), FormatNumber(Linha("saldofinal"), 2))
            Next
        ElseIf IsDBNull(Anterior("datafechamento")) Then
            MsgBox("O caixa de " & FormatDateTime(Anterior("dataabertura"), DateFormat.ShortDate) & " ainda não foi fechado." & vbCr & "Feche-o antes de abrir outro caixa", MsgBoxStyle.Exclamation, Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>The balances by form of payment of the cash; a new cash starts each with what the last one closed with.</summary>
    Private Sub carregaGridtbcaixadetalhes()
        ' The grid is rebuilt from scratch each time, so rows added but not saved are lost on
        ' reload.
        dgvtbcaixadetalhes.Rows.Clear()
        If IsNumeric(txtCodigo.Text) Then
            ' A saved cash (numeric code) shows its stored rows, with both balances as they were
            ' recorded.
            For Each Linha As DataRow In New clnCaixadetalhes().PesquisarResumoRPT("tbcaixadetalhes.idcaixa", "=", txtCodigo.Text).Tables(0).Rows
                dgvtbcaixadetalhes.Rows.Add(Linha("idcaixadetalhe"), Linha("idcaixa"), Linha("idformaefetivapg"), itemDaLista(descricao, Linha("descricao")), FormatNumber(Linha("saldoinicial"), 2), FormatNumber(Linha("saldofinal"), 2))
            Next
        Else
            For Each Linha As DataGridViewRow In dgvsaldoanterior.Rows
                ' Each row of the last cash becomes a new, unsaved row with no ids. Its opening
                ' balance is that row's final balance. For example, a cheque row that closed at
                ' 150,00 starts at 150,00 here, with a final balance of 0,00.
                dgvtbcaixadetalhes.Rows.Add("", "", Linha.Cells(2).Value, itemDaLista(descricao, Linha.Cells(3).Value), Linha.Cells(5).Value, "0,00")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first bad row and shows a message. Each row needs a form of payment and a
    ''' numeric opening balance, and no form may appear twice. An empty grid passes.
    ''' </summary>
    Private Function validarGrid() As Boolean
        Dim Formas As New List(Of String)
        For Each Linha As DataGridViewRow In dgvtbcaixadetalhes.Rows
            ' Appending "" turns an empty cell's Nothing into an empty string, so blank rows fail
            ' the check instead of raising an error.
            Dim Forma As String = Linha.Cells("descricao").Value & ""
            If Forma = "" Or Not IsNumeric(Linha.Cells("saldoinicial").Value) Then
                MsgBox("Informe a forma de pagamento e o saldo inicial de cada linha", MsgBoxStyle.Exclamation, Text)
                Return False
            End If
            ' Forms are compared by their exact text, so if two rows read DINHEIRO, the second one
            ' is rejected.
            If Formas.Contains(Forma) Then
                MsgBox("A forma de pagamento " & Forma & " está repetida", MsgBoxStyle.Exclamation, Text)
                Return False
            End If
            Formas.Add(Forma)
        Next
        Return True
    End Function

    ''' <summary>The grid's balances become the cash's (txtCodigo) balances by form of payment.</summary>
    Private Sub gravarGrid()
        Dim Detalhes As New clnCaixadetalhes
        ' The Label only holds BuscaCodigoLabel's result, which is the form's id found from its
        ' description.
        Dim Forma As New Label
        ' All of the cash's stored rows are deleted first and the grid is then written back whole,
        ' so a row removed from the grid is removed from the cash. txtCodigo must be numeric here,
        ' which cmdAlterar checks before calling.
        Detalhes.ExcluirDoCaixa(CInt(txtCodigo.Text))
        For Each Linha As DataGridViewRow In dgvtbcaixadetalhes.Rows
            BuscaCodigoLabel(Forma, "tbformaefetivapg", "descricao", Linha.Cells("descricao").Value, "idformaefetivapg")
            ' Val yields 0 when the description found no id. The "0" prefix lets an empty final
            ' balance convert: "" becomes "0", and "12,50" becomes "012,50".
            Detalhes.Gravar(CInt(txtCodigo.Text), Val(Forma.Text), CDec(Linha.Cells("saldoinicial").Value), CDec("0" & Linha.Cells("saldofinal").Value))
        Next
    End Sub

    ''' <summary>
    ''' A value of 1 enables a button, and any other value disables it.
    ''' </summary>
    Private Sub habbotoes(ByVal pIncluir As Integer, ByVal pAlterar As Integer, ByVal pExcluir As Integer)
        cmdIncluir.Enabled = pIncluir = 1
        cmdAlterar.Enabled = pAlterar = 1
        cmdExcluir.Enabled = pExcluir = 1
    End Sub

    Private Sub txtsenhaoperador_LostFocus(sender As Object, e As EventArgs) Handles txtsenhaoperador.LostFocus
        ' The result of confereSenha for the typed password and the operator code in the label is
        ' kept in caixalogado. The supervisor's result goes to supervisorlogado.
        caixalogado = confereSenha(txtsenhaoperador, lbloperadorabertura)
    End Sub

    Private Sub txtsenhasupervisor_LostFocus(sender As Object, e As EventArgs) Handles txtsenhasupervisor.LostFocus
        supervisorlogado = confereSenha(txtsenhasupervisor, lblsupervisorabertura)
    End Sub

    Private Sub cbooperadorabertura_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbooperadorabertura.SelectedIndexChanged
        If Trim(cbooperadorabertura.Text) = "" Then Exit Sub
        ' A name with no matching user empties the code label, so the opening's checks see no
        ' operator.
        If Not BuscaCodigoLabel(lbloperadorabertura, "tbusuario", "usuario", cbooperadorabertura.Text, "codusuario") Then lbloperadorabertura.Text = ""
    End Sub

    ''' <summary>
    ''' Leaving the combo with an unknown name also shows a warning and clears the combo. The
    ''' supervisor combo only has the selection lookup.
    ''' </summary>
    Private Sub cbooperadorabertura_LostFocus(sender As Object, e As EventArgs) Handles cbooperadorabertura.LostFocus
        cbooperadorabertura.BackColor = vCorPadraoCampo
        If Trim(cbooperadorabertura.Text) = "" Then Exit Sub
        If Not BuscaCodigoLabel(lbloperadorabertura, "tbusuario", "usuario", cbooperadorabertura.Text, "codusuario") Then
            MsgBox("Operador não cadastrado", MsgBoxStyle.Information, Text)
            cbooperadorabertura.Text = ""
            lbloperadorabertura.Text = ""
        End If
    End Sub

    Private Sub cbosupervisorabertura_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbosupervisorabertura.SelectedIndexChanged
        If Trim(cbosupervisorabertura.Text) = "" Then Exit Sub
        If Not BuscaCodigoLabel(lblsupervisorabertura, "tbusuario", "usuario", cbosupervisorabertura.Text, "codusuario") Then lblsupervisorabertura.Text = ""
    End Sub

    Private Sub cboidformaefetivapg_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidformaefetivapg.SelectedIndexChanged
        If Trim(cboidformaefetivapg.Text) = "" Then Exit Sub
        ' The id goes to lblidformaefetivapg, and btnAddtbcaixadetalhes copies it from there into
        ' the grid row.
        BuscaCodigoLabel(lblidformaefetivapg, "tbformaefetivapg", "descricao", cboidformaefetivapg.Text, "idformaefetivapg")
    End Sub

    ''' <summary>
    ''' Fields that are not numeric count as 0. For example, 100,00, 50,00 and an empty field give
    ''' 150,00.
    ''' </summary>
    Private Sub saldoinicial_TextChanged(sender As Object, e As EventArgs) Handles msksaldoinicialdinheiro.TextChanged, msksaldoinicialcheque.TextChanged, msksaldoinicialoutros.TextChanged
        Dim Total As Decimal = 0
        For Each Campo As MaskedTextBox In {msksaldoinicialdinheiro, msksaldoinicialcheque, msksaldoinicialoutros}
            If IsNumeric(Campo.Text) Then Total += CDec(Campo.Text)
        Next
        lblsaldoinicialtotal.Text = FormatNumber(Total, 2)
    End Sub

    Private Sub dgvtbcaixadetalhes_CellClick(sender As Object, e As EventArgs) Handles dgvtbcaixadetalhes.CellClick, dgvtbcaixadetalhes.CurrentCellChanged
        ' CurrentRow is Nothing while the grid is empty, as it is after Rows.Clear.
        If dgvtbcaixadetalhes.CurrentRow Is Nothing Then Exit Sub
        ' Copying the current row into the fields above lets btnAddtbcaixadetalhes write it back
        ' after an edit, matching it by its description.
        With dgvtbcaixadetalhes.CurrentRow
            lblidcaixadetalhes.Text = .Cells("idcaixadetalhes").Value & ""
            lblidcaixa.Text = .Cells("idcaixa").Value & ""
            cboidformaefetivapg.Text = .Cells("descricao").Value & ""
            msksaldoinicial.Text = .Cells("saldoinicial").Value & ""
            msksaldofinal.Text = .Cells("saldofinal").Value & ""
        End With
    End Sub

    Private Sub dgvtbcaixadetalhes_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvtbcaixadetalhes.CellEndEdit
        Dim Celula As DataGridViewCell = dgvtbcaixadetalhes.Rows(e.RowIndex).Cells(e.ColumnIndex)
        ' Only numbers are reformatted to two decimals. Other text stays as typed, and validarGrid
        ' rejects it in the opening balance.
        If IsNumeric(Celula.Value) Then Celula.Value = FormatNumber(Celula.Value, 2)
    End Sub

    ''' <summary>The form of payment and balances typed above the grid go into it (the form's row when it is there already).</summary>
    Private Sub btnAddtbcaixadetalhes_Click(sender As Object, e As EventArgs) Handles btnAddtbcaixadetalhes.Click
        If cboidformaefetivapg.Text.Trim = "" Or Not IsNumeric(msksaldoinicial.Text) Then
            MsgBox("Informe a forma de pagamento e o saldo inicial", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        ' The row is matched by description, so adding a form that is already listed overwrites
        ' its balances instead of repeating it.
        Dim Linha As DataGridViewRow = dgvtbcaixadetalhes.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(l) l.Cells("descricao").Value & "" = cboidformaefetivapg.Text)
        ' The typed values are read before a row is added: the first row of an empty grid becomes the
        ' current one, and CurrentCellChanged fills the fields above from it.
        Dim Valores As String() = {lblidformaefetivapg.Text, cboidformaefetivapg.Text, FormatNumber(msksaldoinicial.Text, 2), FormatNumber(CDec("0" & msksaldofinal.Text), 2)}
        ' Rows.Add() returns the new row's index.
        If Linha Is Nothing Then Linha = dgvtbcaixadetalhes.Rows(dgvtbcaixadetalhes.Rows.Add())
        Linha.Cells("idformaefetivapg").Value = Valores(0)
        Linha.Cells("descricao").Value = Valores(1)
        Linha.Cells("saldoinicial").Value = Valores(2)
        ' An empty final balance is stored as 0,00 because of the "0" prefix in Valores.
        Linha.Cells("saldofinal").Value = Valores(3)
    End Sub

    Private Sub btnRemovetbcaixadetalhes_Click(sender As Object, e As EventArgs) Handles btnRemovetbcaixadetalhes.Click
        If dgvtbcaixadetalhes.CurrentRow Is Nothing Then Exit Sub
        ' The "0" prefix makes an empty cell 0. "0,00" becomes "00,00", which is still 0, so that
        ' row is removed, while "12,50" blocks the removal.
        If CDec("0" & dgvtbcaixadetalhes.CurrentRow.Cells("saldofinal").Value) > 0 Then
            MsgBox("Existe um saldo final informado para esse item. Remoção não permitida!", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        dgvtbcaixadetalhes.Rows.Remove(dgvtbcaixadetalhes.CurrentRow)
    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Name) Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        ' Nothing is saved unless the user has the change permission, the cash is saved and the
        ' grid is valid.
        If Not IsNumeric(txtCodigo.Text) Or Not validarGrid() Then Exit Sub
        Dim Caixa As New clnCaixaAbertura
        ' The record is read back first, so properties this form doesn't set keep the values
        ' Buscar loaded.
        Caixa.Buscar("idcaixa", txtCodigo.Text)
        Caixa.numerocaixa = txtnumerocaixa.Text.Trim
        Caixa.idcomputador = txtidcomputador.Text.Trim
        Caixa.horarioabertura = mskhorarioabertura.Text.Trim
        ' Val gives 0 for an empty code label.
        Caixa.operadorabertura = Val(lbloperadorabertura.Text)
        Caixa.supervisorabertura = Val(lblsupervisorabertura.Text)
        Caixa.saldoinicialdinheiro = CDec("0" & msksaldoinicialdinheiro.Text)
        Caixa.saldoinicialcheque = CDec("0" & msksaldoinicialcheque.Text)
        Caixa.saldoinicialoutros = CDec("0" & msksaldoinicialoutros.Text)
        ' The total comes from the label that saldoinicial_TextChanged keeps in step with the
        ' three fields.
        Caixa.saldoinicialtotal = CDec(lblsaldoinicialtotal.Text)
        Try
            ' The cash is written first, then its rows, then the log. The success message shows
            ' only if all three get through.
            Caixa.Editar()
            gravarGrid()
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.alterar, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, "tbcaixa")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message)
            Exit Sub
        End Try
        MsgBox("Caixa alterado com sucesso", MsgBoxStyle.Information, "Aviso")
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Name) Then
            MsgBox("Você não possui permissão para essa operação nesse formulário", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If MsgBox("Deseja excluir a abertura do caixa de " & dtpdataabertura.Text & " ?", vbQuestion + vbYesNo, "Atenção") <> vbYes Then Exit Sub
        Dim Caixa As New clnCaixaAbertura
        ' Only the id is needed to delete.
        Caixa.idcaixa = CInt(txtCodigo.Text)
        Try
            Caixa.Excluir()
            gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.excluir, "EXCLUSÃO DO CAIXA DO DIA " & dtpdataabertura.Text, Caixa.idcaixa, vdadosoriginais, vdadosatuais, "tbcaixa")
            ' Deleting today's cash clears vCaixaAberto, the same flag the closing form clears
            ' when it closes today's cash.
            If dtpdataabertura.Value.Date = Date.Today Then vCaixaAberto = False
            MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Text)
        End Try
        ' The form is cleared whether or not the delete worked.
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        dgvtbcaixadetalhes.Rows.Clear()
        ' After clearing, only Incluir is left on, and the code field can be typed in again.
        habbotoes(1, 0, 0)
        txtCodigo.Enabled = True
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        ' FrmConsulta is shown modally with this form as owner. If txtCodigo holds a numeric code
        ' afterwards, that cash is loaded.
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        Dim Caixa As New clnCaixaAbertura
        Caixa.Buscar("idcaixa", txtCodigo.Text)
        ' Setting the date fires ValueChanged only when the date differs, so carregaCaixa is also
        ' called directly to load the chosen cash either way.
        If Caixa.NumRegistros > 0 Then dtpdataabertura.Value = Caixa.dataabertura
        carregaCaixa()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles cboidformaefetivapg.GotFocus, cbooperadorabertura.GotFocus, cbosupervisorabertura.GotFocus,
            dtpdataabertura.GotFocus, mskhorarioabertura.GotFocus, txtidcomputador.GotFocus, txtnumerocaixa.GotFocus, txtsenhaoperador.GotFocus, txtsenhasupervisor.GotFocus
        ' sender is late-bound, so every control in the Handles list gets its BackColor set.
        sender.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles cboidformaefetivapg.LostFocus, dtpdataabertura.LostFocus, mskhorarioabertura.LostFocus,
            txtidcomputador.LostFocus, txtnumerocaixa.LostFocus
        sender.BackColor = vCorPadraoCampo
    End Sub

    Private Sub Valor_GotFocus(sender As Object, e As EventArgs) Handles msksaldofinal.GotFocus, msksaldoinicial.GotFocus, msksaldoinicialcheque.GotFocus,
            msksaldoinicialdinheiro.GotFocus, msksaldoinicialoutros.GotFocus
        apagaValorZero(sender)
        ' The field's text is selected so that typing replaces it.
        sender.SelectAll()
        sender.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub Valor_KeyUp(sender As Object, e As KeyEventArgs) Handles msksaldofinal.KeyUp, msksaldoinicial.KeyUp, msksaldoinicialcheque.KeyUp,
            msksaldoinicialdinheiro.KeyUp, msksaldoinicialoutros.KeyUp
        ' Tab is skipped so that moving into the field doesn't reformat it.
        If e.KeyCode = Keys.Tab Then Exit Sub
        sender.Text = FormataNum(sender, 12, e, 2)
        ' After the text is rewritten, the caret goes back to the end.
        sender.SelectionStart = Len(sender.Text)
    End Sub

    Private Sub Valor_LostFocus(sender As Object, e As EventArgs) Handles msksaldofinal.LostFocus, msksaldoinicial.LostFocus, msksaldoinicialcheque.LostFocus,
            msksaldoinicialdinheiro.LostFocus, msksaldoinicialoutros.LostFocus
        geraValorZero(sender)
        ' On leaving, the value is shown with two decimals.
        sender.Text = FormatNumber(sender.Text, 2)
        sender.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnumerocaixa_KeyUp(sender As Object, e As KeyEventArgs) Handles txtnumerocaixa.KeyUp
        ' Any key other than a digit, a keypad digit or Backspace has the character with its key
        ' code removed from the text. The compare is textual, so case is ignored: pressing A
        ' strips every a and A.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            txtnumerocaixa.Text = Replace(txtnumerocaixa.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtnumerocaixa.SelectionStart = Len(txtnumerocaixa.Text)
        End If
    End Sub

    ''' <summary>
    ''' These events are bound to a handler with no body, so they do nothing.
    ''' </summary>
    Private Sub semAcao(sender As Object, e As EventArgs) Handles Label18.Click, lblidcaixadetalhes.TextChanged, lblsupervisorabertura.Click, lblsupervisorabertura.TextChanged,
            cbosupervisorabertura.KeyUp, txtnumerocaixa.TextChanged, txtsenhaoperador.TextChanged, txtsenhasupervisor.TextChanged, txtsenhasupervisor.KeyUp,
            msksaldoinicialcheque.MaskInputRejected, msksaldoinicialdinheiro.MaskInputRejected, msksaldoinicialoutros.MaskInputRejected, dgvtbcaixadetalhes.CellContentClick
    End Sub

    Private Sub md_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The offset is the negative of the click point, so the point clicked stays under the
            ' cursor while dragging. For example, clicked at (30, 20) with the cursor at (500,
            ' 400) on screen, the form moves to (470, 380).
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub mm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then
            Dim mousePos As Point = Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        ' Only releasing the left button ends the drag.
        If e.Button = Windows.Forms.MouseButtons.Left Then isMouseDown = False
    End Sub

    Private Sub mp_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If vFlatForm Then
            ' With vFlatForm, the form's title is drawn in white along the left edge. The origin
            ' moves to 5 pixels from the left and 15 above the bottom, and the -90° turn makes the
            ' text run upward.
            e.Graphics.TranslateTransform(5, ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90.0F)
            Using vFont As New Font("Arial", 10, FontStyle.Bold)
                e.Graphics.DrawString(Text.ToUpper, vFont, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            End Using
        End If
    End Sub

End Class
