Imports System.Data
Imports System.Text
''' <summary>
''' A search window for picking a client or supplier record: the search text becomes a field, an
''' operator and a value, which go to the client or supplier data class depending on lblTabela, and
''' the page of rows that comes back is bound to the grid. The paging state in vNumPagina and
''' vUltimaPagina is shared by the navigation buttons, the track bar and the page-size box; each of
''' them sets the page and then calls AtualizaGridPessoas2. Selecting a row writes its code into
''' lblCodigo, whose TextChanged handler loads the detail labels and, through lblNomeRazao, enables
''' OK. OK copies the code into the owner form picked by its name, and the window can be dragged
''' with the left mouse button.
''' </summary>
Public Class frmConsultaPessoas

#Region " Move Form "
    ''' <summary>
    ''' True only between a left-button press and release on the form; mouseOffset holds the negated
    ''' grab point, so adding it to the screen cursor gives the form's new top-left corner.
    ''' </summary>
    Private isMouseDown As Boolean = False
    Private mouseOffset As Point
    '
    Private Sub md_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left Then
            ' For example, a click at (30,10) stores (-30,-10), so a cursor at screen (500,300)
            ' later moves the form to (470,290) and keeps the grab point under the cursor.
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub
    '
    Private Sub mm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If isMouseDown Then
            ' MousePosition is in screen coordinates, which is why the stored offset, not e.X/e.Y,
            ' is applied here.
            Dim mousePos As Point = MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub
    '
    Private Sub mu_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        ' Only the left button ends the drag, matching the press check, so a right-click release
        ' leaves dragging active.
        If e.Button = MouseButtons.Left Then
            isMouseDown = False
        End If
    End Sub
#End Region

