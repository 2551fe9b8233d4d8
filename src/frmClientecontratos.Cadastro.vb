Partial Public Class frmClientecontratos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while cmdAdd_Click runs, so that txtCodigo_LostFocus clears the screen for a new
    ''' contract even if a contract with code 99999 exists.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    Private Sub frmClientecontratos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then   'tecla enter =  chr(13) 
            ' Handled keeps the Enter from reaching the control, and SendKeys then moves focus as
            ' Tab would, walking the fields in tab order.
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' A keystroke in any field other than the code box, while the code is blank, starts a
            ' new record instead of being typed.
            If Me.ActiveControl.Name <> "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    ' Leaving here skips the apostrophe check below and leaves the key unhandled,
                    ' so it still reaches the control.
                    Exit Sub
                End If
            End If
        End If

        If e.KeyChar = Convert.ToChar(39) Then   'tecla Apostrofe =  ' Obs: Keys.Oem7 não funcionou
            e.Handled = True
            ' Consumes the apostrophe and moves the caret to the end of the current field.
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub frmClientecontratos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tag holds the table name, and the lowercase form is what goes into the log.
        Me.Tag = "TBCLIENTECONTRATOS"
        ' The log button is shown only for admin level "3".
        btnLog.Visible = (vAdmin = "3")
        configPerfilOs()
        ConfigForm(Me)
        ' These are the lists the contract and item screens choose from. The SelectedIndexChanged
        ' handlers below turn the chosen text into the codes kept in the hidden labels.
        EncheComboDesc(cbocodcliente, "tbclientes", "nomerazao", "codcliente", "nomerazao")
        EncheComboDesc(cboCodcondicoespgto, "tbcondicoespgto", "Descricao", "codcondicoespgto", "Descricao")
        EncheCombo(cbocodtipoequipamento, "tbtipoequipamento", "descricao", 0, 1)

        ' Called directly so the screen starts in the same state as after a code change.
        txtCodigo_TextChanged(sender, e)
        ' The access is logged with code 0, since no contract is loaded yet. The before and after
        ' data are whatever the shared variables hold at this point.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
    End Sub

    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            ' Mouse buttons, Backspace, Shift and Space are let through without any stripping.
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select

        ' 48-57 are the top-row digits, 96-105 the keypad digits and 8 is Backspace. Any other key
        ' is stripped after it has already been typed, because KeyUp fires after the text changed.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            ' Replace removes every occurrence of the character for that key code and ignores
            ' case. For example, pressing A (65) removes both "A" and "a" from the text.
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            ' Assigning Text moves the caret to the start, so it is put back at the end to keep
            ' typing in order.
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

    ''' <summary>The item fields shown as the parameters ask (IMEI, line, carrier, odometer, plate, hour meter, voltage).</summary>
    Private Sub configPerfilOs()
        ' Each label is toggled together with its field so that no caption is left beside a hidden
        ' box. The voltage field has two labels, Label14 and Label15, and both follow
        ' vMostrarTensao.
        Label6.Visible = vMostrarImei
        txtimei.Visible = vMostrarImei
        Label31.Visible = vMostrarNumero
        txtnumero.Visible = vMostrarNumero
        Label35.Visible = vMostrarOperadora
        txtoperadora.Visible = vMostrarOperadora
        Label37.Visible = vMostrarHodometro
        mskhodometro.Visible = vMostrarHodometro
        Label48.Visible = vMostrarPlaca
        mskplaca.Visible = vMostrarPlaca
        Label55.Visible = vMostrarHorimetro
        mskhorimetro.Visible = vMostrarHorimetro
        Label14.Visible = vMostrarTensao
        txttensaochegada.Visible = vMostrarTensao
        Label15.Visible = vMostrarTensao
    End Sub

    ''' <summary>The items can be kept only for a saved contract (a numeric code).</summary>
    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        GroupBox3.Enabled = IsNumeric(txtCodigo.Text)
    End Sub

    ''' <summary>
    ''' Loads the contract whose code was typed. When none is found, or a new one was asked for, it
    ''' clears the fields and shows "&lt;AUT&gt;" as the code. In both cases the items grid is then
    ''' refreshed.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' A blank or non-numeric code, "<AUT>" included, leaves the screen as it is and keeps the
        ' field enabled.
        If txtCodigo.Text.Trim = "" Or Not IsNumeric(txtCodigo.Text) Then
            Exit Sub
        End If
        ' The code field stays locked after a lookup until cmdCancelar_Click enables it again.
        txtCodigo.Enabled = False
        Dim contrato As New clnClientecontratos
        contrato.Buscar("idclientecontrato", CInt(txtCodigo.Text))
        ' The fields load only when a record is found and vNovoRegistro is False. cmdAdd_Click
        ' sets the flag, so its 99999 always takes the blank branch.
        If contrato.NumRegistros > 0 And Not vNovoRegistro Then
            txtnumerocontrato.Text = contrato.numerocontrato
            ' The combo is emptied before BuscaDescricao fills it from the contract's client code.
            cbocodcliente.Text = ""
            BuscaDescricao(cbocodcliente, "tbclientes", "codcliente", contrato.codcliente, "nomerazao")
            lblcodcliente.Text = contrato.codcliente
            ' Date.MinValue stands for no date and lies below a DateTimePicker's minimum, so in
            ' that case the picker keeps its current value.
            If contrato.datainicio > Date.MinValue Then dtpdatainicio.Value = contrato.datainicio
            If contrato.datafinal > Date.MinValue Then dtpdatafinal.Value = contrato.datafinal
            BuscaDescricao(cboCodcondicoespgto, "tbcondicoespgto", "codcondicoespgto", contrato.codcondicoespgto, "descricao")
            lblCodcondicoespgto.Text = contrato.codcondicoespgto
            ParaAlterar(GroupBox2)
            ' The loaded values are kept here so that cmdAlterar_Click can log them next to the
            ' edited ones.
            vdadosoriginais = dadosatuais(GroupBox1)
        Else
            LimparForm(GroupBox1)
            lblcodcliente.Text = ""
            lblCodcondicoespgto.Text = ""
            ' "<AUT>" is not numeric, so the items group stays disabled, and deleting or saving
            ' items exits until the contract has been inserted.
            txtCodigo.Text = "<AUT>"
            dtpdatainicio.Value = Date.Today
            dtpdatafinal.Value = Date.Today
            ParaGravar(GroupBox2)
        End If
        ' This runs in both branches. For a new contract the code is not numeric, so the grid is
        ' only cleared.
        carregaItens()
    End Sub

    ''' <summary>
    ''' Forces the new-record path of txtCodigo_LostFocus. The value 99999 passes the numeric test,
    ''' and the flag sends it to the blank branch, which replaces it with "&lt;AUT&gt;".
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' The flag is reset at once so that later lookups of a real code load the contract
        ' normally.
        vNovoRegistro = False
    End Sub

    ''' <summary>
    ''' Returns one line per failed check, or an empty string when the contract may be saved. The
    ''' client needs both a numeric code in the label and text in the combo.
    ''' </summary>
    Private Function critica() As String
        Dim msg As New System.Text.StringBuilder
        If Not IsNumeric(lblcodcliente.Text) Or cbocodcliente.Text.Trim = "" Then
            msg.Append("Cliente é obrigatório").Append(Environment.NewLine)
        End If
        Return msg.ToString
    End Function

    ''' <summary>
    ''' Copies the screen into the contract but leaves idclientecontrato to the caller. Val turns an
    ''' empty payment condition into 0, while CInt on the client code depends on critica having
    ''' passed first.
    ''' </summary>
    Private Sub preencheContrato(ByVal pContrato As clnClientecontratos)
        pContrato.numerocontrato = txtnumerocontrato.Text
        pContrato.codcliente = CInt(lblcodcliente.Text)
        pContrato.datainicio = dtpdatainicio.Value.Date
        pContrato.datafinal = dtpdatafinal.Value.Date
        pContrato.codcondicoespgto = Val(lblCodcondicoespgto.Text)
    End Sub

    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim msg As String = critica()
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim contrato As New clnClientecontratos
        preencheContrato(contrato)
        Dim result As Integer
        Try
            ' The value Gravar returns is used as the new contract's code: it is logged, put in
            ' txtCodigo and reloaded below.
            result = contrato.Gravar()
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", result, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar gravar o registro", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Reloading by the new code shows the saved contract with its fields filled and enables
        ' its items group.
        txtCodigo.Text = result
        txtCodigo_LostFocus(sender, e)
    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim msg As String = critica()
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim contrato As New clnClientecontratos
        ' The code on screen identifies the row to edit. Because critica has already run, the CInt
        ' on the client code inside preencheContrato gets a number.
        contrato.idclientecontrato = CInt(txtCodigo.Text)
        preencheContrato(contrato)
        Try
            contrato.Editar()
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", txtCodigo.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
            ' After logging, the edited values become the originals, so a second edit logs only
            ' what changed since this one.
            vdadosoriginais = vdadosatuais
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar alterar o registro", MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If MsgBox("Confirma a exclusão do contrato e dos seus itens?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") = MsgBoxResult.Yes Then
            Dim contrato As New clnClientecontratos
            contrato.idclientecontrato = CInt(txtCodigo.Text)
            Try
                contrato.Excluir()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", txtCodigo.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
            ' The screen is cleared whether or not Excluir succeeded; any error has already been
            ' shown.
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its initial state: the fields, hidden codes, item fields and grid are
    ''' emptied, and the code field is enabled and focused for the next lookup.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        lblcodcliente.Text = ""
        lblCodcondicoespgto.Text = ""
        limparItem()
        dgvtbclientecontratoitens.Rows.Clear()
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        ' Undoes the lock that txtCodigo_LostFocus places on the code field.
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub campos_GotFocus(sender As Object, e As EventArgs) Handles cboCodcondicoespgto.GotFocus, cbocodcliente.GotFocus, cbocodmarcamodelo.GotFocus,
        cbocodtipoequipamento.GotFocus, cboestadoconservacao.GotFocus, cbofabricante.GotFocus, mskdatanfcompra.GotFocus, mskdataultimolacre.GotFocus,
        mskhodometro.GotFocus, mskhorimetro.GotFocus, mskplaca.GotFocus, mskproximapreventiva.GotFocus, mskultimapreventida.GotFocus, txtCodigo.GotFocus,
        txtavarias.GotFocus, txtcor.GotFocus, txtdescacessorios.GotFocus, txtimei.GotFocus, txtlocalizacao.GotFocus, txtnrpatrimonio.GotFocus,
        txtnrserie.GotFocus, txtnumero.GotFocus, txtnumerocontrato.GotFocus, txtnumeroultimolacre.GotFocus, txtoperadora.GotFocus,
        txtqtdacessorios.GotFocus, txttensaochegada.GotFocus
        ' The focused field is highlighted here and campos_LostFocus restores vCorPadraoCampo.
        ' txtCodigo is missing from that list because its own LostFocus handler restores the
        ' color.
        CType(sender, Control).BackColor = vCorDestaqueCampo
    End Sub

    Private Sub campos_LostFocus(sender As Object, e As EventArgs) Handles cboCodcondicoespgto.LostFocus, cbocodcliente.LostFocus, cbocodmarcamodelo.LostFocus,
        cbocodtipoequipamento.LostFocus, cboestadoconservacao.LostFocus, cbofabricante.LostFocus, mskdatanfcompra.LostFocus, mskdataultimolacre.LostFocus,
        mskhodometro.LostFocus, mskhorimetro.LostFocus, mskplaca.LostFocus, mskproximapreventiva.LostFocus, mskultimapreventida.LostFocus,
        txtavarias.LostFocus, txtcor.LostFocus, txtdescacessorios.LostFocus, txtimei.LostFocus, txtlocalizacao.LostFocus, txtnrpatrimonio.LostFocus,
        txtnrserie.LostFocus, txtnumero.LostFocus, txtnumerocontrato.LostFocus, txtnumeroultimolacre.LostFocus, txtoperadora.LostFocus,
        txtqtdacessorios.LostFocus, txttensaochegada.LostFocus
        CType(sender, Control).BackColor = vCorPadraoCampo
    End Sub

    Private Sub campos_Alterados(sender As Object, e As EventArgs) Handles GroupBox3.Enter, dtpdatafinal.ValueChanged, dtpdatainicio.ValueChanged,
        txtoperadora.TextChanged, mskplaca.MaskInputRejected, dgvtbclientecontratoitens.CellContentClick

    End Sub

    Private Sub mskhorimetro_KeyUp(sender As Object, e As KeyEventArgs) Handles mskhorimetro.KeyUp
        ' Tab is skipped so that leaving the field does not reformat it. Every other key reformats
        ' the text through FormataNum and puts the caret at the end.
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskhorimetro.Text = FormataNum(mskhorimetro, 12, e, 2)
        mskhorimetro.SelectionStart = Len(mskhorimetro.Text)
    End Sub

    Private Sub cbocodcliente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodcliente.SelectedIndexChanged
        ' Turns the chosen name into its code in lblcodcliente, which critica and preencheContrato
        ' read.
        BuscaCodigoLabel(lblcodcliente, "tbclientes", "nomerazao", cbocodcliente.Text, "codcliente")
    End Sub

    Private Sub cboCodcondicoespgto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodcondicoespgto.SelectedIndexChanged
        BuscaCodigoLabel(lblCodcondicoespgto, "tbcondicoespgto", "descricao", cboCodcondicoespgto.Text, "codcondicoespgto")
    End Sub

    Private Sub cbocodtipoequipamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodtipoequipamento.SelectedIndexChanged
        ' Choosing a type refills the manufacturer list, and choosing a manufacturer refills the
        ' model list, so the three combos narrow in that order. When BuscaCodigoLabel returns
        ' False, the dependent list is not refilled.
        If BuscaCodigoLabel(lblCodTipoEquipamento, "tbtipoequipamento", "descricao", cbocodtipoequipamento.Text, "codtipoequipamento") Then
            PopulaComboFabricante(cbofabricante, lblCodTipoEquipamento.Text)
        End If
    End Sub

    Private Sub cbofabricante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbofabricante.SelectedIndexChanged
        If BuscaCodigoLabel(lblfabricante, "tbfabricante", "nomefabricante", cbofabricante.Text, "codfabricante") Then
            EncheComboCondicao(cbocodmarcamodelo, "tbmarcamodelo", "descricao", 0, 2, "codfabricante", "=", CInt(lblfabricante.Text))
        End If
    End Sub

    Private Sub cbocodmarcamodelo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodmarcamodelo.SelectedIndexChanged
        BuscaCodigoLabel(lblcodmarcamodelo, "tbmarcamodelo", "descricao", cbocodmarcamodelo.Text, "codmarcamodelo")
    End Sub

    ''' <summary>The equipment items of the contract shown.</summary>
    Private Sub carregaItens()
        ' The grid is cleared first so that a blank or "<AUT>" code leaves it empty.
        dgvtbclientecontratoitens.Rows.Clear()
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        Dim ds As DataSet = New clnClientecontratoitens().PesquisarLinhas("a.idclientecontrato", "=", txtCodigo.Text, "System.Integer", 0)
        For Each linha As DataRow In ds.Tables(0).Rows
            ' The first two columns take the item id and the contract id; the rest take the
            ' descriptive fields, with ToString turning missing values into text.
            dgvtbclientecontratoitens.Rows.Add(linha("idclientecontratoitem"), linha("idclientecontrato"), linha("tipoequipamento").ToString, linha("descfabricante").ToString,
                                               linha("descmarca").ToString, linha("placa").ToString, linha("nrserie").ToString, linha("imei").ToString, linha("nrpatrimonio").ToString)
        Next
        ' Called directly so that the current row's item id reaches lblidclientecontratoitem,
        ' whose TextChanged handler loads that item's details. With no rows, nothing changes.
        dgvtbclientecontratoitens_CurrentCellChanged(dgvtbclientecontratoitens, EventArgs.Empty)
    End Sub

    Private Sub limparItem()
        For Each campo As Control In GroupBox3.Controls
            If TypeOf campo Is TextBoxBase Or TypeOf campo Is ComboBox Then campo.Text = ""
        Next
        lblCodTipoEquipamento.Text = ""
        lblfabricante.Text = ""
        lblcodmarcamodelo.Text = ""
        chkestanocontrato.Checked = True
        ' Setting the id to "0" makes the next save insert a new item, and its TextChanged handler
        ' exits without loading anything.
        lblidclientecontratoitem.Text = "0"
    End Sub

    Private Shared Function dataMascara(ByVal pData As Date) As String
        ' Date.MinValue, which stands for an empty date, becomes an empty string so that the mask
        ' shows blank; any other date becomes day/month/year text.
        Return If(pData > Date.MinValue, pData.ToString("dd/MM/yyyy"), "")
    End Function

    Private Shared Function dataCampo(ByVal pCampo As MaskedTextBox) As Date
        ' This is the reverse of dataMascara: text that IsDate accepts is converted, and anything
        ' else, including a half-filled mask, becomes Date.MinValue.
        Return If(IsDate(pCampo.Text), CDate(pCampo.Text), Date.MinValue)
    End Function

    Private Sub dgvtbclientecontratoitens_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvtbclientecontratoitens.CellClick
        ' Appending "" turns a DBNull or Nothing cell into an empty string, which Val reads as 0.
        If e.RowIndex >= 0 Then lblidclientecontratoitem.Text = dgvtbclientecontratoitens.Rows(e.RowIndex).Cells("idclientecontratoitem").Value & ""
    End Sub

    Private Sub dgvtbclientecontratoitens_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgvtbclientecontratoitens.CurrentCellChanged
        If dgvtbclientecontratoitens.CurrentRow IsNot Nothing Then
            lblidclientecontratoitem.Text = dgvtbclientecontratoitens.CurrentRow.Cells("idclientecontratoitem").Value & ""
        End If
    End Sub

    ''' <summary>The item chosen in the grid, with all its details.</summary>
    Private Sub lblidclientecontratoitem_TextChanged(sender As Object, e As EventArgs) Handles lblidclientecontratoitem.TextChanged
        ' An id of 0 or an empty id loads nothing, so the fields stay as limparItem left them for
        ' a new item.
        If Val(lblidclientecontratoitem.Text) = 0 Then Exit Sub
        Dim item As New clnClientecontratoitens
        item.Buscar("idclientecontratoitem", CInt(lblidclientecontratoitem.Text))
        If item.NumRegistros = 0 Then Exit Sub
        cbocodtipoequipamento.Text = ""
        BuscaDescricao(cbocodtipoequipamento, "tbtipoequipamento", "codtipoequipamento", item.codtipoequipamento, "descricao")
        cbofabricante.Text = item.descfabricante
        cbocodmarcamodelo.Text = item.descmarca
        ' The codes are written after all three combo texts, so the labels hold the item's stored
        ' codes even if setting a combo's text raised its SelectedIndexChanged.
        lblCodTipoEquipamento.Text = item.codtipoequipamento
        lblfabricante.Text = item.codfabricante
        lblcodmarcamodelo.Text = item.codmarcamodelo
        txtcor.Text = item.cor
        mskplaca.Text = item.placa
        txtimei.Text = item.imei
        txtoperadora.Text = item.operadora
        txtnumero.Text = item.numero
        txtnrserie.Text = item.nrserie
        txtnrpatrimonio.Text = item.nrpatrimonio
        txttensaochegada.Text = item.tensao
        mskhodometro.Text = item.hodometro
        mskhorimetro.Text = FormatNumber(item.horimetro, 2)
        txtqtdacessorios.Text = item.qtdacessorios
        txtdescacessorios.Text = item.descacessorios
        txtnumeronfcompra.Text = item.numeronfcompra
        mskdatanfcompra.Text = dataMascara(item.datanfcompra)
        txtavarias.Text = item.avarias
        cboestadoconservacao.Text = item.estadoconservacao
        txtlocalizacao.Text = item.localizacao
        chkestanocontrato.Checked = item.estanocontrato
        txtnumeroultimolacre.Text = item.numeroultimolacre
        mskdataultimolacre.Text = dataMascara(item.dataultimolacre)
        mskultimapreventida.Text = dataMascara(item.ultimapreventiva)
        mskproximapreventiva.Text = dataMascara(item.proximapreventiva)
    End Sub

    Private Sub btnAddtbclientecontratoitens_Click(sender As Object, e As EventArgs) Handles btnAddtbclientecontratoitens.Click
        limparItem()
        cbocodtipoequipamento.Focus()
    End Sub

    ''' <summary>Saves the item shown: a new one when no item of the grid was chosen (id 0).</summary>
    Private Sub btnSavetbclientecontratoitens_Click(sender As Object, e As EventArgs) Handles btnSavetbclientecontratoitens.Click
        ' Items need a saved contract, so a blank or "<AUT>" code exits without a message.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        If Not IsNumeric(lblCodTipoEquipamento.Text) Then
            MsgBox("Informe o tipo do bem/equipamento", MsgBoxStyle.Information, Me.Text)
            cbocodtipoequipamento.Focus()
            Exit Sub
        End If
        Dim item As New clnClientecontratoitens
        ' Buscar loads the existing item so that its id, and any field not set below, keep their
        ' stored values. Its NumRegistros then chooses between Editar and Gravar.
        If Val(lblidclientecontratoitem.Text) > 0 Then item.Buscar("idclientecontratoitem", CInt(lblidclientecontratoitem.Text))
        item.idclientecontrato = CInt(txtCodigo.Text)
        item.codtipoequipamento = CInt(lblCodTipoEquipamento.Text)
        ' Val gives 0 for an empty manufacturer or model. The type already passed the numeric
        ' check above, so the CInt on it gets a number.
        item.codfabricante = Val(lblfabricante.Text)
        item.descfabricante = cbofabricante.Text
        item.codmarcamodelo = Val(lblcodmarcamodelo.Text)
        item.descmarca = cbocodmarcamodelo.Text
        item.cor = txtcor.Text
        item.placa = mskplaca.Text
        item.imei = txtimei.Text
        item.operadora = txtoperadora.Text
        item.numero = txtnumero.Text
        item.nrserie = txtnrserie.Text
        item.nrpatrimonio = txtnrpatrimonio.Text
        item.tensao = txttensaochegada.Text
        item.qtdacessorios = Val(txtqtdacessorios.Text)
        item.descacessorios = txtdescacessorios.Text
        item.numeronfcompra = txtnumeronfcompra.Text
        item.datanfcompra = dataCampo(mskdatanfcompra)
        item.avarias = txtavarias.Text
        item.estadoconservacao = cboestadoconservacao.Text
        item.localizacao = txtlocalizacao.Text
        item.estanocontrato = chkestanocontrato.Checked
        item.numeroultimolacre = txtnumeroultimolacre.Text
        item.dataultimolacre = dataCampo(mskdataultimolacre)
        item.ultimapreventiva = dataCampo(mskultimapreventida)
        item.proximapreventiva = dataCampo(mskproximapreventiva)
        ' An item loaded by Buscar is updated; otherwise, when no grid item was chosen, a new one
        ' is inserted.
        If item.NumRegistros > 0 Then
            item.Editar()
        Else
            item.Gravar()
        End If
        ' The grid is reloaded and the fields are cleared, which leaves the id at 0 for the next
        ' item.
        carregaItens()
        limparItem()
    End Sub

    Private Sub btnRemovetbclientecontratoitens_Click(sender As Object, e As EventArgs) Handles btnRemovetbclientecontratoitens.Click
        ' Nothing is removed while no grid item is chosen, that is, while the id is 0 or empty.
        If Val(lblidclientecontratoitem.Text) = 0 Then Exit Sub
        If MsgBox("Confirma a remoção do item do contrato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
            Dim item As New clnClientecontratoitens
            item.idclientecontratoitem = CInt(lblidclientecontratoitem.Text)
            item.Excluir()
            carregaItens()
            limparItem()
        End If
    End Sub

End Class
