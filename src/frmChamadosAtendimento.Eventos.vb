Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports FluentFTP
Imports System.Drawing

Partial Public Class frmChamadosAtendimento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the budget from lblValorServicos and lblValorPecas. The plain sum goes to
    ''' lblTotalOrcamento, and the value after the percentage adjustments goes to mskvalorcobrado.
    ''' atualizagridItens calls it with False after every reload of the items, so at that point the
    ''' charged field simply receives the unadjusted total.
    ''' </summary>
    Private Sub AtualizaValorOrcamento(pUsarPercentual As Boolean)
        'pUsarPercentual - Informar se deve ser utilizado o percentual nos cálculos

        Dim lValorPecas As Decimal
        Dim lValorServ As Decimal
        Dim lValorTotal As Decimal

        ' The leading "0" makes an empty label convert to zero instead of failing.
        lValorServ = CDec("0" & lblValorServicos.Text)
        lValorPecas = CDec("0" & lblValorPecas.Text)

        lValorTotal = lValorServ + lValorPecas
        ' lblTotalOrcamento always shows the unadjusted sum whatever the percentages are, e.g.
        ' services 50 and parts 100 give 150.00.
        lblTotalOrcamento.Text = FormatNumber(lValorTotal, 2)

        'Calcula o valor do percentual de desconto/acréscimo
        '===================================================

        'Total
        '-----
        Dim lTotal As Decimal = lValorTotal

        'Peças
        '-----
        'Percentuais
        Dim lValorDescontoPec As Decimal
        Dim lValorAcrescimoPec As Decimal

        'Serviço
        '-------
        'Percentuais
        Dim lValorDescontoServ As Decimal
        Dim lValorAcrescimoServ As Decimal

        ' When percentages are not used, the four adjustment amounts stay zero, so the charged
        ' value equals the plain total and the stored amounts keep their previous values.
        If pUsarPercentual Then
            ' The four form percentages are converted to Decimal so that all the arithmetic below
            ' stays in Decimal.
            Dim lPercDescontoPg As New Decimal(Me.vPercDescontoPg)
            Dim lPercAcrescimoPg As New Decimal(Me.vPercAcrescimoPg)

            Dim lPercDescontoServ As New Decimal(Me.vPercDescontoServ)
            Dim lPercAcrescimoServ As New Decimal(Me.vPercAcrescimoServ)

            ' Each percentage applies only to its own base: the parts percentages to the parts
            ' value and the service percentages to the services value, never to the total. For
            ' example, a 5% surcharge on 80 in services gives 4.
            lValorDescontoPec = lValorPecas * (lPercDescontoPg / 100)
            lValorAcrescimoPec = lValorPecas * (lPercAcrescimoPg / 100)

            lValorDescontoServ = lValorServ * (lPercDescontoServ / 100)
            lValorAcrescimoServ = lValorServ * (lPercAcrescimoServ / 100)

            ' Stored amounts are rounded to two decimal places, e.g. 10% of 33.33 in parts gives
            ' 3.333, which is stored as 3.33.
            Me.vAcrescimoPg = CDbl(FormatNumber(lValorAcrescimoPec, 2))
            Me.vDescontoPg = CDbl(FormatNumber(lValorDescontoPec, 2))
            Me.vAcrescimoServ = CDbl(FormatNumber(lValorAcrescimoServ, 2))
            Me.vDescontoServ = CDbl(FormatNumber(lValorDescontoServ, 2))
        End If

        ' Example: parts 100 with a 10% discount and services 50 with a 20% surcharge give 150 -
        ' 10 + 10 = 150.
        lTotal = lTotal + lValorAcrescimoPec + lValorAcrescimoServ - (lValorDescontoPec + lValorDescontoServ)
        ' The charged value is built from the unrounded amounts and rounded once here, e.g. parts
        ' 33.33 less a 10% discount of 3.333 gives 29.997, shown as 30.00.
        mskvalorcobrado.Text = FormatNumber(lTotal, 2)
    End Sub
    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    ''' <summary>
    ''' The cancellation reason and date can be edited only while the call is marked as cancelled.
    ''' </summary>
    Private Sub chkcancelado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkcancelado.CheckedChanged
        txtmotivocancelamento.Enabled = chkcancelado.Checked
        dtpdatacancelamento.Enabled = chkcancelado.Checked
    End Sub

    ''' <summary>
    ''' Any way of closing the window goes through the same steps as the cancel button.
    ''' </summary>
    Private Sub frmChamadosAtendimento_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The close itself is never cancelled here. The clearing also runs after
        ' btnConfirmarOperacao_Click has saved the call and called Close.
        cmdCancelar_Click(sender, e)
    End Sub