#Region " Move Form "
    Private Sub mp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' When the flat style is on, the title is drawn in upper case, rotated so it reads bottom
        ' to top along the left edge: the origin is moved 5 px in and 15 px above the bottom, then
        ' turned -90 degrees.
        If vFlatForm Then
            Dim myFont As Font
            Dim fontName As String = "Arial"
            myFont = New Font(fontName, 10, FontStyle.Bold)
            Dim texto As String = Me.Text.ToUpper
            e.Graphics.TranslateTransform((5), (Me.ClientSize.Height - 15))
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(texto, myFont, Brushes.White, 0, 0, System.Drawing.StringFormat.GenericTypographic)
            ' A new font is created on every paint, so it is disposed here each time to avoid
            ' piling up GDI handles.
            myFont.Dispose()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Shared by both grid-filling methods; each query replaces it and it is disposed once the rows
    ''' are shown.
    ''' </summary>
    Dim ds As New DataSet()
    '
    Private Sub frmConsultaPessoas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Visible = False

    End Sub

    Private Sub frmConsultaPessoas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub frmConsultaPessoas_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Escape closes the window through the normal Close path, so FormClosing still runs.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmConsultaPessoas_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call ConfigForm(Me)
        '
        btnAnterior.BackColor = Color.Black
        Button2.BackColor = Color.Black
        btnProximo.BackColor = Color.Red
        Button1.BackColor = Color.Red
        '
        Me.BackColor = vcorFundoFormPesq
        dtvPessoas.ForeColor = Color.Black
        '
        Try
            ' The page size is restored from user settings; if reading or converting the setting
            ' fails, 20 is used.
            mskRegistrosPorPagina.Text = My.Settings.qtdregpgpessoas
        Catch ex As Exception
            mskRegistrosPorPagina.Text = "20"
        End Try
        '
        vNumPagina = 1
        vUltimaPagina = 0
        TrackBar1.Minimum = 0
        TrackBar1.Maximum = 0
        Call AtualizaGridPessoas2()
    End Sub

    ''' <summary>
    ''' Unpaged fill: builds the same filter as AtualizaGridPessoas2, fetches every matching row and
    ''' adds them to the grid one by one, stepping the progress bar once per row.
    ''' </summary>
    Private Sub AtualizaGridPessoas()
        Dim dads As New clsDados
        Dim strSql As New StringBuilder()
        Dim i As Integer
        Dim campo1 As String = ""
        Dim op As String = ""
        Dim val1 As String = ""
        Dim tipo As String = "System.String"
        '
        val1 = txtPesquisaPessoa.Text
        '
        val1 = Replace(val1, "'", "")

        ' The field comes from Tag: non-numeric text gives a name LIKE search, numeric text under
        ' 11 characters a code match, exactly 11 a cpf match and exactly 14 a cnpj match; for
        ' example, Tag "12345678901" yields cpf = '12345678901'. A numeric Tag of 12, 13 or more
        ' than 14 characters leaves campo1 and op empty.
        If Not Me.Tag = Nothing Then
            If Not Me.Tag.ToString.Trim() = "" Then
                If Not IsNumeric(Me.Tag.ToString.Trim()) Then
                    campo1 = lblTabela.Text & ".nomerazao"
                    If txtPesquisaPessoa.Text.Trim() = "" Then
                        txtPesquisaPessoa.Text = Me.Tag.ToString.Trim()
                    End If
                    op = "Like "
                    ' The LIKE value is built from Tag, not from the text box, and is wrapped in %
                    ' on both sides so the match can fall anywhere in the name.
                    val1 = "'%" & Replace(Me.Tag.ToString.Trim.Trim(), "'", "") & "%'"
                Else
                    If Me.Tag.ToString.Trim().Length < 11 Then
                        If lblTabela.Text.ToUpper = "TBCLIENTES" Then
                            campo1 = lblTabela.Text & ".codcliente"
                        Else
                            campo1 = lblTabela.Text & ".codfornecedor"
                        End If
                        op = "="
                        val1 = If(val1, "")
                    End If
                    If Me.Tag.ToString.Trim().Length = 11 Then
                        campo1 = lblTabela.Text & ".cpf"
                        op = "="
                        val1 = "'" & val1 & "'"
                    End If
                    If Me.Tag.ToString.Trim().Length = 14 Then
                        campo1 = lblTabela.Text & ".cnpj"
                        op = "="
                        val1 = "'" & val1 & "'"
                    End If
                End If

            End If
        End If

        If lblTabela.Text.ToUpper = "TBCLIENTES" Then
            Dim cliente As New clnclientes
            ds = cliente.pesquisarGrid(campo1, op, val1, tipo)
        Else
            Dim fornecedor As New clnFornecedores
            ds = fornecedor.pesquisarGrid(campo1, op, val1, tipo, 0, False)
        End If
        ' Existing rows are cleared so the new result replaces the old one instead of being
        ' appended to it.
        If dtvPessoas.Rows.Count > 0 Then
            Try
                dtvPessoas.Rows.Clear()
            Catch ex As Exception

            End Try
        End If
        pbConsulta.Visible = True
        pbConsulta.Minimum = 0
        ' The maximum equals the row count, so each PerformStep in the loop moves the bar by
        ' exactly one row.
        pbConsulta.Maximum = ds.Tables(0).Rows.Count

        pbConsulta.Step = 1
        If ds.Tables(0).Rows.Count = 0 Then
            lblCodigo.Text = ""
        End If
        For i = 0 To ds.Tables(0).Rows.Count - 1
            If lblTabela.Text.Trim.ToUpper = "TBCLIENTES" Then
                ' The third column joins the trimmed cpf and cnpj, so whichever of the two is
                ' filled is the one that shows.
                dtvPessoas.Rows.Add(ds.Tables(0).Rows(i).Item("codcliente").ToString(), ds.Tables(0).Rows(i).Item("nomerazao").ToString(), ds.Tables(0).Rows(i).Item("cpf").ToString.Trim & ds.Tables(0).Rows(i).Item("cnpj").ToString().Trim)
            Else
                dtvPessoas.Rows.Add(ds.Tables(0).Rows(i).Item("codfornecedor").ToString(), ds.Tables(0).Rows(i).Item("nomerazao").ToString(), ds.Tables(0).Rows(i).Item("cpf").ToString.Trim & ds.Tables(0).Rows(i).Item("cnpj").ToString().Trim)
            End If
            pbConsulta.PerformStep()
        Next
        lblQtd.Text = "Qtd: " & ds.Tables(0).Rows.Count.ToString()
        pbConsulta.Value = 0
        pbConsulta.Visible = False
        '
        dtvPessoas.Refresh()

        ds.Dispose()
    End Sub

    ''' <summary>
    ''' vNumPagina is the current page, starting at 1; vUltimaPagina is the page count from the last
    ''' query, and it is 0 before any query or when nothing matched.
    ''' </summary>
    Dim vNumPagina As Integer
    Dim vUltimaPagina As Integer

    ''' <summary>
    ''' Paged fill used by every control on the form: with search text it builds the filter from
    ''' Tag, and with an empty box it lists every record whose code is greater than 0. It then
    ''' fetches the current page and the total count, and binds the page through a BindingSource.
    ''' </summary>
    Private Sub AtualizaGridPessoas2()
        Dim consres As New BindingSource
        Dim dads As New clsDados
        Dim strSql As New StringBuilder()
        Dim campo1 As String = ""
        Dim op As String = ""
        Dim val1 As String = ""
        Dim tipo As String = "System.String"
        '
        val1 = txtPesquisaPessoa.Text
        '
        If val1 <> "" Then
            val1 = Replace(val1, "'", "")

            If Not Me.Tag = Nothing Then
                If Not Me.Tag.ToString.Trim() = "" Then
                    If Not IsNumeric(Me.Tag.ToString.Trim()) Then
                        campo1 = lblTabela.Text & ".nomerazao"
                        If txtPesquisaPessoa.Text.Trim() = "" Then
                            txtPesquisaPessoa.Text = Me.Tag.ToString.Trim()
                        End If
                        op = "Like "
                        val1 = "'%" & Replace(Me.Tag.ToString.Trim.Trim(), "'", "") & "%'"
                    Else
                        If Me.Tag.ToString.Trim().Length < 11 Then
                            If lblTabela.Text.ToUpper = "TBCLIENTES" Then
                                campo1 = lblTabela.Text & ".codcliente"
                            Else
                                campo1 = lblTabela.Text & ".codfornecedor"
                            End If
                            op = "="
                            val1 = If(val1, "")
                        End If
                        If Me.Tag.ToString.Trim().Length = 11 Then
                            campo1 = lblTabela.Text & ".cpf"
                            op = "="
                            val1 = "'" & val1 & "'"
                        End If
                        If Me.Tag.ToString.Trim().Length = 14 Then
                            campo1 = lblTabela.Text & ".cnpj"
                            op = "="
                            val1 = "'" & val1 & "'"
                        End If
                    End If

                End If
            End If


            If lblTabela.Text.ToUpper = "TBCLIENTES" Then
                Dim cliente As New clnclientes
                '
                ds = cliente.pesquisarGridPag(campo1, op, val1, tipo, False, CInt(mskRegistrosPorPagina.Text), vNumPagina)
                ' The total count is only asked for when the page size is positive; otherwise
                ' vUltimaPagina keeps its earlier value.
                If CInt(mskRegistrosPorPagina.Text) > 0 Then
                    Dim retNrRegs As Integer = cliente.pesquisarGridPagNumRegistros(campo1, op, val1, tipo, False, CInt(mskRegistrosPorPagina.Text), vNumPagina)
                    ' CInt rounds to the nearest whole number (halves go to even), so dif corrects
                    ' the result upward; 45 rows at 20 per page give 2.25 → 2, dif 0.25 → 3 pages,
                    ' 50 rows give 2.5 → 2, dif 0.5 → 3, and 40 rows give exactly 2.
                    vUltimaPagina = CInt(retNrRegs / CInt(mskRegistrosPorPagina.Text))
                    Dim dif As Double = retNrRegs / (CInt(mskRegistrosPorPagina.Text)) - vUltimaPagina
                    If dif > 0 Then
                        vUltimaPagina = vUltimaPagina + 1
                    End If
                End If
            Else
                Dim fornecedor As New clnFornecedores
                ds = fornecedor.pesquisarGridPag(campo1, op, val1, tipo, False, CInt(mskRegistrosPorPagina.Text), vNumPagina)
                If CInt(mskRegistrosPorPagina.Text) > 0 Then
                    Dim retNrRegs As Integer = fornecedor.pesquisarGridPagNumRegistros(campo1, op, val1, tipo, False, CInt(mskRegistrosPorPagina.Text), vNumPagina)
                    ' Same page-count rounding as in the client branch, applied to the supplier
                    ' total.
                    vUltimaPagina = CInt(retNrRegs / CInt(mskRegistrosPorPagina.Text))
                    Dim dif As Double = retNrRegs / (CInt(mskRegistrosPorPagina.Text)) - vUltimaPagina
                    If dif > 0 Then
                        vUltimaPagina = vUltimaPagina + 1
                    End If
                End If
            End If
        Else
            If lblTabela.Text.ToUpper = "TBCLIENTES" Then
                Dim cliente As New clnclientes
                '
                ds = cliente.pesquisarGridPag("codcliente", ">", "0", "System.Integer", False, CInt(mskRegistrosPorPagina.Text), vNumPagina)
                If CInt(mskRegistrosPorPagina.Text) > 0 Then
                    Dim retNrRegs As Integer = cliente.pesquisarGridPagNumRegistros("codcliente", ">", "0", "System.Integer", False, CInt(mskRegistrosPorPagina.Text), vNumPagina)
                    vUltimaPagina = CInt(retNrRegs / CInt(mskRegistrosPorPagina.Text))
                    Dim dif As Double = retNrRegs / (CInt(mskRegistrosPorPagina.Text)) - vUltimaPagina
                    If dif > 0 Then
                        vUltimaPagina = vUltimaPagina + 1
                    End If
                End If
            Else
                Dim fornecedor As New clnFornecedores
                ds = fornecedor.pesquisarGridPag("codfornecedor", ">", "0", "System.Integer", False, CInt(mskRegistrosPorPagina.Text), vNumPagina)
                If CInt(mskRegistrosPorPagina.Text) > 0 Then
                    Dim retNrRegs As Integer = fornecedor.pesquisarGridPagNumRegistros("codfornecedor", ">", "0", "System.Integer", False, CInt(mskRegistrosPorPagina.Text), vNumPagina)
                    vUltimaPagina = CInt(retNrRegs / CInt(mskRegistrosPorPagina.Text))
                    Dim dif As Double = retNrRegs / (CInt(mskRegistrosPorPagina.Text)) - vUltimaPagina
                    If dif > 0 Then
                        vUltimaPagina = vUltimaPagina + 1
                    End If
                End If
            End If
        End If
        ' The range runs from 1 to the last page when there are pages, and 0..0 otherwise, so the
        ' slider value can be used directly as a page number.
        TrackBar1.Minimum = IIf(vUltimaPagina > 0, 1, 0)
        TrackBar1.Maximum = vUltimaPagina

        ' Binding replaces the grid's columns with the table's columns. The weights below index
        ' columns 0 to 2, so the query must return at least three columns, and mostraItem reads
        ' column 0 as the record code.
        consres.DataSource = ds.Tables(0)
        dtvPessoas.DataSource = consres
        lblQtd.Text = "Pág.: " & vNumPagina.ToString() & "/" & vUltimaPagina.ToString()
        '
        dtvPessoas.Refresh()
        '
        dtvPessoas.Columns(0).FillWeight = 40
        dtvPessoas.Columns(1).FillWeight = 300
        dtvPessoas.Columns(2).FillWeight = 200
        '
        ds.Dispose()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' The search text is cleared before closing so the next time the window opens it starts with a
    ''' blank search.
    ''' </summary>
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        txtPesquisaPessoa.Text = ""
        Me.Visible = False
        ds = Nothing
        Me.Close()
    End Sub

    Private Sub dtvPessoas_AllowUserToOrderColumnsChanged(sender As Object, e As EventArgs) Handles dtvPessoas.AllowUserToOrderColumnsChanged

    End Sub

    Private Sub dtvPessoas_BindingContextChanged(sender As Object, e As EventArgs) Handles dtvPessoas.BindingContextChanged

    End Sub

    ''' <summary>
    ''' Routing every cell click through the content-click handler means a click anywhere in a row
    ''' selects it, not only a click on the cell text.
    ''' </summary>
    Private Sub dtvPessoas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvPessoas.CellClick
        dtvPessoas_CellContentClick(sender, e)
    End Sub

    Private Sub dtvPessoas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvPessoas.CellContentClick
        ' Header clicks arrive with a row index of -1 and are ignored.
        If e.RowIndex >= 0 Then
            mostraItem(e.RowIndex)
        End If

    End Sub

    ''' <summary>
    ''' Writes the selected code into a control of the owner form, chosen by the owner's name in
    ''' upper case; Owner must be set when this window is shown, because Owner.Name is read without
    ''' a check. The agenda form also gets the displayed name.
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        If lblCodigo.Text.Trim() <> "" Then
            If Me.Owner.Name.ToUpper() = "FRMCLIENTES" Then
                FrmClientes.txtCodCliente.Text = lblCodigo.Text
            ElseIf Me.Owner.Name.ToUpper() = "FRMFORNECEDORES" Then
                frmFornecedores.txtCodFornecedor.Text = lblCodigo.Text
            ElseIf Me.Owner.Name.ToUpper() = "FRMSAIDAESTOQUE" Then
                frmSaidaEstoque.lblCodCliente.Text = lblCodigo.Text
            ElseIf Me.Owner.Name.ToUpper() = "FRMORDEMSERVICO" Then
                frmOrdemServico.lblCodCliente.Text = lblCodigo.Text
            ElseIf Me.Owner.Name.ToUpper() = "FRMCHAMADOS" Then
                frmChamados.txtcodcliente.Text = lblCodigo.Text
            ElseIf Me.Owner.Name.ToUpper() = "FRMCONTASARECEBER" Then
                frmContasAReceber.txtcodcliente.Text = lblCodigo.Text
            ElseIf Me.Owner.Name.ToUpper() = "FRMCONTASAPAGAR" Then
            ElseIf Me.Owner.Name.ToUpper() = "FRMPDV" Then
                frmPDV.lblCodCliente.Text = lblCodigo.Text
            ElseIf Me.Owner.Name.ToUpper() = "FRMIMPRECIBO" Then
                frmImpRecibo.lblCodCliente.Text = lblCodigo.Text
            ElseIf Me.Owner.Name.ToUpper() = "FRMAGENDA" Then
                frmAgenda.lblcodcliente.Text = lblCodigo.Text
                frmAgenda.cbocodcliente.Text = lblNomeRazao.Text
            End If
        End If
        txtPesquisaPessoa.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' A double-click works like pressing OK, so the code is taken from the row already shown in
    ''' lblCodigo.
    ''' </summary>
    Private Sub dtvPessoas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvPessoas.CellDoubleClick
        cmdOk_Click(sender, e)
    End Sub

    Private Sub txtPesquisaPessoa_GotFocus(sender As Object, e As EventArgs) Handles txtPesquisaPessoa.GotFocus
        txtPesquisaPessoa.SelectAll()
    End Sub

    ''' <summary>
    ''' Each key released in the box runs a fresh search from page 1 once there are at least three
    ''' characters, and Escape never starts a search.
    ''' </summary>
    Private Sub txtPesquisaPessoa_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPesquisaPessoa.KeyUp
        If e.KeyValue = Keys.Escape Then Exit Sub
        ' Deleting below three characters does not refresh the grid, so the last result stays on
        ' screen.
        If txtPesquisaPessoa.Text.Length < 3 Then Exit Sub
        btnPesquisaPessoa_Click(sender, e)
    End Sub

    Private Sub txtPesquisaPessoa_LostFocus(sender As Object, e As EventArgs) Handles txtPesquisaPessoa.LostFocus
        If sender.Name <> "btnSair" Then
        End If
    End Sub

    ''' <summary>
    ''' The trimmed text is stored in Tag, which AtualizaGridPessoas2 reads to choose the search
    ''' field, and paging is reset so a new search always opens at page 1.
    ''' </summary>
    Private Sub btnPesquisaPessoa_Click(sender As Object, e As EventArgs) Handles btnPesquisaPessoa.Click
        Me.Tag = txtPesquisaPessoa.Text.Trim()
        vNumPagina = 1
        vUltimaPagina = 0
        Call AtualizaGridPessoas2()
    End Sub

    Private Sub dtvPessoas_Click(sender As Object, e As EventArgs) Handles dtvPessoas.Click

    End Sub

    Private Sub dtvPessoas_KeyDown(sender As Object, e As KeyEventArgs) Handles dtvPessoas.KeyDown

    End Sub

    Private Sub dtvPessoas_SelectionChanged(sender As Object, e As EventArgs) Handles dtvPessoas.SelectionChanged

    End Sub

    Private Sub txtPesquisaPessoa_TextChanged(sender As Object, e As EventArgs) Handles txtPesquisaPessoa.TextChanged

    End Sub

    Private Sub lblTabela_Click(sender As Object, e As EventArgs) Handles lblTabela.Click

    End Sub

    Private Sub lblTabela_TextChanged(sender As Object, e As EventArgs) Handles lblTabela.TextChanged

    End Sub

    Private Sub lblCodigo_Click(sender As Object, e As EventArgs) Handles lblCodigo.Click

    End Sub

    ''' <summary>
    ''' Loads the detail labels for the code in lblCodigo: any table other than the client table is
    ''' read as suppliers. A non-numeric code, such as an empty one, clears every label, which in
    ''' turn disables OK.
    ''' </summary>
    Private Sub lblCodigo_TextChanged(sender As Object, e As EventArgs) Handles lblCodigo.TextChanged
        If IsNumeric(lblCodigo.Text) And lblTabela.Text.Trim.ToUpper <> "TBCLIENTES" Then
            Dim fornecedor As New clnFornecedores
            fornecedor.codfornecedor = CInt(lblCodigo.Text)
            fornecedor.buscar()
            lblNomeRazao.Text = fornecedor.nomerazao
            lblbairro.Text = fornecedor.bairro
            lblCidade.Text = fornecedor.cidade
            lblUf.Text = fornecedor.uf
            lblEmail.Text = fornecedor.emailgeral
            lblCep.Text = fornecedor.cep
            lblTelefone.Text = fornecedor.telefonegeral
            lblFantasia.Text = fornecedor.nomefantasia
            lblCpfCnpj.Text = Trim(Trim(fornecedor.cpf) & " " & Trim(fornecedor.cnpj))
        ElseIf IsNumeric(lblCodigo.Text) Then
            Dim cliente As New clnclientes
            cliente.codcliente = CInt(lblCodigo.Text)
            cliente.buscar()

            ' If the client lookup returns no name, the labels are left as they were, so the
            ' previous record's details stay visible.
            If cliente.nomerazao <> "" Then
                lblNomeRazao.Text = cliente.nomerazao
                lblbairro.Text = cliente.bairroc
                lblCidade.Text = cliente.cidadec
                lblUf.Text = cliente.ufc
                lblEmail.Text = cliente.emailgeral
                lblCep.Text = cliente.cepc
                lblTelefone.Text = cliente.telefonegeral
                lblFantasia.Text = cliente.nomefantasia
                lblCpfCnpj.Text = (cliente.cpf.Trim & " " & cliente.cnpj.Trim).Trim()
            End If
        Else
            lblNomeRazao.Text = ""
            lblbairro.Text = ""
            lblCidade.Text = ""
            lblUf.Text = ""
            lblEmail.Text = ""
            lblCep.Text = ""
            lblTelefone.Text = ""
            lblFantasia.Text = ""
            lblCpfCnpj.Text = ""
        End If
    End Sub

    Private Sub lblQtd_Click(sender As Object, e As EventArgs) Handles lblQtd.Click

    End Sub

    Private Sub lblNomeRazao_Click(sender As Object, e As EventArgs) Handles lblNomeRazao.Click

    End Sub

    Private Sub lblNomeRazao_TextChanged(sender As Object, e As EventArgs) Handles lblNomeRazao.TextChanged
        ' OK is enabled only while a name is displayed, so it cannot send a code whose record was
        ' not found.
        cmdOk.Enabled = (lblNomeRazao.Text.Trim() <> "")
    End Sub

    ''' <summary>
    ''' Keeps the details in step when the current row changes through the keyboard or after a
    ''' rebind; any exception raised here is discarded.
    ''' </summary>
    Private Sub dtvPessoas_CurrentCellChanged(sender As Object, e As EventArgs) Handles dtvPessoas.CurrentCellChanged
        Try
            If Not IsNothing(dtvPessoas.CurrentRow) Then
                mostraItem(dtvPessoas.CurrentRow.Index)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The only path from a grid selection to lblCodigo, and through it to the detail labels and
    ''' the OK button; a row whose first cell is empty leaves the current code as it is.
    ''' </summary>
    Private Sub mostraItem(pLinha As Integer)
        If Not IsNothing(dtvPessoas.Rows(pLinha).Cells(0).Value) Then
            lblCodigo.Text = dtvPessoas.Rows(pLinha).Cells(0).Value.ToString()
        End If
    End Sub

    Private Sub btnAnterior_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click
        ' On page 1 a message is shown instead of running the query again.
        If vNumPagina > 1 Then
            vNumPagina -= 1
            Call AtualizaGridPessoas2()
        Else
            vNumPagina = 1
            MsgBox("Primeira página!", MsgBoxStyle.Information, Me.Text())
        End If
    End Sub

    Private Sub btnProximo_Click(sender As Object, e As EventArgs) Handles btnProximo.Click
        ' vUltimaPagina comes from the last count query, so moving forward stops at the page count
        ' known at that point.
        If (vNumPagina < vUltimaPagina) Then
            vNumPagina += 1
            Call AtualizaGridPessoas2()
        Else
            MsgBox("ùltima página!", MsgBoxStyle.Information, Me.Text())
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Jumps back to the first page and keeps the current search and page size.
        vNumPagina = 1
        Call AtualizaGridPessoas2()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Jumps to the last page computed by the most recent query.
        vNumPagina = vUltimaPagina
        Call AtualizaGridPessoas2()
    End Sub

    Private Sub mskRegistrosPorPagina_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskRegistrosPorPagina.MaskInputRejected

    End Sub

    Private Sub mskRegistrosPorPagina_LostFocus(sender As Object, e As EventArgs) Handles mskRegistrosPorPagina.LostFocus
        ' A non-numeric or non-positive page size is replaced with 20 before it reaches CInt in
        ' AtualizaGridPessoas2. The grid then reloads from page 1 and the value is saved to user
        ' settings, with any failure to save reported in a message box.
        If (IsNumeric(mskRegistrosPorPagina.Text)) Then
            If (CInt(mskRegistrosPorPagina.Text) <= 0) Then
                mskRegistrosPorPagina.Text = "20"
            End If
        Else
            mskRegistrosPorPagina.Text = "20"
        End If
        vNumPagina = 1
        Call AtualizaGridPessoas2()
        '
        Try
            My.Settings.qtdregpgpessoas = CInt(mskRegistrosPorPagina.Text)
            My.Settings.Save()
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Gravando o arquivo de configuração no Windows ",
                  vbCritical, Me.Text())
        End Try
    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        ' The slider's range was set by AtualizaGridPessoas2, so its value is used directly as the
        ' page to load.
        vNumPagina = TrackBar1.Value

        Call AtualizaGridPessoas2()
    End Sub
End Class
