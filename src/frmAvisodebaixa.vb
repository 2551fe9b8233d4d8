''' <summary>
''' Maintains the records handled by clnAvisodebaixa and the clnContacorrente accounts linked to
''' each one, through a header area (GroupBox1/GroupBox2) and an account grid (GroupBox3, Dgv1).
''' txtCodigo_LostFocus drives the header: a code that is found loads the record into edit mode and
''' snapshots its fields, while a code that is not found, or the forced lookup from cmdAdd, clears
''' the form into insert mode with "&lt;AUT&gt;" as the code. Insert, edit and delete each check
''' permission, validate through critica where they write, call clnAvisodebaixa and record the
''' action with gravaLog. carregaDados refills the grid for the current code. Clicking a grid row
''' passes its idcc through lblidcc into txtidCC, and the save and remove buttons call EditaAviso
''' before reloading the grid.
''' </summary>
Public Class frmAvisodebaixa
    ''' <summary>
    ''' Set by a left-button MouseDown and cleared by MouseUp; while set, MouseMove drags the form.
    ''' </summary>
    Dim isMouseDown As Boolean = False
    Dim mouseOffset As Point
    ''' <summary>
    ''' Field snapshot taken when an existing record is loaded; gravaLog receives it as the before
    ''' state.
    ''' </summary>
    Dim vdadosoriginais As Array
    ''' <summary>
    ''' Snapshot taken after a successful edit; gravaLog receives it as the after state.
    ''' </summary>
    Dim vdadosatuais As Array
    Dim DataInclusao As DateTime
    ''' <summary>
    ''' True only for the duration of cmdAdd_Click, so that txtCodigo_LostFocus takes its not-found
    ''' branch even when the lookup finds a row.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    Private Sub frmAvisodebaixa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{TAB}")
        Else
            ' Any other key typed outside the code box while the code is empty switches the form
            ' to insert mode through cmdAdd_Click, and returns before the apostrophe check below.
            If Not Me.ActiveControl.Name = "txtCodigo" Then
                If txtCodigo.Text.Trim = ("") Then
                    Call cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If
        ' The apostrophe (char 39) is swallowed and the caret is moved to the end instead.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub frmAvisodebaixa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress stops the KeyPress event for this Enter, so the Return branch of
            ' the KeyPress handler does not send a second Tab.
            e.SuppressKeyPress = True
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmAvisodebaixa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The tag holds the table name; gravaLog receives it in lowercase, and FrmConsulta
        ' receives it in cmdPesquisar_Click.
        Me.Tag = "TBAVISODEBAIXA"
        btnLog.Visible = (vAdmin = "3")
        ConfigForm(Me)
        ' Fills the code-type combo from tbcodbaixa, using Descricao for display and idcodbaixa as
        ' the key.
        EncheComboDesc(cboidcodbaixa, "tbcodbaixa", "Descricao", "idcodbaixa", "Descricao")
        ' Logs the screen access; neither data snapshot has been assigned yet at this point.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
    End Sub

    ''' <summary>
    ''' Keeps only top-row digit keys (key codes 48–57). Any other key code removes every occurrence
    ''' of Chr(code), ignoring case, from the text, e.g. key A (65) deletes all "A" and "a". Escape
    ''' closes the form.
    ''' </summary>
    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Call Me.Close()
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select
        If e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9 Then
            If Not e.KeyValue = Keys.Back Then
                txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
                txtCodigo.SelectionStart = Len(txtCodigo.Text)
            End If
        End If
    End Sub

    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo
        ' In VB, comparing a string to Nothing treats Nothing as an empty string, so blank or
        ' non-numeric input leaves the form unchanged.
        If txtCodigo.Text.Trim = Nothing Or Not IsNumeric(txtCodigo.Text) Then
            Exit Sub
        End If
        ' se o usuário informou todos os dados, então veio 
        ' aqui para verificar se já existe o registro
        ' neste caso, teremos uma situação para Alterar ou Excluir
        txtCodigo.Enabled = False
        ' Removes separators so that, for example, "1.234-5" is looked up as 12345.
        txtCodigo.Text = Replace(Replace(Replace(txtCodigo.Text, ",", ""), ".", ""), "-", "") ' retira virgulas, pontos e traços
        Dim clnAvisodebaixa As New clnAvisodebaixa
        clnAvisodebaixa.idaviso = txtCodigo.Text
        clnAvisodebaixa.Buscar("idaviso", txtCodigo.Text)
        ' Edit mode needs a row to be found and the call not to come from cmdAdd; every other case
        ' falls to insert mode.
        If clnAvisodebaixa.NumRegistros > 0 And Not vNovoRegistro Then
            cboidcodbaixa.Text = clnAvisodebaixa.idcodbaixa
            txtDescricao.Text = clnAvisodebaixa.descricao
            txtDescricao.Text = txtDescricao.Text.Trim()
            ' A stored date with a year of 1900 or earlier is not copied, which leaves the date
            ' mask as it was.
            If Year(clnAvisodebaixa.data) > 1900 Then
                mskdata.Text = clnAvisodebaixa.data
            End If
            ' When the lookup fails, the label gets "XXX". IsNumeric rejects that value, so insert
            ' and edit then leave idcodbaixa unset on the object.
            If BuscaDescricao(cboidcodbaixa, "tbcodbaixa", "idcodbaixa", clnAvisodebaixa.idcodbaixa, "Descricao") Then
                lblidcodbaixa.Text = clnAvisodebaixa.idcodbaixa
            Else
                lblidcodbaixa.Text = "XXX"
            End If

            ' Configura os botões
            ParaAlterar(GroupBox2)
            ' Habilita os Botões de Alterar/Cancelar e Desabilita o de Incluir
            ' Pega os dados disponíveis no form para fazer o teste na saída da alteração
            ' de algum dado, se realmente algum dado foi alterado
            vdadosoriginais = dadosatuais(GroupBox1)
            cmdAdd.Focus()
        Else
            LimparForm(GroupBox1)
            ' "<AUT>" marks an unsaved record. cmdIncluir_Click tests for it to request a
            ' generated code, and being non-numeric it disables the grid area and the log button.
            txtCodigo.Text = "<AUT>"
            ParaGravar(GroupBox2)
        End If
        ' The account grid area is usable only once a numeric code is loaded.
        GroupBox3.Enabled = IsNumeric(txtCodigo.Text)
        ' Reloads the grid for the loaded code, or for the fallback id when the code is "<AUT>".
        carregaDados()

    End Sub

    ''' <summary>
    ''' Forces a lookup of notice 99999. The flag sends it to its not-found branch, so the form goes
    ''' into new-record mode.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' The flag is reset straight away, so later lookups, such as the reload after an insert,
        ' can reach edit mode again.
        vNovoRegistro = False
    End Sub


    Private Sub cmdIncluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' Funcao principal: lancar o registro logo (já alterando a base logo de uma vez)
        Dim result As Integer
        Dim msg As String
        'critica os dados
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o Código", MsgBoxStyle.Critical, "Erro")
            ' After this message the code box is refilled with "99999", the same code cmdAdd_Click
            ' uses.
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled = True Then txtCodigo.Focus()
            Exit Sub
        Else
            ' *** 01/06/2015 * Tirar ponto, virgula ou traço antes de gravar o código digitado/informado ***
            txtCodigo.Text = Replace(Replace(Replace(txtCodigo.Text.Trim, ",", ""), ".", ""), "-", "")
        End If

        ' Validation runs only after the separators are stripped from the code.
        msg = critica()
        If (msg <> "") Then
            MsgBox(msg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        Else
            ' Sem critica? insere os dados no banco de dados.
            Dim clnAvisodebaixa As New clnAvisodebaixa
            clnAvisodebaixa.descricao = txtDescricao.Text
            If IsDate(mskdata.Text) Then
                clnAvisodebaixa.data = mskdata.Text
            End If
            If IsNumeric(lblidcodbaixa.Text) Then clnAvisodebaixa.idcodbaixa = lblidcodbaixa.Text.Trim
            '
            If txtCodigo.Text = "<AUT>" And vGerarCodigo Then
                Dim clnCodigo As clnAvisodebaixa = New clnAvisodebaixa
                clnAvisodebaixa.idaviso = clnCodigo.BuscarCod
            End If
            ' Executa o Metodo GRAVAR do objeto clnAvisodebaixa...
            Try

                result = clnAvisodebaixa.Gravar()
                ' A zero result from Gravar becomes 1. The value is then logged and becomes the
                ' code shown on the form.
                If result = 0 Then result = 1
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", result, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar gravar o registro", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            MsgBox("Registro cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")

            ' Putting the new code back and rerunning the lookup reloads the saved record in edit
            ' mode. For example, a Gravar result of 42 reopens record 42 with the edit buttons
            ' enabled.
            txtCodigo.Text = result
            txtCodigo_LostFocus(sender, e)
        End If
    End Sub

    Private Sub cmdAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim msg As New System.Text.StringBuilder
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Código a pesquisar", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        'critica os dados
        msg.Append(critica())
        If (msg.ToString() <> "") Then
            MsgBox(msg.ToString(), MsgBoxStyle.Information, Me.Text)
            Exit Sub
        Else
            Dim clnAvisodebaixa As New clnAvisodebaixa
            ' CInt expects the numeric code that edit mode leaves in the box; a non-numeric code
            ' throws before any write.
            clnAvisodebaixa.idaviso = CInt(txtCodigo.Text)
            clnAvisodebaixa.descricao = txtDescricao.Text
            If IsDate(mskdata.Text) Then
                clnAvisodebaixa.data = mskdata.Text
            End If
            If IsNumeric(lblidcodbaixa.Text) Then clnAvisodebaixa.idcodbaixa = lblidcodbaixa.Text.Trim

            ' Executa o Metodo EDITAR do objeto clnAvisodebaixa...
            Try
                clnAvisodebaixa.Editar()
                ' The after snapshot is taken only once Editar succeeds, so the log pairs the
                ' loaded values with the saved ones.
                vdadosatuais = dadosatuais(GroupBox1)
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", txtCodigo.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar alterar o registro", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            MsgBox("Registro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string when the notice is valid, otherwise one line per missing field. A
    ''' code of commas, dots and dashes alone counts as missing.
    ''' </summary>
    Private Function critica() As String
        Dim msg As New System.Text.StringBuilder
        msg.Append("")
        ' Separators are stripped before the emptiness test, so a combo holding only "-" or "."
        ' counts as missing.
        If Replace(Replace(Replace(cboidcodbaixa.Text.Trim, ",", ""), ".", ""), "-", "") = "" Then
            msg.Append("Código de Baixa é obrigatorio").Append(Environment.NewLine)
        End If
        If txtDescricao.Text.Trim = "" Then
            msg.Append("Descrição da baixa é obrigatorio").Append(Environment.NewLine)
        End If
        ' With the slashes removed, an unfilled date mask such as "  /  /" trims down to empty and
        ' is reported as missing.
        If mskdata.Text.Replace("/", "").Trim = Nothing Then
            msg.Append("Data da baixa é obrigatorio").Append(Environment.NewLine)
        End If

        Return msg.ToString

    End Function

    Private Sub cmdExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcluir.Click

        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Informe o Código", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim clnAvisodebaixa As New clnAvisodebaixa
        clnAvisodebaixa.idaviso = CInt(txtCodigo.Text)
        ' Pergunta se o usuario está realmente seguro da remoção do registro
        Dim Resposta As Integer = MsgBox("A exclusão desse Aviso de Baixa fará com que o agrupamento de contas volte ao estado original" & Chr(13) & "Confirma a Exclusão ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção")
        If Resposta = MsgBoxResult.Yes Then
            Try
                ' An exception from Excluir only shows a message; execution still continues to the
                ' form reset below.
                clnAvisodebaixa.Excluir()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", txtCodigo.Text, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
                MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical, Me.Text)
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            ' A refusal returns here, so the form keeps its loaded record.
            Exit Sub
        End If

        ' After the delete attempt, the form is reset to the state Cancel produces, with the code
        ' box enabled and focused for a new lookup.
        Call cmdCancelar_Click(sender, e)
        txtCodigo.Enabled = True
        txtCodigo.Focus()

    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Esta rotina pode ser executada para "cancelar" alguma inclusão (neste caso, vai ter apenas
        ' um registro em branco e não gravado (logo ele apenas será limpo e liberado para digitar novamente)
        ' Acontece que, caso o usuario tenha clicado sem querer em alterar ou excluir (com certeza ele clicaria
        ' em cancelar)
        LimparForm(Me.GroupBox1)
        ' Liberar resets the button panel that ParaAlterar and ParaGravar configure; Cancel itself
        ' is enabled again afterwards.
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        ' Reloads the grid, which uses the fallback id whenever the code left in the box is not
        ' numeric.
        carregaDados()
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPesquisar.Click
        ' Esta rotina é executada para exibir um form de consulta para o usuário
        ' Antes de tudo limpa o registro
        Call cmdCancelar_Click(sender, e)
        ' Chama o forms de consultas passando valores extras importantes para montagem da pessoa
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        ' The query form receives this form's table name through its Tag, and is shown as a modal
        ' dialog owned by this form.
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
    End Sub


    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnlog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        ' The log viewer opens only for a saved record, which means a numeric code; it receives
        ' the form name as its filter.
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        ' Each field is highlighted while it has focus, and its LostFocus handler restores
        ' vCorPadraoCampo.
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboidcodbaixa_GotFocus(sender As Object, e As EventArgs) Handles cboidcodbaixa.GotFocus
        cboidcodbaixa.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtdescricao_GotFocus(sender As Object, e As EventArgs) Handles txtDescricao.GotFocus
        txtDescricao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtdescricao_LostFocus(sender As Object, e As EventArgs) Handles txtDescricao.LostFocus
        txtDescricao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdata_GotFocus(sender As Object, e As EventArgs) Handles mskdata.GotFocus
        ' Selecting everything on entry lets typing replace the whole date.
        mskdata.SelectAll()
        mskdata.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdata_LostFocus(sender As Object, e As EventArgs) Handles mskdata.LostFocus
        mskdata.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboidcodbaixa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboidcodbaixa.SelectedIndexChanged
        ' Este validacao não é configurada no desigin
        ' Pois deve conter a chamada do Dlookup
        If Trim(cboidcodbaixa.Text) = "" Then Exit Sub

        ' A selection that has no match in tbcodbaixa is rejected and the combo is cleared.
        If Not BuscaCodigoLabel(lblidcodbaixa, "tbcodbaixa", "Descricao", cboidcodbaixa.Text, "idcodbaixa") Then
            MsgBox("Item não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboidcodbaixa.Text = ""
        End If
    End Sub

    Private Sub cboidcodbaixa_LostFocus(sender As Object, e As EventArgs) Handles cboidcodbaixa.LostFocus
        cboidcodbaixa.BackColor = vCorPadraoCampo
        ' Clearing the combo also clears the label, so critica reports the code as missing.
        If cboidcodbaixa.Text.Trim = "" Then
            lblidcodbaixa.Text = ""
            Exit Sub
        End If

        ' Typed text is checked against tbcodbaixa as well. On failure the combo and label are
        ' cleared and focus returns to the combo, so an unknown value cannot be left behind.
        If Not BuscaDescricao(lblidcodbaixa, "tbcodbaixa", "Descricao", cboidcodbaixa.Text, "idcodbaixa") Then
            MsgBox("Item não cadastrado", MsgBoxStyle.Information, Me.Text)
            cboidcodbaixa.Text = ""
            lblidcodbaixa.Text = ""
            cboidcodbaixa.Focus()
        End If
    End Sub

    Private Sub frmAvisodebaixa_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If (e.Button = MouseButtons.Left) Then
            ' Stores the negated client position of the click. MouseMove adds it to the screen
            ' cursor position, so the point that was clicked stays under the cursor.
            mouseOffset = New Point((-e.X), (-e.Y))
            isMouseDown = True
        End If
    End Sub

    Private Sub frmAvisodebaixa_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If (isMouseDown) Then
            Dim mousePos As Point = System.Windows.Forms.Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            ' For example, a click at client (30,10) with the cursor later at screen (530,310)
            ' moves the form to (500,300).
            Me.Location = mousePos
        End If
    End Sub

    Private Sub frmAvisodebaixa_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If (e.Button = MouseButtons.Left) Then
            isMouseDown = False
        End If
    End Sub

    Private Sub frmAvisodebaixa_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        ' Only in flat mode is the caption drawn by hand, in bold white Arial 10.
        If (vFlatForm) Then
            Dim cor_fonte = "Arial"
            Dim objFont As Font
            objFont = New Font(cor_fonte, 10, FontStyle.Bold)
            Dim vTexto = Text.ToUpper
            ' The origin moves to 5 pixels from the left and 15 pixels above the bottom, and the
            ' -90 degree rotation makes the text run upward along the left edge.
            e.Graphics.TranslateTransform(5.0F, CSng(ClientSize.Height - 15))
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(vTexto, objFont, Brushes.White, CSng(0), CSng(0), StringFormat.GenericTypographic)
            objFont.Dispose()
        End If
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged

    End Sub

    Private Sub btnAddtbcalculos_Click(sender As Object, e As EventArgs) Handles btnAddtbcalculos.Click
        limparContas()
        ' Clears the account detail labels and puts focus in the account id box ready for entry.
        txtidCC.Focus()
    End Sub

    Private Sub limparContas()
        lblNomeRazao.Text = ""
        lblValor.Text = ""
        lblHistorico.Text = ""
        txtidCC.Text = ""
    End Sub

    Private Sub txtidCC_TextChanged(sender As Object, e As EventArgs) Handles txtidCC.TextChanged

    End Sub

    Private Sub txtidCC_LostFocus(sender As Object, e As EventArgs) Handles txtidCC.LostFocus
        ' Account lookup needs a saved record (a numeric code); non-numeric account ids are
        ' cleared.
        If Not IsNumeric(txtCodigo.Text) Then
            Exit Sub
        End If
        If txtidCC.Text = "" Then
            Exit Sub
        End If
        If Not IsNumeric(txtidCC.Text) Then
            txtidCC.Text = ""
            Exit Sub
        End If
        ' Traz os dados do código da Conta a Receber ID
        Dim clnContacorrente As New clnContacorrente
        ' An account is accepted only when exactly one row is found.
        clnContacorrente.Buscar("idcc", txtidCC.Text, "R")
        If clnContacorrente.NumRegistros = 1 Then
            ' The amount is valor + juros + multa - desconto, shown with 2 decimals. For example,
            ' 100 + 5 + 2 - 10 displays 97.00.
            lblValor.Text = FormatNumber(clnContacorrente.valor + clnContacorrente.juros + clnContacorrente.multa - clnContacorrente.desconto, 2)
            lblHistorico.Text = clnContacorrente.historico

            Dim clnclientes As New clnclientes
            ' The client name comes from a second lookup on the account's idpessoa and is filled
            ' in only when exactly one client matches.
            clnclientes.procurar("codcliente", "=", clnContacorrente.idpessoa)
            If clnclientes.NumRegistros = 1 Then
                lblNomeRazao.Text = clnclientes.nomerazao
            End If
            clnclientes = Nothing
        Else
            MsgBox("Conta não cadastrada!", MsgBoxStyle.Exclamation, Me.Text)
            limparContas()
            Exit Sub
        End If
        ' The grid is refreshed only after an account lookup succeeds.
        carregaDados()
    End Sub

    Private Sub carregaDados()
        Dim clnContacorrente As New clnContacorrente
        Dim pdsBancos As DataSet
        Dim codigoAviso As String
        ' This fixed id is queried whenever the code box is not numeric, for example "<AUT>" or
        ' empty.
        codigoAviso = "999998"
        If IsNumeric(txtCodigo.Text) Then
            codigoAviso = txtCodigo.Text
        End If
        ' Loads the receivable accounts whose idaviso equals the code; the rows are then rebuilt
        ' from scratch.
        pdsBancos = clnContacorrente.PesquisarGridAReceber("idaviso", "=", codigoAviso, "", "", "", "", "", "", "", "vencimento", True)
        ' Limpa o grid 

        Dgv1.Rows.Clear()
        ' Executas os dados no grid informando das linhas
        mostragridcontas(pdsBancos)
    End Sub
    Private Sub mostragridcontas(pds As DataSet)
        Me.Cursor = Cursors.WaitCursor
        Dim Qtde, i As Integer
        Dim referencia As String
        Dim datadoc As String
        Dim valorConta As Decimal
        Dim dataVencimento As String
        Dim datapagto As String

        Dim ValortotalDataGrid As Decimal

        ' Qtde is the last row index, so an empty table gives -1 and the loop is skipped.
        Qtde = pds.Tables(0).Rows.Count - 1
        ' Insere os Itens em um loop
        For i = 0 To Qtde
            ' Each row's amount uses the same formula as txtidCC_LostFocus: valor + multa + juros
            ' - desconto.
            valorConta = pds.Tables(0).Rows(i)("valor") + pds.Tables(0).Rows(i)("multa") + pds.Tables(0).Rows(i)("juros") - pds.Tables(0).Rows(i)("desconto")
            ValortotalDataGrid += valorConta

            referencia = pds.Tables(0).Rows(i)("referencia").ToString()

            datadoc = ""
            ' Null dates are shown as blank cells; the others are formatted as short dates.
            If Not IsDBNull(pds.Tables(0).Rows(i)("datadoc")) Then
                datadoc = FormatDateTime(pds.Tables(0).Rows(i)("datadoc").ToString, DateFormat.ShortDate)
            End If
            dataVencimento = ""
            If Not IsDBNull(pds.Tables(0).Rows(i)("vencimento")) Then
                dataVencimento = FormatDateTime(pds.Tables(0).Rows(i)("vencimento").ToString, DateFormat.ShortDate)
            End If
            datapagto = ""
            If Not IsDBNull(pds.Tables(0).Rows(i)("datapgamento")) Then
                datapagto = FormatDateTime(pds.Tables(0).Rows(i)("datapgamento").ToString, DateFormat.ShortDate)
            End If

            ' Values are added by position, so their order must match the column order of Dgv1.
            ' The "valor" column shows the raw value, and the computed amount goes in the 17th
            ' column.
            Dgv1.Rows.Add(pds.Tables(0).Rows(i)("idcc"),
                          dataVencimento,
                    pds.Tables(0).Rows(i)("numerodoc").ToString,
                            pds.Tables(0).Rows(i)("tipodoc").ToString,
                            datadoc,
                            pds.Tables(0).Rows(i)("parcela").ToString,
                            pds.Tables(0).Rows(i)("valor").ToString,
                            pds.Tables(0).Rows(i)("nomerazao").ToString,
                            pds.Tables(0).Rows(i)("historico").ToString,
                            pds.Tables(0).Rows(i)("descricao").ToString,
                            referencia,
                            pds.Tables(0).Rows(i)("multa").ToString,
                            pds.Tables(0).Rows(i)("juros").ToString,
                            pds.Tables(0).Rows(i)("desconto").ToString,
                            pds.Tables(0).Rows(i)("atualizacao").ToString,
                            pds.Tables(0).Rows(i)("encargos").ToString,
                        FormatNumber(valorConta, 2),
                            pds.Tables(0).Rows(i)("valorpago").ToString,
                            datapagto,
                            pds.Tables(0).Rows(i)("telefonecelular").ToString,
                            pds.Tables(0).Rows(i)("emailgeral").ToString,
                            pds.Tables(0).Rows(i)("codcliente").ToString
                            )
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Attaches the account in txtidCC to the current notice (idaviso = notice code, somar = 0).
    ''' </summary>
    Private Sub btnSavetbcalculos_Click(sender As Object, e As EventArgs) Handles btnSavetbcalculos.Click
        Dim msg As New System.Text.StringBuilder
        msg.Append("")
        ' Attaching an account needs a code in the code box and a numeric account id.
        If txtCodigo.Text.Trim = Nothing Then
            MsgBox("Necessário informar o Código", MsgBoxStyle.Critical, "Erro")
            txtCodigo.Text = ""
            If txtCodigo.Enabled Then
                txtCodigo.Focus()
            End If
            Exit Sub
        End If
        If Not IsNumeric(txtidCC.Text) Then
            MsgBox("Necessário selecionar uma conta", MsgBoxStyle.Critical, "Erro")
            txtidCC.Text = ""
            If txtidCC.Enabled Then
                txtidCC.Focus()
            End If
            Exit Sub
        End If

        If msg.ToString <> "" Then
            MsgBox(msg.ToString, MsgBoxStyle.Information, Me.Text)
        Else
            Dim clnContacorrente As New clnContacorrente
            clnContacorrente.idcc = txtidCC.Text
            ' Links the account to the record currently loaded in the code box.
            clnContacorrente.idaviso = txtCodigo.Text
            clnContacorrente.somar = 0
            clnContacorrente.EditaAviso()
            MsgBox("Conta atualizada com sucesso", MsgBoxStyle.Information, "Sucesso")
            ' Limpa as contas
            limparContas()
            ' Carrega as contas
            carregaDados()
        End If
    End Sub

    Private Sub btnRemovetbcalculos_Click(sender As Object, e As EventArgs) Handles btnRemovetbcalculos.Click
        ' The account to remove is the one in txtidCC, which a grid click loads through lblidcc.
        If MsgBox("Confirma a remoção da conta do Aviso de Baixa?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me) = vbYes Then
            Dim clnContacorrente As New clnContacorrente
            clnContacorrente.idcc = txtidCC.Text
            ' Detaching sets idaviso to "0" and somar to -1; attaching in btnSavetbcalculos_Click
            ' uses the loaded code and 0.
            clnContacorrente.idaviso = "0"
            clnContacorrente.somar = -1
            clnContacorrente.EditaAviso()
            MsgBox("Conta removida com sucesso", MsgBoxStyle.Information, "Sucesso")
            ' Limpa as contas
            limparContas()
            ' Carrega as contas
            carregaDados()
        End If
    End Sub

    Private Sub Dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellContentClick
        ' The header row has index -1 and is ignored.
        If e.RowIndex >= 0 Then
            mostraItem(e.RowIndex)
        End If
    End Sub

    Private Sub mostraItem(pLinha As Integer)
        ' The row's id is read from the column named "idcc". Setting the label raises
        ' lblidcc_TextChanged, which loads the account details.
        lblidcc.Text = Dgv1.Rows(pLinha).Cells("idcc").Value.ToString()
    End Sub

    Private Sub Dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellClick
        ' Routes every cell click, not only clicks on cell content, to the same row selection.
        Call Dgv1_CellContentClick(sender, e)
    End Sub

    Private Sub lblidcc_Click(sender As Object, e As EventArgs) Handles lblidcc.Click

    End Sub

    Private Sub lblidcc_TextChanged(sender As Object, e As EventArgs) Handles lblidcc.TextChanged
        ' TextChanged fires only when the text actually changes, so clicking the row that is
        ' already shown does not reload it. The account id is copied into txtidCC and its
        ' LostFocus lookup runs to fill the detail labels.
        If IsNumeric(lblidcc.Text) Then
            txtidCC.Text = lblidcc.Text
            txtidCC_LostFocus(sender, e)
        End If

    End Sub
End Class