#Region "Descritivo curto"
    'Define a variável global Mouse Down
    'Mover o form, pela barra de titulo
    'Mouse Move
    'Mouse Up
    'Mover o form, pela barra de titulo

#End Region
    Private Sub md_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        ' Only the left button starts a drag, and isMouseDown stays True until mu_MouseUp sees the
        ' left button released.
        If e.Button = MouseButtons.Left Then
            ' The click point is stored negated so the window keeps the same distance from the
            ' cursor while dragging, e.g. a click at (30,10) with the cursor at (500,300) puts the
            ' window at (470,290).
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub mm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isMouseDown = True Then
            ' Control.MousePosition is in screen coordinates, so offsetting it by the negated
            ' click point gives the window's new top-left corner directly.
            Dim mousePos As Point = Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            isMouseDown = False
        End If
    End Sub

    ''' <summary>
    ''' When vFlatForm is set, the form's title is drawn upper-cased in white bold Arial 10 along
    ''' the left edge.
    ''' </summary>
    Private Sub mp_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If vFlatForm = True Then
            Dim myFont1 As Font
            Dim stringToPrint1 As String = Me.Text
            Dim Arial As String = "Arial"
            myFont1 = New Font(Arial, 10, FontStyle.Bold)
            Dim Texto1 As String = stringToPrint1.ToUpper
            ' The origin moves near the bottom-left, and rotating by -90 degrees makes the title
            ' read from bottom to top.
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(Texto1, myFont1, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            ' The font is created anew on every paint and is disposed here.
            myFont1.Dispose()
        End If
    End Sub

    Private Sub frmChamadosAtendimento_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus goes back to txtCodigo only while it is still enabled, that is, before
        ' carregaChamado has locked it.
        If IsNumeric(txtCodigo.Text) And txtCodigo.Enabled Then txtCodigo.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub CmdPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frmChamadosAtendimento_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The combos are filled before the call is loaded, and the call is loaded here only if
        ' txtCodigo already holds a number when the form opens.
        ConfigForm(Me)
        EncheCombo(cboTipoEquipamento, "tbtipoequipamento", "descricao", 0, 1)
        EncheCombo(cbocodtecnico, "tbusuario", "codusuario", 0, 1)
        PopulaComboDefeito(cbodefeitoconstatado, "")
        If IsNumeric(txtCodigo.Text) Then carregaChamado()
    End Sub

    Private Sub frmChamadosAtendimento_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F3 and F4 do the same as the save-item and remove-item buttons, including their checks
        ' that an item is shown.
        Select Case e.KeyValue
            Case Keys.F3
                btnAlteraProduto_Click(sender, e)
            Case Keys.F4
                btnRemoveProduto_Click(sender, e)
        End Select
    End Sub

    Private Sub frmChamadosAtendimento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is swallowed and sent on as Tab, so it moves to the next field. Character code 39
        ' is swallowed and replaced by an End key press.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        ElseIf e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub campos_GotFocus(sender As Object, e As EventArgs) Handles cbodefeitoconstatado.GotFocus, mskvalor.GotFocus, mskvalordeslocamento.GotFocus,
        txtdescacessorios.GotFocus, txtdescdefeitoconstatado.GotFocus, txtmotivocancelamento.GotFocus, txtnrlacre.GotFocus, txtnrpatrimonio.GotFocus,
        txtnrserie.GotFocus, txtqtdacessorios.GotFocus, txttensaochegada.GotFocus
        ' The highlight is undone by campos_LostFocus or, for mskvalordeslocamento and
        ' cbodefeitoconstatado, by their own LostFocus handlers.
        CType(sender, Control).BackColor = vCorDestaqueCampo
    End Sub

    Private Sub campos_LostFocus(sender As Object, e As EventArgs) Handles cboDefeitoPadrao.LostFocus, mskvalor.LostFocus,
        txtdescacessorios.LostFocus, txtdescdefeitoconstatado.LostFocus, txtmotivocancelamento.LostFocus, txtnrlacre.LostFocus, txtnrpatrimonio.LostFocus,
        txtnrserie.LostFocus, txtqtdacessorios.LostFocus, txttensaochegada.LostFocus
        CType(sender, Control).BackColor = vCorPadraoCampo
    End Sub

    Private Sub campos_TextChanged(sender As Object, e As EventArgs) Handles txtdescacessorios.TextChanged, txtdescdefeitoconstatado.TextChanged,
        txtmotivocancelamento.TextChanged, txtnrlacre.TextChanged, txtnrpatrimonio.TextChanged, txtnrserie.TextChanged, txtqtdacessorios.TextChanged,
        txttensaochegada.TextChanged, dtvItens.CellContentClick

    End Sub

    Private Sub mascaras_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskvalor.MaskInputRejected, mskvalordeslocamento.MaskInputRejected

    End Sub

    Private Sub valores_KeyUp(sender As Object, e As KeyEventArgs) Handles mskvalor.KeyUp, mskvalordeslocamento.KeyUp
        ' Tab is skipped so that leaving the field does not reformat it. After FormataNum rewrites
        ' the text, the caret is put at the end so the next key typed appends to it.
        If e.KeyCode = Keys.Tab Then Exit Sub
        Dim campo As MaskedTextBox = CType(sender, MaskedTextBox)
        campo.Text = FormataNum(campo, 12, e, 2)
        campo.SelectionStart = Len(campo.Text)
    End Sub

    ''' <summary>
    ''' This field restores its colour here rather than in campos_LostFocus, and then passes through
    ''' geraValorZero.
    ''' </summary>
    Private Sub mskvalordeslocamento_LostFocus(sender As Object, e As EventArgs) Handles mskvalordeslocamento.LostFocus
        mskvalordeslocamento.BackColor = vCorPadraoCampo
        geraValorZero(mskvalordeslocamento)
    End Sub

    Private Sub cboTipoEquipamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoEquipamento.SelectedIndexChanged
        ' Both defect combos are refilled with the equipment type code only when BuscaCodigoLabel
        ' returns True for the chosen description; otherwise they keep their current lists.
        If BuscaCodigoLabel(lblCodTipoEquipamento, "tbtipoequipamento", "descricao", cboTipoEquipamento.Text, "codtipoequipamento") Then
            PopulaComboDefeito(cboDefeitoPadrao, lblCodTipoEquipamento.Text)
            PopulaComboDefeito(cbodefeitoconstatado, lblCodTipoEquipamento.Text)
        End If
    End Sub

    Private Sub cboDefeitoPadrao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDefeitoPadrao.SelectedIndexChanged
        BuscaCodigoLabel(lbliddefeito, "tbdefeitos", "descricao", cboDefeitoPadrao.Text, "iddefeito")
    End Sub

    Private Sub cbodefeitoconstatado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodefeitoconstatado.SelectedIndexChanged
        BuscaCodigoLabel(lbliddefeitoconstatado, "tbdefeitos", "descricao", cbodefeitoconstatado.Text, "iddefeito")
    End Sub

    Private Sub cbodefeitoconstatado_LostFocus(sender As Object, e As EventArgs) Handles cbodefeitoconstatado.LostFocus
        cbodefeitoconstatado.BackColor = vCorPadraoCampo
        ' Emptying the combo also clears the stored id. Otherwise the previous defect id would
        ' stay behind and btnAlteraProduto_Click would save it, whereas Val of an empty label
        ' gives 0.
        If cbodefeitoconstatado.Text.Trim = "" Then lbliddefeitoconstatado.Text = ""
    End Sub

    ''' <summary>The call whose number frmChamados puts in txtCodigo; one typed here is shown on leaving the field.</summary>
    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        ' carregaChamado disables txtCodigo, so once a call is loaded neither this handler nor the
        ' LostFocus one loads it again until cmdCancelar_Click re-enables the field.
        If IsNumeric(txtCodigo.Text) And Not txtCodigo.Focused Then carregaChamado()
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' The Enabled check keeps leaving the field from reloading a call that is already shown.
        If IsNumeric(txtCodigo.Text) And txtCodigo.Enabled Then carregaChamado()
    End Sub

    ''' <summary>
    ''' Reads the call by its number and fills the header fields, then the items. A number that is
    ''' not found leaves the form as it was and txtCodigo stays editable.
    ''' </summary>
    Private Sub carregaChamado()
        Dim chamado As New clnChamados
        chamado.Buscar("idchamado", CInt(txtCodigo.Text))
        If chamado.NumRegistros = 0 Then Exit Sub
        lblNomeRazao.Text = ""
        BuscaDescricao(lblNomeRazao, "tbclientes", "codcliente", chamado.codcliente, "nomerazao")
        ' Date.MinValue marks an unset date. An unset call date shows blank, unset attendance and
        ' cancellation dates default to today, and an empty attendance time defaults to the
        ' current HH:mm.
        lbldata.Text = If(chamado.data > Date.MinValue, chamado.data.ToShortDateString, "")
        lblhorario.Text = chamado.horario
        cbocodtecnico.Text = ""
        lblcodtecnico.Text = ""
        ' lblcodtecnico is set only when the technician is found, so otherwise the save stores Val
        ' of an empty label, which is 0.
        If BuscaDescricao(cbocodtecnico, "tbusuario", "codusuario", chamado.codtecnico, "usuario") Then lblcodtecnico.Text = chamado.codtecnico
        dtpdataatendimento.Value = If(chamado.dataatendimento > Date.MinValue, chamado.dataatendimento, Date.Today)
        mskhorarioatendimento.Text = If(chamado.horarioatendimento <> "", chamado.horarioatendimento, Now.ToString("HH:mm"))
        mskvalordeslocamento.Text = FormatNumber(chamado.valordeslocamento, 2)
        chkatendimentogarantia.Checked = chamado.atendimentogarantia
        chkPago.Checked = chamado.pago
        chkcancelado.Checked = chamado.cancelado
        ' Called directly because CheckedChanged does not fire when Checked keeps its value, and
        ' the cancellation fields must still follow the loaded state.
        chkcancelado_CheckedChanged(chkcancelado, EventArgs.Empty)
        dtpdatacancelamento.Value = If(chamado.datacancelamento > Date.MinValue, chamado.datacancelamento, Date.Today)
        txtmotivocancelamento.Text = chamado.motivocancelamento
        txtCodigo.Enabled = False
        atualizagridItens()
    End Sub

    ''' <summary>The items of the call, each column of the grid from the field of its name; then the values.</summary>
    Private Sub atualizagridItens()
        ' Clearing the id first means that, when the call has no items, the edit and remove
        ' actions stop at their numeric check instead of acting on a stale item.
        dtvItens.Rows.Clear()
        lblidchamadositens.Text = ""
        Dim ds As DataSet = New clsDados().RetornarDataSet("select a.*, c.descricao from cat.tbchamadositens a left join cat.tbtipoequipamento c " &
                                                           "on c.codtipoequipamento = a.codtipoequipamento where a.idchamado = @p0 order by a.idchamadositens", CInt(txtCodigo.Text))
        For Each linha As DataRow In ds.Tables(0).Rows
            ' Every grid column's Name must match a column of the query result, with descricao
            ' coming from the equipment type join; a grid column with no matching field makes
            ' linha(coluna.Name) throw.
            Dim valores(dtvItens.Columns.Count - 1) As Object
            For Each coluna As DataGridViewColumn In dtvItens.Columns
                valores(coluna.Index) = linha(coluna.Name)
            Next
            dtvItens.Rows.Add(valores)
        Next
        ' Raised by hand so the fields show the current row after the reload; with no rows
        ' CurrentRow is Nothing and the fields are left untouched.
        dtvItens_CurrentCellChanged(dtvItens, EventArgs.Empty)
        ' The services value is the database total from totalChamado, not a sum of the grid, and
        ' lblValorPecas is not changed here.
        lblValorServicos.Text = FormatNumber(New clnChamadositens().totalChamado(CInt(txtCodigo.Text)), 2)
        AtualizaValorOrcamento(False)
    End Sub

    Private Sub mostraItem(ByVal pLinha As Integer)
        Dim linha As DataGridViewRow = dtvItens.Rows(pLinha)
        ' Concatenating with "" turns null cell values into empty strings before they reach the
        ' controls.
        lblidchamadositens.Text = linha.Cells("idchamadositens").Value & ""
        cboTipoEquipamento.Text = linha.Cells("descricao").Value & ""
        txtnrserie.Text = linha.Cells("nrserie").Value & ""
        txtnrpatrimonio.Text = linha.Cells("nrpatrimonio").Value & ""
        mskplaca.Text = linha.Cells("placa").Value & ""
        lbliddefeito.Text = linha.Cells("iddefeitoreclamado").Value & ""
        cboDefeitoPadrao.Text = ""
        ' The combo is emptied first, so when the lookup fails (including id 0 from an empty
        ' label) it stays blank rather than showing the previous item's defect.
        BuscaDescricao(cboDefeitoPadrao, "tbdefeitos", "iddefeito", Val(lbliddefeito.Text), "descricao")
        txtdescdefeito.Text = linha.Cells("descdefeitoreclamado").Value & ""
        lbliddefeitoconstatado.Text = linha.Cells("iddefeitoconstatado").Value & ""
        cbodefeitoconstatado.Text = ""
        BuscaDescricao(cbodefeitoconstatado, "tbdefeitos", "iddefeito", Val(lbliddefeitoconstatado.Text), "descricao")
        txtdescdefeitoconstatado.Text = linha.Cells("descdefeitoconstatado").Value & ""
        ' The flag is compared as text, so only a value that reads "True" checks the box.
        chktrazidolaboratorio.Checked = linha.Cells("equipamentotrazido").Value & "" = "True"
        txttensaochegada.Text = linha.Cells("tensao").Value & ""
        txtqtdacessorios.Text = linha.Cells("qtdacessorios").Value & ""
        txtdescacessorios.Text = linha.Cells("descacessorios").Value & ""
        txtnrlacre.Text = linha.Cells("nrlacre").Value & ""
        ' Val reads only a dot as the decimal separator and gives 0 for empty text, so an item
        ' without a value shows 0.00.
        mskvalor.Text = FormatNumber(Val(FormatoDecimalSql(linha.Cells("valorcobrado").Value)), 2)
    End Sub

    Private Sub dtvItens_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvItens.CellClick
        ' Clicks on the header row have RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then mostraItem(e.RowIndex)
    End Sub

    Private Sub dtvItens_CurrentCellChanged(sender As Object, e As EventArgs) Handles dtvItens.CurrentCellChanged
        If dtvItens.CurrentRow IsNot Nothing Then mostraItem(dtvItens.CurrentRow.Index)
    End Sub

    ''' <summary>What was found and done on the item shown, and what it costs, then the values of the call.</summary>
    Private Sub btnAlteraProduto_Click(sender As Object, e As EventArgs) Handles btnAlteraProduto.Click
        If Not IsNumeric(lblidchamadositens.Text) Then Exit Sub
        Dim item As New clnChamadositens
        ' The item is re-read from the database first, so the fields this form does not edit, such
        ' as the equipment type, plate and reported defect, keep their stored values.
        item.Buscar("idchamadositens", CInt(lblidchamadositens.Text))
        item.nrserie = txtnrserie.Text
        item.nrpatrimonio = txtnrpatrimonio.Text
        item.iddefeitoconstatado = Val(lbliddefeitoconstatado.Text)
        item.descdefeitoconstatado = txtdescdefeitoconstatado.Text
        item.equipamentotrazido = chktrazidolaboratorio.Checked
        item.tensao = txttensaochegada.Text
        item.qtdacessorios = Val(txtqtdacessorios.Text)
        item.descacessorios = txtdescacessorios.Text
        item.nrlacre = txtnrlacre.Text
        ' A non-numeric value is saved as 0.
        item.valorcobrado = If(IsNumeric(mskvalor.Text), CDec(mskvalor.Text), 0)
        item.Editar()
        ' The reload recomputes the services total and resets the charged value to the plain
        ' total, since atualizagridItens passes False.
        atualizagridItens()
    End Sub

    Private Sub btnRemoveProduto_Click(sender As Object, e As EventArgs) Handles btnRemoveProduto.Click
        If Not IsNumeric(lblidchamadositens.Text) Then Exit Sub
        If MsgBox("Confirma a remoção do item selecionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
            Dim item As New clnChamadositens
            ' Only the id is set before Excluir; the item is not read first.
            item.idchamadositens = CInt(lblidchamadositens.Text)
            item.Excluir()
            atualizagridItens()
        End If
    End Sub

    ''' <summary>Saves the attendance of the call (technician, date, values, cancellation) and closes.</summary>
    Private Sub btnConfirmarOperacao_Click(sender As Object, e As EventArgs) Handles btnConfirmarOperacao.Click
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' The permission is checked against frmChamados, not against this form's own name.
        If Not PodeAlterar("frmChamados") Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' A cancelled call needs a reason, and focus is sent to that field so it can be filled in.
        If chkcancelado.Checked And txtmotivocancelamento.Text.Trim = "" Then
            MsgBox("Informe o motivo do cancelamento", MsgBoxStyle.Information, Me.Text)
            txtmotivocancelamento.Focus()
            Exit Sub
        End If
        Dim chamado As New clnChamados
        ' The call is re-read so that fields this form does not show keep their stored values when
        ' Editar writes it back.
        chamado.Buscar("idchamado", CInt(txtCodigo.Text))
        chamado.codtecnico = Val(lblcodtecnico.Text)
        chamado.dataatendimento = dtpdataatendimento.Value.Date
        chamado.horarioatendimento = mskhorarioatendimento.Text
        chamado.valordeslocamento = If(IsNumeric(mskvalordeslocamento.Text), CDec(mskvalordeslocamento.Text), 0)
        chamado.valorcobrado = If(IsNumeric(mskvalorcobrado.Text), CDec(mskvalorcobrado.Text), 0)
        chamado.atendimentogarantia = chkatendimentogarantia.Checked
        chamado.pago = chkPago.Checked
        chamado.cancelado = chkcancelado.Checked
        ' When the call is not cancelled, the date is stored as Date.MinValue and the reason as
        ' empty, matching how carregaChamado treats Date.MinValue as unset.
        chamado.datacancelamento = If(chkcancelado.Checked, dtpdatacancelamento.Value.Date, Date.MinValue)
        chamado.motivocancelamento = If(chkcancelado.Checked, txtmotivocancelamento.Text, "")
        chamado.Editar()
        ' The change is logged as an alteration labelled "Atendimento" against the call number in
        ' txtCodigo.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "Atendimento", txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbchamados")
        ' Closing raises FormClosing, which runs cmdCancelar_Click, so the form is left empty for
        ' its next use.
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Besides LimparForm, the labels and grid are reset here by hand. lblValorServicos gets
        ' "0" so that a later AtualizaValorOrcamento computes CDec("00") as 0, and txtCodigo is
        ' re-enabled so a new number can be typed.
        LimparForm(Me)
        lblNomeRazao.Text = ""
        lbldata.Text = ""
        lblhorario.Text = ""
        dtvItens.Rows.Clear()
        lblValorServicos.Text = "0"
        txtCodigo.Enabled = True
    End Sub

End Class
