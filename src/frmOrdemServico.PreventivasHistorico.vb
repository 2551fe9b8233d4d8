' Manages two lists attached to the service order whose code is in txtCodigo: preventive
' maintenance schedules (clnOspreventivas) and contact history (clnHistorico). Each list follows
' the same cycle. A grid is filled by searching on idos. Picking a row copies its id into a label,
' and that label's TextChanged handler loads the record into the edit controls. The save and
' remove buttons read those controls, persist through the class, log with gravaLog and reload the
' grid. A DateTimePicker with a single-space custom format is how an empty date is shown and
' detected. Buttons here also open the budget forms.
Imports System.Text

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Forwards every cell click to the content-click handler, so clicking anywhere in a row
    ''' selects its record, not only clicking cell content.
    ''' </summary>
    Private Sub Dgvtbospreventivas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvtbospreventivas.CellClick
        Dgvtbospreventivas_CellContentClick(sender, e)
    End Sub

    Private Sub Dgvtbospreventivas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvtbospreventivas.CellContentClick
        ' A negative row index means the header row was clicked, which has no record behind it.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        mostraItemtbospreventivas(e.RowIndex)
    End Sub
    ''' <summary>
    ''' Only copies the row's first cell (the id) into lblidospreventiva; the actual loading happens
    ''' in lblidospreventiva_TextChanged. For example, a row whose id is 42 sets the label to "42",
    ''' which triggers Buscar("idospreventiva", "42").
    ''' </summary>
    Private Sub mostraItemtbospreventivas(pLinha As Integer)
        lblidospreventiva.Text = dgvtbospreventivas.Rows(pLinha).Cells(0).Value.ToString()
    End Sub

    Private Sub Dgvtbospreventivas_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvtbospreventivas.CurrentCellChanged
        ' Exceptions are swallowed here because CurrentRow is Nothing when the grid has no current
        ' row, such as right after Rows.Clear during a reload.
        Try
            mostraItemtbospreventivas(dgvtbospreventivas.CurrentRow.Index)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the preventive grid for the current order: search by idos, clear the rows, add the
    ''' new ones, then reset the edit fields so no stale selection stays on screen.
    ''' </summary>
    Private Sub carregaGridtbospreventivas()
        Dim vds As DataSet = New DataSet
        Dim vdados As New clsDados
        Dim sql As StringBuilder = New StringBuilder
        Dim vnOspreventivas As clnOspreventivas = New clnOspreventivas
        ' When the order code is not numeric, the fixed literal is passed instead of the text box
        ' value, so Pesquisar always receives a numeric string for its System.Integer field.
        If IsNumeric(txtCodigo.Text) Then
            vds = vnOspreventivas.Pesquisar("idos", " = ", txtCodigo.Text, "System.Integer")
        Else
            vds = vnOspreventivas.Pesquisar("idos", " = ", "99999990", "System.Integer")
        End If
        dgvtbospreventivas.Rows.Clear()
        mostragridtbospreventivas(vds)
        limpatbospreventivas()
    End Sub

    Private Sub mostragridtbospreventivas(ByVal pds As DataSet)
        '--------------------
        '   Mostra Grid	
        '--------------------
        Dim vlinhas As Integer
        Dim vvalorestimado As String = ""
        Dim vproximadata As String = ""
        Dim vdataalerta As String = ""

        ' Null values become empty strings. The value is formatted with two decimals and the dates
        ' as short dates, so the separators follow the machine's locale: 150 shows as "150.00" or
        ' "150,00".
        For vlinhas = 0 To pds.Tables(0).Rows.Count - 1
            vvalorestimado = ""
            vproximadata = ""
            vdataalerta = ""
            If Not IsDBNull(pds.Tables(0).Rows(vlinhas)("valorestimado")) Then vvalorestimado = FormatNumber(pds.Tables(0).Rows(vlinhas)("valorestimado"), 2)
            If Not IsDBNull(pds.Tables(0).Rows(vlinhas)("proximadata")) Then vproximadata = FormatDateTime(pds.Tables(0).Rows(vlinhas)("proximadata"), DateFormat.ShortDate)
            If Not IsDBNull(pds.Tables(0).Rows(vlinhas)("proximadata")) Then vproximadata = FormatDateTime(pds.Tables(0).Rows(vlinhas)("proximadata"), DateFormat.ShortDate)
            If Not IsDBNull(pds.Tables(0).Rows(vlinhas)("dataalerta")) Then vdataalerta = FormatDateTime(pds.Tables(0).Rows(vlinhas)("dataalerta"), DateFormat.ShortDate)
            ' Column order must stay id, idos, next date, alert date, service, value, because
            ' mostraItemtbospreventivas reads the id from cell 0.
            dgvtbospreventivas.Rows.Add(pds.Tables(0).Rows(vlinhas)("idospreventiva"), pds.Tables(0).Rows(vlinhas)("idos").ToString, vproximadata, vdataalerta, pds.Tables(0).Rows(vlinhas)("servicoarealizar").ToString, vvalorestimado)
        Next vlinhas

    End Sub

    Private Sub lblidospreventiva_TextChanged(sender As Object, e As EventArgs) Handles lblidospreventiva.TextChanged
        Dim vcln As clnOspreventivas
        ' An empty or non-numeric id means no stored record is selected, so the fields are left as
        ' they are.
        If lblidospreventiva.Text.Trim = Nothing Or Not IsNumeric(lblidospreventiva.Text) Then
            Exit Sub
        Else
            vcln = New clnOspreventivas
            vcln.idospreventiva = lblidospreventiva.Text
            vcln.Buscar("idospreventiva", lblidospreventiva.Text)
            ' A search that finds no record clears the edit fields instead of leaving another
            ' record's values on screen.
            If vcln.NumRegistros > 0 Then
                txtservicoarealizar.Text = vcln.servicoarealizar
                txtservicoarealizar.Text = txtservicoarealizar.Text.Trim
                mskvalorestimado.Text = FormatNumber(vcln.valorestimado, 2)
                ' tipoprazo is stored as the combo's item index and saved back from SelectedIndex,
                ' so the order of the combo items must match the stored values.
                cbotipoprazo.SelectedIndex = vcln.tipoprazo
                ' The date starts blank (custom format of one space). It switches to a real short
                ' date only when the stored value is a date after 1900, so a record with no date
                ' does not display a placeholder date.
                dtpproximadata.Format = DateTimePickerFormat.Custom
                dtpproximadata.CustomFormat = " "
                If IsDate(vcln.proximadata) Then
                    If Year(vcln.proximadata) > 1900 Then
                        dtpproximadata.Format = DateTimePickerFormat.Short
                        dtpproximadata.Text = vcln.proximadata
                    End If
                End If
                ' Average per day and next km are shown as stored. Save strips separators from
                ' these fields before writing them back.
                mskqtdmediadia.Text = vcln.qtdmediadia
                mskproximokm.Text = vcln.proximokm
                dtpdataalerta.Format = DateTimePickerFormat.Custom
                dtpdataalerta.CustomFormat = " "
                If IsDate(vcln.dataalerta) Then
                    If Year(vcln.dataalerta) > 1900 Then
                        dtpdataalerta.Format = DateTimePickerFormat.Short
                        dtpdataalerta.Text = vcln.dataalerta
                    End If
                End If
                ' As above, a date not after 1900 (none stored) leaves the label blank.
                lbldataultimoemail.Text = ""
                lbldataultimosms.Text = ""
                If Year(vcln.dataultimoemail) > 1900 Then
                    lbldataultimoemail.Text = vcln.dataultimoemail
                End If
                If Year(vcln.dataultimosms) > 1900 Then
                    lbldataultimosms.Text = vcln.dataultimosms
                End If
            Else
                limpatbospreventivas()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected preventive schedule after confirmation. Both an empty label and "0"
    ''' count as no selection.
    ''' </summary>
    Private Sub btnRemovetbospreventivas_Click(sender As Object, e As EventArgs) Handles btnRemovetbospreventivas.Click
        ' se confirmar então exclui no banco senão, não faz nada 
        editouRegistro = False
        Dim vcln As clnOspreventivas
        vcln = New clnOspreventivas
        If lblidospreventiva.Text = Nothing Then
            MsgBox("Selecione um registro para excluir", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            Exit Sub
        ElseIf lblidospreventiva.Text = "0" Then
            MsgBox("Selecione um registro para excluir", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            Exit Sub
        Else
            vcln.idospreventiva = lblidospreventiva.Text
            Dim result As Integer
            ' Only an explicit Yes deletes. Any other answer shows the cancel notice and leaves
            ' the record and the grid untouched.
            result = MsgBox("Confirma ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção")
            If result = MsgBoxResult.Yes Then
                vcln.Excluir()
                'Grava Log
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Excluiu um Agendamento/Preventiva: " & txtservicoarealizar.Text, txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbos")
            Else
                MsgBox("Operação Cancelada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Aviso")
                Exit Sub
            End If
            ' After a delete the fields are cleared and the grid reloaded, so the removed row
            ' disappears and the id label no longer points at it.
            MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Aviso")
            limpatbospreventivas()
            carregaGridtbospreventivas()
            editouRegistro = False
        End If
    End Sub

    ''' <summary>
    ''' Creates or updates a preventive schedule for the current order. Missing dates and service
    ''' are collected into one message, but the order code and the km check are tested first and
    ''' stop the save on their own.
    ''' </summary>
    Private Sub btnSavetbospreventivas_Click(sender As Object, e As EventArgs) Handles btnSavetbospreventivas.Click
        editouRegistro = False
        Dim sbmsgErro As StringBuilder = New StringBuilder
        sbmsgErro.Append("")
        ' A blank picker has the single-space text, which IsDate rejects, so an unset date
        ' produces its message here.
        If Not IsDate(dtpproximadata.Text) Then
            sbmsgErro.Append("Informe a data do agendamento")
        End If
        If Not IsDate(dtpdataalerta.Text) Then
            sbmsgErro.Append("Informe a data do alerta")
        End If
        If txtservicoarealizar.Text = "" Then
            sbmsgErro.Append("Informe o serviço a realizar")
        End If

        ' Without an order number nothing can be linked, so this check exits immediately, even
        ' before any collected validation messages are shown.
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o número da OS", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            txtCodigo.Text = ""
            If txtCodigo.Enabled = True Then
                txtCodigo.Focus()
            End If
            Exit Sub
        End If
        ' The km comparison runs only when vMostrarHodometro is set and both fields are numeric.
        ' For example, next km 9000 with an odometer of 10000 is refused, while 12000 passes.
        If vMostrarHodometro = True Then
            If IsNumeric(mskproximokm.Text) And IsNumeric(mskhodometro.Text) Then
                If CInt(mskproximokm.Text) < CInt(mskhodometro.Text) Then
                    MsgBox("A próxima quilometragem para preventiva não pode ser inferior à quilometragem atual do veículo!", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
            End If
        End If 'do if pois pod ser que não exista o hodometro no orçamento "nao desenvolvido até o momento

        ' Commas, dots and hyphens are stripped before the values are stored. A masked "1.500"
        ' becomes "1500", so thousand separators or a minus sign do not reach the numeric
        ' properties.
        cbotipoprazo.Text = Replace(Replace(Replace(cbotipoprazo.Text.Trim, ",", ""), ".", ""), "-", "")
        mskqtdmediadia.Text = Replace(Replace(Replace(mskqtdmediadia.Text.Trim, ",", ""), ".", ""), "-", "")
        mskproximokm.Text = Replace(Replace(Replace(mskproximokm.Text.Trim, ",", ""), ".", ""), "-", "")

        ' The builder started with an empty append, so its text is non-empty only if at least one
        ' validation message was added.
        If sbmsgErro.ToString <> "" Then
            MsgBox(sbmsgErro.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Exit Sub
        Else
            ''ORDEM DE SERVIÇOS PREVENTIVAS
            '**************************************************
            '* gravando Lista de Ordem de Serviços Preventiva *
            '**************************************************
            Dim vclnosprev As clnOspreventivas = New clnOspreventivas
            vclnosprev.idos = txtCodigo.Text
            vclnosprev.servicoarealizar = txtservicoarealizar.Text


            ' Optional fields are assigned only when filled in, so blank inputs leave the class's
            ' own defaults in place.
            If mskvalorestimado.Text.Trim <> Nothing Then
                vclnosprev.valorestimado = mskvalorestimado.Text
            End If
            vclnosprev.tipoprazo = cbotipoprazo.SelectedIndex
            ' A picker still on its blank format has the single-space text, so the date property
            ' is not set.
            If dtpproximadata.Text <> " " Then
                vclnosprev.proximadata = CDate(dtpproximadata.Text)
            End If
            If mskqtdmediadia.Text.Trim <> Nothing Then
                vclnosprev.qtdmediadia = mskqtdmediadia.Text
            End If
            If IsNumeric(mskproximokm.Text) Then
                vclnosprev.proximokm = mskproximokm.Text
            End If
            If dtpdataalerta.Text <> " " Then
                vclnosprev.dataalerta = CDate(dtpdataalerta.Text)
            End If

            ' The last email and SMS dates come back from the labels filled when the record was
            ' loaded. An edit therefore carries them over, and blank labels leave them unset.
            If IsDate(lbldataultimoemail.Text) Then
                vclnosprev.dataultimoemail = lbldataultimoemail.Text
            End If
            If IsDate(lbldataultimosms.Text) Then
                vclnosprev.dataultimosms = lbldataultimosms.Text
            End If
            Try
                ' A non-numeric id label means no stored record is selected, so Gravar inserts a
                ' new one. Otherwise the numeric id is set and Editar updates that record.
                If Not IsNumeric(lblidospreventiva.Text) Then
                    vclnosprev.Gravar()
                    gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Incluiu um Agendamento/Preventiva: " & txtservicoarealizar.Text, txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbos")
                Else
                    vclnosprev.idospreventiva = CInt(lblidospreventiva.Text)
                    vclnosprev.Editar()
                    gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Alterou um Agendamento/Preventiva: " & txtservicoarealizar.Text, txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbos")
                End If
            Catch ex2 As Exception
                MsgBox("Ocorreu o erro: " + ex2.Message + "Ao tentar gravar o registro", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            limpatbospreventivas()
            carregaGridtbospreventivas()
            editouRegistro = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the equipment text into two other labels so every place that shows it stays in step
    ''' with this one.
    ''' </summary>
    Private Sub LblEquipamento_TextChanged(sender As Object, e As EventArgs) Handles LblEquipamento.TextChanged
        LblEquipamento3.Text = LblEquipamento.Text
        LblEquipamento4.Text = LblEquipamento.Text
    End Sub

    Private Sub Mskqtdmediadia_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskqtdmediadia.MaskInputRejected

    End Sub

    Private Sub Label71_Click(sender As Object, e As EventArgs) Handles Label71.Click

    End Sub

    ''' <summary>
    ''' Requires a numeric order code. Any open MDI child with the quick-budget form's name is
    ''' closed first, then the form is given this order code and shown modally, owned by this form.
    ''' </summary>
    Private Sub BtnOrcamento_Click(sender As Object, e As EventArgs) Handles btnOrcamento.Click
        If IsNumeric(txtCodigo.Text) = False Then
            MsgBox("Informe a OS antes", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        Dim vform As Form
        For Each vform In MDIMenuPrinMileRo.MdiChildren
            If (vform.Name = "frmOrcamentoServicoRapido") Then

                frmOrcamentoServicoRapido.Close()
            End If
        Next
        frmOrcamentoServicoRapido.txtCodigo.Text = txtCodigo.Text
        frmOrcamentoServicoRapido.Owner = Me
        frmOrcamentoServicoRapido.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the service budget form as an MDI child only when PodeAcessar grants access; otherwise
    ''' the user gets a denial message.
    ''' </summary>
    Private Sub Button7_Click_1(sender As Object, e As EventArgs) Handles Button7.Click
        If PodeAcessar("frmOrcamentoServ", True) Then
            frmOrcamentoServ.MdiParent = MDIMenuPrinMileRo
            frmOrcamentoServ.Tag = "TBORCAMENTOSSERV"
            frmOrcamentoServ.Show()
        Else ' =false
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub frmOrdemServico_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
    End Sub


    ''' <summary>
    ''' Starts a new history entry. The user combo is refilled, passing the condition databloqueio
    ''' is null. When users exist, the date is set to today and the time to the first five
    ''' characters of the short time, for example "14:05".
    ''' </summary>
    Private Sub btnAddtbhistorico_Click(sender As Object, e As EventArgs) Handles btnAddtbhistorico.Click
        limpatbhistorico()
        EncheComboCondicao(cbousuario_contato, "tbusuario", "nome", 0, 2, "databloqueio", "is", "null")
        If cbousuario_contato.Items.Count = 0 Then
            MsgBox("Não existem usuários cadastrados", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
        Else
            dtpdata_contato.Format = DateTimePickerFormat.Short
            dtpdata_contato.Text = Date.Today.ToShortDateString()
            txthorario_contato.Text = Mid(Date.Now.ToShortTimeString(), 1, 5)
        End If
    End Sub
    ''' <summary>
    ''' Resets the history editor. The single-space custom format is what shows the date as empty,
    ''' and SelectedIndex -1 leaves no subject chosen.
    ''' </summary>
    Private Sub limpatbhistorico()
        lblidhistorico.Text = ""
        lblusuario_contato.Text = ""
        cbousuario_contato.Text = ""
        dtpdata_contato.Format = DateTimePickerFormat.Custom
        dtpdata_contato.CustomFormat = " "
        txthorario_contato.Text = ""
        cboassunto.Text = ""
        cboassunto.SelectedIndex = -1
        txttexto.Text = ""
    End Sub

    ''' <summary>
    ''' Looks up the chosen name's codusuario and puts it in lblusuario_contato. An unknown name
    ''' clears the combo text.
    ''' </summary>
    Private Sub cbousuario_contato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbousuario_contato.SelectedIndexChanged
        If Trim(cbousuario_contato.Text) = "" Then
            Exit Sub
        End If
        If Not BuscaCodigoLabel(lblusuario_contato, "tbusuario", "nome", cbousuario_contato.Text, "codusuario") Then
            MsgBox("Usuário não cadastrado", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            cbousuario_contato.Text = ""
        Else

        End If
    End Sub

    ''' <summary>
    ''' Restores the normal color, then checks the typed name again, since free text can bypass
    ''' SelectedIndexChanged. On failure it clears both controls and returns focus so the user must
    ''' correct it.
    ''' </summary>
    Private Sub cbousuario_contato_LostFocus(sender As Object, e As EventArgs) Handles cbousuario_contato.LostFocus
        cbousuario_contato.BackColor = vCorPadraoCampo
        If cbousuario_contato.Text.Trim = "" Then
            lblusuario_contato.Text = ""
        Else
            If Not BuscaDescricao(lblusuario_contato, "tbusuario", "nome", cbousuario_contato.Text, "codusuario") Then
                MsgBox("Usuário não cadastrado", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                cbousuario_contato.Text = ""
                lblusuario_contato.Text = ""
                cbousuario_contato.Focus()
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus handlers here and below swap between the highlight and default colors so the field
    ''' being edited stands out.
    ''' </summary>
    Private Sub cbousuario_contato_GotFocus(sender As Object, e As EventArgs) Handles cbousuario_contato.GotFocus
        cbousuario_contato.BackColor = vCorDestaqueCampo
    End Sub


    ''' <summary>
    ''' Any value change turns the picker from its blank format to a short date, so a date picked by
    ''' the user becomes visible.
    ''' </summary>
    Private Sub dtpdata_contato__ValueChanged(sender As Object, e As EventArgs) Handles dtpdata_contato.ValueChanged
        dtpdata_contato.Format = DateTimePickerFormat.Short
    End Sub

    Private Sub txthorario_contato_GotFocus(sender As Object, e As EventArgs) Handles txthorario_contato.GotFocus
        txthorario_contato.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txthorario_contato_LostFocus(sender As Object, e As EventArgs) Handles txthorario_contato.LostFocus
        txthorario_contato.BackColor = vCorPadraoCampo

    End Sub
    Private Sub cboassunto_GotFocus(sender As Object, e As EventArgs) Handles cboassunto.GotFocus
        cboassunto.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboassunto_LostFocus(sender As Object, e As EventArgs) Handles cboassunto.LostFocus
        cboassunto.BackColor = vCorPadraoCampo

    End Sub
    Private Sub txttexto_GotFocus(sender As Object, e As EventArgs) Handles txttexto.GotFocus
        txttexto.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txttexto_LostFocus(sender As Object, e As EventArgs) Handles txttexto.LostFocus
        txttexto.BackColor = vCorPadraoCampo

    End Sub
    Private Sub Dgvtbhistorico_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvtbhistorico.CellClick
        Dgvtbhistorico_CellContentClick(sender, e)
    End Sub

    ''' <summary>
    ''' Ignores the header row, where RowIndex is negative, and otherwise selects the clicked
    ''' history row.
    ''' </summary>
    Private Sub Dgvtbhistorico_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvtbhistorico.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        mostraItemtbhistorico(e.RowIndex)
    End Sub
    ''' <summary>
    ''' As with preventives, only the id in cell 0 is copied. lblidhistorico_TextChanged loads the
    ''' record.
    ''' </summary>
    Private Sub mostraItemtbhistorico(pLinha As Integer)
        lblidhistorico.Text = dgvtbhistorico.Rows(pLinha).Cells(0).Value.ToString()

    End Sub

    Private Sub Dgvtbhistorico_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvtbhistorico.CurrentCellChanged
        Try
            ' CurrentRow is Nothing when the grid has no current row, so the call is skipped;
            ' other exceptions are swallowed.
            If Not IsNothing(dgvtbhistorico.CurrentRow) Then
                mostraItemtbhistorico(dgvtbhistorico.CurrentRow.Index)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Reloads the history grid for the current order the same way as the preventive grid, then
    ''' clears the history editor.
    ''' </summary>
    Private Sub carregaGridtbhistorico()
        Dim vds As DataSet = New DataSet
        Dim vdados As New clsDados
        Dim sql As StringBuilder = New StringBuilder
        Dim vnHistorico As clnHistorico = New clnHistorico
        If IsNumeric(txtCodigo.Text) Then
            vds = vnHistorico.Pesquisar("idos", " = ", txtCodigo.Text, "System.Integer")
        Else
            vds = vnHistorico.Pesquisar("idos", " = ", "99999990", "System.Integer")
        End If
        dgvtbhistorico.Rows.Clear()
        mostragridtbhistorico(vds)
        limpatbhistorico()
    End Sub

    Private Sub mostragridtbhistorico(ByVal pds As DataSet)
        '--------------------
        '   Mostra Grid	
        '--------------------
        Dim vlinhas As Integer
        Dim vdata_contato As String = ""

        For vlinhas = 0 To pds.Tables(0).Rows.Count - 1
            vdata_contato = ""
            ' DBNull or non-date contents fail IsDate and leave the date cell blank.
            If IsDate(pds.Tables(0).Rows(vlinhas)("data_contato")) Then vdata_contato = CDate(pds.Tables(0).Rows(vlinhas)("data_contato")).ToShortDateString
            dgvtbhistorico.Rows.Add(pds.Tables(0).Rows(vlinhas)("idhistorico"), pds.Tables(0).Rows(vlinhas)("idos").ToString, vdata_contato, pds.Tables(0).Rows(vlinhas)("horario_contato").ToString, pds.Tables(0).Rows(vlinhas)("texto").ToString)
        Next vlinhas

    End Sub

    ''' <summary>
    ''' Loads the selected history record into the editor. An empty or non-numeric id does nothing,
    ''' and a search without results clears the editor.
    ''' </summary>
    Private Sub lblidhistorico_TextChanged(sender As Object, e As EventArgs) Handles lblidhistorico.TextChanged
        Dim vcln As clnHistorico
        If lblidhistorico.Text.Trim = Nothing Or Not IsNumeric(lblidhistorico.Text) Then
            Exit Sub
        Else
            vcln = New clnHistorico
            vcln.idhistorico = lblidhistorico.Text
            vcln.Buscar("idhistorico", lblidhistorico.Text)
            If vcln.NumRegistros > 0 Then
                ' The client id is copied only when the field is not DBNull, so the label
                ' otherwise keeps its previous value.
                If Not IsDBNull(vcln.idcliente) Then
                    lblidcliente.Text = vcln.idcliente
                End If
                cbousuario_contato.Text = vcln.usuario_contato
                dtpdata_contato.Format = DateTimePickerFormat.Custom
                dtpdata_contato.CustomFormat = " "
                ' The same blank-unless-after-1900 rule used for preventive dates applies to the
                ' contact date.
                If IsDate(vcln.data_contato) Then
                    If Year(vcln.data_contato) > 1900 Then
                        dtpdata_contato.Format = DateTimePickerFormat.Short
                        dtpdata_contato.Text = vcln.data_contato
                    End If
                End If
                txthorario_contato.Text = vcln.horario_contato
                txthorario_contato.Text = txthorario_contato.Text.Trim
                ' assunto is stored as an index into cboassunto, so the combo's item order defines
                ' what each stored number means.
                cboassunto.SelectedIndex = vcln.assunto
                txttexto.Text = vcln.texto
                txttexto.Text = txttexto.Text.Trim
                ' The stored user code goes to the combo first, then is looked up by codusuario to
                ' get the name. When found, the label keeps the code; otherwise it shows "XXX".
                If BuscaDescricao(cbousuario_contato, "tbusuario", "codusuario", vcln.usuario_contato, "nome") Then
                    lblusuario_contato.Text = vcln.usuario_contato
                Else
                    lblusuario_contato.Text = "XXX"
                End If

            Else
                limpatbhistorico()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected history entry after confirmation. Both an empty id and "0" are treated
    ''' as nothing selected.
    ''' </summary>
    Private Sub btnRemovetbhistorico_Click(sender As Object, e As EventArgs) Handles btnRemovetbhistorico.Click
        ' se confirmar então exclui no banco senão, não faz nada 
        editouRegistro = False
        Dim vcln As clnHistorico

        vcln = New clnHistorico
        If lblidhistorico.Text = Nothing Then
            MsgBox("Selecione um registro para excluir", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            Exit Sub
        ElseIf lblidhistorico.Text = "0" Then
            MsgBox("Selecione um registro para excluir", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            Exit Sub
        Else
            vcln.idhistorico = lblidhistorico.Text
            Dim result As Integer
            ' The log entry records subject, date and time taken from the editor, which still
            ' shows the deleted record because clearing happens only afterwards.
            result = MsgBox("Confirma ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção")
            If result = MsgBoxResult.Yes Then
                vcln.Excluir()
                'Grava Log
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Excluiu um histórico de contato: " & cboassunto.Text & " " & dtpdata_contato.Text & " " & txthorario_contato.Text, txtCodigo.Text, vdadosoriginais, vdadosatuais, "tbos")
            Else
                MsgBox("Operação Cancelada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Aviso")
                Exit Sub
            End If
            ' Clearing before reloading resets the id label, so the deleted entry is no longer
            ' selected when the grid refreshes.
            MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Aviso")
            limpatbhistorico()
            carregaGridtbhistorico()
        End If
    End Sub
End Class
