' Edits records of the TBENCARGOSSERVICOS table, each with a description, a base-calculation
' percentage and a percentage, through clnEncargosservicos. Typing a numeric code and leaving the
' field runs the lookup: a found record fills the fields, takes the vdadosoriginais snapshot and
' hands GroupBox2 to ParaAlterar; otherwise the form is cleared, the code shows "<AUT>" and
' GroupBox2 goes to ParaGravar. The add button and the post-insert reload both reuse that lookup.
' Include, alter and delete each check permission, call the DAO and pass the action, the code and
' both snapshots to gravaLog. Enter is turned into Tab, and the form can be dragged with the left
' mouse button.
Imports System.Text

Public Class frmEncargosservicos
    ''' <summary>
    ''' Drag state: set on left-button down, cleared on left-button up, read on every mouse move.
    ''' </summary>
    Dim isMouseDown As Boolean = False
    Dim mouseOffset As Point
    ''' <summary>
    ''' vdadosoriginais is taken from GroupBox1 when an existing record loads, and vdadosatuais
    ''' after a successful edit. Both go to every gravaLog call and are still Nothing when the
    ''' access entry is logged on load.
    ''' </summary>
    Dim vdadosoriginais As Array
    Dim vdadosatuais As Array
    Dim DataInclusao As DateTime
    ''' <summary>
    ''' Forces the lookup into its not-found branch. Only cmdAdd_Click sets it, for the length of
    ''' one lookup.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

    ''' <summary>
    ''' Any key other than Enter pressed outside an empty code field first runs cmdAdd_Click, so
    ''' typing straight into a blank form starts a new record. The sub then exits before the later
    ''' check.
    ''' </summary>
    Private Sub frmEncargosservicos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            If Not Me.ActiveControl.Name = "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If
        If e.KeyChar = Convert.ToChar(Keys.Right) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub
    ''' <summary>
    ''' Suppressing the key press stops this same Enter from also reaching the KeyPress handler and
    ''' sending a second Tab.
    ''' </summary>
    Private Sub frmEncargosservicos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Tag holds the table name, which is lowercased for every log call and handed to the search
    ''' form. The log button shows only when vAdmin is "3".
    ''' </summary>
    Private Sub frmEncargosservicos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Tag = "TBENCARGOSSERVICOS"
        btnLog.Visible = (vAdmin = "3")
        ConfigForm(Me)
        gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Tag.ToString.ToLower)
    End Sub
    Private Sub txtCodigo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            ' Escape closes the form. The listed mouse, Backspace, Shift and Space codes leave the
            ' text untouched.
            Case Keys.Escape
                Me.Close()
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select
        ' Any key whose code is outside the digit row (48 to 57), other than backspace, has its
        ' character, in either case, removed from every position in the code.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And e.KeyValue <> Keys.Back Then
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub
    ''' <summary>
    ''' Runs both on real focus loss and when called directly by add and insert, so the direct calls
    ''' load a record even while the field is disabled.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus

        txtCodigo.BackColor = vCorPadraoCampo
        If txtCodigo.Text.Trim = vbNullString Or Not IsNumeric(txtCodigo.Text) Then Exit Sub
        ' Once a numeric code is accepted the field is locked; only cancel or a successful delete
        ' re-enables it.
        txtCodigo.Enabled = False
        ' Commas, dots and hyphens are stripped so that CInt and the lookup receive bare digits.
        txtCodigo.Text = Replace(Replace(Replace(txtCodigo.Text, ",", ""), ".", ""), "-", "")
        Dim oDao As New clnEncargosservicos
        oDao.idencargosservicos = CInt(txtCodigo.Text)
        oDao.Buscar("idencargosservicos", txtCodigo.Text)
        ' A record is shown only when the lookup found one and new-record mode was not forced.
        If oDao.NumRegistros > 0 And Not vNovoRegistro Then
            txtdescricao.Text = oDao.descricao
            txtdescricao.Text = txtdescricao.Text.Trim
            mskpercentualbasecalc.Text = FormatNumber(oDao.percentualbasecalc, 2)

            mskpercentual.Text = FormatNumber(oDao.percentual, 2)

            ParaAlterar(GroupBox2)
            ' The snapshot is taken after the fields are filled, so it reflects the stored values
            ' that a later edit is compared against in the log.
            vdadosoriginais = dadosatuais(GroupBox1)
            cmdAdd.Focus()
        Else
            LimparForm(GroupBox1)
            ' "<AUT>" is the marker cmdIncluir_Click checks before asking BuscarCod for a
            ' generated code.
            txtCodigo.Text = "<AUT>"
            ParaGravar(GroupBox2)
        End If
    End Sub
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' The flag sends the lookup of 99999 to its not-found branch, so new-record mode follows
        ' even when that code exists.
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        vNovoRegistro = False
        ' Set after the lookup call, so nothing the lookup does to the fields overrides this
        ' default of 100.
        mskpercentualbasecalc.Text = "100,00"
    End Sub
    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        If txtCodigo.Text.Trim = vbNullString Then

            MsgBox("Necessário informar o Código", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            ' An empty code is refilled with "99999" before leaving, the same value the add button
            ' uses.
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled Then txtCodigo.Focus()
            Exit Sub
        End If
        txtCodigo.Text = Replace(Replace(Replace(txtCodigo.Text.Trim, ",", ""), ".", ""), "-", "")

        Dim critica As String = ""
        critica = Me.critica()
        If critica <> "" Then
            MsgBox(critica, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        Dim oDAO As New clnEncargosservicos()
        oDAO.descricao = txtdescricao.Text

        ' An empty percentage field leaves that DAO property at whatever default it already holds.
        If mskpercentualbasecalc.Text.Trim <> "" Then oDAO.percentualbasecalc = CDec(mskpercentualbasecalc.Text)
        If mskpercentual.Text.Trim <> "" Then oDAO.percentual = CDec(mskpercentual.Text)

        ' The ID is assigned only for the "<AUT>" marker with vGerarCodigo on; in any other case
        ' idencargosservicos is never set on oDAO before Gravar.
        If txtCodigo.Text = "<AUT>" And vGerarCodigo Then
            Dim oDAOCodigo As New clnEncargosservicos
            oDAO.idencargosservicos = oDAOCodigo.BuscarCod
        End If

        Dim resGravacao As Integer
        Try
            resGravacao = oDAO.Gravar
            ' A zero result from Gravar is logged and reloaded as code 1.
            If resGravacao = 0 Then resGravacao = 1
            gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.incluir, "", resGravacao, vdadosoriginais, vdadosatuais, Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " + ex.Message + "Ao tentar gravar o registro", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
        MsgBox("Registro cadastrado com sucesso", MsgBoxStyle.Information, "Sucesso")
        ' Writing the returned code back and rerunning the lookup reloads the saved record and
        ' takes a fresh vdadosoriginais snapshot for later edits.
        txtCodigo.Text = resGravacao
        txtCodigo_LostFocus(sender, e)
    End Sub
    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        Dim sSQL As New StringBuilder
        If txtCodigo.Text.Trim = vbNullString Then
            MsgBox("Informe o Código a pesquisar", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            Exit Sub
        End If
        Dim critica As String = ""
        critica = Me.critica()
        If critica <> "" Then
            MsgBox(critica, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        Dim oDAO As New clnEncargosservicos()
        oDAO.idencargosservicos = CInt(txtCodigo.Text)
        oDAO.descricao = txtdescricao.Text
        If mskpercentualbasecalc.Text.Trim <> "" Then oDAO.percentualbasecalc = CDec(mskpercentualbasecalc.Text)
        If mskpercentual.Text.Trim <> "" Then oDAO.percentual = CDec(mskpercentual.Text)
        Try
            oDAO.Editar()
            ' vdadosoriginais is not refreshed here, so repeated edits are each logged against the
            ' snapshot from the last load.
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.alterar, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " + ex.Message + "Ao tentar alterar o registro", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End Try
        MsgBox("Registro Alterado com Sucesso", MsgBoxStyle.Information, "Aviso")
    End Sub
    ''' <summary>
    ''' Returns an empty string when the form is valid; each problem adds one line, and callers show
    ''' the whole text in a single message and stop.
    ''' </summary>
    Private Function critica() As String
        Dim sbRetorno As New StringBuilder
        sbRetorno.Append("")
        If txtdescricao.Text.Trim = "" Then
            sbRetorno.Append("Descrição é obrigatorio") _
                     .Append(Environment.NewLine)
        End If
        Return sbRetorno.ToString()
    End Function
    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        If txtCodigo.Text.Trim = vbNullString Then
            MsgBox("Informe o Código", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            Exit Sub
        End If
        Dim oDAO As New clnEncargosservicos()
        oDAO.idencargosservicos = CInt(txtCodigo.Text)
        Dim resp As Integer
        ' Only Yes deletes; any other answer shows the cancel notice and leaves the record loaded.
        resp = MsgBox("Confirma ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção")
        If resp = MsgBoxResult.Yes Then
            Try
                oDAO.Excluir()
                gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.excluir, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, Tag.ToString.ToLower)
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End Try
        Else
            MsgBox("Operação Cancelada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Aviso")
            Exit Sub
        End If
        MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Aviso")
        ' After a delete the form returns to the same empty, code-first state that cancel
        ' produces.
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub
    ''' <summary>
    ''' Also runs before every search, so the search always opens over a cleared form.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        cmdCancelar.Enabled = True
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub
    ''' <summary>
    ''' Owner and the table name in Tag are all the context the search form receives.
    ''' </summary>
    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)

        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
    End Sub
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub
    Private Sub btnlog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        ' Opens only when the code field holds a number. The log form gets this form's Name, the
        ' same value passed to gravaLog.
        If Not IsNumeric(txtCodigo.Text) Then Exit Sub
        frmConsultaLog.Owner = Me
        frmConsultaLog.Tag = Name
        frmConsultaLog.ShowDialog()
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtdescricao_GotFocus(sender As Object, e As EventArgs) Handles txtdescricao.GotFocus
        txtdescricao.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub txtdescricao_LostFocus(sender As Object, e As EventArgs) Handles txtdescricao.LostFocus
        txtdescricao.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' apagaValorZero runs before SelectAll, so the selection covers whatever text it leaves.
    ''' </summary>
    Private Sub mskpercentualbasecalc_GotFocus(sender As Object, e As EventArgs) Handles mskpercentualbasecalc.GotFocus
        apagaValorZero(mskpercentualbasecalc)
        mskpercentualbasecalc.SelectAll()
        mskpercentualbasecalc.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskpercentualbasecalc_LostFocus(sender As Object, e As EventArgs) Handles mskpercentualbasecalc.LostFocus
        ' geraValorZero runs before FormatNumber. With a comma decimal separator, as the "100,00"
        ' default assumes, "12,5" leaves the field as "12,50".
        geraValorZero(mskpercentualbasecalc)
        mskpercentualbasecalc.Text = FormatNumber(mskpercentualbasecalc.Text, 2)
        mskpercentualbasecalc.BackColor = vCorPadraoCampo
    End Sub
    Private Sub mskpercentualbasecalc_KeyUp(sender As Object, e As KeyEventArgs) Handles mskpercentualbasecalc.KeyUp
        ' Tab is ignored so that tabbing into the field does not reformat it.
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' Each key release replaces the whole text with FormataNum's result. The caret is then put
        ' back at the end, since assigning Text does not keep it there.
        mskpercentualbasecalc.Text = FormataNum(mskpercentualbasecalc, 12, e, 2).ToString
        mskpercentualbasecalc.SelectionStart = Len(mskpercentualbasecalc.Text)
    End Sub

    Private Sub mskpercentual_GotFocus(sender As Object, e As EventArgs) Handles mskpercentual.GotFocus
        apagaValorZero(mskpercentual)
        mskpercentual.SelectAll()
        mskpercentual.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>
    ''' Same order as the base field: geraValorZero first, then two-decimal formatting and the
    ''' normal colour.
    ''' </summary>
    Private Sub mskpercentual_LostFocus(sender As Object, e As EventArgs) Handles mskpercentual.LostFocus
        geraValorZero(mskpercentual)
        mskpercentual.Text = FormatNumber(mskpercentual.Text, 2)
        mskpercentual.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskpercentual_KeyUp(sender As Object, e As KeyEventArgs) Handles mskpercentual.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        mskpercentual.Text = FormataNum(mskpercentual, 12, e, 2).ToString
        mskpercentual.SelectionStart = Len(mskpercentual.Text)
    End Sub

    Private Sub frmEncargosservicos_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Stores the negated click point. For a click at (20, 10) with the cursor at screen
            ' (500, 300), the move handler sets Location to (480, 290), keeping the grabbed point
            ' under the cursor.
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub frmEncargosservicos_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If isMouseDown Then
            Dim mousePos As Point = MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub frmEncargosservicos_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isMouseDown = False
        End If
    End Sub

    ''' <summary>
    ''' With vFlatForm on, the upper-cased title is drawn in white, 5 pixels from the left and 15
    ''' above the bottom. It is rotated -90 degrees so it reads bottom to top along the left edge;
    ''' the Using block disposes the font after each paint.
    ''' </summary>
    Private Sub frmEncargosservicos_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        If vFlatForm Then

            Dim sFonte As String = "Arial"
            Using fFonte As New Font(sFonte, 10, FontStyle.Bold)
            Dim Texto As String = Me.Text.ToUpper

            e.Graphics.TranslateTransform(5, ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(Texto, fFonte, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            End Using

        End If
    End Sub
End Class
