''' <summary>
''' Lets the user build a formula in txtExpressao from calculator buttons, typed digits and property
''' names picked from lstPropriedades, while lblexpressao keeps a numeric version in which each
''' property is replaced by a value fetched through clnFormulas.BuscarValor and formatted by
''' FormatoDecimalSql. Two parallel arrays, filled by criaMatriz according to lbluso.Text, link each
''' displayed property name to the column identifier used for that lookup. The arrays must be filled
''' before a list double-click or montaExpressaoPadrao reads them, which Load ensures by calling
''' carregaLstBoxPro first. Aplicar evaluates lblexpressao with EvalExpression.Avaliador, and OK
''' copies the symbolic txtExpressao into frmFormulas.txtformula.
''' </summary>
Public Class frmEditorDeFormulas
    ' tem duas matrizes pois precisam ter uma de valor default uma para exibir e a outra para buscar no banco de dados 
    Dim vPropriedadeIcms(13) As String
    ''' <summary>
    ''' Index i in both arrays names the same property, so a list index or a loop index can be used
    ''' on either array.
    ''' </summary>
    Dim vDescricaoIcms(13) As String

    Private Sub frmEditorDeFormulas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblResultado.Text = ""
        lblexpressao.Text = ""

        ' Montagem da matriz
        carregaLstBoxPro() ' chama subrotina
        ' The numeric label is rebuilt only when an expression is already present, and after the
        ' arrays are filled.
        If txtExpressao.Text.Trim <> "" Then lblexpressao.Text = montaExpressaoPadrao()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub criaMatriz()
        ' Only code "00" fills the arrays; any other value leaves their entries unset (no fields listed).
        Select Case lbluso.Text
            Case "00"
                vPropriedadeIcms(0) = "Produto: Percentual Redução da Base Cálculo ICMS"
                vPropriedadeIcms(1) = "Produto: Base Cálculo do ICMS"
                vPropriedadeIcms(2) = "Produto: Alíquota ICMS"
                vPropriedadeIcms(3) = "Produto: Perc. Redução da Base de Cálculo Subst. Trib."
                vPropriedadeIcms(4) = "Produto: Base Cálculo Substituição Tributária"
                vPropriedadeIcms(5) = "Produto: Alíquota Substituto Tributário"
                vPropriedadeIcms(6) = "Produto: Percentual Margem Valor adicionado do ICMS ST"
                vPropriedadeIcms(7) = "Produto: Valor Base de Cálculo ICMS Retido"
                vPropriedadeIcms(8) = "Produto: Percentual Base Cálculo Operação Própria"
                vPropriedadeIcms(9) = "Produto: Valor ICMS Retido na UF remetente"
                vPropriedadeIcms(10) = "Produto: Valor Base Cálculo ICMS Retido ST UF Destino"
                vPropriedadeIcms(11) = "Produto: Preço Unitário Pauta Substituição Tributária"
                vPropriedadeIcms(12) = "Produto: Valor ICMS Substituição da UF Destino"
                vPropriedadeIcms(13) = "Produto: Preço de Venda"

                vDescricaoIcms(0) = "tbprodutosicms.predbc"
                vDescricaoIcms(1) = "tbprodutosicms.vbc"
                vDescricaoIcms(2) = "tbprodutosicms.picms"
                vDescricaoIcms(3) = "tbprodutosicms.predbcst"
                vDescricaoIcms(4) = "tbprodutosicms.vbcst"
                vDescricaoIcms(5) = "tbprodutosicms.picmsst"
                vDescricaoIcms(6) = "tbprodutosicms.pmvast"
                vDescricaoIcms(7) = "tbprodutosicms.vbcstret"
                vDescricaoIcms(8) = "tbprodutosicms.pbcop"
                vDescricaoIcms(9) = "tbprodutosicms.vicmsstret"
                vDescricaoIcms(10) = "tbprodutosicms.vbcstdest"
                vDescricaoIcms(11) = "tbprodutosicms.prpautast"
                vDescricaoIcms(12) = "tbprodutosicms.vicmsstdest"
                vDescricaoIcms(13) = "tbprodutos.precodevenda"
            Case "01"

            Case "02"

            Case "03"
            Case "04"
            Case "05"
        End Select
    End Sub

    Private Sub carregaLstBoxPro()
        Dim i As Integer

        lstPropriedades.Items.Clear() ' limpa list

        criaMatriz()

        ' Carrega list com Propriedades 
        For i = 0 To vPropriedadeIcms.Length - 1
            ' Filling stops at the first unset entry, so for any lbluso code other than "00" the
            ' list stays empty.
            If vPropriedadeIcms(i) Is Nothing Then Exit For
            lstPropriedades.Items.Add(vPropriedadeIcms(i))
        Next i
    End Sub

    Private Sub lstPropriedades_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstPropriedades.MouseDoubleClick
        If lstPropriedades.SelectedIndex < 0 Then Exit Sub
        txtExpressao.SelectionStart = Len(txtExpressao.Text)
        ' The angle brackets mark a property placeholder, which montaExpressaoPadrao later matches
        ' exactly, name included.
        txtExpressao.Text = txtExpressao.Text.Trim & "<" & lstPropriedades.SelectedItem.ToString & ">"
        txtExpressao.SelectionStart = Len(txtExpressao.Text)

        ' The list was loaded in array order, so SelectedIndex also indexes the matching column
        ' identifier.
        buscaValorPadrao(vDescricaoIcms(lstPropriedades.SelectedIndex))

        txtExpressao.Focus()
    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        txtExpressao.Text = ""
        lblResultado.Text = ""
        lblexpressao.Text = ""
    End Sub

    Private Sub txtExpressao_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtExpressao.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case CType(63, Keys)
                Exit Sub
        End Select

        ' Keys outside both digit ranges, other than Backspace, have the character Chr(KeyValue)
        ' removed from every position in the text.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And Not (e.KeyValue = Keys.Back) Then
            txtExpressao.Text = Replace(txtExpressao.Text, Chr(e.KeyValue), "")
            txtExpressao.SelectionStart = Len(txtExpressao.Text)
        Else
            ' Numpad codes are shifted onto the top-row digit codes, for example NumPad5 (101)
            ' becomes 101 - 96 + 48 = 53, which is "5".
            lblexpressao.Text = lblexpressao.Text.Trim & Chr(If(e.KeyValue >= Keys.NumPad0, e.KeyValue - Keys.NumPad0 + Keys.D0, e.KeyValue)).ToString
        End If
    End Sub

    Private Sub btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click, btn1.Click,
        btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn6.Click, btn7.Click, btn8.Click, btn9.Click, btndecimal.Click,
        btndivisao.Click, btnmultiplicacao.Click, btnsubtracao.Click, btnsoma.Click, btnExpoente.Click, btnAbreP.Click,
        btnFechaP.Click
        txtExpressao.SelectionStart = Len(txtExpressao.Text)
        ' The button's own Text is the token appended, so one handler serves every digit, operator
        ' and parenthesis.
        txtExpressao.Text = txtExpressao.Text.Trim & CType(sender, Button).Text
        txtExpressao.SelectionStart = Len(txtExpressao.Text)
        lblexpressao.Text = lblexpressao.Text.Trim & CType(sender, Button).Text
    End Sub

    Private Sub buscaValorPadrao(ByVal pPropriedade As String)
        Dim objbusca As New clnFormulas
        ' The fetched value is appended to the numeric label, mirroring the placeholder just added
        ' to txtExpressao.
        lblexpressao.Text = lblexpressao.Text.Trim & FormatoDecimalSql(objbusca.BuscarValor(pPropriedade, pPropriedade, ">", 0, 0, 0).ToString)
        objbusca = Nothing
    End Sub

    Private Function montaExpressaoPadrao() As String
        ' Without a numeric formula id no substitution is done and an empty string is returned,
        ' which blanks lblexpressao wherever the result is assigned.
        If Not (IsNumeric(lblidformula.Text)) Then Return ""
        Dim i As Integer
        Dim er As String = ""
        Dim objbusca As New clnFormulas
        er = txtExpressao.Text
        For i = 0 To vDescricaoIcms.Length - 1
            If vDescricaoIcms(i) Is Nothing Then Exit For
            ' Replace swaps every occurrence of each placeholder, so a property used twice gets
            ' the same fetched value in both places.
            er = Replace(er, "<" & vPropriedadeIcms(i) & ">", FormatoDecimalSql(objbusca.BuscarValor(vDescricaoIcms(i), vDescricaoIcms(i), ">", 0, 0, 0).ToString))
        Next i
        Return er
    End Function

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Only the symbolic text with placeholders is handed back, not the substituted numeric
        ' form.
        frmFormulas.txtformula.Text = txtExpressao.Text.Trim
        Me.Close()
    End Sub

    Private Sub btnbs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbs.Click
        If Len(txtExpressao.Text.Trim) = 0 Then Exit Sub
        ' The last character of the trimmed text is removed, and the numeric label is then rebuilt
        ' from the whole expression instead of being trimmed, because one placeholder can stand
        ' for many characters of fetched value.
        txtExpressao.Text = Mid(txtExpressao.Text.Trim, 1, Len(txtExpressao.Text.Trim) - 1)
        lblexpressao.Text = montaExpressaoPadrao()
    End Sub

    Private Sub btnAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplicar.Click
        ' The check is made on txtExpressao, but the string that is evaluated is lblexpressao.
        If txtExpressao.Text = "" Then
            MsgBox("Não existe fórmula para interpretar!", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Try
            ' Any exception from parsing or evaluation is caught and shown with its message, and
            ' lblResultado keeps its previous text.
            lblResultado.Text = EvalExpression.Avaliador.avalia(lblexpressao.Text).ToString
        Catch ex As Exception
            MsgBox("Erro na interpretação: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

End Class
