' Maintains records of perishable product lots. The user types an id in txtCodigo or asks for a
' new record, and leaving that box either loads the lot through clnLotes and puts the GroupBox2
' buttons in edit mode, or clears the form and puts them in insert mode with "<AUT>" as the id.
' The include, alter and delete handlers first check permission and, for saves, run critica. They
' then build a clnLotes from the controls and write an audit entry through gravaLog, using the
' before and after snapshots held in vdadosoriginais and vdadosatuais. The product and supplier
' combos resolve their numeric codes into lblcodproduto and lblcodfornecedor, and the save
' handlers read those labels rather than the combo text. Button1 merges purchases, manual stock
' edits, service orders, quotes and sales, and loans for the selected product into one
' date-ordered history with a running balance.
Imports System.Text
Public Class frmLotes
    ''' <summary>
    ''' Drag state for moving the form by its client area. It is set on a left press, read on every
    ''' mouse move and cleared on a left release.
    ''' </summary>
    Private isMouseDown As Boolean = False
    Dim MouseOffset As Point
    ''' <summary>
    ''' Before-image of the GroupBox1 fields, taken when a lot is loaded and passed to gravaLog. It
    ''' stays Nothing until the first load, so the access entry and an insert made before any load
    ''' log Nothing here.
    ''' </summary>
    Dim vdadosoriginais As Array
    ''' <summary>
    ''' After-image taken only after a successful edit. The include and delete handlers pass
    ''' whatever value it holds from earlier, or Nothing.
    ''' </summary>
    Dim vdadosatuais As Array
    Dim DataInclusao As Date
    ''' <summary>
    ''' True only during the call made inside cmdAdd_Click. It makes txtCodigo_LostFocus skip any
    ''' match for the forced id and fall through to the insert-mode reset.
    ''' </summary>
    Private vNovoRegistro As Boolean = False
    ''' <summary>
    ''' Enter is turned into a Tab so the user moves from field to field. A keystroke typed while
    ''' focus is outside txtCodigo and the id is blank first starts a new record, so no field is
    ''' filled without an id.
    ''' </summary>
    Private Sub frmLotes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
            Exit Sub
        ElseIf Me.ActiveControl.Name <> "txtCodigo" Then
            ' cmdAdd_Click puts "<AUT>" in txtCodigo, so this branch fires once and then further
            ' keys pass through normally.
            If txtCodigo.Text.Trim = "" Then
                cmdAdd_Click(sender, e)
                Exit Sub
            End If
        End If
        ' A KeyChar equal to the Keys.Right value is swallowed and replaced by an End key, which
        ' moves the caret to the end of the text.
        If e.KeyChar = Convert.ToChar(Keys.Right) Then
            e.Handled = True
            SendKeys.Send("{END}")
            Exit Sub
        End If


    End Sub
    ''' <summary>
    ''' Me.Tag holds the table name, which is passed to FrmConsulta and, lowercased, to gravaLog, so
    ''' it has to be set before either runs.
    ''' </summary>
    Private Sub frmLotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Tag = "TBLOTES"
        ' The log button is shown only when vAdmin equals "3".
        btnLog.Visible = vAdmin = "3"
        ConfigForm(Me)
        ' Only products whose perecivel column differs from "0" are offered. A catalogue with no
        ' such products leaves the combo empty and triggers the warning below.
        EncheComboCondicao(cbocodproduto, "tbprodutos", "Descricao", 0, 1, "perecivel", "<>", "0")
        EncheComboDesc(cbocodfornecedor, "tbfornecedores", "nomerazao", "codfornecedor", "nomerazao")
        ' Every opening of the form is logged as an access with id 0 and no field snapshots.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        If cbocodproduto.Items.Count = 0 Then
            MsgBox("Não existem produtos marcados como Perecíveis no cadastro de produtos!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Strips non-digit characters after each key release. Editing and navigation keys return at
    ''' once, and Escape closes the form.
    ''' </summary>
    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Back, Keys.Delete, Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.Insert, Keys.PageUp, Keys.PageDown, Keys.Tab, Keys.ShiftKey, Keys.Space
                Exit Sub
            Case Keys.Escape
                Me.Close()
        End Select
        ' For a key outside both the top-row and keypad digit ranges, every character whose code
        ' equals the key value is removed. For example, pressing A (key value 65) removes each
        ' "A", and because of CompareMethod.Text also each "a".
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And e.KeyValue <> Keys.Back Then
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            ' Replacing the text moves the caret, so it is put back at the end.
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Resolves the typed id into a loaded lot, or into a cleared form for a new one. Blank or
    ''' non-numeric text, including "&lt;AUT&gt;", only restores the colour and returns, leaving
    ''' every field as it was.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        If txtCodigo.Text.Trim = Nothing Or Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' Locking the box fixes the id while the record is shown. Only cmdCancelar_Click and
        ' cmdExcluir_Click enable it again.
        txtCodigo.Enabled = False
        ' Separators are removed before the lookup, so "1.234" becomes "1234".
        txtCodigo.Text = Replace(Replace(Replace(txtCodigo.Text, ",", ""), ".", ""), "-", "")
        Dim vlote As New clnLotes
        vlote.idlote = txtCodigo.Text
        ' Buscar fills the vlote fields and NumRegistros, and the branch below reads NumRegistros.
        vlote.Buscar("idlote", txtCodigo.Text)

        ' A match is shown unless cmdAdd_Click forced this call. With vNovoRegistro set, an
        ' existing lot 99999 is not shown and the form still goes to insert mode.
        If vlote.NumRegistros > 0 And Not vNovoRegistro Then
            txtnumerolote.Text = CType(vlote.numerolote, String)
            txtnumerolote.Text = txtnumerolote.Text.Trim
            cbocodproduto.Text = CType(vlote.codproduto, String)
            cbocodfornecedor.Text = CType(vlote.codfornecedor, String)
            ' A date in year 1900 or earlier counts as empty, and the masked box keeps its current
            ' text.
            If Year(vlote.dataaquisicao) > 1900 Then mskdataaquisicao.Text = CType(vlote.dataaquisicao, String)
            If Year(vlote.datafabricacao) > 1900 Then mskdatafabricacao.Text = CType(vlote.datafabricacao, String)
            If Year(vlote.datavalidade) > 1900 Then mskdatavalidade.Text = CType(vlote.datavalidade, String)
            txtnumeronfe.Text = vlote.numeronfe
            txtlocalizacao.Text = vlote.localizacao
            txtnumeronfe.Text = txtnumeronfe.Text.Trim
            ' Three decimals, the same format mskqtdadquirida_LostFocus applies.
            mskqtdadquirida.Text = FormatNumber(vlote.qtdadquirida, 3)
            mskprazoaviso.Text = CType(vlote.prazoaviso, String)
            ' If the product code is not found, the label gets "XXX". That text fails IsNumeric in
            ' the save handlers, so codproduto is then not assigned on save. The supplier branch
            ' below works the same way.
            If BuscaDescricao(cbocodproduto, "tbprodutos", "codproduto", vlote.codproduto, "Descricao") Then
                lblcodproduto.Text = CType(vlote.codproduto, String)
            Else
                lblcodproduto.Text = "XXX"
            End If
            If BuscaDescricao(cbocodfornecedor, "tbfornecedores", "codfornecedor", vlote.codfornecedor, "nomerazao") Then
                lblcodfornecedor.Text = CType(vlote.codfornecedor, String)
            Else
                lblcodfornecedor.Text = "XXX"
            End If

            ' Shows estoqueAtual for this lot id with three decimals.
            lblQtdUtilizada.Text = FormatNumber(vlote.estoqueAtual(vlote.idlote), 3)
            chkAtivo.Checked = vlote.ativo
            ' The buttons switch to edit mode first. The snapshot taken next becomes the
            ' before-image for a later cmdAlterar_Click log.
            ParaAlterar(GroupBox2)
            vdadosoriginais = dadosatuais(GroupBox1)
            cmdAdd.Focus()
            Exit Sub
        End If
        ' Reached when nothing matches or a new record was forced. The fields are cleared, the id
        ' is marked for auto-numbering and the buttons switch to insert mode. txtCodigo stays
        ' disabled from the step above.
        LimparForm(GroupBox1)
        txtCodigo.Text = "<AUT>"
        ParaGravar(GroupBox2)
    End Sub

    ''' <summary>
    ''' This forces a lookup of id 99999 through txtCodigo_LostFocus. The flag sends it past the
    ''' match, so the form clears and enters insert mode with "&lt;AUT&gt;".
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' Clearing the flag at once means later lookups from leaving txtCodigo show existing lots
        ' again.
        vNovoRegistro = False
    End Sub

    ''' <summary>
    ''' Inserts a lot from the controls. The steps run in order: permission, id presence, critica,
    ''' building clnLotes, then Gravar. Optional fields that are blank or fail their parse keep
    ''' whatever clnLotes holds by default.
    ''' </summary>
    Private Sub cmdIncluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o Código", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled = True Then txtCodigo.Focus()
            Exit Sub
        End If
        ' Separators are stripped. "<AUT>" has none, so it survives for the auto-number test
        ' below.
        txtCodigo.Text = Replace(Replace(Replace(txtCodigo.Text.Trim, ",", ""), ".", ""), "-", "")
        'Verifica as informações obrigatórias
        Dim mensagem As String = critica()
        If mensagem <> "" Then
            MsgBox(mensagem, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        Dim vlote As New clnLotes
        'Obrigatorios
        vlote.numerolote = txtnumerolote.Text
        'Não obrigatorios
        If IsDate(mskdataaquisicao.Text) Then
            vlote.dataaquisicao = CType(mskdataaquisicao.Text, Date)
        End If
        If IsDate(mskdatafabricacao.Text) Then
            vlote.datafabricacao = CType(mskdatafabricacao.Text, Date)
        End If
        If IsDate(mskdatavalidade.Text) Then
            vlote.datavalidade = CType(mskdatavalidade.Text, Date)
        End If
        vlote.numeronfe = txtnumeronfe.Text
        vlote.localizacao = txtlocalizacao.Text
        If mskqtdadquirida.Text.Trim <> "" Then
            vlote.qtdadquirida = CType(mskqtdadquirida.Text, Decimal)
        End If
        If mskprazoaviso.Text.Trim <> "" Then
            vlote.prazoaviso = CType(mskprazoaviso.Text, Integer)
        End If
        ' The codes come from the labels that the combo handlers fill. A label that is empty or
        ' holds "XXX" leaves the code unassigned.
        If IsNumeric(lblcodproduto.Text) Then
            vlote.codproduto = CType(lblcodproduto.Text.Trim, Integer)
        End If
        If IsNumeric(lblcodfornecedor.Text) Then
            vlote.codfornecedor = CType(lblcodfornecedor.Text.Trim, Integer)
        End If
        vlote.ativo = chkAtivo.Checked
        'Se o código for <AUT> indica que deve utilizar o autonumerador
        If txtCodigo.Text = "<AUT>" And vGerarCodigo Then
            Dim vnum As New clnLotes
            vlote.idlote = vnum.BuscarCod()
        End If
        'grava o registro
        Dim num As Integer
        Try
            ' Gravar's result is used as the record id. A zero result is turned into 1, so the log
            ' entry and the reload below use id 1.
            num = vlote.Gravar
            If num = 0 Then num = 1
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", num, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar gravar o registro", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try

        MsgBox("Registro cadastrado com sucesso", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Sucesso")
        ' Feeding the id back through txtCodigo_LostFocus reloads the saved lot in edit mode and
        ' refreshes vdadosoriginais.
        txtCodigo.Text = CType(num, String)
        txtCodigo_LostFocus(sender, e)

    End Sub

    ''' <summary>
    ''' Updates the lot on screen. It expects txtCodigo to hold a numeric id, as left by a loaded
    ''' lot, because the Integer conversion below runs before the Try.
    ''' </summary>
    Private Sub cmdAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        Dim st As New StringBuilder
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Código a pesquisar", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            Exit Sub
        End If
        'Verifica as informações obrigatórias
        Dim mensagem As String = critica()
        If mensagem <> "" Then
            MsgBox(mensagem, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        ' This handler does not consult vGerarCodigo. The key is always the id on screen.
        Dim vlote As New clnLotes
        'Se utilizar chave primária autonumerada utitizar esse trecho
        vlote.idlote = CType(txtCodigo.Text, Integer)
        'Obrigatorios
        vlote.numerolote = txtnumerolote.Text
        'Não obrigatorios
        If IsDate(mskdataaquisicao.Text) Then
            vlote.dataaquisicao = CType(mskdataaquisicao.Text, Date)
        End If
        If IsDate(mskdatafabricacao.Text) Then
            vlote.datafabricacao = CType(mskdatafabricacao.Text, Date)
        End If
        If IsDate(mskdatavalidade.Text) Then
            vlote.datavalidade = CType(mskdatavalidade.Text, Date)
        End If
        vlote.numeronfe = txtnumeronfe.Text
        vlote.localizacao = txtlocalizacao.Text
        If mskqtdadquirida.Text.Trim <> "" Then
            vlote.qtdadquirida = CType(mskqtdadquirida.Text, Decimal)
        End If
        If mskprazoaviso.Text.Trim <> "" Then
            vlote.prazoaviso = CType(mskprazoaviso.Text, Integer)
        End If
        If IsNumeric(lblcodproduto.Text) Then
            vlote.codproduto = CType(lblcodproduto.Text.Trim, Integer)
        End If
        If IsNumeric(lblcodfornecedor.Text) Then
            vlote.codfornecedor = CType(lblcodfornecedor.Text.Trim, Integer)
        End If
        vlote.ativo = chkAtivo.Checked
        'grava o registro
        Try
            vlote.Editar()
            ' The after-image is taken only once Editar succeeds, so a failed edit keeps the
            ' earlier snapshot.
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", CType(txtCodigo.Text, Integer), vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar alterar o registro", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try

        MsgBox("Registro Alterado com Sucesso", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Aviso")
    End Sub

    ''' <summary>
    ''' Builds one message with each failing rule on its own line. An empty result means the form
    ''' may be saved. It also rewrites the product, supplier and prazo texts without separators, so
    ''' it changes controls before the save handlers read them.
    ''' </summary>
    Private Function critica() As String

        Dim Mensagem As New StringBuilder
        Mensagem.Append("")
        'Critica os campos obrigatórios
        cbocodproduto.Text = Replace(Replace(Replace(cbocodproduto.Text.Trim, ",", ""), ".", ""), "-", "")
        If cbocodproduto.Text.Trim = "" Then
            Mensagem.Append("Produto é obrigatório").Append(Environment.NewLine)
        End If
        ' Supplier text is normalised here but is not a required field.
        cbocodfornecedor.Text = Replace(Replace(Replace(cbocodfornecedor.Text.Trim, ",", ""), ".", ""), "-", "")
        If mskdatavalidade.Text.Trim = "" Then
            Mensagem.Append("Data de Validade é obrigatóriA").Append(Environment.NewLine)
        End If
        If mskqtdadquirida.Text.Trim = "" Then
            Mensagem.Append("Quantidade é obrigatórioA").Append(Environment.NewLine)
        End If
        ' Separators are removed before the blank check, so "1.5" becomes "15".
        mskprazoaviso.Text = Replace(Replace(Replace(mskprazoaviso.Text.Trim, ",", ""), ".", ""), "-", "")
        If mskprazoaviso.Text.Trim = "" Then
            Mensagem.Append("Qtd. de dias para Aviso é obrigatório").Append(Environment.NewLine)
        End If
        'Critica dos valores informados
        If IsDate(mskdataaquisicao.Text) And IsDate(mskdatafabricacao.Text) Then
            If CType(mskdataaquisicao.Text, Date).Year > 1900 And CType(mskdatafabricacao.Text, Date).Year > 1900 Then
                If CType(mskdataaquisicao.Text, Date) > Date.Today Then
                    Mensagem.Append("A data de aquisição não pode ser maior que a data atual").Append(Environment.NewLine)
                End If
                If CType(mskdatafabricacao.Text, Date) > Date.Today Then
                    Mensagem.Append("A de fabricação não pode ser maior que a data atual").Append(Environment.NewLine)
                End If
                If CType(mskdataaquisicao.Text, Date) < CType(mskdatafabricacao.Text, Date) Then
                    Mensagem.Append("A data de aquisição não pode ser maior que a data de fabricação").Append(Environment.NewLine)
                End If
            End If
        End If
        'validade não pode ser <= fabricacao
        If IsDate(mskdatavalidade.Text) Then
            If IsDate(mskdatafabricacao.Text) Then
                If CType(mskdatafabricacao.Text, Date).Year > 1900 Then
                    If CType(mskdatavalidade.Text, Date) < CType(mskdatafabricacao.Text, Date) Then
                        Mensagem.Append("A data de validade não pode ser menor que a data de fabricação").Append(Environment.NewLine)
                    End If
                End If
            End If
        Else
            Mensagem.Append("Informe a data de validade!").Append(Environment.NewLine)
        End If

        Return Mensagem.ToString
    End Function
    ''' <summary>
    ''' Deletes the lot on screen after a Yes/No confirmation. The id conversion happens before the
    ''' question, so the id must be numeric.
    ''' </summary>
    Private Sub cmdExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Código", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            Exit Sub
        End If
        Dim vlote As New clnLotes
        vlote.idlote = CType(txtCodigo.Text, Integer)
        Dim msg As Integer = MsgBox("Confirma ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção")
        If msg = MsgBoxResult.Yes Then
            Try
                vlote.Excluir()
                ' The delete is logged with the snapshots from the last load and edit.
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", CType(txtCodigo.Text, Integer), vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Aviso")
        ' After a delete the form returns to its idle state, with the id box enabled for a new
        ' lookup.
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Returns the form to idle: fields cleared, GroupBox2 released, the id box enabled and
    ''' focused. The next time focus leaves that box, txtCodigo_LostFocus runs a lookup again.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Resets the form before opening FrmConsulta modally. The dialog receives this form as owner
    ''' and the table name in Tag.
    ''' </summary>
    Private Sub cmdPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the log viewer only when a numeric id is shown, passing the form name in Tag.
    ''' </summary>
    Private Sub btnlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click

        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The GotFocus and LostFocus handlers below switch fields between vCorDestaqueCampo and
    ''' vCorPadraoCampo. The masked boxes also select all their text on entry, so typing replaces
    ''' the old value.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumerolote_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnumerolote.GotFocus
        txtnumerolote.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumerolote_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnumerolote.LostFocus
        txtnumerolote.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cbocodproduto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocodproduto.GotFocus
        cbocodproduto.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub cbocodfornecedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocodfornecedor.GotFocus
        cbocodfornecedor.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub mskdataaquisicao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskdataaquisicao.GotFocus
        mskdataaquisicao.SelectAll()
        mskdataaquisicao.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub mskdataaquisicao_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskdataaquisicao.LostFocus
        mskdataaquisicao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdatafabricacao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskdatafabricacao.GotFocus
        mskdatafabricacao.SelectAll()
        mskdatafabricacao.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub mskdatafabricacao_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskdatafabricacao.LostFocus
        mskdatafabricacao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdatavalidade_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskdatavalidade.GotFocus
        mskdatavalidade.SelectAll()
        mskdatavalidade.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub mskdatavalidade_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskdatavalidade.LostFocus
        mskdatavalidade.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnumeronfe_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnumeronfe.GotFocus
        txtnumeronfe.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub txtnumeronfe_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnumeronfe.LostFocus
        txtnumeronfe.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtlocalizacao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtlocalizacao.GotFocus
        txtlocalizacao.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub txtlocalizacao_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtlocalizacao.LostFocus
        txtlocalizacao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskqtdadquirida_GotFocus(sender As Object, e As EventArgs) Handles mskqtdadquirida.GotFocus
        mskqtdadquirida.SelectAll()
        mskqtdadquirida.BackColor = vCorDestaqueCampo
    End Sub
    ''' <summary>
    ''' Leaving the quantity box forces a number: non-numeric text becomes "0", and the value is
    ''' then formatted with three decimals, so "5" becomes "5.000". After the box has lost focus
    ''' once, it is never blank, so the quantity-required check in critica does not fire.
    ''' </summary>
    Private Sub mskqtdadquirida_LostFocus(sender As Object, e As EventArgs) Handles mskqtdadquirida.LostFocus
        mskqtdadquirida.BackColor = vCorPadraoCampo
        If Not IsNumeric(mskqtdadquirida.Text) Then mskqtdadquirida.Text = "0"
        mskqtdadquirida.Text = FormatNumber(mskqtdadquirida.Text, 3)
    End Sub
    Private Sub mskprazoaviso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskprazoaviso.GotFocus
        mskprazoaviso.SelectAll()
        mskprazoaviso.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskprazoaviso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskprazoaviso.LostFocus
        mskprazoaviso.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' Picking a product from the list resolves its code into lblcodproduto through
    ''' BuscaCodigoLabel. A failed lookup empties the combo.
    ''' </summary>
    Private Sub cbocodproduto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocodproduto.SelectedIndexChanged
        If Trim(cbocodproduto.Text) = "" Then Exit Sub
        If Not BuscaCodigoLabel(lblcodproduto, "tbprodutos", "Descricao", cbocodproduto.Text, "codproduto") Then
            MsgBox("Item não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodproduto.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' When focus leaves the combo, blank text also clears the code label. Otherwise the text is
    ''' checked again with BuscaDescricao, and if it is not found, both the combo and the label are
    ''' cleared and focus returns, so an unknown product cannot be left in place.
    ''' </summary>
    Private Sub cbocodproduto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocodproduto.LostFocus
        cbocodproduto.BackColor = vCorPadraoCampo
        If cbocodproduto.Text.Trim = "" Then
            lblcodproduto.Text = ""
            Exit Sub
        End If
        If Not BuscaDescricao(lblcodproduto, "tbprodutos", "Descricao", cbocodproduto.Text, "codproduto") Then
            MsgBox("Item não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodproduto.Text = ""
            lblcodproduto.Text = ""
            cbocodproduto.Focus()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Supplier counterpart of the product selection handler, writing to lblcodfornecedor.
    ''' </summary>
    Private Sub cbocodfornecedor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocodfornecedor.SelectedIndexChanged
        If Trim(cbocodfornecedor.Text) = "" Then Exit Sub
        If Not BuscaCodigoLabel(lblcodfornecedor, "tbfornecedores", "nomerazao", cbocodfornecedor.Text, "codfornecedor") Then
            MsgBox("Item não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodfornecedor.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Supplier counterpart of the product LostFocus check. A blank supplier is allowed and just
    ''' clears the label.
    ''' </summary>
    Private Sub cbocodfornecedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbocodfornecedor.LostFocus
        cbocodfornecedor.BackColor = vCorPadraoCampo

        If cbocodfornecedor.Text.Trim = "" Then
            lblcodfornecedor.Text = ""
            Exit Sub
        End If
        If Not BuscaDescricao(lblcodfornecedor, "tbfornecedores", "nomerazao", cbocodfornecedor.Text, "codfornecedor") Then
            MsgBox("Item não cadastrado", MsgBoxStyle.Information, Me.Text)
            cbocodfornecedor.Text = ""
            lblcodfornecedor.Text = ""
            cbocodfornecedor.Focus()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' The negated click point is stored so that adding it to the cursor's screen position keeps
    ''' the grabbed point under the cursor.
    ''' </summary>
    Private Sub frmLotes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    ''' <summary>
    ''' Worked example: a click at (30, 10), then the cursor at screen position (500, 300), places
    ''' the form at (470, 290).
    ''' </summary>
    Private Sub frmLotes_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If isMouseDown Then
            Dim mousePos As Point = Control.MousePosition
            mousePos.Offset(MouseOffset.X, MouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub frmLotes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isMouseDown = False
        End If
    End Sub

    ''' <summary>
    ''' With vFlatForm on, the uppercased title is drawn in white along the left edge. The origin
    ''' moves to 5 pixels in and 15 above the bottom, and the -90 degree rotation makes the text run
    ''' upward.
    ''' </summary>
    Private Sub frmLotes_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If vFlatForm Then
            Dim sFont As String = "Arial"
            Using fMinhaFont As New Font(sFont, 10, FontStyle.Bold)
            Dim texto As String = Me.Text.ToUpper
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(texto, fMinhaFont, Brushes.White, _
                        0.0F, 0.0F, StringFormat.GenericTypographic)
            End Using
        End If
    End Sub

    Private Sub TxtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged

    End Sub

    ''' <summary>
    ''' Builds a stock history for the product code in lblcodproduto and shows it through
    ''' ajudaContextual, returning at once if no numeric code is shown. Each source adds Estoque
    ''' rows tagged [A] to [E], each with an Operacao of "+", "-", "|" or empty. The balance is
    ''' worked out only after sorting, so the Saldo filled in while collecting matters only for "|"
    ''' rows.
    ''' </summary>
    Friend Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsNumeric(lblcodproduto.Text) Then Exit Sub
        Dim tabelaEstoque As DataSet
        Dim qtddisponivel As Decimal = 0
        Dim qtddisponivelContinua As Decimal = 0
        ' Becomes True when any collected row is dated on or before the string "02/08/2019"
        ' converted to Date. It decides whether the [*] marker row is added.
        Dim lesIniciaris As Boolean = False

        Dim arrayEstoque As New List(Of Estoque)
        Dim vtitulo As String
        Dim vtexto As New StringBuilder
        Dim vSinal As String = ""
        Dim vhora As String = ""
        ' This local vUsuario hides the module-level one passed to gravaLog elsewhere. Here it
        ' holds the seller name of a quote.
        Dim vUsuario As String = ""
        vtitulo = "Histórico de utilização do produto"

        'Pesquisar Lote Entradas estoque
        Dim lentrada = New clnEntradaestoque
        Dim lentradaProd = New clnEntradaestoqueprodutos
        Dim vorcamento As String = ""
        ' [A] purchases. Each entry item for the product is looked up by its header, and only a
        ' header found exactly once with a stock update date yields a "+" row.
        tabelaEstoque = lentradaProd.Pesquisar("codproduto", "=", lblcodproduto.Text, "")
        Dim vtexto1 As String = ""
        For i = 0 To tabelaEstoque.Tables(0).Rows.Count - 1
            vtexto1 = ""
            lentrada.Buscar("identradaestoque", tabelaEstoque.Tables(0).Rows(i)("identradaestoque"))
            If lentrada.NumRegistros = 1 Then
                vorcamento = "S/N"
                If Not IsDBNull(lentrada.numdocumento) Then vorcamento = lentrada.numdocumento
                If Not IsDBNull(lentrada.dataatualizacaoestoque) Then
                    vtexto1 = lentrada.dataatualizacaoestoque.ToShortDateString
                    qtddisponivel -= tabelaEstoque.Tables(0).Rows(i)("qtd")
                    arrayEstoque.Add(New Estoque With {.Acao = "[A]", .Data = vtexto1, .DataSort = IIf(vtexto1 <> "", vtexto1 & vhora, ""), .Horario = "", .Usuario = "", .Descricao = "Aquisição via Nota Nº: " & lentrada.numdocumento, .Qtd = FormatNumber((tabelaEstoque.Tables(0).Rows(i)("qtd")), 3), .Operacao = "+", .Saldo = qtddisponivelContinua})
                    If CType(vtexto1, Date) <= "02/08/2019" Then lesIniciaris = True
                End If
            End If
        Next
        'Log
        Dim lLog = New clnLog
        Dim lregistro = New clnLogregistro
        Dim vData As String = ""
        ' [B] manual edits. The query reads log entries of frmProdutos with action 3 for this
        ' product code, and each QtdEstoqueAtual change among their field records becomes a row.
        tabelaEstoque = lLog.PesquisarAcao("formulario", "=", "'frmProdutos'", 3, lblcodproduto.Text)
        Dim vDataaux As Date
        For j = 0 To tabelaEstoque.Tables(0).Rows.Count - 1
            vData = ""
            vhora = ""
            If Not IsDBNull(tabelaEstoque.Tables(0).Rows(j)("data")) Then
                vData = CType(tabelaEstoque.Tables(0).Rows(j)("data"), Date).ToShortDateString
                vhora = tabelaEstoque.Tables(0).Rows(j)("horario")
                Dim vlog As DataSet = lregistro.Pesquisar("idlog", "=", tabelaEstoque.Tables(0).Rows(j)("idlog"), "")
                For k = 0 To vlog.Tables(0).Rows.Count - 1
                    If vlog.Tables(0).Rows(k)("campo") = "QtdEstoqueAtual" Then
                        If IsNumeric(vlog.Tables(0).Rows(k)("depois")) Then
                            qtddisponivel = vlog.Tables(0).Rows(k)("depois")
                        End If
                        ' A "|" row makes the running balance jump to the logged new value instead
                        ' of adding or subtracting.
                        vSinal = "|"
                        Dim diff As Decimal = 0
                        ' Qtd shows only the size of the change: antes 10 and depois 7 give 3.
                        diff = Math.Abs(vlog.Tables(0).Rows(k)("depois") - vlog.Tables(0).Rows(k)("antes"))
                        ' A row that throws while being built is dropped and a message is shown.
                        Try

                            arrayEstoque.Add(New Estoque With {.Acao = "[B]", .Data = vData, .DataSort = vtexto1 & vhora, .Horario = Mid(vhora, 1, 5), .Usuario = tabelaEstoque.Tables(0).Rows(j)("usuario").ToString, .Descricao = "Alteração do Estoque Atual de: " & vlog.Tables(0).Rows(k)("antes") & " para: " & vlog.Tables(0).Rows(k)("depois"), .Qtd = FormatNumber(diff, 3), .Operacao = vSinal, .Saldo = vlog.Tables(0).Rows(k)("depois")})
                            If IsDate(vData) Then
                                If CType(vData, Date) <= "02/08/2019" Then lesIniciaris = True
                            End If
                        Catch ex As Exception
                            MsgBox("Ocorreu o erro: " & ex.Message & " ao montar uma linha do histórico", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)

                        End Try

                    End If
                Next
            End If

        Next
        'Pesquisar Orçamentos tabela especificação
        Dim lorcamentoitens = New clnOrcamentosservprods
        Dim loros = New clnOsintervencoes
        Dim los = New clnOs
        ' [C] service order items. Scrap items are skipped. A reserved item gives a row with empty
        ' Operacao, which leaves the balance unchanged. Any other item gives a "-" row dated by
        ' the order's conclusion date.
        tabelaEstoque = lorcamentoitens.Pesquisar("codproduto", "=", lblcodproduto.Text, "")
        vorcamento = ""
        vData = ""
        For i = 0 To tabelaEstoque.Tables(0).Rows.Count - 1
            If Not tabelaEstoque.Tables(0).Rows(i)("sucata") Then
                vSinal = ""
                vorcamento = ""
                vhora = ""
                vData = ""
                ' The default date 1 January 1900 keeps the later Date conversion working when no
                ' date is found, and places such rows first after sorting.
                vData = CType(New Date(1900, 1, 1), String)
                If Not IsDBNull(tabelaEstoque.Tables(0).Rows(i)("statusdaos")) Then
                    vorcamento = "Status da OS: " & tabelaEstoque.Tables(0).Rows(i)("statusdaos")
                End If
                If tabelaEstoque.Tables(0).Rows(i)("estoquereservado") Then
                    loros.Buscar("idosintervencoes", tabelaEstoque.Tables(0).Rows(i)("idosintervencoes"))
                    If loros.NumRegistros = 1 Then
                        If Not IsDBNull(loros.data) Then
                            vData = loros.data.ToShortDateString
                        End If
                        If Not IsDBNull(loros.horarioinicio) Then
                            vhora = loros.horarioinicio
                        End If
                        arrayEstoque.Add(New Estoque With {.Acao = "[C]", .Data = vData, .DataSort = vtexto1 & vhora, .Horario = vhora, .Usuario = "", .Descricao = "Reservado para OS Nº: " & loros.idos.ToString("000000") & " Item: " & CType(tabelaEstoque.Tables(0).Rows(i)("item"), Integer).ToString("00") & " Qtd.: " & FormatNumber(tabelaEstoque.Tables(0).Rows(i)("qtd"), 3) & " " & vorcamento, .Qtd = FormatNumber((tabelaEstoque.Tables(0).Rows(i)("qtd")), 3), .Operacao = vSinal, .Saldo = qtddisponivelContinua})
                        If CType(vData, Date) <= "02/08/2019" Then lesIniciaris = True
                    End If
                Else
                    loros.Buscar("idosintervencoes", tabelaEstoque.Tables(0).Rows(i)("idosintervencoes"))
                    vhora = ""
                    vSinal = "-"
                    If loros.NumRegistros = 1 Then
                        los.Buscar("idos", loros.idos)
                        If los.NumRegistros = 1 Then
                            If Not IsDBNull(los.dataconclusao) Then vData = los.dataconclusao.ToShortDateString
                        End If
                        qtddisponivel -= tabelaEstoque.Tables(0).Rows(i)("qtd")
                        arrayEstoque.Add(New Estoque With {.Acao = "[C]", .Data = vData, .DataSort = vtexto1 & vhora, .Horario = vhora, .Usuario = "", .Descricao = "Utilizado para OS Nº: " & loros.idos.ToString("000000") & " Item: " & CType(tabelaEstoque.Tables(0).Rows(i)("item"), Integer).ToString("00") & " Qtd.: " & FormatNumber(tabelaEstoque.Tables(0).Rows(i)("qtd"), 3) & " " & vorcamento, .Qtd = FormatNumber((tabelaEstoque.Tables(0).Rows(i)("qtd")), 3), .Operacao = vSinal, .Saldo = qtddisponivelContinua})
                        If CType(vData, Date) <= "02/08/2019" Then lesIniciaris = True
                    End If

                End If
            End If
        Next
        'Pesquisar Orçamentos tabela especificação
        Dim lorcamentos = New clnOrcamentositens
        Dim lorcamento = New clnOrcamentos
        ' [D] quotes and sales. A quote whose tipooperacao is 2 gives a "-" row. Any other type
        ' gives a row with empty Operacao, marked with ¹, which does not move the balance.
        tabelaEstoque = lorcamentos.Pesquisar("codproduto", "=", lblcodproduto.Text, "")
        vorcamento = "Orçamento"
        Dim lvend = New clnUsuario
        For i = 0 To tabelaEstoque.Tables(0).Rows.Count - 1
            vSinal = ""
            vorcamento = ""
            vhora = ""

            If Not IsDBNull(tabelaEstoque.Tables(0).Rows(i)("idorcamento")) Then
                lorcamento.Buscar("idorcamento", tabelaEstoque.Tables(0).Rows(i)("idorcamento"))
                If lorcamento.NumRegistros = 1 Then
                    If lorcamento.tipooperacao = 2 Then
                        vorcamento = "Saída na venda"
                        qtddisponivel -= tabelaEstoque.Tables(0).Rows(i)("qtd")
                        vSinal = "-"
                    Else
                        vorcamento = "Orçamento¹"
                        vSinal = ""
                    End If
                    vUsuario = ""
                    If Not IsDBNull(lorcamento.codvendedor) Then
                        lvend.Buscar("codusuario", lorcamento.codvendedor)
                        If lvend.NumRegistros = 1 Then vUsuario = lvend.usuario
                    End If
                    If Not IsDBNull(lorcamento.horarioorcamento) Then vhora = lorcamento.horarioorcamento
                    arrayEstoque.Add(New Estoque With {.Acao = "[D]", .Data = lorcamento.dataorcamento.ToShortDateString, .DataSort = vtexto1 & vhora, .Horario = vhora, .Usuario = vUsuario, .Descricao = vorcamento & " Nº: " & lorcamento.idorcamento.ToString("000000") & " Item: " & CType(tabelaEstoque.Tables(0).Rows(i)("item"), Integer).ToString("00") & " Qtd.: " & FormatNumber(tabelaEstoque.Tables(0).Rows(i)("qtd"), 3), .Qtd = FormatNumber((tabelaEstoque.Tables(0).Rows(i)("qtd")), 3), .Operacao = vSinal, .Saldo = qtddisponivelContinua})
                    If IsDate(lorcamento.dataorcamento) Then
                        If lorcamento.dataorcamento <= "02/08/2019" Then lesIniciaris = True
                    End If
                End If
            End If

        Next
        'Pesquisar Empréstimos
        Dim lempis = New clnEmprestimositens
        Dim lemp = New clnEmprestimos
        Dim lcli = New clnclientes
        Dim vclilet As String = ""
        ' [E] loans. A positive lent quantity gives a "-" row on the loan date. A positive
        ' returned quantity gives a "+" row on datadevolucao, or on 1 January 1900 when that is
        ' null.
        tabelaEstoque = lempis.Pesquisar("codproduto", "=", lblcodproduto.Text, "")
        For i = 0 To tabelaEstoque.Tables(0).Rows.Count - 1
            vUsuario = ""
            vDataaux = New Date(1900, 1, 1)
            vhora = "00:00"
            If Not IsDBNull(tabelaEstoque.Tables(0).Rows(i)("idemprestimo")) Then
                lemp.Buscar("idemprestimo", tabelaEstoque.Tables(0).Rows(i)("idemprestimo"))
                If Not IsDBNull(tabelaEstoque.Tables(0).Rows(i)("datadevolucao")) Then vDataaux = tabelaEstoque.Tables(0).Rows(i)("datadevolucao")
                If lemp.NumRegistros = 1 Then

                    lcli.procurar("codcliente", "=", lemp.codcliente)
                    If lcli.NumRegistros = 1 Then vclilet = lcli.nomerazao
                    'retirada do empréstimo
                    If Not IsDBNull(lemp.data) Then
                        If tabelaEstoque.Tables(0).Rows(i)("qtd") > 0 Then
                            arrayEstoque.Add(New Estoque With {.Acao = "[E]", .Data = lemp.data.ToShortDateString, .DataSort = vtexto1 & vhora, .Horario = vhora, .Usuario = vUsuario, .Descricao = "Empréstimo Nº: " & lemp.idemprestimo.ToString("0000") & " Para " & Mid(primeiroNome(vclilet), 1, 10) & "  Qtd.: " & FormatNumber(tabelaEstoque.Tables(0).Rows(i)("qtd"), 3), .Qtd = FormatNumber((tabelaEstoque.Tables(0).Rows(i)("qtd")), 3), .Operacao = "-", .Saldo = qtddisponivelContinua})
                            If lemp.data <= "02/08/2019" Then lesIniciaris = True
                        End If
                    End If
                    'Devolução
                    If tabelaEstoque.Tables(0).Rows(i)("qtddevolvida") > 0 Then
                        arrayEstoque.Add(New Estoque With {.Acao = "[E]", .Data = vDataaux, .DataSort = vtexto1 & vhora, .Horario = "", .Usuario = vUsuario, .Descricao = "Devolução empréstimo Nº: " & lemp.idemprestimo.ToString("0000") & " Por " & Mid(primeiroNome(vclilet), 1, 10) & " Qtd.: " & FormatNumber(tabelaEstoque.Tables(0).Rows(i)("qtddevolvida"), 3), .Qtd = FormatNumber((tabelaEstoque.Tables(0).Rows(i)("qtddevolvida")), 3), .Operacao = "+", .Saldo = qtddisponivelContinua})
                        If vDataaux <= "02/08/2019" Then lesIniciaris = True
                    End If
                End If
            End If
        Next
        tabelaEstoque.Dispose()

        ' The marker row has zero quantity and an empty Operacao. It only flags the date in the
        ' listing and never moves the balance.
        If arrayEstoque.Count > 0 And lesIniciaris Then
            'acerto do estoque - apenas para apresentar explicativos
            arrayEstoque.Add(New Estoque With {.Acao = "[*]", .Data = New Date(2019, 8, 2), .DataSort = "02/08/201900:00", .Horario = "00:00", .Usuario = "-----", .Descricao = "Correção erro controle estoque v.1.4.0.2 CAT", .Qtd = FormatNumber(0, 3), .Operacao = "", .Saldo = 0})
        End If


        ' Rows are ordered by the Date field and then by Horario, not by DataSort, so rows sharing a
        ' date follow their time. Rows without a time come first on their date.
        ' Rows with no date carry 1 January 1900 and sort first.
        arrayEstoque = arrayEstoque.OrderBy(Function(x) x.Data).ThenBy(Function(x) x.Horario).ToList()
        Dim sb As StringBuilder = New StringBuilder()
        ' The balance restarts at 0 and is rebuilt in sorted order: "+" adds Qtd, "-" subtracts
        ' it, "|" replaces the balance with Saldo, and any other value leaves it as is. For
        ' example, +10, -3, a "|" row with Saldo 5, then -1 give balances 10, 7, 5 and 4.
        qtddisponivelContinua = 0
        sb.Append(cbocodproduto.Text).Append(Environment.NewLine).Append(Environment.NewLine)
        sb.Append("Ação" & vbTab & "Data/Horario" & vbTab & "Usuário" & vbTab & "Descrição" & vbTab & vbTab _
                  & vbTab & vbTab & vbTab & vbTab & vbTab _
                  & "Qtd" & vbTab & "Op." & vbTab & "Saldo").Append(Environment.NewLine)
        For Each itemAtual As Estoque In arrayEstoque
            If itemAtual.Operacao = "+" Then
                qtddisponivelContinua = qtddisponivelContinua + itemAtual.Qtd
            Else
                If itemAtual.Operacao = "-" Then
                    qtddisponivelContinua = qtddisponivelContinua - itemAtual.Qtd
                Else
                    If itemAtual.Operacao = "|" Then
                        qtddisponivelContinua = itemAtual.Saldo
                    End If
                End If
            End If
            ' Each row is one tab-separated line. User names are cut to five characters, and the
            ' balance is printed with three decimals.
            sb.Append(itemAtual.Acao & vbTab & itemAtual.Data & vbTab & itemAtual.Horario & vbTab & Mid(itemAtual.Usuario, 1, 5) & vbTab & itemAtual.Descricao & vbTab & vbTab & itemAtual.Qtd & vbTab & itemAtual.Operacao & vbTab & FormatNumber(qtddisponivelContinua, 3)).Append(Environment.NewLine)
        Next
        ' The legend explains the tags. The ¹ note matches the quote rows that carry an empty
        ' Operacao.
        sb.Append("-----").Append(Environment.NewLine)
        sb.Append("[A] Compras - entradas no estoque pela rotina de entrada").Append(Environment.NewLine)
        sb.Append("[B] Atualização manual do estoque - direto no cadastro do produto").Append(Environment.NewLine)
        sb.Append("[C] Utilização em orçamentos de serviços").Append(Environment.NewLine)
        sb.Append("[D] Utilização em orçamentos/venda de produtos").Append(Environment.NewLine)
        sb.Append("[E] Empréstimos").Append(Environment.NewLine)
        sb.Append(" ¹ Orçamentos não geram atualização no estoque").Append(Environment.NewLine)
        ajudaContextual(Me, vtitulo, sb.ToString)

    End Sub
    ''' <summary>
    ''' One history row. Data and Horario set the display order, and Qtd, Operacao and Saldo feed
    ''' the running balance.
    ''' </summary>
    Structure Estoque
        Public Acao As String
        Public Data As Date
        Public Horario As String
        Public Usuario As String
        Public Descricao As String
        Public Qtd As Decimal
        Public Operacao As String
        Public Saldo As Decimal
        Public DataSort As String

        ''' <summary>
        ''' Returns only the action tag and the user.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Acao & " " & Usuario
        End Function
    End Structure

End Class
