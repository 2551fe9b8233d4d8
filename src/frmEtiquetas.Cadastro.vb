' Loads a label layout by its numeric code into the form's fields, and writes the edited fields
' back through clnEtiquetas to insert, update or delete it. txtCodigo_LostFocus is the central
' step: the Add button, the insert and a typed code all end up there, and it either fills the
' fields from the stored record or clears the form for a new one. Insert and update both call
' critica first, which checks the description and also rewrites several fields in place before
' they are parsed. vdadosoriginais is captured when a record loads and is later given to gravaLog
' as the before-image.
Imports System.Text
Partial Public Class frmEtiquetas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only while cmdAdd_Click calls the lookup, then reset to False.
    ''' </summary>
    Private vNovoRegistro As Boolean = False

#Region "CRUD"
    ''' <summary>
    ''' Runs when the code box loses focus, and is also called directly by cmdAdd_Click and after a
    ''' successful insert. Past the colour reset it does nothing unless the text is non-blank and
    ''' numeric, so "&lt;AUT&gt;" or an empty box leaves the form untouched.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo

        'verifícando antes de instanciar, obrigatório
        If txtCodigo.Text.Trim = vbNullString Or IsNumeric(txtCodigo.Text) = False Then Exit Sub
        ' The box stays disabled until cmdCancelar_Click enables it again.
        txtCodigo.Enabled = False

        ' Strips commas, dots and minus signs, so for example "-12", which IsNumeric accepts, is
        ' searched as "12".
        txtCodigo.Text = Replace(Replace(Replace(txtCodigo.Text, ",", ""), ".", ""), "-", "")

        Dim etiquetas As New clnEtiquetas
        etiquetas.idetiqueta = txtCodigo.Text
        'aqui esta pesquisando
        etiquetas.Buscar("idetiqueta", txtCodigo.Text)
        ' The found branch needs at least one matching row, and vNovoRegistro must be False.
        If etiquetas.NumRegistros > 0 And Not vNovoRegistro Then  'encontrou
            txtdescricao.Text = etiquetas.descricao
            txtdescricao.Text = txtdescricao.Text.Trim

            ' Measurements are shown with two decimals through FormatNumber, so 2.5 appears as
            ' "2.50" or "2,50" depending on the current culture's decimal separator. The two count
            ' fields below are shown as plain integers.
            mskmargemsuperior.Text = FormatNumber(etiquetas.margemsuperior, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            mskmargemlateral.Text = FormatNumber(etiquetas.margemlateral, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            mskdistanciavertical.Text = FormatNumber(etiquetas.distanciavertical, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            mskdistanciahorizontal.Text = FormatNumber(etiquetas.distanciahorizontal, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            mskalturadaetiqueta.Text = FormatNumber(etiquetas.alturadaetiqueta, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            msklarguradaetiqueta.Text = FormatNumber(etiquetas.larguradaetiqueta, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            mskalturacb.Text = FormatNumber(etiquetas.alturacb, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            msketiquetaporlinha.Text = etiquetas.etiquetaporlinha
            msklarguracb.Text = FormatNumber(etiquetas.larguracb, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            msklinhasporpagina.Text = etiquetas.linhasporpagina

            mskalturapapel.Text = FormatNumber(etiquetas.alturapapel, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            msklargurapapel.Text = FormatNumber(etiquetas.largurapapel, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            ' Stored values are list positions, because insert and update save SelectedIndex. A
            ' stored value outside the list's range makes this assignment throw.
            cbouso.SelectedIndex = etiquetas.uso

            cboc1.SelectedIndex = etiquetas.c1
            cboc2.SelectedIndex = etiquetas.c2
            cboc3.SelectedIndex = etiquetas.c3
            cboc4.SelectedIndex = etiquetas.c4
            cboc5.SelectedIndex = etiquetas.c5
            cboc6.SelectedIndex = etiquetas.c6

            ' These label texts are saved back verbatim by insert and update.
            lblnf1.Text = etiquetas.nf1
            lblnf2.Text = etiquetas.nf2
            lblnf3.Text = etiquetas.nf3
            lblnf4.Text = etiquetas.nf4
            lblnf5.Text = etiquetas.nf5
            lblnf6.Text = etiquetas.nf6

            msktf1.Text = FormatNumber(etiquetas.tf1, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            msktf2.Text = FormatNumber(etiquetas.tf2, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            msktf3.Text = FormatNumber(etiquetas.tf3, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            msktf4.Text = FormatNumber(etiquetas.tf4, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            msktf5.Text = FormatNumber(etiquetas.tf5, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            msktf6.Text = FormatNumber(etiquetas.tf6, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            chkbf1.Checked = etiquetas.bf1
            chkbf2.Checked = etiquetas.bf2
            chkbf3.Checked = etiquetas.bf3
            chkbf4.Checked = etiquetas.bf4
            chkbf5.Checked = etiquetas.bf5
            chkbf6.Checked = etiquetas.bf6

            ' The snapshot is taken only after every field is filled, so vdadosoriginais holds the
            ' loaded values that update and delete pass to gravaLog.
            ParaAlterar(GroupBox2)
            vdadosoriginais = dadosatuais(GroupBox1)
            cmdAdd.Focus()
        Else
            ' Reached when nothing matched or when called from Add. The default picture comes from
            ' PictureBox2, and the "<AUT>" placeholder is what cmdIncluir_Click tests to decide
            ' whether to fetch a generated code.
            LimparForm(GroupBox1)
            PictureBox1.Image = PictureBox2.Image
            txtCodigo.Text = "<AUT>"
            ParaGravar(GroupBox2) 'não existe, então pode gravar
        End If
        'verifica se pode add botao
        For x As Integer = 1 To 6
            configBotao(x)
        Next
    End Sub
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' Opens a new record by looking up code 99999. The flag sends it to the not-found branch,
        ' so the form is cleared even when a layout with that code exists.
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' Resetting right after the call means later focus-loss lookups can take the found branch
        ' again.
        vNovoRegistro = False
    End Sub
    ''' <summary>
    ''' Runs in order: a permission check, a non-blank code, critica, building the record from the
    ''' fields, then Gravar. On success the form reloads the saved record by putting the returned
    ''' code back into the box and rerunning the lookup.
    ''' </summary>
    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", vbExclamation + vbOKOnly, Me.Text)
            Exit Sub
        End If
        If Me.txtCodigo.Text.Trim = vbNullString Then
            MsgBox("Necessário informar o Código", vbCritical + vbOKOnly, "Erro")
            ' A blank code is refilled with 99999, the same code Add uses.
            txtCodigo.Text = "99999"
            If txtCodigo.Enabled = True Then txtCodigo.Focus()
            Exit Sub
        End If

        txtCodigo.Text = Replace(Replace(Replace(txtCodigo.Text.Trim, ",", ""), ".", ""), "-", "") 'tira os separadores

        Dim vJaExiste As Integer
        ' critica must run before the conversions below. It fills in default paper sizes, copies
        ' the label size into empty or zero spacing fields, and strips separators from the two
        ' count fields so CInt receives digits.
        Dim vMsg As String = critica()
        If vMsg <> "" Then 'se retornou algo entao, tem erro de critica
            MsgBox(vMsg, vbInformation + vbOKOnly, Me.Text)
            Exit Sub
        End If

        Dim etiqueta As New clnEtiquetas

        etiqueta.descricao = txtdescricao.Text

        ' A blank field is skipped, and the property keeps whatever value clnEtiquetas starts
        ' with. Text that CDec cannot convert throws here, before the Try block is reached.
        If mskmargemsuperior.Text.Trim <> "" Then etiqueta.margemsuperior = CDec(mskmargemsuperior.Text)
        If mskmargemlateral.Text.Trim <> "" Then etiqueta.margemlateral = CDec(mskmargemlateral.Text)
        If mskdistanciavertical.Text.Trim <> "" Then etiqueta.distanciavertical = CDec(mskdistanciavertical.Text)
        If mskdistanciahorizontal.Text.Trim <> "" Then etiqueta.distanciahorizontal = CDec(mskdistanciahorizontal.Text)

        If mskalturadaetiqueta.Text.Trim <> "" Then etiqueta.alturadaetiqueta = CDec(mskalturadaetiqueta.Text)
        If msklarguradaetiqueta.Text.Trim <> "" Then etiqueta.larguradaetiqueta = CDec(msklarguradaetiqueta.Text)
        If mskalturacb.Text.Trim <> "" Then etiqueta.alturacb = CDec(mskalturacb.Text)
        If msklarguracb.Text.Trim <> "" Then etiqueta.larguracb = CDec(msklarguracb.Text)

        If msketiquetaporlinha.Text.Trim <> "" Then etiqueta.etiquetaporlinha = CInt(msketiquetaporlinha.Text)
        If msklinhasporpagina.Text.Trim <> "" Then etiqueta.linhasporpagina = CInt(msklinhasporpagina.Text)

        If mskalturapapel.Text.Trim <> "" Then etiqueta.alturapapel = CDec(mskalturapapel.Text)
        If msklargurapapel.Text.Trim <> "" Then etiqueta.largurapapel = CDec(msklargurapapel.Text)

        ' SelectedIndex is -1 when nothing is selected in a combo.
        etiqueta.c1 = cboc1.SelectedIndex
        etiqueta.c2 = cboc2.SelectedIndex
        etiqueta.c3 = cboc3.SelectedIndex
        etiqueta.c4 = cboc4.SelectedIndex
        etiqueta.c5 = cboc5.SelectedIndex
        etiqueta.c6 = cboc6.SelectedIndex

        etiqueta.uso = cbouso.SelectedIndex

        etiqueta.nf1 = lblnf1.Text
        etiqueta.nf2 = lblnf2.Text
        etiqueta.nf3 = lblnf3.Text
        etiqueta.nf4 = lblnf4.Text
        etiqueta.nf5 = lblnf5.Text
        etiqueta.nf6 = lblnf6.Text

        If msktf1.Text.Trim <> "" Then etiqueta.tf1 = CDec(msktf1.Text)
        If msktf2.Text.Trim <> "" Then etiqueta.tf2 = CDec(msktf2.Text)
        If msktf3.Text.Trim <> "" Then etiqueta.tf3 = CDec(msktf3.Text)
        If msktf4.Text.Trim <> "" Then etiqueta.tf4 = CDec(msktf4.Text)
        If msktf5.Text.Trim <> "" Then etiqueta.tf5 = CDec(msktf5.Text)
        If msktf6.Text.Trim <> "" Then etiqueta.tf6 = CDec(msktf6.Text)

        etiqueta.bf1 = chkbf1.Checked
        etiqueta.bf2 = chkbf2.Checked
        etiqueta.bf3 = chkbf3.Checked
        etiqueta.bf4 = chkbf4.Checked
        etiqueta.bf5 = chkbf5.Checked
        etiqueta.bf6 = chkbf6.Checked

        ' With the "<AUT>" placeholder and vGerarCodigo set, a separate clnEtiquetas supplies the
        ' code through BuscarCod. Otherwise this handler assigns no idetiqueta.
        If txtCodigo.Text = "<AUT>" And vGerarCodigo = True Then
            Dim etiquetaAUT As New clnEtiquetas
            etiqueta.idetiqueta = etiquetaAUT.BuscarCod()
        End If

        Try
            vJaExiste = etiqueta.Gravar
            ' The value returned by Gravar becomes the record code. A return of 0 is turned into
            ' 1, so code 1 is then logged and looked up.
            If vJaExiste = 0 Then vJaExiste = 1
            'gravando log
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.incluir, "", vJaExiste, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)

        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar gravar o registro", vbCritical + vbOKOnly, Me.Text)
            Exit Sub
        End Try

        MsgBox("Registro cadastrado com sucesso", vbInformation + vbOKOnly, "Sucesso")

        ' vNovoRegistro is False at this point, so if Buscar finds the code the lookup fills the
        ' form through the found branch.
        Me.txtCodigo.Text = vJaExiste

        txtCodigo_LostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' Uses the code box text as the key for the update.
    ''' </summary>
    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", vbExclamation + vbOKOnly, Me.Text)
            Exit Sub
        End If

        Dim txtInfo As New StringBuilder()
        If Me.txtCodigo.Text.Trim = vbNullString Then
            MsgBox("Informe o Código a pesquisar", vbCritical + vbOKOnly, "Erro")
            Exit Sub
        End If

        Dim vMsg As String = critica()
        If vMsg <> "" Then
            MsgBox(vMsg, vbInformation + vbOKOnly, Me.Text)
            Exit Sub
        End If


        Dim etiqueta As New clnEtiquetas
        etiqueta.idetiqueta = txtCodigo.Text
        etiqueta.descricao = txtdescricao.Text

        If mskmargemsuperior.Text.Trim <> "" Then etiqueta.margemsuperior = CDec(mskmargemsuperior.Text)
        If mskmargemlateral.Text.Trim <> "" Then etiqueta.margemlateral = CDec(mskmargemlateral.Text)
        If mskdistanciavertical.Text.Trim <> "" Then etiqueta.distanciavertical = CDec(mskdistanciavertical.Text)
        If mskdistanciahorizontal.Text.Trim <> "" Then etiqueta.distanciahorizontal = CDec(mskdistanciahorizontal.Text)

        If mskalturadaetiqueta.Text.Trim <> "" Then etiqueta.alturadaetiqueta = CDec(mskalturadaetiqueta.Text)
        If msklarguradaetiqueta.Text.Trim <> "" Then etiqueta.larguradaetiqueta = CDec(msklarguradaetiqueta.Text)
        If mskalturacb.Text.Trim <> "" Then etiqueta.alturacb = CDec(mskalturacb.Text)
        If msklarguracb.Text.Trim <> "" Then etiqueta.larguracb = CDec(msklarguracb.Text)

        If msketiquetaporlinha.Text.Trim <> "" Then etiqueta.etiquetaporlinha = CInt(msketiquetaporlinha.Text)
        If msklinhasporpagina.Text.Trim <> "" Then etiqueta.linhasporpagina = CInt(msklinhasporpagina.Text)

        If mskalturapapel.Text.Trim <> "" Then etiqueta.alturapapel = CDec(mskalturapapel.Text)
        If msklargurapapel.Text.Trim <> "" Then etiqueta.largurapapel = CDec(msklargurapapel.Text)

        etiqueta.c1 = cboc1.SelectedIndex
        etiqueta.c2 = cboc2.SelectedIndex
        etiqueta.c3 = cboc3.SelectedIndex
        etiqueta.c4 = cboc4.SelectedIndex
        etiqueta.c5 = cboc5.SelectedIndex
        etiqueta.c6 = cboc6.SelectedIndex

        etiqueta.uso = cbouso.SelectedIndex

        etiqueta.nf1 = lblnf1.Text
        etiqueta.nf2 = lblnf2.Text
        etiqueta.nf3 = lblnf3.Text
        etiqueta.nf4 = lblnf4.Text
        etiqueta.nf5 = lblnf5.Text
        etiqueta.nf6 = lblnf6.Text

        If msktf1.Text.Trim <> "" Then etiqueta.tf1 = CDec(msktf1.Text)
        If msktf2.Text.Trim <> "" Then etiqueta.tf2 = CDec(msktf2.Text)
        If msktf3.Text.Trim <> "" Then etiqueta.tf3 = CDec(msktf3.Text)
        If msktf4.Text.Trim <> "" Then etiqueta.tf4 = CDec(msktf4.Text)
        If msktf5.Text.Trim <> "" Then etiqueta.tf5 = CDec(msktf5.Text)
        If msktf6.Text.Trim <> "" Then etiqueta.tf6 = CDec(msktf6.Text)

        etiqueta.bf1 = chkbf1.Checked
        etiqueta.bf2 = chkbf2.Checked
        etiqueta.bf3 = chkbf3.Checked
        etiqueta.bf4 = chkbf4.Checked
        etiqueta.bf5 = chkbf5.Checked
        etiqueta.bf6 = chkbf6.Checked

        Try
            ' Only when Editar returns without an exception is the after-snapshot taken and the
            ' change logged. The code is converted with CInt and paired with vdadosoriginais from
            ' the load.
            etiqueta.Editar()
            'gravando log
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar alterar o registro", vbCritical + vbOKOnly, Me.Text)
            Exit Sub
        End Try

        MsgBox("Registro Alterado com Sucesso", vbInformation + vbOKOnly, "Aviso")

    End Sub
    ''' <summary>
    ''' Returns an empty string when the input is valid, otherwise messages separated by vbCr. It
    ''' also rewrites field text as a side effect, which the callers rely on.
    ''' </summary>
    Private Function critica() As String
        Dim txtInfo As New System.Text.StringBuilder()
        txtInfo.Append("")

        'validando os campos em tela
        If txtdescricao.Text.Trim = vbNullString Then
            txtInfo.Append("Descrição da etiqueta é obrigatorio")
            txtInfo.Append(vbCr)
        Else
            ' The duplicate check runs only for a numeric code, so a new record still showing
            ' "<AUT>" skips it.
            If IsNumeric(txtCodigo.Text) Then
                Dim etiquetas As New clnEtiquetas
                'aqui esta pesquisando
                etiquetas.Buscar("descricao", txtdescricao.Text)
                If etiquetas.NumRegistros > 0 Then  'encontrou
                    ' Reads as (idetiqueta = code) = False. Editing code 5 with its own
                    ' description finds code 5 and adds no message; reusing the description of
                    ' code 7 adds one.
                    If etiquetas.idetiqueta = txtCodigo.Text = False Then
                        txtInfo.Append("Descrição de Etiqueta já cadastrada anteriormente")
                        txtInfo.Append(vbCr)
                    End If
                End If
            End If
        End If
        ' Paper height and width fall back to "29,7" and "20" when their text is not numeric.
        If IsNumeric(mskalturapapel.Text) = False Then mskalturapapel.Text = "29,7"
        If IsNumeric(msklargurapapel.Text) = False Then msklargurapapel.Text = "20"

        ' Removes separators and signs from the counts, so "-4" becomes "4" before the CInt calls.
        msketiquetaporlinha.Text = Replace(Replace(Replace(msketiquetaporlinha.Text.Trim, ",", ""), ".", ""), "-", "")
        msklinhasporpagina.Text = Replace(Replace(Replace(msklinhasporpagina.Text.Trim, ",", ""), ".", ""), "-", "")

        ' Only the exact text "0,00" or an empty field counts as zero here. For example, a label
        ' width of "3,50" with a horizontal spacing of "0,00" sets the spacing to "3,50".
        If mskdistanciahorizontal.Text = "0,00" Or mskdistanciahorizontal.Text = "" Then
            mskdistanciahorizontal.Text = msklarguradaetiqueta.Text
        End If
        If mskdistanciavertical.Text = "0,00" Or mskdistanciavertical.Text = "" Then
            mskdistanciavertical.Text = mskalturadaetiqueta.Text
        End If

        ' Assigning to the function name sets the return value.
        critica = txtInfo.ToString()
    End Function
    ''' <summary>
    ''' The key comes from the code box. Answering No shows a cancellation message and changes
    ''' nothing.
    ''' </summary>
    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", vbExclamation + vbOKOnly, Me.Text)
            Exit Sub
        End If

        If Me.txtCodigo.Text.Trim = vbNullString Then
            MsgBox("Informe o Código", vbCritical + vbOKOnly, "Erro")
            Exit Sub
        End If


        Dim etiqueta As New clnEtiquetas

        etiqueta.idetiqueta = txtCodigo.Text

        Dim vMsgBox As Integer
        vMsgBox = MsgBox("Confirma ?", vbYesNo + vbQuestion, "Atenção")
        If vMsgBox = vbYes Then
            ' An exception from Excluir is reported and ends the handler before the log and the
            ' success message.
            Try
                etiqueta.Excluir()
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.excluir, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Ao tentar excluir o registro", vbCritical + vbOKOnly, Me.Text)
                Exit Sub
            End Try
        Else
            MsgBox("Operação Cancelada", vbInformation + vbOKOnly, "Aviso")
            Exit Sub
        End If


        MsgBox("Registro Excluído com Sucesso", vbInformation + vbOKOnly, "Aviso")

        ' After a successful delete, the Cancel handler clears the form and hands focus back to
        ' the code box.
        Me.cmdCancelar_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Clears the fields, restores the default picture, passes the button group to Liberar, and
    ''' re-enables the code box so the next code can be looked up when focus leaves it.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(Me.GroupBox1)
        PictureBox1.Image = PictureBox2.Image
        Liberar(Me.GroupBox2)
        Me.cmdCancelar.Enabled = True
        Me.txtCodigo.Enabled = True
        Me.txtCodigo.Focus()
    End Sub
    ''' <summary>
    ''' Clears the form first, then opens FrmConsulta's default instance modally, with this form as
    ''' Owner and with the same Tag that gravaLog receives in lowercase.
    ''' </summary>
    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Me.Tag
        FrmConsulta.ShowDialog()
    End Sub
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
#End Region

End Class
