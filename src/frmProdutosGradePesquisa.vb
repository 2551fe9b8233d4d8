Imports System.Data.SqlClient
Imports System.Text
Imports MileRo.clsDados
Imports MileRo.modMileRo

''' <summary>
''' tipoCampo holds the value type of the grid column picked in cmbCampo, and cmdFiltrar reads it to
''' decide how to quote the search value; it stays Nothing until cmbCampo_SelectedIndexChanged has
''' run once.
''' </summary>
Public Class frmProdutosGradePesquisa
    Dim tipoCampo As Type
    Dim NumRegs As Integer
    Dim qtdReg As Integer
    ''' <summary>
    ''' campoOrcamento and valorCampoOrcamento are set from the owner form on load and passed
    ''' unchanged to every PesquisarGradeReduzido call; an empty name with 0 is the value used when
    ''' the owner gives no order context.
    ''' </summary>
    Dim campoOrcamento As String
    Dim valorCampoOrcamento As Integer
    ''' <summary>
    ''' These header captions for the two variation axes start as generic words and are replaced by
    ''' the first row's tlinha/tcoluna values when those are not null; they keep their last value
    ''' across reloads.
    ''' </summary>
    Dim vtituloLinha As String = "Linha"
    Dim vtituloColuna As String = "Coluna"
    Private Sub frmProdutosGradePesquisa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The filter pair is reset before the owner switch, so an unknown owner or a non-numeric
        ' service order id leaves it empty and 0.
        Me.BackColor = vcorFundoFormPesq

        campoOrcamento = ""
        valorCampoOrcamento = 0
        GroupBox1.Visible = False
        ' The form must be shown with an Owner, since the owner's name decides which form's labels
        ' are read here and written back in cmdOk_Click.
        Select Case UCase(Owner.Name.ToUpper)
            Case "FRMSAIDAESTOQUE"
                campoOrcamento = "idorcamento"
                ' The label text is assigned to an Integer field, so it is converted implicitly.
                valorCampoOrcamento = frmSaidaEstoque.lblCodigoProduto.Text
            Case "FRMPDV"
                campoOrcamento = "idorcamento"
                valorCampoOrcamento = frmPDV.lblCodigoProduto.Text

            Case "FRMORCAMENTOSERV"
                If IsNumeric(frmOrcamentoServ.lblIdOrcamento.Text) Then
                    campoOrcamento = "idorcamentoservprod"
                    valorCampoOrcamento = frmOrcamentoServ.lblIdOrcamento.Text
                End If
            Case Else
                campoOrcamento = ""
                valorCampoOrcamento = 0

        End Select
        ' lbltipo selects the mode: "0" lists individual grade items (serial, seal, batch) and
        ' shows GroupBox1; any other value lists product variations.
        If lbltipo.Text = "0" Then
            Call carregaGridGradeItensUnitarios()
            GroupBox1.Visible = True
        Else
            Call carregaGridtbprodutosvariacoes()
        End If
        lblCodigo.Text = ""
        TxtBusca.Focus()

    End Sub
    Private Sub carregaGridGradeItensUnitarios()
        Dim ds As New DataSet
        Dim i As Integer
        Dim pcodproduto As Integer = 0

        Dim vcln As New clnProdutosgrade
        Dim vcodproduto As String = "0"
        Dim blocosaida As Boolean = True
        ' With a numeric product code the grade is queried for that product; otherwise the fixed
        ' code 9999999 is queried, so the grid is still bound to a table with the same columns.
        If IsNumeric(lblcodproduto.Text.Trim) Then
            ds = vcln.PesquisarGradeReduzido(lblcodproduto.Text, "", "", "", "System.Integer", blocosaida, campoOrcamento, valorCampoOrcamento)
        Else
            ds = vcln.PesquisarGradeReduzido("9999999", "", "", "", "System.Integer", blocosaida, campoOrcamento, valorCampoOrcamento)
        End If

        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Dgv1.AutoGenerateColumns = True
        Dgv1.DataSource = ds.Tables(0)
        Call personalizaGrid()
        ' cmbCampo items are added in table column order, so a combo index equals the grid column
        ' index; cmbCampo_SelectedIndexChanged relies on this to read the column type.
        cmbCampo.Items.Clear()
        For i = 0 To ds.Tables(0).Columns.Count - 1
            cmbCampo.Items.Add(ds.Tables(0).Columns(i).ColumnName.ToString)
        Next
        ' Selecting an item raises cmbCampo_SelectedIndexChanged, which sets tipoCampo and fills
        ' cmbParam with the operators for that column.
        cmbCampo.SelectedItem = "numserie"
        TxtBusca.Focus()
        qtdReg = Dgv1.RowCount
        lblTotRegistros.Text = "Total de Registros: " & qtdReg.ToString

        Me.Cursor = Cursors.Default
        Me.Refresh()
    End Sub
    Private Sub personalizaGrid()
        ' Positions follow the query's column order; in mode "0" column 0 is the grade item id
        ' that mostraItem copies to lblCodigo, so it is hidden but must stay first.
        If lbltipo.Text = "0" Then
            Dgv1.Columns(0).Visible = False
            Dgv1.Columns(1).Visible = False

            Dgv1.Columns(0).HeaderText = "ID"
            Dgv1.Columns(1).HeaderText = "Cod.Produto"
            Dgv1.Columns(2).HeaderText = "N° Série"
            Dgv1.Columns(3).HeaderText = "N° Lacre"
            Dgv1.Columns(4).HeaderText = "Lote"
            Dgv1.Columns(5).HeaderText = "Cod. Barras"
            Dgv1.Columns(6).HeaderText = "Validade"
            Dgv1.Columns(7).HeaderText = "Garantia"
            Dgv1.Columns(8).HeaderText = "Avariado"
            Dgv1.Columns(9).HeaderText = "Tamanho"
            Dgv1.Columns(10).HeaderText = "Cor"
            Dgv1.Columns(11).HeaderText = "Disponivel"
            Dgv1.Columns(12).HeaderText = "Data Saída"

        Else
            ' In variation mode the id columns and columns 9 to 11 are hidden, leaving the two
            ' axis values, barcode, reference and quantity visible.
            Dgv1.Columns(0).Visible = False
            Dgv1.Columns(1).Visible = False
            Dgv1.Columns(2).Visible = False
            Dgv1.Columns(3).Visible = False
            Dgv1.Columns(9).Visible = False
            Dgv1.Columns(10).Visible = False
            Dgv1.Columns(11).Visible = False

            Dgv1.Columns(0).HeaderText = "idprodutovariacao"
            Dgv1.Columns(1).HeaderText = "idproduto"
            Dgv1.Columns(2).HeaderText = "idvariacaoitemlinha"
            Dgv1.Columns(3).HeaderText = "idvariacaoitemcoluna"
            ' Axis headers come from vtituloLinha/vtituloColuna, which
            ' carregaGridtbprodutosvariacoes updates before calling this method.
            Dgv1.Columns(4).HeaderText = vtituloLinha
            Dgv1.Columns(5).HeaderText = vtituloColuna
            Dgv1.Columns(6).HeaderText = "Código de Barras"
            Dgv1.Columns(7).HeaderText = "Referência"
            Dgv1.Columns(8).HeaderText = "Qtd."
            Dgv1.Columns(9).HeaderText = "Custo"
            Dgv1.Columns(10).HeaderText = "Unitário"
        End If
    End Sub
    Private Sub carregaGridtbprodutosvariacoes()
        Dim ds As New DataSet
        Dim dbd As New clsDados
        Dim sSQL As New StringBuilder
        Dim i As Integer
        Dim pcodproduto As Integer = 0
        Dim clnProdutosvariacoes As New clnProdutosvariacoes
        If IsNumeric(lblcodproduto.Text) Then
            ' The product code is passed both as the first argument and as the value compared
            ' against idproduto; a non-numeric code is compared against 99999990 instead.
            ds = clnProdutosvariacoes.PesquisarGridProduto(lblcodproduto.Text, "idproduto", " = ", lblcodproduto.Text, "System.Integer")
        Else
            ds = clnProdutosvariacoes.PesquisarGridProduto(lblcodproduto.Text, "idproduto", " = ", "99999990", "System.Integer")
        End If
        ' Axis titles are taken from the first row only, so an empty result keeps the previous
        ' captions.
        If ds.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("tlinha")) Then
                vtituloLinha = ds.Tables(0).Rows(0).Item("tlinha")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("tcoluna")) Then
                vtituloColuna = ds.Tables(0).Rows(0).Item("tcoluna")
            End If
        End If


        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Dgv1.AutoGenerateColumns = True
        Dgv1.DataSource = ds.Tables(0)
        Call personalizaGrid()
        cmbCampo.Items.Clear()
        For i = 0 To ds.Tables(0).Columns.Count - 1
            cmbCampo.Items.Add(ds.Tables(0).Columns(i).ColumnName.ToString)
        Next
        cmbCampo.SelectedItem = "numserie"
        TxtBusca.Focus()
        qtdReg = Dgv1.RowCount
        lblTotRegistros.Text = "Total de Registros: " & qtdReg.ToString

        Me.Cursor = Cursors.Default
        Me.Refresh()

    End Sub
    Private Sub mostragridtbprodutosvariacoes(ByVal pds As DataSet)
        ' Rows are appended one by one with Rows.Add, which works only on an unbound grid whose
        ' columns are already in this order; headers come from frmProdutos's variation combos.
        Dgv1.Columns(4).HeaderText = frmProdutos.cboidvariacaolinha.Text
        Dgv1.Columns(5).HeaderText = frmProdutos.cboidvariacaocoluna.Text

        For i = 0 To pds.Tables(0).Rows.Count - 1
            Dgv1.Rows.Add(pds.Tables(0).Rows(i).Item("idprodutovariacao"), pds.Tables(0).Rows(i).Item("idproduto").ToString, pds.Tables(0).Rows(i).Item("idvariacaoitemlinha").ToString, pds.Tables(0).Rows(i).Item("idvariacaoitemcoluna").ToString, pds.Tables(0).Rows(i).Item("linha").ToString, pds.Tables(0).Rows(i).Item("coluna").ToString, pds.Tables(0).Rows(i).Item("codigodebarras").ToString, pds.Tables(0).Rows(i).Item("referencia").ToString, pds.Tables(0).Rows(i).Item("estoqueatualitem").ToString, pds.Tables(0).Rows(i).Item("valorcustoitem").ToString, pds.Tables(0).Rows(i).Item("valorunitarioitem").ToString)
        Next

    End Sub
    Private Sub TxtBusca_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtBusca.KeyUp
        ' Every key release reruns the filter, so each keystroke issues a new query and rebinds
        ' the grid.
        Call cmdFiltrar_Click(sender, e)
    End Sub
    Private Sub cmdFiltrar_Click(sender As Object, e As EventArgs) Handles cmdFiltrar.Click
        ' If the text, the field or the operator is empty, the full list for the current mode is
        ' reloaded instead of filtering.
        If TxtBusca.Text.Trim = Nothing Or cmbCampo.Text = Nothing Or cmbParam.Text = Nothing Then
            If lbltipo.Text = "0" Then
                Call carregaGridGradeItensUnitarios()
            Else
                Call carregaGridtbprodutosvariacoes()
            End If
            Exit Sub
        End If

        ' A field or operator typed by hand that is not one of the listed items stops the filter
        ' and leaves the grid as it is.
        If Not cmbCampo.Items.Contains(cmbCampo.Text) OrElse Not cmbParam.Items.Contains(cmbParam.Text) Then
            Exit Sub
        End If

        Dim pcampo As String = cmbCampo.Text
        Dim pparametro As String = cmbParam.Text
        Dim pvalor As String = TxtBusca.Text
        Dim ptipo As String = tipoCampo.ToString
        Dim ds As New DataSet


        ' For text columns apostrophes are doubled, and the chosen operator becomes Like with %
        ' wildcards; for example, Contenha with d'agua yields the operator "Like " and the value
        ' '%d''agua%'.
        If ptipo = "System.String" Or ptipo = "System.Char" Then
            pvalor = pvalor.Replace("'", "''")
            If pparametro = "Contenha" Then
                pparametro = "Like "
                pvalor = "'%" + pvalor + "%'"
            End If

            If pparametro = "=" Then
                pvalor = "'" + pvalor + "'"
            End If
            If pparametro = "Começa com" Then
                pparametro = "Like "
                pvalor = "'" + pvalor + "%'"
            End If
            If pparametro = "Termina em" Then
                pparametro = "Like "
                pvalor = "'%" + pvalor + "'"
            End If

        Else
            ' Non-numeric input for a numeric column becomes "0", so the query still runs; date
            ' columns keep their text for the check below.
            If Not IsNumeric(pvalor) And ptipo <> "System.DateTime" Then
                pvalor = "0"
            End If
        End If

        ' A date filter runs only once at least ten characters form a valid date, so partial
        ' typing of a full dd/mm/yyyy value does nothing.
        If ptipo = "System.DateTime" And (pvalor.Length < 10 OrElse Not IsDate(pvalor)) Then
            Exit Sub
        End If

        ' A text operator still selected for a non-text column is replaced by equality.
        If pparametro = "Começa com" Or pparametro = "Termina em" Or pparametro = "Contenha" Then
            pparametro = " = "
        End If

        If lbltipo.Text = "0" Then
            Dim vcln As New clnProdutosgrade
            ' The filtered grade query always passes True in the position where the unfiltered
            ' load passes blocosaida.
            ds = vcln.PesquisarGradeReduzido(lblcodproduto.Text, pcampo, pparametro, pvalor, "System.Integer", True, campoOrcamento, valorCampoOrcamento)
        Else
            Dim clnProdutosvariacoes As New clnProdutosvariacoes
            ds = clnProdutosvariacoes.PesquisarGridProduto(lblcodproduto.Text, pcampo, pparametro, pvalor, "System.Integer")
        End If

        Dgv1.AutoGenerateColumns = True
        Dgv1.DataSource = ds.Tables(0)
        Call personalizaGrid()
        ' The count is refreshed after every filter; the grid's column layout is reapplied because
        ' the table is rebound.
        qtdReg = Dgv1.RowCount
        lblTotRegistros.Text = "Total de Registros: " & qtdReg.ToString
    End Sub
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Try
            If lbltipo.Text = "0" Then
                Dim vcln As clnProdutosgrade
                ' In grade mode the selected item is looked up by id to warn about expiry; years
                ' up to 1900 count as no date, and the warning does not block the selection.
                If IsNumeric(lblCodigo.Text) Then
                    vcln = New clnProdutosgrade
                    vcln.Buscar("idprodutosgrade", lblCodigo.Text)
                    If vcln.NumRegistros = 1 Then
                        If IsDate(vcln.datavalidade) Then
                            If vcln.datavalidade.Year > 1900 Then
                                If vcln.datavalidade < Date.Today Then
                                    MsgBox("ATENÇÃO!! Esse item está vencido. Data de validade " & vcln.datavalidade.ToShortDateString, vbExclamation, Me.Text)
                                End If
                            End If
                        End If
                    End If

                End If

                ' The selected grade item id is written to the owner's lblcodprodutograde only
                ' when lblCodigo is numeric; other owners receive nothing.
                Select Case UCase(Owner.Name.ToUpper)
                    Case "FRMSAIDAESTOQUE"
                        If IsNumeric(lblCodigo.Text) Then frmSaidaEstoque.lblcodprodutograde.Text = lblCodigo.Text
                    Case "FRMPDV"
                        If IsNumeric(lblCodigo.Text) Then frmPDV.lblcodprodutograde.Text = lblCodigo.Text
                    Case "FRMORCAMENTOSERV"
                        If IsNumeric(lblCodigo.Text) Then frmOrcamentoServ.lblcodprodutograde.Text = lblCodigo.Text

                    Case Else
                        ''FAZER NADA
                End Select


            ElseIf lbltipo.Text = "1" Then

                ' In variation mode the id goes to the owner's lblidprodutovariacao instead;
                ' lbltipo values other than "0" and "1" write nothing.
                Select Case UCase(Owner.Name.ToUpper)
                    Case "FRMSAIDAESTOQUE"
                        If IsNumeric(lblCodigo.Text) Then frmSaidaEstoque.lblidprodutovariacao.Text = lblCodigo.Text
                    Case "FRMPDV"
                        If IsNumeric(lblCodigo.Text) Then frmPDV.lblidprodutovariacao.Text = lblCodigo.Text
                    Case "FRMORCAMENTOSERV"
                        If IsNumeric(lblCodigo.Text) Then frmOrcamentoServ.lblidprodutovariacao.Text = lblCodigo.Text

                    Case Else
                        ''FAZER NADA
                End Select
            End If

            TxtBusca.Text = ""
            ' A Tab keystroke is queued to the active application before closing, and any
            ' exception in the handoff is shown in a message box with the form title.
            SendKeys.Send("{TAB}")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, Me.Text)
        End Try
    End Sub

    Private Sub Dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellClick
        ' Both click events lead to mostraItem; a row index of -1 is the header row and is
        ' ignored.
        Call Dgv1_CellContentClick(sender, e)
    End Sub
    Private Sub Dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellContentClick
        If e.RowIndex >= 0 Then
            mostraItem(e.RowIndex)
        End If
    End Sub
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub Dgv1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellContentDoubleClick
        ' A double click on a cell confirms the current row exactly like the OK button.
        Call cmdOk_Click(sender, e)
    End Sub

    Private Sub Dgv1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellEndEdit
    End Sub

    Private Sub Dgv1_CurrentCellChanged(sender As Object, e As EventArgs) Handles Dgv1.CurrentCellChanged
        ' CurrentRow is Nothing when the grid has no current cell, such as during rebinding, and
        ' the resulting exception is swallowed here.
        Try
            mostraItem(Dgv1.CurrentRow.Index)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mostraItem(ByVal pLinha As Integer)
        ' Cell 0 holds the id of the row for either mode, and this is the value cmdOk_Click later
        ' hands to the owner form.
        lblCodigo.Text = Dgv1.Rows(pLinha).Cells(0).Value.ToString
        picFoto01.Image = Nothing
        picFoto01.Refresh()
        txtFoto01.Text = ""
        Dim vcln As clnProdutosvariacoes
        ' In variation mode the photo comes from the variation's own foto01 image id.
        If IsNumeric(lblCodigo.Text) And lbltipo.Text = "1" Then
            vcln = New clnProdutosvariacoes
            vcln.Buscar("idprodutovariacao", lblCodigo.Text)
            If vcln.NumRegistros = 1 Then
                If Not IsDBNull(vcln.foto01) Then
                    ' foto01 is an image id; only values above 0 are loaded from tbimagens into
                    ' picFoto01, and a False return reports the failure.
                    If vcln.foto01 > 0 Then
                        Dim dbdados As New clsDados

                        If dbdados.retornaBlobDeArquivoMy("tbimagens", "imagemid", vcln.foto01, "logo", "", picFoto01) = False Then
                            MsgBox("A imagem 01 não pôde ser carregada", vbCritical, Me.Text)
                        End If
                    End If
                End If
            End If
            vcln = Nothing
        ElseIf IsNumeric(lblcodproduto.Text) And lbltipo.Text = "0" Then
            Dim vclnprodutos As New clnprodutos
            vclnprodutos.buscaProduto("codproduto", "=", lblcodproduto.Text)
            If vclnprodutos.NumRegistros = 1 Then
                If Not IsDBNull(vclnprodutos.foto01) Then
                    If vclnprodutos.foto01 > 0 Then
                        Dim dbdados As New clsDados

                        If dbdados.retornaBlobDeArquivoMy("tbimagens", "imagemid", vclnprodutos.foto01, "logo", "", picFoto01) = False Then
                            MsgBox("A imagem 01 não pôde ser carregada", vbCritical, Me.Text)
                        End If
                    End If
                End If
            End If
            vclnprodutos = Nothing

        End If

    End Sub

    Private Sub cmbCampo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCampo.SelectedIndexChanged
        Dim ds As New DataSet

        ' The selected index is used directly as a grid column index, which holds because cmbCampo
        ' was filled in column order.
        tipoCampo = Dgv1.Columns(cmbCampo.SelectedIndex).ValueType
        ' Int32 and DateTime columns get comparison operators defaulting to "="; String columns
        ' get text operators defaulting to Contenha; any other type keeps the previous operator
        ' list.
        If tipoCampo.ToString.Trim = "System.Int32" Then
            cmbParam.Items.Clear()
            cmbParam.Items.Add("=")
            cmbParam.Items.Add(">")
            cmbParam.Items.Add(">=")
            cmbParam.Items.Add("<")
            cmbParam.Items.Add("<=")
            cmbParam.Items.Add("<>")
            cmbParam.Text = "="
        End If

        If tipoCampo.ToString = "System.DateTime" Then
            cmbParam.Items.Clear()
            cmbParam.Items.Add("=")
            cmbParam.Items.Add(">")
            cmbParam.Items.Add(">=")
            cmbParam.Items.Add("<")
            cmbParam.Items.Add("<=")
            cmbParam.Items.Add("<>")
            cmbParam.Text = "="
        End If

        If tipoCampo.ToString = "System.String" Then
            cmbParam.Items.Clear()
            cmbParam.Items.Add("=")
            cmbParam.Items.Add("Começa com")
            cmbParam.Items.Add("Termina em")
            cmbParam.Items.Add("Contenha")
            cmbParam.Text = "Contenha"
        End If

        TxtBusca.Focus()
    End Sub

    Private Sub lblCodigo_Click(sender As Object, e As EventArgs) Handles lblCodigo.Click

    End Sub
    Private Sub imagemLogo()
        ' The image name goes to txtFoto01, then the logo image of parameter row 1 is loaded into
        ' picFoto01 when exactly one row is found.
        txtFoto01.Text = buscaNomeImagem("tbparametros", 1, 0, False)
        Dim dbdados As New clsDados
        Dim vcln As New clnParametros
        vcln.Buscar("idparametro", 1)
        If vcln.NumRegistros = 1 Then
            dbdados.retornaBlobDeArquivoMy("tbimagens", "imagemid", vcln.logo, "logo", "", picFoto01)

        End If
        picFoto01.Refresh()
    End Sub
End Class
